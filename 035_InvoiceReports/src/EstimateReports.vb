Partial Public Class EstimateReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstimateReport))
        '
        'Line34
        '
        Me.Line34.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line34.Height = 0.8!
        Me.Line34.Left = 5.2!
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 0.5!
        Me.Line34.Width = 0.0!
        Me.Line34.X1 = 5.2!
        Me.Line34.X2 = 5.2!
        Me.Line34.Y1 = 0.5!
        Me.Line34.Y2 = 1.3!
        '
        'Line35
        '
        Me.Line35.Border.BottomColor = System.Drawing.Color.Black
        Me.Line35.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Border.LeftColor = System.Drawing.Color.Black
        Me.Line35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Border.RightColor = System.Drawing.Color.Black
        Me.Line35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Border.TopColor = System.Drawing.Color.Black
        Me.Line35.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Height = 0.8!
        Me.Line35.Left = 6.0!
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 0.5!
        Me.Line35.Width = 0.0!
        Me.Line35.X1 = 6.0!
        Me.Line35.X2 = 6.0!
        Me.Line35.Y1 = 0.5!
        Me.Line35.Y2 = 1.3!
        '
        'Line36
        '
        Me.Line36.Border.BottomColor = System.Drawing.Color.Black
        Me.Line36.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Border.LeftColor = System.Drawing.Color.Black
        Me.Line36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Border.RightColor = System.Drawing.Color.Black
        Me.Line36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Border.TopColor = System.Drawing.Color.Black
        Me.Line36.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Height = 0.8!
        Me.Line36.Left = 6.8!
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 0.5!
        Me.Line36.Width = 0.0!
        Me.Line36.X1 = 6.8!
        Me.Line36.X2 = 6.8!
        Me.Line36.Y1 = 0.5!
        Me.Line36.Y2 = 1.3!
        '
        'picJisha
        '
        Me.picJisha.Border.BottomColor = System.Drawing.Color.Black
        Me.picJisha.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picJisha.Border.LeftColor = System.Drawing.Color.Black
        Me.picJisha.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picJisha.Border.RightColor = System.Drawing.Color.Black
        Me.picJisha.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picJisha.Border.TopColor = System.Drawing.Color.Black
        Me.picJisha.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picJisha.Height = 1.0!
        Me.picJisha.Image = CType(resources.GetObject("picJisha.Image"), System.Drawing.Image)
        Me.picJisha.ImageData = CType(resources.GetObject("picJisha.ImageData"), System.IO.Stream)
        Me.picJisha.Left = 0.0!
        Me.picJisha.LineWeight = 0.0!
        Me.picJisha.Name = "picJisha"
        Me.picJisha.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
        Me.picJisha.Top = 0.0!
        Me.picJisha.Width = 1.0!
        '
        'lblTaxNoneInfo
        '
        Me.lblTaxNoneInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblTaxNoneInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxNoneInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblTaxNoneInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxNoneInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblTaxNoneInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxNoneInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblTaxNoneInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTaxNoneInfo.Height = 0.2!
        Me.lblTaxNoneInfo.HyperLink = Nothing
        Me.lblTaxNoneInfo.Left = 3.4!
        Me.lblTaxNoneInfo.Name = "lblTaxNoneInfo"
        Me.lblTaxNoneInfo.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: mi" &
    "ddle; "
        Me.lblTaxNoneInfo.Text = "※本お見積書の金額には消費税等の金額は含まれていません。"
        Me.lblTaxNoneInfo.Top = 3.0!
        Me.lblTaxNoneInfo.Visible = False
        Me.lblTaxNoneInfo.Width = 3.5!
        '
        'txtGH_Brake
        '
        Me.txtGH_Brake.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGH_Brake.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_Brake.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGH_Brake.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_Brake.Border.RightColor = System.Drawing.Color.Black
        Me.txtGH_Brake.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_Brake.Border.TopColor = System.Drawing.Color.Black
        Me.txtGH_Brake.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_Brake.Height = 0.2!
        Me.txtGH_Brake.Left = 1.625!
        Me.txtGH_Brake.Name = "txtGH_Brake"
        Me.txtGH_Brake.Style = "color: Blue; "
        Me.txtGH_Brake.Text = "TextBox3"
        Me.txtGH_Brake.Top = 2.4375!
        Me.txtGH_Brake.Visible = False
        Me.txtGH_Brake.Width = 0.2!
        '
        'txtTaxKbn
        '
        Me.txtTaxKbn.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxKbn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxKbn.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxKbn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxKbn.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxKbn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxKbn.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxKbn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxKbn.Height = 0.2!
        Me.txtTaxKbn.Left = 2.25!
        Me.txtTaxKbn.Name = "txtTaxKbn"
        Me.txtTaxKbn.Style = "color: Blue; "
        Me.txtTaxKbn.Text = "TextBox3"
        Me.txtTaxKbn.Top = 2.5!
        Me.txtTaxKbn.Visible = False
        Me.txtTaxKbn.Width = 0.2!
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
        Me.RtbCustomerTelEtc.Top = 1.4!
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
        Me.RtbUserTelFax.Top = 1.4!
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
        Me.RtbStaffNm.Top = 1.7!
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
        Me.RtbUserAdress4.Top = 1.4!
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
        Me.RtbUserAdress1.Top = 1.4!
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
        Me.RtbUserAdress2.Top = 1.4!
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
        Me.RtbUserAdress3.Top = 1.4!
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
        Me.RtbUserName1.Top = 1.4!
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
        Me.RtbUserName2.Top = 1.4!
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
        Me.RtbUserNmTopInfo.Top = 1.4!
        Me.RtbUserNmTopInfo.Width = 3.05!
        '
        'LineHdTate4B
        '
        Me.LineHdTate4B.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate4B.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4B.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate4B.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4B.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate4B.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4B.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate4B.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4B.Height = 0.4000001!
        Me.LineHdTate4B.Left = 4.15!
        Me.LineHdTate4B.LineWeight = 1.0!
        Me.LineHdTate4B.Name = "LineHdTate4B"
        Me.LineHdTate4B.Top = 3.25!
        Me.LineHdTate4B.Width = 0.0!
        Me.LineHdTate4B.X1 = 4.15!
        Me.LineHdTate4B.X2 = 4.15!
        Me.LineHdTate4B.Y1 = 3.25!
        Me.LineHdTate4B.Y2 = 3.65!
        '
        'LineHdYoko3
        '
        Me.LineHdYoko3.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdYoko3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko3.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdYoko3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko3.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdYoko3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko3.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdYoko3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko3.Height = 0.0!
        Me.LineHdYoko3.Left = 0.1!
        Me.LineHdYoko3.LineWeight = 1.0!
        Me.LineHdYoko3.Name = "LineHdYoko3"
        Me.LineHdYoko3.Top = 3.65!
        Me.LineHdYoko3.Width = 6.8!
        Me.LineHdYoko3.X1 = 0.1!
        Me.LineHdYoko3.X2 = 6.9!
        Me.LineHdYoko3.Y1 = 3.65!
        Me.LineHdYoko3.Y2 = 3.65!
        '
        'LineHdTate6
        '
        Me.LineHdTate6.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate6.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate6.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate6.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate6.Height = 0.4000001!
        Me.LineHdTate6.Left = 6.9!
        Me.LineHdTate6.LineWeight = 1.0!
        Me.LineHdTate6.Name = "LineHdTate6"
        Me.LineHdTate6.Top = 3.25!
        Me.LineHdTate6.Width = 0.0!
        Me.LineHdTate6.X1 = 6.9!
        Me.LineHdTate6.X2 = 6.9!
        Me.LineHdTate6.Y1 = 3.25!
        Me.LineHdTate6.Y2 = 3.65!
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
        Me.txtCutomerAddress4.Left = 4.0625!
        Me.txtCutomerAddress4.Name = "txtCutomerAddress4"
        Me.txtCutomerAddress4.Style = "color: Red; "
        Me.txtCutomerAddress4.Text = "TextBox3"
        Me.txtCutomerAddress4.Top = 2.125!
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
        Me.txtCutomerAddress5.Left = 3.875!
        Me.txtCutomerAddress5.Name = "txtCutomerAddress5"
        Me.txtCutomerAddress5.Style = "color: Red; "
        Me.txtCutomerAddress5.Text = "TextBox3"
        Me.txtCutomerAddress5.Top = 1.75!
        Me.txtCutomerAddress5.Visible = False
        Me.txtCutomerAddress5.Width = 0.2!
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
        Me.txtCutomerAddress6.Left = 3.875!
        Me.txtCutomerAddress6.Name = "txtCutomerAddress6"
        Me.txtCutomerAddress6.Style = "color: Red; "
        Me.txtCutomerAddress6.Text = "TextBox3"
        Me.txtCutomerAddress6.Top = 1.6875!
        Me.txtCutomerAddress6.Visible = False
        Me.txtCutomerAddress6.Width = 0.2!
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
        Me.txtCutomerAddress7.Left = 4.0!
        Me.txtCutomerAddress7.Name = "txtCutomerAddress7"
        Me.txtCutomerAddress7.Style = "color: Red; "
        Me.txtCutomerAddress7.Text = "TextBox3"
        Me.txtCutomerAddress7.Top = 1.875!
        Me.txtCutomerAddress7.Visible = False
        Me.txtCutomerAddress7.Width = 0.2!
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ItemDescriptionBox, Me.txtPrice, Me.txtTax, Me.txtSuryo, Me.txtLineTotalMoney, Me.Line20, Me.Line21, Me.Line22, Me.Line24, Me.Line25, Me.Line26, Me.Line27, Me.Line28, Me.txtMaxPages, Me.txtPages, Me.txtBlcNo, Me.labelHyoukabanInfoDtl, Me.txtDtlGhBrake, Me.TextBox1})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'ItemDescriptionBox
        '
        Me.ItemDescriptionBox.Border.BottomColor = System.Drawing.Color.Black
        Me.ItemDescriptionBox.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ItemDescriptionBox.Border.LeftColor = System.Drawing.Color.Black
        Me.ItemDescriptionBox.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ItemDescriptionBox.Border.RightColor = System.Drawing.Color.Black
        Me.ItemDescriptionBox.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ItemDescriptionBox.Border.TopColor = System.Drawing.Color.Black
        Me.ItemDescriptionBox.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ItemDescriptionBox.CanGrow = False
        Me.ItemDescriptionBox.Height = 0.2!
        Me.ItemDescriptionBox.Left = 0.1!
        Me.ItemDescriptionBox.MultiLine = False
        Me.ItemDescriptionBox.Name = "txtNaiyo"
        Me.ItemDescriptionBox.Style = "background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ 明朝; white-space: no" &
    "wrap; vertical-align: middle; "
        Me.ItemDescriptionBox.Text = "1234567890123456789012345678901234567890123456789012345678901234567890123456789" &
    "0"
        Me.ItemDescriptionBox.Top = 0.0!
        Me.ItemDescriptionBox.Width = 4.35!
        '
        'txtPrice
        '
        Me.txtPrice.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.Border.RightColor = System.Drawing.Color.Black
        Me.txtPrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.Border.TopColor = System.Drawing.Color.Black
        Me.txtPrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPrice.CanGrow = False
        Me.txtPrice.Height = 0.2!
        Me.txtPrice.Left = 4.45!
        Me.txtPrice.MultiLine = False
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝;" &
    " white-space: nowrap; vertical-align: middle; "
        Me.txtPrice.Text = "34,567,890"
        Me.txtPrice.Top = 0.0!
        Me.txtPrice.Width = 0.75!
        '
        'txtTax
        '
        Me.txtTax.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTax.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTax.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.Border.RightColor = System.Drawing.Color.Black
        Me.txtTax.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.Border.TopColor = System.Drawing.Color.Black
        Me.txtTax.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTax.CanGrow = False
        Me.txtTax.Height = 0.2!
        Me.txtTax.Left = 6.7!
        Me.txtTax.MultiLine = False
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Style = "text-align: center; background-color: White; font-size: 9pt; font-family: ＭＳ 明朝; " &
    "white-space: nowrap; vertical-align: middle; "
        Me.txtTax.Text = "TextBox1"
        Me.txtTax.Top = 0.0!
        Me.txtTax.Width = 0.2!
        '
        'txtSuryo
        '
        Me.txtSuryo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.RightColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.Border.TopColor = System.Drawing.Color.Black
        Me.txtSuryo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSuryo.CanGrow = False
        Me.txtSuryo.Height = 0.2!
        Me.txtSuryo.Left = 5.2!
        Me.txtSuryo.MultiLine = False
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝;" &
    " white-space: nowrap; vertical-align: middle; "
        Me.txtSuryo.Text = "34,567,890"
        Me.txtSuryo.Top = 0.0!
        Me.txtSuryo.Width = 0.75!
        '
        'txtLineTotalMoney
        '
        Me.txtLineTotalMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.Border.RightColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.Border.TopColor = System.Drawing.Color.Black
        Me.txtLineTotalMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLineTotalMoney.CanGrow = False
        Me.txtLineTotalMoney.Height = 0.2!
        Me.txtLineTotalMoney.Left = 5.95!
        Me.txtLineTotalMoney.MultiLine = False
        Me.txtLineTotalMoney.Name = "txtLineTotalMoney"
        Me.txtLineTotalMoney.Style = "text-align: right; background-color: White; font-size: 10pt; font-family: ＭＳ 明朝;" &
    " white-space: nowrap; vertical-align: middle; "
        Me.txtLineTotalMoney.Text = "34,567,890"
        Me.txtLineTotalMoney.Top = 0.0!
        Me.txtLineTotalMoney.Width = 0.75!
        '
        'Line20
        '
        Me.Line20.Border.BottomColor = System.Drawing.Color.Black
        Me.Line20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.LeftColor = System.Drawing.Color.Black
        Me.Line20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.RightColor = System.Drawing.Color.Black
        Me.Line20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.TopColor = System.Drawing.Color.Black
        Me.Line20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Height = 0.0!
        Me.Line20.Left = 0.1!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 0.0!
        Me.Line20.Width = 6.8!
        Me.Line20.X1 = 0.1!
        Me.Line20.X2 = 6.9!
        Me.Line20.Y1 = 0.0!
        Me.Line20.Y2 = 0.0!
        '
        'Line21
        '
        Me.Line21.Border.BottomColor = System.Drawing.Color.Black
        Me.Line21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.LeftColor = System.Drawing.Color.Black
        Me.Line21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.RightColor = System.Drawing.Color.Black
        Me.Line21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.TopColor = System.Drawing.Color.Black
        Me.Line21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Height = 0.0!
        Me.Line21.Left = 0.1!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 0.2!
        Me.Line21.Width = 6.8!
        Me.Line21.X1 = 0.1!
        Me.Line21.X2 = 6.9!
        Me.Line21.Y1 = 0.2!
        Me.Line21.Y2 = 0.2!
        '
        'Line22
        '
        Me.Line22.Border.BottomColor = System.Drawing.Color.Black
        Me.Line22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.LeftColor = System.Drawing.Color.Black
        Me.Line22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.RightColor = System.Drawing.Color.Black
        Me.Line22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.TopColor = System.Drawing.Color.Black
        Me.Line22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Height = 0.2!
        Me.Line22.Left = 0.1!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 0.0!
        Me.Line22.Width = 0.0!
        Me.Line22.X1 = 0.1!
        Me.Line22.X2 = 0.1!
        Me.Line22.Y1 = 0.0!
        Me.Line22.Y2 = 0.2!
        '
        'Line24
        '
        Me.Line24.Border.BottomColor = System.Drawing.Color.Black
        Me.Line24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.LeftColor = System.Drawing.Color.Black
        Me.Line24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.RightColor = System.Drawing.Color.Black
        Me.Line24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.TopColor = System.Drawing.Color.Black
        Me.Line24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Height = 0.2!
        Me.Line24.Left = 4.45!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 0.0!
        Me.Line24.Width = 0.0!
        Me.Line24.X1 = 4.45!
        Me.Line24.X2 = 4.45!
        Me.Line24.Y1 = 0.0!
        Me.Line24.Y2 = 0.2!
        '
        'Line25
        '
        Me.Line25.Border.BottomColor = System.Drawing.Color.Black
        Me.Line25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.LeftColor = System.Drawing.Color.Black
        Me.Line25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.RightColor = System.Drawing.Color.Black
        Me.Line25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.TopColor = System.Drawing.Color.Black
        Me.Line25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Height = 0.2!
        Me.Line25.Left = 5.2!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 0.0!
        Me.Line25.Width = 0.0!
        Me.Line25.X1 = 5.2!
        Me.Line25.X2 = 5.2!
        Me.Line25.Y1 = 0.0!
        Me.Line25.Y2 = 0.2!
        '
        'Line26
        '
        Me.Line26.Border.BottomColor = System.Drawing.Color.Black
        Me.Line26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.LeftColor = System.Drawing.Color.Black
        Me.Line26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.RightColor = System.Drawing.Color.Black
        Me.Line26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.TopColor = System.Drawing.Color.Black
        Me.Line26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Height = 0.2!
        Me.Line26.Left = 5.95!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 0.0!
        Me.Line26.Width = 0.0!
        Me.Line26.X1 = 5.95!
        Me.Line26.X2 = 5.95!
        Me.Line26.Y1 = 0.0!
        Me.Line26.Y2 = 0.2!
        '
        'Line27
        '
        Me.Line27.Border.BottomColor = System.Drawing.Color.Black
        Me.Line27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.LeftColor = System.Drawing.Color.Black
        Me.Line27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.RightColor = System.Drawing.Color.Black
        Me.Line27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.TopColor = System.Drawing.Color.Black
        Me.Line27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Height = 0.2!
        Me.Line27.Left = 6.7!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 0.0!
        Me.Line27.Width = 0.0!
        Me.Line27.X1 = 6.7!
        Me.Line27.X2 = 6.7!
        Me.Line27.Y1 = 0.0!
        Me.Line27.Y2 = 0.2!
        '
        'Line28
        '
        Me.Line28.Border.BottomColor = System.Drawing.Color.Black
    End Sub

End Class
