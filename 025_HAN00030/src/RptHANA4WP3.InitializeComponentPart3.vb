Partial Public Class RptHANA4WP3
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "コントロール初期化処理"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptHANA4WP3))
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
        Me.txtJishaPostNo.Left = 4!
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
        Me.Line42.Width = 0!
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
        Me.Line43.Width = 0!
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
        Me.RtbUserName1.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserName1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName1.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserName1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserName1.Height = 0.1!
        Me.RtbUserName1.Left = 3.8!
        Me.RtbUserName1.Name = "RtbUserName1"
        Me.RtbUserName1.RTF = resources.GetString("RtbUserName1.RTF")
        Me.RtbUserName1.Top = 0.5!
        Me.RtbUserName1.Width = 3.05!
        '
        'RtbUserName2
        '
        Me.RtbUserName2.AutoReplaceFields = True
        Me.RtbUserName2.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserName2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName2.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserName2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName2.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserName2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName2.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserName2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserName2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserName2.Height = 0.1!
        Me.RtbUserName2.Left = 3.8!
        Me.RtbUserName2.Name = "RtbUserName2"
        Me.RtbUserName2.RTF = resources.GetString("RtbUserName2.RTF")
        Me.RtbUserName2.Top = 0.5!
        Me.RtbUserName2.Width = 3.05!
        '
        'RtbUserNmTopInfo
        '
        Me.RtbUserNmTopInfo.AutoReplaceFields = True
        Me.RtbUserNmTopInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.RtbUserNmTopInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserNmTopInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.RtbUserNmTopInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserNmTopInfo.Border.RightColor = System.Drawing.Color.Black
        Me.RtbUserNmTopInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserNmTopInfo.Border.TopColor = System.Drawing.Color.Black
        Me.RtbUserNmTopInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.RtbUserNmTopInfo.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RtbUserNmTopInfo.Height = 0.1!
        Me.RtbUserNmTopInfo.Left = 3.8!
        Me.RtbUserNmTopInfo.Name = "RtbUserNmTopInfo"
        Me.RtbUserNmTopInfo.RTF = resources.GetString("RtbUserNmTopInfo.RTF")
        Me.RtbUserNmTopInfo.Top = 0.5!
        Me.RtbUserNmTopInfo.Width = 3.05!
        '
        'txtCutomerAddress4
        '
        Me.txtCutomerAddress4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress4.Height = 0.2!
        Me.txtCutomerAddress4.Left = 3.5625!
        Me.txtCutomerAddress4.Name = "txtCutomerAddress4"
        Me.txtCutomerAddress4.Style = "color: Red; "
        Me.txtCutomerAddress4.Text = "TextBox3"
        Me.txtCutomerAddress4.Top = 0.625!
        Me.txtCutomerAddress4.Visible = False
        Me.txtCutomerAddress4.Width = 0.2!
        '
        'txtCutomerAddress5
        '
        Me.txtCutomerAddress5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress5.Height = 0.2!
        Me.txtCutomerAddress5.Left = 3.5625!
        Me.txtCutomerAddress5.Name = "txtCutomerAddress5"
        Me.txtCutomerAddress5.Style = "color: Red; "
        Me.txtCutomerAddress5.Text = "TextBox3"
        Me.txtCutomerAddress5.Top = 0.8875!
        Me.txtCutomerAddress5.Visible = False
        Me.txtCutomerAddress5.Width = 0.2!
        '
        'txtCutomerAddress7
        '
        Me.txtCutomerAddress7.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress7.Height = 0.2!
        Me.txtCutomerAddress7.Left = 3.625!
        Me.txtCutomerAddress7.Name = "txtCutomerAddress7"
        Me.txtCutomerAddress7.Style = "color: Red; "
        Me.txtCutomerAddress7.Text = "TextBox3"
        Me.txtCutomerAddress7.Top = 1.3125!
        Me.txtCutomerAddress7.Visible = False
        Me.txtCutomerAddress7.Width = 0.2!
        '
        'txtCutomerAddress6
        '
        Me.txtCutomerAddress6.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerAddress6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerAddress6.Height = 0.2!
        Me.txtCutomerAddress6.Left = 3.625!
        Me.txtCutomerAddress6.Name = "txtCutomerAddress6"
        Me.txtCutomerAddress6.Style = "color: Red; "
        Me.txtCutomerAddress6.Text = "TextBox3"
        Me.txtCutomerAddress6.Top = 1.0625!
        Me.txtCutomerAddress6.Visible = False
        Me.txtCutomerAddress6.Width = 0.2!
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
        Me.lblMeisai.Top = 2.9!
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
        Me.Label9.Top = 2.9!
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
        Me.Label10.Top = 2.9!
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
        Me.Label13.Top = 2.9!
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
        Me.Label16.Top = 2.9!
        Me.Label16.Width = 0.2!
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
        Me.Line13.Height = 0.1999998!
        Me.Line13.Left = 0.1!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 2.9!
        Me.Line13.Width = 0!
        Me.Line13.X1 = 0.1!
        Me.Line13.X2 = 0.1!
        Me.Line13.Y1 = 2.9!
        Me.Line13.Y2 = 3.1!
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
        Me.Line14.Height = 0.1999998!
        Me.Line14.Left = 4.45!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 2.9!
        Me.Line14.Width = 0!
        Me.Line14.X1 = 4.45!
        Me.Line14.X2 = 4.45!
        Me.Line14.Y1 = 2.9!
        Me.Line14.Y2 = 3.1!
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
        Me.Line16.Height = 0.1999998!
        Me.Line16.Left = 5.2!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 2.9!
        Me.Line16.Width = 0!
        Me.Line16.X1 = 5.2!
        Me.Line16.X2 = 5.2!
        Me.Line16.Y1 = 2.9!
        Me.Line16.Y2 = 3.1!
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
    End Sub
#End Region
End Class
