Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは DataDynamics ActiveReports デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタで変更を行わないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.txtCutomerName = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtUserNmTopInfo = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaTelFax = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress3 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaPostNo = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaNm2 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaNm1 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomerTelEtc = New DataDynamics.ActiveReports.Label
        Me.lblToAdrs = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblUserNmTopInfo = New DataDynamics.ActiveReports.Label
        Me.lblUserName1 = New DataDynamics.ActiveReports.Label
        Me.lblUserName2 = New DataDynamics.ActiveReports.Label
        Me.lblUserAdress1 = New DataDynamics.ActiveReports.Label
        Me.lblUserAdress2 = New DataDynamics.ActiveReports.Label
        Me.lblUserTelFax = New DataDynamics.ActiveReports.Label
        Me.lblTopRight1 = New DataDynamics.ActiveReports.Label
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
        Me.txtCustomerGroupName = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress3 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerTelNoView = New DataDynamics.ActiveReports.TextBox
        Me.txtCodeView = New DataDynamics.ActiveReports.TextBox
        Me.txtStaffName = New DataDynamics.ActiveReports.TextBox
        Me.txtHanbaiKbnNm = New DataDynamics.ActiveReports.TextBox
        Me.lblUserAdress3 = New DataDynamics.ActiveReports.Label
        Me.lblUserAdress4 = New DataDynamics.ActiveReports.Label
        Me.lblStaffNm = New DataDynamics.ActiveReports.Label
        Me.txtPagesPH = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPagesPH = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalMoneyInfo = New DataDynamics.ActiveReports.Label
        Me.txtTotalMoneyView = New DataDynamics.ActiveReports.TextBox
        Me.lblKazeiTaishoGaku = New DataDynamics.ActiveReports.Label
        Me.lblShohizeiTou = New DataDynamics.ActiveReports.Label
        Me.txtHikazeiTotalView = New DataDynamics.ActiveReports.TextBox
        Me.txtGonyukinGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtKazeiTotalView = New DataDynamics.ActiveReports.TextBox
        Me.txtShohizeiMoney = New DataDynamics.ActiveReports.TextBox
        Me.txtHikazeiTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtShohiyoMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGijutsuMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtBuhinMoneyTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtKazeiTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalMoney = New DataDynamics.ActiveReports.TextBox
        Me.txtTaxInfo = New DataDynamics.ActiveReports.TextBox
        Me.lblReportTypeInfo = New DataDynamics.ActiveReports.Label
        Me.txtZenkaiSeikyuGaku = New DataDynamics.ActiveReports.TextBox
        Me.lblFurikomiInfo = New DataDynamics.ActiveReports.Label
        Me.txtFurikomi1 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi3 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi2 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi4 = New DataDynamics.ActiveReports.TextBox
        Me.txtFurikomi5 = New DataDynamics.ActiveReports.TextBox
        Me.txtPagesPF = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPagesPF = New DataDynamics.ActiveReports.TextBox
        Me.txtPF_Notes = New DataDynamics.ActiveReports.TextBox
        Me.lblYYYY = New DataDynamics.ActiveReports.Label
        Me.lblMM = New DataDynamics.ActiveReports.Label
        Me.lblDD = New DataDynamics.ActiveReports.Label
        Me.lblPage = New DataDynamics.ActiveReports.Label
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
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
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.lblTaxVxxx = New DataDynamics.ActiveReports.Label
        Me.txtKonkaiOkaiageGaku = New DataDynamics.ActiveReports.TextBox
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtKurikoshiGaku = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalTaxView = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalTax = New DataDynamics.ActiveReports.Label
        Me.txtUri = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.txtUriTax = New DataDynamics.ActiveReports.TextBox
        Me.txtSeikyu = New DataDynamics.ActiveReports.TextBox
        Me.txtZan = New DataDynamics.ActiveReports.TextBox
        Me.txtNyukin = New DataDynamics.ActiveReports.TextBox
        Me.txtZenkai = New DataDynamics.ActiveReports.TextBox
        Me.txtYobiMemoA = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtPages = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPages = New DataDynamics.ActiveReports.TextBox
        Me.txtBlcNo = New DataDynamics.ActiveReports.TextBox
        Me.txtNaiyo = New DataDynamics.ActiveReports.TextBox
        Me.txtPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtTax = New DataDynamics.ActiveReports.TextBox
        Me.txtSuryo = New DataDynamics.ActiveReports.TextBox
        Me.txtUnit = New DataDynamics.ActiveReports.TextBox
        Me.txtLineTotalMoney = New DataDynamics.ActiveReports.TextBox
        Me.txtMemSeikyu = New DataDynamics.ActiveReports.TextBox
        Me.labelHyoukabanInfoDtl = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtPagesGH = New DataDynamics.ActiveReports.TextBox
        Me.txtGH_OrderNo = New DataDynamics.ActiveReports.TextBox
        Me.txtBrakeKey = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.lblTaxInfo = New DataDynamics.ActiveReports.Label
        Me.txtTaxInfoGF = New DataDynamics.ActiveReports.TextBox
        Me.txtTaxInfoGF2 = New DataDynamics.ActiveReports.TextBox
        Me.lblBillTorokuNo = New DataDynamics.ActiveReports.Label
        CType(Me.txtCutomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaAdress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserNmTopInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaTelFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaAdress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaNm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJishaNm1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerTelEtc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblToAdrs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserNmTopInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserTelFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTopRight1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtCustomerGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerTelNoView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStaffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHanbaiKbnNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserAdress4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStaffNm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagesPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPagesPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalMoneyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalMoneyView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKazeiTaishoGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShohizeiTou, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikazeiTotalView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGonyukinGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKazeiTotalView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShohizeiMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHikazeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShohiyoMoneyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGijutsuMoneyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBuhinMoneyTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKazeiTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportTypeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZenkaiSeikyuGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFurikomiInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFurikomi5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagesPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPagesPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPF_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYYYY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxVxxx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKonkaiOkaiageGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKurikoshiGaku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTaxView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUriTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeikyu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNyukin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZenkai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemoA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBlcNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNaiyo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuryo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLineTotalMoney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemSeikyu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfoDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPagesGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGH_OrderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBrakeKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxInfoGF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxInfoGF2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBillTorokuNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtCutomerName, Me.txtCustomerStaffName, Me.txtJishaAdress2, Me.txtJishaAdress1, Me.txtUserNmTopInfo, Me.txtJishaTelFax, Me.txtJishaAdress3, Me.txtJishaPostNo, Me.txtJishaNm2, Me.txtJishaNm1, Me.lblCustomerTelEtc, Me.lblToAdrs, Me.lblTitle, Me.lblUserNmTopInfo, Me.lblUserName1, Me.lblUserName2, Me.lblUserAdress1, Me.lblUserAdress2, Me.lblUserTelFax, Me.lblTopRight1, Me.lblTopRight2, Me.txtOrderNo, Me.txtTopRight1, Me.txtCarNameCarKindNm, Me.txtTopRight2, Me.txtShonenTorokuGEEMM, Me.txtShadaiBango, Me.txtSokoKyori, Me.txtKatashikiRuibetsuNo, Me.txtDateShaken, Me.txtGendokiKatashiki, Me.txtCustomerCd, Me.txtDateToroku, Me.txtCutomerPostNo, Me.txtCustomerGroupName, Me.txtCutomerAddress1, Me.txtCutomerAddress2, Me.txtCutomerAddress3, Me.txtCutomerTelNoView, Me.txtCodeView, Me.txtStaffName, Me.txtHanbaiKbnNm, Me.lblUserAdress3, Me.lblUserAdress4, Me.lblStaffNm, Me.txtPagesPH, Me.txtMaxPagesPH, Me.lblTotalMoneyInfo, Me.txtTotalMoneyView, Me.lblKazeiTaishoGaku, Me.lblShohizeiTou, Me.txtHikazeiTotalView, Me.txtGonyukinGaku, Me.txtKazeiTotalView, Me.txtShohizeiMoney, Me.txtHikazeiTotal, Me.txtShohiyoMoneyTotal, Me.txtGijutsuMoneyTotal, Me.txtBuhinMoneyTotal, Me.txtKazeiTotal, Me.txtTotalMoney, Me.txtTaxInfo, Me.lblReportTypeInfo, Me.txtZenkaiSeikyuGaku, Me.lblFurikomiInfo, Me.txtFurikomi1, Me.txtFurikomi3, Me.txtFurikomi2, Me.txtFurikomi4, Me.txtFurikomi5, Me.txtPagesPF, Me.txtMaxPagesPF, Me.txtPF_Notes, Me.lblYYYY, Me.lblMM, Me.lblDD, Me.lblPage, Me.txtTotal, Me.txtYobiMemo0, Me.txtYobiMemo1, Me.txtYobiMemo2, Me.txtYobiMemo3, Me.txtYobiMemo4, Me.txtYobiMemo9, Me.txtYobiMemo8, Me.txtYobiMemo7, Me.txtYobiMemo6, Me.txtYobiMemo5, Me.labelHyoukabanInfo, Me.lblTaxVxxx, Me.txtKonkaiOkaiageGaku, Me.Label2, Me.txtKurikoshiGaku, Me.txtTotalTaxView, Me.lblTotalTax, Me.txtUri, Me.TextBox1, Me.txtUriTax, Me.txtSeikyu, Me.txtZan, Me.txtNyukin, Me.txtZenkai, Me.txtYobiMemoA, Me.lblBillTorokuNo})
        Me.PageHeader.Height = 3.606944!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtCutomerName
        '
        Me.txtCutomerName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName.Height = 0.2!
        Me.txtCutomerName.Left = 0.2!
        Me.txtCutomerName.Name = "txtCutomerName"
        Me.txtCutomerName.Style = "color: Red; "
        Me.txtCutomerName.Text = "TextBox3"
        Me.txtCutomerName.Top = 0.2!
        Me.txtCutomerName.Visible = False
        Me.txtCutomerName.Width = 0.2!
        '
        'txtCustomerStaffName
        '
        Me.txtCustomerStaffName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerStaffName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerStaffName.Height = 0.2!
        Me.txtCustomerStaffName.Left = 0.6!
        Me.txtCustomerStaffName.Name = "txtCustomerStaffName"
        Me.txtCustomerStaffName.Style = "color: Red; "
        Me.txtCustomerStaffName.Text = "TextBox3"
        Me.txtCustomerStaffName.Top = 0.2!
        Me.txtCustomerStaffName.Visible = False
        Me.txtCustomerStaffName.Width = 0.2!
        '
        'txtJishaAdress2
        '
        Me.txtJishaAdress2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaAdress2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaAdress2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress2.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaAdress2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress2.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaAdress2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress2.Height = 0.2!
        Me.txtJishaAdress2.Left = 1.125!
        Me.txtJishaAdress2.Name = "txtJishaAdress2"
        Me.txtJishaAdress2.Style = "color: Red; "
        Me.txtJishaAdress2.Text = "TextBox3"
        Me.txtJishaAdress2.Top = 1.5!
        Me.txtJishaAdress2.Visible = False
        Me.txtJishaAdress2.Width = 0.2!
        '
        'txtJishaAdress1
        '
        Me.txtJishaAdress1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaAdress1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaAdress1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress1.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaAdress1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress1.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaAdress1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress1.Height = 0.2!
        Me.txtJishaAdress1.Left = 0.875!
        Me.txtJishaAdress1.Name = "txtJishaAdress1"
        Me.txtJishaAdress1.Style = "color: Red; "
        Me.txtJishaAdress1.Text = "TextBox3"
        Me.txtJishaAdress1.Top = 1.5!
        Me.txtJishaAdress1.Visible = False
        Me.txtJishaAdress1.Width = 0.2!
        '
        'txtUserNmTopInfo
        '
        Me.txtUserNmTopInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtUserNmTopInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUserNmTopInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtUserNmTopInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUserNmTopInfo.Border.RightColor = System.Drawing.Color.Black
        Me.txtUserNmTopInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUserNmTopInfo.Border.TopColor = System.Drawing.Color.Black
        Me.txtUserNmTopInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtUserNmTopInfo.Height = 0.2!
        Me.txtUserNmTopInfo.Left = 1.75!
        Me.txtUserNmTopInfo.Name = "txtUserNmTopInfo"
        Me.txtUserNmTopInfo.Style = "color: Red; "
        Me.txtUserNmTopInfo.Text = "TextBox3"
        Me.txtUserNmTopInfo.Top = 1.5!
        Me.txtUserNmTopInfo.Visible = False
        Me.txtUserNmTopInfo.Width = 0.2!
        '
        'txtJishaTelFax
        '
        Me.txtJishaTelFax.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaTelFax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaTelFax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaTelFax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaTelFax.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaTelFax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaTelFax.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaTelFax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaTelFax.Height = 0.2!
        Me.txtJishaTelFax.Left = 1.5!
        Me.txtJishaTelFax.Name = "txtJishaTelFax"
        Me.txtJishaTelFax.Style = "color: Red; "
        Me.txtJishaTelFax.Text = "TextBox3"
        Me.txtJishaTelFax.Top = 1.5!
        Me.txtJishaTelFax.Visible = False
        Me.txtJishaTelFax.Width = 0.2!
        '
        'txtJishaAdress3
        '
        Me.txtJishaAdress3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaAdress3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaAdress3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress3.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaAdress3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress3.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaAdress3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaAdress3.Height = 0.2!
        Me.txtJishaAdress3.Left = 1.375!
        Me.txtJishaAdress3.Name = "txtJishaAdress3"
        Me.txtJishaAdress3.Style = "color: Red; "
        Me.txtJishaAdress3.Text = "TextBox3"
        Me.txtJishaAdress3.Top = 1.5!
        Me.txtJishaAdress3.Visible = False
        Me.txtJishaAdress3.Width = 0.2!
        '
        'txtJishaPostNo
        '
        Me.txtJishaPostNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaPostNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaPostNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaPostNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaPostNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaPostNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaPostNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaPostNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaPostNo.Height = 0.2!
        Me.txtJishaPostNo.Left = 0.75!
        Me.txtJishaPostNo.Name = "txtJishaPostNo"
        Me.txtJishaPostNo.Style = "color: Red; "
        Me.txtJishaPostNo.Text = "TextBox3"
        Me.txtJishaPostNo.Top = 1.5!
        Me.txtJishaPostNo.Visible = False
        Me.txtJishaPostNo.Width = 0.2!
        '
        'txtJishaNm2
        '
        Me.txtJishaNm2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaNm2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaNm2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm2.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaNm2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm2.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaNm2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm2.Height = 0.2!
        Me.txtJishaNm2.Left = 0.625!
        Me.txtJishaNm2.Name = "txtJishaNm2"
        Me.txtJishaNm2.Style = "color: Red; "
        Me.txtJishaNm2.Text = "TextBox3"
        Me.txtJishaNm2.Top = 1.5!
        Me.txtJishaNm2.Visible = False
        Me.txtJishaNm2.Width = 0.2!
        '
        'txtJishaNm1
        '
        Me.txtJishaNm1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtJishaNm1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtJishaNm1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm1.Border.RightColor = System.Drawing.Color.Black
        Me.txtJishaNm1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm1.Border.TopColor = System.Drawing.Color.Black
        Me.txtJishaNm1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtJishaNm1.Height = 0.2!
        Me.txtJishaNm1.Left = 0.375!
        Me.txtJishaNm1.Name = "txtJishaNm1"
        Me.txtJishaNm1.Style = "color: Red; "
        Me.txtJishaNm1.Text = "TextBox3"
        Me.txtJishaNm1.Top = 1.5!
        Me.txtJishaNm1.Visible = False
        Me.txtJishaNm1.Width = 0.2!
        '
        'lblCustomerTelEtc
        '
        Me.lblCustomerTelEtc.Border.BottomColor = System.Drawing.Color.Black
        Me.lblCustomerTelEtc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomerTelEtc.Border.LeftColor = System.Drawing.Color.Black
        Me.lblCustomerTelEtc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomerTelEtc.Border.RightColor = System.Drawing.Color.Black
        Me.lblCustomerTelEtc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomerTelEtc.Border.TopColor = System.Drawing.Color.Black
        Me.lblCustomerTelEtc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblCustomerTelEtc.Height = 0.16!
        Me.lblCustomerTelEtc.HyperLink = Nothing
        Me.lblCustomerTelEtc.Left = 0.5625!
        Me.lblCustomerTelEtc.Name = "lblCustomerTelEtc"
        Me.lblCustomerTelEtc.Style = "color: Red; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblCustomerTelEtc.Text = "lblUserTelFax"
        Me.lblCustomerTelEtc.Top = 2.4375!
        Me.lblCustomerTelEtc.Visible = False
        Me.lblCustomerTelEtc.Width = 3.1!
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
        Me.lblToAdrs.Height = 1.77165!
        Me.lblToAdrs.HyperLink = Nothing
        Me.lblToAdrs.Left = 0!
        Me.lblToAdrs.Name = "lblToAdrs"
        Me.lblToAdrs.Style = "font-size: 10pt; font-family: ＭＳ 明朝; "
        Me.lblToAdrs.Text = "80*45"
        Me.lblToAdrs.Top = 0.4!
        Me.lblToAdrs.Width = 3.5!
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
        Me.lblTitle.Left = 4.1!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "text-align: center; font-weight: bold; font-size: 16pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblTitle.Text = "お見積書"
        Me.lblTitle.Top = 0.04!
        Me.lblTitle.Width = 1.57!
        '
        'lblUserNmTopInfo
        '
        Me.lblUserNmTopInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserNmTopInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserNmTopInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserNmTopInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserNmTopInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserNmTopInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserNmTopInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserNmTopInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserNmTopInfo.Height = 0.15!
        Me.lblUserNmTopInfo.HyperLink = Nothing
        Me.lblUserNmTopInfo.Left = 3.8!
        Me.lblUserNmTopInfo.Name = "lblUserNmTopInfo"
        Me.lblUserNmTopInfo.Style = "font-size: 8pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserNmTopInfo.Text = "lblUserNmTopInfo"
        Me.lblUserNmTopInfo.Top = 0.7!
        Me.lblUserNmTopInfo.Width = 3.37!
        '
        'lblUserName1
        '
        Me.lblUserName1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserName1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName1.Height = 0.3!
        Me.lblUserName1.HyperLink = Nothing
        Me.lblUserName1.Left = 3.8!
        Me.lblUserName1.Name = "lblUserName1"
        Me.lblUserName1.Style = "font-size: 12pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblUserName1.Text = "lblUserName1"
        Me.lblUserName1.Top = 0.85!
        Me.lblUserName1.Width = 3.37!
        '
        'lblUserName2
        '
        Me.lblUserName2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserName2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserName2.Height = 0.3!
        Me.lblUserName2.HyperLink = Nothing
        Me.lblUserName2.Left = 3.8!
        Me.lblUserName2.Name = "lblUserName2"
        Me.lblUserName2.Style = "font-size: 12pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblUserName2.Text = "lblUserName2"
        Me.lblUserName2.Top = 1.15!
        Me.lblUserName2.Width = 3.37!
        '
        'lblUserAdress1
        '
        Me.lblUserAdress1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserAdress1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress1.Height = 0.15!
        Me.lblUserAdress1.HyperLink = Nothing
        Me.lblUserAdress1.Left = 3.8!
        Me.lblUserAdress1.Name = "lblUserAdress1"
        Me.lblUserAdress1.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserAdress1.Text = "〒000-0000"
        Me.lblUserAdress1.Top = 1.45!
        Me.lblUserAdress1.Width = 0.7!
        '
        'lblUserAdress2
        '
        Me.lblUserAdress2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserAdress2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserAdress2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress2.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserAdress2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress2.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserAdress2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress2.Height = 0.15!
        Me.lblUserAdress2.HyperLink = Nothing
        Me.lblUserAdress2.Left = 4.5!
        Me.lblUserAdress2.Name = "lblUserAdress2"
        Me.lblUserAdress2.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserAdress2.Text = "lblUserAdress2"
        Me.lblUserAdress2.Top = 1.45!
        Me.lblUserAdress2.Width = 2.65!
        '
        'lblUserTelFax
        '
        Me.lblUserTelFax.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserTelFax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserTelFax.Height = 0.15!
        Me.lblUserTelFax.HyperLink = Nothing
        Me.lblUserTelFax.Left = 3.8!
        Me.lblUserTelFax.Name = "lblUserTelFax"
        Me.lblUserTelFax.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserTelFax.Text = "lblUserTelFax"
        Me.lblUserTelFax.Top = 1.9!
        Me.lblUserTelFax.Width = 2.25!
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
        Me.lblTopRight1.Left = 4.7!
        Me.lblTopRight1.MultiLine = False
        Me.lblTopRight1.Name = "lblTopRight1"
        Me.lblTopRight1.Style = "text-align: right; font-weight: normal; font-size: 10pt; font-family: ＭＳ Ｐ明朝; " & _
            "white-space: nowrap; vertical-align: middle; "
        Me.lblTopRight1.Text = "OrderNo-CustomerNo-Page/MaxPages"
        Me.lblTopRight1.Top = 0.125!
        Me.lblTopRight1.Width = 2.45!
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
        Me.lblTopRight2.Height = 0.1875!
        Me.lblTopRight2.HyperLink = Nothing
        Me.lblTopRight2.Left = 3.625!
        Me.lblTopRight2.Name = "lblTopRight2"
        Me.lblTopRight2.Style = "color: Red; text-align: right; font-weight: normal; font-size: 9pt; font-family: " & _
            "ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblTopRight2.Text = "YYYY/MM/DD"
        Me.lblTopRight2.Top = 0.375!
        Me.lblTopRight2.Visible = False
        Me.lblTopRight2.Width = 0.4375!
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
