Partial Public Class RptHANA4WP
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptHANA4WP))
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
        Me.txtDateShaken.Top = 0.0!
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
        Me.txtGendokiKatashiki.Top = 0.0!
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
        Me.txtCustomerCd.Left = 0.0!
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
        Me.txtDateToroku.Left = 2.0!
        Me.txtDateToroku.Name = "txtDateToroku"
        Me.txtDateToroku.Style = "color: Red; "
        Me.txtDateToroku.Text = "TextBox3"
        Me.txtDateToroku.Top = 0.0!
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
        Me.txtCutomerAddress1.Left = 1.0!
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
        Me.txtStaffName.Left = 2.0!
        Me.txtStaffName.Name = "txtStaffName"
        Me.txtStaffName.Style = "color: Red; "
        Me.txtStaffName.Text = "TextBox3"
        Me.txtStaffName.Top = 0.2!
        Me.txtStaffName.Visible = False
        Me.txtStaffName.Width = 0.2!
        '
        'Line38
        '
        Me.Line38.Border.BottomColor = System.Drawing.Color.Black
        Me.Line38.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line38.Border.LeftColor = System.Drawing.Color.Black
        Me.Line38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line38.Border.RightColor = System.Drawing.Color.Black
        Me.Line38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line38.Border.TopColor = System.Drawing.Color.Black
        Me.Line38.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line38.Height = 0.5999999!
        Me.Line38.Left = 0.8!
        Me.Line38.LineWeight = 1.0!
        Me.Line38.Name = "Line38"
        Me.Line38.Top = 2.25!
        Me.Line38.Width = 0.0!
        Me.Line38.X1 = 0.8!
        Me.Line38.X2 = 0.8!
        Me.Line38.Y1 = 2.25!
        Me.Line38.Y2 = 2.85!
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
        Me.txtHanbaiKbnNm.Top = 0.0!
        Me.txtHanbaiKbnNm.Visible = False
        Me.txtHanbaiKbnNm.Width = 0.2!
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
        Me.txtJishaTelFax.Left = 4.8125!
        Me.txtJishaTelFax.Name = "txtJishaTelFax"
        Me.txtJishaTelFax.Style = "color: Red; "
        Me.txtJishaTelFax.Text = "TextBox3"
        Me.txtJishaTelFax.Top = 0.3125!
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
        Me.txtJishaAdress3.Left = 4.625!
        Me.txtJishaAdress3.Name = "txtJishaAdress3"
        Me.txtJishaAdress3.Style = "color: Red; "
        Me.txtJishaAdress3.Text = "TextBox3"
        Me.txtJishaAdress3.Top = 0.3125!
        Me.txtJishaAdress3.Visible = False
        Me.txtJishaAdress3.Width = 0.2!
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
        Me.txtJishaAdress2.Left = 4.4375!
        Me.txtJishaAdress2.Name = "txtJishaAdress2"
        Me.txtJishaAdress2.Style = "color: Red; "
        Me.txtJishaAdress2.Text = "TextBox3"
        Me.txtJishaAdress2.Top = 0.3125!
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
        Me.txtJishaAdress1.Left = 4.1875!
        Me.txtJishaAdress1.Name = "txtJishaAdress1"
        Me.txtJishaAdress1.Style = "color: Red; "
        Me.txtJishaAdress1.Text = "TextBox3"
        Me.txtJishaAdress1.Top = 0.3125!
        Me.txtJishaAdress1.Visible = False
        Me.txtJishaAdress1.Width = 0.2!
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
        Me.txtJishaPostNo.Left = 4.0!
        Me.txtJishaPostNo.Name = "txtJishaPostNo"
        Me.txtJishaPostNo.Style = "color: Red; "
        Me.txtJishaPostNo.Text = "TextBox3"
        Me.txtJishaPostNo.Top = 0.3125!
        Me.txtJishaPostNo.Visible = False
        Me.txtJishaPostNo.Width = 0.2!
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
        Me.txtJishaNm1.Left = 3.625!
        Me.txtJishaNm1.Name = "txtJishaNm1"
        Me.txtJishaNm1.Style = "color: Red; "
        Me.txtJishaNm1.Text = "TextBox3"
        Me.txtJishaNm1.Top = 0.3125!
        Me.txtJishaNm1.Visible = False
        Me.txtJishaNm1.Width = 0.2!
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
        Me.txtJishaNm2.Left = 3.8125!
        Me.txtJishaNm2.Name = "txtJishaNm2"
        Me.txtJishaNm2.Style = "color: Red; "
        Me.txtJishaNm2.Text = "TextBox3"
        Me.txtJishaNm2.Top = 0.3125!
        Me.txtJishaNm2.Visible = False
        Me.txtJishaNm2.Width = 0.2!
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
        Me.txtUserNmTopInfo.Left = 5.0!
        Me.txtUserNmTopInfo.Name = "txtUserNmTopInfo"
        Me.txtUserNmTopInfo.Style = "color: Red; "
        Me.txtUserNmTopInfo.Text = "TextBox3"
        Me.txtUserNmTopInfo.Top = 0.3125!
        Me.txtUserNmTopInfo.Visible = False
        Me.txtUserNmTopInfo.Width = 0.2!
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
        'Line42
        '
        Me.Line42.Border.BottomColor = System.Drawing.Color.Black
        Me.Line42.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line42.Border.LeftColor = System.Drawing.Color.Black
        Me.Line42.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line42.Border.RightColor = System.Drawing.Color.Black
        Me.Line42.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line42.Border.TopColor = System.Drawing.Color.Black
        Me.Line42.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line42.Height = 0.1999998!
        Me.Line42.Left = 6.1!
        Me.Line42.LineWeight = 1.0!
        Me.Line42.Name = "Line42"
        Me.Line42.Top = 2.65!
        Me.Line42.Width = 0.0!
        Me.Line42.X1 = 6.1!
        Me.Line42.X2 = 6.1!
        Me.Line42.Y1 = 2.65!
        Me.Line42.Y2 = 2.85!
        '
        'Line43
        '
        Me.Line43.Border.BottomColor = System.Drawing.Color.Black
        Me.Line43.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line43.Border.LeftColor = System.Drawing.Color.Black
        Me.Line43.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line43.Border.RightColor = System.Drawing.Color.Black
        Me.Line43.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line43.Border.TopColor = System.Drawing.Color.Black
        Me.Line43.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line43.Height = 0.1999998!
        Me.Line43.Left = 5.55!
        Me.Line43.LineWeight = 1.0!
        Me.Line43.Name = "Line43"
        Me.Line43.Top = 2.65!
        Me.Line43.Width = 0.0!
        Me.Line43.X1 = 5.55!
        Me.Line43.X2 = 5.55!
        Me.Line43.Y1 = 2.65!
        Me.Line43.Y2 = 2.85!
        '
        'txtTorokuNo
        '
        Me.txtTorokuNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTorokuNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTorokuNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTorokuNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTorokuNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtTorokuNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTorokuNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtTorokuNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTorokuNo.Height = 0.2!
        Me.txtTorokuNo.Left = 2.6875!
        Me.txtTorokuNo.Name = "txtTorokuNo"
        Me.txtTorokuNo.Style = "color: Red; "
        Me.txtTorokuNo.Text = "TextBox3"
        Me.txtTorokuNo.Top = 0.45!
        Me.txtTorokuNo.Visible = False
        Me.txtTorokuNo.Width = 0.2!
        '
        'RtbCustomerTelEtc
        '
        Me.RtbCustomerTelEtc.AutoReplaceFields = True
        Me.RtbCustomerTelEtc.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbCustomerTelEtc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbCustomerTelEtc.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbCustomerTelEtc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbCustomerTelEtc.Border.RightColor = System.Drawing.Color.Black
        Me.RtbCustomerTelEtc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbCustomerTelEtc.Border.TopColor = System.Drawing.Color.Black
        Me.RtbCustomerTelEtc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbCustomerTelEtc.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbCustomerTelEtc.Height = 0.1!
        Me.RtbCustomerTelEtc.Left = 3.8!
        Me.RtbCustomerTelEtc.Name = "RtbCustomerTelEtc"
        Me.RtbCustomerTelEtc.RTF = resources.GetString("RtbCustomerTelEtc.RTF")
        Me.RtbCustomerTelEtc.Top = 0.5!
        Me.RtbCustomerTelEtc.Width = 3.05!
        '
        'RtbUserTelFax
        '
        Me.RtbUserTelFax.AutoReplaceFields = True
        Me.RtbUserTelFax.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserTelFax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserTelFax.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserTelFax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserTelFax.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserTelFax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserTelFax.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserTelFax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserTelFax.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserTelFax.Height = 0.1!
        Me.RtbUserTelFax.Left = 3.8!
        Me.RtbUserTelFax.Name = "RtbUserTelFax"
        Me.RtbUserTelFax.RTF = resources.GetString("RtbUserTelFax.RTF")
        Me.RtbUserTelFax.Top = 0.5!
        Me.RtbUserTelFax.Width = 3.05!
        '
        'RtbStaffNm
        '
        Me.RtbStaffNm.AutoReplaceFields = True
        Me.RtbStaffNm.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbStaffNm.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbStaffNm.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbStaffNm.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbStaffNm.Border.RightColor = System.Drawing.Color.Black
        Me.RtbStaffNm.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbStaffNm.Border.TopColor = System.Drawing.Color.Black
        Me.RtbStaffNm.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbStaffNm.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbStaffNm.Height = 0.1!
        Me.RtbStaffNm.Left = 5.8!
        Me.RtbStaffNm.Name = "RtbStaffNm"
        Me.RtbStaffNm.RTF = resources.GetString("RtbStaffNm.RTF")
        Me.RtbStaffNm.Top = 0.7!
        Me.RtbStaffNm.Width = 1.05!
        '
        'RtbUserAdress4
        '
        Me.RtbUserAdress4.AutoReplaceFields = True
        Me.RtbUserAdress4.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserAdress4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress4.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserAdress4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress4.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserAdress4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress4.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserAdress4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress4.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserAdress4.Height = 0.1!
        Me.RtbUserAdress4.Left = 3.8!
        Me.RtbUserAdress4.Name = "RtbUserAdress4"
        Me.RtbUserAdress4.RTF = resources.GetString("RtbUserAdress4.RTF")
        Me.RtbUserAdress4.Top = 0.5!
        Me.RtbUserAdress4.Width = 3.05!
        '
        'RtbUserAdress1
        '
        Me.RtbUserAdress1.AutoReplaceFields = True
        Me.RtbUserAdress1.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserAdress1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress1.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserAdress1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress1.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserAdress1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress1.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserAdress1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserAdress1.Height = 0.1!
        Me.RtbUserAdress1.Left = 3.8!
        Me.RtbUserAdress1.Name = "RtbUserAdress1"
        Me.RtbUserAdress1.RTF = resources.GetString("RtbUserAdress1.RTF")
        Me.RtbUserAdress1.Top = 0.5!
        Me.RtbUserAdress1.Width = 3.05!
        '
        'RtbUserAdress2
        '
        Me.RtbUserAdress2.AutoReplaceFields = True
        Me.RtbUserAdress2.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserAdress2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress2.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserAdress2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress2.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserAdress2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress2.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserAdress2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserAdress2.Height = 0.1!
        Me.RtbUserAdress2.Left = 3.8!
        Me.RtbUserAdress2.Name = "RtbUserAdress2"
        Me.RtbUserAdress2.RTF = resources.GetString("RtbUserAdress2.RTF")
        Me.RtbUserAdress2.Top = 0.5!
        Me.RtbUserAdress2.Width = 3.05!
        '
        'RtbUserAdress3
        '
        Me.RtbUserAdress3.AutoReplaceFields = True
        Me.RtbUserAdress3.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserAdress3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress3.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserAdress3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress3.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserAdress3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress3.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserAdress3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserAdress3.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserAdress3.Height = 0.1!
        Me.RtbUserAdress3.Left = 3.8!
        Me.RtbUserAdress3.Name = "RtbUserAdress3"
        Me.RtbUserAdress3.RTF = resources.GetString("RtbUserAdress3.RTF")
        Me.RtbUserAdress3.Top = 0.5!
        Me.RtbUserAdress3.Width = 3.05!
        '
        'RtbUserName1
        '
        Me.RtbUserName1.AutoReplaceFields = True
        Me.RtbUserName1.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserName1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName1.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserName1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    End Sub
End Class
