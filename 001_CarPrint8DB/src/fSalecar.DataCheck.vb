' Validates the vehicle fields of this sale form and returns whether the entry may go ahead. Each
' check first paints its control white, then paints it red and gives it focus when it fails, so
' the last failing control checked ends up with focus. Failures fall into two strings: W_ErrMsg
' holds questions the user may accept, and W_ErrMsg2 holds errors that always give False. A
' non-numeric body price or tax, or any plate flag, ends the check early. Option Compare Text
' makes string comparisons ignore case, and Option Strict Off allows the late-bound calls made
' through W_Ctl.
Option Compare Text
Option Strict Off
Option Explicit On

Imports CarPrint8DB.ComFunc
Imports CarPrint8DB.ComFunc.MjComFunc
Imports CarPrint8DB.ComFunc.ComMjCalendar
Imports CarPrint8DB.ComFunc.MjComMsgBoxPackage

Partial Friend Class fSalecar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only in the last block, when no hard error was gathered and no plate flag is
    ''' set, and then either nothing needed asking or the user accepted the question box; every
    ''' early Exit Function leaves the False set below.
    ''' </summary>
    Private Function P_DataCheck() As Boolean

        ' Declared As Object so one variable can hold both combo boxes and text boxes; with Option
        ' Strict Off, BackColor, Text, SelectedIndex and Focus are resolved at run time, so a
        ' misspelt member name fails only when that line runs.
        Dim W_Ctl As Object
        Dim W_DataCheck As Boolean
        ' W_ErrMsg gathers questions ending in a yes/no prompt, and W_ErrMsg2 gathers errors that
        ' block the result; each entry ends with vbNewLine so they stack into one message box.
        Dim W_ErrMsg As String
        Dim W_ErrMsg2 As String


        ' Starting at False means any Exit Function below returns False without further
        ' assignment.
        W_DataCheck = False
        W_ErrMsg = ""
        W_ErrMsg2 = ""


        '-----データチェック
        '①新車中古車区分チェック
        W_Ctl = CmbShinChuKbn
        ' Resetting to white on every run clears a red mark left by an earlier failed run once the
        ' field is fixed.
        W_Ctl.BackColor = System.Drawing.Color.White
        ' Both no selection (-1) and the first entry (0) count as unset here; the user is only
        ' asked, not blocked.
        If W_Ctl.SelectedIndex <= 0 Then
            W_ErrMsg = W_ErrMsg & "新車・中古車の別が未設定ですが、よろしいですか？" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '②車名チェック
        W_Ctl = txtCarShamei
        W_Ctl.BackColor = System.Drawing.Color.White
        ' Appending a space before trimming turns a Nothing text into " ", so Nothing, "" and
        ' all-space text all trim to "" and equal Trim(Space(1)); for example "   " becomes "    "
        ' and then "", so it counts as empty.
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
            W_ErrMsg = W_ErrMsg & "車名が未設定ですが、よろしいですか？" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        Else
            ' Writing the trimmed text back means the later length check on this field measures
            ' the value without edge spaces.
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '③車種チェック
        W_Ctl = txtCarShashu
        W_Ctl.BackColor = System.Drawing.Color.White
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
            W_ErrMsg = W_ErrMsg & "車種が未設定ですが、よろしいですか？" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '④グレードチェック
        W_Ctl = txtGrade
        W_Ctl.BackColor = System.Drawing.Color.White
        ' An empty grade raises nothing at this point; the grade is trimmed and length-checked
        ' further down.
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
        End If

        '⑤色チェック
        W_Ctl = txtColor
        W_Ctl.BackColor = System.Drawing.Color.White
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '⑥排気量チェック
        W_Ctl = txtHaikiryo
        W_Ctl.BackColor = System.Drawing.Color.White
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '⑥排気量単位チェック
        W_Ctl = CmbHaikiryoUnit
        W_Ctl.BackColor = System.Drawing.Color.White
        If W_Ctl.SelectedIndex < 0 Then

        End If

        '⑦ドア数チェック
        W_Ctl = txtDoor
        W_Ctl.BackColor = System.Drawing.Color.White
        ' A blank door count passes. Otherwise the three branches report in order: not numeric
        ' gives (1), a value over 9 gives (2), and a fraction gives (3); all three go to the
        ' blocking messages.
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
        ElseIf Not IsNumeric(Trim(W_Ctl.Text & Space(1))) Then
            W_ErrMsg2 = W_ErrMsg2 & "ドア数は9以下の整数値を設定して下さい。(1)" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        ElseIf Trim(W_Ctl.Text & Space(1)) > 9 Then
            W_ErrMsg2 = W_ErrMsg2 & "ドア数は9以下の整数値を設定して下さい。(2)" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        ElseIf CDbl(Trim(W_Ctl.Text & Space(1))) <> Fix(Trim(W_Ctl.Text & Space(1))) Then
            W_ErrMsg2 = W_ErrMsg2 & "ドア数は9以下の整数値を設定して下さい。(3)" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '⑧変速器コードチェック
        W_Ctl = CmbHensokuki
        W_Ctl.BackColor = System.Drawing.Color.White
        ' A transmission entry is trimmed only when a real item past index 0 is selected.
        If W_Ctl.SelectedIndex <= 0 Then
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '⑨型式チェック
        W_Ctl = txtKatashiki
        W_Ctl.BackColor = System.Drawing.Color.White
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '⑩装備品チェック
        W_Ctl = txtSobihin
        W_Ctl.BackColor = System.Drawing.Color.White
        If Trim(W_Ctl.Text & Space(1)) = Trim(Space(1)) Then
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
        End If

        '⑭本体価格
        W_Ctl = txtSharyoHontaiKin
        W_Ctl.BackColor = System.Drawing.Color.White
        If Not IsNumeric(Trim(W_Ctl.Text & Space(1))) Then
            W_ErrMsg2 = W_ErrMsg2 & "本体価格は数値を設定して下さい。" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
            ' Exit here returns False after showing the reasons gathered so far. A blank price
            ' counts as not numeric and takes this path.
            ComMjMsgBox.S_MsgBox(W_ErrMsg2, "S", 1)
            Exit Function
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
            ' A zero or negative body price is only a question, so the user can still accept it;
            ' for example "0" adds a question showing the amount formatted with "#,##0".
            If CDbl(W_Ctl.text) <= 0 Then
                W_ErrMsg = W_ErrMsg & "本体価格が" & P_NumFormatVB(W_Ctl.text, "#,##0") & " ですが、よろしいですか？" & vbNewLine
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If
        End If

        '⑳自動車取得税
        W_Ctl = txtJidoushaShtokuTaxkin
        W_Ctl.BackColor = System.Drawing.Color.White
        If Not IsNumeric(Trim(W_Ctl.Text & Space(1))) Then
            W_ErrMsg2 = W_ErrMsg2 & "自動車取得税は数値を設定して下さい。" & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
            ' As with the body price, a blank or non-numeric tax ends the check with False after
            ' showing the reasons gathered so far. A tax of 0 passes without a question; only a
            ' negative amount asks.
            ComMjMsgBox.S_MsgBox(W_ErrMsg2, "S", 1)
            Exit Function
        Else
            W_Ctl.Text = Trim(W_Ctl.Text)
            If CDbl(W_Ctl.text) < 0 Then
                W_ErrMsg = W_ErrMsg & "自動車取得税が" & P_NumFormatVB(W_Ctl.text, "#,##0") & " ですが、よろしいですか？" & vbNewLine
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If
        End If


        ' W_strErr receives the helpers' explanation text, which is appended after the field's own
        ' line; further down it is reused to hold the plate check's flag string.
        Dim W_strErr As String = ""
        '21　非課税予備名4
        W_Ctl = txtHikazeiYobiNm4
        W_Ctl.BackColor = System.Drawing.Color.White
        ' A False result from the length helper, called with 20, marks the field and adds a
        ' blocking error with the helper's text.
        If Not P_CheckLengthOutMsg(W_Ctl.Text, 20, W_strErr) Then
            W_Ctl.Focus()
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_ErrMsg2 = W_ErrMsg2 & "非課税予備名4 に誤りがあります。" & vbNewLine & W_strErr & vbNewLine
        End If

        '22　非課税予備金額4
        W_Ctl = txtHikazeiYobiKin4
        W_Ctl.BackColor = System.Drawing.Color.White
        ' Concatenating "" turns a Nothing text into "" before the value is passed to the currency
        ' check.
        If Not P_CurrencyCheck(W_Ctl.Text & "", 1, 1, 0) Then
            W_Ctl.Focus()
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_ErrMsg2 = W_ErrMsg2 & "非課税予備金額4 に誤りがあります。" & vbNewLine
        End If
        ' Set to 1 when any field checked in the block below holds a value; it adds no message of
        ' its own and is turned into a question at the end.
        Dim W_Jyogai_JuniiFlg As Integer = 0

        ' Index 2 is treated as used car, so for every other index, including no selection, a
        ' filled used-car field is marked red; for example index 1 with a mileage of "50000" sets
        ' the flag and turns the mileage field red.
        If Not CmbShinChuKbn.SelectedIndex = 2 Then
            '新車・中古車の区分 ＝ 中古車以外

            '①陸運局等登録事務所名称
            W_Ctl = CmbRikuunKyoku
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                ' A filled field sets only the flag and colour here; the single question about it
                ' is built in the final block.
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '③番号記号等
            W_Ctl = txtNumberKigo
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '④番号１
            W_Ctl = txtNumber1
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '⑤番号２
            W_Ctl = txtNumber2
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '⑥車台番号
            W_Ctl = txtShadaiBango
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '33　年式元号
            W_Ctl = CmbGengo
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '34　登録番号陸運局コード
            W_Ctl = CmbRikuunKyoku
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '35　年式（型式指定）
            W_Ctl = txtNenshiki_Katashiki
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '36　走行距離
            W_Ctl = txtSokoKyori
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '37　車検満了日
            W_Ctl = txtShakenYukoKigen
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '38　点検簿区分
            W_Ctl = CmbTenkenboUmu
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '39　資源有効利用区分
            W_Ctl = CmbSiyoKubun
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

            '40　取得区分
            W_Ctl = CmbShuHukuUmu
            W_Ctl.BackColor = System.Drawing.Color.White
            If Trim(W_Ctl.Text & Space(1)) <> Trim(Space(1)) Then
                W_Jyogai_JuniiFlg = 1
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
            End If

        End If

        ' The checks from here on trim each field again and compare it against a maximum passed to
        ' the helper, 30 for the grade, adding a blocking error that starts with the field name.
        W_Ctl = txtGrade
        W_Ctl.Text = Trim(W_Ctl.Text)
        ' W_strErr is cleared before each call so text from the previous check cannot be appended
        ' to this field's message.
        W_strErr = ""         '16　グレード

        If Not P_CheckLengthOutMsg(W_Ctl.text, 30, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "グレードは" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '19　形式
        W_Ctl = txtKatashiki
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 20, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "型式は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '19　原動機型式
        W_Ctl = txtGendokiKatashiki
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 40, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "原動機型式は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If


        '車検満了日のチェック
        W_Ctl = txtShakenYukoKigen
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        ' A blank inspection expiry date is skipped; only a filled date goes to the limit-date
        ' helper, whose explanation is appended on failure.
        If Trim(W_Ctl.text & Space(1)) <> "" Then
            If Not P_GetLimitDateCheck(1, 0, W_Ctl.Text & "", W_strErr) Then
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
                W_ErrMsg2 = W_ErrMsg2 & "車検満了日に誤りがあります。" & vbNewLine & W_strErr & vbNewLine
            End If
        End If

        '27 型式指定（指定番号）
        W_Ctl = txtKatashikiNo
        W_Ctl.BackColor = System.Drawing.Color.White
        ' The type designation number is checked against a maximum of 6 passed to the length
        ' helper.
        If Not P_CheckLengthOutMsg(W_Ctl.Text, 6, W_strErr) Then
            W_Ctl.Focus()
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_ErrMsg2 = W_ErrMsg2 + "型式指定番号 に誤りがあります。" & vbNewLine & W_strErr & vbNewLine
        End If

        ' 28 類別（指定番号）
        W_Ctl = txtRuibetsuNo
        W_Ctl.BackColor = System.Drawing.Color.White
        If Not P_CheckLengthOutMsg(W_Ctl.Text, 6, W_strErr) Then
            W_Ctl.Focus()
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_ErrMsg2 = W_ErrMsg2 + "類別指定番号 に誤りがあります。" & vbNewLine & W_strErr & vbNewLine
        End If

        '車種
        W_Ctl = txtCarShashu
        W_Ctl.text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 50, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "車種は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '車名
        W_Ctl = txtCarShamei
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 50, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "車名は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '8　車台番号
        W_Ctl = txtShadaiBango
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 30, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "車台番号は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '11　装備品
        W_Ctl = txtSobihin
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 200, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "装備品は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '23　排気量
        W_Ctl = txtHaikiryo
        ' For the displacement field this block only trims a non-blank value; the blocking length
        ' check follows in the next block.
        W_Ctl.BackColor = System.Drawing.Color.White
        If Trim(W_Ctl.text & Space(1)) <> Trim(Space(1)) Then
            W_Ctl.text = Trim(W_Ctl.text & Space(1))
            If IsNumeric(W_Ctl.text) Then

            End If

        End If

        W_Ctl = txtHaikiryo
        '23　排気量
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 20, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "排気量は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If


        '24　排気量２
        W_Ctl = txtHaikiryo2
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 20, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "排気量2は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If


        '13　変速器
        W_Ctl = CmbHensokuki
        ' The combo text goes through Text & Space(1) and Trim so a Nothing text becomes "" before
        ' the Ketasu helper checks it against 10.
        W_Ctl.Text = Trim(W_Ctl.Text & Space(1))
        If Not P_CheckLengthOutMsgKetasu(W_Ctl.Text, 10, W_strErr) Then
            W_Ctl.Focus()
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_ErrMsg2 = W_ErrMsg2 + "変速器 に誤りがあります。" & vbNewLine & W_strErr & vbNewLine
        End If

        '14　年式
        W_Ctl = txtNenshiki_Katashiki
        ' The model year is trimmed first, so the IsNumeric checks here and in the era block below
        ' test the trimmed value.
        W_Ctl.Text = Trim(W_Ctl.Text)

        '半角スペース対応
        If Trim(W_Ctl.text & Space(1)) <> "" Then
            W_Ctl.text = Trim(W_Ctl.text & Space(1))
            ' A blank year is allowed; a filled one that is not numeric is a blocking error.
            If Not IsNumeric(W_Ctl.text) Then
                '数値チェック
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
                W_ErrMsg2 = W_ErrMsg2 + "年式は数値を設定して下さい。" & vbNewLine
            End If
        End If

        '33　年式元号
        W_Ctl = CmbGengo

        '半角スペース対応
        If Trim(W_Ctl.Text & Space(1)) = "" Then
            ' A year without an era is a blocking error; an era without a year passes.
            If Trim(Me.txtNenshiki_Katashiki.Text + Space(1)) <> "" Then
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
                W_ErrMsg2 = W_ErrMsg2 & "年式設定時は年式の元号を設定して下さい。" & vbNewLine
            End If
        Else
            If Trim(Me.txtNenshiki_Katashiki.Text + Space(1)) <> "" Then
                ' This IsNumeric guard keeps the string-to-number comparisons below from throwing
                ' on text such as "abc"; non-numeric years were already reported above.
                If IsNumeric(Me.txtNenshiki_Katashiki.Text) Then
                    ' Each era index has its own upper bound on the year, and indexes other than
                    ' 1, 2 and 3 get no range check.
                    Select Case CmbGengo.SelectedIndex
                        Case 1
                            ' The text is compared with 65 as a number, so for index 1 a year of
                            ' "64" passes and "65" marks both the era and the year red.
                            If Me.txtNenshiki_Katashiki.Text >= 65 Then
                                CmbGengo.BackColor = System.Drawing.Color.Red
                                txtNenshiki_Katashiki.BackColor = System.Drawing.Color.Red
                                txtNenshiki_Katashiki.Focus()
                                W_ErrMsg2 = W_ErrMsg2 & "年式の元号と年の関係に誤りがあります。" & vbNewLine
                            End If
                        Case 2
                            '      S7年（1932年）
                            If Me.txtNenshiki_Katashiki.Text >= 32 Then
                                CmbGengo.BackColor = System.Drawing.Color.Red
                                txtNenshiki_Katashiki.BackColor = System.Drawing.Color.Red
                                txtNenshiki_Katashiki.Focus()
                                W_ErrMsg2 = W_ErrMsg2 & "年式の元号と年の関係に誤りがあります。" & vbNewLine
                            End If
                        Case 3
                            '      H1年（1989年）
                            If Val(Me.txtNenshiki_Katashiki.Text) > CDbl(P_DateFormat2(PubStrLimitMaxDate, 213)) Then
                                CmbGengo.BackColor = System.Drawing.Color.Red
                                txtNenshiki_Katashiki.BackColor = System.Drawing.Color.Red
                                txtNenshiki_Katashiki.Focus()
                                W_ErrMsg2 = W_ErrMsg2 & "年式の元号と年の関係に誤りがあります。" & vbNewLine
                            End If
                    End Select
                End If
            End If
        End If

        '36　走行距離
        W_Ctl = txtSokoKyori
        W_Ctl.Text = Trim(W_Ctl.Text)
        ' A blank mileage passes. A non-numeric one is reported, and the range helper still runs
        ' on it, so both messages can appear together.
        If Trim(W_Ctl.text & Space(1)) <> Trim(Space(1)) Then
            W_Ctl.text = Trim(W_Ctl.text & Space(1))
            If Not IsNumeric(W_Ctl.text) Then
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
                W_ErrMsg2 = W_ErrMsg2 + "走行距離は数値を設定して下さい。" & vbNewLine
            End If

            ' Whether the mileage is in range is decided by P_CheckCarSokoKyori; the message text
            ' names the limit but the code here does not compare against it.
            If P_CheckCarSokoKyori("", W_Ctl.Text, 1, False) = False Then
                W_Ctl.BackColor = System.Drawing.Color.Red
                W_Ctl.Focus()
                W_ErrMsg2 = W_ErrMsg2 + "走行距離は 9,999,999 以下の数値を設定して下さい。" & vbNewLine
            End If

        End If

        '17　塗色
        W_Ctl = txtColor
        W_Ctl.Text = Trim(W_Ctl.Text)
        W_strErr = ""
        If Not P_CheckLengthOutMsg(W_Ctl.text, 20, W_strErr) Then
            W_ErrMsg2 = W_ErrMsg2 & "塗色は" & W_strErr & vbNewLine
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_Ctl.Focus()
        End If

        '陸運局等登録事務所の名称
        W_Ctl = CmbRikuunKyoku
        W_Ctl.BackColor = System.Drawing.Color.White
        ' This resets the office name to white and trims it through Text & Space(1), clearing any
        ' red from the used-car checks before its Ketasu length check against 4.
        W_Ctl.Text = Trim(W_Ctl.Text & Space(1))
        If Not P_CheckLengthOutMsgKetasu(W_Ctl.Text, 4, W_strErr) Then
            W_Ctl.Focus()
            W_Ctl.BackColor = System.Drawing.Color.Red
            W_ErrMsg2 = W_ErrMsg2 + "陸運局等登録事務所の名称 に誤りがあります。" & vbNewLine & W_strErr & vbNewLine
        End If

        '20　番号１
        txtNumber1.BackColor = System.Drawing.Color.White
        '21　番号記号
        txtNumberKigo.BackColor = System.Drawing.Color.White
        '22　番号２
        txtNumber2.BackColor = System.Drawing.Color.White
        ' The plate fields are set to white above, the office name before its length check. That
        ' clears any red left on them by the used-car checks. From here this result decides their
        ' colour, and a red mark from the length check stays.
        W_strErr = P_ChecckCarTorokuNumberPlate(1, 1, CmbRikuunKyoku.Text, txtNumber1.Text, txtNumberKigo.Text, txtNumber2.Text)

        ' W_strErr now holds the plate check's flags, read by position: 0 office name, 1 number 1,
        ' 2 symbol, 3 number 2, and 4 marking all four fields at once. For example "01000" turns
        ' only txtNumber1 red, and "00001" turns all four red.
        If W_strErr.Substring(4, 1) = "1" Then
            '13 ナンバープレートシリアル №
            CmbRikuunKyoku.BackColor = System.Drawing.Color.Red
            txtNumber1.BackColor = System.Drawing.Color.Red
            txtNumberKigo.BackColor = System.Drawing.Color.Red
            txtNumber2.BackColor = System.Drawing.Color.Red
        Else
            If W_strErr.Substring(0, 1) = "1" Then
                '1 陸運局等登録事務所の名称
                CmbRikuunKyoku.BackColor = System.Drawing.Color.Red
            End If
            If W_strErr.Substring(1, 1) = "1" Then
                '2 番号１
                txtNumber1.BackColor = System.Drawing.Color.Red
            End If
            If W_strErr.Substring(2, 1) = "1" Then
                '3 番号記号
                txtNumberKigo.BackColor = System.Drawing.Color.Red
            End If
            If W_strErr.Substring(3, 1) = "1" Then
                '4 番号２
                txtNumber2.BackColor = System.Drawing.Color.Red
            End If

        End If


        ' Any plate flag ends the check here with False. The plate check has shown its own message;
        ' anything gathered in W_ErrMsg2 is shown in a box before leaving.
        If W_strErr.Substring(0, 1) = "1" Or W_strErr.Substring(1, 1) = "1" Or W_strErr.Substring(2, 1) = "1" Or W_strErr.Substring(3, 1) = "1" Or W_strErr.Substring(4, 1) = "1" Then
            ' The blocking errors gathered so far are shown only when there are any; the return is
            ' False either way.
            If W_ErrMsg2 <> "" Then
                ComMjMsgBox.S_MsgBox(W_ErrMsg2, "S", 1)
            End If
            Exit Function
        End If

        ' Blocking errors are shown and the result stays False. Otherwise the questions are asked
        ' in one box, with the used-car notice added after a blank line when the flag is set, and
        ' a return of 0 from P_MsgYorN2 is taken as acceptance. For example, no vehicle kind plus
        ' a price of 0 gives two questions in one box.
        If W_ErrMsg2 <> "" Then
            ComMjMsgBox.S_MsgBox(W_ErrMsg2, "S", 1)
        ElseIf W_ErrMsg <> "" Then
            If W_Jyogai_JuniiFlg > 0 Then
                W_ErrMsg = W_ErrMsg + vbNewLine + "新車・中古車の区分が中古車以外なのに中古車独自の情報が設定されていますが、よろしいですか？"
            End If
            If ComMjMsgBox.P_MsgYorN2(W_ErrMsg, 1, 1, 1) = 0 Then
                W_DataCheck = True
            End If
        Else
            ' With no questions, the used-car notice is asked alone when the flag is set.
            If W_Jyogai_JuniiFlg > 0 Then
                If ComMjMsgBox.P_MsgYorN2("新車・中古車の区分が中古車以外なのに中古車独自の情報が設定されていますが、よろしいですか？", 1, 1, 1) = 0 Then
                    W_DataCheck = True
                End If
            Else
                ' Nothing to report or ask, so the check passes without any dialog.
                W_DataCheck = True
            End If
        End If

        ' Only this line sets the return value; on the paths that reach it, W_DataCheck is True
        ' only where the branches above set it.
        P_DataCheck = W_DataCheck

    End Function

End Class
