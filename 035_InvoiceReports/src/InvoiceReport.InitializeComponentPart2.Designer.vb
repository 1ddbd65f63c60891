Partial Public Class InvoiceReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '欠落していた設計部分：他の部分や同種の帳票と同じ位置に、コードとDataFieldが名指すコントロールを置く
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'txtShonenTorokuGEEMM
        '
        Me.txtShonenTorokuGEEMM.Top = 0.0!
        Me.txtShonenTorokuGEEMM.Width = 0.2!
        Me.txtShonenTorokuGEEMM.Style = "color: Red; "
        Me.txtShonenTorokuGEEMM.Text = "TextBox3"
        Me.txtShonenTorokuGEEMM.Visible = False
        '
        'txtShadaiBango
        '
        Me.txtShadaiBango.Height = 0.2!
        Me.txtShadaiBango.Left = 0.8!
        Me.txtShadaiBango.Top = 0.0!
        Me.txtShadaiBango.Width = 0.2!
        Me.txtShadaiBango.Name = "txtShadaiBango"
        Me.txtShadaiBango.Style = "color: Red; "
        Me.txtShadaiBango.Text = "TextBox3"
        Me.txtShadaiBango.Visible = False
        '
        'txtSokoKyori
        '
        Me.txtSokoKyori.Height = 0.2!
        Me.txtSokoKyori.Left = 1.0!
        Me.txtSokoKyori.Top = 0.0!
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
        Me.txtKatashikiRuibetsuNo.Top = 0.0!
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
        Me.txtDateShaken.Top = 0.0!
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
        Me.txtGendokiKatashiki.Top = 0.0!
        Me.txtGendokiKatashiki.Width = 0.2!
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.Style = "color: Red; "
        Me.txtGendokiKatashiki.Text = "TextBox3"
        Me.txtGendokiKatashiki.Visible = False
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Height = 0.2!
        Me.txtCustomerCd.Left = 0.0!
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
        Me.txtDateToroku.Left = 2.0!
        Me.txtDateToroku.Top = 0.0!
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
        Me.txtCutomerAddress1.Left = 1.0!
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
        Me.txtStaffName.Left = 2.0!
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
        Me.txtHanbaiKbnNm.Top = 0.0!
        Me.txtHanbaiKbnNm.Width = 0.2!
        Me.txtHanbaiKbnNm.Name = "txtHanbaiKbnNm"
        Me.txtHanbaiKbnNm.Style = "color: Red; "
        Me.txtHanbaiKbnNm.Text = "TextBox3"
        Me.txtHanbaiKbnNm.Visible = False
        '
        'txtJishaTelFax
        '
        Me.txtJishaTelFax.Height = 0.2!
        Me.txtJishaTelFax.Left = 4.75!
        Me.txtJishaTelFax.Top = 0.0625!
        Me.txtJishaTelFax.Width = 0.2!
        Me.txtJishaTelFax.Name = "txtJishaTelFax"
        Me.txtJishaTelFax.Style = "color: Red; "
        Me.txtJishaTelFax.Text = "TextBox3"
        Me.txtJishaTelFax.Visible = False
        '
        'txtJishaAdress3
        '
        Me.txtJishaAdress3.Height = 0.2!
        Me.txtJishaAdress3.Left = 4.625!
        Me.txtJishaAdress3.Top = 0.0625!
        Me.txtJishaAdress3.Width = 0.2!
        Me.txtJishaAdress3.Name = "txtJishaAdress3"
        Me.txtJishaAdress3.Style = "color: Red; "
        Me.txtJishaAdress3.Text = "TextBox3"
        Me.txtJishaAdress3.Visible = False
        '
        'txtJishaAdress2
        '
        Me.txtJishaAdress2.Height = 0.2!
        Me.txtJishaAdress2.Left = 4.375!
        Me.txtJishaAdress2.Top = 0.0625!
        Me.txtJishaAdress2.Width = 0.2!
        Me.txtJishaAdress2.Name = "txtJishaAdress2"
        Me.txtJishaAdress2.Style = "color: Red; "
        Me.txtJishaAdress2.Text = "TextBox3"
        Me.txtJishaAdress2.Visible = False
        '
        'txtJishaAdress1
        '
        Me.txtJishaAdress1.Height = 0.2!
        Me.txtJishaAdress1.Left = 4.125!
        Me.txtJishaAdress1.Top = 0.0625!
        Me.txtJishaAdress1.Width = 0.2!
        Me.txtJishaAdress1.Name = "txtJishaAdress1"
        Me.txtJishaAdress1.Style = "color: Red; "
        Me.txtJishaAdress1.Text = "TextBox3"
        Me.txtJishaAdress1.Visible = False
        '
        'txtJishaPostNo
        '
        Me.txtJishaPostNo.Height = 0.2!
        Me.txtJishaPostNo.Left = 4.0!
        Me.txtJishaPostNo.Top = 0.0625!
        Me.txtJishaPostNo.Width = 0.2!
        Me.txtJishaPostNo.Name = "txtJishaPostNo"
        Me.txtJishaPostNo.Style = "color: Red; "
        Me.txtJishaPostNo.Text = "TextBox3"
        Me.txtJishaPostNo.Visible = False
        '
        'txtJishaNm1
        '
        Me.txtJishaNm1.Height = 0.2!
        Me.txtJishaNm1.Left = 3.625!
        Me.txtJishaNm1.Top = 0.0625!
        Me.txtJishaNm1.Width = 0.2!
        Me.txtJishaNm1.Name = "txtJishaNm1"
        Me.txtJishaNm1.Style = "color: Red; "
        Me.txtJishaNm1.Text = "TextBox3"
        Me.txtJishaNm1.Visible = False
        '
        'txtJishaNm2
        '
        Me.txtJishaNm2.Height = 0.2!
        Me.txtJishaNm2.Left = 3.75!
        Me.txtJishaNm2.Top = 0.0625!
        Me.txtJishaNm2.Width = 0.2!
        Me.txtJishaNm2.Name = "txtJishaNm2"
        Me.txtJishaNm2.Style = "color: Red; "
        Me.txtJishaNm2.Text = "TextBox3"
        Me.txtJishaNm2.Visible = False
        '
        'txtUserNmTopInfo
        '
        Me.txtUserNmTopInfo.Height = 0.2!
        Me.txtUserNmTopInfo.Left = 5.0!
        Me.txtUserNmTopInfo.Top = 0.0625!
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
        Me.Line2.Left = 0.1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.9!
        Me.Line2.Width = 6.8!
        Me.Line2.X1 = 0.1!
        Me.Line2.X2 = 6.9!
        Me.Line2.Y1 = 2.9!
        Me.Line2.Y2 = 2.9!
        '
        'lblTotalMoneyInfo
        '
        Me.lblTotalMoneyInfo.Height = 0.4!
        Me.lblTotalMoneyInfo.Left = 3.7!
        Me.lblTotalMoneyInfo.Name = "lblTotalMoneyInfo"
        Me.lblTotalMoneyInfo.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblTotalMoneyInfo.Text = ""
        Me.lblTotalMoneyInfo.Top = 2.25!
        Me.lblTotalMoneyInfo.Width = 1.2!
        '
        'txtTotalMoneyView
        '
        Me.txtTotalMoneyView.Height = 0.4!
        Me.txtTotalMoneyView.Left = 4.9!
        Me.txtTotalMoneyView.Name = "txtTotalMoneyView"
        Me.txtTotalMoneyView.Style = "text-align: right; font-weight: bold; font-size: 12pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoneyView.Text = ""
        Me.txtTotalMoneyView.Top = 2.25!
        Me.txtTotalMoneyView.Width = 2.0!
        '
        'lblKazeiTaishoGaku
        '
        Me.lblKazeiTaishoGaku.Height = 0.2!
        Me.lblKazeiTaishoGaku.Left = 0.1!
        Me.lblKazeiTaishoGaku.Name = "lblKazeiTaishoGaku"
        Me.lblKazeiTaishoGaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblKazeiTaishoGaku.Text = "課税対象計"
        Me.lblKazeiTaishoGaku.Top = 2.25!
        Me.lblKazeiTaishoGaku.Width = 1.2!
        '
        'lblShohizeiTou
        '
        Me.lblShohizeiTou.Height = 0.2!
        Me.lblShohizeiTou.Left = 1.3!
        Me.lblShohizeiTou.Name = "lblShohizeiTou"
        Me.lblShohizeiTou.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblShohizeiTou.Text = "内消費税等"
        Me.lblShohizeiTou.Top = 2.25!
        Me.lblShohizeiTou.Width = 1.2!
        '
        'lblHikazeiTaishogaku
        '
        Me.lblHikazeiTaishogaku.Height = 0.2!
        Me.lblHikazeiTaishogaku.Left = 2.5!
        Me.lblHikazeiTaishogaku.Name = "lblHikazeiTaishogaku"
        Me.lblHikazeiTaishogaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblHikazeiTaishogaku.Text = "非課税対象計"
        Me.lblHikazeiTaishogaku.Top = 2.25!
        Me.lblHikazeiTaishogaku.Width = 1.2!
        '
        'txtHikazeiTotalView
        '
        Me.txtHikazeiTotalView.Height = 0.2!
        Me.txtHikazeiTotalView.Left = 2.5!
        Me.txtHikazeiTotalView.Name = "txtHikazeiTotalView"
        Me.txtHikazeiTotalView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtHikazeiTotalView.Text = ""
        Me.txtHikazeiTotalView.Top = 2.45!
        Me.txtHikazeiTotalView.Width = 1.15!
    End Sub

End Class
