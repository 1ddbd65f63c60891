' Format handlers for a report that prints estimates, invoices and delivery notes, copying values
' from bound text boxes and shared settings into labels as each section is laid out.
' PageHeader_Format picks the title and totals caption from ObjIntPaperType, builds the recipient
' and issuing-company blocks, shows totals only on the first page and assembles the bank-transfer
' block. Detail_Format counts rows within each group through ObjStrGH_BrakeOld and ObjIntLineCnt,
' fields shared with the rest of the class. The header handler also records each new order number
' in MjMyPrj.PubStrPrintedOrderNo.
#Region "usingets"
Imports MjComModule.MjComStringProc
Imports MjComModule.MjComDB
Imports MjComModule.MjComReport
Imports MjComModule.MjComTaxKeisan
Imports MjComModule.MjComRaceSvr
Imports MjComModule.MjComJibanjyouhouSvr
Imports MjComModule.MjComUnit1
Imports MjComModule.MjComUnicode
Imports MjComModule.MjComHanyou
Imports MjComModule.MjComGengou
Imports MjComModule.MjComHenkan
Imports MjComModule.MjComRegist
Imports MjComModule.MjComRegistEtc
Imports MjComModule.MjComEDI
Imports MjComModule.MjComDirectory
Imports MjComModule.MjComFactoring
Imports MjComModule.MjComInsatu
Imports MjComModule.MjComJrSvr
#End Region
Partial Public Class EstimateReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Created once by Detail_Format and reused for every detail row, so each row does not build a
    ''' new Font.
    ''' </summary>
    Private ObjFontDescription As Font

#Region "PageHeader_Format "
    Private Sub PageHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        Dim StrWork2to5 As String


        ' When the current order number differs from ObjStrPrintedOrderNoOld, the shared array
        ' grows by one through ReDim Preserve and the number goes into the new last slot. This
        ' handler does not update ObjStrPrintedOrderNoOld.
        If ObjStrPrintedOrderNoOld = txtOrderNo.Value.ToString Then
        Else
            ReDim Preserve MjMyPrj.PubStrPrintedOrderNo(UBound(MjMyPrj.PubStrPrintedOrderNo, 1) + 1)
            MjMyPrj.PubStrPrintedOrderNo(UBound(MjMyPrj.PubStrPrintedOrderNo, 1)) = txtOrderNo.Value.ToString & ""
        End If

        ' Only paper types 121, 122 and 124 get a title (estimate, invoice and delivery note) and
        ' a report code. Any other value blanks both labels.
        Select Case ObjIntPaperType
            Case 121
                lblTitle.Text = "御見積書"
                lblReportTypeInfo.Text = "EH01"
            Case 122
                lblTitle.Text = "御請求書"
                lblReportTypeInfo.Text = "BH01"
            Case 124
                lblTitle.Text = "納品書"
                lblReportTypeInfo.Text = "DH01"
            Case Else
                lblTitle.Text = ""
                lblReportTypeInfo.Text = ""
        End Select

        'コメント
        labelHyoukabanInfo.Top = 0.2
        labelHyoukabanInfo.Left = 0.2
        labelHyoukabanInfo.Width = 6.5
        labelHyoukabanInfo.Height = 3.3
        ' In demo mode the label is always shown. Otherwise it is shown only when txtYobiMemo0
        ' decodes to exactly two tab-separated parts, a date and a number, and P_GetLimitDateCheck
        ' returns False for them.
        If PubBlnDemo Then
            labelHyoukabanInfo.Visible = True
        Else
            labelHyoukabanInfo.Visible = False
            ' Appending a space before Trim turns a Nothing value into an empty string, so the
            ' comparison works on blank fields. The same idiom is used throughout.
            If Not Trim((txtYobiMemo0.Value & Space(1))) = "" Then
                Dim strWork As String = MjComUnicode.P_StringDecode(Trim(txtYobiMemo0.Value & Space(1)))
                If Not strWork = "" Then
                    Dim vbAryWork() As String = strWork.Split(vbTab)
                    If UBound(vbAryWork) = 1 Then
                        If P_IsDate(vbAryWork(0)) And IsNumeric(vbAryWork(1)) Then
                            StrWork2to5 = ""
                            If ComMjRegistEtc.P_GetLimitDateCheck(CInt(vbAryWork(1)), 0, vbAryWork(0), StrWork2to5) = False Then
                                labelHyoukabanInfo.Visible = True
                            End If
                        End If
                    End If
                End If
            End If
        End If


        '宛名 
        lblTopRight1.Text = txtTopRight1.Value & ""
        lblPage.Text = "P." & txtPages.Value & "/" & txtMaxPages.Value

        '!!!!!発行日 
        lblTopRight2.Text = CType(txtTopRight2.Value, String)
        ' The Mid calls read the formatted text as year in characters 1–4, month in 5–6 and day in
        ' 7–8. A value that is not a date leaves the raw text in lblTopRight2 and blanks all three
        ' parts.
        If P_IsDate(Trim(txtTopRight2.Value & Space(1))) Then
            lblTopRight2.Text = P_DateFormat2(Trim(txtTopRight2.Value & Space(1)), 201)
            lblYYYY.Text = P_GetStringMid(lblTopRight2.Text, 1, 4)
            lblMM.Text = P_GetStringMid(lblTopRight2.Text, 5, 2)
            lblDD.Text = P_GetStringMid(lblTopRight2.Text, 7, 2)
        Else
            lblYYYY.Text = ""
            lblMM.Text = ""
            lblDD.Text = ""
        End If

        'お客様情報

        lblToAdrs.Text = CType(txtCutomerPostNo.Value, String)
        ' Each part goes on its own line, and the four empty lines keep txtCodeView at a fixed
        ' line below the name block.
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress1.Value     '住所１
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress2.Value     '住所２
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerAddress3.Value     '住所３
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCutomerName.Value         '名称１　法人名
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCustomerGroupName.Value  '名称２　部課名
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCustomerStaffName.Value      '名称３　敬称　担当者名　敬称
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & ""
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & ""
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & ""
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & ""
        lblToAdrs.Text = lblToAdrs.Text & vbCrLf & txtCodeView.Value

        If Not Trim((txtCutomerTelNoView.Value & Space(1))) = "" Then
            lblCustomerTelEtc.Text = txtCutomerTelNoView.Value
        Else
            lblCustomerTelEtc.Text = ""
        End If
        txtCutomerTelNoView.Visible = False


        '発行会社名　リテキストボックス
        lblUserNmTopInfo.Text = txtUserNmTopInfo.Value
        If Not ObjBlnTopStirngUmu Then
            lblUserNmTopInfo.Visible = False
        Else
            lblUserNmTopInfo.Visible = True
        End If

        '発行会社情報

        lblUserName1.Text = PubStr_UserName1          '会社名1
        lblUserName2.Text = PubStr_UserName2          '会社名2
        lblUserAdress1.Text = CType(txtJishaPostNo.Value, String)       '郵便番号  (function 内で成形ずみ)
        lblUserAdress2.Text = CType(txtJishaAdress1.Value, String)       '住所1行目　
        lblUserAdress3.Text = CType(txtJishaAdress2.Value, String)       '住所2行目　
        lblUserAdress4.Text = CType(txtJishaAdress3.Value, String)       '住所3行目　
        lblUserTelFax.Text = CType(txtJishaTelFax.Value, String)      '電話番号FAX番号

        '発行者情報　レポートテキストボックス
        If Not Trim(txtStaffName.Value & Space(1)) = "" Then
            lblStaffNm.Text = "担当:" & txtStaffName.Value
        Else
            lblStaffNm.Text = ""
        End If

        If PubBlnFontBoldJisha1 Then
            ' The italic flag is applied afterwards by building a new Font from the one just set,
            ' adding Italic to its bold or regular style.
            lblUserName1.Font = New Font(PubStrFontNameJisha1, CType(CDec(PubDblFontSizeJisha1), Single), FontStyle.Bold)
        Else
            lblUserName1.Font = New Font(PubStrFontNameJisha1, CType(CDec(PubDblFontSizeJisha1), Single), FontStyle.Regular)
        End If
        If PubBlnFontItalicJisha1 Then
            lblUserName1.Font = New Font(lblUserName1.Font, lblUserName1.Font.Style Or FontStyle.Italic)
        End If

        If PubBlnFontBoldJisha2 Then
            lblUserName2.Font = New Font(PubStrFontNameJisha2, CType(CDec(PubDblFontSizeJisha2), Single), FontStyle.Bold)
        Else
            lblUserName2.Font = New Font(PubStrFontNameJisha2, CType(CDec(PubDblFontSizeJisha2), Single), FontStyle.Regular)
        End If
        If PubBlnFontItalicJisha2 Then
            lblUserName2.Font = New Font(lblUserName2.Font, lblUserName2.Font.Style Or FontStyle.Italic)
        End If

        txtTaxNoneInfo.Visible = False


        ' Totals appear only when txtPagesPH is 1. Later pages blank every total field and caption
        ' in the Else branch.
        If txtPagesPH.Value = 1 Then '最初のページだけ
            txtKazeiTotalView.Value = txtKazeiTotal.Value
            txtHikazeiTotalView.Value = txtHikazeiTotal.Value
            txtTotalMoneyView.Value = txtTotalMoney.Value
            txtShohizeiMoneyView.Value = txtShohizeiMoney.Value
            If IsNumeric(txtHikazeiTotal.Value) And IsNumeric(txtKazeiTotal.Value) Then
                ' The displayed total is the taxable plus the non-taxable amount. It is computed
                ' only when both are numeric; for example, 1000 and 500 give 1,500.
                txtTotalView.Value = P_NumFormatVB(CDbl(txtKazeiTotal.Value) + CDbl(txtHikazeiTotal.Value), "#,##0") '合計金額（課税）
            Else
                txtTotalView.Value = ""
            End If

            Select Case ObjIntPaperType
                Case 121
                    lblTotalMoneyInfo.Text = "御見積金額"
                Case 122
                    lblTotalMoneyInfo.Text = "御請求金額"
                Case 124
                    lblTotalMoneyInfo.Text = "今回納品額"
                Case Else
                    lblTotalMoneyInfo.Text = ""
            End Select
            lblKazeiTaishoGaku.Text = "合　計　金　額"
            lblShohizeiTou.Text = CType(txtTaxInfo.Value, String) '消費税請求書「消費税(10%対象)」
            '非課税のみの場合
            If ObjIntPaperType = 121 Or ObjIntPaperType = 124 Then '見積、納品
                ' For estimates and delivery notes with PubBlnTaxNotOut set, a tax kind of "0" and
                ' both totals numeric, the taxable and tax lines are hidden. The sum is then shown
                ' with a "\" prefix and a "-" suffix, so 1000 + 500 appears as \1,500-, and a note
                ' is added. ObjBlnTaxNonPrint records that this happened for the rest of the
                ' class.
                If PubBlnTaxNotOut And Trim(TaxKindBox.Value & "") = "0" And IsNumeric(Trim((txtKazeiTotal.Value & ""))) And IsNumeric(Trim((txtHikazeiTotal.Value & ""))) Then '課税区分「0非課税」の場合
                    ObjBlnTaxNonPrint = True
                    lblKazeiTaishoGaku.Visible = False
                    lblShohizeiTou.Visible = False
                    txtKazeiTotalView.Visible = False
                    txtShohizeiMoneyView.Visible = False
                    txtTotalView.Visible = False
                    txtTotalMoneyView.Value = "\" & P_NumFormatVB((CDbl(Trim(txtKazeiTotal.Value & "")) + CDbl(Trim(txtHikazeiTotal.Value & ""))).ToString, "#,##0#") & "-"  '税込み金額をいれる
                    txtTaxNoneInfo.Visible = True
                    If ObjIntPaperType = 121 Then
                        txtTaxNoneInfo.Text = "※本お見積書の金" & vbCrLf & "　額に消費税等の" & vbCrLf & "　額は含まれてい" & vbCrLf & "　ません。"
                    Else
                        txtTaxNoneInfo.Text = "※本納品書の金額" & vbCrLf & "　に消費税等の額" & vbCrLf & "　は含まれていま" & vbCrLf & "　せん。"
                    End If
                End If
            End If

        Else
            txtKazeiTotalView.Value = ""
            txtHikazeiTotalView.Value = ""
            txtTotalMoneyView.Value = ""
            txtShohizeiMoneyView.Value = ""
            txtTotalView.Value = ""
            lblShohizeiTou.Text = ""
            lblTotalMoneyInfo.Text = ""
            lblKazeiTaishoGaku.Text = ""
        End If

        lblTotalMoneyInfo.Font = New Font("ＭＳ Ｐ明朝", 11, FontStyle.Regular)
        lblShohizeiTou.Font = New Font("ＭＳ Ｐ明朝", 11, FontStyle.Regular)
        lblKazeiTaishoGaku.Font = New Font("ＭＳ Ｐ明朝", 11, FontStyle.Regular)
		
		'!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!
		'　振込先情報
		'
		'　使用項目　　txtFurikomi1 ～5
		'!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!!
		Dim Furikomi1 As String
		Dim Furikomi2 As String
		Dim Furikomi3 As String
		Dim Furikomi4 As String
		Dim Furikomi5 As String
		Dim YobiMemoA As String

		Dim FurikomiWork As String

		'　文字リセット
		lblFurikomiInfo.Alignment=DataDynamics.ActiveReports.TextAlignment.Left		'左づめに戻す
		Furikomi1 = ""
		Furikomi2 = ""
		Furikomi3 = ""
		Furikomi4 = ""
		Furikomi5 = ""
		YobiMemoA = ""

		'　文字準備
		If Not Trim((txtFurikomi1.Value & "")) = "" Then Furikomi1 = txtFurikomi1.Value & ""
		If Not Trim((txtFurikomi2.Value & "")) = "" Then Furikomi2 = txtFurikomi2.Value & ""
		If Not Trim((txtFurikomi3.Value & "")) = "" Then Furikomi3 = txtFurikomi3.Value & ""
		If Not Trim((txtFurikomi4.Value & "")) = "" Then Furikomi4 = txtFurikomi4.Value & ""
		If Not Trim((txtFurikomi5.Value & "")) = "" Then Furikomi5 = txtFurikomi5.Value & ""
		If Not Trim((txtYobiMemoA.Value & "")) = "" Then YobiMemoA = txtYobiMemoA.Value & ""


		'　文字編集用ワーク
		FurikomiWork = ""
		If Not Furikomi2 = "" And Not Furikomi3 = "" And Not Furikomi4 = "" Then
			FurikomiWork = Furikomi1
			' Two lines are joined by a space when P_LenB of the joined text is 53 or less, and
			' otherwise go on separate lines. A joined length of 40 stays on one line, while 60 is
			' split into two.
			If P_LenB(Furikomi2 & Space(1) & Furikomi3) <= 53 Then
				FurikomiWork = FurikomiWork & vbCrLf & Furikomi2 & Space(1) & Furikomi3
			Else
				FurikomiWork = FurikomiWork & vbCrLf & Furikomi2 & vbCrLf & Furikomi3
			End If

			If P_LenB(Furikomi4 & Space(1) & Furikomi5) <= 53 Then
				FurikomiWork = FurikomiWork & vbCrLf & Furikomi4 & Space(1) & Furikomi5
			Else
				FurikomiWork = FurikomiWork & vbCrLf & Furikomi4 & vbCrLf & Furikomi5
			End If

			If Not YobiMemoA = "" Then
				FurikomiWork = FurikomiWork & vbCrLf & YobiMemoA
				' When the extra memo line is present, the label holding lblBillTorokuNo is hidden
				' and its text moves into txtTaxNoneInfo. It is appended to the tax note if that
				' note is already shown, or becomes the only text otherwise.
				lblBillTorokuNo.Visible=false
				If not Trim(lblBillTorokuNo.text & "") = "" Then
					If txtTaxNoneInfo.Visible Then
						txtTaxNoneInfo.text = txtTaxNoneInfo.text & lblBillTorokuNo.Text
					Else
						txtTaxNoneInfo.Visible = True
						txtTaxNoneInfo.Text = lblBillTorokuNo.text
					End If
				End If
			End If
		End If
		
		'　文字セット
		lblFurikomiInfo.Text = FurikomiWork

        ' For estimates and delivery notes the transfer text built above is replaced by
        ' txtPF_Notes, so the assembled block is kept only for invoices and other paper types.
        Select Case ObjIntPaperType
            Case 121
                lblFurikomiInfo.Text = txtPF_Notes.Value & ""
            Case 124
                lblFurikomiInfo.Text = txtPF_Notes.Value & ""
        End Select
    End Sub
#End Region
    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        lblTaxInfo.Text = Space(10) & "※区分の * 印は課税対象です。"
    End Sub
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' The line counter restarts at 0 whenever the trimmed group-break value changes, so the
        ' first row of each group counts as 1.
        If Not Trim((txtDtlGhBrake.Value & "")) = ObjStrGH_BrakeOld Then
            ObjIntLineCnt = 0
            ObjStrGH_BrakeOld = Trim((txtDtlGhBrake.Value & ""))
        End If
        ObjIntLineCnt = ObjIntLineCnt + 1

        ' The cached Font is created on the first detail row and assigned on every row after that.
        If ObjFontDescription Is Nothing Then
            ObjFontDescription = New Font("ＭＳ 明朝", 9, FontStyle.Regular)
        End If
        DescriptionBox.Font = ObjFontDescription

        ' The demo label is given its position and size again on each row, and it is hidden when
        ' demo mode is off.
        If PubBlnDemo Then
            labelHyoukabanInfoDtl.Visible = True
            labelHyoukabanInfoDtl.Left = 0.2
            labelHyoukabanInfoDtl.Top = 0.0
            labelHyoukabanInfoDtl.Width = 6.6
            labelHyoukabanInfoDtl.Height = 0.15
        Else
            labelHyoukabanInfoDtl.Visible = False
        End If

    End Sub

End Class
