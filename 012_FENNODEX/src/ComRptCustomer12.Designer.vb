<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptCustomer12
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'Form は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'ActiveReports.NET デザイナーで必要です。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'メモ: 以下のプロシージャは ActiveReports デザイナーで必要です。
    'ActiveReports デザイナーを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComRptCustomer12))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblSheet1 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo01 = New DataDynamics.ActiveReports.Label
        Me.lblSheet2 = New DataDynamics.ActiveReports.Label
        Me.lblSheet3 = New DataDynamics.ActiveReports.Label
        Me.lblSheet4 = New DataDynamics.ActiveReports.Label
        Me.lblSheet5 = New DataDynamics.ActiveReports.Label
        Me.lblSheet6 = New DataDynamics.ActiveReports.Label
        Me.lblSheet7 = New DataDynamics.ActiveReports.Label
        Me.lblSheet8 = New DataDynamics.ActiveReports.Label
        Me.lblSheet9 = New DataDynamics.ActiveReports.Label
        Me.lblSheetA = New DataDynamics.ActiveReports.Label
        Me.lblSheetC = New DataDynamics.ActiveReports.Label
        Me.lblSheetB = New DataDynamics.ActiveReports.Label
        Me.txtPageID = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD01 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD02 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD03 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD04 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD05 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD06 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD07 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD08 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD09 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD10 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD11 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD12 = New DataDynamics.ActiveReports.TextBox
        Me.labelHyoukabanInfo02 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo03 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo04 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo05 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo06 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo07 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo08 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo09 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo10 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo11 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo12 = New DataDynamics.ActiveReports.Label
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtPageID_GH = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.lblSheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheet9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheetA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheetC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSheetB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerCD12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageID_GH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblSheetB, Me.lblSheetC, Me.lblSheetA, Me.lblSheet9, Me.lblSheet8, Me.lblSheet7, Me.lblSheet5, Me.lblSheet6, Me.lblSheet4, Me.lblSheet2, Me.lblSheet1, Me.lblSheet3, Me.labelHyoukabanInfo01, Me.txtPageID, Me.txtCustomerCD01, Me.txtCustomerCD02, Me.txtCustomerCD03, Me.txtCustomerCD04, Me.txtCustomerCD05, Me.txtCustomerCD06, Me.txtCustomerCD07, Me.txtCustomerCD08, Me.txtCustomerCD09, Me.txtCustomerCD10, Me.txtCustomerCD11, Me.txtCustomerCD12, Me.labelHyoukabanInfo02, Me.labelHyoukabanInfo03, Me.labelHyoukabanInfo04, Me.labelHyoukabanInfo05, Me.labelHyoukabanInfo06, Me.labelHyoukabanInfo07, Me.labelHyoukabanInfo08, Me.labelHyoukabanInfo09, Me.labelHyoukabanInfo10, Me.labelHyoukabanInfo11, Me.labelHyoukabanInfo12})
        Me.Detail.Height = 10.0!
        Me.Detail.Name = "Detail"
        '
        'lblSheet1
        '
        Me.lblSheet1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet1.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet1.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet1.Height = 1.6!
        Me.lblSheet1.HyperLink = Nothing
        Me.lblSheet1.Left = 0.0!
        Me.lblSheet1.Name = "lblSheet1"
        Me.lblSheet1.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet1.Text = resources.GetString("lblSheet1.Text")
        Me.lblSheet1.Top = 0.0!
        Me.lblSheet1.Width = 3.2!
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
        Me.labelHyoukabanInfo01.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo01.Text = "評価版"
        Me.labelHyoukabanInfo01.Top = 0.0!
        Me.labelHyoukabanInfo01.Width = 0.5!
        '
        'lblSheet2
        '
        Me.lblSheet2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet2.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet2.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet2.Height = 1.6!
        Me.lblSheet2.HyperLink = Nothing
        Me.lblSheet2.Left = 3.4!
        Me.lblSheet2.Name = "lblSheet2"
        Me.lblSheet2.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9pt; f" & _
            "ont-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet2.Text = resources.GetString("lblSheet2.Text")
        Me.lblSheet2.Top = 0.0!
        Me.lblSheet2.Width = 3.2!
        '
        'lblSheet3
        '
        Me.lblSheet3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet3.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet3.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet3.Height = 1.6!
        Me.lblSheet3.HyperLink = Nothing
        Me.lblSheet3.Left = 0.0!
        Me.lblSheet3.Name = "lblSheet3"
        Me.lblSheet3.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 10pt; " & _
            "font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet3.Text = resources.GetString("lblSheet3.Text")
        Me.lblSheet3.Top = 1.665!
        Me.lblSheet3.Width = 3.2!
        '
        'lblSheet4
        '
        Me.lblSheet4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet4.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet4.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet4.Height = 1.6!
        Me.lblSheet4.HyperLink = Nothing
        Me.lblSheet4.Left = 3.4!
        Me.lblSheet4.Name = "lblSheet4"
        Me.lblSheet4.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9pt; f" & _
            "ont-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet4.Text = resources.GetString("lblSheet4.Text")
        Me.lblSheet4.Top = 1.665!
        Me.lblSheet4.Width = 3.2!
        '
        'lblSheet5
        '
        Me.lblSheet5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet5.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet5.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet5.Height = 1.6!
        Me.lblSheet5.HyperLink = Nothing
        Me.lblSheet5.Left = 0.0!
        Me.lblSheet5.Name = "lblSheet5"
        Me.lblSheet5.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet5.Text = "H23"
        Me.lblSheet5.Top = 3.330702!
        Me.lblSheet5.Width = 3.2!
        '
        'lblSheet6
        '
        Me.lblSheet6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet6.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet6.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet6.Height = 1.6!
        Me.lblSheet6.HyperLink = Nothing
        Me.lblSheet6.Left = 3.4!
        Me.lblSheet6.Name = "lblSheet6"
        Me.lblSheet6.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 11.25p" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet6.Text = resources.GetString("lblSheet6.Text")
        Me.lblSheet6.Top = 3.330702!
        Me.lblSheet6.Width = 3.2!
        '
        'lblSheet7
        '
        Me.lblSheet7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet7.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet7.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet7.Height = 1.6!
        Me.lblSheet7.HyperLink = Nothing
        Me.lblSheet7.Left = 0.0!
        Me.lblSheet7.Name = "lblSheet7"
        Me.lblSheet7.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet7.Text = "H23"
        Me.lblSheet7.Top = 4.996053!
        Me.lblSheet7.Width = 3.2!
        '
        'lblSheet8
        '
        Me.lblSheet8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet8.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet8.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet8.Height = 1.6!
        Me.lblSheet8.HyperLink = Nothing
        Me.lblSheet8.Left = 3.4!
        Me.lblSheet8.Name = "lblSheet8"
        Me.lblSheet8.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet8.Text = "H23"
        Me.lblSheet8.Top = 4.996053!
        Me.lblSheet8.Width = 3.2!
        '
        'lblSheet9
        '
        Me.lblSheet9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheet9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheet9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet9.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheet9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet9.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheet9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheet9.Height = 1.6!
        Me.lblSheet9.HyperLink = Nothing
        Me.lblSheet9.Left = 0.0!
        Me.lblSheet9.Name = "lblSheet9"
        Me.lblSheet9.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheet9.Text = "H23"
        Me.lblSheet9.Top = 6.661404!
        Me.lblSheet9.Width = 3.2!
        '
        'lblSheetA
        '
        Me.lblSheetA.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheetA.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetA.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheetA.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetA.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheetA.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetA.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheetA.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetA.Height = 1.6!
        Me.lblSheetA.HyperLink = Nothing
        Me.lblSheetA.Left = 3.4!
        Me.lblSheetA.Name = "lblSheetA"
        Me.lblSheetA.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheetA.Text = "H23"
        Me.lblSheetA.Top = 6.661404!
        Me.lblSheetA.Width = 3.2!
        '
        'lblSheetC
        '
        Me.lblSheetC.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheetC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetC.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheetC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetC.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheetC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetC.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheetC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetC.Height = 1.6!
        Me.lblSheetC.HyperLink = Nothing
        Me.lblSheetC.Left = 3.4!
        Me.lblSheetC.Name = "lblSheetC"
        Me.lblSheetC.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheetC.Text = "H23"
        Me.lblSheetC.Top = 8.326755!
        Me.lblSheetC.Width = 3.2!
        '
        'lblSheetB
        '
        Me.lblSheetB.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSheetB.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetB.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSheetB.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetB.Border.RightColor = System.Drawing.Color.Black
        Me.lblSheetB.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetB.Border.TopColor = System.Drawing.Color.Black
        Me.lblSheetB.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSheetB.Height = 1.6!
        Me.lblSheetB.HyperLink = Nothing
        Me.lblSheetB.Left = 0.0!
        Me.lblSheetB.Name = "lblSheetB"
        Me.lblSheetB.Style = "text-align: left; font-weight: normal; background-color: White; font-size: 9.75po" & _
            "t; font-family: ＭＳ ゴシック; vertical-align: top; "
        Me.lblSheetB.Text = "H23"
        Me.lblSheetB.Top = 8.326755!
        Me.lblSheetB.Width = 3.2!
        '
        'txtPageID
        '
        Me.txtPageID.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPageID.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPageID.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Border.RightColor = System.Drawing.Color.Black
        Me.txtPageID.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Border.TopColor = System.Drawing.Color.Black
        Me.txtPageID.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID.Height = 0.25!
        Me.txtPageID.Left = 0.125!
        Me.txtPageID.Name = "txtPageID"
        Me.txtPageID.Style = "color: Red; "
        Me.txtPageID.Text = "TextBox1"
        Me.txtPageID.Top = 9.5625!
        Me.txtPageID.Visible = False
        Me.txtPageID.Width = 0.25!
        '
        'txtCustomerCD01
        '
        Me.txtCustomerCD01.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD01.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD01.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD01.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD01.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD01.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD01.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD01.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD01.Height = 0.25!
        Me.txtCustomerCD01.Left = 0.375!
        Me.txtCustomerCD01.Name = "txtCustomerCD01"
        Me.txtCustomerCD01.Style = "color: Red; "
        Me.txtCustomerCD01.Text = "TextBox1"
        Me.txtCustomerCD01.Top = 9.5625!
        Me.txtCustomerCD01.Visible = False
        Me.txtCustomerCD01.Width = 0.25!
        '
        'txtCustomerCD02
        '
        Me.txtCustomerCD02.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD02.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD02.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD02.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD02.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD02.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD02.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD02.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD02.Height = 0.25!
        Me.txtCustomerCD02.Left = 0.625!
        Me.txtCustomerCD02.Name = "txtCustomerCD02"
        Me.txtCustomerCD02.Style = "color: Red; "
        Me.txtCustomerCD02.Text = "TextBox1"
        Me.txtCustomerCD02.Top = 9.5625!
        Me.txtCustomerCD02.Visible = False
        Me.txtCustomerCD02.Width = 0.25!
        '
        'txtCustomerCD03
        '
        Me.txtCustomerCD03.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD03.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD03.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD03.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD03.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD03.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD03.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD03.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD03.Height = 0.25!
        Me.txtCustomerCD03.Left = 0.875!
        Me.txtCustomerCD03.Name = "txtCustomerCD03"
        Me.txtCustomerCD03.Style = "color: Red; "
        Me.txtCustomerCD03.Text = "TextBox1"
        Me.txtCustomerCD03.Top = 9.5625!
        Me.txtCustomerCD03.Visible = False
        Me.txtCustomerCD03.Width = 0.25!
        '
        'txtCustomerCD04
        '
        Me.txtCustomerCD04.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD04.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD04.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD04.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD04.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD04.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD04.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD04.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD04.Height = 0.25!
        Me.txtCustomerCD04.Left = 1.125!
        Me.txtCustomerCD04.Name = "txtCustomerCD04"
        Me.txtCustomerCD04.Style = "color: Red; "
        Me.txtCustomerCD04.Text = "TextBox1"
        Me.txtCustomerCD04.Top = 9.5625!
        Me.txtCustomerCD04.Visible = False
        Me.txtCustomerCD04.Width = 0.25!
        '
        'txtCustomerCD05
        '
        Me.txtCustomerCD05.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD05.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD05.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD05.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD05.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD05.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD05.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD05.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD05.Height = 0.25!
        Me.txtCustomerCD05.Left = 1.375!
        Me.txtCustomerCD05.Name = "txtCustomerCD05"
        Me.txtCustomerCD05.Style = "color: Red; "
        Me.txtCustomerCD05.Text = "TextBox1"
        Me.txtCustomerCD05.Top = 9.5625!
        Me.txtCustomerCD05.Visible = False
        Me.txtCustomerCD05.Width = 0.25!
        '
        'txtCustomerCD06
        '
        Me.txtCustomerCD06.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD06.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD06.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD06.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD06.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD06.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD06.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD06.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD06.Height = 0.25!
        Me.txtCustomerCD06.Left = 1.625!
        Me.txtCustomerCD06.Name = "txtCustomerCD06"
        Me.txtCustomerCD06.Style = "color: Red; "
        Me.txtCustomerCD06.Text = "TextBox1"
        Me.txtCustomerCD06.Top = 9.5625!
        Me.txtCustomerCD06.Visible = False
        Me.txtCustomerCD06.Width = 0.25!
        '
        'txtCustomerCD07
        '
        Me.txtCustomerCD07.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD07.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD07.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD07.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD07.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD07.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD07.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD07.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD07.Height = 0.25!
        Me.txtCustomerCD07.Left = 1.875!
        Me.txtCustomerCD07.Name = "txtCustomerCD07"
        Me.txtCustomerCD07.Style = "color: Red; "
        Me.txtCustomerCD07.Text = "TextBox1"
        Me.txtCustomerCD07.Top = 9.5625!
        Me.txtCustomerCD07.Visible = False
        Me.txtCustomerCD07.Width = 0.25!
        '
        'txtCustomerCD08
        '
        Me.txtCustomerCD08.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD08.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD08.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD08.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD08.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD08.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD08.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD08.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD08.Height = 0.25!
        Me.txtCustomerCD08.Left = 2.125!
        Me.txtCustomerCD08.Name = "txtCustomerCD08"
        Me.txtCustomerCD08.Style = "color: Red; "
        Me.txtCustomerCD08.Text = "TextBox1"
        Me.txtCustomerCD08.Top = 9.5625!
        Me.txtCustomerCD08.Visible = False
        Me.txtCustomerCD08.Width = 0.25!
        '
        'txtCustomerCD09
        '
        Me.txtCustomerCD09.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD09.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD09.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD09.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD09.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD09.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD09.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD09.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD09.Height = 0.25!
        Me.txtCustomerCD09.Left = 2.375!
        Me.txtCustomerCD09.Name = "txtCustomerCD09"
        Me.txtCustomerCD09.Style = "color: Red; "
        Me.txtCustomerCD09.Text = "TextBox1"
        Me.txtCustomerCD09.Top = 9.5625!
        Me.txtCustomerCD09.Visible = False
        Me.txtCustomerCD09.Width = 0.25!
        '
        'txtCustomerCD10
        '
        Me.txtCustomerCD10.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD10.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD10.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD10.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD10.Height = 0.25!
        Me.txtCustomerCD10.Left = 2.625!
        Me.txtCustomerCD10.Name = "txtCustomerCD10"
        Me.txtCustomerCD10.Style = "color: Red; "
        Me.txtCustomerCD10.Text = "TextBox1"
        Me.txtCustomerCD10.Top = 9.5625!
        Me.txtCustomerCD10.Visible = False
        Me.txtCustomerCD10.Width = 0.25!
        '
        'txtCustomerCD11
        '
        Me.txtCustomerCD11.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD11.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD11.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD11.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD11.Height = 0.25!
        Me.txtCustomerCD11.Left = 2.875!
        Me.txtCustomerCD11.Name = "txtCustomerCD11"
        Me.txtCustomerCD11.Style = "color: Red; "
        Me.txtCustomerCD11.Text = "TextBox1"
        Me.txtCustomerCD11.Top = 9.5625!
        Me.txtCustomerCD11.Visible = False
        Me.txtCustomerCD11.Width = 0.25!
        '
        'txtCustomerCD12
        '
        Me.txtCustomerCD12.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomerCD12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD12.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomerCD12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD12.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomerCD12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD12.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomerCD12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomerCD12.Height = 0.25!
        Me.txtCustomerCD12.Left = 3.125!
        Me.txtCustomerCD12.Name = "txtCustomerCD12"
        Me.txtCustomerCD12.Style = "color: Red; "
        Me.txtCustomerCD12.Text = "TextBox1"
        Me.txtCustomerCD12.Top = 9.5625!
        Me.txtCustomerCD12.Visible = False
        Me.txtCustomerCD12.Width = 0.25!
        '
        'labelHyoukabanInfo02
        '
        Me.labelHyoukabanInfo02.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo02.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo02.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo02.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo02.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo02.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo02.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo02.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo02.Height = 0.5!
        Me.labelHyoukabanInfo02.HyperLink = Nothing
        Me.labelHyoukabanInfo02.Left = 0.0!
        Me.labelHyoukabanInfo02.Name = "labelHyoukabanInfo02"
        Me.labelHyoukabanInfo02.Style = "color: Red; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo02.Text = "Sample"
        Me.labelHyoukabanInfo02.Top = 0.625!
        Me.labelHyoukabanInfo02.Width = 0.5!
        '
        'labelHyoukabanInfo03
        '
        Me.labelHyoukabanInfo03.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo03.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo03.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo03.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo03.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo03.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo03.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo03.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo03.Height = 0.5!
        Me.labelHyoukabanInfo03.HyperLink = Nothing
        Me.labelHyoukabanInfo03.Left = 0.5!
        Me.labelHyoukabanInfo03.Name = "labelHyoukabanInfo03"
        Me.labelHyoukabanInfo03.Style = "color: Red; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo03.Text = "評価版"
        Me.labelHyoukabanInfo03.Top = 0.0!
        Me.labelHyoukabanInfo03.Width = 0.5!
        '
        'labelHyoukabanInfo04
        '
        Me.labelHyoukabanInfo04.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo04.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo04.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo04.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo04.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo04.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo04.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo04.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo04.Height = 0.5!
        Me.labelHyoukabanInfo04.HyperLink = Nothing
        Me.labelHyoukabanInfo04.Left = 0.4375!
        Me.labelHyoukabanInfo04.Name = "labelHyoukabanInfo04"
        Me.labelHyoukabanInfo04.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 75pt; font-fam" & _
            "ily: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo04.Text = "Sample"
        Me.labelHyoukabanInfo04.Top = 0.6875!
        Me.labelHyoukabanInfo04.Width = 0.5!
        '
        'labelHyoukabanInfo05
        '
        Me.labelHyoukabanInfo05.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo05.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo05.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo05.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo05.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo05.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo05.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo05.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo05.Height = 0.5!
        Me.labelHyoukabanInfo05.HyperLink = Nothing
        Me.labelHyoukabanInfo05.Left = 1.0!
        Me.labelHyoukabanInfo05.Name = "labelHyoukabanInfo05"
        Me.labelHyoukabanInfo05.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo05.Text = "評価版"
        Me.labelHyoukabanInfo05.Top = 0.0!
        Me.labelHyoukabanInfo05.Width = 0.5!
        '
        'labelHyoukabanInfo06
        '
        Me.labelHyoukabanInfo06.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo06.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo06.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo06.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo06.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo06.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo06.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo06.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo06.Height = 0.5!
        Me.labelHyoukabanInfo06.HyperLink = Nothing
        Me.labelHyoukabanInfo06.Left = 1.5!
        Me.labelHyoukabanInfo06.Name = "labelHyoukabanInfo06"
        Me.labelHyoukabanInfo06.Style = "color: Red; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo06.Text = "Sample"
        Me.labelHyoukabanInfo06.Top = 0.75!
        Me.labelHyoukabanInfo06.Width = 0.5!
        '
        'labelHyoukabanInfo07
        '
        Me.labelHyoukabanInfo07.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo07.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo07.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo07.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo07.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo07.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo07.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo07.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo07.Height = 0.5!
        Me.labelHyoukabanInfo07.HyperLink = Nothing
        Me.labelHyoukabanInfo07.Left = 1.5625!
        Me.labelHyoukabanInfo07.Name = "labelHyoukabanInfo07"
        Me.labelHyoukabanInfo07.Style = "color: Red; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo07.Text = "評価版"
        Me.labelHyoukabanInfo07.Top = 0.0!
        Me.labelHyoukabanInfo07.Width = 0.5!
        '
        'labelHyoukabanInfo08
        '
        Me.labelHyoukabanInfo08.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo08.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo08.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo08.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo08.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo08.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo08.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo08.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo08.Height = 0.5!
        Me.labelHyoukabanInfo08.HyperLink = Nothing
        Me.labelHyoukabanInfo08.Left = 1.125!
        Me.labelHyoukabanInfo08.Name = "labelHyoukabanInfo08"
        Me.labelHyoukabanInfo08.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 75pt; font-fam" & _
            "ily: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo08.Text = "Sample"
        Me.labelHyoukabanInfo08.Top = 0.6875!
        Me.labelHyoukabanInfo08.Width = 0.5!
        '
        'labelHyoukabanInfo09
        '
        Me.labelHyoukabanInfo09.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo09.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo09.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo09.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo09.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo09.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo09.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo09.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo09.Height = 0.5!
        Me.labelHyoukabanInfo09.HyperLink = Nothing
        Me.labelHyoukabanInfo09.Left = 2.0625!
        Me.labelHyoukabanInfo09.Name = "labelHyoukabanInfo09"
        Me.labelHyoukabanInfo09.Style = "color: Gray; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo09.Text = "評価版"
        Me.labelHyoukabanInfo09.Top = 0.0!
        Me.labelHyoukabanInfo09.Width = 0.5!
        '
        'labelHyoukabanInfo10
        '
        Me.labelHyoukabanInfo10.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo10.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo10.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo10.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo10.Height = 0.5!
        Me.labelHyoukabanInfo10.HyperLink = Nothing
        Me.labelHyoukabanInfo10.Left = 2.1875!
        Me.labelHyoukabanInfo10.Name = "labelHyoukabanInfo10"
        Me.labelHyoukabanInfo10.Style = "color: Red; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo10.Text = "Sample"
        Me.labelHyoukabanInfo10.Top = 0.5625!
        Me.labelHyoukabanInfo10.Width = 0.5!
        '
        'labelHyoukabanInfo11
        '
        Me.labelHyoukabanInfo11.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo11.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo11.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo11.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo11.Height = 0.5!
        Me.labelHyoukabanInfo11.HyperLink = Nothing
        Me.labelHyoukabanInfo11.Left = 2.5625!
        Me.labelHyoukabanInfo11.Name = "labelHyoukabanInfo11"
        Me.labelHyoukabanInfo11.Style = "color: Red; text-align: center; font-weight: normal; font-size: 75pt; font-fami" & _
            "ly: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo11.Text = "評価版"
        Me.labelHyoukabanInfo11.Top = 0.0!
        Me.labelHyoukabanInfo11.Width = 0.5!
        '
        'labelHyoukabanInfo12
        '
        Me.labelHyoukabanInfo12.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo12.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo12.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo12.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo12.Height = 0.5!
        Me.labelHyoukabanInfo12.HyperLink = Nothing
        Me.labelHyoukabanInfo12.Left = 2.625!
        Me.labelHyoukabanInfo12.Name = "labelHyoukabanInfo12"
        Me.labelHyoukabanInfo12.Style = "color: Gray; text-align: left; font-weight: normal; font-size: 65pt; font-famil" & _
            "y: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.labelHyoukabanInfo12.Text = "Sample"
        Me.labelHyoukabanInfo12.Top = 0.5!
        Me.labelHyoukabanInfo12.Width = 0.5!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPageID_GH})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtPageID_GH
        '
        Me.txtPageID_GH.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPageID_GH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID_GH.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPageID_GH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID_GH.Border.RightColor = System.Drawing.Color.Black
        Me.txtPageID_GH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID_GH.Border.TopColor = System.Drawing.Color.Black
        Me.txtPageID_GH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPageID_GH.CanGrow = False
        Me.txtPageID_GH.Height = 0.25!
        Me.txtPageID_GH.Left = 0.0!
        Me.txtPageID_GH.Name = "txtPageID_GH"
        Me.txtPageID_GH.Style = "color: Red; "
        Me.txtPageID_GH.Text = "TextBox1"
        Me.txtPageID_GH.Top = 0.0!
        Me.txtPageID_GH.Visible = False
        Me.txtPageID_GH.Width = 0.25!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ComRptCustomer12
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.8!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" & _
                    "ack; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.lblSheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheet9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheetA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheetC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSheetB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerCD12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageID_GH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblSheet1 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo01 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheetA As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheetC As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheetB As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPageID As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCD12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents txtPageID_GH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents labelHyoukabanInfo02 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo03 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo04 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo05 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo06 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo07 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo08 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo09 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo10 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo11 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo12 As DataDynamics.ActiveReports.Label
End Class
