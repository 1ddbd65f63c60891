' Validates the trade-in vehicle fields on this form and, when they pass, copies them into slot 1
' of the shared Pub arrays so the main form can recalculate. P_DataCheck walks the controls in a
' fixed order. It resets each control to white, turns a failing one red and focuses it, and
' appends a message to one buffer that is shown in a single box at the end. P_Update then reads
' the same controls, stores them, reruns S_ReCalc_ShokeihiWork(1), pushes the trade-in price to
' faMain and calls S_ReCalc_fMain. Option Compare Text makes every string comparison here ignore
' case.
Option Compare Text

Imports CarPrint8DB.MjComFunc

Partial Friend Class fTradein
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every trade-in field, and a few are also normalised on the way (blank dates cleared,
    ''' the office name trimmed, a non-numeric tax set to 0). The plate flags decide whether the
    ''' checks after them run at all, so the returned flag is True only when that branch is reached
    ''' and no message was collected.
    ''' </summary>
    Private Function P_DataCheck() As Boolean

        ' Holds the expected consumption tax computed for a taxable business, which is compared
        ' with the entered tax.
        Dim i As Integer

        '項目チェック
        Dim objItem As Control

        ' Collects one message per failed check, joined with vbCrLf, so the user sees every error
        ' in one box.
        Dim ErrWk1 As String

        ' Result flag; it starts False and is set True only after the last check finds an empty
        ' message buffer.
        Dim WrkWk As Boolean

        WrkWk = False

        ' Passed to the length and limit-date helpers, and its text is appended after the field's
        ' own message when that helper fails. It is later reused as the text of the tax
        ' confirmation prompts.
        Dim ErrPrevWk As String

        ErrPrevWk = ""
        ErrWk1 = ""


        '査定日
        objItem = txtShitadoriCarSateiDay
        ' Each field is reset to white before its check, so a field fixed since the last run loses
        ' its red mark. The same pattern repeats for every field below.
        objItem.BackColor = Color.White '1999/08/01 
        ' Appending a space before Trim turns Nothing or all-blank text into "", so a blank date
        ' is accepted and cleared instead of being passed to P_IsDate.
        If Trim(objItem.Text & Space(1)) = "" Then
            objItem.Text = ""
        Else
            If P_IsDate(Trim(objItem.Text & Space(1))) = False Then
                ' Every failure calls Focus, so after the whole pass the last failing control in
                ' check order is the one that keeps the focus.
                objItem.Focus()
                objItem.BackColor = Color.Red   '1999/08/01
                ErrWk1 += "査定日 に誤りがあります。" & vbCrLf
            Else
                'リミット日チェック
                If P_GetLimitDateCheck(0, 0, objItem.Text & "", ErrPrevWk) = False Then
                    objItem.BackColor = Color.Red
                    objItem.Focus()
                    ' The limit check runs only on text P_IsDate accepted, and its own explanation
                    ' from ErrPrevWk is added under the field message.
                    ErrWk1 += "査定日 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
                End If
            End If            '1999/08/01
        End If            '1999/08/01

        '査定料
        objItem = txtShitadoriCarSateiryokin
        objItem.BackColor = Color.White '1999/08/01 
        ' All amount fields use P_CurrencyCheck with the same arguments, so they share one rule
        ' for what counts as a valid amount.
        If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red   '1999/08/01
            ErrWk1 += "査定料 に誤りがあります。" & vbCrLf
        End If

        '下取車代行費用
        objItem = txtShitadoriCarDaikoHiyo
        objItem.BackColor = Color.White '1999/08/01 
        If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red   '1999/08/01
            ErrWk1 += "下取車代行費用 に誤りがあります。" & vbCrLf
        End If

        '下取車預り法定費用
        objItem = txtShitadoriCarAzukariHoteiHiyo
        objItem.BackColor = Color.White '1999/08/01 

        '2002.09.26
        If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red   '1999/08/01
            ErrWk1 += "下取車預り法定費用 に誤りがあります。" & vbCrLf
        End If

        '型式指定番号
        objItem = txtKatashikiNo
        objItem.BackColor = Color.White
        ' Length limits differ per field: 6 for both designation numbers, 30 for name and model,
        ' and 20 for the model code further down.
        If (P_CheckLengthOutMsg(objItem.Text, 6, ErrPrevWk)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red
            ErrWk1 += "型式指定番号 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
        End If

        '類別指定番号
        objItem = txtRuibetsuNo
        objItem.BackColor = Color.White
        If (P_CheckLengthOutMsg(objItem.Text, 6, ErrPrevWk)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red
            ErrWk1 += "類別指定番号 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
        End If

        '車名
        objItem = txtShidaroriCarShamei
        objItem.BackColor = Color.White
        If (P_CheckLengthOutMsg(objItem.Text, 30, ErrPrevWk)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red
            ErrWk1 += "車名 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
        End If

        '車種
        objItem = txtShidaroriCarShashu
        objItem.BackColor = Color.White
        If (P_CheckLengthOutMsg(objItem.Text, 30, ErrPrevWk)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red
            ErrWk1 += "車種 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
        End If

        '年式
        objItem = txtShitadoriCarNenshiki
        objItem.BackColor = Color.White '1999/08/01 
        ' A blank year is accepted only when the era combo is blank too. An era with no year is an
        ' error.
        If Trim(objItem.Text & Space(1)) = "" Then
            '200207.17 年式元号及び年式ともに空欄の場合エラーにしない
            If Trim(CmbShitadoriCarGengo.Text & Space(1)) <> "" Then
                objItem.Focus()
                objItem.BackColor = Color.Red   '1999/08/01
                ErrWk1 += "年式 に誤りがあります。 年式の元号設定時は年式を設定して下さい。" & vbCrLf
            End If
        Else
            ' Non-numeric text and numbers of zero or less get different messages; for example "0"
            ' passes IsNumeric but fails the second test.
            If (IsNumeric(Trim(objItem.Text & Space(1)))) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red   '1999/08/01
                ErrWk1 += "年式 に誤りがあります。 数値外エラー" & vbCrLf
            ElseIf CDbl(objItem.Text) <= 0 Then
                objItem.Focus()
                objItem.BackColor = Color.Red   '1999/08/01
                ErrWk1 += "年式 に誤りがあります。 数値エラー" & vbCrLf
            End If
            ' Once a year is typed, the era is required even if the year itself already failed
            ' above.
            If Trim(CmbShitadoriCarGengo.Text & Space(1)) = "" Then
                CmbShitadoriCarGengo.BackColor = Color.Red
                CmbShitadoriCarGengo.Focus()
                ErrWk1 += "元号 に誤りがあります。 年式設定時は年式の元号を設定して下さい。" & vbCrLf
            Else
                ' The range check is guarded by IsNumeric because CDbl would throw on non-numeric
                ' text.
                If IsNumeric(txtShitadoriCarNenshiki.Text) = True Then
                    ' Only era index 1 has an upper bound. A year of 64 passes, while 65 marks
                    ' both the combo and the year red. Other indexes are not range-checked.
                    Select Case CmbShitadoriCarGengo.SelectedIndex
                        Case 1
                            '1926.12.25 ～ 1989.1.7 の年式
                            If CDbl(txtShitadoriCarNenshiki.Text) >= 65 Then
                                CmbShitadoriCarGengo.BackColor = Color.Red
                                txtShitadoriCarNenshiki.BackColor = Color.Red
                                txtShitadoriCarNenshiki.Focus()
                                ErrWk1 += "年式の元号と年の関係に誤りがあります。" & vbCrLf
                            End If
                    End Select
                End If
            End If
        End If

        '登録年月日
        objItem = txtShitadoriDateToroku
        objItem.BackColor = Color.White '1999/08/01 
        If Trim(objItem.Text & Space(1)) = "" Then
            objItem.Text = ""
        Else
            ' Registration dates follow the same blank-then-P_IsDate-then-limit sequence as the
            ' appraisal date, with different limit arguments.
            If P_IsDate(Trim(objItem.Text & Space(1))) = False Then
                objItem.BackColor = Color.Red   '1999/08/01
                objItem.Focus()
                ErrWk1 += "登録年月日 に誤りがあります。" & vbCrLf
            Else
                If Trim(objItem.Text & Space(1)) <> "" Then
                    'リミット日チェック 10日前
                    If P_GetLimitDateCheck(10, 0, objItem.Text & "", ErrPrevWk) = False Then
                        objItem.BackColor = Color.Red
                        objItem.Focus()
                        ErrWk1 += "登録年月日 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
                    End If
                End If
            End If
        End If

        '型式
        objItem = txtShitadoriCarKatashiki
        objItem.BackColor = Color.White
        If (P_CheckLengthOutMsg(objItem.Text, 20, ErrPrevWk)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red
            ErrWk1 += "型式 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
        End If

        '陸運局等登録事務所の名称 
        objItem = CmbShitadoriCarNoRikuun
        objItem.BackColor = Color.White
        ' The trimmed office name is written back to the combo, so the length check and the plate
        ' check below both see the trimmed text.
        objItem.Text = Trim(objItem.Text & Space(1))
        ' The Ketasu variant of the length check is used here and for the owner and user names;
        ' the other text fields use P_CheckLengthOutMsg.
        If (P_CheckLengthOutMsgKetasu(objItem.Text, 4, ErrPrevWk)) = False Then
            objItem.Focus()
            objItem.BackColor = Color.Red
            ErrWk1 += "陸運局等登録事務所の名称 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
        End If

        Dim NoRikuun As String
        Dim No1 As String
        Dim NoKigo As String
        Dim No2 As String

        txtShitadoriCarNo1.BackColor = Color.White
        txtShitadoriCarNoKigo.BackColor = Color.White
        txtShitadoriCarNo2.BackColor = Color.White

        NoRikuun = CmbShitadoriCarNoRikuun.Text
        No1 = txtShitadoriCarNo1.Text
        NoKigo = txtShitadoriCarNoKigo.Text
        No2 = txtShitadoriCarNo2.Text

        ' The helper returns a flag string read by position. Characters 0 to 3 flag the office,
        ' first number, kana and second number, and character 4 flags all four together.
        Dim wk_str As String = P_ChecckCarTorokuNumberPlate(1, 1, NoRikuun, No1, NoKigo, No2)

        ' Substring(4, 1) needs a result of at least five characters; a shorter string would throw
        ' ArgumentOutOfRangeException.
        If wk_str.Substring(4, 1) = "1" Then
            '全項目未設定でない
            CmbShitadoriCarNoRikuun.BackColor = Color.Red
            txtShitadoriCarNo1.BackColor = Color.Red
            txtShitadoriCarNoKigo.BackColor = Color.Red
            txtShitadoriCarNo2.BackColor = Color.Red
        Else
            If wk_str.Substring(0, 1) = "1" Then
                CmbShitadoriCarNoRikuun.BackColor = Color.Red
            End If
            If wk_str.Substring(1, 1) = "1" Then
                txtShitadoriCarNo1.BackColor = Color.Red
            End If
            If wk_str.Substring(2, 1) = "1" Then
                txtShitadoriCarNoKigo.BackColor = Color.Red
            End If
            If wk_str.Substring(3, 1) = "1" Then
                txtShitadoriCarNo2.BackColor = Color.Red
            End If
        End If

        '1つでも他項目未設定時は空欄とする
        If wk_str.Substring(0, 1) = "1" Or wk_str.Substring(1, 1) = "1" Or wk_str.Substring(2, 1) = "1" Or wk_str.Substring(3, 1) = "1" Or wk_str.Substring(4, 1) = "1" Then
            ' Plate problems add no text to ErrWk1, so if nothing earlier failed no box appears
            ' and only the red plate fields show the problem.
            If ErrWk1 <> "" Then
                Call S_MsgBox(ErrWk1, "S", 1)
            End If
        Else
            '車台番号
            objItem = txtShitadoriCarShdaiNo
            ' Reached only when no plate flag is set. With any flag set, every check below is
            ' skipped, along with the True result. The method then returns False with the red
            ' marks, and messages gathered above are shown.
            objItem.BackColor = Color.White
            If (P_CheckLengthOutMsg(objItem.Text, 50, ErrPrevWk)) = False Then
                objItem.BackColor = Color.Red
                objItem.Focus()
                ErrWk1 += "車台番号 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
            End If

            '走行距離
            objItem = txtShitadoriCarSokoKyori
            objItem.BackColor = Color.White '1999/08/01 
            ' A blank mileage fails IsNumeric, because the trimmed text is "", so mileage is
            ' effectively required. P_CheckCarSokoKyori still runs after a failure, so one bad
            ' value can produce two messages.
            If IsNumeric(Trim(objItem.Text & Space(1))) = False Then
                objItem.BackColor = Color.Red   '1999/08/01
                objItem.Focus()
                ErrWk1 += "走行距離 に誤りがあります。 数値外エラー" & vbCrLf
            ElseIf CDbl(objItem.Text) < 0 Then
                objItem.BackColor = Color.Red   '1999/08/01
                objItem.Focus()
                ErrWk1 += "走行距離 に誤りがあります。 数値エラー" & vbCrLf
            End If
            If P_CheckCarSokoKyori("", objItem.Text, 1, False) = False Then
                objItem.BackColor = Color.Red
                objItem.Focus()
                ErrWk1 += "走行距離は 9,999,999 以下の数値を設定して下さい。" & vbCrLf
            End If

            '車検満了日
            objItem = txtShitadoriCarShakenDay
            objItem.BackColor = Color.White '1999/08/01 
            If Trim(objItem.Text & Space(1)) = "" Then
                objItem.Text = ""
            Else
                ' The inspection expiry date uses the same sequence as the other dates, with its
                ' own limit arguments.
                If P_IsDate(Trim(objItem.Text & Space(1))) = False Then
                    objItem.BackColor = Color.Red   '1999/08/01
                    objItem.Focus()
                    ErrWk1 += "車検満了日 に誤りがあります。" & vbCrLf
                Else
                    If Trim(objItem.Text & Space(1)) <> "" Then
                        'リミット日チェック
                        If P_GetLimitDateCheck(1, 0, objItem.Text & "", ErrPrevWk) = False Then
                            objItem.BackColor = Color.Red
                            objItem.Focus()
                            ErrWk1 += "車検満了日" & "に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
                        End If
                    End If
                End If                    '1999/08/01
            End If                    '1999/08/01


            '自賠責未超過額
            objItem = txtShitadoriCarJibaisekiZan
            objItem.BackColor = Color.White '1999/08/01 
            If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red   '1999/08/01
                ErrWk1 += "自賠責未超過額 に誤りがあります。" & vbCrLf
            End If

            '自動車税未超過額
            objItem = txtShitadoriCarJidoshaZeiZan
            objItem.BackColor = Color.White '1999/08/01 
            If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red   '1999/08/01
                ErrWk1 += "自動車税未超過額 に誤りがあります。" & vbCrLf
            End If ''1999/07/29 

            '下取車リサイクル料金
            objItem = txtShitadoriRecycleKin
            objItem.BackColor = Color.White
            If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "下取車リサイクル預託金 に誤りがあります。" & vbCrLf
            End If ''1999/07/29 

            '査定額
            objItem = txtShitadoriCarSateigaku
            objItem.BackColor = Color.White
            If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "査定額 に誤りがあります。" & vbCrLf
            End If ''1999/07/29 

            '残債額
            objItem = txtShitadoriCarZansaigaku
            objItem.BackColor = Color.White
            If (P_CurrencyCheck(objItem.Text & "", 0, 1, 0)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "残債額 に誤りがあります。" & vbCrLf
            End If ''1999/07/29 

            '残債支払方法
            objItem = txtShitadoriCarZansaiPayHoho
            objItem.BackColor = Color.White
            If (P_CheckLengthOutMsg(objItem.Text, 20, ErrPrevWk)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "残債支払方法 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
            End If

            '消費税
            objItem = txtShitadoriCarTax
            objItem.BackColor = Color.White
            ' Non-numeric or blank tax text is replaced by "0", so the CDbl calls in the
            ' taxable-business checks below cannot throw on it.
            If (IsNumeric(objItem.Text)) = False Then
                objItem.Text = 0
            End If

            'chk 20040406
            If P_ZeirituCheck(txtShitadoriCarTaxRitsu.Text & "", 0) <> 0 Then
                ErrWk1 += "税率に誤りがあります。" & vbCrLf
                txtShitadoriCarTaxRitsu.BackColor = Color.Red
                txtShitadoriCarTaxRitsu.Focus()
            Else

                objItem = txtShitadoriCarTax
                objItem.BackColor = Color.White
                If (P_CurrencyCheck(txtShitadoriCarTax.Text & "", 0, 1, 0)) = False Then
                    objItem.Focus()
                    objItem.BackColor = Color.Red
                    ErrWk1 += "消費税 に誤りがあります。" & vbCrLf
                End If
            End If


            '課税事業者でないのに下取車に消費税の入力があったら     'chk 20040223
            If CmbKazeiJigyoshaKbn.SelectedIndex = 0 Then
                If CDbl(objItem.Text) <> 0 Then
                    objItem.Focus()
                    objItem.BackColor = Color.Red
                    ErrWk1 += "課税事業者で無いのに下取車消費税に入力があります。" & vbCrLf
                End If

            Else
                '課税事業者     chk 20040223
                If IsNumeric(Trim$(lblShitadoriCarKakaku2.Text & "")) = True Then
                    i = P_GetShohizeigaku(lblShitadoriCarKakaku2.Text, Trim$(txtShitadoriCarTaxRitsu.Text & ""), CStr(PubInt端数処理(1)), CStr(PubInt税処理(1)))
                    ' A computed tax of zero or less skips both confirmation prompts.
                    If i > 0 Then
                        If CDbl(objItem.Text) = 0 Then
                            ErrPrevWk = "課税事業者で下取車消費税が未設定です。" & vbCrLf & "このままでよろしいですか？"
                            ' The prompt appears immediately, in the middle of the pass and before
                            ' the collected error box. A nonzero answer records an error, and zero
                            ' keeps the value without a message.
                            If P_MsgYorN2(ErrPrevWk, 0, 1, 1) <> 0 Then
                                objItem.Focus()
                                objItem.BackColor = Color.Red
                                ErrWk1 += "課税事業者で下取車消費税が未設定です。" & vbCrLf
                            End If
                        ElseIf CDbl(objItem.Text) <> i Then
                            ' For example, if the computed tax is 5000 and 4800 was entered, the
                            ' prompt shows both formatted amounts and asks whether to keep 4800.
                            ErrPrevWk = "計算上の下取車消費税は " & P_NumFormatVB(i.ToString, "#,##0") & " 円ですが、" & vbCrLf & _
                                        "設定値の下取車消費税は " & P_NumFormatVB(Trim(objItem.Text & ""), "#,##0") & " 円になっています。" & vbCrLf & _
                                        "このままでよろしいですか？"
                            If P_MsgYorN2(ErrPrevWk, 0, 1, 1) <> 0 Then
                                objItem.Focus()
                                objItem.BackColor = Color.Red
                                ErrWk1 += "計算消費税と設定消費税が異なります。" & vbCrLf
                            End If
                        End If
                    End If
                End If
            End If

            '所有者名
            objItem = txtShitadoriCarShoyusha
            objItem.BackColor = Color.White
            ' Owner and user names are limited to 20 with the Ketasu check, and the two addresses
            ' to 100 with the plain length check.
            If (P_CheckLengthOutMsgKetasu(objItem.Text, 20, ErrPrevWk)) = False Then '2002.09.27
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "所有者名 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
            End If

            '所有者住所
            objItem = txtShitadoriOwnewAddress
            objItem.BackColor = Color.White
            If (P_CheckLengthOutMsg(objItem.Text, 100, ErrPrevWk)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "所有者住所 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
            End If

            '使用者名
            objItem = txtShitadoriCarShiyosha
            objItem.BackColor = Color.White
            If (P_CheckLengthOutMsgKetasu(objItem.Text, 20, ErrPrevWk)) = False Then '2002.09.27
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "使用者名 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
            End If

            '使用者住所
            objItem = txtShitadoriOperatorAddress
            objItem.BackColor = Color.White
            If (P_CheckLengthOutMsg(objItem.Text, 100, ErrPrevWk)) = False Then
                objItem.Focus()
                objItem.BackColor = Color.Red
                ErrWk1 += "使用者住所 に誤りがあります。" & vbCrLf & ErrPrevWk & vbCrLf
            End If

            ' All messages are shown together once.
            If ErrWk1 <> "" Then
                Call S_MsgBox(ErrWk1, "S", 1)
            Else
                ' This is the only place the result becomes True, so one recorded error, or any
                ' plate flag, leaves it False.
                WrkWk = True
            End If
        End If

        Return WrkWk

    End Function

    ''' <summary>
    ''' Copies the form's current values into index 1 of the shared arrays, then recalculates the
    ''' trade-in work data and the main form. It has no validation of its own and reads the controls
    ''' exactly as they stand.
    ''' </summary>
    Private Function P_Update() As Boolean

        Dim WrkWk As Boolean

        WrkWk = False

        PubStr下取車査定日(1) = txtShitadoriCarSateiDay.Text
        PubDecShitadoriSateiryo(1) = txtShitadoriCarSateiryokin.Text & ""       '査定料
        PubDecShitadorishaDaikoHiyo(1) = txtShitadoriCarDaikoHiyo.Text & ""     '下取車代行費用
        PubDec下取車預法定費用(1) = txtShitadoriCarAzukariHoteiHiyo.Text & ""   '下取車預り法定費用 

        PubStr下取車型式指定番号(1) = txtKatashikiNo.Text & ""
        PubStr下取車類別(1) = txtRuibetsuNo.Text & ""
        PubStr下取車名(1) = txtShidaroriCarShamei.Text & ""
        PubStr下取車種(1) = txtShidaroriCarShashu.Text & ""
        ' The era is stored as the combo's SelectedIndex, not its text.
        PubStr下取車年式元号(1) = CmbShitadoriCarGengo.SelectedIndex
        PubStr下取車年式(1) = txtShitadoriCarNenshiki.Text & ""
        PubStrShitadoriNenshikiMM(1) = CmbShitadoriNenshikiMM.Text & ""
        PubStrShitadoriDateToroku(1) = txtShitadoriDateToroku.Text & ""
        PubStr下取車型式(1) = txtShitadoriCarKatashiki.Text & ""
        PubStr下取車陸運局(1) = CmbShitadoriCarNoRikuun.Text & ""
        PubStr下取車番号1(1) = txtShitadoriCarNo1.Text & ""
        PubStr下取車記号(1) = txtShitadoriCarNoKigo.Text & ""
        PubStr下取車番号2(1) = txtShitadoriCarNo2.Text & ""
        PubStr下取車車台番号(1) = txtShitadoriCarShdaiNo.Text & ""
        ' Numeric mileage is passed through P_Kirisute, and non-numeric mileage is stored as 0.
        If IsNumeric(txtShitadoriCarSokoKyori.Text) = True Then
            PubInt下取車走行距離(1) = P_Kirisute(txtShitadoriCarSokoKyori.Text)
        Else
            PubInt下取車走行距離(1) = 0
        End If
        PubStr下取車車検満了日(1) = txtShitadoriCarShakenDay.Text & ""
        PubDecW下取車自賠責未経過額(1) = txtShitadoriCarJibaisekiZan.Text
        PubDecW下取車自動車税未経過額(1) = txtShitadoriCarJidoshaZeiZan.Text ''1999/07/29 
        PubDecShitadoriRecycleKin(1) = txtShitadoriRecycleKin.Text ''1999/07/29
        PubDecW下取車査定額(1) = txtShitadoriCarSateigaku.Text ''1999/07/29 
        PubDecW下取車残債額(1) = txtShitadoriCarZansaigaku.Text ''1999/07/29 
        PubStrW下取車残債支払方法(1) = txtShitadoriCarZansaiPayHoho.Text & ""
        ' The stored price comes from lblShitadoriCarKakaku, not the Kakaku2 label used for the
        ' tax check. This stored value is what is later written into faMain.
        PubDecW下取車価格(1) = lblShitadoriCarKakaku.Text
        PubStr課税事業者区分(1) = CmbKazeiJigyoshaKbn.SelectedIndex
        ' The customer-car key is cleared when both car name and model are blank. Otherwise the
        ' key text is kept if numeric, and 0 is stored if not.
        If Trim(PubStr下取車名(1) & "") = "" And Trim(PubStr下取車種(1) & "") = "" Then
            PubLngShiadoriCustCarIdKey(1) = 0
        Else
            If IsNumeric(Trim(txtShiadoriCustCarIdKey.Text & "")) = True Then
                PubLngShiadoriCustCarIdKey(1) = Trim(txtShiadoriCustCarIdKey.Text & "")
            Else
                PubLngShiadoriCustCarIdKey(1) = 0
            End If
        End If
        ' Rate and tax are copied as typed, after P_DataCheck may already have replaced a
        ' non-numeric tax with "0".
        PubDblShitadoriTaxRitsu(1) = txtShitadoriCarTaxRitsu.Text

        PubDecShitadorishaTaxKin(1) = txtShitadoriCarTax.Text

        PubStrW下取車所有者名(1) = txtShitadoriCarShoyusha.Text & ""
        PubStrW下取車使用者名(1) = txtShitadoriCarShiyosha.Text & ""
        PubStrShitadoriOwnewAddress(1) = txtShitadoriOwnewAddress.Text & ""
        PubStrShitadoriOperatorAddress(1) = txtShitadoriOperatorAddress.Text & ""

        '下取車の更新
        S_ReCalc_ShokeihiWork(1)

        'メインに下取車価格を設定し再計算する
        faMain.txtPayShitadoriCarKin.Text = P_NumFormatVB(PubDecW下取車価格(1), "#,##0")
        ' The order matters. The arrays are filled first, S_ReCalc_ShokeihiWork(1) works from
        ' them, and the price is written into faMain's box before S_ReCalc_fMain recalculates the
        ' main form.
        S_ReCalc_fMain(False)

        ' There is no failure path, so the result is True whenever the method completes.
        WrkWk = True

        Return WrkWk

    End Function
End Class
