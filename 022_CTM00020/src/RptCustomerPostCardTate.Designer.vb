<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RptCustomerPostCardTate
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'ActiveReport はコンポーネント デザイナの破棄メソッドをオーバーライドして、
    ' 指定されたコンポーネントのリストをクリーンアップします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'データ行セクションで必要です。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'メモ: 以下のプロシージャは Active Report デザイナで必要です。
    ' Active Report デザイナを使用して変更してください。
    ' コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RptCustomerPostCardTate))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.labelHyoukabanInfo01 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_1 = New DataDynamics.ActiveReports.Label()
        Me.txtYobiMemo1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtYobiMemo2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtYobiMemo3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtYobiMemo4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtYobiMemo5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtCustomerCD = New DataDynamics.ActiveReports.TextBox()
        Me.txtAdress1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPostNo = New DataDynamics.ActiveReports.TextBox()
        Me.txtAdress2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtAdress3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtAdress4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtAdress5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtCutomerName1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtCutomerName2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtCutomerName3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtCutomerName4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtCutomerName5 = New DataDynamics.ActiveReports.TextBox()
        Me.lblPn1 = New DataDynamics.ActiveReports.Label()
        Me.lblPn2 = New DataDynamics.ActiveReports.Label()
        Me.lblPn3 = New DataDynamics.ActiveReports.Label()
        Me.lblPn4 = New DataDynamics.ActiveReports.Label()
        Me.lblPn5 = New DataDynamics.ActiveReports.Label()
        Me.lblPn6 = New DataDynamics.ActiveReports.Label()
        Me.lblPn7 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_2 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_3 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_4 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_5 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_6 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_11 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_9 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_10 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_8 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_7 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_12 = New DataDynamics.ActiveReports.Label()
        Me.lblAtena20_13 = New DataDynamics.ActiveReports.Label()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.txtGH_CustomerCd = New DataDynamics.ActiveReports.TextBox()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        CType(Me.labelHyoukabanInfo01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYobiMemo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdress5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCutomerName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPn7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAtena20_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGH_CustomerCd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.labelHyoukabanInfo01, Me.lblAtena20_1, Me.txtYobiMemo1, Me.txtYobiMemo2, Me.txtYobiMemo3, Me.txtYobiMemo4, Me.txtYobiMemo5, Me.txtCustomerCD, Me.txtAdress1, Me.txtPostNo, Me.txtAdress2, Me.txtAdress3, Me.txtAdress4, Me.txtAdress5, Me.txtCutomerName1, Me.txtCutomerName2, Me.txtCutomerName3, Me.txtCutomerName4, Me.txtCutomerName5, Me.lblPn1, Me.lblPn2, Me.lblPn3, Me.lblPn4, Me.lblPn5, Me.lblPn6, Me.lblPn7, Me.lblAtena20_2, Me.lblAtena20_3, Me.lblAtena20_4, Me.lblAtena20_5, Me.lblAtena20_6, Me.lblAtena20_11, Me.lblAtena20_9, Me.lblAtena20_10, Me.lblAtena20_8, Me.lblAtena20_7, Me.lblAtena20_12, Me.lblAtena20_13})
        Me.Detail.Height = 5.2!
        Me.Detail.Name = "Detail"
        '
        'labelHyoukabanInfo01
        '
        Me.labelHyoukabanInfo01.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo01.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo01.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo01.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo01.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo01.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo01.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo01.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo01.Height = 0.5!
        Me.labelHyoukabanInfo01.HyperLink = Nothing
        Me.labelHyoukabanInfo01.Left = 0.0!
        Me.labelHyoukabanInfo01.Name = "labelHyoukabanInfo01"
        Me.labelHyoukabanInfo01.Style = "color: DarkGray; text-align: center; font-weight: normal; font-size: 100pt; font-" & _
            "family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo01.Text = "評価版"
        Me.labelHyoukabanInfo01.Top = 0.0!
        Me.labelHyoukabanInfo01.Width = 0.5!
        '
        'lblAtena20_1
        '
        Me.lblAtena20_1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_1.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_1.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_1.Height = 4.05!
        Me.lblAtena20_1.HyperLink = Nothing
        Me.lblAtena20_1.Left = 3.25!
        Me.lblAtena20_1.Name = "lblAtena20_1"
        Me.lblAtena20_1.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_1.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_1.Top = 0.65!
        Me.lblAtena20_1.Width = 0.25!
        '
        'txtYobiMemo1
        '
        Me.txtYobiMemo1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo1.Height = 0.25!
        Me.txtYobiMemo1.Left = 0.8125!
        Me.txtYobiMemo1.Name = "txtYobiMemo1"
        Me.txtYobiMemo1.Style = "color: Red; "
        Me.txtYobiMemo1.Text = "TextBox1"
        Me.txtYobiMemo1.Top = 4.9375!
        Me.txtYobiMemo1.Visible = False
        Me.txtYobiMemo1.Width = 0.25!
        '
        'txtYobiMemo2
        '
        Me.txtYobiMemo2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo2.Height = 0.25!
        Me.txtYobiMemo2.Left = 1.0625!
        Me.txtYobiMemo2.Name = "txtYobiMemo2"
        Me.txtYobiMemo2.Style = "color: Red; "
        Me.txtYobiMemo2.Text = "TextBox1"
        Me.txtYobiMemo2.Top = 4.9375!
        Me.txtYobiMemo2.Visible = False
        Me.txtYobiMemo2.Width = 0.25!
        '
        'txtYobiMemo3
        '
        Me.txtYobiMemo3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo3.Height = 0.25!
        Me.txtYobiMemo3.Left = 1.3125!
        Me.txtYobiMemo3.Name = "txtYobiMemo3"
        Me.txtYobiMemo3.Style = "color: Red; "
        Me.txtYobiMemo3.Text = "TextBox1"
        Me.txtYobiMemo3.Top = 4.9375!
        Me.txtYobiMemo3.Visible = False
        Me.txtYobiMemo3.Width = 0.25!
        '
        'txtYobiMemo4
        '
        Me.txtYobiMemo4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo4.Height = 0.25!
        Me.txtYobiMemo4.Left = 1.5625!
        Me.txtYobiMemo4.Name = "txtYobiMemo4"
        Me.txtYobiMemo4.Style = "color: Red; "
        Me.txtYobiMemo4.Text = "TextBox1"
        Me.txtYobiMemo4.Top = 4.9375!
        Me.txtYobiMemo4.Visible = False
        Me.txtYobiMemo4.Width = 0.25!
        '
        'txtYobiMemo5
        '
        Me.txtYobiMemo5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo5.Height = 0.25!
        Me.txtYobiMemo5.Left = 1.8125!
        Me.txtYobiMemo5.Name = "txtYobiMemo5"
        Me.txtYobiMemo5.Style = "color: Red; "
        Me.txtYobiMemo5.Text = "txtYobiMemo5"
        Me.txtYobiMemo5.Top = 4.9375!
        Me.txtYobiMemo5.Visible = False
        Me.txtYobiMemo5.Width = 0.25!
        '
        'txtCustomerCD
        '
        Me.txtCustomerCD.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD.Height = 0.25!
        Me.txtCustomerCD.Left = 0.5625!
        Me.txtCustomerCD.Name = "txtCustomerCD"
        Me.txtCustomerCD.Style = "color: Red; "
        Me.txtCustomerCD.Text = "TextBox1"
        Me.txtCustomerCD.Top = 4.625!
        Me.txtCustomerCD.Visible = False
        Me.txtCustomerCD.Width = 0.25!
        '
        'txtAdress1
        '
        Me.txtAdress1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAdress1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAdress1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress1.Border.RightColor = System.Drawing.Color.Black
        Me.txtAdress1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress1.Border.TopColor = System.Drawing.Color.Black
        Me.txtAdress1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress1.Height = 0.25!
        Me.txtAdress1.Left = 1.0625!
        Me.txtAdress1.Name = "txtAdress1"
        Me.txtAdress1.Style = "color: Red; "
        Me.txtAdress1.Text = "TextBox1"
        Me.txtAdress1.Top = 4.625!
        Me.txtAdress1.Visible = False
        Me.txtAdress1.Width = 0.25!
        '
        'txtPostNo
        '
        Me.txtPostNo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Border.RightColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Border.TopColor = System.Drawing.Color.Black
        Me.txtPostNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPostNo.Height = 0.25!
        Me.txtPostNo.Left = 0.8125!
        Me.txtPostNo.Name = "txtPostNo"
        Me.txtPostNo.Style = "color: Red; "
        Me.txtPostNo.Text = "TextBox1"
        Me.txtPostNo.Top = 4.625!
        Me.txtPostNo.Visible = False
        Me.txtPostNo.Width = 0.25!
        '
        'txtAdress2
        '
        Me.txtAdress2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAdress2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAdress2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress2.Border.RightColor = System.Drawing.Color.Black
        Me.txtAdress2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress2.Border.TopColor = System.Drawing.Color.Black
        Me.txtAdress2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress2.Height = 0.25!
        Me.txtAdress2.Left = 1.3125!
        Me.txtAdress2.Name = "txtAdress2"
        Me.txtAdress2.Style = "color: Red; "
        Me.txtAdress2.Text = "TextBox1"
        Me.txtAdress2.Top = 4.625!
        Me.txtAdress2.Visible = False
        Me.txtAdress2.Width = 0.25!
        '
        'txtAdress3
        '
        Me.txtAdress3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAdress3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAdress3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress3.Border.RightColor = System.Drawing.Color.Black
        Me.txtAdress3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress3.Border.TopColor = System.Drawing.Color.Black
        Me.txtAdress3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress3.Height = 0.25!
        Me.txtAdress3.Left = 1.5625!
        Me.txtAdress3.Name = "txtAdress3"
        Me.txtAdress3.Style = "color: Red; "
        Me.txtAdress3.Text = "TextBox1"
        Me.txtAdress3.Top = 4.625!
        Me.txtAdress3.Visible = False
        Me.txtAdress3.Width = 0.25!
        '
        'txtAdress4
        '
        Me.txtAdress4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAdress4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAdress4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress4.Border.RightColor = System.Drawing.Color.Black
        Me.txtAdress4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress4.Border.TopColor = System.Drawing.Color.Black
        Me.txtAdress4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress4.Height = 0.25!
        Me.txtAdress4.Left = 1.8125!
        Me.txtAdress4.Name = "txtAdress4"
        Me.txtAdress4.Style = "color: Red; "
        Me.txtAdress4.Text = "TextBox1"
        Me.txtAdress4.Top = 4.625!
        Me.txtAdress4.Visible = False
        Me.txtAdress4.Width = 0.25!
        '
        'txtAdress5
        '
        Me.txtAdress5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtAdress5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtAdress5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress5.Border.RightColor = System.Drawing.Color.Black
        Me.txtAdress5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress5.Border.TopColor = System.Drawing.Color.Black
        Me.txtAdress5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAdress5.Height = 0.25!
        Me.txtAdress5.Left = 2.0625!
        Me.txtAdress5.Name = "txtAdress5"
        Me.txtAdress5.Style = "color: Red; "
        Me.txtAdress5.Text = "TextBox1"
        Me.txtAdress5.Top = 4.625!
        Me.txtAdress5.Visible = False
        Me.txtAdress5.Width = 0.25!
        '
        'txtCutomerName1
        '
        Me.txtCutomerName1.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName1.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName1.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName1.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName1.Height = 0.25!
        Me.txtCutomerName1.Left = 2.3125!
        Me.txtCutomerName1.Name = "txtCutomerName1"
        Me.txtCutomerName1.Style = "color: Red; "
        Me.txtCutomerName1.Text = "TextBox1"
        Me.txtCutomerName1.Top = 4.625!
        Me.txtCutomerName1.Visible = False
        Me.txtCutomerName1.Width = 0.25!
        '
        'txtCutomerName2
        '
        Me.txtCutomerName2.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName2.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName2.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName2.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName2.Height = 0.25!
        Me.txtCutomerName2.Left = 2.5625!
        Me.txtCutomerName2.Name = "txtCutomerName2"
        Me.txtCutomerName2.Style = "color: Red; "
        Me.txtCutomerName2.Text = "TextBox1"
        Me.txtCutomerName2.Top = 4.625!
        Me.txtCutomerName2.Visible = False
        Me.txtCutomerName2.Width = 0.25!
        '
        'txtCutomerName3
        '
        Me.txtCutomerName3.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName3.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName3.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName3.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName3.Height = 0.25!
        Me.txtCutomerName3.Left = 2.8125!
        Me.txtCutomerName3.Name = "txtCutomerName3"
        Me.txtCutomerName3.Style = "color: Red; "
        Me.txtCutomerName3.Text = "TextBox1"
        Me.txtCutomerName3.Top = 4.625!
        Me.txtCutomerName3.Visible = False
        Me.txtCutomerName3.Width = 0.25!
        '
        'txtCutomerName4
        '
        Me.txtCutomerName4.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName4.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName4.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName4.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName4.Height = 0.25!
        Me.txtCutomerName4.Left = 3.0625!
        Me.txtCutomerName4.Name = "txtCutomerName4"
        Me.txtCutomerName4.Style = "color: Red; "
        Me.txtCutomerName4.Text = "TextBox1"
        Me.txtCutomerName4.Top = 4.625!
        Me.txtCutomerName4.Visible = False
        Me.txtCutomerName4.Width = 0.25!
        '
        'txtCutomerName5
        '
        Me.txtCutomerName5.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCutomerName5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName5.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCutomerName5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName5.Border.RightColor = System.Drawing.Color.Black
        Me.txtCutomerName5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName5.Border.TopColor = System.Drawing.Color.Black
        Me.txtCutomerName5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCutomerName5.Height = 0.25!
        Me.txtCutomerName5.Left = 3.3125!
        Me.txtCutomerName5.Name = "txtCutomerName5"
        Me.txtCutomerName5.Style = "color: Red; "
        Me.txtCutomerName5.Text = "TextBox1"
        Me.txtCutomerName5.Top = 4.625!
        Me.txtCutomerName5.Visible = False
        Me.txtCutomerName5.Width = 0.25!
        '
        'lblPn1
        '
        Me.lblPn1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn1.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn1.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn1.Height = 0.3125!
        Me.lblPn1.HyperLink = Nothing
        Me.lblPn1.Left = 1.515745!
        Me.lblPn1.Name = "lblPn1"
        Me.lblPn1.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn1.Text = "8"
        Me.lblPn1.Top = 0.2!
        Me.lblPn1.Width = 0.23!
        '
        'lblPn2
        '
        Me.lblPn2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn2.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn2.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn2.Height = 0.3125!
        Me.lblPn2.HyperLink = Nothing
        Me.lblPn2.Left = 1.81102!
        Me.lblPn2.Name = "lblPn2"
        Me.lblPn2.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn2.Text = "8"
        Me.lblPn2.Top = 0.2!
        Me.lblPn2.Width = 0.23!
        '
        'lblPn3
        '
        Me.lblPn3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn3.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn3.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn3.Height = 0.3125!
        Me.lblPn3.HyperLink = Nothing
        Me.lblPn3.Left = 2.094484!
        Me.lblPn3.Name = "lblPn3"
        Me.lblPn3.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn3.Text = "8"
        Me.lblPn3.Top = 0.2!
        Me.lblPn3.Width = 0.23!
        '
        'lblPn4
        '
        Me.lblPn4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn4.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn4.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn4.Height = 0.3125!
        Me.lblPn4.HyperLink = Nothing
        Me.lblPn4.Left = 2.381885!
        Me.lblPn4.Name = "lblPn4"
        Me.lblPn4.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn4.Text = "8"
        Me.lblPn4.Top = 0.2!
        Me.lblPn4.Width = 0.23!
        '
        'lblPn5
        '
        Me.lblPn5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn5.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn5.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn5.Height = 0.3125!
        Me.lblPn5.HyperLink = Nothing
        Me.lblPn5.Left = 2.653538!
        Me.lblPn5.Name = "lblPn5"
        Me.lblPn5.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn5.Text = "8"
        Me.lblPn5.Top = 0.2!
        Me.lblPn5.Width = 0.23!
        '
        'lblPn6
        '
        Me.lblPn6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn6.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn6.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn6.Height = 0.3125!
        Me.lblPn6.HyperLink = Nothing
        Me.lblPn6.Left = 2.921254!
        Me.lblPn6.Name = "lblPn6"
        Me.lblPn6.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn6.Text = "8"
        Me.lblPn6.Top = 0.2!
        Me.lblPn6.Width = 0.23!
        '
        'lblPn7
        '
        Me.lblPn7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPn7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPn7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn7.Border.RightColor = System.Drawing.Color.Black
        Me.lblPn7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn7.Border.TopColor = System.Drawing.Color.Black
        Me.lblPn7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblPn7.Height = 0.3125!
        Me.lblPn7.HyperLink = Nothing
        Me.lblPn7.Left = 3.185033!
        Me.lblPn7.Name = "lblPn7"
        Me.lblPn7.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ Ｐ明朝; v" & _
            "ertical-align: middle; "
        Me.lblPn7.Text = "8"
        Me.lblPn7.Top = 0.2!
        Me.lblPn7.Width = 0.23!
        '
        'lblAtena20_2
        '
        Me.lblAtena20_2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_2.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_2.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_2.Height = 4.05!
        Me.lblAtena20_2.HyperLink = Nothing
        Me.lblAtena20_2.Left = 3.0!
        Me.lblAtena20_2.Name = "lblAtena20_2"
        Me.lblAtena20_2.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_2.Text = resources.GetString("lblAtena20_2.Text")
        Me.lblAtena20_2.Top = 0.65!
        Me.lblAtena20_2.Width = 0.25!
        '
        'lblAtena20_3
        '
        Me.lblAtena20_3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_3.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_3.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_3.Height = 4.05!
        Me.lblAtena20_3.HyperLink = Nothing
        Me.lblAtena20_3.Left = 2.75!
        Me.lblAtena20_3.Name = "lblAtena20_3"
        Me.lblAtena20_3.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_3.Text = resources.GetString("lblAtena20_3.Text")
        Me.lblAtena20_3.Top = 0.65!
        Me.lblAtena20_3.Width = 0.25!
        '
        'lblAtena20_4
        '
        Me.lblAtena20_4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_4.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_4.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_4.Height = 4.05!
        Me.lblAtena20_4.HyperLink = Nothing
        Me.lblAtena20_4.Left = 2.5!
        Me.lblAtena20_4.Name = "lblAtena20_4"
        Me.lblAtena20_4.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_4.Text = resources.GetString("lblAtena20_4.Text")
        Me.lblAtena20_4.Top = 0.65!
        Me.lblAtena20_4.Width = 0.25!
        '
        'lblAtena20_5
        '
        Me.lblAtena20_5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_5.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_5.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_5.Height = 4.05!
        Me.lblAtena20_5.HyperLink = Nothing
        Me.lblAtena20_5.Left = 2.25!
        Me.lblAtena20_5.Name = "lblAtena20_5"
        Me.lblAtena20_5.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_5.Text = resources.GetString("lblAtena20_5.Text")
        Me.lblAtena20_5.Top = 0.65!
        Me.lblAtena20_5.Width = 0.25!
        '
        'lblAtena20_6
        '
        Me.lblAtena20_6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_6.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_6.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_6.Height = 4.05!
        Me.lblAtena20_6.HyperLink = Nothing
        Me.lblAtena20_6.Left = 2.0!
        Me.lblAtena20_6.Name = "lblAtena20_6"
        Me.lblAtena20_6.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_6.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_6.Top = 0.65!
        Me.lblAtena20_6.Width = 0.25!
        '
        'lblAtena20_11
        '
        Me.lblAtena20_11.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_11.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_11.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_11.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_11.Height = 4.05!
        Me.lblAtena20_11.HyperLink = Nothing
        Me.lblAtena20_11.Left = 0.75!
        Me.lblAtena20_11.Name = "lblAtena20_11"
        Me.lblAtena20_11.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_11.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_11.Top = 0.65!
        Me.lblAtena20_11.Width = 0.25!
        '
        'lblAtena20_9
        '
        Me.lblAtena20_9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_9.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_9.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_9.Height = 4.05!
        Me.lblAtena20_9.HyperLink = Nothing
        Me.lblAtena20_9.Left = 1.25!
        Me.lblAtena20_9.Name = "lblAtena20_9"
        Me.lblAtena20_9.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_9.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_9.Top = 0.65!
        Me.lblAtena20_9.Width = 0.25!
        '
        'lblAtena20_10
        '
        Me.lblAtena20_10.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_10.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_10.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_10.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_10.Height = 4.05!
        Me.lblAtena20_10.HyperLink = Nothing
        Me.lblAtena20_10.Left = 1.0!
        Me.lblAtena20_10.Name = "lblAtena20_10"
        Me.lblAtena20_10.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_10.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_10.Top = 0.65!
        Me.lblAtena20_10.Width = 0.25!
        '
        'lblAtena20_8
        '
        Me.lblAtena20_8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_8.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_8.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_8.Height = 4.05!
        Me.lblAtena20_8.HyperLink = Nothing
        Me.lblAtena20_8.Left = 1.5!
        Me.lblAtena20_8.Name = "lblAtena20_8"
        Me.lblAtena20_8.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_8.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_8.Top = 0.65!
        Me.lblAtena20_8.Width = 0.25!
        '
        'lblAtena20_7
        '
        Me.lblAtena20_7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_7.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_7.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_7.Height = 4.05!
        Me.lblAtena20_7.HyperLink = Nothing
        Me.lblAtena20_7.Left = 1.75!
        Me.lblAtena20_7.Name = "lblAtena20_7"
        Me.lblAtena20_7.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_7.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_7.Top = 0.65!
        Me.lblAtena20_7.Width = 0.25!
        '
        'lblAtena20_12
        '
        Me.lblAtena20_12.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_12.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_12.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_12.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_12.Height = 4.05!
        Me.lblAtena20_12.HyperLink = Nothing
        Me.lblAtena20_12.Left = 0.5!
        Me.lblAtena20_12.Name = "lblAtena20_12"
        Me.lblAtena20_12.Style = "text-align: center; font-weight: normal; font-size: 14pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_12.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_12.Top = 0.65!
        Me.lblAtena20_12.Width = 0.25!
        '
        'lblAtena20_13
        '
        Me.lblAtena20_13.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAtena20_13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_13.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAtena20_13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_13.Border.RightColor = System.Drawing.Color.Black
        Me.lblAtena20_13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_13.Border.TopColor = System.Drawing.Color.Black
        Me.lblAtena20_13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAtena20_13.Height = 4.05!
        Me.lblAtena20_13.HyperLink = Nothing
        Me.lblAtena20_13.Left = 0.0!
        Me.lblAtena20_13.Name = "lblAtena20_13"
        Me.lblAtena20_13.Style = "text-align: center; font-weight: normal; font-size: 22pt; font-family: ＭＳ 明朝; ve" & _
            "rtical-align: top; "
        Me.lblAtena20_13.Text = "壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十壱弐参四五六七八九十"
        Me.lblAtena20_13.Top = 0.65!
        Me.lblAtena20_13.Width = 0.3!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtGH_CustomerCd})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtGH_CustomerCd
        '
        Me.txtGH_CustomerCd.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGH_CustomerCd.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_CustomerCd.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGH_CustomerCd.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_CustomerCd.Border.RightColor = System.Drawing.Color.Black
        Me.txtGH_CustomerCd.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_CustomerCd.Border.TopColor = System.Drawing.Color.Black
        Me.txtGH_CustomerCd.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGH_CustomerCd.Height = 0.25!
        Me.txtGH_CustomerCd.Left = 0.0!
        Me.txtGH_CustomerCd.Name = "txtGH_CustomerCd"
        Me.txtGH_CustomerCd.Style = "color: Red; "
        Me.txtGH_CustomerCd.Text = "txtYobiMemo5"
        Me.txtGH_CustomerCd.Top = 0.0!
        Me.txtGH_CustomerCd.Visible = False
        Me.txtGH_CustomerCd.Width = 0.25!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'RptCustomerPostCardTate
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.7!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color:" & _
                    " Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.labelHyoukabanInfo01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYobiMemo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdress5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCutomerName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPn7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAtena20_13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGH_CustomerCd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents labelHyoukabanInfo01 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_1 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtYobiMemo1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAdress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPostNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAdress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAdress3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAdress4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAdress5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblPn1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPn2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPn3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPn4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPn5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPn6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPn7 As DataDynamics.ActiveReports.Label
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents txtGH_CustomerCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblAtena20_2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_11 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_10 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_12 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAtena20_13 As DataDynamics.ActiveReports.Label
End Class
