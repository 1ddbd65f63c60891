Partial Public Class InvoiceReport4
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '欠落していた設計部分：コントロールとセクションを作成し、他の部分や同種の帳票と同じ位置に置いてから残りの部分を呼ぶ
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.lblCustomerTelEtc = New DataDynamics.ActiveReports.Label
        Me.lblToAdrs = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblTopRight1 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.lblTopRight2 = New DataDynamics.ActiveReports.Label
        Me.txtOrderNo = New DataDynamics.ActiveReports.TextBox
        Me.txtTopRight1 = New DataDynamics.ActiveReports.TextBox
        Me.txtCarNameCarKindNm = New DataDynamics.ActiveReports.TextBox
        Me.txtTopRight2 = New DataDynamics.ActiveReports.TextBox
        Me.txtShonenTorokuGEEMM = New DataDynamics.ActiveReports.TextBox
        Me.txtShadaiBango = New DataDynamics.ActiveReports.TextBox
        Me.txtSokoKyori = New DataDynamics.ActiveReports.TextBox
        Me.txtKatashikiRuibetsuNo = New DataDynamics.ActiveReports.TextBox
        Me.txtDateShaken = New DataDynamics.ActiveReports.TextBox
        Me.txtGendokiKatashiki = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCd = New DataDynamics.ActiveReports.TextBox
        Me.txtDateToroku = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerPostNo = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerGroupName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress3 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerTelNoView = New DataDynamics.ActiveReports.TextBox
        Me.txtCodeView = New DataDynamics.ActiveReports.TextBox
        Me.txtStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtHanbaiKbnNm = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaTelFax = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress3 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaPostNo = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaNm1 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaNm2 = New DataDynamics.ActiveReports.TextBox
        Me.txtUserNmTopInfo = New DataDynamics.ActiveReports.TextBox
        Me.txtPagesPH = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPagesPH = New DataDynamics.ActiveReports.TextBox
        Me.txtPagesGH = New DataDynamics.ActiveReports.TextBox
        Me.DescriptionBox = New DataDynamics.ActiveReports.TextBox
        Me.txtLineTotalMoney = New DataDynamics.ActiveReports.TextBox
        Me.Line20 = New DataDynamics.ActiveReports.Line
        Me.Line21 = New DataDynamics.ActiveReports.Line
        Me.Line22 = New DataDynamics.ActiveReports.Line
        Me.Line26 = New DataDynamics.ActiveReports.Line
        Me.Line28 = New DataDynamics.ActiveReports.Line
        Me.txtMaxPages = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi1 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi3 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi2 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi4 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi5 = New DataDynamics.ActiveReports.TextBox
        Me.txtPagesPF = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPagesPF = New DataDynamics.ActiveReports.TextBox
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.txtTotalMoneyView = New DataDynamics.ActiveReports.TextBox
        Me.lblZenkaiSeikyuGaku = New DataDynamics.ActiveReports.Label
        Me.lblGonyukinGaku = New DataDynamics.ActiveReports.Label
        Me.lblKurikoshiGaku = New DataDynamics.ActiveReports.Label
        Me.txtKurikoshiGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtGonyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtZenkaiSeikyuGaku = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line10 = New DataDynamics.ActiveReports.Line
        Me.Line12 = New DataDynamics.ActiveReports.Line
        Me.txtZan = New DataDynamics.ActiveReports.TextBox
        Me.txtNyukin = New DataDynamics.ActiveReports.TextBox
        Me.txtShohiyoMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGijutsuMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtBuhinMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtZenkai = New DataDynamics.ActiveReports.TextBox
        Me.txtSeikyu = New DataDynamics.ActiveReports.TextBox
        Me.lblFurikomiInfo = New DataDynamics.ActiveReports.Label
        Me.PF_Line4 = New DataDynamics.ActiveReports.Line
        Me.PF_Line3 = New DataDynamics.ActiveReports.Line
        Me.PF_Line1 = New DataDynamics.ActiveReports.Line
        Me.txtTaxInfo = New DataDynamics.ActiveReports.TextBox
        Me.PF_Line2 = New DataDynamics.ActiveReports.Line
        Me.lblTaxInfo = New DataDynamics.ActiveReports.Label
        Me.txtPF_Notes = New DataDynamics.ActiveReports.TextBox
        Me.lblReportTypeInfo = New DataDynamics.ActiveReports.Label
        Me.txtBlcNo = New DataDynamics.ActiveReports.TextBox
        Me.txtGH_OrderNo = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo0 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo1 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo2 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo3 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo4 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo9 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo8 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo7 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo6 = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemo5 = New DataDynamics.ActiveReports.TextBox
        Me.lblKonkaiOkaiageGaku = New DataDynamics.ActiveReports.Label
        Me.txtKonkaiOkaiageGaku = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalMoneyInfo = New DataDynamics.ActiveReports.Label
        Me.txtUri = New DataDynamics.ActiveReports.TextBox
        Me.txtMemSeikyu = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalTaxView = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalTax = New DataDynamics.ActiveReports.Label
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line19 = New DataDynamics.ActiveReports.Line
        Me.txtSuryo = New DataDynamics.ActiveReports.TextBox
        Me.txtPrice = New DataDynamics.ActiveReports.TextBox
        Me.Line25 = New DataDynamics.ActiveReports.Line
        Me.Line24 = New DataDynamics.ActiveReports.Line
        Me.txtUriTax = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.txtTaxInfoGF = New DataDynamics.ActiveReports.TextBox
        Me.lblBackColor = New DataDynamics.ActiveReports.Label
        Me.Line30 = New DataDynamics.ActiveReports.Line
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.txtTax = New DataDynamics.ActiveReports.TextBox
        Me.Line27 = New DataDynamics.ActiveReports.Line
        Me.txtTaxInfoGF2 = New DataDynamics.ActiveReports.TextBox
        Me.Line31 = New DataDynamics.ActiveReports.Line
        Me.Line32 = New DataDynamics.ActiveReports.Line
        Me.Line33 = New DataDynamics.ActiveReports.Line
        Me.Line34 = New DataDynamics.ActiveReports.Line
        Me.Line35 = New DataDynamics.ActiveReports.Line
        Me.Line36 = New DataDynamics.ActiveReports.Line
        Me.Line37 = New DataDynamics.ActiveReports.Line
        Me.txtYobiMemoA = New DataDynamics.ActiveReports.TextBox
        Me.picJisha = New DataDynamics.ActiveReports.Picture
        Me.labelHyoukabanInfoDtl = New DataDynamics.ActiveReports.Label
        Me.RtbCustomerTelEtc = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserTelFax = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbStaffNm = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserAdress4 = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserAdress1 = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserAdress2 = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserAdress3 = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserName1 = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserName2 = New DataDynamics.ActiveReports.RichTextBox
        Me.RtbUserNmTopInfo = New DataDynamics.ActiveReports.RichTextBox
        Me.txtCutomerAddress4 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress5 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress6 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress7 = New DataDynamics.ActiveReports.TextBox
        Me.lblBillTorokuNo = New DataDynamics.ActiveReports.Label
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.labelHyoukabanInfo, Me.lblCustomerTelEtc, Me.lblToAdrs, Me.lblTitle, Me.lblTopRight1, Me.Label5, Me.Label13, Me.Line11, Me.Line13, Me.Line17, Me.Line18, Me.lblTopRight2, Me.txtOrderNo, Me.txtTopRight1, Me.txtCarNameCarKindNm, Me.txtTopRight2, Me.txtShonenTorokuGEEMM, Me.txtShadaiBango, Me.txtSokoKyori, Me.txtKatashikiRuibetsuNo, Me.txtDateShaken, Me.txtGendokiKatashiki, Me.txtCustomerCd, Me.txtDateToroku, Me.txtCutomerPostNo, Me.txtCutomerName, Me.txtCustomerGroupName, Me.txtCustomerStaffName, Me.txtCutomerAddress1, Me.txtCutomerAddress2, Me.txtCutomerAddress3, Me.txtCutomerTelNoView, Me.txtCodeView, Me.txtStaffName, Me.txtHanbaiKbnNm, Me.txtJishaTelFax, Me.txtJishaAdress3, Me.txtJishaAdress2, Me.txtJishaAdress1, Me.txtJishaPostNo, Me.txtJishaNm1, Me.txtJishaNm2, Me.txtUserNmTopInfo, Me.txtPagesPH, Me.txtMaxPagesPH, Me.Line2, Me.txtTotalMoneyView, Me.lblZenkaiSeikyuGaku, Me.lblGonyukinGaku, Me.lblKurikoshiGaku, Me.txtKurikoshiGaku, Me.txtGonyukinGaku, Me.txtZenkaiSeikyuGaku, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line12, Me.txtZan, Me.txtNyukin, Me.txtShohiyoMoneyTotal, Me.txtGijutsuMoneyTotal, Me.txtBuhinMoneyTotal, Me.txtZenkai, Me.txtSeikyu, Me.txtTaxInfo, Me.lblReportTypeInfo, Me.txtYobiMemo0, Me.txtYobiMemo1, Me.txtYobiMemo2, Me.txtYobiMemo3, Me.txtYobiMemo4, Me.txtYobiMemo9, Me.txtYobiMemo8, Me.txtYobiMemo7, Me.txtYobiMemo6, Me.txtYobiMemo5, Me.lblKonkaiOkaiageGaku, Me.txtKonkaiOkaiageGaku, Me.lblTotalMoneyInfo, Me.txtUri, Me.txtTotalTaxView, Me.lblTotalTax, Me.Line14, Me.Label10, Me.Label9, Me.Line16, Me.Line19, Me.txtUriTax, Me.TextBox1, Me.Line30, Me.Label1, Me.Line31, Me.Line32, Me.Line33, Me.Line34, Me.Line35, Me.Line36, Me.Line37, Me.picJisha, Me.RtbCustomerTelEtc, Me.RtbUserTelFax, Me.RtbStaffNm, Me.RtbUserAdress4, Me.RtbUserAdress1, Me.RtbUserAdress2, Me.RtbUserAdress3, Me.RtbUserName1, Me.RtbUserName2, Me.RtbUserNmTopInfo, Me.txtCutomerAddress4, Me.txtCutomerAddress5, Me.txtCutomerAddress6, Me.txtCutomerAddress7, Me.lblBillTorokuNo})
        Me.PageHeader.Height = 3.9!
        Me.PageHeader.Name = "PageHeader"
        '
        'labelHyoukabanInfo
        '
        Me.labelHyoukabanInfo.Height = 0.5!
        Me.labelHyoukabanInfo.Left = 0.2!
        Me.labelHyoukabanInfo.Top = 0.2!
        Me.labelHyoukabanInfo.Width = 0.5!
        Me.labelHyoukabanInfo.Name = "labelHyoukabanInfo"
        Me.labelHyoukabanInfo.Style = "color: Silver; text-align: center; font-weight: bold; font-size: 140pt; font-fami" & "ly: ＭＳ ゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo.Text = "評価版"
        '
        'lblCustomerTelEtc
        '
        Me.lblCustomerTelEtc.Height = 0.16!
        Me.lblCustomerTelEtc.Left = 0.5625!
        Me.lblCustomerTelEtc.Top = 3.4375!
        Me.lblCustomerTelEtc.Width = 3.1!
        Me.lblCustomerTelEtc.Name = "lblCustomerTelEtc"
        Me.lblCustomerTelEtc.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCustomerTelEtc.Text = "lblUserTelFax"
        Me.lblCustomerTelEtc.Visible = False
        '
        'lblToAdrs
        '
        Me.lblToAdrs.Height = 1.77165!
        Me.lblToAdrs.Left = 0!
        Me.lblToAdrs.Top = 0.4!
        Me.lblToAdrs.Width = 3.5!
        Me.lblToAdrs.Name = "lblToAdrs"
        Me.lblToAdrs.Style = "font-size: 10pt; font-family: ＭＳ 明朝; "
        Me.lblToAdrs.Text = "80*45"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.Left = 4.1!
        Me.lblTitle.Top = 0.04!
        Me.lblTitle.Width = 1.57!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "text-align: center; font-weight: bold; font-size: 16pt; font-family: ＭＳ Ｐ明朝; v" & "ertical-align: middle; "
        Me.lblTitle.Text = "お見積書"
        '
        'lblTopRight1
        '
        Me.lblTopRight1.Height = 0.2!
        Me.lblTopRight1.Left = 4.7!
        Me.lblTopRight1.Top = 0.125!
        Me.lblTopRight1.Width = 2.45!
        Me.lblTopRight1.Name = "lblTopRight1"
        Me.lblTopRight1.Style = "text-align: right; font-weight: normal; font-size: 10pt; font-family: ＭＳ Ｐ明朝; " & "white-space: nowrap; vertical-align: middle; "
        Me.lblTopRight1.Text = "OrderNo-CustomerNo-Page/MaxPages"
        Me.lblTopRight1.MultiLine = False
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Top = 0!
        Me.Label5.Visible = False
        Me.Label5.Width = 0.2!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.Left = 5.95!
        Me.Label13.Top = 3.7!
        Me.Label13.Width = 0.75!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & "Ｐゴシック; vertical-align: middle; "
        Me.Label13.Text = "金　　額"
        '
        'Line11
        '
        Me.Line11.Height = 0!
        Me.Line11.Left = 0!
        Me.Line11.Top = 3.7!
        Me.Line11.Width = 6.9!
        Me.Line11.Name = "Line11"
        Me.Line11.LineWeight = 1.0!
        Me.Line11.X1 = 0!
        Me.Line11.X2 = 6.9!
        Me.Line11.Y1 = 3.7!
        Me.Line11.Y2 = 3.7!
        '
        'Line13
        '
        Me.Line13.Height = 0.2!
        Me.Line13.Left = 0.1!
        Me.Line13.Top = 3.7!
        Me.Line13.Width = 0.0!
        Me.Line13.Name = "Line13"
        Me.Line13.LineWeight = 1.0!
        Me.Line13.X1 = 0.1!
        Me.Line13.X2 = 0.1!
        Me.Line13.Y1 = 3.7!
        Me.Line13.Y2 = 3.9!
        '
        'Line17
        '
        Me.Line17.Height = 0.2!
        Me.Line17.Left = 6.9!
        Me.Line17.Top = 3.7!
        Me.Line17.Width = 0.0!
        Me.Line17.Name = "Line17"
        Me.Line17.LineWeight = 1.0!
        Me.Line17.X1 = 6.9!
        Me.Line17.X2 = 6.9!
        Me.Line17.Y1 = 3.7!
        Me.Line17.Y2 = 3.9!
        '
        'Line18
        '
        Me.Line18.Height = 0.2!
        Me.Line18.Left = 5.95!
        Me.Line18.Top = 3.7!
        Me.Line18.Width = 0.0!
        Me.Line18.Name = "Line18"
        Me.Line18.LineWeight = 1.0!
        Me.Line18.X1 = 5.95!
        Me.Line18.X2 = 5.95!
        Me.Line18.Y1 = 3.7!
        Me.Line18.Y2 = 3.9!
        '
        'lblTopRight2
        '
        Me.lblTopRight2.Height = 0.1875!
        Me.lblTopRight2.Left = 3.625!
        Me.lblTopRight2.Top = 0.375!
        Me.lblTopRight2.Width = 0.4375!
        Me.lblTopRight2.Name = "lblTopRight2"
        Me.lblTopRight2.Style = "color: Red; text-align: right; font-weight: normal; font-size: 9pt; font-family: " & "ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblTopRight2.Text = "YYYY/MM/DD"
        Me.lblTopRight2.Visible = False
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 2.625!
        Me.txtOrderNo.Top = 0!
        Me.txtOrderNo.Width = 0.2!
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "color: Red; "
        Me.txtOrderNo.Text = "TextBox3"
        Me.txtOrderNo.Visible = False
        '
        'txtTopRight1
        '
        Me.txtTopRight1.Height = 0.2!
        Me.txtTopRight1.Left = 2.8125!
        Me.txtTopRight1.Top = 0!
        Me.txtTopRight1.Width = 0.2!
        Me.txtTopRight1.Name = "txtTopRight1"
        Me.txtTopRight1.Style = "color: Red; "
        Me.txtTopRight1.Text = "TextBox3"
        Me.txtTopRight1.Visible = False
        '
        'txtCarNameCarKindNm
        '
        Me.txtCarNameCarKindNm.Height = 0.2!
        Me.txtCarNameCarKindNm.Left = 0.6!
        Me.txtCarNameCarKindNm.Top = 0!
        Me.txtCarNameCarKindNm.Width = 0.2!
        Me.txtCarNameCarKindNm.Name = "txtCarNameCarKindNm"
        Me.txtCarNameCarKindNm.Style = "color: Red; "
        Me.txtCarNameCarKindNm.Text = "TextBox3"
        Me.txtCarNameCarKindNm.Visible = False
        '
        'txtTopRight2
        '
        Me.txtTopRight2.Height = 0.2!
        Me.txtTopRight2.Left = 0.4!
        Me.txtTopRight2.Top = 0!
        Me.txtTopRight2.Width = 0.2!
        Me.txtTopRight2.Name = "txtTopRight2"
        Me.txtTopRight2.Style = "color: Red; "
        Me.txtTopRight2.Text = "TextBox3"
        Me.txtTopRight2.Visible = False
        '
        'txtShonenTorokuGEEMM
        '
        Me.txtShonenTorokuGEEMM.Height = 0.2!
        Me.txtShonenTorokuGEEMM.Left = 1.4!
        Me.txtShonenTorokuGEEMM.Top = 0!
        Me.txtShonenTorokuGEEMM.Width = 0.2!
        Me.txtShonenTorokuGEEMM.Name = "txtShonenTorokuGEEMM"
        Me.txtShonenTorokuGEEMM.Style = "color: Red; "
        Me.txtShonenTorokuGEEMM.Text = "TextBox3"
        Me.txtShonenTorokuGEEMM.Visible = False
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.Height = 0.2!
        Me.txtShadaiBango.Left = 0.8!
        Me.txtShadaiBango.Top = 0!
        Me.txtShadaiBango.Width = 0.2!
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Style = "color: Red; "
        Me.txtShadaiBango.Text = "TextBox3"
        Me.txtShadaiBango.Visible = False
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.Height = 0.2!
        Me.txtSokoKyori.Left = 1!
        Me.txtSokoKyori.Top = 0!
        Me.txtSokoKyori.Width = 0.2!
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.Style = "color: Red; "
        Me.txtSokoKyori.Text = "TextBox3"
        Me.txtSokoKyori.Visible = False
        '
        'txtKatashikiRuibetsuNo
        '
        Me.txtKatashikiRuibetsuNo.Height = 0.2!
        Me.txtKatashikiRuibetsuNo.Left = 1.2!
        Me.txtKatashikiRuibetsuNo.Top = 0!
        Me.txtKatashikiRuibetsuNo.Width = 0.2!
        Me.txtKatashikiRuibetsuNo.Name = "txtKatashikiRuibetsuNo"
        Me.txtKatashikiRuibetsuNo.Style = "color: Red; "
        Me.txtKatashikiRuibetsuNo.Text = "TextBox3"
        Me.txtKatashikiRuibetsuNo.Visible = False
        '
        'txtDateShaken
        '
        Me.txtDateShaken.Height = 0.2!
        Me.txtDateShaken.Left = 1.8!
        Me.txtDateShaken.Top = 0!
        Me.txtDateShaken.Width = 0.2!
        Me.txtDateShaken.Name = "txtDateShaken"
        Me.txtDateShaken.Style = "color: Red; "
        Me.txtDateShaken.Text = "TextBox3"
        Me.txtDateShaken.Visible = False
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.Height = 0.2!
        Me.txtGendokiKatashiki.Left = 1.6!
        Me.txtGendokiKatashiki.Top = 0!
        Me.txtGendokiKatashiki.Width = 0.2!
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.Style = "color: Red; "
        Me.txtGendokiKatashiki.Text = "TextBox3"
        Me.txtGendokiKatashiki.Visible = False
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Height = 0.2!
        Me.txtCustomerCd.Left = 0!
        Me.txtCustomerCd.Top = 0.2!
        Me.txtCustomerCd.Width = 0.2!
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.Style = "color: Red; "
        Me.txtCustomerCd.Text = "TextBox3"
        Me.txtCustomerCd.Visible = False
        '
        'txtDateToroku
        '
        Me.txtDateToroku.Height = 0.2!
        Me.txtDateToroku.Left = 2!
        Me.txtDateToroku.Top = 0!
        Me.txtDateToroku.Width = 0.2!
        Me.txtDateToroku.Name = "txtDateToroku"
        Me.txtDateToroku.Style = "color: Red; "
        Me.txtDateToroku.Text = "TextBox3"
        Me.txtDateToroku.Visible = False
        '
        'txtCutomerPostNo
        '
        Me.txtCutomerPostNo.Height = 0.2!
        Me.txtCutomerPostNo.Left = 0.8!
        Me.txtCutomerPostNo.Top = 0.2!
        Me.txtCutomerPostNo.Width = 0.2!
        Me.txtCutomerPostNo.Name = "txtCutomerPostNo"
        Me.txtCutomerPostNo.Style = "color: Red; "
        Me.txtCutomerPostNo.Text = "TextBox3"
        Me.txtCutomerPostNo.Visible = False
        '
        'txtCutomerName
        '
        Me.txtCutomerName.Height = 0.2!
        Me.txtCutomerName.Left = 0.2!
        Me.txtCutomerName.Top = 0.2!
        Me.txtCutomerName.Width = 0.2!
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Style = "color: Red; "
        Me.txtCutomerName.Text = "TextBox3"
        Me.txtCutomerName.Visible = False
        '
        'txtCustomerGroupName
        '
        Me.txtCustomerGroupName.Height = 0.2!
        Me.txtCustomerGroupName.Left = 0.4!
        Me.txtCustomerGroupName.Top = 0.2!
        Me.txtCustomerGroupName.Width = 0.2!
        Me.txtCustomerGroupName.Name = "txtCustomerGroupName"
        Me.txtCustomerGroupName.Style = "color: Red; "
        Me.txtCustomerGroupName.Text = "TextBox3"
        Me.txtCustomerGroupName.Visible = False
        '
        'txtCustomerStaffName
        '
        Me.txtCustomerStaffName.Height = 0.2!
        Me.txtCustomerStaffName.Left = 0.6!
        Me.txtCustomerStaffName.Top = 0.2!
        Me.txtCustomerStaffName.Width = 0.2!
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Style = "color: Red; "
        Me.txtCustomerStaffName.Text = "TextBox3"
        Me.txtCustomerStaffName.Visible = False
        '
        'txtCutomerAddress1
        '
        Me.txtCutomerAddress1.Height = 0.2!
        Me.txtCutomerAddress1.Left = 1!
        Me.txtCutomerAddress1.Top = 0.2!
        Me.txtCutomerAddress1.Width = 0.2!
        Me.txtCutomerAddress1.Name = "txtCutomerAddress1"
        Me.txtCutomerAddress1.Style = "color: Red; "
        Me.txtCutomerAddress1.Text = "TextBox3"
        Me.txtCutomerAddress1.Visible = False
        '
        'txtCutomerAddress2
        '
        Me.txtCutomerAddress2.Height = 0.2!
        Me.txtCutomerAddress2.Left = 1.2!
        Me.txtCutomerAddress2.Top = 0.2!
        Me.txtCutomerAddress2.Width = 0.2!
        Me.txtCutomerAddress2.Name = "txtCutomerAddress2"
        Me.txtCutomerAddress2.Style = "color: Red; "
        Me.txtCutomerAddress2.Text = "TextBox3"
        Me.txtCutomerAddress2.Visible = False
        '
        'txtCutomerAddress3
        '
        Me.txtCutomerAddress3.Height = 0.2!
        Me.txtCutomerAddress3.Left = 1.4!
        Me.txtCutomerAddress3.Top = 0.2!
        Me.txtCutomerAddress3.Width = 0.2!
        Me.txtCutomerAddress3.Name = "txtCutomerAddress3"
        Me.txtCutomerAddress3.Style = "color: Red; "
        Me.txtCutomerAddress3.Text = "TextBox3"
        Me.txtCutomerAddress3.Visible = False
        '
        'txtCutomerTelNoView
        '
        Me.txtCutomerTelNoView.Height = 0.2!
        Me.txtCutomerTelNoView.Left = 1.6!
        Me.txtCutomerTelNoView.Top = 0.2!
        Me.txtCutomerTelNoView.Width = 0.2!
        Me.txtCutomerTelNoView.Name = "txtCutomerTelNoView"
        Me.txtCutomerTelNoView.Style = "color: Red; "
        Me.txtCutomerTelNoView.Text = "TextBox3"
        Me.txtCutomerTelNoView.Visible = False
        '
        'txtCodeView
        '
        Me.txtCodeView.Height = 0.2!
        Me.txtCodeView.Left = 1.8!
        Me.txtCodeView.Top = 0.2!
        Me.txtCodeView.Width = 0.2!
        Me.txtCodeView.Name = "txtCodeView"
        Me.txtCodeView.Style = "color: Red; "
        Me.txtCodeView.Text = "TextBox3"
        Me.txtCodeView.Visible = False
        '
        'txtStaffName
        '
        Me.txtStaffName.Height = 0.2!
        Me.txtStaffName.Left = 2!
        Me.txtStaffName.Top = 0.2!
        Me.txtStaffName.Width = 0.2!
        Me.txtStaffName.Name = "txtStaffName"
        Me.txtStaffName.Style = "color: Red; "
        Me.txtStaffName.Text = "TextBox3"
        Me.txtStaffName.Visible = False
        '
        'txtHanbaiKbnNm
        '
        Me.txtHanbaiKbnNm.Height = 0.2!
        Me.txtHanbaiKbnNm.Left = 2.375!
        Me.txtHanbaiKbnNm.Top = 0!
        Me.txtHanbaiKbnNm.Width = 0.2!
        Me.txtHanbaiKbnNm.Name = "txtHanbaiKbnNm"
        Me.txtHanbaiKbnNm.Style = "color: Red; "
        Me.txtHanbaiKbnNm.Text = "TextBox3"
        Me.txtHanbaiKbnNm.Visible = False
        '
        'txtJishaTelFax
        '
        Me.txtJishaTelFax.Height = 0.2!
        Me.txtJishaTelFax.Left = 1.5!
        Me.txtJishaTelFax.Top = 1.5!
        Me.txtJishaTelFax.Width = 0.2!
        Me.txtJishaTelFax.Name = "txtJishaTelFax"
        Me.txtJishaTelFax.Style = "color: Red; "
        Me.txtJishaTelFax.Text = "TextBox3"
        Me.txtJishaTelFax.Visible = False
        '
        'txtJishaAdress3
        '
        Me.txtJishaAdress3.Height = 0.2!
        Me.txtJishaAdress3.Left = 1.375!
        Me.txtJishaAdress3.Top = 1.5!
        Me.txtJishaAdress3.Width = 0.2!
        Me.txtJishaAdress3.Name = "txtJishaAdress3"
        Me.txtJishaAdress3.Style = "color: Red; "
        Me.txtJishaAdress3.Text = "TextBox3"
        Me.txtJishaAdress3.Visible = False
        '
        'txtJishaAdress2
        '
        Me.txtJishaAdress2.Height = 0.2!
        Me.txtJishaAdress2.Left = 1.125!
        Me.txtJishaAdress2.Top = 1.5!
        Me.txtJishaAdress2.Width = 0.2!
        Me.txtJishaAdress2.Name = "txtJishaAdress2"
        Me.txtJishaAdress2.Style = "color: Red; "
        Me.txtJishaAdress2.Text = "TextBox3"
        Me.txtJishaAdress2.Visible = False
        '
        'txtJishaAdress1
        '
        Me.txtJishaAdress1.Height = 0.2!
        Me.txtJishaAdress1.Left = 0.875!
        Me.txtJishaAdress1.Top = 1.5!
        Me.txtJishaAdress1.Width = 0.2!
        Me.txtJishaAdress1.Name = "txtJishaAdress1"
        Me.txtJishaAdress1.Style = "color: Red; "
        Me.txtJishaAdress1.Text = "TextBox3"
        Me.txtJishaAdress1.Visible = False
        '
        'txtJishaPostNo
        '
        Me.txtJishaPostNo.Height = 0.2!
        Me.txtJishaPostNo.Left = 0.75!
        Me.txtJishaPostNo.Top = 1.5!
        Me.txtJishaPostNo.Width = 0.2!
        Me.txtJishaPostNo.Name = "txtJishaPostNo"
        Me.txtJishaPostNo.Style = "color: Red; "
        Me.txtJishaPostNo.Text = "TextBox3"
        Me.txtJishaPostNo.Visible = False
        '
        'txtJishaNm1
        '
        Me.txtJishaNm1.Height = 0.2!
        Me.txtJishaNm1.Left = 0.375!
        Me.txtJishaNm1.Top = 1.5!
        Me.txtJishaNm1.Width = 0.2!
        Me.txtJishaNm1.Name = "txtJishaNm1"
        Me.txtJishaNm1.Style = "color: Red; "
        Me.txtJishaNm1.Text = "TextBox3"
        Me.txtJishaNm1.Visible = False
        '
        'txtJishaNm2
        '
        Me.txtJishaNm2.Height = 0.2!
        Me.txtJishaNm2.Left = 0.625!
        Me.txtJishaNm2.Top = 1.5!
        Me.txtJishaNm2.Width = 0.2!
        Me.txtJishaNm2.Name = "txtJishaNm2"
        Me.txtJishaNm2.Style = "color: Red; "
        Me.txtJishaNm2.Text = "TextBox3"
        Me.txtJishaNm2.Visible = False
        '
        'txtUserNmTopInfo
        '
        Me.txtUserNmTopInfo.Height = 0.2!
        Me.txtUserNmTopInfo.Left = 1.75!
        Me.txtUserNmTopInfo.Top = 1.5!
        Me.txtUserNmTopInfo.Width = 0.2!
        Me.txtUserNmTopInfo.Name = "txtUserNmTopInfo"
        Me.txtUserNmTopInfo.Style = "color: Red; "
        Me.txtUserNmTopInfo.Text = "TextBox3"
        Me.txtUserNmTopInfo.Visible = False
        '
        'txtPagesPH
        '
        Me.txtPagesPH.Height = 0.2!
        Me.txtPagesPH.Left = 2.5!
        Me.txtPagesPH.Top = 0.1875!
        Me.txtPagesPH.Width = 0.2!
        Me.txtPagesPH.Name = "txtPagesPH"
        Me.txtPagesPH.Style = "color: Red; "
        Me.txtPagesPH.Text = "TextBox3"
        Me.txtPagesPH.Visible = False
        '
        'txtMaxPagesPH
        '
        Me.txtMaxPagesPH.Height = 0.2!
        Me.txtMaxPagesPH.Left = 2.6875!
        Me.txtMaxPagesPH.Top = 0.1875!
        Me.txtMaxPagesPH.Width = 0.2!
        Me.txtMaxPagesPH.Name = "txtMaxPagesPH"
        Me.txtMaxPagesPH.Style = "color: Red; "
        Me.txtMaxPagesPH.Text = "TextBox3"
        Me.txtMaxPagesPH.Visible = False
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 3.9!
        Me.Line2.Width = 6.9!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.9!
        Me.Line2.Y1 = 3.9!
        Me.Line2.Y2 = 3.9!
        '
        'txtTotalMoneyView
        '
        Me.txtTotalMoneyView.Height = 0.22!
        Me.txtTotalMoneyView.Left = 5.1!
        Me.txtTotalMoneyView.Name = "txtTotalMoneyView"
        Me.txtTotalMoneyView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoneyView.Text = ""
        Me.txtTotalMoneyView.Top = 3.43!
        Me.txtTotalMoneyView.Width = 1.0!
        '
        'lblZenkaiSeikyuGaku
        '
        Me.lblZenkaiSeikyuGaku.Height = 0.18!
        Me.lblZenkaiSeikyuGaku.Left = 0.0!
        Me.lblZenkaiSeikyuGaku.Name = "lblZenkaiSeikyuGaku"
        Me.lblZenkaiSeikyuGaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblZenkaiSeikyuGaku.Text = "前回御請求額"
        Me.lblZenkaiSeikyuGaku.Top = 3.25!
        Me.lblZenkaiSeikyuGaku.Width = 1.0!
        '
        'lblGonyukinGaku
        '
        Me.lblGonyukinGaku.Height = 0.18!
        Me.lblGonyukinGaku.Left = 1.1!
        Me.lblGonyukinGaku.Name = "lblGonyukinGaku"
        Me.lblGonyukinGaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblGonyukinGaku.Text = "御入金額"
        Me.lblGonyukinGaku.Top = 3.25!
        Me.lblGonyukinGaku.Width = 1.0!
        '
        'lblKurikoshiGaku
        '
        Me.lblKurikoshiGaku.Height = 0.18!
        Me.lblKurikoshiGaku.Left = 2.1!
        Me.lblKurikoshiGaku.Name = "lblKurikoshiGaku"
        Me.lblKurikoshiGaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblKurikoshiGaku.Text = "繰越金額"
        Me.lblKurikoshiGaku.Top = 3.25!
        Me.lblKurikoshiGaku.Width = 1.0!
        '
        'txtKurikoshiGaku
        '
        Me.txtKurikoshiGaku.Height = 0.22!
        Me.txtKurikoshiGaku.Left = 2.1!
        Me.txtKurikoshiGaku.Name = "txtKurikoshiGaku"
        Me.txtKurikoshiGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtKurikoshiGaku.Text = ""
        Me.txtKurikoshiGaku.Top = 3.43!
        Me.txtKurikoshiGaku.Width = 1.0!
        '
        'txtGonyukinGaku
        '
        Me.txtGonyukinGaku.Height = 0.22!
        Me.txtGonyukinGaku.Left = 1.1!
        Me.txtGonyukinGaku.Name = "txtGonyukinGaku"
        Me.txtGonyukinGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtGonyukinGaku.Text = ""
        Me.txtGonyukinGaku.Top = 3.43!
        Me.txtGonyukinGaku.Width = 1.0!
        '
        'txtZenkaiSeikyuGaku
        '
        Me.txtZenkaiSeikyuGaku.Height = 0.22!
        Me.txtZenkaiSeikyuGaku.Left = 0.0!
        Me.txtZenkaiSeikyuGaku.Name = "txtZenkaiSeikyuGaku"
        Me.txtZenkaiSeikyuGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtZenkaiSeikyuGaku.Text = ""
        Me.txtZenkaiSeikyuGaku.Top = 3.43!
        Me.txtZenkaiSeikyuGaku.Width = 1.0!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.Top = 3.25!
        Me.Line3.Width = 6.9!
        Me.Line3.Name = "Line3"
        Me.Line3.LineWeight = 1.0!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.9!
        Me.Line3.Y1 = 3.25!
        Me.Line3.Y2 = 3.25!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0!
        Me.Line4.Top = 3.65!
        Me.Line4.Width = 6.9!
        Me.Line4.Name = "Line4"
        Me.Line4.LineWeight = 1.0!
        Me.Line4.X1 = 0!
        Me.Line4.X2 = 6.9!
        Me.Line4.Y1 = 3.65!
        Me.Line4.Y2 = 3.65!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0!
        Me.Line5.Top = 3.43!
        Me.Line5.Width = 6.9!
        Me.Line5.Name = "Line5"
        Me.Line5.LineWeight = 1.0!
        Me.Line5.X1 = 0!
        Me.Line5.X2 = 6.9!
        Me.Line5.Y1 = 3.43!
        Me.Line5.Y2 = 3.43!
        '
        'Line6
        '
        Me.Line6.Height = 0.4000001!
        Me.Line6.Left = 0!
        Me.Line6.Top = 3.25!
        Me.Line6.Width = 0!
        Me.Line6.Name = "Line6"
        Me.Line6.LineWeight = 1.0!
        Me.Line6.X1 = 0!
        Me.Line6.X2 = 0!
        Me.Line6.Y1 = 3.25!
        Me.Line6.Y2 = 3.65!
        '
        'Line7
        '
        Me.Line7.Height = 0.4000001!
        Me.Line7.Left = 1.1!
        Me.Line7.Top = 3.25!
        Me.Line7.Width = 0!
        Me.Line7.Name = "Line7"
        Me.Line7.LineWeight = 1.0!
        Me.Line7.X1 = 1.1!
        Me.Line7.X2 = 1.1!
        Me.Line7.Y1 = 3.25!
        Me.Line7.Y2 = 3.65!
        '
        'Line8
        '
        Me.Line8.Height = 0.4000001!
        Me.Line8.Left = 2.1!
        Me.Line8.Top = 3.25!
        Me.Line8.Width = 0!
        Me.Line8.Name = "Line8"
        Me.Line8.LineWeight = 1.0!
        Me.Line8.X1 = 2.1!
        Me.Line8.X2 = 2.1!
        Me.Line8.Y1 = 3.25!
        Me.Line8.Y2 = 3.65!
        '
        'Line9
        '
        Me.Line9.Height = 0.4000001!
        Me.Line9.Left = 3.1!
        Me.Line9.Top = 3.25!
        Me.Line9.Width = 0!
        Me.Line9.Name = "Line9"
        Me.Line9.LineWeight = 1.0!
        Me.Line9.X1 = 3.1!
        Me.Line9.X2 = 3.1!
        Me.Line9.Y1 = 3.25!
        Me.Line9.Y2 = 3.65!
        '
        'Line10
        '
        Me.Line10.Height = 0.4000001!
        Me.Line10.Left = 5.1!
        Me.Line10.Top = 3.25!
        Me.Line10.Width = 0!
        Me.Line10.Name = "Line10"
        Me.Line10.LineWeight = 1.0!
        Me.Line10.X1 = 5.1!
        Me.Line10.X2 = 5.1!
        Me.Line10.Y1 = 3.25!
        Me.Line10.Y2 = 3.65!
        '
        'Line12
        '
        Me.Line12.Height = 0.4000001!
        Me.Line12.Left = 6.9!
        Me.Line12.Top = 3.25!
        Me.Line12.Width = 0!
        Me.Line12.Name = "Line12"
        Me.Line12.LineWeight = 1.0!
        Me.Line12.X1 = 6.9!
        Me.Line12.X2 = 6.9!
        Me.Line12.Y1 = 3.25!
        Me.Line12.Y2 = 3.65!
        '
        'txtZan
        '
        Me.txtZan.Height = 0.2!
        Me.txtZan.Left = 2.9375!
        Me.txtZan.Top = 1.875!
        Me.txtZan.Width = 0.2!
        Me.txtZan.Name = "txtZan"
        Me.txtZan.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtZan.Text = "\4,761,904"
        Me.txtZan.Visible = False
        Me.txtZan.CanGrow = False
        Me.txtZan.MultiLine = False
        '
        'txtNyukin
        '
        Me.txtNyukin.Height = 0.2!
        Me.txtNyukin.Left = 2.625!
        Me.txtNyukin.Top = 1.875!
        Me.txtNyukin.Width = 0.2!
        Me.txtNyukin.Name = "txtNyukin"
        Me.txtNyukin.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtNyukin.Text = "34,567,890"
        Me.txtNyukin.Visible = False
        Me.txtNyukin.CanGrow = False
        Me.txtNyukin.MultiLine = False
        '
        'txtShohiyoMoneyTotal
        '
        Me.txtShohiyoMoneyTotal.Height = 0.2!
        Me.txtShohiyoMoneyTotal.Left = 2.0!
        Me.txtShohiyoMoneyTotal.Top = 1.875!
        Me.txtShohiyoMoneyTotal.Width = 0.2!
        Me.txtShohiyoMoneyTotal.Name = "txtShohiyoMoneyTotal"
        Me.txtShohiyoMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtShohiyoMoneyTotal.Text = "34,567,890"
        Me.txtShohiyoMoneyTotal.Visible = False
        Me.txtShohiyoMoneyTotal.CanGrow = False
        Me.txtShohiyoMoneyTotal.MultiLine = False
        '
        'txtGijutsuMoneyTotal
        '
        Me.txtGijutsuMoneyTotal.Height = 0.2!
        Me.txtGijutsuMoneyTotal.Left = 1.75!
        Me.txtGijutsuMoneyTotal.Top = 1.875!
        Me.txtGijutsuMoneyTotal.Width = 0.2!
        Me.txtGijutsuMoneyTotal.Name = "txtGijutsuMoneyTotal"
        Me.txtGijutsuMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtGijutsuMoneyTotal.Text = "34,567,890"
        Me.txtGijutsuMoneyTotal.Visible = False
        Me.txtGijutsuMoneyTotal.CanGrow = False
        Me.txtGijutsuMoneyTotal.MultiLine = False
        '
        'txtBuhinMoneyTotal
        '
        Me.txtBuhinMoneyTotal.Height = 0.2!
        Me.txtBuhinMoneyTotal.Left = 1.4375!
        Me.txtBuhinMoneyTotal.Top = 1.75!
        Me.txtBuhinMoneyTotal.Width = 0.2!
        Me.txtBuhinMoneyTotal.Name = "txtBuhinMoneyTotal"
        Me.txtBuhinMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtBuhinMoneyTotal.Text = "34,567,890"
        Me.txtBuhinMoneyTotal.Visible = False
        Me.txtBuhinMoneyTotal.CanGrow = False
        Me.txtBuhinMoneyTotal.MultiLine = False
        '
        'txtZenkai
        '
        Me.txtZenkai.Height = 0.2!
        Me.txtZenkai.Left = 2.375!
        Me.txtZenkai.Top = 2.0!
        Me.txtZenkai.Width = 0.2!
        Me.txtZenkai.Name = "txtZenkai"
        Me.txtZenkai.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtZenkai.Text = "34,567,890"
        Me.txtZenkai.Visible = False
        Me.txtZenkai.CanGrow = False
        Me.txtZenkai.MultiLine = False
        '
        'txtSeikyu
        '
        Me.txtSeikyu.Height = 0.2!
        Me.txtSeikyu.Left = 0!
        Me.txtSeikyu.Name = "txtSeikyu"
        Me.txtSeikyu.Top = 0!
        Me.txtSeikyu.Visible = False
        Me.txtSeikyu.Width = 0.2!
        '
        'txtTaxInfo
        '
        Me.txtTaxInfo.Height = 0.2!
        Me.txtTaxInfo.Left = 1.25!
        Me.txtTaxInfo.Top = 1.8125!
        Me.txtTaxInfo.Width = 0.2!
        Me.txtTaxInfo.Name = "txtTaxInfo"
        Me.txtTaxInfo.Style = "color: Blue; "
        Me.txtTaxInfo.Text = "TextBox3"
        Me.txtTaxInfo.Visible = False
        '
        'lblReportTypeInfo
        '
        Me.lblReportTypeInfo.Height = 0.15!
        Me.lblReportTypeInfo.Left = 0!
        Me.lblReportTypeInfo.Top = 0!
        Me.lblReportTypeInfo.Width = 2.0!
        Me.lblReportTypeInfo.Name = "lblReportTypeInfo"
        Me.lblReportTypeInfo.Style = "color: Black; text-decoration: underline; text-align: left; font-weight: normal; font-style: italic; font-size: 6pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: top; "
        Me.lblReportTypeInfo.Text = "lblReportTypeInfo"
        Me.lblReportTypeInfo.MultiLine = False
        '
        'txtYobiMemo0
        '
        Me.txtYobiMemo0.Height = 0.2!
        Me.txtYobiMemo0.Left = 2.1875!
        Me.txtYobiMemo0.Top = 0.375!
        Me.txtYobiMemo0.Width = 0.2!
        Me.txtYobiMemo0.Name = "txtYobiMemo0"
        Me.txtYobiMemo0.Style = "color: Red; "
        Me.txtYobiMemo0.Text = "TextBox3"
        Me.txtYobiMemo0.Visible = False
        '
        'txtYobiMemo1
        '
        Me.txtYobiMemo1.Height = 0.2!
        Me.txtYobiMemo1.Left = 2.1875!
        Me.txtYobiMemo1.Top = 0.6375!
        Me.txtYobiMemo1.Width = 0.2!
        Me.txtYobiMemo1.Name = "txtYobiMemo1"
        Me.txtYobiMemo1.Style = "color: Red; "
        Me.txtYobiMemo1.Text = "TextBox3"
        Me.txtYobiMemo1.Visible = False
        '
        'txtYobiMemo2
        '
        Me.txtYobiMemo2.Height = 0.2!
        Me.txtYobiMemo2.Left = 2.1875!
        Me.txtYobiMemo2.Top = 0.9!
        Me.txtYobiMemo2.Width = 0.2!
        Me.txtYobiMemo2.Name = "txtYobiMemo2"
        Me.txtYobiMemo2.Style = "color: Red; "
        Me.txtYobiMemo2.Text = "TextBox3"
        Me.txtYobiMemo2.Visible = False
        '
        'txtYobiMemo3
        '
        Me.txtYobiMemo3.Height = 0.2!
        Me.txtYobiMemo3.Left = 2.1875!
        Me.txtYobiMemo3.Top = 1.1625!
        Me.txtYobiMemo3.Width = 0.2!
        Me.txtYobiMemo3.Name = "txtYobiMemo3"
        Me.txtYobiMemo3.Style = "color: Red; "
        Me.txtYobiMemo3.Text = "TextBox3"
        Me.txtYobiMemo3.Visible = False
        '
        'txtYobiMemo4
        '
        Me.txtYobiMemo4.Height = 0.2!
        Me.txtYobiMemo4.Left = 2.1875!
        Me.txtYobiMemo4.Top = 1.425!
        Me.txtYobiMemo4.Width = 0.2!
        Me.txtYobiMemo4.Name = "txtYobiMemo4"
        Me.txtYobiMemo4.Style = "color: Red; "
        Me.txtYobiMemo4.Text = "TextBox3"
        Me.txtYobiMemo4.Visible = False
        '
        'txtYobiMemo9
        '
        Me.txtYobiMemo9.Height = 0.2!
        Me.txtYobiMemo9.Left = 2.6875!
        Me.txtYobiMemo9.Top = 1.5625!
        Me.txtYobiMemo9.Width = 0.2!
        Me.txtYobiMemo9.Name = "txtYobiMemo9"
        Me.txtYobiMemo9.Style = "color: Red; "
        Me.txtYobiMemo9.Text = "TextBox3"
        Me.txtYobiMemo9.Visible = False
        '
        'txtYobiMemo8
        '
        Me.txtYobiMemo8.Height = 0.2!
        Me.txtYobiMemo8.Left = 2.6875!
        Me.txtYobiMemo8.Top = 1.25!
        Me.txtYobiMemo8.Width = 0.2!
        Me.txtYobiMemo8.Name = "txtYobiMemo8"
        Me.txtYobiMemo8.Style = "color: Red; "
        Me.txtYobiMemo8.Text = "TextBox3"
        Me.txtYobiMemo8.Visible = False
        '
        'txtYobiMemo7
        '
        Me.txtYobiMemo7.Height = 0.2!
        Me.txtYobiMemo7.Left = 2.6875!
        Me.txtYobiMemo7.Top = 1.0!
        Me.txtYobiMemo7.Width = 0.2!
        Me.txtYobiMemo7.Name = "txtYobiMemo7"
        Me.txtYobiMemo7.Style = "color: Red; "
        Me.txtYobiMemo7.Text = "TextBox3"
        Me.txtYobiMemo7.Visible = False
        '
        'txtYobiMemo6
        '
        Me.txtYobiMemo6.Height = 0.2!
        Me.txtYobiMemo6.Left = 2.6875!
        Me.txtYobiMemo6.Top = 0.75!
        Me.txtYobiMemo6.Width = 0.2!
        Me.txtYobiMemo6.Name = "txtYobiMemo6"
        Me.txtYobiMemo6.Style = "color: Red; "
        Me.txtYobiMemo6.Text = "TextBox3"
        Me.txtYobiMemo6.Visible = False
        '
        'txtYobiMemo5
        '
        Me.txtYobiMemo5.Height = 0.2!
        Me.txtYobiMemo5.Left = 2.6875!
        Me.txtYobiMemo5.Top = 0.5!
        Me.txtYobiMemo5.Width = 0.2!
        Me.txtYobiMemo5.Name = "txtYobiMemo5"
        Me.txtYobiMemo5.Style = "color: Red; "
        Me.txtYobiMemo5.Text = "TextBox3"
        Me.txtYobiMemo5.Visible = False
        '
        'lblKonkaiOkaiageGaku
        '
        Me.lblKonkaiOkaiageGaku.Height = 0.18!
        Me.lblKonkaiOkaiageGaku.Left = 3.1!
        Me.lblKonkaiOkaiageGaku.Name = "lblKonkaiOkaiageGaku"
        Me.lblKonkaiOkaiageGaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblKonkaiOkaiageGaku.Text = "今回お買上額"
        Me.lblKonkaiOkaiageGaku.Top = 3.25!
        Me.lblKonkaiOkaiageGaku.Width = 1.0!
        '
        'txtKonkaiOkaiageGaku
        '
        Me.txtKonkaiOkaiageGaku.Height = 0.22!
        Me.txtKonkaiOkaiageGaku.Left = 3.1!
        Me.txtKonkaiOkaiageGaku.Name = "txtKonkaiOkaiageGaku"
        Me.txtKonkaiOkaiageGaku.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtKonkaiOkaiageGaku.Text = ""
        Me.txtKonkaiOkaiageGaku.Top = 3.43!
        Me.txtKonkaiOkaiageGaku.Width = 1.0!
        '
        'lblTotalMoneyInfo
        '
        Me.lblTotalMoneyInfo.Height = 0.18!
        Me.lblTotalMoneyInfo.Left = 5.1!
        Me.lblTotalMoneyInfo.Name = "lblTotalMoneyInfo"
        Me.lblTotalMoneyInfo.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblTotalMoneyInfo.Text = "今回御請求額"
        Me.lblTotalMoneyInfo.Top = 3.25!
        Me.lblTotalMoneyInfo.Width = 1.0!
        '
        'txtUri
        '
        Me.txtUri.Height = 0.2!
        Me.txtUri.Left = 3.1875!
        Me.txtUri.Top = 1.625!
        Me.txtUri.Width = 0.2!
        Me.txtUri.Name = "txtUri"
        Me.txtUri.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtUri.Text = "\34,567,890-"
        Me.txtUri.Visible = False
        Me.txtUri.CanGrow = False
        Me.txtUri.MultiLine = False
        '
        'txtTotalTaxView
        '
        Me.txtTotalTaxView.Height = 0.22!
        Me.txtTotalTaxView.Left = 4.1!
        Me.txtTotalTaxView.Name = "txtTotalTaxView"
        Me.txtTotalTaxView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalTaxView.Text = ""
        Me.txtTotalTaxView.Top = 3.43!
        Me.txtTotalTaxView.Width = 1.0!
        '
        'lblTotalTax
        '
        Me.lblTotalTax.Height = 0.18!
        Me.lblTotalTax.Left = 4.1!
        Me.lblTotalTax.Name = "lblTotalTax"
        Me.lblTotalTax.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblTotalTax.Text = "消費税等"
        Me.lblTotalTax.Top = 3.25!
        Me.lblTotalTax.Width = 1.0!
        '
        'Line14
        '
        Me.Line14.Height = 0.4000001!
        Me.Line14.Left = 4.1!
        Me.Line14.Top = 3.25!
        Me.Line14.Width = 0!
        Me.Line14.Name = "Line14"
        Me.Line14.LineWeight = 1.0!
        Me.Line14.X1 = 4.1!
        Me.Line14.X2 = 4.1!
        Me.Line14.Y1 = 3.25!
        Me.Line14.Y2 = 3.65!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.Left = 5.2!
        Me.Label10.Top = 3.7!
        Me.Label10.Width = 0.75!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & "Ｐゴシック; vertical-align: middle; "
        Me.Label10.Text = "数量"
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.Left = 4.45!
        Me.Label9.Top = 3.7!
        Me.Label9.Width = 0.75!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & "Ｐゴシック; vertical-align: middle; "
        Me.Label9.Text = "単価"
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Top = 0!
        Me.Label1.Visible = False
        Me.Label1.Width = 0.2!
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
