' Validates and recalculates the instalment payment inputs on the fKappu form before a query
' search runs. P_DataCheck is the entry point: it checks the payment count when RbtnKappuCalckKbn2
' is checked, turns non-numeric money fields into "0", and checks the principal, bonus amount and
' months, pay day, start month and bank name. Each failing field turns red, and its message is
' added to one combined message. When there are no errors and the principal is positive, it runs
' P_LoanCalc or P_LoanManualReCalc, depending on the radio buttons. P_LoanManualReCalc depends on
' P_CheckRoundManual first rewriting txtPayRoundManual into a plain integer. Only then can the
' later string-to-number arithmetic, allowed by Option Strict Off, work on the control texts.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class fKappu
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------
    ' フォームモジュール    : fKAPPU (Partial クラス)
    ' 機能：割賦一覧の通常選択画面制御(Form Kappu を変更)
    '----------------------------------------------------------------------------------------

    Public WithEvents txtPayRoundManual As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Calculation mode selector read by P_DataCheck: with RbtnKappuCalckKbn1 checked, a positive
    ''' principal goes through P_LoanCalc(0, 1); otherwise it goes through P_LoanManualReCalc.
    ''' </summary>
    Public WithEvents RbtnKappuCalckKbn1 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKappuCalckKbn2 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Returns True only when every step below completes. InBlnErrMsgON is passed only to
    ''' P_CheckRoundManual, so the later message boxes are shown whatever its value.
    ''' </summary>
    Function P_LoanManualReCalc(ByVal InBlnErrMsgON As Boolean) As Boolean
        '------------------------------------------------------------------------------------
        ' 割賦計算ボタン押下時の複合チェック＆該当ボタンのPV化
        '------------------------------------------------------------------------------------
        ' カーソル移動無しでボタン押下(InBlnErrMsgON=True)
        ' 戻り値 True or False
        '------------------------------------------------------------------------------------
        P_LoanManualReCalc = False '初期化

        ' Besides validating 0 to 99, this rewrites txtPayRoundManual as a trimmed integer, so the
        ' arithmetic below sees text such as "13" and not " 12.6 ".
        If P_CheckRoundManual(InBlnErrMsgON) = False Then Exit Function

        ' A non-numeric principal stops the calculation. On Error Resume Next keeps a failed Focus
        ' or colour change from raising an error before the exit.
        If VB.IsNumeric(Trim(txtPayKappuKin.Text & "")) = False Then '金額
            Call ComMjMsgBox.S_MsgBox("割賦元金 の入力値に誤りがあります。", "S", 1)
            On Error Resume Next
            txtPayKappuKin.Focus()
            txtPayKappuKin.BackColor = System.Drawing.Color.Red
            On Error GoTo 0
            Exit Function '（End Sub -> Exit Function)
        End If
        If VB.IsNumeric(Trim(txtPayRoundManual.Text & "")) = False Then '回数チェック
            Call ComMjMsgBox.S_MsgBox("支払回数 の入力値に誤りがあります。", "S", 1)
            On Error Resume Next
            txtPayRoundManual.BackColor = System.Drawing.Color.Red
            On Error GoTo 0
            Exit Function '（End Sub -> Exit Function)
        End If

        ' These two mismatch messages only warn; execution continues and can still return True.
        ' For example, a principal of 500000 with 0 payments shows the first message and then goes
        ' on.
        If Trim(txtPayKappuKin.Text & "") > 0 And Trim(txtPayRoundManual.Text & "") <= 0 Then '回数チェック
            Call ComMjMsgBox.S_MsgBox("割賦元金に設定があるのに支払回数が対象外です。", "S", 1)
        End If
        If Trim(txtPayKappuKin.Text & "") <= 0 And Trim(txtPayRoundManual.Text & "") > 0 Then '回数チェック
            Call ComMjMsgBox.S_MsgBox("割賦元金に設定が無いのに支払回数が設定されてます。", "S", 1)
        End If

        'ok
        lblPayRound1.Text = "1"
        ' The first payment always counts as one instalment, and the remaining count is the total
        ' minus one: 36 payments give lblPayRound1 = 1 and lblPayRound2 = 35. With 0 payments,
        ' lblPayRound2 keeps whatever it held before.
        If VB.IsNumeric(txtPayRoundManual.Text) = False Then txtPayRoundManual.Text = "0"
        If VB.Fix(txtPayRoundManual.Text) > 0 Then
            lblPayRound2.Text = CDbl(txtPayRoundManual.Text) - CDbl(lblPayRound1.Text)
        End If

        ' With a zero payment count, txtPayRoundBonus is left unchanged. Otherwise, a positive
        ' bonus amount gives one bonus every six payments, with the remainder dropped: 36 gives 6,
        ' 40 gives 6, and 5 gives 0.
        If Val(txtPayRoundManual.Text) = 0 Then
        Else
            If VB.IsNumeric(txtPayKinBonus.Text) Then
                If CDbl(txtPayKinBonus.Text) > 0 Then
                    txtPayRoundBonus.Text = VB.Int(Val(txtPayRoundManual.Text) / 6) '（端数切り捨て）
                Else
                    txtPayRoundBonus.Text = "0"
                End If
            Else
                txtPayRoundBonus.Text = "0"
            End If
        End If

        '複合演算
        lblPayKin1.Text = P_NumFormatVB(lblPayRound1.Text * txtPayKin1.Text, "#,##0")
        ' Each label holds count × instalment amount, formatted with thousands separators. For
        ' example, 35 × 28000 gives "980,000".
        lblPayKin2.Text = P_NumFormatVB(lblPayRound2.Text * txtPayKin2.Text, "#,##0")
        ' The bonus total is stored as a plain number with no separators. Both inputs are
        ' reformatted with "0" before Val.
        lblPayKinBonus.Text = Val(P_NumFormatVB(txtPayRoundBonus.Text, "0")) * Val(P_NumFormatVB(txtPayKinBonus.Text, "0"))

        ' The fee is the sum of all payments minus the principal. The "#,##0" label texts are
        ' reformatted with "0" first, because Val stops at the first comma. Example: first payment
        ' 30000, 35 × 28000 = 980000, and 6 bonuses × 50000 = 300000 give 1310000; minus a
        ' principal of 1000000, that leaves "310,000".
        txtKappuTesuryoKin.Text = P_NumFormatVB(Val((P_NumFormatVB(lblPayKin2.Text, "0"))) + Val((P_NumFormatVB(lblPayKin1.Text, "0"))) + Val((P_NumFormatVB(lblPayKinBonus.Text, "0"))) - Val(P_NumFormatVB(txtPayKappuKin.Text, "0")), "#,##0")

        ' Copies the bonus count just decided into its display label.
        lblBonusNormalRound.Text = txtPayRoundBonus.Text

        ' Called only after the payment and bonus counts are final.
        Call S_SetPayDate() 'V1.10.0.3追加申し渡し時(2008.12.17)

        P_LoanManualReCalc = True

    End Function
    ''' <summary>
    ''' Returns True only when the trimmed text is numeric, shorter than 4 characters, and within 0
    ''' to 99 after CInt. Message numbers (1), (2) and (3) tell these cases apart. With
    ''' InBlnErrMsgON False, it fails silently.
    ''' </summary>
    Private Function P_CheckRoundManual(ByVal InBlnErrMsgON As Boolean) As Boolean
        '数値チェック
        Dim StrErrMsg As String
        Dim StrTitle As String
        Dim IntButton As Long

        P_CheckRoundManual = False

        txtPayRoundManual.Text = Trim(txtPayRoundManual.Text & "")
        If VB.IsNumeric(txtPayRoundManual.Text) = False Then
            StrErrMsg = "支払い回数は " & 0 & " 回 ～ " & 99 & " 回 の数値を設定して下さい。　(1)"
            If InBlnErrMsgON = True Then Call ComMjMsgBox.S_MsgBox(StrErrMsg, "S", 1)

        ElseIf Len(txtPayRoundManual.Text) >= 4 Then
            ' The length test catches "1000" before CInt. A three-character value such as "100"
            ' passes here and is rejected by the range test instead.
            StrErrMsg = "支払い回数は " & 0 & " 回 ～ " & 99 & " 回 の数値を設定して下さい。　(2)"
            If InBlnErrMsgON = True Then Call ComMjMsgBox.S_MsgBox(StrErrMsg, "S", 1)

        Else
            ' CInt rounds half to even, so "12.5" becomes "12" and "12.7" becomes "13". The
            ' control text is replaced even if the range test below then fails.
            txtPayRoundManual.Text = CInt(txtPayRoundManual.Text & "")

            If CInt(txtPayRoundManual.Text) < 0 Or CInt(txtPayRoundManual.Text) > 99 Then
                StrErrMsg = "支払い回数は " & 0 & " 回 ～ " & 99 & " 回 の数値を設定して下さい。　(3)"
                If InBlnErrMsgON = True Then Call ComMjMsgBox.S_MsgBox(StrErrMsg, "S", 1)

            Else
                P_CheckRoundManual = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns True when no field error was found, any date-range warning was accepted, and any
    ''' recalculation for a positive principal succeeded. A zero principal that the user confirms
    ''' also returns True early. Field errors are collected rather than stopping at the first one.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        '--------------------------------------------------------------------------------
        ' 機能      : 照会キー押下時のチェック
        ' 返り値    : なし
        ' 機能説明  : 照会キー押下による検索の前に入力されている抽出データのチェックを行う
        '--------------------------------------------------------------------------------
        Dim Ctl As System.Windows.Forms.Control
        Dim BooDataCheck As Boolean '入力チェックフラグ
        Dim StrMsg As String
        Dim StrTitle As String
        Dim IntButton As Long
        Dim StrWarMsg As String
        Dim LimitMsg As String ' 2014.02.28 追加
        Dim ChkMsg As String

        BooDataCheck = False '初期化
        StrMsg = "" 'エラーメッセージ
        StrWarMsg = ""
        LimitMsg = ""
        lblInfoErrMsg.Text = ""

        '割賦・ローン情報計算区分　個別の場合は、エラーチェックのみ
        If RbtnKappuCalckKbn2.Checked = True Then
            ' In manual mode, an invalid payment count ends the check at once with False, before
            ' any other field is examined.
            If P_CheckRoundManual(True) = False Then
                Exit Function
            End If
        End If

        ' Blank or non-numeric amounts are replaced with "0" so the CDbl calls below do not throw.
        ' A mistyped amount therefore counts as zero instead of being reported.
        If VB.IsNumeric(Trim(txtPayKappuKin.Text & "")) = False Then '金額
            txtPayKappuKin.Text = "0"
        End If
        If VB.IsNumeric(Trim(txtPayKin1.Text & "")) = False Then '金額
            txtPayKin1.Text = "0"
        End If
        If VB.IsNumeric(Trim(txtPayKin2.Text & "")) = False Then '金額
            txtPayKin2.Text = "0"
        End If
        If VB.IsNumeric(Trim(txtPayKinBonus.Text & "")) = False Then '金額
            txtPayKinBonus.Text = "0"
        End If
        If VB.IsNumeric(Trim(txtPayBonus1.Text & "")) = False Then '金額
            txtPayBonus1.Text = "0"
        End If
        If VB.IsNumeric(Trim(txtPayBonus2.Text & "")) = False Then '金額
            txtPayBonus2.Text = "0"
        End If
        If VB.IsNumeric(Trim(txtKappuTesuryoKin.Text & "")) = False Then '金額
            txtKappuTesuryoKin.Text = "0"
        End If


        ' A zero principal that differs from ObjOldDblKappuMotoKin asks for confirmation. A
        ' nonzero reply keeps the user on the field and returns False. Otherwise S_NoLoanSetting
        ' runs and the method returns True. A zero principal equal to the old value passes
        ' silently, and a negative one is recorded as an error.
        With txtPayKappuKin
            .BackColor = System.Drawing.Color.White

            '保留00790↓2011/10/17
            '---------------------------------------------------------------------
            '割賦元金
            '---------------------------------------------------------------------
            If CDbl(.Text) = 0 And CDbl(.Text) <> ObjOldDblKappuMotoKin Then
                'V1.00.0.6から追加
                If ComMjMsgBox.P_MsgYorN2("割賦元金が０円です。割賦設定せずに終了してよろしいですか？", 1, 1, 1) <> 0 Then
                    .BackColor = System.Drawing.Color.Red
                    .Focus()
                    Exit Function
                Else
                    Call S_NoLoanSetting() 'V2.1.0.0追加
                    ' This early return skips the bonus, pay day, date and bank checks, and the
                    ' recalculation as well.
                    Return True '2017/02/08  対象車両　強制T12　で追加　※引数は例外処理
                End If
            Else
                If CDbl(.Text) < 0 Then
                    StrMsg = StrMsg & "割賦元金 に誤りがあります。" & vbCrLf
                    .BackColor = System.Drawing.Color.Red
                    .Focus()
                End If
            End If
            '---------------------------------------------------------------------
            '賞与加算金額
            '---------------------------------------------------------------------
        End With

        ' With a bonus amount of 0, both bonus months must be 0; non-numeric months are reset to
        ' "0" first. With a positive amount, each month must be 0 to 12, and the two may match
        ' only when both are 0.
        With txtPayKinBonus
            .BackColor = System.Drawing.Color.White
            txtPayBonus1.BackColor = System.Drawing.Color.White
            txtPayBonus2.BackColor = System.Drawing.Color.White
            If VB.IsNumeric(Trim(.Text & Space(1))) = False Then
                StrMsg = StrMsg & "賞与加算金額 に誤りがあります。" & vbCrLf
                .BackColor = System.Drawing.Color.Red
                .Focus()
            ElseIf CDbl(Trim(.Text & Space(1))) < 0 Then
                StrMsg = StrMsg & "賞与加算金額 に誤りがあります。" & vbCrLf
                .BackColor = System.Drawing.Color.Red
                .Focus()
            ElseIf CDbl(Trim(.Text & Space(1))) = 0 Then
                If VB.IsNumeric(Trim(txtPayBonus1.Text & Space(1))) = False Then
                    txtPayBonus1.Text = "0"
                End If
                If VB.IsNumeric(Trim(txtPayBonus2.Text & Space(1))) = False Then
                    txtPayBonus2.Text = "0"
                End If
                If CDbl(Trim(txtPayBonus1.Text & Space(1))) <> 0 Then
                    StrMsg = StrMsg & "賞与加算金額が０円の場合、夏季賞与加算月は０を設定して下さい。" & vbCrLf
                    txtPayBonus1.BackColor = System.Drawing.Color.Red
                    txtPayBonus1.Focus()
                End If
                If CDbl(Trim(txtPayBonus2.Text & Space(1))) <> 0 Then
                    StrMsg = StrMsg & "賞与加算金額が０円の場合、冬季賞与加算月は０を設定して下さい。" & vbCrLf
                    txtPayBonus2.BackColor = System.Drawing.Color.Red
                    txtPayBonus2.Focus()
                End If
            Else
                '---------------------------------------------------------------------
                '夏季賞与加算月
                '---------------------------------------------------------------------
                If VB.IsNumeric(Trim(txtPayBonus1.Text & Space(1))) = False Then
                    StrMsg = StrMsg & "夏季賞与加算月 に誤りがあります。" & vbCrLf
                    txtPayBonus1.BackColor = System.Drawing.Color.Red
                    txtPayBonus1.Focus()
                ElseIf CDbl(Trim(txtPayBonus1.Text & Space(1))) < 0 Or CDbl(Trim(txtPayBonus1.Text & Space(1))) > 12 Then
                    StrMsg = StrMsg & "夏季賞与加算月 に誤りがあります。" & vbCrLf
                    txtPayBonus1.BackColor = System.Drawing.Color.Red
                    txtPayBonus1.Focus()
                End If
                '---------------------------------------------------------------------
                '冬季賞与加算月
                '---------------------------------------------------------------------
                If VB.IsNumeric(Trim(txtPayBonus2.Text & Space(1))) = False Then
                    StrMsg = StrMsg & "冬季賞与加算月 に誤りがあります。" & vbCrLf
                    txtPayBonus2.BackColor = System.Drawing.Color.Red
                    txtPayBonus2.Focus()
                ElseIf CDbl(Trim(txtPayBonus2.Text & Space(1))) < 0 Or CDbl(Trim(txtPayBonus2.Text & Space(1))) > 12 Then
                    StrMsg = StrMsg & "冬季賞与加算月 に誤りがあります。" & vbCrLf
                    txtPayBonus2.BackColor = System.Drawing.Color.Red
                    txtPayBonus2.Focus()
                End If
                '---------------------------------------------------------------------
                '夏季賞与加算月と冬季賞与加算月が同じか？
                '---------------------------------------------------------------------
                If VB.IsNumeric(Trim(txtPayBonus1.Text & Space(1))) And _
                                VB.IsNumeric(Trim(txtPayBonus2.Text & Space(1))) Then
                    ' Months 7 and 7 are flagged; 0 and 0 are not.
                    If CDbl(Trim(txtPayBonus1.Text & Space(1))) = CDbl(Trim(txtPayBonus2.Text & Space(1))) And _
                        CDbl(Trim(txtPayBonus1.Text & Space(1))) <> 0 Then
                        StrMsg = StrMsg & "夏季賞与加算月 と 冬季賞与加算月 が同じ月になっています。" & vbCrLf
                        txtPayBonus1.BackColor = System.Drawing.Color.Red
                        txtPayBonus2.BackColor = System.Drawing.Color.Red
                        txtPayBonus2.Focus()
                    End If
                End If
            End If
        End With

        '************************************************************************************
        '20060315 追加
        '------------------------------------------------------------------------------------
        '                             ■支払日■
        '                              数値チェックのみ
        '------------------------------------------------------------------------------------
        With txtPayDay
            .BackColor = System.Drawing.Color.White

            If VB.IsNumeric(Trim(.Text & Space(1))) = False Then
                StrMsg = StrMsg & "支払日 に誤りがあります。" & vbCrLf
                .BackColor = System.Drawing.Color.Red
                .Focus()
            ElseIf VB.Fix(txtPayDay.Text) < 0 Or VB.Fix(txtPayDay.Text) > 31 Then
                StrMsg = StrMsg & "支払日 は0～31の数値を入力して下さい。" & vbCrLf
                .BackColor = System.Drawing.Color.Red
                .Focus()
            End If
        End With
        '************************************************************************************

        '***************************************************************
        '＊＊＊１．日付チェック＊＊＊
        '---------------------------------------------------------------
        Dim Keika As String '経過日数
        Keika = ""
        ' The start date is entered as a year and month. "/01" is appended so it can be checked as
        ' a full date. A valid entry is rewritten by P_DateFormat2 with format 214. Keika receives
        ' the limit-check detail, which is shown in the message.
        With txtPayStaDate
            .BackColor = System.Drawing.Color.White
            If Trim(.Text & Space(1)) <> "" Then
                If P_IsDate(.Text & "/01") = False Then '月度ルーチン 2014.12.06
                    StrMsg = StrMsg & "支払開始日付 に誤りがあります。" & vbCrLf
                    .BackColor = System.Drawing.Color.Red
                    .Focus()
                ElseIf P_GetLimitDateCheck(2, 0, .Text & "/01", Keika) = False Then
                    .BackColor = System.Drawing.Color.Red
                    .Focus()
                    StrMsg = StrMsg & "支払開始日付 に誤りがあります。" & vbCrLf & Keika & vbCrLf
                Else
                    txtPayStaDate.Text = P_DateFormat2(txtPayStaDate.Text & "/1", 214) '2014.12.06 月度ルーチン
                End If

                ' A result outside the 24-month window only prepares a confirmation in LimitMsg,
                ' not an error. That confirmation is shown later, and only when there are no other
                ' errors.
                If P_DateRangeCheck(txtPayStaDate.Text & "/1", 24, 24, 0) <> 0 Then
                    LimitMsg = "日付に誤りか2年以上未来または過去の日付になっています。" & vbCrLf
                    LimitMsg = LimitMsg & "この日付のままでよろしいですか？"
                End If

                Call S_SetPayDate() 'V1.10.0.3追加申し渡し時(2008.12.17)
            Else
                ' An empty start date clears the end-date label and skips S_SetPayDate.
                lblPayEndDate.Text = ""
            End If
        End With

        '------------------------------------------------------------------------------------
        '                             ■金融機関■
        '                              金融機関コード
        '                              金融機関名
        '------------------------------------------------------------------------------------
        With txtBankName
            .Text = Trim(.Text)
            Keika = ""
            ' P_CheckLengthOutMsg fills Keika with text that completes the message for names
            ' longer than the 40 limit.
            If P_CheckLengthOutMsg(.Text, 40, Keika) = False Then
                StrMsg = StrMsg & "金融機関名" & Keika & vbCrLf
                .BackColor = System.Drawing.Color.Red
                .Focus()
            End If
        End With
        '---------------------------------------------------------------
        'エラーメッセージ表示
        If StrMsg <> "" Then
            ' All collected errors are shown together in one box and copied to lblInfoErrMsg.
            ' Focus ends on the last failing field, because each failure calls Focus in turn.
            Call ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
            Me.lblInfoErrMsg.Text = StrMsg
            BooDataCheck = False
        Else
            If LimitMsg <> "" Then
                ' A nonzero reply means the user declined the out-of-range date. Focus returns to
                ' the start date, and the method returns False.
                If ComMjMsgBox.P_MsgYorN2(LimitMsg, 1, 1, 1) <> 0 Then ' 擬似委託の場合でも確認はできるよう
                    txtPayStaDate.Focus()
                    GoTo SKIP
                End If
            End If

            '割賦元金が0より大きいなら
            If VB.IsNumeric(Trim(txtPayKappuKin.Text & Space(1))) Then
                ' Recalculation runs only for a positive principal. A zero principal reaching this
                ' point skips it and still returns True. A failed calculation jumps to SKIP with
                ' the result still False.
                If CDbl(Trim(txtPayKappuKin.Text & Space(1))) > 0 Then
                    If RbtnKappuCalckKbn1.Checked = True Then
                        '一括計算した後、コード作成
                        If P_LoanCalc(0, 1) = False Then  '一括計算
                            GoTo SKIP ' 2018/01/16
                        End If
                    Else
                        '手動再計算
                        If P_LoanManualReCalc(True) = False Then
                            GoTo SKIP ' 2018/01/16
                        End If
                    End If
                End If
            End If

            BooDataCheck = True
        End If
SKIP:

        ' This is the only assignment of the return value apart from the early Return True, so
        ' every GoTo SKIP path returns False.
        P_DataCheck = BooDataCheck

    End Function
End Class
