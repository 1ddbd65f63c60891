Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.lblToAdrs = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblTopRight1 = New DataDynamics.ActiveReports.Label
        Me.lblMeisai = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.LinePH1 = New DataDynamics.ActiveReports.Line
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Line19 = New DataDynamics.ActiveReports.Line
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
        Me.Line2 = New DataDynamics.ActiveReports.Line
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
        Me.txtCutomerAddress5 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress4 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress6 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress7 = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtNaiyo = New DataDynamics.ActiveReports.TextBox
        Me.txtPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtTax = New DataDynamics.ActiveReports.TextBox
        Me.txtSuryo = New DataDynamics.ActiveReports.TextBox
        Me.txtLineTotalMoney = New DataDynamics.ActiveReports.TextBox
        Me.Line20 = New DataDynamics.ActiveReports.Line
        Me.Line21 = New DataDynamics.ActiveReports.Line
        Me.Line22 = New DataDynamics.ActiveReports.Line
        Me.Line24 = New DataDynamics.ActiveReports.Line
        Me.Line25 = New DataDynamics.ActiveReports.Line
        Me.Line26 = New DataDynamics.ActiveReports.Line
        Me.Line27 = New DataDynamics.ActiveReports.Line
        Me.Line28 = New DataDynamics.ActiveReports.Line
        Me.txtMaxPages = New DataDynamics.ActiveReports.TextBox
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.labelHyoukabanInfoPF = New DataDynamics.ActiveReports.Label
        Me.lblFooterTaxInfo = New DataDynamics.ActiveReports.Label
        Me.txtShohizeiMoneyView = New DataDynamics.ActiveReports.TextBox
        Me.txtHikazeiTotalView = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalNyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalNyukinGaku = New DataDynamics.ActiveReports.Label
        Me.txtTotalMoneyView = New DataDynamics.ActiveReports.TextBox
        Me.txtKazeiTotalView = New DataDynamics.ActiveReports.TextBox
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.lblFurikomiInfo = New DataDynamics.ActiveReports.Label
        Me.lblTotalMoneyInfo = New DataDynamics.ActiveReports.Label
        Me.Line30 = New DataDynamics.ActiveReports.Line
        Me.Line32 = New DataDynamics.ActiveReports.Line
        Me.Line33 = New DataDynamics.ActiveReports.Line
        Me.Line35 = New DataDynamics.ActiveReports.Line
        Me.Line36 = New DataDynamics.ActiveReports.Line
        Me.txtTaxInfo = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi1 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi3 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi2 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi4 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi5 = New DataDynamics.ActiveReports.TextBox
        Me.txtShohizeiMoney = New DataDynamics.ActiveReports.TextBox
        Me.txtHikazeiTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtShohiyoMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGijutsuMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtBuhinMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtKazeiTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalMoney = New DataDynamics.ActiveReports.TextBox
        Me.txtPagesPF = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPagesPF = New DataDynamics.ActiveReports.TextBox
        Me.Line44 = New DataDynamics.ActiveReports.Line
        Me.Line45 = New DataDynamics.ActiveReports.Line
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.Line41 = New DataDynamics.ActiveReports.Line
        Me.Line37 = New DataDynamics.ActiveReports.Line
        Me.txtYobiMemoA = New DataDynamics.ActiveReports.TextBox
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.txtYobiMemo1 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtPagesGH = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.lblTaxInfo = New DataDynamics.ActiveReports.Label
        Me.lblBillTorokuNo = New DataDynamics.ActiveReports.Label
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblToAdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTopRight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMeisai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTopRight2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTopRight1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarNameCarKindNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTopRight2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShonenTorokuGEEMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShadaiBango, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSokoKyori, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKatashikiRuibetsuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateShaken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGendokiKatashiki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateToroku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerTelNoView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHanbaiKbnNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaTelFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaAdress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaAdress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserNmTopInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagesPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPagesPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNaiyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLineTotalMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfoPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFooterTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShohizeiMoneyView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikazeiTotalView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalNyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalMoneyView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKazeiTotalView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFurikomiInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalMoneyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShohizeiMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikazeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShohiyoMoneyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGijutsuMoneyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuhinMoneyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKazeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagesPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPagesPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagesGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.labelHyoukabanInfo, Me.lblToAdrs, Me.lblTitle, Me.lblTopRight1, Me.lblMeisai, Me.Label9, Me.Label10, Me.Label13, Me.Label16, Me.LinePH1, Me.Line13, Me.Line14, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.lblTopRight2, Me.txtOrderNo, Me.txtTopRight1, Me.txtCarNameCarKindNm, Me.txtTopRight2, Me.txtShonenTorokuGEEMM, Me.txtShadaiBango, Me.txtSokoKyori, Me.txtKatashikiRuibetsuNo, Me.txtDateShaken, Me.txtGendokiKatashiki, Me.txtCustomerCd, Me.txtDateToroku, Me.txtCutomerPostNo, Me.txtCutomerName, Me.txtCustomerGroupName, Me.txtCustomerStaffName, Me.txtCutomerAddress1, Me.txtCutomerAddress2, Me.txtCutomerAddress3, Me.txtCutomerTelNoView, Me.txtCodeView, Me.txtStaffName, Me.txtHanbaiKbnNm, Me.txtJishaTelFax, Me.txtJishaAdress3, Me.txtJishaAdress2, Me.txtJishaAdress1, Me.txtJishaPostNo, Me.txtJishaNm1, Me.txtJishaNm2, Me.txtUserNmTopInfo, Me.txtPagesPH, Me.txtMaxPagesPH, Me.Line2, Me.RtbCustomerTelEtc, Me.RtbUserTelFax, Me.RtbStaffNm, Me.RtbUserAdress4, Me.RtbUserAdress1, Me.RtbUserAdress2, Me.RtbUserAdress3, Me.RtbUserName1, Me.RtbUserName2, Me.RtbUserNmTopInfo, Me.txtCutomerAddress5, Me.txtCutomerAddress4, Me.txtCutomerAddress6, Me.txtCutomerAddress7, Me.lblBillTorokuNo})
        Me.PageHeader.Height = 2.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'labelHyoukabanInfo
        '
        Me.labelHyoukabanInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo.Height = 0.2!
        Me.labelHyoukabanInfo.HyperLink = Nothing
        Me.labelHyoukabanInfo.Left = 0!
        Me.labelHyoukabanInfo.Name = "labelHyoukabanInfo"
        Me.labelHyoukabanInfo.Style = "color: Silver; text-align: center; font-weight: bold; font-size: 120pt; font-fami" & _
            "ly: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.labelHyoukabanInfo.Text = "評価版"
        Me.labelHyoukabanInfo.Top = 0!
        Me.labelHyoukabanInfo.Width = 0.2!
        '
        'lblToAdrs
        '
        Me.lblToAdrs.Border.BottomColor = System.Drawing.Color.Black
        Me.lblToAdrs.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblToAdrs.Border.LeftColor = System.Drawing.Color.Black
        Me.lblToAdrs.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblToAdrs.Border.RightColor = System.Drawing.Color.Black
        Me.lblToAdrs.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblToAdrs.Border.TopColor = System.Drawing.Color.Black
        Me.lblToAdrs.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblToAdrs.Height = 1.85!
        Me.lblToAdrs.HyperLink = Nothing
        Me.lblToAdrs.Left = 0!
        Me.lblToAdrs.Name = "lblToAdrs"
        Me.lblToAdrs.Style = "font-size: 10pt; font-family: ＭＳ 明朝; white-space: inherit; "
        Me.lblToAdrs.Text = "80*45"
        Me.lblToAdrs.Top = 0.4!
        Me.lblToAdrs.Width = 3.6!
        '
        'lblTitle
        '
        Me.lblTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.RightColor = System.Drawing.Color.Black
        Me.lblTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.TopColor = System.Drawing.Color.Black
        Me.lblTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 2.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "text-align: center; font-weight: bold; font-size: 16pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblTitle.Text = "お見積書"
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 3.0!
        '
        'lblTopRight1
        '
        Me.lblTopRight1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTopRight1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTopRight1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight1.Border.RightColor = System.Drawing.Color.Black
        Me.lblTopRight1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight1.Border.TopColor = System.Drawing.Color.Black
        Me.lblTopRight1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight1.Height = 0.2!
        Me.lblTopRight1.HyperLink = Nothing
        Me.lblTopRight1.Left = 4.5!
        Me.lblTopRight1.MultiLine = False
        Me.lblTopRight1.Name = "lblTopRight1"
        Me.lblTopRight1.Style = "text-align: right; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; w" & _
            "hite-space: nowrap; vertical-align: middle; "
        Me.lblTopRight1.Text = "OrderNo-CustomerNo-Page/MaxPages"
        Me.lblTopRight1.Top = 0!
        Me.lblTopRight1.Width = 2.45!
        '
        'lblMeisai
        '
        Me.lblMeisai.Border.BottomColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Border.LeftColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Border.RightColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Border.TopColor = System.Drawing.Color.Black
        Me.lblMeisai.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblMeisai.Height = 0.2!
        Me.lblMeisai.HyperLink = Nothing
        Me.lblMeisai.Left = 0.1!
        Me.lblMeisai.Name = "lblMeisai"
        Me.lblMeisai.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & _
            "Ｐゴシック; vertical-align: middle; "
        Me.lblMeisai.Text = "(CODE) ・   内  訳"
        Me.lblMeisai.Top = 2.3!
        Me.lblMeisai.Width = 4.35!
        '
        'Label9
        '
        Me.Label9.Border.BottomColor = System.Drawing.Color.Black
        Me.Label9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.LeftColor = System.Drawing.Color.Black
        Me.Label9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.RightColor = System.Drawing.Color.Black
        Me.Label9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.TopColor = System.Drawing.Color.Black
        Me.Label9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.45!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & _
            "Ｐゴシック; vertical-align: middle; "
        Me.Label9.Text = "単価"
        Me.Label9.Top = 2.3!
        Me.Label9.Width = 0.75!
        '
        'Label10
        '
        Me.Label10.Border.BottomColor = System.Drawing.Color.Black
        Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.LeftColor = System.Drawing.Color.Black
        Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.RightColor = System.Drawing.Color.Black
        Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.TopColor = System.Drawing.Color.Black
        Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.2!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & _
            "Ｐゴシック; vertical-align: middle; "
        Me.Label10.Text = "数量"
        Me.Label10.Top = 2.3!
        Me.Label10.Width = 0.75!
        '
        'Label13
        '
        Me.Label13.Border.BottomColor = System.Drawing.Color.Black
        Me.Label13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.LeftColor = System.Drawing.Color.Black
        Me.Label13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.RightColor = System.Drawing.Color.Black
        Me.Label13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Border.TopColor = System.Drawing.Color.Black
        Me.Label13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 5.95!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & _
            "Ｐゴシック; vertical-align: middle; "
        Me.Label13.Text = "金　　額"
        Me.Label13.Top = 2.3!
        Me.Label13.Width = 0.75!
        '
        'Label16
        '
        Me.Label16.Border.BottomColor = System.Drawing.Color.Black
        Me.Label16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.LeftColor = System.Drawing.Color.Black
        Me.Label16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.RightColor = System.Drawing.Color.Black
        Me.Label16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Border.TopColor = System.Drawing.Color.Black
        Me.Label16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 6.7!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: center; background-color: Gainsboro; font-size: 8pt; font-family: ＭＳ " & _
            "Ｐゴシック; vertical-align: middle; "
        Me.Label16.Text = "税"
        Me.Label16.Top = 2.3!
        Me.Label16.Width = 0.2!
        '
        'LinePH1
        '
        Me.LinePH1.Border.BottomColor = System.Drawing.Color.Black
        Me.LinePH1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LinePH1.Border.LeftColor = System.Drawing.Color.Black
        Me.LinePH1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LinePH1.Border.RightColor = System.Drawing.Color.Black
        Me.LinePH1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LinePH1.Border.TopColor = System.Drawing.Color.Black
        Me.LinePH1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LinePH1.Height = 0.0!
        Me.LinePH1.Left = 0.1!
        Me.LinePH1.LineWeight = 1.0!
        Me.LinePH1.Name = "LinePH1"
        Me.LinePH1.Top = 2.3!
        Me.LinePH1.Width = 6.8!
        Me.LinePH1.X1 = 0.1!
        Me.LinePH1.X2 = 6.9!
        Me.LinePH1.Y1 = 2.3!
        Me.LinePH1.Y2 = 2.3!
        '
        'Line13
        '
        Me.Line13.Border.BottomColor = System.Drawing.Color.Black
        Me.Line13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Border.LeftColor = System.Drawing.Color.Black
        Me.Line13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Border.RightColor = System.Drawing.Color.Black
        Me.Line13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Border.TopColor = System.Drawing.Color.Black
        Me.Line13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line13.Height = 0.2!
        Me.Line13.Left = 0.1!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 2.3!
        Me.Line13.Width = 0!
        Me.Line13.X1 = 0.1!
        Me.Line13.X2 = 0.1!
        Me.Line13.Y1 = 2.3!
        Me.Line13.Y2 = 2.5!
        '
        'Line14
        '
        Me.Line14.Border.BottomColor = System.Drawing.Color.Black
        Me.Line14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.LeftColor = System.Drawing.Color.Black
        Me.Line14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.RightColor = System.Drawing.Color.Black
        Me.Line14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.TopColor = System.Drawing.Color.Black
        Me.Line14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Height = 0.2!
        Me.Line14.Left = 4.45!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 2.3!
        Me.Line14.Width = 0!
        Me.Line14.X1 = 4.45!
        Me.Line14.X2 = 4.45!
        Me.Line14.Y1 = 2.3!
        Me.Line14.Y2 = 2.5!
        '
        'Line16
        '
        Me.Line16.Border.BottomColor = System.Drawing.Color.Black
        Me.Line16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.LeftColor = System.Drawing.Color.Black
        Me.Line16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.RightColor = System.Drawing.Color.Black
        Me.Line16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.TopColor = System.Drawing.Color.Black
        Me.Line16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Height = 0.2!
        Me.Line16.Left = 5.2!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 2.3!
        Me.Line16.Width = 0!
        Me.Line16.X1 = 5.2!
        Me.Line16.X2 = 5.2!
        Me.Line16.Y1 = 2.3!
        Me.Line16.Y2 = 2.5!
        '
        'Line17
        '
        Me.Line17.Border.BottomColor = System.Drawing.Color.Black
        Me.Line17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.LeftColor = System.Drawing.Color.Black
        Me.Line17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.RightColor = System.Drawing.Color.Black
        Me.Line17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.TopColor = System.Drawing.Color.Black
        Me.Line17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Height = 0.2!
        Me.Line17.Left = 6.9!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 2.3!
        Me.Line17.Width = 0!
        Me.Line17.X1 = 6.9!
        Me.Line17.X2 = 6.9!
        Me.Line17.Y1 = 2.3!
        Me.Line17.Y2 = 2.5!
        '
        'Line18
        '
        Me.Line18.Border.BottomColor = System.Drawing.Color.Black
        Me.Line18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.LeftColor = System.Drawing.Color.Black
        Me.Line18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.RightColor = System.Drawing.Color.Black
        Me.Line18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.TopColor = System.Drawing.Color.Black
        Me.Line18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Height = 0.2!
        Me.Line18.Left = 5.95!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 2.3!
        Me.Line18.Width = 0!
        Me.Line18.X1 = 5.95!
        Me.Line18.X2 = 5.95!
        Me.Line18.Y1 = 2.3!
        Me.Line18.Y2 = 2.5!
        '
        'Line19
        '
        Me.Line19.Border.BottomColor = System.Drawing.Color.Black
        Me.Line19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Border.LeftColor = System.Drawing.Color.Black
        Me.Line19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Border.RightColor = System.Drawing.Color.Black
        Me.Line19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Border.TopColor = System.Drawing.Color.Black
        Me.Line19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line19.Height = 0.2!
        Me.Line19.Left = 6.7!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 2.3!
        Me.Line19.Width = 0!
        Me.Line19.X1 = 6.7!
        Me.Line19.X2 = 6.7!
        Me.Line19.Y1 = 2.3!
        Me.Line19.Y2 = 2.5!
        '
        'lblTopRight2
        '
        Me.lblTopRight2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Border.RightColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Border.TopColor = System.Drawing.Color.Black
        Me.lblTopRight2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTopRight2.Height = 0.2!
        Me.lblTopRight2.HyperLink = Nothing
        Me.lblTopRight2.Left = 5.0!
        Me.lblTopRight2.Name = "lblTopRight2"
        Me.lblTopRight2.Style = "text-align: right; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblTopRight2.Text = "YYYY/MM/DD"
        Me.lblTopRight2.Top = 0.2!
        Me.lblTopRight2.Width = 1.95!
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 0!
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Style = "color: Red; "
        Me.txtOrderNo.Text = "TextBox3"
        Me.txtOrderNo.Top = 0!
        Me.txtOrderNo.Visible = False
        Me.txtOrderNo.Width = 0.2!
        '
        'txtTopRight1
        '
        Me.txtTopRight1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Border.RightColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Border.TopColor = System.Drawing.Color.Black
        Me.txtTopRight1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight1.Height = 0.2!
        Me.txtTopRight1.Left = 0.2!
        Me.txtTopRight1.Name = "txtTopRight1"
        Me.txtTopRight1.Style = "color: Red; "
        Me.txtTopRight1.Text = "TextBox3"
        Me.txtTopRight1.Top = 0!
        Me.txtTopRight1.Visible = False
        Me.txtTopRight1.Width = 0.2!
        '
        'txtCarNameCarKindNm
        '
        Me.txtCarNameCarKindNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtCarNameCarKindNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCarNameCarKindNm.Height = 0.2!
        Me.txtCarNameCarKindNm.Left = 0.6!
        Me.txtCarNameCarKindNm.Name = "txtCarNameCarKindNm"
        Me.txtCarNameCarKindNm.Style = "color: Red; "
        Me.txtCarNameCarKindNm.Text = "TextBox3"
        Me.txtCarNameCarKindNm.Top = 0!
        Me.txtCarNameCarKindNm.Visible = False
        Me.txtCarNameCarKindNm.Width = 0.2!
        '
        'txtTopRight2
        '
        Me.txtTopRight2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Border.RightColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Border.TopColor = System.Drawing.Color.Black
        Me.txtTopRight2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTopRight2.Height = 0.2!
        Me.txtTopRight2.Left = 0.4!
        Me.txtTopRight2.Name = "txtTopRight2"
        Me.txtTopRight2.Style = "color: Red; "
        Me.txtTopRight2.Text = "TextBox3"
        Me.txtTopRight2.Top = 0!
        Me.txtTopRight2.Visible = False
        Me.txtTopRight2.Width = 0.2!
        '
        'txtShonenTorokuGEEMM
        '
        Me.txtShonenTorokuGEEMM.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Border.RightColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Border.TopColor = System.Drawing.Color.Black
        Me.txtShonenTorokuGEEMM.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShonenTorokuGEEMM.Height = 0.2!
        Me.txtShonenTorokuGEEMM.Left = 1.4!
        Me.txtShonenTorokuGEEMM.Name = "txtShonenTorokuGEEMM"
        Me.txtShonenTorokuGEEMM.Style = "color: Red; "
        Me.txtShonenTorokuGEEMM.Text = "TextBox3"
        Me.txtShonenTorokuGEEMM.Top = 0!
        Me.txtShonenTorokuGEEMM.Visible = False
        Me.txtShonenTorokuGEEMM.Width = 0.2!
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.RightColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Border.TopColor = System.Drawing.Color.Black
        Me.txtShadaiBango.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShadaiBango.Height = 0.2!
        Me.txtShadaiBango.Left = 0.8!
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Style = "color: Red; "
        Me.txtShadaiBango.Text = "TextBox3"
        Me.txtShadaiBango.Top = 0!
        Me.txtShadaiBango.Visible = False
        Me.txtShadaiBango.Width = 0.2!
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.RightColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Border.TopColor = System.Drawing.Color.Black
        Me.txtSokoKyori.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSokoKyori.Height = 0.2!
        Me.txtSokoKyori.Left = 1.0!
        Me.txtSokoKyori.Name = "txtSokoKyori"
        Me.txtSokoKyori.Style = "color: Red; "
        Me.txtSokoKyori.Text = "TextBox3"
        Me.txtSokoKyori.Top = 0!
        Me.txtSokoKyori.Visible = False
        Me.txtSokoKyori.Width = 0.2!
        '
        'txtKatashikiRuibetsuNo
        '
        Me.txtKatashikiRuibetsuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtKatashikiRuibetsuNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKatashikiRuibetsuNo.Height = 0.2!
        Me.txtKatashikiRuibetsuNo.Left = 1.2!
        Me.txtKatashikiRuibetsuNo.Name = "txtKatashikiRuibetsuNo"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
