' Validates and saves the entries on the fShokeihi cost and tax form, which covers agency fees,
' taxes, insurance and spare taxable and non-taxable lines. P_DataCheck runs every field check
' without stopping at the first failure. Each failing box turns red and takes focus, and its
' message is added to one combined text that is shown in a single message box. P_Update copies the
' boxes and total labels into slot 1 of the shared Pub arrays, recalculates, and pushes the totals
' to faMain's labels. Option Strict Off lets P_Update assign text to numeric arrays through
' implicit conversion, and Option Compare Text makes string comparisons case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Friend Class fShokeihi
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "
#End Region

    ''' <summary>
    ''' Returns True only when no check added a message. Each box is reset to white before it is
    ''' tested, so a box that was red from an earlier attempt clears once corrected. Because every
    ''' failure calls Focus, the last failing box in check order ends up focused.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim obj As System.Windows.Forms.Control
        Dim WkInt As Integer
        Dim WkStr As String
        Dim WkStrZei As String
        Dim WkStrMsg As String
        Dim WkMsg2 As String

        ' The default is False; only the final branch, reached with an empty message, sets True.
        P_DataCheck = False
        WkStrMsg = ""
        ' WkMsg2 is handed to each length check, and whatever it holds afterwards is appended
        ' under that field's error line.
        WkMsg2 = ""
        obj = txtKensaDaikoHiyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            ' The check carries on after a failure, so every bad field gets its own line in the
            ' combined message.
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "検査登録代行費用 に誤りがあります。" & vbCrLf
        End If
        obj = txtShakoShomeiDaikoHiyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "車庫証明手続代行費用 に誤りがあります。" & vbCrLf
        End If
        obj = txtNoshaHiyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "納車費用 に誤りがあります。" & vbCrLf
        End If
        obj = txtShitadoriCarTetudukiHiyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "下取車諸手続代行費用 に誤りがあります。" & vbCrLf
        End If
        obj = txtShitadoriCarSateiRyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "下取車査定料 に誤りがあります。" & vbCrLf
        End If
        ' Name fields are checked for length against a limit of 20 rather than as currency. The
        ' helper's own explanation is added on the line after the field's error.
        obj = txtKazeiYobiNm1
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備名1 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtKazeiYobiKn1
        obj.BackColor = System.Drawing.Color.White
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備金額1 に誤りがあります。" & vbCrLf
        End If
        obj = txtKazeiYobiNm2
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備名2 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtKazeiYobiKn2
        obj.BackColor = System.Drawing.Color.White
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備金額2 に誤りがあります。" & vbCrLf
        End If
        obj = txtKazeiYobiNm3
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備名3 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtKazeiYobiKn3
        obj.BackColor = System.Drawing.Color.White
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備金額3 に誤りがあります。" & vbCrLf
        End If
        obj = txtKazeiYobiNm4
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備名4 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtKazeiYobiKn4
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "課税予備金額4 に誤りがあります。" & vbCrLf
        End If
        obj = txtKensaTorokuHiyou
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "検査登録預り法定費用 に誤りがあります。" & vbCrLf
        End If
        obj = txtShakoShomeiRyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "車庫証明預り法定費用 に誤りがあります。" & vbCrLf
        End If
        obj = txtShitadoriCarAzukariHoteiHiyo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "下取車預り法定費用 に誤りがあります。" & vbCrLf
        End If
        ' The month field is not validated through the currency helper. Non-numeric text is
        ' overwritten with "0" in the box itself, so the CDbl calls below cannot fail.
        obj = txtJidoshaZeiStaMM
        obj.BackColor = System.Drawing.Color.White
        ' Blank text trims to an empty string, which IsNumeric rejects, so a blank box becomes 0
        ' and passes the range test.
        If Not IsNumeric(Trim(obj.Text & Space(1))) Then obj.Text = CStr(0)
        ' Accepts 0 to 12, with 0 meaning an annual amount. For example, "13" adds the message,
        ' while "5.5" passes here and is later truncated to 5 by Fix in P_Update. Unlike the
        ' currency fields, a failure here neither colours the box nor moves focus.
        If CDbl(obj.Text) < 0 Or CDbl(obj.Text) > 12 Then
            WkStrMsg = WkStrMsg & "自動車税開始月 に誤りがあります。" & vbCrLf & "年額の場合は0を設定して下さい。" & vbCrLf
        End If
        obj = txtJidoshaZeigaku
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "自動車税額 に誤りがあります。" & vbCrLf
        End If
        obj = txtJidoshaShutokuZeiGaku
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "自動車取得税 に誤りがあります。" & vbCrLf
        End If
        obj = txtJidoshaJuryoZeiGaku
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "自動車重量税 に誤りがあります。" & vbCrLf
        End If
        obj = txtShitadoriCarMinouJidoushaZeiGaku
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "下取車未納自動車税 に誤りがあります。" & vbCrLf
        End If
        obj = txtJAF_Kanyuryo
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "ＪＡＦ加入料 に誤りがあります。" & vbCrLf
        End If
        ' Uses the same coercion as the start month, with a wider range of 0 to 37 months and 0
        ' meaning not set.
        obj = txtJibaisekiHokenMonths
        obj.BackColor = System.Drawing.Color.White
        If Not IsNumeric(Trim(obj.Text & Space(1))) Then obj.Text = CStr(0)
        If CDbl(obj.Text) < 0 Or CDbl(obj.Text) > 37 Then
            WkStrMsg = WkStrMsg & "自賠責保険月数 に誤りがあります。" & vbCrLf & "未設定の場合は0を設定して下さい。" & vbCrLf
        End If
        obj = txtJidoshaJibaisekiHokenKin
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "自賠責保険料 に誤りがあります。" & vbCrLf
        End If
        ' The two insurance detail amounts are forced to numeric text first, so the sum compared
        ' against the total below cannot fail on a blank box.
        If Not IsNumeric(Trim(txt任意車両保険金.Text & Space(1))) Then txt任意車両保険金.Text = CStr(0)
        If Not IsNumeric(Trim(txt任意搭乗者保険金.Text & Space(1))) Then txt任意搭乗者保険金.Text = CStr(0)
        obj = txtNiniHokenKin
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "任意保険金合計 に誤りがあります。" & vbCrLf
        Else
            ' The consistency test runs only when the total itself passed the currency check. For
            ' example, a vehicle amount of 30000 and a passenger amount of 5000 require a total of
            ' exactly 35000.
            If CDbl(obj.Text) <> CDbl(txt任意車両保険金.Text) + CDbl(txt任意搭乗者保険金.Text) Then
                WkStrMsg = WkStrMsg & "任意保険金額が任意保険詳細設定で設定した金額と整合性がとれていません。" & vbCrLf
                WkStrMsg = WkStrMsg & "任意保険詳細設定の内容を変更して下さい。" & vbCrLf
                obj.Focus()
                obj.BackColor = System.Drawing.Color.Red
            End If
        End If
        obj = txtHikazeiYobiNm1
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備名1 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtHikazeiYobiKin1
        obj.BackColor = System.Drawing.Color.White
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 1, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備金額1 に誤りがあります。" & vbCrLf
        End If
        obj = txtHikazeiYobiNm2
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備名2 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtHikazeiYobiKin2
        obj.BackColor = System.Drawing.Color.White
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 1, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備金額2 に誤りがあります。" & vbCrLf
        End If
        obj = txtHikazeiYobiNm3
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備名3 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtHikazeiYobiKin3
        obj.BackColor = System.Drawing.Color.White
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 1, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備金額3 に誤りがあります。" & vbCrLf
        End If
        obj = txtHikazeiYobiNm4
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CheckLengthOutMsg(obj.Text, 20, WkMsg2) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備名4 に誤りがあります。" & vbCrLf & WkMsg2 & vbCrLf
        End If
        obj = txtHikazeiYobiKin4
        obj.BackColor = System.Drawing.Color.White
        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 1, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "非課税予備金額4 に誤りがあります。" & vbCrLf
        End If
        ' The tax rate must pass two checks: it must first parse as a currency value, and only
        ' then is it checked by P_ZeirituCheck.
        obj = txtShohiyoTaxRitsu
        obj.BackColor = System.Drawing.Color.White

        '文字列データチェック
        If MjComFunc.P_CurrencyCheck(obj.Text & "", 0, 1, 0) = False Then
            obj.Focus()
            obj.BackColor = System.Drawing.Color.Red
            WkStrMsg = WkStrMsg & "販売諸費用税率 に誤りがあります。" & vbCrLf
        Else
            ' The trimmed rate text and a second string seeded with "0" are passed to
            ' P_ZeirituCheck.
            WkStrZei = Trim(txtShohiyoTaxRitsu.Text & Space(1))
            WkStr = CStr(0)
            ' A result of 0 counts as accepted; any other result marks the rate red and adds its
            ' message.
            If P_ZeirituCheck(WkStrZei, WkStr) = 0 Then
            Else
                obj.Focus()
                obj.BackColor = System.Drawing.Color.Red
                WkStrMsg = WkStrMsg & "販売諸費用税率 に誤りがあります。" & vbCrLf
            End If
        End If
        ' All collected errors appear together in one box, using the "S" and 1 arguments that
        ' ComMjMsgBox.S_MsgBox expects here.
        If WkStrMsg <> "" Then
            WkStr = "S"
            WkInt = 1
            Call ComMjMsgBox.S_MsgBox(WkStrMsg, WkStr, WkInt)
        Else
            P_DataCheck = True
        End If
    End Function
    ''' <summary>
    ''' Stores the form's values in slot 1 of the shared arrays and refreshes faMain. It returns
    ''' True whenever it runs to the end. A conversion failure in any assignment raises an exception
    ''' rather than returning False, so the checks in P_DataCheck are what keep the text of the
    ''' validated fields convertible.
    ''' </summary>
    Private Function P_Update() As Boolean
        '戻り値      True      - 処理終了
        '            False     - 処理未終了
        P_Update = False              '初期化(終了)
        '
        PubDecKensaTorokuDaikoHiyo(1) = txtKensaDaikoHiyo.Text
        ' With Option Strict Off, each text is converted implicitly to the element type of its
        ' target array. Decimal slots therefore receive numeric values, and the Pub*Nm and PubStr
        ' slots keep the raw text.
        PubDecShakoShomeiDaikoHiyo(1) = txtShakoShomeiDaikoHiyo.Text
        PubDecNoshaHiyo(1) = txtNoshaHiyo.Text
        PubDecShitadorishaDaikoHiyo(1) = txtShitadoriCarTetudukiHiyo.Text
        PubDecShitadoriSateiryo(1) = txtShitadoriCarSateiRyo.Text
        PubDecShokeihiKazeiYobiKin1(1) = txtKazeiYobiKn1.Text
        PubStrShokeihiKazeiYobiNm2(1) = txtKazeiYobiNm2.Text
        PubDecShokeihiKazeiYobiKin2(1) = txtKazeiYobiKn2.Text
        PubStrShokeihiKazeiYobiNm3(1) = txtKazeiYobiNm3.Text
        PubDecShokeihiKazeiYobiKin3(1) = txtKazeiYobiKn3.Text
        PubStrShokeihiKazeiYobiNm4(1) = txtKazeiYobiNm4.Text
        PubDecShokeihiKazeiYobiKin4(1) = txtKazeiYobiKn4.Text
        PubStrShokeihiKazeiYobiNm1(1) = txtKazeiYobiNm1.Text
        ' The taxable total and tax amount come from labels computed elsewhere on this form, not
        ' from the boxes validated above, and are stored as they currently read.
        PubDecShohiyoKazeiTotalKin(1) = lblShohiyoKazeiTotalKin.Text
        PubDblShohiyouKazeiTaxRitsu(1) = txtShohiyoTaxRitsu.Text
        PubDecShohiyoKazeiTaxKin(1) = lblShohiyoKazeiTazKin.Text
        PubDec検査登録(1) = txtKensaTorokuHiyou.Text
        PubDec車庫証明(1) = txtShakoShomeiRyo.Text
        PubDec下取車預法定費用(1) = txtShitadoriCarAzukariHoteiHiyo.Text
        ' Fix truncates toward zero, so a month entered as "5.5" is stored as 5.
        PubInt自動車税開始月(1) = Fix(txtJidoshaZeiStaMM.Text)
        PubDec自動車税額(1) = txtJidoshaZeigaku.Text
        PubDec自動車取得税(1) = txtJidoshaShutokuZeiGaku.Text
        PubDec自動車重量税(1) = txtJidoshaJuryoZeiGaku.Text
        PubDec下取車未納自動車税(1) = txtShitadoriCarMinouJidoushaZeiGaku.Text
        PubDecJAF(1) = txtJAF_Kanyuryo.Text
        ' The months value is converted explicitly with CDec. P_DataCheck has already replaced
        ' non-numeric text in this box with "0".
        PubDec自賠責保険月数(1) = CDec(txtJibaisekiHokenMonths.Text)
        PubDec自賠責保険料(1) = txtJidoshaJibaisekiHokenKin.Text
        PubDecW任意保険金合計(1) = txtNiniHokenKin.Text
        PubStr非課税他1名称(1) = txtHikazeiYobiNm1.Text
        PubDec非課税他1(1) = txtHikazeiYobiKin1.Text
        PubStr非課税他2名称(1) = txtHikazeiYobiNm2.Text
        PubDec非課税他2(1) = txtHikazeiYobiKin2.Text
        PubStr非課税他3名称(1) = txtHikazeiYobiNm3.Text
        PubDec非課税他3(1) = txtHikazeiYobiKin3.Text
        PubStr非課税他4名称(1) = txtHikazeiYobiNm4.Text
        PubDec非課税他4(1) = txtHikazeiYobiKin4.Text
        PubDecShohiyoHikazeiTotalKin(1) = lblShohiyoHikazeiTotalKin.Text
        PubDec任意車両保険金(1) = txt任意車両保険金.Text
        PubDec任意搭乗者保険金(1) = txt任意搭乗者保険金.Text
        ' The insurance detail fields are stored as entered; type, age and class codes are kept as
        ' strings.
        PubStr任意保険種類(1) = txt任意保険種類.Text
        PubStr任意保険年齢(1) = txt任意保険年齢.Text
        PubDec任意車両免責(1) = txt任意車両免責.Text
        PubStr任意対人区分(1) = txt任意対人区分.Text
        PubStr任意対物区分(1) = txt任意対物区分.Text
        ' These type codes are truncated to integers with Fix, so "2.9" becomes 2.
        PubInt任意車両種類(1) = Fix(txt任意車両種類.Text)
        PubInt任意対人種類(1) = Fix(txt任意対人種類.Text)
        PubInt任意対物種類(1) = Fix(txt任意対物種類.Text)
        PubInt任意搭乗者種類(1) = Fix(txt任意搭乗者種類.Text)
        ' The recalculation runs only after every slot-1 value has been written, so it works on
        ' this form's current entries.
        Call S_ReCalc_ShokeihiWork(1)

        ''メイン画面の値を更新をする
        faMain.lblShohiyouKazeiKinKei.Text = MjComStringProc.P_NumFormatVB(CStr(PubDecShohiyoKazeiTotalKin(1)), "#,##0")
        ' The tax rate is assigned without the thousands format used for the amounts.
        faMain.lblShohiyouKazeiTaxRitsu.Text = PubDblShohiyouKazeiTaxRitsu(1)
        faMain.lblShohiyouKazeiTaxKin.Text = MjComStringProc.P_NumFormatVB(CStr(PubDecShohiyoKazeiTaxKin(1)), "#,##0")
        faMain.lblShohiyouHiKazeiKinKei.Text = MjComStringProc.P_NumFormatVB(CStr(PubDecShohiyoHikazeiTotalKin(1)), "#,##0")
        ' The main form's own recalculation runs last, after its cost labels already hold the new
        ' totals.
        Call S_ReCalc_fMain(False)
        P_Update = True             '初期化(終了)
    End Function
End Class
