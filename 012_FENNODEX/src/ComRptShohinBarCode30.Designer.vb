Partial Public Class ComRptShohinBarCode30
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'メモ: 以下のプロシージャは DataDynamics.ActiveReports Designer で必要です。
    'Visual Studio を使用して変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ComRptShohinBarCode30))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.labelHyoukabanInfo01 = New DataDynamics.ActiveReports.Label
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
        Me.labelHyoukabanInfo00 = New DataDynamics.ActiveReports.Label
        Me.Barcode1 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode2 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode3 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode4 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode5 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode6 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode7 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode8 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode9 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode10 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode11 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode12 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode13 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode14 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode15 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode16 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode17 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode18 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode19 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode20 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode21 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode22 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode23 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode24 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode25 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode26 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode27 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode28 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode29 = New DataDynamics.ActiveReports.Barcode
        Me.Barcode30 = New DataDynamics.ActiveReports.Barcode
        Me.labelHyoukabanInfo12 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo13 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo14 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo15 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo16 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo17 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo18 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo19 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo20 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo21 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo22 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo23 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo24 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo25 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo26 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo27 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo28 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo29 = New DataDynamics.ActiveReports.Label
        Me.txtBarData01 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData02 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData03 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData04 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData05 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData06 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData07 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData08 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData09 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData10 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData11 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData12 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData13 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData14 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData15 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData16 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox16 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData17 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData18 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData19 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData20 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData21 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData22 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData23 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData24 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData25 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData26 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData27 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData28 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData29 = New DataDynamics.ActiveReports.TextBox
        Me.txtBarData30 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.txtSortID = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.labelHyoukabanInfo01, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.labelHyoukabanInfo00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelHyoukabanInfo29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarData30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSortID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Height = 0.01041667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.labelHyoukabanInfo01, Me.labelHyoukabanInfo02, Me.labelHyoukabanInfo03, Me.labelHyoukabanInfo04, Me.labelHyoukabanInfo05, Me.labelHyoukabanInfo06, Me.labelHyoukabanInfo07, Me.labelHyoukabanInfo08, Me.labelHyoukabanInfo09, Me.labelHyoukabanInfo10, Me.labelHyoukabanInfo11, Me.labelHyoukabanInfo00, Me.Barcode1, Me.Barcode2, Me.Barcode3, Me.Barcode4, Me.Barcode5, Me.Barcode6, Me.Barcode7, Me.Barcode8, Me.Barcode9, Me.Barcode10, Me.Barcode11, Me.Barcode12, Me.Barcode13, Me.Barcode14, Me.Barcode15, Me.Barcode16, Me.Barcode17, Me.Barcode18, Me.Barcode19, Me.Barcode20, Me.Barcode21, Me.Barcode22, Me.Barcode23, Me.Barcode24, Me.Barcode25, Me.Barcode26, Me.Barcode27, Me.Barcode28, Me.Barcode29, Me.Barcode30, Me.labelHyoukabanInfo12, Me.labelHyoukabanInfo13, Me.labelHyoukabanInfo14, Me.labelHyoukabanInfo15, Me.labelHyoukabanInfo16, Me.labelHyoukabanInfo17, Me.labelHyoukabanInfo18, Me.labelHyoukabanInfo19, Me.labelHyoukabanInfo20, Me.labelHyoukabanInfo21, Me.labelHyoukabanInfo22, Me.labelHyoukabanInfo23, Me.labelHyoukabanInfo24, Me.labelHyoukabanInfo25, Me.labelHyoukabanInfo26, Me.labelHyoukabanInfo27, Me.labelHyoukabanInfo28, Me.labelHyoukabanInfo29, Me.txtBarData01, Me.txtBarData02, Me.txtBarData03, Me.txtBarData04, Me.txtBarData05, Me.txtBarData06, Me.txtBarData07, Me.txtBarData08, Me.txtBarData09, Me.txtBarData10, Me.txtBarData11, Me.txtBarData12, Me.txtBarData13, Me.txtBarData14, Me.txtBarData15, Me.txtBarData16, Me.TextBox16, Me.txtBarData17, Me.txtBarData18, Me.txtBarData19, Me.txtBarData20, Me.txtBarData21, Me.txtBarData22, Me.txtBarData23, Me.txtBarData24, Me.txtBarData25, Me.txtBarData26, Me.txtBarData27, Me.txtBarData28, Me.txtBarData29, Me.txtBarData30})
        Me.Detail.Height = 10.5!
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
        Me.labelHyoukabanInfo01.Height = 0.3!
        Me.labelHyoukabanInfo01.HyperLink = Nothing
        Me.labelHyoukabanInfo01.Left = 0.375!
        Me.labelHyoukabanInfo01.Name = "labelHyoukabanInfo01"
        Me.labelHyoukabanInfo01.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo01.Text = "評価版"
        Me.labelHyoukabanInfo01.Top = 2.5!
        Me.labelHyoukabanInfo01.Width = 0.3!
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
        Me.labelHyoukabanInfo02.Height = 0.3!
        Me.labelHyoukabanInfo02.HyperLink = Nothing
        Me.labelHyoukabanInfo02.Left = 0.6875!
        Me.labelHyoukabanInfo02.Name = "labelHyoukabanInfo02"
        Me.labelHyoukabanInfo02.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo02.Text = "Sample"
        Me.labelHyoukabanInfo02.Top = 2.5!
        Me.labelHyoukabanInfo02.Width = 0.3!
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
        Me.labelHyoukabanInfo03.Height = 0.3!
        Me.labelHyoukabanInfo03.HyperLink = Nothing
        Me.labelHyoukabanInfo03.Left = 1.0!
        Me.labelHyoukabanInfo03.Name = "labelHyoukabanInfo03"
        Me.labelHyoukabanInfo03.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo03.Text = "評価版"
        Me.labelHyoukabanInfo03.Top = 2.5!
        Me.labelHyoukabanInfo03.Width = 0.3!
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
        Me.labelHyoukabanInfo04.Height = 0.3!
        Me.labelHyoukabanInfo04.HyperLink = Nothing
        Me.labelHyoukabanInfo04.Left = 1.375!
        Me.labelHyoukabanInfo04.Name = "labelHyoukabanInfo04"
        Me.labelHyoukabanInfo04.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo04.Text = "Sample"
        Me.labelHyoukabanInfo04.Top = 2.5!
        Me.labelHyoukabanInfo04.Width = 0.3!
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
        Me.labelHyoukabanInfo05.Height = 0.3!
        Me.labelHyoukabanInfo05.HyperLink = Nothing
        Me.labelHyoukabanInfo05.Left = 1.75!
        Me.labelHyoukabanInfo05.Name = "labelHyoukabanInfo05"
        Me.labelHyoukabanInfo05.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo05.Text = "評価版"
        Me.labelHyoukabanInfo05.Top = 2.5!
        Me.labelHyoukabanInfo05.Width = 0.3!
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
        Me.labelHyoukabanInfo06.Height = 0.3!
        Me.labelHyoukabanInfo06.HyperLink = Nothing
        Me.labelHyoukabanInfo06.Left = 2.0625!
        Me.labelHyoukabanInfo06.Name = "labelHyoukabanInfo06"
        Me.labelHyoukabanInfo06.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo06.Text = "Sample"
        Me.labelHyoukabanInfo06.Top = 2.5!
        Me.labelHyoukabanInfo06.Width = 0.3!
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
        Me.labelHyoukabanInfo07.Height = 0.3!
        Me.labelHyoukabanInfo07.HyperLink = Nothing
        Me.labelHyoukabanInfo07.Left = 2.375!
        Me.labelHyoukabanInfo07.Name = "labelHyoukabanInfo07"
        Me.labelHyoukabanInfo07.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo07.Text = "評価版"
        Me.labelHyoukabanInfo07.Top = 2.5!
        Me.labelHyoukabanInfo07.Width = 0.3!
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
        Me.labelHyoukabanInfo08.Height = 0.3!
        Me.labelHyoukabanInfo08.HyperLink = Nothing
        Me.labelHyoukabanInfo08.Left = 2.6875!
        Me.labelHyoukabanInfo08.Name = "labelHyoukabanInfo08"
        Me.labelHyoukabanInfo08.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo08.Text = "Sample"
        Me.labelHyoukabanInfo08.Top = 2.5!
        Me.labelHyoukabanInfo08.Width = 0.3!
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
        Me.labelHyoukabanInfo09.Height = 0.3!
        Me.labelHyoukabanInfo09.HyperLink = Nothing
        Me.labelHyoukabanInfo09.Left = 3.0!
        Me.labelHyoukabanInfo09.Name = "labelHyoukabanInfo09"
        Me.labelHyoukabanInfo09.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo09.Text = "評価版"
        Me.labelHyoukabanInfo09.Top = 2.5!
        Me.labelHyoukabanInfo09.Width = 0.3!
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
        Me.labelHyoukabanInfo10.Height = 0.3!
        Me.labelHyoukabanInfo10.HyperLink = Nothing
        Me.labelHyoukabanInfo10.Left = 3.3125!
        Me.labelHyoukabanInfo10.Name = "labelHyoukabanInfo10"
        Me.labelHyoukabanInfo10.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo10.Text = "Sample"
        Me.labelHyoukabanInfo10.Top = 2.5!
        Me.labelHyoukabanInfo10.Width = 0.3!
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
        Me.labelHyoukabanInfo11.Height = 0.3!
        Me.labelHyoukabanInfo11.HyperLink = Nothing
        Me.labelHyoukabanInfo11.Left = 3.75!
        Me.labelHyoukabanInfo11.Name = "labelHyoukabanInfo11"
        Me.labelHyoukabanInfo11.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo11.Text = "評価版"
        Me.labelHyoukabanInfo11.Top = 2.5!
        Me.labelHyoukabanInfo11.Width = 0.3!
        '
        'labelHyoukabanInfo00
        '
        Me.labelHyoukabanInfo00.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo00.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo00.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo00.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo00.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo00.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo00.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo00.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo00.Height = 0.3!
        Me.labelHyoukabanInfo00.HyperLink = Nothing
        Me.labelHyoukabanInfo00.Left = 0.0!
        Me.labelHyoukabanInfo00.Name = "labelHyoukabanInfo00"
        Me.labelHyoukabanInfo00.Style = "color: Gray; ddo-char-set: 1; text-align: left; font-weight: normal; font-size: " & _
            "30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo00.Text = "Sample"
        Me.labelHyoukabanInfo00.Top = 2.5!
        Me.labelHyoukabanInfo00.Width = 0.3!
        '
        'Barcode1
        '
        Me.Barcode1.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode1.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode1.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode1.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode1.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode1.Height = 0.5!
        Me.Barcode1.Left = 0.0!
        Me.Barcode1.Name = "Barcode1"
        Me.Barcode1.Style = DataDynamics.ActiveReports.BarCodeStyle.Code39
        Me.Barcode1.Text = "1A"
        Me.Barcode1.Top = 0.0!
        Me.Barcode1.Width = 1.8!
        '
        'Barcode2
        '
        Me.Barcode2.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode2.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode2.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode2.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode2.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode2.CheckSumEnabled = False
        Me.Barcode2.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode2.Height = 0.5!
        Me.Barcode2.Left = 2.33!
        Me.Barcode2.Name = "Barcode2"
        Me.Barcode2.Style = DataDynamics.ActiveReports.BarCodeStyle.Code39
        Me.Barcode2.Text = "1"
        Me.Barcode2.Top = 0.0!
        Me.Barcode2.Width = 1.8!
        '
        'Barcode3
        '
        Me.Barcode3.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode3.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode3.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode3.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode3.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode3.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode3.Height = 0.5!
        Me.Barcode3.Left = 4.674!
        Me.Barcode3.Name = "Barcode3"
        Me.Barcode3.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode3.Text = "4912345678904"
        Me.Barcode3.Top = 0.0!
        Me.Barcode3.Width = 1.8!
        '
        'Barcode4
        '
        Me.Barcode4.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode4.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode4.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode4.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode4.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode4.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode4.Height = 0.5!
        Me.Barcode4.Left = 0.0!
        Me.Barcode4.Name = "Barcode4"
        Me.Barcode4.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode4.Text = "4912345678904"
        Me.Barcode4.Top = 0.99!
        Me.Barcode4.Width = 1.8!
        '
        'Barcode5
        '
        Me.Barcode5.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode5.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode5.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode5.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode5.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode5.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode5.Height = 0.5!
        Me.Barcode5.Left = 2.33!
        Me.Barcode5.Name = "Barcode5"
        Me.Barcode5.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode5.Text = "4912345678904"
        Me.Barcode5.Top = 0.99!
        Me.Barcode5.Width = 1.8!
        '
        'Barcode6
        '
        Me.Barcode6.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode6.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode6.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode6.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode6.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode6.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode6.Height = 0.5!
        Me.Barcode6.Left = 4.67!
        Me.Barcode6.Name = "Barcode6"
        Me.Barcode6.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode6.Text = "4912345678904"
        Me.Barcode6.Top = 0.99!
        Me.Barcode6.Width = 1.8!
        '
        'Barcode7
        '
        Me.Barcode7.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode7.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode7.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode7.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode7.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode7.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode7.Height = 0.5!
        Me.Barcode7.Left = 0.0!
        Me.Barcode7.Name = "Barcode7"
        Me.Barcode7.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode7.Text = "4912345678904"
        Me.Barcode7.Top = 1.98!
        Me.Barcode7.Width = 1.8!
        '
        'Barcode8
        '
        Me.Barcode8.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode8.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode8.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode8.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode8.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode8.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode8.Height = 0.5!
        Me.Barcode8.Left = 2.33!
        Me.Barcode8.Name = "Barcode8"
        Me.Barcode8.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode8.Text = "4912345678904"
        Me.Barcode8.Top = 1.98!
        Me.Barcode8.Width = 1.8!
        '
        'Barcode9
        '
        Me.Barcode9.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode9.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode9.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode9.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode9.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode9.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode9.Height = 0.5!
        Me.Barcode9.Left = 4.67!
        Me.Barcode9.Name = "Barcode9"
        Me.Barcode9.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode9.Text = "4912345678904"
        Me.Barcode9.Top = 1.98!
        Me.Barcode9.Width = 1.8!
        '
        'Barcode10
        '
        Me.Barcode10.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode10.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode10.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode10.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode10.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode10.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode10.Height = 0.5!
        Me.Barcode10.Left = 0.0!
        Me.Barcode10.Name = "Barcode10"
        Me.Barcode10.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode10.Text = "4912345678904"
        Me.Barcode10.Top = 2.97!
        Me.Barcode10.Width = 1.8!
        '
        'Barcode11
        '
        Me.Barcode11.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode11.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode11.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode11.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode11.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode11.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode11.Height = 0.5!
        Me.Barcode11.Left = 2.33!
        Me.Barcode11.Name = "Barcode11"
        Me.Barcode11.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode11.Text = "4912345678904"
        Me.Barcode11.Top = 2.97!
        Me.Barcode11.Width = 1.8!
        '
        'Barcode12
        '
        Me.Barcode12.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode12.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode12.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode12.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode12.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode12.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode12.Height = 0.5!
        Me.Barcode12.Left = 4.67!
        Me.Barcode12.Name = "Barcode12"
        Me.Barcode12.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode12.Text = "4912345678904"
        Me.Barcode12.Top = 2.97!
        Me.Barcode12.Width = 1.8!
        '
        'Barcode13
        '
        Me.Barcode13.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode13.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode13.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode13.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode13.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode13.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode13.Height = 0.5!
        Me.Barcode13.Left = 0.0!
        Me.Barcode13.Name = "Barcode13"
        Me.Barcode13.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode13.Text = "4912345678904"
        Me.Barcode13.Top = 3.96!
        Me.Barcode13.Width = 1.8!
        '
        'Barcode14
        '
        Me.Barcode14.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode14.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode14.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode14.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode14.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode14.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode14.Height = 0.5!
        Me.Barcode14.Left = 2.33!
        Me.Barcode14.Name = "Barcode14"
        Me.Barcode14.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode14.Text = "4912345678904"
        Me.Barcode14.Top = 3.96!
        Me.Barcode14.Width = 1.8!
        '
        'Barcode15
        '
        Me.Barcode15.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode15.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode15.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode15.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode15.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode15.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode15.Height = 0.5!
        Me.Barcode15.Left = 4.67!
        Me.Barcode15.Name = "Barcode15"
        Me.Barcode15.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode15.Text = "4912345678904"
        Me.Barcode15.Top = 3.96!
        Me.Barcode15.Width = 1.8!
        '
        'Barcode16
        '
        Me.Barcode16.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode16.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode16.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode16.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode16.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode16.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode16.Height = 0.5!
        Me.Barcode16.Left = 0.0!
        Me.Barcode16.Name = "Barcode16"
        Me.Barcode16.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode16.Text = "4912345678904"
        Me.Barcode16.Top = 4.95!
        Me.Barcode16.Width = 1.8!
        '
        'Barcode17
        '
        Me.Barcode17.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode17.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode17.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode17.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode17.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode17.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode17.Height = 0.5!
        Me.Barcode17.Left = 2.33!
        Me.Barcode17.Name = "Barcode17"
        Me.Barcode17.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode17.Text = "4912345678904"
        Me.Barcode17.Top = 4.95!
        Me.Barcode17.Width = 1.8!
        '
        'Barcode18
        '
        Me.Barcode18.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode18.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode18.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode18.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode18.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode18.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode18.Height = 0.5!
        Me.Barcode18.Left = 4.67!
        Me.Barcode18.Name = "Barcode18"
        Me.Barcode18.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode18.Text = "4912345678904"
        Me.Barcode18.Top = 4.95!
        Me.Barcode18.Width = 1.8!
        '
        'Barcode19
        '
        Me.Barcode19.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode19.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode19.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode19.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode19.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode19.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode19.Height = 0.5!
        Me.Barcode19.Left = 0.0!
        Me.Barcode19.Name = "Barcode19"
        Me.Barcode19.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode19.Text = "4912345678904"
        Me.Barcode19.Top = 5.94!
        Me.Barcode19.Width = 1.8!
        '
        'Barcode20
        '
        Me.Barcode20.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode20.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode20.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode20.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode20.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode20.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode20.Height = 0.5!
        Me.Barcode20.Left = 2.33!
        Me.Barcode20.Name = "Barcode20"
        Me.Barcode20.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode20.Text = "4912345678904"
        Me.Barcode20.Top = 5.94!
        Me.Barcode20.Width = 1.8!
        '
        'Barcode21
        '
        Me.Barcode21.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode21.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode21.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode21.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode21.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode21.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode21.Height = 0.5!
        Me.Barcode21.Left = 4.67!
        Me.Barcode21.Name = "Barcode21"
        Me.Barcode21.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode21.Text = "4912345678904"
        Me.Barcode21.Top = 5.94!
        Me.Barcode21.Width = 1.8!
        '
        'Barcode22
        '
        Me.Barcode22.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode22.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode22.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode22.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode22.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode22.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode22.Height = 0.5!
        Me.Barcode22.Left = 0.0!
        Me.Barcode22.Name = "Barcode22"
        Me.Barcode22.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode22.Text = "4912345678904"
        Me.Barcode22.Top = 6.93!
        Me.Barcode22.Width = 1.8!
        '
        'Barcode23
        '
        Me.Barcode23.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode23.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode23.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode23.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode23.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode23.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode23.Height = 0.5!
        Me.Barcode23.Left = 2.33!
        Me.Barcode23.Name = "Barcode23"
        Me.Barcode23.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode23.Text = "4912345678904"
        Me.Barcode23.Top = 6.93!
        Me.Barcode23.Width = 1.8!
        '
        'Barcode24
        '
        Me.Barcode24.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode24.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode24.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode24.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode24.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode24.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode24.Height = 0.5!
        Me.Barcode24.Left = 4.67!
        Me.Barcode24.Name = "Barcode24"
        Me.Barcode24.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode24.Text = "4912345678904"
        Me.Barcode24.Top = 6.93!
        Me.Barcode24.Width = 1.8!
        '
        'Barcode25
        '
        Me.Barcode25.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode25.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode25.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode25.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode25.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode25.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode25.Height = 0.5!
        Me.Barcode25.Left = 0.0!
        Me.Barcode25.Name = "Barcode25"
        Me.Barcode25.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode25.Text = "4912345678904"
        Me.Barcode25.Top = 7.92!
        Me.Barcode25.Width = 1.8!
        '
        'Barcode26
        '
        Me.Barcode26.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode26.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode26.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode26.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode26.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode26.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode26.Height = 0.5!
        Me.Barcode26.Left = 2.33!
        Me.Barcode26.Name = "Barcode26"
        Me.Barcode26.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode26.Text = "4912345678904"
        Me.Barcode26.Top = 7.92!
        Me.Barcode26.Width = 1.8!
        '
        'Barcode27
        '
        Me.Barcode27.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode27.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode27.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode27.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode27.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode27.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode27.Height = 0.5!
        Me.Barcode27.Left = 4.67!
        Me.Barcode27.Name = "Barcode27"
        Me.Barcode27.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode27.Text = "4912345678904"
        Me.Barcode27.Top = 7.92!
        Me.Barcode27.Width = 1.8!
        '
        'Barcode28
        '
        Me.Barcode28.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode28.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode28.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode28.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode28.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode28.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode28.Height = 0.5!
        Me.Barcode28.Left = 0.0!
        Me.Barcode28.Name = "Barcode28"
        Me.Barcode28.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode28.Text = "4912345678904"
        Me.Barcode28.Top = 8.91!
        Me.Barcode28.Width = 1.8!
        '
        'Barcode29
        '
        Me.Barcode29.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode29.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode29.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode29.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode29.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode29.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode29.Height = 0.5!
        Me.Barcode29.Left = 2.33!
        Me.Barcode29.Name = "Barcode29"
        Me.Barcode29.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode29.Text = "4912345678904"
        Me.Barcode29.Top = 8.91!
        Me.Barcode29.Width = 1.8!
        '
        'Barcode30
        '
        Me.Barcode30.Border.BottomColor = System.Drawing.Color.Black
        Me.Barcode30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode30.Border.LeftColor = System.Drawing.Color.Black
        Me.Barcode30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode30.Border.RightColor = System.Drawing.Color.Black
        Me.Barcode30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode30.Border.TopColor = System.Drawing.Color.Black
        Me.Barcode30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Barcode30.CaptionPosition = DataDynamics.ActiveReports.BarCodeCaptionPosition.Below
        Me.Barcode30.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Barcode30.Height = 0.5!
        Me.Barcode30.Left = 4.67!
        Me.Barcode30.Name = "Barcode30"
        Me.Barcode30.Style = DataDynamics.ActiveReports.BarCodeStyle.EAN_13
        Me.Barcode30.Text = "4912345678904"
        Me.Barcode30.Top = 8.91!
        Me.Barcode30.Width = 1.8!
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
        Me.labelHyoukabanInfo12.Height = 0.3!
        Me.labelHyoukabanInfo12.HyperLink = Nothing
        Me.labelHyoukabanInfo12.Left = 4.1875!
        Me.labelHyoukabanInfo12.Name = "labelHyoukabanInfo12"
        Me.labelHyoukabanInfo12.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo12.Text = "Sample"
        Me.labelHyoukabanInfo12.Top = 2.5!
        Me.labelHyoukabanInfo12.Width = 0.3!
        '
        'labelHyoukabanInfo13
        '
        Me.labelHyoukabanInfo13.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo13.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo13.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo13.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo13.Height = 0.3!
        Me.labelHyoukabanInfo13.HyperLink = Nothing
        Me.labelHyoukabanInfo13.Left = 4.5!
        Me.labelHyoukabanInfo13.Name = "labelHyoukabanInfo13"
        Me.labelHyoukabanInfo13.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo13.Text = "評価版"
        Me.labelHyoukabanInfo13.Top = 2.5!
        Me.labelHyoukabanInfo13.Width = 0.3!
        '
        'labelHyoukabanInfo14
        '
        Me.labelHyoukabanInfo14.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo14.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo14.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo14.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo14.Height = 0.3!
        Me.labelHyoukabanInfo14.HyperLink = Nothing
        Me.labelHyoukabanInfo14.Left = 4.8125!
        Me.labelHyoukabanInfo14.Name = "labelHyoukabanInfo14"
        Me.labelHyoukabanInfo14.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo14.Text = "Sample"
        Me.labelHyoukabanInfo14.Top = 2.5625!
        Me.labelHyoukabanInfo14.Width = 0.3!
        '
        'labelHyoukabanInfo15
        '
        Me.labelHyoukabanInfo15.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo15.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo15.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo15.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo15.Height = 0.3!
        Me.labelHyoukabanInfo15.HyperLink = Nothing
        Me.labelHyoukabanInfo15.Left = 5.25!
        Me.labelHyoukabanInfo15.Name = "labelHyoukabanInfo15"
        Me.labelHyoukabanInfo15.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo15.Text = "評価版"
        Me.labelHyoukabanInfo15.Top = 2.5625!
        Me.labelHyoukabanInfo15.Width = 0.3!
        '
        'labelHyoukabanInfo16
        '
        Me.labelHyoukabanInfo16.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo16.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo16.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo16.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo16.Height = 0.3!
        Me.labelHyoukabanInfo16.HyperLink = Nothing
        Me.labelHyoukabanInfo16.Left = 5.6875!
        Me.labelHyoukabanInfo16.Name = "labelHyoukabanInfo16"
        Me.labelHyoukabanInfo16.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo16.Text = "Sample"
        Me.labelHyoukabanInfo16.Top = 2.5625!
        Me.labelHyoukabanInfo16.Width = 0.3!
        '
        'labelHyoukabanInfo17
        '
        Me.labelHyoukabanInfo17.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo17.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo17.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo17.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo17.Height = 0.3!
        Me.labelHyoukabanInfo17.HyperLink = Nothing
        Me.labelHyoukabanInfo17.Left = 6.0!
        Me.labelHyoukabanInfo17.Name = "labelHyoukabanInfo17"
        Me.labelHyoukabanInfo17.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo17.Text = "評価版"
        Me.labelHyoukabanInfo17.Top = 2.5625!
        Me.labelHyoukabanInfo17.Width = 0.3!
        '
        'labelHyoukabanInfo18
        '
        Me.labelHyoukabanInfo18.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo18.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo18.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo18.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo18.Height = 0.3!
        Me.labelHyoukabanInfo18.HyperLink = Nothing
        Me.labelHyoukabanInfo18.Left = 0.0!
        Me.labelHyoukabanInfo18.Name = "labelHyoukabanInfo18"
        Me.labelHyoukabanInfo18.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo18.Text = "Sample"
        Me.labelHyoukabanInfo18.Top = 3.5625!
        Me.labelHyoukabanInfo18.Width = 0.3!
        '
        'labelHyoukabanInfo19
        '
        Me.labelHyoukabanInfo19.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo19.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo19.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo19.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo19.Height = 0.3!
        Me.labelHyoukabanInfo19.HyperLink = Nothing
        Me.labelHyoukabanInfo19.Left = 0.375!
        Me.labelHyoukabanInfo19.Name = "labelHyoukabanInfo19"
        Me.labelHyoukabanInfo19.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo19.Text = "評価版"
        Me.labelHyoukabanInfo19.Top = 3.5625!
        Me.labelHyoukabanInfo19.Width = 0.3!
        '
        'labelHyoukabanInfo20
        '
        Me.labelHyoukabanInfo20.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo20.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo20.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo20.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo20.Height = 0.3!
        Me.labelHyoukabanInfo20.HyperLink = Nothing
        Me.labelHyoukabanInfo20.Left = 0.875!
        Me.labelHyoukabanInfo20.Name = "labelHyoukabanInfo20"
        Me.labelHyoukabanInfo20.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo20.Text = "Sample"
        Me.labelHyoukabanInfo20.Top = 3.5625!
        Me.labelHyoukabanInfo20.Width = 0.3!
        '
        'labelHyoukabanInfo21
        '
        Me.labelHyoukabanInfo21.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo21.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo21.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo21.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo21.Height = 0.3!
        Me.labelHyoukabanInfo21.HyperLink = Nothing
        Me.labelHyoukabanInfo21.Left = 1.125!
        Me.labelHyoukabanInfo21.Name = "labelHyoukabanInfo21"
        Me.labelHyoukabanInfo21.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo21.Text = "評価版"
        Me.labelHyoukabanInfo21.Top = 3.5625!
        Me.labelHyoukabanInfo21.Width = 0.3!
        '
        'labelHyoukabanInfo22
        '
        Me.labelHyoukabanInfo22.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo22.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo22.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo22.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo22.Height = 0.3!
        Me.labelHyoukabanInfo22.HyperLink = Nothing
        Me.labelHyoukabanInfo22.Left = 1.5!
        Me.labelHyoukabanInfo22.Name = "labelHyoukabanInfo22"
        Me.labelHyoukabanInfo22.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo22.Text = "Sample"
        Me.labelHyoukabanInfo22.Top = 3.625!
        Me.labelHyoukabanInfo22.Width = 0.3!
        '
        'labelHyoukabanInfo23
        '
        Me.labelHyoukabanInfo23.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo23.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo23.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo23.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo23.Height = 0.3!
        Me.labelHyoukabanInfo23.HyperLink = Nothing
        Me.labelHyoukabanInfo23.Left = 1.875!
        Me.labelHyoukabanInfo23.Name = "labelHyoukabanInfo23"
        Me.labelHyoukabanInfo23.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo23.Text = "評価版"
        Me.labelHyoukabanInfo23.Top = 3.625!
        Me.labelHyoukabanInfo23.Width = 0.3!
        '
        'labelHyoukabanInfo24
        '
        Me.labelHyoukabanInfo24.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo24.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo24.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo24.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo24.Height = 0.3!
        Me.labelHyoukabanInfo24.HyperLink = Nothing
        Me.labelHyoukabanInfo24.Left = 2.375!
        Me.labelHyoukabanInfo24.Name = "labelHyoukabanInfo24"
        Me.labelHyoukabanInfo24.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo24.Text = "Sample"
        Me.labelHyoukabanInfo24.Top = 3.625!
        Me.labelHyoukabanInfo24.Width = 0.3!
        '
        'labelHyoukabanInfo25
        '
        Me.labelHyoukabanInfo25.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo25.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo25.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo25.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo25.Height = 0.3!
        Me.labelHyoukabanInfo25.HyperLink = Nothing
        Me.labelHyoukabanInfo25.Left = 2.625!
        Me.labelHyoukabanInfo25.Name = "labelHyoukabanInfo25"
        Me.labelHyoukabanInfo25.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo25.Text = "評価版"
        Me.labelHyoukabanInfo25.Top = 3.625!
        Me.labelHyoukabanInfo25.Width = 0.3!
        '
        'labelHyoukabanInfo26
        '
        Me.labelHyoukabanInfo26.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo26.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo26.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo26.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo26.Height = 0.3!
        Me.labelHyoukabanInfo26.HyperLink = Nothing
        Me.labelHyoukabanInfo26.Left = 3.0!
        Me.labelHyoukabanInfo26.Name = "labelHyoukabanInfo26"
        Me.labelHyoukabanInfo26.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo26.Text = "Sample"
        Me.labelHyoukabanInfo26.Top = 3.5625!
        Me.labelHyoukabanInfo26.Width = 0.3!
        '
        'labelHyoukabanInfo27
        '
        Me.labelHyoukabanInfo27.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo27.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo27.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo27.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo27.Height = 0.3!
        Me.labelHyoukabanInfo27.HyperLink = Nothing
        Me.labelHyoukabanInfo27.Left = 3.375!
        Me.labelHyoukabanInfo27.Name = "labelHyoukabanInfo27"
        Me.labelHyoukabanInfo27.Style = "color: Red; ddo-char-set: 1; text-align: center; font-weight: normal; font-size:" & _
            " 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo27.Text = "評価版"
        Me.labelHyoukabanInfo27.Top = 3.5625!
        Me.labelHyoukabanInfo27.Width = 0.3!
        '
        'labelHyoukabanInfo28
        '
        Me.labelHyoukabanInfo28.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo28.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo28.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo28.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo28.Height = 0.3!
        Me.labelHyoukabanInfo28.HyperLink = Nothing
        Me.labelHyoukabanInfo28.Left = 3.875!
        Me.labelHyoukabanInfo28.Name = "labelHyoukabanInfo28"
        Me.labelHyoukabanInfo28.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo28.Text = "Sample"
        Me.labelHyoukabanInfo28.Top = 3.5625!
        Me.labelHyoukabanInfo28.Width = 0.3!
        '
        'labelHyoukabanInfo29
        '
        Me.labelHyoukabanInfo29.Border.BottomColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo29.Border.LeftColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo29.Border.RightColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo29.Border.TopColor = System.Drawing.Color.Black
        Me.labelHyoukabanInfo29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.labelHyoukabanInfo29.Height = 0.3!
        Me.labelHyoukabanInfo29.HyperLink = Nothing
        Me.labelHyoukabanInfo29.Left = 4.125!
        Me.labelHyoukabanInfo29.Name = "labelHyoukabanInfo29"
        Me.labelHyoukabanInfo29.Style = "color: Gray; ddo-char-set: 1; text-align: center; font-weight: normal; font-siz" & _
            "e: 30pt; font-family: ＭＳ Ｐゴシック; vertical-align: top; "
        Me.labelHyoukabanInfo29.Text = "評価版"
        Me.labelHyoukabanInfo29.Top = 3.5625!
        Me.labelHyoukabanInfo29.Width = 0.3!
        '
        'txtBarData01
        '
        Me.txtBarData01.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData01.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData01.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData01.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData01.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData01.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData01.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData01.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData01.CanGrow = False
        Me.txtBarData01.Height = 0.1875!
        Me.txtBarData01.Left = 0.0625!
        Me.txtBarData01.MultiLine = False
        Me.txtBarData01.Name = "txtBarData01"
        Me.txtBarData01.Style = "font-size: 9pt; "
        Me.txtBarData01.Text = "TextBox1"
        Me.txtBarData01.Top = 0.5625!
        Me.txtBarData01.Visible = False
        Me.txtBarData01.Width = 0.25!
        '
        'txtBarData02
        '
        Me.txtBarData02.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData02.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData02.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData02.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData02.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData02.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData02.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData02.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData02.CanGrow = False
        Me.txtBarData02.Height = 0.1875!
        Me.txtBarData02.Left = 0.3125!
        Me.txtBarData02.MultiLine = False
        Me.txtBarData02.Name = "txtBarData02"
        Me.txtBarData02.Style = "font-size: 9pt; "
        Me.txtBarData02.Text = "TextBox1"
        Me.txtBarData02.Top = 0.5625!
        Me.txtBarData02.Visible = False
        Me.txtBarData02.Width = 0.25!
        '
        'txtBarData03
        '
        Me.txtBarData03.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData03.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData03.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData03.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData03.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData03.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData03.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData03.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData03.CanGrow = False
        Me.txtBarData03.Height = 0.1875!
        Me.txtBarData03.Left = 0.5625!
        Me.txtBarData03.MultiLine = False
        Me.txtBarData03.Name = "txtBarData03"
        Me.txtBarData03.Style = "font-size: 9pt; "
        Me.txtBarData03.Text = "TextBox1"
        Me.txtBarData03.Top = 0.5625!
        Me.txtBarData03.Visible = False
        Me.txtBarData03.Width = 0.25!
        '
        'txtBarData04
        '
        Me.txtBarData04.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData04.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData04.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData04.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData04.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData04.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData04.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData04.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData04.CanGrow = False
        Me.txtBarData04.Height = 0.1875!
        Me.txtBarData04.Left = 0.8125!
        Me.txtBarData04.MultiLine = False
        Me.txtBarData04.Name = "txtBarData04"
        Me.txtBarData04.Style = "font-size: 9pt; "
        Me.txtBarData04.Text = "TextBox1"
        Me.txtBarData04.Top = 0.5625!
        Me.txtBarData04.Visible = False
        Me.txtBarData04.Width = 0.25!
        '
        'txtBarData05
        '
        Me.txtBarData05.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData05.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData05.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData05.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData05.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData05.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData05.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData05.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData05.CanGrow = False
        Me.txtBarData05.Height = 0.1875!
        Me.txtBarData05.Left = 1.0625!
        Me.txtBarData05.MultiLine = False
        Me.txtBarData05.Name = "txtBarData05"
        Me.txtBarData05.Style = "font-size: 9pt; "
        Me.txtBarData05.Text = "TextBox1"
        Me.txtBarData05.Top = 0.5625!
        Me.txtBarData05.Visible = False
        Me.txtBarData05.Width = 0.25!
        '
        'txtBarData06
        '
        Me.txtBarData06.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData06.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData06.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData06.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData06.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData06.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData06.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData06.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData06.CanGrow = False
        Me.txtBarData06.Height = 0.1875!
        Me.txtBarData06.Left = 1.3125!
        Me.txtBarData06.MultiLine = False
        Me.txtBarData06.Name = "txtBarData06"
        Me.txtBarData06.Style = "font-size: 9pt; "
        Me.txtBarData06.Text = "TextBox1"
        Me.txtBarData06.Top = 0.5625!
        Me.txtBarData06.Visible = False
        Me.txtBarData06.Width = 0.25!
        '
        'txtBarData07
        '
        Me.txtBarData07.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData07.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData07.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData07.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData07.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData07.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData07.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData07.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData07.CanGrow = False
        Me.txtBarData07.Height = 0.1875!
        Me.txtBarData07.Left = 1.5625!
        Me.txtBarData07.MultiLine = False
        Me.txtBarData07.Name = "txtBarData07"
        Me.txtBarData07.Style = "font-size: 9pt; "
        Me.txtBarData07.Text = "TextBox1"
        Me.txtBarData07.Top = 0.5625!
        Me.txtBarData07.Visible = False
        Me.txtBarData07.Width = 0.25!
        '
        'txtBarData08
        '
        Me.txtBarData08.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData08.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData08.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData08.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData08.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData08.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData08.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData08.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData08.CanGrow = False
        Me.txtBarData08.Height = 0.1875!
        Me.txtBarData08.Left = 1.8125!
        Me.txtBarData08.MultiLine = False
        Me.txtBarData08.Name = "txtBarData08"
        Me.txtBarData08.Style = "font-size: 9pt; "
        Me.txtBarData08.Text = "TextBox1"
        Me.txtBarData08.Top = 0.5625!
        Me.txtBarData08.Visible = False
        Me.txtBarData08.Width = 0.25!
        '
        'txtBarData09
        '
        Me.txtBarData09.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData09.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData09.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData09.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData09.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData09.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData09.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData09.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData09.CanGrow = False
        Me.txtBarData09.Height = 0.1875!
        Me.txtBarData09.Left = 2.0625!
        Me.txtBarData09.MultiLine = False
        Me.txtBarData09.Name = "txtBarData09"
        Me.txtBarData09.Style = "font-size: 9pt; "
        Me.txtBarData09.Text = "TextBox1"
        Me.txtBarData09.Top = 0.5625!
        Me.txtBarData09.Visible = False
        Me.txtBarData09.Width = 0.25!
        '
        'txtBarData10
        '
        Me.txtBarData10.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData10.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData10.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData10.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData10.CanGrow = False
        Me.txtBarData10.Height = 0.1875!
        Me.txtBarData10.Left = 2.3125!
        Me.txtBarData10.MultiLine = False
        Me.txtBarData10.Name = "txtBarData10"
        Me.txtBarData10.Style = "font-size: 9pt; "
        Me.txtBarData10.Text = "TextBox1"
        Me.txtBarData10.Top = 0.5625!
        Me.txtBarData10.Visible = False
        Me.txtBarData10.Width = 0.25!
        '
        'txtBarData11
        '
        Me.txtBarData11.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData11.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData11.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData11.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData11.CanGrow = False
        Me.txtBarData11.Height = 0.1875!
        Me.txtBarData11.Left = 2.5625!
        Me.txtBarData11.MultiLine = False
        Me.txtBarData11.Name = "txtBarData11"
        Me.txtBarData11.Style = "font-size: 9pt; "
        Me.txtBarData11.Text = "TextBox1"
        Me.txtBarData11.Top = 0.5625!
        Me.txtBarData11.Visible = False
        Me.txtBarData11.Width = 0.25!
        '
        'txtBarData12
        '
        Me.txtBarData12.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData12.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData12.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData12.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData12.CanGrow = False
        Me.txtBarData12.Height = 0.1875!
        Me.txtBarData12.Left = 2.8125!
        Me.txtBarData12.MultiLine = False
        Me.txtBarData12.Name = "txtBarData12"
        Me.txtBarData12.Style = "font-size: 9pt; "
        Me.txtBarData12.Text = "TextBox1"
        Me.txtBarData12.Top = 0.5625!
        Me.txtBarData12.Visible = False
        Me.txtBarData12.Width = 0.25!
        '
        'txtBarData13
        '
        Me.txtBarData13.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData13.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData13.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData13.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData13.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData13.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData13.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData13.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData13.CanGrow = False
        Me.txtBarData13.Height = 0.1875!
        Me.txtBarData13.Left = 3.0625!
        Me.txtBarData13.MultiLine = False
        Me.txtBarData13.Name = "txtBarData13"
        Me.txtBarData13.Style = "font-size: 9pt; "
        Me.txtBarData13.Text = "TextBox1"
        Me.txtBarData13.Top = 0.5625!
        Me.txtBarData13.Visible = False
        Me.txtBarData13.Width = 0.25!
        '
        'txtBarData14
        '
        Me.txtBarData14.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData14.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData14.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData14.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData14.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData14.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData14.CanGrow = False
        Me.txtBarData14.Height = 0.1875!
        Me.txtBarData14.Left = 3.3125!
        Me.txtBarData14.MultiLine = False
        Me.txtBarData14.Name = "txtBarData14"
        Me.txtBarData14.Style = "font-size: 9pt; "
        Me.txtBarData14.Text = "TextBox1"
        Me.txtBarData14.Top = 0.5625!
        Me.txtBarData14.Visible = False
        Me.txtBarData14.Width = 0.25!
        '
        'txtBarData15
        '
        Me.txtBarData15.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData15.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData15.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData15.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData15.CanGrow = False
        Me.txtBarData15.Height = 0.1875!
        Me.txtBarData15.Left = 3.5625!
        Me.txtBarData15.MultiLine = False
        Me.txtBarData15.Name = "txtBarData15"
        Me.txtBarData15.Style = "font-size: 9pt; "
        Me.txtBarData15.Text = "TextBox1"
        Me.txtBarData15.Top = 0.5625!
        Me.txtBarData15.Visible = False
        Me.txtBarData15.Width = 0.25!
        '
        'txtBarData16
        '
        Me.txtBarData16.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData16.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData16.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData16.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData16.CanGrow = False
        Me.txtBarData16.Height = 0.1875!
        Me.txtBarData16.Left = 3.8125!
        Me.txtBarData16.MultiLine = False
        Me.txtBarData16.Name = "txtBarData16"
        Me.txtBarData16.Style = "font-size: 9pt; "
        Me.txtBarData16.Text = "TextBox1"
        Me.txtBarData16.Top = 0.5625!
        Me.txtBarData16.Visible = False
        Me.txtBarData16.Width = 0.25!
        '
        'TextBox16
        '
        Me.TextBox16.Border.BottomColor = System.Drawing.Color.Black
        Me.TextBox16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Border.LeftColor = System.Drawing.Color.Black
        Me.TextBox16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Border.RightColor = System.Drawing.Color.Black
        Me.TextBox16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.Border.TopColor = System.Drawing.Color.Black
        Me.TextBox16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox16.CanGrow = False
        Me.TextBox16.Height = 0.1875!
        Me.TextBox16.Left = 4.0625!
        Me.TextBox16.MultiLine = False
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Style = "font-size: 9pt; "
        Me.TextBox16.Text = "TextBox1"
        Me.TextBox16.Top = 0.5625!
        Me.TextBox16.Visible = False
        Me.TextBox16.Width = 0.25!
        '
        'txtBarData17
        '
        Me.txtBarData17.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData17.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData17.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData17.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData17.CanGrow = False
        Me.txtBarData17.Height = 0.1875!
        Me.txtBarData17.Left = 4.3125!
        Me.txtBarData17.MultiLine = False
        Me.txtBarData17.Name = "txtBarData17"
        Me.txtBarData17.Style = "font-size: 9pt; "
        Me.txtBarData17.Text = "TextBox1"
        Me.txtBarData17.Top = 0.5625!
        Me.txtBarData17.Visible = False
        Me.txtBarData17.Width = 0.25!
        '
        'txtBarData18
        '
        Me.txtBarData18.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData18.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData18.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData18.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData18.CanGrow = False
        Me.txtBarData18.Height = 0.1875!
        Me.txtBarData18.Left = 4.5625!
        Me.txtBarData18.MultiLine = False
        Me.txtBarData18.Name = "txtBarData18"
        Me.txtBarData18.Style = "font-size: 9pt; "
        Me.txtBarData18.Text = "TextBox1"
        Me.txtBarData18.Top = 0.5625!
        Me.txtBarData18.Visible = False
        Me.txtBarData18.Width = 0.25!
        '
        'txtBarData19
        '
        Me.txtBarData19.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData19.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData19.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData19.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData19.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData19.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData19.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData19.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData19.CanGrow = False
        Me.txtBarData19.Height = 0.1875!
        Me.txtBarData19.Left = 4.8125!
        Me.txtBarData19.MultiLine = False
        Me.txtBarData19.Name = "txtBarData19"
        Me.txtBarData19.Style = "font-size: 9pt; "
        Me.txtBarData19.Text = "TextBox1"
        Me.txtBarData19.Top = 0.5625!
        Me.txtBarData19.Visible = False
        Me.txtBarData19.Width = 0.25!
        '
        'txtBarData20
        '
        Me.txtBarData20.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData20.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData20.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData20.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData20.CanGrow = False
        Me.txtBarData20.Height = 0.1875!
        Me.txtBarData20.Left = 0.0625!
        Me.txtBarData20.MultiLine = False
        Me.txtBarData20.Name = "txtBarData20"
        Me.txtBarData20.Style = "font-size: 9pt; "
        Me.txtBarData20.Text = "TextBox1"
        Me.txtBarData20.Top = 0.75!
        Me.txtBarData20.Visible = False
        Me.txtBarData20.Width = 0.25!
        '
        'txtBarData21
        '
        Me.txtBarData21.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData21.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData21.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData21.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData21.CanGrow = False
        Me.txtBarData21.Height = 0.1875!
        Me.txtBarData21.Left = 0.3125!
        Me.txtBarData21.MultiLine = False
        Me.txtBarData21.Name = "txtBarData21"
        Me.txtBarData21.Style = "font-size: 9pt; "
        Me.txtBarData21.Text = "TextBox1"
        Me.txtBarData21.Top = 0.75!
        Me.txtBarData21.Visible = False
        Me.txtBarData21.Width = 0.25!
        '
        'txtBarData22
        '
        Me.txtBarData22.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData22.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData22.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData22.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData22.CanGrow = False
        Me.txtBarData22.Height = 0.1875!
        Me.txtBarData22.Left = 0.5625!
        Me.txtBarData22.MultiLine = False
        Me.txtBarData22.Name = "txtBarData22"
        Me.txtBarData22.Style = "font-size: 9pt; "
        Me.txtBarData22.Text = "TextBox1"
        Me.txtBarData22.Top = 0.75!
        Me.txtBarData22.Visible = False
        Me.txtBarData22.Width = 0.25!
        '
        'txtBarData23
        '
        Me.txtBarData23.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData23.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData23.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData23.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData23.CanGrow = False
        Me.txtBarData23.Height = 0.1875!
        Me.txtBarData23.Left = 0.8125!
        Me.txtBarData23.MultiLine = False
        Me.txtBarData23.Name = "txtBarData23"
        Me.txtBarData23.Style = "font-size: 9pt; "
        Me.txtBarData23.Text = "TextBox1"
        Me.txtBarData23.Top = 0.75!
        Me.txtBarData23.Visible = False
        Me.txtBarData23.Width = 0.25!
        '
        'txtBarData24
        '
        Me.txtBarData24.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData24.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData24.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData24.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData24.CanGrow = False
        Me.txtBarData24.Height = 0.1875!
        Me.txtBarData24.Left = 1.0625!
        Me.txtBarData24.MultiLine = False
        Me.txtBarData24.Name = "txtBarData24"
        Me.txtBarData24.Style = "font-size: 9pt; "
        Me.txtBarData24.Text = "TextBox1"
        Me.txtBarData24.Top = 0.75!
        Me.txtBarData24.Visible = False
        Me.txtBarData24.Width = 0.25!
        '
        'txtBarData25
        '
        Me.txtBarData25.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData25.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData25.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData25.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData25.CanGrow = False
        Me.txtBarData25.Height = 0.1875!
        Me.txtBarData25.Left = 1.3125!
        Me.txtBarData25.MultiLine = False
        Me.txtBarData25.Name = "txtBarData25"
        Me.txtBarData25.Style = "font-size: 9pt; "
        Me.txtBarData25.Text = "TextBox1"
        Me.txtBarData25.Top = 0.75!
        Me.txtBarData25.Visible = False
        Me.txtBarData25.Width = 0.25!
        '
        'txtBarData26
        '
        Me.txtBarData26.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData26.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData26.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData26.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData26.CanGrow = False
        Me.txtBarData26.Height = 0.1875!
        Me.txtBarData26.Left = 1.5625!
        Me.txtBarData26.MultiLine = False
        Me.txtBarData26.Name = "txtBarData26"
        Me.txtBarData26.Style = "font-size: 9pt; "
        Me.txtBarData26.Text = "TextBox1"
        Me.txtBarData26.Top = 0.75!
        Me.txtBarData26.Visible = False
        Me.txtBarData26.Width = 0.25!
        '
        'txtBarData27
        '
        Me.txtBarData27.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData27.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData27.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData27.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData27.CanGrow = False
        Me.txtBarData27.Height = 0.1875!
        Me.txtBarData27.Left = 1.8125!
        Me.txtBarData27.MultiLine = False
        Me.txtBarData27.Name = "txtBarData27"
        Me.txtBarData27.Style = "font-size: 9pt; "
        Me.txtBarData27.Text = "TextBox1"
        Me.txtBarData27.Top = 0.75!
        Me.txtBarData27.Visible = False
        Me.txtBarData27.Width = 0.25!
        '
        'txtBarData28
        '
        Me.txtBarData28.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData28.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData28.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData28.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData28.CanGrow = False
        Me.txtBarData28.Height = 0.1875!
        Me.txtBarData28.Left = 2.0625!
        Me.txtBarData28.MultiLine = False
        Me.txtBarData28.Name = "txtBarData28"
        Me.txtBarData28.Style = "font-size: 9pt; "
        Me.txtBarData28.Text = "TextBox1"
        Me.txtBarData28.Top = 0.75!
        Me.txtBarData28.Visible = False
        Me.txtBarData28.Width = 0.25!
        '
        'txtBarData29
        '
        Me.txtBarData29.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData29.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData29.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData29.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData29.CanGrow = False
        Me.txtBarData29.Height = 0.1875!
        Me.txtBarData29.Left = 2.3125!
        Me.txtBarData29.MultiLine = False
        Me.txtBarData29.Name = "txtBarData29"
        Me.txtBarData29.Style = "font-size: 9pt; "
        Me.txtBarData29.Text = "TextBox1"
        Me.txtBarData29.Top = 0.75!
        Me.txtBarData29.Visible = False
        Me.txtBarData29.Width = 0.25!
        '
        'txtBarData30
        '
        Me.txtBarData30.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBarData30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData30.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBarData30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData30.Border.RightColor = System.Drawing.Color.Black
        Me.txtBarData30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData30.Border.TopColor = System.Drawing.Color.Black
        Me.txtBarData30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBarData30.CanGrow = False
        Me.txtBarData30.Height = 0.1875!
        Me.txtBarData30.Left = 2.5625!
        Me.txtBarData30.MultiLine = False
        Me.txtBarData30.Name = "txtBarData30"
        Me.txtBarData30.Style = "font-size: 9pt; "
        Me.txtBarData30.Text = "TextBox1"
        Me.txtBarData30.Top = 0.75!
        Me.txtBarData30.Visible = False
        Me.txtBarData30.Width = 0.25!
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'txtSortID
        '
        Me.txtSortID.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSortID.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSortID.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSortID.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSortID.Border.RightColor = System.Drawing.Color.Black
        Me.txtSortID.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSortID.Border.TopColor = System.Drawing.Color.Black
        Me.txtSortID.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSortID.CanGrow = False
        Me.txtSortID.Height = 0.1875!
        Me.txtSortID.Left = 4.5!
        Me.txtSortID.MultiLine = False
        Me.txtSortID.Name = "txtSortID"
        Me.txtSortID.Style = "font-size: 9pt; "
        Me.txtSortID.Text = "TextBox1"
        Me.txtSortID.Top = 0.0!
        Me.txtSortID.Visible = False
        Me.txtSortID.Width = 0.25!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanGrow = False
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtSortID})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanGrow = False
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'ComRptShohinBarCode30
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.685417!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; " & _
                    "color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.labelHyoukabanInfo01, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.labelHyoukabanInfo00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelHyoukabanInfo29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarData30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSortID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
