' Validates and formats the accessory form's text boxes as focus leaves them, then recomputes
' every row total, sum, tax and extra-cost figure through S_ReCalc. Rows 0 to 8 are normal
' accessory lines and rows 9 up to ObjCnMaxTbl are special-spec lines; the control arrays
' (ObjtxtMeisai*, ObjlblMeisaiTotal, ObjTxtBoxFusokuGenkaUnit and its T twin) share that row
' numbering, with the T array offset by 9. P_Update copies the on-screen values into the public
' Pub* arrays at index 1 and mirrors the totals onto faMain. Option Compare Text makes the name
' comparisons in the Select Case blocks case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class fAccessories
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"

#End Region

#Region " 共通定数 "
#End Region

#Region " 共通変数 ２ "

    ' ## 2007/06/13 個別処理化 start

#End Region

#Region "イベント"

    ''' <summary>
    ''' One handler serves every editable box, so the control name decides what check runs; whatever
    ''' branch is taken, all totals are recomputed at the end.
    ''' </summary>
    Private Sub TextBox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
            txt特別仕様率.Leave, txt付属品特別仕様率.Leave, _
        txtFuzokuhinSU_17.Leave, txtFuzokuhinUnitPrice_17.Leave, txtFuzokuhinNm_17.Leave, txtFuzokuhinCD_17.Leave, _
        txtFuzokuhinSU_16.Leave, txtFuzokuhinUnitPrice_16.Leave, txtFuzokuhinNm_16.Leave, txtFuzokuhinCD_16.Leave, _
        txtFuzokuhinSU_15.Leave, txtFuzokuhinUnitPrice_15.Leave, txtFuzokuhinNm_15.Leave, txtFuzokuhinCD_15.Leave, _
        txtFuzokuhinSU_14.Leave, txtFuzokuhinUnitPrice_14.Leave, txtFuzokuhinNm_14.Leave, txtFuzokuhinCD_14.Leave, _
        txtFuzokuhinSU_13.Leave, txtFuzokuhinUnitPrice_13.Leave, txtFuzokuhinNm_13.Leave, txtFuzokuhinCD_13.Leave, _
        txtFuzokuhinSU_12.Leave, txtFuzokuhinUnitPrice_12.Leave, txtFuzokuhinNm_12.Leave, txtFuzokuhinCD_12.Leave, _
        txtFuzokuhinSU_11.Leave, txtFuzokuhinUnitPrice_11.Leave, txtFuzokuhinNm_11.Leave, txtFuzokuhinCD_11.Leave, _
        txtFuzokuhinSU_10.Leave, txtFuzokuhinUnitPrice_10.Leave, txtFuzokuhinNm_10.Leave, txtFuzokuhinCD_10.Leave, _
        txtFuzokuhinSU_09.Leave, txtFuzokuhinUnitPrice_09.Leave, txtFuzokuhinNm_09.Leave, txtFuzokuhinCD_09.Leave, _
        txtFuzokuhinSU_08.Leave, txtFuzokuhinUnitPrice_08.Leave, txtFuzokuhinNm_08.Leave, txtFuzokuhinCD_08.Leave, _
        txtFuzokuhinSU_07.Leave, txtFuzokuhinUnitPrice_07.Leave, txtFuzokuhinNm_07.Leave, txtFuzokuhinCD_07.Leave, _
        txtFuzokuhinSU_06.Leave, txtFuzokuhinUnitPrice_06.Leave, txtFuzokuhinNm_06.Leave, txtFuzokuhinCD_06.Leave, _
        txtFuzokuhinSU_05.Leave, txtFuzokuhinUnitPrice_05.Leave, txtFuzokuhinNm_05.Leave, txtFuzokuhinCD_05.Leave, _
        txtFuzokuhinSU_04.Leave, txtFuzokuhinUnitPrice_04.Leave, txtFuzokuhinNm_04.Leave, txtFuzokuhinCD_04.Leave, _
        txtFuzokuhinSU_03.Leave, txtFuzokuhinUnitPrice_03.Leave, txtFuzokuhinNm_03.Leave, txtFuzokuhinCD_03.Leave, _
        txtFuzokuhinSU_02.Leave, txtFuzokuhinUnitPrice_02.Leave, txtFuzokuhinNm_02.Leave, txtFuzokuhinCD_02.Leave, _
        txtFuzokuhinSU_01.Leave, txtFuzokuhinUnitPrice_01.Leave, txtFuzokuhinNm_01.Leave, txtFuzokuhinCD_01.Leave, _
        txtFuzokuhinSU_00.Leave, txtFuzokuhinUnitPrice_00.Leave, txtFuzokuhinNm_00.Leave, txtFuzokuhinCD_00.Leave, _
        txtFusokuGenkaUnitT9.Leave, txtFusokuGenkaUnitT8.Leave, txtFusokuGenkaUnitT7.Leave, txtFusokuGenkaUnitT6.Leave, _
        txtFusokuGenkaUnitT5.Leave, txtFusokuGenkaUnitT4.Leave, txtFusokuGenkaUnitT3.Leave, txtFusokuGenkaUnitT2.Leave, _
        txtFusokuGenkaUnitT1.Leave, txtFusokuGenkaUnit9.Leave, txtFusokuGenkaUnit8.Leave, txtFusokuGenkaUnit7.Leave, _
        txtFusokuGenkaUnit6.Leave, txtFusokuGenkaUnit5.Leave, txtFusokuGenkaUnit4.Leave, txtFusokuGenkaUnit3.Leave, _
        txtFusokuGenkaUnit2.Leave, txtFusokuGenkaUnit1.Leave

        Dim objctl As TextBox
        Dim strTxtName As String
        objctl = eventSender    ' コントロールを取得
        ' The name, not the control reference, drives the dispatch below, so renaming a designer
        ' control silently drops it into a different branch.
        strTxtName = CType(eventSender, System.Windows.Forms.TextBox).Name.ToString

        Select Case strTxtName
            Case "txt特別仕様率", "txt付属品特別仕様率"
                Dim strValue As String
                Dim strCheckType As String

                ' Appending a space before trimming keeps the expression a string even when the
                ' box text is empty, so the check always receives a trimmed value.
                strValue = VB.Trim(objctl.Text & Space(1))                      ' 空白があっても単純にかまわずセット
                strCheckType = "1"
                ' A nonzero result from P_ZeirituCheck is treated as invalid; the box turns red,
                ' keeps focus, and the public rate is left unchanged.
                If P_ZeirituCheck(strValue, strCheckType) <> 0 Then   ' Ｘ 不正の場合

                    objctl.BackColor = System.Drawing.Color.Red
                    objctl.Focus()

                Else    ' ○ ＯＫの場合

                    objctl.BackColor = System.Drawing.Color.LemonChiffon
                    ' The accepted rate is reformatted to one decimal place before it is parsed
                    ' into the public rate array, so the stored value matches what is shown.
                    objctl.Text = MjComStringProc.P_NumFormatVB(objctl.Text, "#,##0.0")
                    If strTxtName = "txt特別仕様率" Then
                        PubDblTokubetsuTaxRitsu(1) = CDbl(txt特別仕様率.Text)

                    ElseIf strTxtName = "txt付属品特別仕様率" Then
                        PubDblFuzokuhinTaxRitsu(1) = Convert.ToDouble(CDec(txt付属品特別仕様率.Text))
                    End If

                End If

                ' ##
            Case Else

                Dim strName As String
                ' Padding to at least 15 characters and taking the first 15 turns a row box name
                ' into its family prefix, e.g. txtFuzokuhinCD_05 gives txtFuzokuhinCD_ and
                ' txtFuzokuhinUnitPrice_12 gives txtFuzokuhinUni; txtFusokuGenkaUnit3 gives
                ' txtFusokuGenkaU, matches no prefix, and reaches Case Else where the full name is
                ' checked.
                strName = VB.Trim(P_GetStringLeft(strTxtName & Space(15), 15) & Space(1))
                Select Case strName

                    Case "txtFuzokuhinCD_"
                        If IsNumeric(VB.Trim(objctl.Text & Space(1))) Then
                            ' Numeric codes are normalised to three digits, e.g. 5 becomes 005, so
                            ' the stored old code and the text always compare in the same form.
                            objctl.Text = MjComStringProc.P_NumFormatVB(objctl.Text, "000")

                            ' The last two characters of the control name are the row index, e.g.
                            ' 05 selects row 5; if the code equals the one remembered for that
                            ' row, the lookup is skipped so hand-edited name, price or quantity
                            ' are not overwritten.
                            If CInt(ObjStrOldMeisaiCD(P_GetStringRight(objctl.Name, 2))) = CInt(objctl.Text) Then
                                ' 前と同じ場合何もしない
                            Else

                                Dim strFuzokuhinNm As String
                                Dim intFuzokuhinSu As Double
                                Dim decFuzokuhinUnitPrice As Double

                                strFuzokuhinNm = ""
                                intFuzokuhinSu = 0
                                decFuzokuhinUnitPrice = 0

                                ' Code 000 means an empty row: nothing is looked up and the row
                                ' fields are left as they are.
                                If CDbl(objctl.Text) > 0 Then

                                    ' When the lookup fails the row is cleared to an empty name
                                    ' with zero price, quantity and total; when it succeeds the
                                    ' name, unit price and quantity held in the three local
                                    ' variables after the call are written into the row.
                                    If P_GetTransAccessries(objctl.Text, strFuzokuhinNm, intFuzokuhinSu, decFuzokuhinUnitPrice) = False Then
                                        ObjtxtMeisaiNm(P_GetStringRight(objctl.Name, 2)).Text = ""
                                        ObjtxtMeisaiPrice(P_GetStringRight(objctl.Name, 2)).Text = "0"
                                        ObjtxtMeisaiSu(P_GetStringRight(objctl.Name, 2)).Text = "0"
                                        ObjlblMeisaiTotal(P_GetStringRight(objctl.Name, 2)).Text = "0"
                                    Else
                                        ObjtxtMeisaiNm(P_GetStringRight(objctl.Name, 2)).Text = strFuzokuhinNm
                                        ObjtxtMeisaiPrice(P_GetStringRight(objctl.Name, 2)).Text = MjComStringProc.P_NumFormatVB(CStr(decFuzokuhinUnitPrice), "#0")
                                        ObjtxtMeisaiSu(P_GetStringRight(objctl.Name, 2)).Text = MjComStringProc.P_NumFormatVB(CStr(intFuzokuhinSu), "#0")
                                    End If

                                    ' The remembered code is updated whether or not the lookup
                                    ' succeeded, so leaving the box again with the same code does
                                    ' not repeat the lookup.
                                    ObjStrOldMeisaiCD(P_GetStringRight(objctl.Name, 2)) = MjComStringProc.P_NumFormatVB(objctl.Text, "000")
                                Else
                                    ObjStrOldMeisaiCD(P_GetStringRight(objctl.Name, 2)) = "000"
                                End If

                            End If
                        Else
                            ' Non-numeric codes are replaced with 000 and the row's remembered
                            ' code is reset to match.
                            objctl.Text = "000"
                            ObjStrOldMeisaiCD(P_GetStringRight(objctl.Name, 2)) = "000"
                        End If

                    ' Unit price and quantity only get thousands grouping when numeric; other text
                    ' is left for S_ReCalc, which then shows a blank row total.
                    Case "txtFuzokuhinUni"
                        If IsNumeric(VB.Trim(objctl.Text & Space(1))) Then
                            objctl.Text = MjComStringProc.P_NumFormatVB(objctl.Text, "#,##0")
                        End If

                    Case "txtFuzokuhinSU_"
                        If IsNumeric(VB.Trim(objctl.Text & Space(1))) Then
                            objctl.Text = MjComStringProc.P_NumFormatVB(objctl.Text, "#,##0")

                        End If

                    ' Name boxes need no formatting; they fall through only so the recalculation
                    ' below still runs.
                    Case "txtFuzokuhinNm_"

                    Case Else
                        Select Case strTxtName
                            Case "txtFusokuGenkaUnit1", "txtFusokuGenkaUnit2", "txtFusokuGenkaUnit3", "txtFusokuGenkaUnit4", _
                    "txtFusokuGenkaUnit5", "txtFusokuGenkaUnit6", "txtFusokuGenkaUnit7", "txtFusokuGenkaUnit8", "txtFusokuGenkaUnit9", _
                    "txtFusokuGenkaUnitT1", "txtFusokuGenkaUnitT2", "txtFusokuGenkaUnitT3", "txtFusokuGenkaUnitT4", _
                          "txtFusokuGenkaUnitT5", "txtFusokuGenkaUnitT6", "txtFusokuGenkaUnitT7", "txtFusokuGenkaUnitT8", "txtFusokuGenkaUnitT9"
                                '不足費用項目単価ここから -------------------------------------------------------------------------
                                If IsNumeric(VB.Trim(objctl.Text & Space(1))) Then

                                    ' Unlike price and quantity, a non-numeric extra-cost unit
                                    ' value is forced to 0, so these boxes always hold a number
                                    ' after leaving.
                                    objctl.Text = MjComStringProc.P_NumFormatVB(objctl.Text, "#,##0")

                                Else
                                    objctl.Text = "0"
                                End If

                                '不足費用項目単価ここまで -------------------------------------------------------------------------
                        End Select

                End Select
        End Select


        ' Runs after every branch, including a rejected tax rate, so the displayed totals always
        ' reflect the current box contents.
        Call S_ReCalc()


    End Sub

    Private Sub S_CmdF10KeyRun()

    End Sub

    ''==========================================================================================
    ''　機能：Ｆキー等の機能キーを読み込む
    ''  戻値：True: このプロシージャで処理した False: このプロシージャでは出来なかった
    ''==========================================================================================
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' 処理が記述されていないキーは、基本クラスの処理へキックする
        If keyData = System.Windows.Forms.Keys.F10 Then

            Call S_CmdF10KeyRun()

            ' Returning True marks F10 as handled, so the base class never processes it.
            Return True
        End If

        ' All other keys keep their default handling.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    Private Sub Rbtn1TabTrue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rbtn1TabTrue.CheckedChanged, Rbtn2TabFalse.CheckedChanged
        ' Tab order is only switched in job modes 2 and 3; in other modes the extra-cost boxes
        ' keep their current TabStop setting.
        If PubIntJobMode <> 2 And PubIntJobMode <> 3 Then
            Exit Sub
        End If

        If sender Is Nothing Then
            Exit Sub
        End If

        If Not TypeOf sender Is RadioButton Then
            Exit Sub
        End If

        Dim chk As RadioButton = CType(sender, RadioButton)
        ' CheckedChanged fires for both buttons when the selection moves, once for the button
        ' being cleared and once for the one being set; ignoring the cleared one makes the loop
        ' run once per change.
        If Not chk.Checked Then
            Exit Sub
        End If

        Dim i As Integer

        If Rbtn1TabTrue.Checked Then
            With Me
                ' Both arrays are walked with the normal array's upper bound, so the special array
                ' must have at least as many elements.
                For i = 0 To UBound(ObjTxtBoxFusokuGenkaUnit)
                    ObjTxtBoxFusokuGenkaUnit(i).TabStop = True         '不足原価単価(普通)
                    ObjTxtBoxFusokuGenkaUnitT(i).TabStop = True        '不足原価単価(特別)
                Next i

            End With
        ElseIf Rbtn2TabFalse.Checked Then
            With Me
                For i = 0 To UBound(ObjTxtBoxFusokuGenkaUnit)
                    ObjTxtBoxFusokuGenkaUnit(i).TabStop = False        '不足原価単価(普通)
                    ObjTxtBoxFusokuGenkaUnitT(i).TabStop = False       '不足原価単価(特別)
                Next i

            End With
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Derives every computed label from the row boxes, in order: row totals, the normal and
    ''' special sums, their tax and tax-included totals, then the extra-cost totals per row and
    ''' overall.
    ''' </summary>
    Private Sub S_ReCalc()
        Dim i As Integer                                ' 汎用カウンタ
        Dim dblWk001 As Double                          ' 作業用
        Dim dblWk002 As Double                          ' 作業用
        Dim dblWk003 As Double                          ' 作業用
        Dim dblWkFuzokuhinKin As Double                 ' 付属品本体金額
        Dim dblWkFuzokuhinTokubetsuKin As Double        ' 付属品特別仕様金額
        Dim dblWkFuzokuhinTaxKin As Double              ' 付属品税金
        Dim dblWkFuzokuhinTokubetsuTaxKin As Double     ' 付属品特別仕様税金

        With Me
            '-- 明細の金額を算出 --------
            For i = 0 To UBound(ObjtxtMeisaiCD)
                ' IsNumeric accepts comma-grouped text, so a price of 1,200 and a quantity of 3
                ' give a row total of 3,600; if either is blank or non-numeric the total is left
                ' empty.
                If IsNumeric(VB.Trim(ObjtxtMeisaiPrice(i).Text & Space(1))) And _
            IsNumeric(VB.Trim(ObjtxtMeisaiSu(i).Text & Space(1))) Then
                    '-- 数値を示している --
                    ObjlblMeisaiTotal(i).Text = MjComStringProc.P_NumFormatVB(CDbl(ObjtxtMeisaiPrice(i).Text) * ObjtxtMeisaiSu(i).Text, "#,##0")

                Else
                    '-- なんだかヨクナイ --
                    ObjlblMeisaiTotal(i).Text = ""
                End If
            Next

            '-- 付属品本体計を求める --
            dblWkFuzokuhinKin = 0
            ' Rows 0 to 8 make up the normal accessory amount; rows with a blank total add
            ' nothing.
            For i = 0 To 8
                If IsNumeric(ObjlblMeisaiTotal(i).Text) Then
                    dblWkFuzokuhinKin = dblWkFuzokuhinKin + CDbl(ObjlblMeisaiTotal(i).Text)
                End If

            Next i

            lblFuzokuKin.Text = MjComStringProc.P_NumFormatVB(CStr(dblWkFuzokuhinKin), "#,##0")

            '-- 特別仕様品計を求める --
            dblWkFuzokuhinTokubetsuKin = 0
            ' Rows 9 through ObjCnMaxTbl make up the special-spec amount.
            For i = 9 To ObjCnMaxTbl
                If IsNumeric(ObjlblMeisaiTotal(i).Text) Then
                    dblWkFuzokuhinTokubetsuKin = dblWkFuzokuhinTokubetsuKin + CDbl(ObjlblMeisaiTotal(i).Text)
                End If
            Next

            lblFuzokuTokubetsuKin.Text = MjComStringProc.P_NumFormatVB(CStr(dblWkFuzokuhinTokubetsuKin), "#,##0")

            '-- 税額を求める --
            dblWkFuzokuhinTaxKin = P_GetShohizeigaku(lblFuzokuKin.Text, txt付属品特別仕様率.Text, _
                PubInt端数処理(1), PubInt税処理(1))
            ' The normal amount is taxed at the rate in txt付属品特別仕様率 and the special amount at the
            ' rate in txt特別仕様率, both using the 端数処理 and 税処理 settings at index 1.
            dblWkFuzokuhinTokubetsuTaxKin = P_GetShohizeigaku(lblFuzokuTokubetsuKin.Text, txt特別仕様率.Text, _
                PubInt端数処理(1), PubInt税処理(1))

            lbl付属品消費税.Text = MjComStringProc.P_NumFormatVB(CStr(dblWkFuzokuhinTaxKin), "#,##0")
            lbl特別仕様消費税.Text = MjComStringProc.P_NumFormatVB(CStr(dblWkFuzokuhinTokubetsuTaxKin), "#,##0")

            ' In tax mode 0 the tax-included total is amount plus tax, e.g. 10,000 and 1,000 give
            ' 11,000; in any other mode it simply equals the amount.
            If PubInt税処理(1) = 0 Then

                '-- 内税計を求める --
                Me.lblFuzokuTaxIncTotal.Text = MjComStringProc.P_NumFormatVB((CDbl(Trim(Me.lblFuzokuKin.Text & "")) + CDbl(Trim(Me.lbl付属品消費税.Text & ""))).ToString, "#,##0")
                Me.lblTokubtTaxIncTotal.Text = MjComStringProc.P_NumFormatVB((CDbl(Trim(Me.lblFuzokuTokubetsuKin.Text & "")) + CDbl(Trim(Me.lbl特別仕様消費税.Text & ""))).ToString, "#,##0")
            Else
                lblFuzokuTaxIncTotal.Text = lblFuzokuKin.Text
                lblTokubtTaxIncTotal.Text = lblFuzokuTokubetsuKin.Text
            End If

            ' ## 2007/06/13 個別処理化 start

            dblWk001 = 0
            dblWk002 = 0
            ' 不足原価項目計+金額


            For i = 0 To UBound(ObjtxtMeisaiCD)
                ' Each row's extra cost is quantity times the unit value from the matching box:
                ' rows 0 to 8 use ObjTxtBoxFusokuGenkaUnit(i), later rows use the T array at i
                ' minus 9, so row 12 reads T(3). A non-numeric unit value counts as 0.
                If IsNumeric(Trim(ObjtxtMeisaiSu(i).Text & "")) = True Then
                    If i <= 8 Then
                        If IsNumeric(Trim(ObjTxtBoxFusokuGenkaUnit(i).Text & "")) = True Then
                            dblWk003 = CDbl(Trim(ObjTxtBoxFusokuGenkaUnit(i).Text & "")) * CDbl(Trim(ObjtxtMeisaiSu(i).Text & ""))
                        Else
                            dblWk003 = 0
                        End If
                        ObjStrFusokuGenkaKei(i) = dblWk003
                        dblWk001 = dblWk001 + dblWk003
                    Else
                        If IsNumeric(Trim(ObjTxtBoxFusokuGenkaUnitT(i - 9).Text & "")) = True Then
                            dblWk003 = CDbl(Trim(ObjTxtBoxFusokuGenkaUnitT(i - 9).Text & "")) * CDbl(Trim(ObjtxtMeisaiSu(i).Text & ""))
                        Else
                            dblWk003 = 0
                        End If
                        ObjStrFusokuGenkaKeiT(i - 9) = dblWk003
                        dblWk002 = dblWk002 + dblWk003
                    End If
                Else
                    ' A non-numeric quantity stores 0 as that row's extra-cost total and adds
                    ' nothing to the sums.
                    dblWk003 = 0
                    If i <= 8 Then
                        ObjStrFusokuGenkaKei(i) = "0"
                    Else
                        ObjStrFusokuGenkaKeiT(i - 9) = "0"
                    End If
                End If

            Next i
            ' These labels hold the extra-cost sums before tax; the tax-included figures follow
            ' below.
            lblFusokuGenkaTotal.Text = MjComStringProc.P_NumFormatVB(dblWk001.ToString, "#,##0")
            lblFusokuGenkaTotalT.Text = MjComStringProc.P_NumFormatVB(dblWk002.ToString, "#,##0")

            ' In tax mode 0, tax on the normal extra-cost total is taken at the rate in
            ' txt付属品特別仕様率, and on the special total at the rate in txt特別仕様率. In
            ' other modes the totals are shown without tax.
            If PubInt税処理(1) = 0 Then
                '-- 税額を求める --
                dblWk003 = P_GetShohizeigaku(dblWk001, txt付属品特別仕様率.Text, _
                        PubInt端数処理(1), PubInt税処理(1))
                ' The shown total is extra cost plus its tax, e.g. 2,000 and 200 give 2,200.
                lblFusokuGenkaIncTotal.Text = MjComStringProc.P_NumFormatVB((dblWk003 + dblWk001).ToString, "#,##0")

                dblWk003 = P_GetShohizeigaku(dblWk002, txt特別仕様率.Text, _
                        PubInt端数処理(1), PubInt税処理(1))
                lblFusokuGenkaIncTotalT.Text = MjComStringProc.P_NumFormatVB((dblWk003 + dblWk002).ToString, "#,##0")
            Else
                ' Outside tax mode 0 the tax-included labels repeat the plain sums.
                lblFusokuGenkaIncTotal.Text = MjComStringProc.P_NumFormatVB(dblWk001.ToString, "#,##0")
                lblFusokuGenkaIncTotalT.Text = MjComStringProc.P_NumFormatVB(dblWk002.ToString, "#,##0")
            End If

            ' ## 2007/06/13 個別処理化 end

        End With
    End Sub

    ' --------------------------------------------------------------------------
    '   機能  : DBアップデート
    ' --------------------------------------------------------------------------
    Private Function P_Update() As Boolean
        ' Copies the screen state into the public arrays at index 1 and updates faMain; every
        ' CDbl, CDec and CInt below needs numeric text in its source box or label, otherwise the
        ' conversion raises an error and the function does not return True.
        Dim i As Integer        ' 汎用カウンタ

        P_Update = False

        With Me

            ' ## 2007/06/13 不足原価項目値格納 start 
            ' 付属品 --------------------------------------------------
            For i = 0 To ObjCnMaxTbl
                ' Row values are stored for every row 0 through ObjCnMaxTbl, including empty ones.
                PubStrFusokuhinCD(1, i) = ObjtxtMeisaiCD(i).Text
                PubStrFusokuhinNm(1, i) = ObjtxtMeisaiNm(i).Text
                PubStrFusokuhinUnitPrice(1, i) = CDbl(ObjtxtMeisaiPrice(i).Text)
                PubStrFusokuhinSU(1, i) = ObjtxtMeisaiSu(i).Text
                PubStrFusokuhinMeisaiKin(1, i) = ObjlblMeisaiTotal(i).Text
            Next
            PubDecFuzokuhinKin(1) = CDec(lblFuzokuKin.Text)                         ' 付属品本体金額
            ' The rates are read back from the boxes here, so they are stored even if the Leave
            ' handler never ran for them.
            PubDblFuzokuhinTaxRitsu(1) = CDbl(txt付属品特別仕様率.Text)             ' 付属品消費税率
            PubDecFuzokuhinTaxKin(1) = CDec(lbl付属品消費税.Text)                   ' 付属品消費税金

            PubDecTokubetsuKin(1) = CDec(lblFuzokuTokubetsuKin.Text)                ' 付属品特別仕様金額
            PubDblTokubetsuTaxRitsu(1) = CDbl(txt特別仕様率.Text)                   ' 付属品特別仕様消費税率
            PubDecTokubetsuTaxKin(1) = CDec(lbl特別仕様消費税.Text)                 ' 付属品特別仕様消費税金

            For i = 0 To 8
                ' Extra-cost unit values are stored as whole numbers, nine normal and nine
                ' special, alongside the per-row totals last computed by S_ReCalc.
                PubStrFusokuGenkaUnit(1, i) = CInt(ObjTxtBoxFusokuGenkaUnit(i).Text)
                PubStrFusokuGenkaKei(1, i) = ObjStrFusokuGenkaKei(i)
                PubStrFusokuGenkaUnitT(1, i) = CInt(ObjTxtBoxFusokuGenkaUnitT(i).Text)
                PubStrFusokuGenkaKeiT(1, i) = ObjStrFusokuGenkaKeiT(i)
            Next i

            ' The stored overall extra-cost totals are the tax-included label values, which in
            ' modes other than 0 equal the plain sums.
            PubStrFusokuGenkaTotal(1) = VB.Trim(Me.lblFusokuGenkaIncTotal.Text & "")
            PubStrFusokuGenkaTotalT(1) = VB.Trim(Me.lblFusokuGenkaIncTotalT.Text & "")

            ' ## 2007/06/13 不足原価項目値格納 end

            '------  付属品関連～ ----------- start
            faMain.lblFuzokuKin.Text = MjComStringProc.P_NumFormatVB(PubDecFuzokuhinKin(1), "#,##0") ' 付属品本体金額
            ' The main form's labels are filled from the public values just stored, with rates
            ' shown to one decimal and amounts as whole numbers.
            faMain.lblFuzokuTaxRitsu.Text = MjComStringProc.P_NumFormatVB(PubDblFuzokuhinTaxRitsu(1), "#,##0.0") ' 消費税率
            faMain.lblFuzokuTaxKin.Text = MjComStringProc.P_NumFormatVB(PubDecFuzokuhinTaxKin(1), "#,##0")   ' 付属品消費税金

            faMain.lblFuzokuTokubetsuKin.Text = MjComStringProc.P_NumFormatVB(PubDecTokubetsuKin(1), "#,##0")  ' 付属品特別仕様金額
            faMain.lblFuzokuTokubetsuTaxRitsu.Text = MjComStringProc.P_NumFormatVB(PubDblTokubetsuTaxRitsu(1), "#,##0.0")  ' 消費税率
            faMain.lblFuzokuTokubetsuTaxKin.Text = MjComStringProc.P_NumFormatVB(PubDecTokubetsuTaxKin(1), "#,##0") ' 付属品特別仕様消費税金
            '--------------------- ～付属品関連 -----------------------------end（2005.01.07 add)

            Call S_ReCalc_fMain(False)

            ' True is returned only after every value has been stored and faMain updated.
            P_Update = True

        End With
    End Function

End Class
