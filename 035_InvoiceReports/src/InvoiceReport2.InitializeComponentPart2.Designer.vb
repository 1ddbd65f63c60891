Partial Public Class InvoiceReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '''<summary>
    '''Required by the ActiveReports Designer
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.txtOrderNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtOrderNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtOrderNo.Height = 0.2!
        Me.txtOrderNo.Left = 2.625!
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
        Me.txtTopRight1.Left = 2.8125!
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
        Me.txtSokoKyori.Left = 1!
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
        Me.txtKatashikiRuibetsuNo.Style = "color: Red; "
        Me.txtKatashikiRuibetsuNo.Text = "TextBox3"
        Me.txtKatashikiRuibetsuNo.Top = 0!
        Me.txtKatashikiRuibetsuNo.Visible = False
        Me.txtKatashikiRuibetsuNo.Width = 0.2!
        '
        'txtDateShaken
        '
        Me.txtDateShaken.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateShaken.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateShaken.Height = 0.2!
        Me.txtDateShaken.Left = 1.8!
        Me.txtDateShaken.Name = "txtDateShaken"
        Me.txtDateShaken.Style = "color: Red; "
        Me.txtDateShaken.Text = "TextBox3"
        Me.txtDateShaken.Top = 0!
        Me.txtDateShaken.Visible = False
        Me.txtDateShaken.Width = 0.2!
        '
        'txtGendokiKatashiki
        '
        Me.txtGendokiKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.txtGendokiKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGendokiKatashiki.Height = 0.2!
        Me.txtGendokiKatashiki.Left = 1.6!
        Me.txtGendokiKatashiki.Name = "txtGendokiKatashiki"
        Me.txtGendokiKatashiki.Style = "color: Red; "
        Me.txtGendokiKatashiki.Text = "TextBox3"
        Me.txtGendokiKatashiki.Top = 0!
        Me.txtGendokiKatashiki.Visible = False
        Me.txtGendokiKatashiki.Width = 0.2!
        '
        'txtCustomerCd
        '
        Me.txtCustomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCd.Height = 0.2!
        Me.txtCustomerCd.Left = 0!
        Me.txtCustomerCd.Name = "txtCustomerCd"
        Me.txtCustomerCd.Style = "color: Red; "
        Me.txtCustomerCd.Text = "TextBox3"
        Me.txtCustomerCd.Top = 0.2!
        Me.txtCustomerCd.Visible = False
        Me.txtCustomerCd.Width = 0.2!
        '
        'txtDateToroku
        '
        Me.txtDateToroku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateToroku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateToroku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateToroku.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateToroku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateToroku.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateToroku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateToroku.Height = 0.2!
        Me.txtDateToroku.Left = 2!
        Me.txtDateToroku.Name = "txtDateToroku"
        Me.txtDateToroku.Style = "color: Red; "
        Me.txtDateToroku.Text = "TextBox3"
        Me.txtDateToroku.Top = 0!
        Me.txtDateToroku.Visible = False
        Me.txtDateToroku.Width = 0.2!
        '
        'txtCutomerPostNo
        '
        Me.txtCutomerPostNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerPostNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerPostNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerPostNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerPostNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerPostNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerPostNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerPostNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerPostNo.Height = 0.2!
        Me.txtCutomerPostNo.Left = 0.8!
        Me.txtCutomerPostNo.Name = "txtCutomerPostNo"
        Me.txtCutomerPostNo.Style = "color: Red; "
        Me.txtCutomerPostNo.Text = "TextBox3"
        Me.txtCutomerPostNo.Top = 0.2!
        Me.txtCutomerPostNo.Visible = False
        Me.txtCutomerPostNo.Width = 0.2!
        '
        'txtCustomerGroupName
        '
        Me.txtCustomerGroupName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerGroupName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerGroupName.Height = 0.2!
        Me.txtCustomerGroupName.Left = 0.4!
        Me.txtCustomerGroupName.Name = "txtCustomerGroupName"
        Me.txtCustomerGroupName.Style = "color: Red; "
        Me.txtCustomerGroupName.Text = "TextBox3"
        Me.txtCustomerGroupName.Top = 0.2!
        Me.txtCustomerGroupName.Visible = False
        Me.txtCustomerGroupName.Width = 0.2!
        '
        'txtCutomerAddress1
        '
        Me.txtCutomerAddress1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress1.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress1.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress1.Height = 0.2!
        Me.txtCutomerAddress1.Left = 1!
        Me.txtCutomerAddress1.Name = "txtCutomerAddress1"
        Me.txtCutomerAddress1.Style = "color: Red; "
        Me.txtCutomerAddress1.Text = "TextBox3"
        Me.txtCutomerAddress1.Top = 0.2!
        Me.txtCutomerAddress1.Visible = False
        Me.txtCutomerAddress1.Width = 0.2!
        '
        'txtCutomerAddress2
        '
        Me.txtCutomerAddress2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress2.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress2.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress2.Height = 0.2!
        Me.txtCutomerAddress2.Left = 1.2!
        Me.txtCutomerAddress2.Name = "txtCutomerAddress2"
        Me.txtCutomerAddress2.Style = "color: Red; "
        Me.txtCutomerAddress2.Text = "TextBox3"
        Me.txtCutomerAddress2.Top = 0.2!
        Me.txtCutomerAddress2.Visible = False
        Me.txtCutomerAddress2.Width = 0.2!
        '
        'txtCutomerAddress3
        '
        Me.txtCutomerAddress3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress3.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress3.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress3.Height = 0.2!
        Me.txtCutomerAddress3.Left = 1.4!
        Me.txtCutomerAddress3.Name = "txtCutomerAddress3"
        Me.txtCutomerAddress3.Style = "color: Red; "
        Me.txtCutomerAddress3.Text = "TextBox3"
        Me.txtCutomerAddress3.Top = 0.2!
        Me.txtCutomerAddress3.Visible = False
        Me.txtCutomerAddress3.Width = 0.2!
        '
        'txtCutomerTelNoView
        '
        Me.txtCutomerTelNoView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerTelNoView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerTelNoView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerTelNoView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerTelNoView.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerTelNoView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerTelNoView.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerTelNoView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerTelNoView.Height = 0.2!
        Me.txtCutomerTelNoView.Left = 1.6!
        Me.txtCutomerTelNoView.Name = "txtCutomerTelNoView"
        Me.txtCutomerTelNoView.Style = "color: Red; "
        Me.txtCutomerTelNoView.Text = "TextBox3"
        Me.txtCutomerTelNoView.Top = 0.2!
        Me.txtCutomerTelNoView.Visible = False
        Me.txtCutomerTelNoView.Width = 0.2!
        '
        'txtCodeView
        '
        Me.txtCodeView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCodeView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCodeView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCodeView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCodeView.Border.RightColor = System.Drawing.Color.Black
        Me.txtCodeView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCodeView.Border.TopColor = System.Drawing.Color.Black
        Me.txtCodeView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCodeView.Height = 0.2!
        Me.txtCodeView.Left = 1.8!
        Me.txtCodeView.Name = "txtCodeView"
        Me.txtCodeView.Style = "color: Red; "
        Me.txtCodeView.Text = "TextBox3"
        Me.txtCodeView.Top = 0.2!
        Me.txtCodeView.Visible = False
        Me.txtCodeView.Width = 0.2!
        '
        'txtStaffName
        '
        Me.txtStaffName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtStaffName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtStaffName.Border.RightColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtStaffName.Border.TopColor = System.Drawing.Color.Black
        Me.txtStaffName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtStaffName.Height = 0.2!
        Me.txtStaffName.Left = 2!
        Me.txtStaffName.Name = "txtStaffName"
        Me.txtStaffName.Style = "color: Red; "
        Me.txtStaffName.Text = "TextBox3"
        Me.txtStaffName.Top = 0.2!
        Me.txtStaffName.Visible = False
        Me.txtStaffName.Width = 0.2!
        '
        'txtHanbaiKbnNm
        '
        Me.txtHanbaiKbnNm.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHanbaiKbnNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaiKbnNm.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHanbaiKbnNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaiKbnNm.Border.RightColor = System.Drawing.Color.Black
        Me.txtHanbaiKbnNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaiKbnNm.Border.TopColor = System.Drawing.Color.Black
        Me.txtHanbaiKbnNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHanbaiKbnNm.Height = 0.2!
        Me.txtHanbaiKbnNm.Left = 2.375!
        Me.txtHanbaiKbnNm.Name = "txtHanbaiKbnNm"
        Me.txtHanbaiKbnNm.Style = "color: Red; "
        Me.txtHanbaiKbnNm.Text = "TextBox3"
        Me.txtHanbaiKbnNm.Top = 0!
        Me.txtHanbaiKbnNm.Visible = False
        Me.txtHanbaiKbnNm.Width = 0.2!
        '
        'lblUserAdress3
        '
        Me.lblUserAdress3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserAdress3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserAdress3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress3.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserAdress3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress3.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserAdress3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress3.Height = 0.15!
        Me.lblUserAdress3.HyperLink = Nothing
        Me.lblUserAdress3.Left = 4.5!
        Me.lblUserAdress3.Name = "lblUserAdress3"
        Me.lblUserAdress3.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserAdress3.Text = "lblUserAdress3"
        Me.lblUserAdress3.Top = 1.6!
        Me.lblUserAdress3.Width = 2.65!
        '
        'lblUserAdress4
        '
        Me.lblUserAdress4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblUserAdress4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblUserAdress4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress4.Border.RightColor = System.Drawing.Color.Black
        Me.lblUserAdress4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress4.Border.TopColor = System.Drawing.Color.Black
        Me.lblUserAdress4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblUserAdress4.Height = 0.15!
        Me.lblUserAdress4.HyperLink = Nothing
        Me.lblUserAdress4.Left = 4.5!
        Me.lblUserAdress4.Name = "lblUserAdress4"
        Me.lblUserAdress4.Style = "font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle; "
        Me.lblUserAdress4.Text = "lblUserAdress4"
        Me.lblUserAdress4.Top = 1.75!
        Me.lblUserAdress4.Width = 2.65!
        '
        'lblStaffNm
        '
        Me.lblStaffNm.Border.BottomColor = System.Drawing.Color.Black
        Me.lblStaffNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblStaffNm.Border.LeftColor = System.Drawing.Color.Black
        Me.lblStaffNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblStaffNm.Border.RightColor = System.Drawing.Color.Black
        Me.lblStaffNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblStaffNm.Border.TopColor = System.Drawing.Color.Black
        Me.lblStaffNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblStaffNm.Height = 0.15!
        Me.lblStaffNm.HyperLink = Nothing
        Me.lblStaffNm.Left = 6.05!
        Me.lblStaffNm.Name = "lblStaffNm"
        Me.lblStaffNm.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & "; "
        Me.lblStaffNm.Text = "担当：山田　太郎"
        Me.lblStaffNm.Top = 1.9!
        Me.lblStaffNm.Width = 1.1!
        '
        'txtPagesPH
        '
        Me.txtPagesPH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPagesPH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPagesPH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPH.Border.RightColor = System.Drawing.Color.Black
        Me.txtPagesPH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPH.Border.TopColor = System.Drawing.Color.Black
        Me.txtPagesPH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPagesPH.Height = 0.2!
        Me.txtPagesPH.Left = 2.5!
        Me.txtPagesPH.Name = "txtPagesPH"
        Me.txtPagesPH.Style = "color: Red; "
        Me.txtPagesPH.Text = "TextBox3"
        Me.txtPagesPH.Top = 0.1875!
        Me.txtPagesPH.Visible = False
        Me.txtPagesPH.Width = 0.2!
        '
        'txtMaxPagesPH
        '
        Me.txtMaxPagesPH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtMaxPagesPH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtMaxPagesPH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPH.Border.RightColor = System.Drawing.Color.Black
        Me.txtMaxPagesPH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPH.Border.TopColor = System.Drawing.Color.Black
        Me.txtMaxPagesPH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMaxPagesPH.Height = 0.2!
        Me.txtMaxPagesPH.Left = 2.6875!
        Me.txtMaxPagesPH.Name = "txtMaxPagesPH"
        Me.txtMaxPagesPH.Style = "color: Red; "
        Me.txtMaxPagesPH.Text = "TextBox3"
        Me.txtMaxPagesPH.Top = 0.1875!
        Me.txtMaxPagesPH.Visible = False
        Me.txtMaxPagesPH.Width = 0.2!
        '
        'lblTotalMoneyInfo
        '
        Me.lblTotalMoneyInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblTotalMoneyInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTotalMoneyInfo.Height = 0.3!
        Me.lblTotalMoneyInfo.HyperLink = Nothing
        Me.lblTotalMoneyInfo.Left = 5.9!
        Me.lblTotalMoneyInfo.Name = "lblTotalMoneyInfo"
        Me.lblTotalMoneyInfo.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 11pt; font-fam" & _
            "ily: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTotalMoneyInfo.Text = "今回御請求額"
        Me.lblTotalMoneyInfo.Top = 2.7!
        Me.lblTotalMoneyInfo.Width = 1.14!
        '
        'txtTotalMoneyView
        '
        Me.txtTotalMoneyView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalMoneyView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoneyView.CanGrow = False
        Me.txtTotalMoneyView.Height = 0.3!
        Me.txtTotalMoneyView.Left = 5.9!
        Me.txtTotalMoneyView.MultiLine = False
        Me.txtTotalMoneyView.Name = "txtTotalMoneyView"
        Me.txtTotalMoneyView.Style = "text-align: right; font-weight: bold; font-size: 12pt; font-family: ＭＳ 明朝; white" & _
            "-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoneyView.Text = "\34,567,890-"
        Me.txtTotalMoneyView.Top = 3.01!
        Me.txtTotalMoneyView.Width = 1.12!
        '
        'lblKazeiTaishoGaku
        '
        Me.lblKazeiTaishoGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Height = 0.3!
        Me.lblKazeiTaishoGaku.HyperLink = Nothing
        Me.lblKazeiTaishoGaku.Left = 0.0!
        Me.lblKazeiTaishoGaku.Name = "lblKazeiTaishoGaku"
        Me.lblKazeiTaishoGaku.Style = "text-align: center; font-size: 11pt; font-family: ＭＳ Ｐ明朝; vertical-align: middle" & _
            "; "
        Me.lblKazeiTaishoGaku.Text = "前回御請求額"
        Me.lblKazeiTaishoGaku.Top = 2.7!
        Me.lblKazeiTaishoGaku.Width = 1.13!
        '
        'lblShohizeiTou
        '
        Me.lblShohizeiTou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShohizeiTou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShohizeiTou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTou.Border.RightColor = System.Drawing.Color.Black
        Me.lblShohizeiTou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTou.Border.TopColor = System.Drawing.Color.Black
        Me.lblShohizeiTou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShohizeiTou.Height = 0.3!
        Me.lblShohizeiTou.HyperLink = Nothing
        Me.lblShohizeiTou.Left = 1.21!
        Me.lblShohizeiTou.Name = "lblShohizeiTou"
        Me.lblShohizeiTou.Style = "text-align: center; font-size: 11pt; font-family: ＭＳ 明朝; vertical-align: middle;" & _
            " "
        Me.lblShohizeiTou.Text = "御入金額"
        Me.lblShohizeiTou.Top = 2.7!
        Me.lblShohizeiTou.Width = 1.13!
        '
        'txtHikazeiTotalView
        '
        Me.txtHikazeiTotalView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.RightColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.TopColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.CanGrow = False
        Me.txtHikazeiTotalView.Height = 0.2!
        Me.txtHikazeiTotalView.Left = 0!
        Me.txtHikazeiTotalView.MultiLine = False
        Me.txtHikazeiTotalView.Name = "txtHikazeiTotalView"
        Me.txtHikazeiTotalView.Style = "color: Red; text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space" & _
            ": nowrap; vertical-align: middle; "
        Me.txtHikazeiTotalView.Text = "34,567,890"
        Me.txtHikazeiTotalView.Top = 2.4375!
        Me.txtHikazeiTotalView.Visible = False
        Me.txtHikazeiTotalView.Width = 0.2!
        '
        'txtGonyukinGaku
        '
        Me.txtGonyukinGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGonyukinGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGonyukinGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGonyukinGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGonyukinGaku.Border.RightColor = System.Drawing.Color.Black
        Me.txtGonyukinGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGonyukinGaku.Border.TopColor = System.Drawing.Color.Black
        Me.txtGonyukinGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGonyukinGaku.CanGrow = False
        Me.txtGonyukinGaku.Height = 0.3!
        Me.txtGonyukinGaku.Left = 1.21!
        Me.txtGonyukinGaku.MultiLine = False
        Me.txtGonyukinGaku.Name = "txtGonyukinGaku"
        Me.txtGonyukinGaku.Style = "text-align: right; font-weight: normal; font-size: 11pt; font-family: ＭＳ 明朝; wh" & _
            "ite-space: nowrap; vertical-align: middle; "
        Me.txtGonyukinGaku.Text = "\4,761,904"
        Me.txtGonyukinGaku.Top = 3.01!
        Me.txtGonyukinGaku.Width = 1.11!
        '
        'txtKazeiTotalView
        '
        Me.txtKazeiTotalView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.RightColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.TopColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.CanGrow = False
        Me.txtKazeiTotalView.Height = 0.2!
        Me.txtKazeiTotalView.Left = 2.0625!
        Me.txtKazeiTotalView.MultiLine = False
        Me.txtKazeiTotalView.Name = "txtKazeiTotalView"
        Me.txtKazeiTotalView.Style = "color: Red; text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space" & _
            ": nowrap; vertical-align: middle; "
        Me.txtKazeiTotalView.Text = "34,567,890"
        Me.txtKazeiTotalView.Top = 2.25!
        Me.txtKazeiTotalView.Visible = False
        Me.txtKazeiTotalView.Width = 0.2!
        '
        'txtShohizeiMoney
        '
        Me.txtShohizeiMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.CanGrow = False
        Me.txtShohizeiMoney.Height = 0.2!
        Me.txtShohizeiMoney.Left = 2.9375!
        Me.txtShohizeiMoney.MultiLine = False
        Me.txtShohizeiMoney.Name = "txtShohizeiMoney"
        Me.txtShohizeiMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family:" & _
            " ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtShohizeiMoney.Text = "\4,761,904"
        Me.txtShohizeiMoney.Top = 1.875!
        Me.txtShohizeiMoney.Visible = False
        Me.txtShohizeiMoney.Width = 0.2!
        '
        'txtHikazeiTotal
        '
        Me.txtHikazeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.CanGrow = False
        Me.txtHikazeiTotal.Height = 0.2!
        Me.txtHikazeiTotal.Left = 2.625!
        Me.txtHikazeiTotal.MultiLine = False
        Me.txtHikazeiTotal.Name = "txtHikazeiTotal"
    End Sub

End Class
