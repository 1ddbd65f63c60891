Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '欠落していた設計部分：コントロールとセクションを作成し、他の部分や同種の帳票と同じ位置に置いてから残りの部分を呼ぶ
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblToAdrs = New DataDynamics.ActiveReports.Label
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.lblTopRight1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblPH1 = New DataDynamics.ActiveReports.Label
        Me.lblShameiShashu = New DataDynamics.ActiveReports.Label
        Me.lblTorokuNo = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.lblKatashikiRuibetsu = New DataDynamics.ActiveReports.Label
        Me.lblShadaiBango = New DataDynamics.ActiveReports.Label
        Me.lblGendokiKatashiki = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.lblDateShaken = New DataDynamics.ActiveReports.Label
        Me.lblShonenToroku = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.lblDateToroku = New DataDynamics.ActiveReports.Label
        Me.LineTop = New DataDynamics.ActiveReports.Line
        Me.Line2 = New DataDynamics.ActiveReports.Line
        Me.Line3 = New DataDynamics.ActiveReports.Line
        Me.Line4 = New DataDynamics.ActiveReports.Line
        Me.Line5 = New DataDynamics.ActiveReports.Line
        Me.Line6 = New DataDynamics.ActiveReports.Line
        Me.Line7 = New DataDynamics.ActiveReports.Line
        Me.Line8 = New DataDynamics.ActiveReports.Line
        Me.Line9 = New DataDynamics.ActiveReports.Line
        Me.Line10 = New DataDynamics.ActiveReports.Line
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
        Me.labelHyoukabanInfo = New DataDynamics.ActiveReports.Label
        Me.Line38 = New DataDynamics.ActiveReports.Line
        Me.lblHanbaiKbnNm = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.txtHanbaiKbnNm = New DataDynamics.ActiveReports.TextBox
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.lblSokoKyori = New DataDynamics.ActiveReports.Label
        Me.txtJishaTelFax = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress3 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaAdress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaPostNo = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaNm1 = New DataDynamics.ActiveReports.TextBox
        Me.txtJishaNm2 = New DataDynamics.ActiveReports.TextBox
        Me.txtUserNmTopInfo = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtPagesGH = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.txtPagesPH = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPagesPH = New DataDynamics.ActiveReports.TextBox
        Me.Line42 = New DataDynamics.ActiveReports.Line
        Me.Line43 = New DataDynamics.ActiveReports.Line
        Me.txtTorokuNo = New DataDynamics.ActiveReports.TextBox
        Me.lblTaxInfo = New DataDynamics.ActiveReports.Label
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
        Me.txtCutomerAddress7 = New DataDynamics.ActiveReports.TextBox
        Me.txtCutomerAddress6 = New DataDynamics.ActiveReports.TextBox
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
        Me.Line37 = New DataDynamics.ActiveReports.Line
        Me.txtYobiMemoA = New DataDynamics.ActiveReports.TextBox
        Me.Line29 = New DataDynamics.ActiveReports.Line
        Me.txtYobiMemo1 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes = New DataDynamics.ActiveReports.TextBox
        Me.Line41 = New DataDynamics.ActiveReports.Line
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
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblMeisai = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Line13 = New DataDynamics.ActiveReports.Line
        Me.Line14 = New DataDynamics.ActiveReports.Line
        Me.Line16 = New DataDynamics.ActiveReports.Line
        Me.Line17 = New DataDynamics.ActiveReports.Line
        Me.Line18 = New DataDynamics.ActiveReports.Line
        Me.Line19 = New DataDynamics.ActiveReports.Line
        Me.LinePH1 = New DataDynamics.ActiveReports.Line
        Me.Line11 = New DataDynamics.ActiveReports.Line
        Me.lblBillTorokuNo = New DataDynamics.ActiveReports.Label
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblToAdrs, Me.lblTitle, Me.lblTopRight1, Me.Label2, Me.lblPH1, Me.lblShameiShashu, Me.lblTorokuNo, Me.Label6, Me.Label7, Me.lblKatashikiRuibetsu, Me.lblShadaiBango, Me.lblGendokiKatashiki, Me.Label11, Me.Label12, Me.lblDateShaken, Me.lblShonenToroku, Me.Label14, Me.Label15, Me.lblDateToroku, Me.LineTop, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.lblTopRight2, Me.txtOrderNo, Me.txtTopRight1, Me.txtCarNameCarKindNm, Me.txtTopRight2, Me.txtShonenTorokuGEEMM, Me.txtShadaiBango, Me.txtSokoKyori, Me.txtKatashikiRuibetsuNo, Me.txtDateShaken, Me.txtGendokiKatashiki, Me.txtCustomerCd, Me.txtDateToroku, Me.txtCutomerPostNo, Me.txtCutomerName, Me.txtCustomerGroupName, Me.txtCustomerStaffName, Me.txtCutomerAddress1, Me.txtCutomerAddress2, Me.txtCutomerAddress3, Me.txtCutomerTelNoView, Me.txtCodeView, Me.txtStaffName, Me.labelHyoukabanInfo, Me.Line38, Me.lblHanbaiKbnNm, Me.Label18, Me.txtHanbaiKbnNm, Me.Label20, Me.lblSokoKyori, Me.txtJishaTelFax, Me.txtJishaAdress3, Me.txtJishaAdress2, Me.txtJishaAdress1, Me.txtJishaPostNo, Me.txtJishaNm1, Me.txtJishaNm2, Me.txtUserNmTopInfo, Me.txtPagesPH, Me.txtMaxPagesPH, Me.Line42, Me.Line43, Me.txtTorokuNo, Me.RtbCustomerTelEtc, Me.RtbUserTelFax, Me.RtbStaffNm, Me.RtbUserAdress4, Me.RtbUserAdress1, Me.RtbUserAdress2, Me.RtbUserAdress3, Me.RtbUserName1, Me.RtbUserName2, Me.RtbUserNmTopInfo, Me.txtCutomerAddress4, Me.txtCutomerAddress5, Me.txtCutomerAddress7, Me.txtCutomerAddress6, Me.lblMeisai, Me.Label9, Me.Label10, Me.Label13, Me.Label16, Me.Line13, Me.Line14, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.LinePH1, Me.Line11, Me.lblBillTorokuNo})
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPagesGH})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.PageHeader.Height = 3.1!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblToAdrs
        '
        Me.lblToAdrs.Height = 1.85!
        Me.lblToAdrs.Left = 0!
        Me.lblToAdrs.Top = 0.4!
        Me.lblToAdrs.Width = 3.6!
        Me.lblToAdrs.Name = "lblToAdrs"
        Me.lblToAdrs.Style = "font-size: 10pt; font-family: ＭＳ 明朝; white-space: inherit; "
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.Left = 2.0!
        Me.lblTitle.Top = 0!
        Me.lblTitle.Width = 3.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "text-align: center; font-weight: bold; font-size: 16pt; font-family: ＭＳ Ｐ明朝; v" & "ertical-align: middle; "
        '
        'lblTopRight1
        '
        Me.lblTopRight1.Height = 0.2!
        Me.lblTopRight1.Left = 4.5!
        Me.lblTopRight1.Top = 0!
        Me.lblTopRight1.Width = 2.45!
        Me.lblTopRight1.Name = "lblTopRight1"
        Me.lblTopRight1.Style = "text-align: right; font-weight: normal; font-size: 9pt; font-family: ＭＳ Ｐ明朝; w" & "hite-space: nowrap; vertical-align: middle; "
        Me.lblTopRight1.MultiLine = False
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.Left = 0.1!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label2.Text = "車名"
        Me.Label2.Top = 2.25!
        Me.Label2.Width = 0.7!
        '
        'lblPH1
        '
        Me.lblPH1.Height = 0.2!
        Me.lblPH1.Left = 5.55!
        Me.lblPH1.Name = "lblPH1"
        Me.lblPH1.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblPH1.Text = "区分"
        Me.lblPH1.Top = 2.65!
        Me.lblPH1.Width = 0.55!
        '
        'lblShameiShashu
        '
        Me.lblShameiShashu.Height = 0.2!
        Me.lblShameiShashu.Left = 0.8!
        Me.lblShameiShashu.Name = "lblShameiShashu"
        Me.lblShameiShashu.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShameiShashu.Text = ""
        Me.lblShameiShashu.Top = 2.25!
        Me.lblShameiShashu.Width = 0.8!
        '
        'lblTorokuNo
        '
        Me.lblTorokuNo.Height = 0.2!
        Me.lblTorokuNo.Left = 2.3!
        Me.lblTorokuNo.Name = "lblTorokuNo"
        Me.lblTorokuNo.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTorokuNo.Text = ""
        Me.lblTorokuNo.Top = 2.25!
        Me.lblTorokuNo.Width = 1.2!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.Left = 1.6!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label6.Text = "登録番号"
        Me.Label6.Top = 2.25!
        Me.Label6.Width = 0.7!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.Left = 3.5!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label7.Text = "車台番号"
        Me.Label7.Top = 2.25!
        Me.Label7.Width = 0.7!
        '
        'lblKatashikiRuibetsu
        '
        Me.lblKatashikiRuibetsu.Height = 0.2!
        Me.lblKatashikiRuibetsu.Left = 4.2!
        Me.lblKatashikiRuibetsu.Name = "lblKatashikiRuibetsu"
        Me.lblKatashikiRuibetsu.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblKatashikiRuibetsu.Text = ""
        Me.lblKatashikiRuibetsu.Top = 2.45!
        Me.lblKatashikiRuibetsu.Width = 2.7!
        '
        'lblShadaiBango
        '
        Me.lblShadaiBango.Height = 0.2!
        Me.lblShadaiBango.Left = 4.2!
        Me.lblShadaiBango.Name = "lblShadaiBango"
        Me.lblShadaiBango.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShadaiBango.Text = ""
        Me.lblShadaiBango.Top = 2.25!
        Me.lblShadaiBango.Width = 2.7!
        '
        'lblGendokiKatashiki
        '
        Me.lblGendokiKatashiki.Height = 0.2!
        Me.lblGendokiKatashiki.Left = 2.3!
        Me.lblGendokiKatashiki.Name = "lblGendokiKatashiki"
        Me.lblGendokiKatashiki.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblGendokiKatashiki.Text = ""
        Me.lblGendokiKatashiki.Top = 2.65!
        Me.lblGendokiKatashiki.Width = 1.2!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.Left = 1.6!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label11.Text = "登録日"
        Me.Label11.Top = 2.45!
        Me.Label11.Width = 0.7!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.Left = 3.5!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label12.Text = "型式類別"
        Me.Label12.Top = 2.45!
        Me.Label12.Width = 0.7!
        '
        'lblDateShaken
        '
        Me.lblDateShaken.Height = 0.2!
        Me.lblDateShaken.Left = 0.8!
        Me.lblDateShaken.Name = "lblDateShaken"
        Me.lblDateShaken.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblDateShaken.Text = ""
        Me.lblDateShaken.Top = 2.65!
        Me.lblDateShaken.Width = 0.8!
        '
        'lblShonenToroku
        '
        Me.lblShonenToroku.Height = 0.2!
        Me.lblShonenToroku.Left = 0.8!
        Me.lblShonenToroku.Name = "lblShonenToroku"
        Me.lblShonenToroku.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblShonenToroku.Text = ""
        Me.lblShonenToroku.Top = 2.45!
        Me.lblShonenToroku.Width = 0.8!
        '
        'lblHanbaiKbnNm
        '
        Me.lblHanbaiKbnNm.Height = 0.2!
        Me.lblHanbaiKbnNm.Left = 6.1!
        Me.lblHanbaiKbnNm.Name = "lblHanbaiKbnNm"
        Me.lblHanbaiKbnNm.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblHanbaiKbnNm.Text = ""
        Me.lblHanbaiKbnNm.Top = 2.65!
        Me.lblHanbaiKbnNm.Width = 0.8!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.Left = 1.6!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label18.Text = "原動機型式"
        Me.Label18.Top = 2.65!
        Me.Label18.Width = 0.7!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.Left = 3.5!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.Label20.Text = "走行距離"
        Me.Label20.Top = 2.65!
        Me.Label20.Width = 0.7!
        '
        'lblSokoKyori
        '
        Me.lblSokoKyori.Height = 0.2!
        Me.lblSokoKyori.Left = 4.2!
        Me.lblSokoKyori.Name = "lblSokoKyori"
        Me.lblSokoKyori.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblSokoKyori.Text = ""
        Me.lblSokoKyori.Top = 2.65!
        Me.lblSokoKyori.Width = 1.35!
        '
        'Line33
        '
        Me.Line33.Height = 0.8!
        Me.Line33.Left = 4.4!
        Me.Line33.Top = 0.5!
        Me.Line33.Width = 0.0!
        Me.Line33.Name = "Line33"
        Me.Line33.LineWeight = 1.0!
        Me.Line33.X1 = 4.4!
        Me.Line33.X2 = 4.4!
        Me.Line33.Y1 = 0.5!
        Me.Line33.Y2 = 1.3!
        '
        'Line35
        '
        Me.Line35.Height = 0.8!
        Me.Line35.Left = 6.0!
        Me.Line35.Top = 0.5!
        Me.Line35.Width = 0.0!
        Me.Line35.Name = "Line35"
        Me.Line35.LineWeight = 1.0!
        Me.Line35.X1 = 6.0!
        Me.Line35.X2 = 6.0!
        Me.Line35.Y1 = 0.5!
        Me.Line35.Y2 = 1.3!
        '
        'Line36
        '
        Me.Line36.Height = 0.8!
        Me.Line36.Left = 6.8!
        Me.Line36.Top = 0.5!
        Me.Line36.Width = 0.0!
        Me.Line36.Name = "Line36"
        Me.Line36.LineWeight = 1.0!
        Me.Line36.X1 = 6.8!
        Me.Line36.X2 = 6.8!
        Me.Line36.Y1 = 0.5!
        Me.Line36.Y2 = 1.3!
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
        'txtFurikomi1
        '
        Me.txtFurikomi1.Height = 0.2!
        Me.txtFurikomi1.Left = 3.8125!
        Me.txtFurikomi1.Top = 0!
        Me.txtFurikomi1.Width = 0.2!
        Me.txtFurikomi1.Name = "txtFurikomi1"
        Me.txtFurikomi1.Style = "color: Red; "
        Me.txtFurikomi1.Text = "TextBox3"
        Me.txtFurikomi1.Visible = False
        '
        'txtFurikomi3
        '
        Me.txtFurikomi3.Height = 0.2!
        Me.txtFurikomi3.Left = 4.3125!
        Me.txtFurikomi3.Top = 0!
        Me.txtFurikomi3.Width = 0.2!
        Me.txtFurikomi3.Name = "txtFurikomi3"
        Me.txtFurikomi3.Style = "color: Red; "
        Me.txtFurikomi3.Text = "TextBox3"
        Me.txtFurikomi3.Visible = False
        '
        'txtFurikomi2
        '
        Me.txtFurikomi2.Height = 0.2!
        Me.txtFurikomi2.Left = 4.0625!
        Me.txtFurikomi2.Top = 0!
        Me.txtFurikomi2.Width = 0.2!
        Me.txtFurikomi2.Name = "txtFurikomi2"
        Me.txtFurikomi2.Style = "color: Red; "
        Me.txtFurikomi2.Text = "TextBox3"
        Me.txtFurikomi2.Visible = False
        '
        'txtFurikomi4
        '
        Me.txtFurikomi4.Height = 0.2!
        Me.txtFurikomi4.Left = 4.5625!
        Me.txtFurikomi4.Top = 0!
        Me.txtFurikomi4.Width = 0.2!
        Me.txtFurikomi4.Name = "txtFurikomi4"
        Me.txtFurikomi4.Style = "color: Red; "
        Me.txtFurikomi4.Text = "TextBox3"
        Me.txtFurikomi4.Visible = False
        '
        'txtFurikomi5
        '
        Me.txtFurikomi5.Height = 0.2!
        Me.txtFurikomi5.Left = 4.8125!
        Me.txtFurikomi5.Top = 0!
        Me.txtFurikomi5.Width = 0.2!
        Me.txtFurikomi5.Name = "txtFurikomi5"
        Me.txtFurikomi5.Style = "color: Red; "
        Me.txtFurikomi5.Text = "TextBox3"
        Me.txtFurikomi5.Visible = False
        '
        'txtShohizeiMoney
        '
        Me.txtShohizeiMoney.Height = 0.2!
        Me.txtShohizeiMoney.Left = 2.9375!
        Me.txtShohizeiMoney.Top = 1.875!
        Me.txtShohizeiMoney.Width = 0.2!
        Me.txtShohizeiMoney.Name = "txtShohizeiMoney"
        Me.txtShohizeiMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-famil" & "y: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtShohizeiMoney.Text = "\4,761,904"
        Me.txtShohizeiMoney.Visible = False
        Me.txtShohizeiMoney.CanGrow = False
        Me.txtShohizeiMoney.MultiLine = False
        '
        'txtHikazeiTotal
        '
        Me.txtHikazeiTotal.Height = 0.2!
        Me.txtHikazeiTotal.Left = 2.625!
        Me.txtHikazeiTotal.Top = 1.875!
        Me.txtHikazeiTotal.Width = 0.2!
        Me.txtHikazeiTotal.Name = "txtHikazeiTotal"
        Me.txtHikazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtHikazeiTotal.Text = "34,567,890"
        Me.txtHikazeiTotal.Visible = False
        Me.txtHikazeiTotal.CanGrow = False
        Me.txtHikazeiTotal.MultiLine = False
        '
        'txtShohiyoMoneyTotal
        '
        Me.txtShohiyoMoneyTotal.Height = 0.2!
        Me.txtShohiyoMoneyTotal.Left = 2.0!
        Me.txtShohiyoMoneyTotal.Top = 1.875!
        Me.txtShohiyoMoneyTotal.Width = 0.2!
        Me.txtShohiyoMoneyTotal.Name = "txtShohiyoMoneyTotal"
        Me.txtShohiyoMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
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
        Me.txtGijutsuMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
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
        Me.txtBuhinMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtBuhinMoneyTotal.Text = "34,567,890"
        Me.txtBuhinMoneyTotal.Visible = False
        Me.txtBuhinMoneyTotal.CanGrow = False
        Me.txtBuhinMoneyTotal.MultiLine = False
        '
        'txtKazeiTotal
        '
        Me.txtKazeiTotal.Height = 0.2!
        Me.txtKazeiTotal.Left = 2.375!
        Me.txtKazeiTotal.Top = 2.0!
        Me.txtKazeiTotal.Width = 0.2!
        Me.txtKazeiTotal.Name = "txtKazeiTotal"
        Me.txtKazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtKazeiTotal.Text = "34,567,890"
        Me.txtKazeiTotal.Visible = False
        Me.txtKazeiTotal.CanGrow = False
        Me.txtKazeiTotal.MultiLine = False
        '
        'txtTotalMoney
        '
        Me.txtTotalMoney.Height = 0.2!
        Me.txtTotalMoney.Left = 3.1875!
        Me.txtTotalMoney.Top = 2.0!
        Me.txtTotalMoney.Width = 0.2!
        Me.txtTotalMoney.Name = "txtTotalMoney"
        Me.txtTotalMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-famil" & "y: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoney.Text = "\34,567,890-"
        Me.txtTotalMoney.Visible = False
        Me.txtTotalMoney.CanGrow = False
        Me.txtTotalMoney.MultiLine = False
        '
        'txtPagesPF
        '
        Me.txtPagesPF.Height = 0.2!
        Me.txtPagesPF.Left = 3.5625!
        Me.txtPagesPF.Top = 0!
        Me.txtPagesPF.Width = 0.2!
        Me.txtPagesPF.Name = "txtPagesPF"
        Me.txtPagesPF.Style = "color: Red; "
        Me.txtPagesPF.Text = "TextBox3"
        Me.txtPagesPF.Visible = False
        '
        'txtMaxPagesPF
        '
        Me.txtMaxPagesPF.Height = 0.2!
        Me.txtMaxPagesPF.Left = 3.375!
        Me.txtMaxPagesPF.Top = 0!
        Me.txtMaxPagesPF.Width = 0.2!
        Me.txtMaxPagesPF.Name = "txtMaxPagesPF"
        Me.txtMaxPagesPF.Style = "color: Red; "
        Me.txtMaxPagesPF.Text = "TextBox3"
        Me.txtMaxPagesPF.Visible = False
        '
        'Line44
        '
        Me.Line44.Height = 0.2!
        Me.Line44.Left = 0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0!
        Me.Line44.Visible = False
        Me.Line44.Width = 0.2!
        '
        'Line45
        '
        Me.Line45.Height = 0.2!
        Me.Line45.Left = 0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0!
        Me.Line45.Visible = False
        Me.Line45.Width = 0.2!
        '
        'Line1
        '
        Me.Line1.Height = 0.2!
        Me.Line1.Left = 0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Visible = False
        Me.Line1.Width = 0.2!
        '
        'Line37
        '
        Me.Line37.Height = 0.2!
        Me.Line37.Left = 0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 0!
        Me.Line37.Visible = False
        Me.Line37.Width = 0.2!
        '
        'txtYobiMemoA
        '
        Me.txtYobiMemoA.Height = 0.2!
        Me.txtYobiMemoA.Left = 3.25!
        Me.txtYobiMemoA.Top = 0.1875!
        Me.txtYobiMemoA.Width = 0.2!
        Me.txtYobiMemoA.Name = "txtYobiMemoA"
        Me.txtYobiMemoA.Style = "color: Red; "
        Me.txtYobiMemoA.Text = "TextBox3"
        Me.txtYobiMemoA.Visible = False
        '
        'Line29
        '
        Me.Line29.Height = 0.2!
        Me.Line29.Left = 0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 0!
        Me.Line29.Visible = False
        Me.Line29.Width = 0.2!
        '
        'txtYobiMemo1
        '
        Me.txtYobiMemo1.Height = 0.2!
        Me.txtYobiMemo1.Left = 3.9375!
        Me.txtYobiMemo1.Top = 0.0625!
        Me.txtYobiMemo1.Width = 0.2!
        Me.txtYobiMemo1.Name = "txtYobiMemo1"
        Me.txtYobiMemo1.Style = "color: Red; "
        Me.txtYobiMemo1.Text = "TextBox3"
        Me.txtYobiMemo1.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.Height = 0.2!
        Me.txtNotes.Left = 2.8!
        Me.txtNotes.Top = 0.2625!
        Me.txtNotes.Width = 0.2!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Style = "color: Red; "
        Me.txtNotes.Text = "TextBox3"
        Me.txtNotes.Visible = False
        '
        'Line41
        '
        Me.Line41.Height = 0.2!
        Me.Line41.Left = 0!
        Me.Line41.Name = "Line41"
        Me.Line41.Top = 0!
        Me.Line41.Visible = False
        Me.Line41.Width = 0.2!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart6()
    End Sub

End Class
