Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " Designer generated code "

    Private WithEvents Label95 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShutokuzeiName As DataDynamics.ActiveReports.Label
    Private WithEvents Label97 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Tax rows step 0.15 inches (4.8, 4.95, 5.1, 5.25), and the subtotal row follows at 5.4.
    ''' </summary>
    Private WithEvents Label99 As DataDynamics.ActiveReports.Label
    Private WithEvents Label100 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The 4.8 row is split 0.35+0.55=0.9, then 0.9+0.2=1.1, then 1.1+0.4=1.5, so any width change
    ''' shifts the cells to its right.
    ''' </summary>
    Private WithEvents lblJidoshaZeiMonth As DataDynamics.ActiveReports.Label
    Private WithEvents Label106 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The 5.55 insurance row packs seven cells from 0.35 to 2.9.
    ''' </summary>
    Private WithEvents lblHokenryo1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label102 As DataDynamics.ActiveReports.Label
    Private WithEvents Label103 As DataDynamics.ActiveReports.Label
    Private WithEvents Label105 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryo2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryo3 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' These 0.45-tall cells stack at 5.55, 6.0 and 6.45, ending at 6.9, where the subtotal row
    ''' starts.
    ''' </summary>
    Private WithEvents Label112 As DataDynamics.ActiveReports.Label
    Private WithEvents Label113 As DataDynamics.ActiveReports.Label
    Private WithEvents Label114 As DataDynamics.ActiveReports.Label
    Private WithEvents Label115 As DataDynamics.ActiveReports.Label
    Private WithEvents LblHokenryoHO As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Height 0.45 spans the three 0.15 rows at 5.85, 6.0 and 6.15.
    ''' </summary>
    Private WithEvents lblAzukari1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label124 As DataDynamics.ActiveReports.Label
    Private WithEvents Label125 As DataDynamics.ActiveReports.Label
    Private WithEvents Label123 As DataDynamics.ActiveReports.Label
    Private WithEvents Label127 As DataDynamics.ActiveReports.Label
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        Me.lblJisoshaZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblJisoshaZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJisoshaZei.Height = 0.15!
        Me.lblJisoshaZei.HyperLink = Nothing
        Me.lblJisoshaZei.Left = 1.5!
        Me.lblJisoshaZei.Name = "lblJisoshaZei"
        Me.lblJisoshaZei.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJisoshaZei.Text = "lblJisoshaZei"
        Me.lblJisoshaZei.Top = 4.8!
        Me.lblJisoshaZei.Width = 1.05!
        '
        'lblJidoshaShutokuZei
        '
        Me.lblJidoshaShutokuZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaShutokuZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShutokuZei.Height = 0.15!
        Me.lblJidoshaShutokuZei.HyperLink = Nothing
        Me.lblJidoshaShutokuZei.Left = 1.5!
        Me.lblJidoshaShutokuZei.Name = "lblJidoshaShutokuZei"
        Me.lblJidoshaShutokuZei.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJidoshaShutokuZei.Text = "lblJidoshaShutokuZei"
        Me.lblJidoshaShutokuZei.Top = 4.95!
        Me.lblJidoshaShutokuZei.Width = 1.05!
        '
        'Label95
        '
        Me.Label95.Border.BottomColor = System.Drawing.Color.Black
        Me.Label95.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label95.Border.LeftColor = System.Drawing.Color.Black
        Me.Label95.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label95.Border.RightColor = System.Drawing.Color.Black
        Me.Label95.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label95.Border.TopColor = System.Drawing.Color.Black
        Me.Label95.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label95.Height = 0.15!
        Me.Label95.HyperLink = Nothing
        Me.Label95.Left = 0.35!
        Me.Label95.Name = "Label95"
        Me.Label95.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label95.Text = "自動車税"
        Me.Label95.Top = 4.8!
        Me.Label95.Width = 0.55!
        '
        'lblShutokuzeiName
        '
        Me.lblShutokuzeiName.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShutokuzeiName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShutokuzeiName.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShutokuzeiName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShutokuzeiName.Border.RightColor = System.Drawing.Color.Black
        Me.lblShutokuzeiName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShutokuzeiName.Border.TopColor = System.Drawing.Color.Black
        Me.lblShutokuzeiName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShutokuzeiName.Height = 0.15!
        Me.lblShutokuzeiName.HyperLink = Nothing
        Me.lblShutokuzeiName.Left = 0.35!
        Me.lblShutokuzeiName.Name = "lblShutokuzeiName"
        Me.lblShutokuzeiName.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblShutokuzeiName.Text = "自 動 車 取 得 税"
        Me.lblShutokuzeiName.Top = 4.95!
        Me.lblShutokuzeiName.Width = 1.15!
        '
        'Label97
        '
        Me.Label97.Border.BottomColor = System.Drawing.Color.Black
        Me.Label97.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label97.Border.LeftColor = System.Drawing.Color.Black
        Me.Label97.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label97.Border.RightColor = System.Drawing.Color.Black
        Me.Label97.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label97.Border.TopColor = System.Drawing.Color.Black
        Me.Label97.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label97.Height = 0.15!
        Me.Label97.HyperLink = Nothing
        Me.Label97.Left = 0.35!
        Me.Label97.Name = "Label97"
        Me.Label97.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label97.Text = "自動車重量税"
        Me.Label97.Top = 5.1!
        Me.Label97.Width = 1.15!
        '
        'Label99
        '
        Me.Label99.Border.BottomColor = System.Drawing.Color.Black
        Me.Label99.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label99.Border.LeftColor = System.Drawing.Color.Black
        Me.Label99.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label99.Border.RightColor = System.Drawing.Color.Black
        Me.Label99.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label99.Border.TopColor = System.Drawing.Color.Black
        Me.Label99.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label99.Height = 0.15!
        Me.Label99.HyperLink = Nothing
        Me.Label99.Left = 0.35!
        Me.Label99.Name = "Label99"
        Me.Label99.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label99.Text = "下取車未納自動車税"
        Me.Label99.Top = 5.25!
        Me.Label99.Width = 1.15!
        '
        'Label100
        '
        Me.Label100.Border.BottomColor = System.Drawing.Color.Black
        Me.Label100.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label100.Border.LeftColor = System.Drawing.Color.Black
        Me.Label100.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label100.Border.RightColor = System.Drawing.Color.Black
        Me.Label100.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label100.Border.TopColor = System.Drawing.Color.Black
        Me.Label100.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label100.Height = 0.15!
        Me.Label100.HyperLink = Nothing
        Me.Label100.Left = 0.15!
        Me.Label100.Name = "Label100"
        Me.Label100.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ ゴ" & _
            "シック; vertical-align: middle; "
        Me.Label100.Text = "小　　　計"
        Me.Label100.Top = 5.4!
        Me.Label100.Width = 1.35!
        '
        'lblJidoshaJuryoZei
        '
        Me.lblJidoshaJuryoZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaJuryoZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaJuryoZei.Height = 0.15!
        Me.lblJidoshaJuryoZei.HyperLink = Nothing
        Me.lblJidoshaJuryoZei.Left = 1.5!
        Me.lblJidoshaJuryoZei.Name = "lblJidoshaJuryoZei"
        Me.lblJidoshaJuryoZei.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJidoshaJuryoZei.Text = "lblJidoshaJuryoZei"
        Me.lblJidoshaJuryoZei.Top = 5.1!
        Me.lblJidoshaJuryoZei.Width = 1.05!
        '
        'lblShitadoriMinouZei
        '
        Me.lblShitadoriMinouZei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriMinouZei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriMinouZei.Height = 0.15!
        Me.lblShitadoriMinouZei.HyperLink = Nothing
        Me.lblShitadoriMinouZei.Left = 1.5!
        Me.lblShitadoriMinouZei.Name = "lblShitadoriMinouZei"
        Me.lblShitadoriMinouZei.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblShitadoriMinouZei.Text = "lblShitadoriMinouZei"
        Me.lblShitadoriMinouZei.Top = 5.25!
        Me.lblShitadoriMinouZei.Width = 1.05!
        '
        'lblJidoshaShozeiTotal
        '
        Me.lblJidoshaShozeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaShozeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaShozeiTotal.Height = 0.15!
        Me.lblJidoshaShozeiTotal.HyperLink = Nothing
        Me.lblJidoshaShozeiTotal.Left = 1.5!
        Me.lblJidoshaShozeiTotal.Name = "lblJidoshaShozeiTotal"
        Me.lblJidoshaShozeiTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJidoshaShozeiTotal.Text = "lblJidoshaShozeiTotal"
        Me.lblJidoshaShozeiTotal.Top = 5.4!
        Me.lblJidoshaShozeiTotal.Width = 1.05!
        '
        'lblJidoshaZeiMonth
        '
        Me.lblJidoshaZeiMonth.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Border.RightColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Border.TopColor = System.Drawing.Color.Black
        Me.lblJidoshaZeiMonth.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJidoshaZeiMonth.Height = 0.15!
        Me.lblJidoshaZeiMonth.HyperLink = Nothing
        Me.lblJidoshaZeiMonth.Left = 0.9!
        Me.lblJidoshaZeiMonth.Name = "lblJidoshaZeiMonth"
        Me.lblJidoshaZeiMonth.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJidoshaZeiMonth.Text = "lblJidoshaZeiMonth"
        Me.lblJidoshaZeiMonth.Top = 4.8!
        Me.lblJidoshaZeiMonth.Width = 0.2!
        '
        'Label106
        '
        Me.Label106.Border.BottomColor = System.Drawing.Color.Black
        Me.Label106.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label106.Border.LeftColor = System.Drawing.Color.Black
        Me.Label106.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label106.Border.RightColor = System.Drawing.Color.Black
        Me.Label106.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label106.Border.TopColor = System.Drawing.Color.Black
        Me.Label106.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label106.Height = 0.15!
        Me.Label106.HyperLink = Nothing
        Me.Label106.Left = 1.1!
        Me.Label106.Name = "Label106"
        Me.Label106.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label106.Text = "月より"
        Me.Label106.Top = 4.8!
        Me.Label106.Width = 0.4!
        '
        'lblJibaiseki
        '
        Me.lblJibaiseki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Border.RightColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Border.TopColor = System.Drawing.Color.Black
        Me.lblJibaiseki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaiseki.Height = 0.15!
        Me.lblJibaiseki.HyperLink = Nothing
        Me.lblJibaiseki.Left = 1.15!
        Me.lblJibaiseki.Name = "lblJibaiseki"
        Me.lblJibaiseki.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJibaiseki.Text = "lblJibaiseki"
        Me.lblJibaiseki.Top = 5.55!
        Me.lblJibaiseki.Width = 0.5!
        '
        'lblJAF
        '
        Me.lblJAF.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJAF.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJAF.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Border.RightColor = System.Drawing.Color.Black
        Me.lblJAF.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Border.TopColor = System.Drawing.Color.Black
        Me.lblJAF.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJAF.Height = 0.15!
        Me.lblJAF.HyperLink = Nothing
        Me.lblJAF.Left = 1.5!
        Me.lblJAF.Name = "lblJAF"
        Me.lblJAF.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblJAF.Text = "lblJAF"
        Me.lblJAF.Top = 5.7!
        Me.lblJAF.Width = 1.05!
        '
        'lblHokenryo1
        '
        Me.lblHokenryo1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo1.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo1.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo1.Height = 0.15!
        Me.lblHokenryo1.HyperLink = Nothing
        Me.lblHokenryo1.Left = 0.35!
        Me.lblHokenryo1.Name = "lblHokenryo1"
        Me.lblHokenryo1.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblHokenryo1.Text = "保険料"
        Me.lblHokenryo1.Top = 5.55!
        Me.lblHokenryo1.Width = 0.4!
        '
        'Label102
        '
        Me.Label102.Border.BottomColor = System.Drawing.Color.Black
        Me.Label102.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label102.Border.LeftColor = System.Drawing.Color.Black
        Me.Label102.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label102.Border.RightColor = System.Drawing.Color.Black
        Me.Label102.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label102.Border.TopColor = System.Drawing.Color.Black
        Me.Label102.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label102.Height = 0.15!
        Me.Label102.HyperLink = Nothing
        Me.Label102.Left = 0.35!
        Me.Label102.Name = "Label102"
        Me.Label102.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label102.Text = "Ｊ Ａ Ｆ 加 入 料"
        Me.Label102.Top = 5.7!
        Me.Label102.Width = 1.15!
        '
        'Label103
        '
        Me.Label103.Border.BottomColor = System.Drawing.Color.Black
        Me.Label103.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label103.Border.LeftColor = System.Drawing.Color.Black
        Me.Label103.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label103.Border.RightColor = System.Drawing.Color.Black
        Me.Label103.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label103.Border.TopColor = System.Drawing.Color.Black
        Me.Label103.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label103.Height = 0.15!
        Me.Label103.HyperLink = Nothing
        Me.Label103.Left = 0.15!
        Me.Label103.Name = "Label103"
        Me.Label103.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label103.Text = "下取車価格"
        Me.Label103.Top = 7.6!
        Me.Label103.Width = 1.35!
        '
        'Label105
        '
        Me.Label105.Border.BottomColor = System.Drawing.Color.Black
        Me.Label105.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label105.Border.LeftColor = System.Drawing.Color.Black
        Me.Label105.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label105.Border.RightColor = System.Drawing.Color.Black
        Me.Label105.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label105.Border.TopColor = System.Drawing.Color.Black
        Me.Label105.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label105.Height = 0.15!
        Me.Label105.HyperLink = Nothing
        Me.Label105.Left = 0.15!
        Me.Label105.Name = "Label105"
        Me.Label105.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ ゴ" & _
            "シック; vertical-align: middle; "
        Me.Label105.Text = "小　　　計"
        Me.Label105.Top = 6.9!
        Me.Label105.Width = 1.35!
        '
        'lblShidatoriKakaku
        '
        Me.lblShidatoriKakaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShidatoriKakaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidatoriKakaku.Height = 0.15!
        Me.lblShidatoriKakaku.HyperLink = Nothing
        Me.lblShidatoriKakaku.Left = 1.5!
        Me.lblShidatoriKakaku.Name = "lblShidatoriKakaku"
        Me.lblShidatoriKakaku.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblShidatoriKakaku.Text = "lblShidatoriKakaku"
        Me.lblShidatoriKakaku.Top = 7.6!
        Me.lblShidatoriKakaku.Width = 1.05!
        '
        'lblShitadoriTotal
        '
        Me.lblShitadoriTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriTotal.Height = 0.15!
        Me.lblShitadoriTotal.HyperLink = Nothing
        Me.lblShitadoriTotal.Left = 1.5!
        Me.lblShitadoriTotal.Name = "lblShitadoriTotal"
        Me.lblShitadoriTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblShitadoriTotal.Text = "lblShitadoriTotal"
        Me.lblShitadoriTotal.Top = 8.05!
        Me.lblShitadoriTotal.Width = 1.05!
        '
        'lblGenkin
        '
        Me.lblGenkin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Border.RightColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Border.TopColor = System.Drawing.Color.Black
        Me.lblGenkin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblGenkin.Height = 0.15!
        Me.lblGenkin.HyperLink = Nothing
        Me.lblGenkin.Left = 1.5!
        Me.lblGenkin.Name = "lblGenkin"
        Me.lblGenkin.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblGenkin.Text = "lblGenkin"
        Me.lblGenkin.Top = 8.2!
        Me.lblGenkin.Width = 1.05!
        '
        'lblHokenryo2
        '
        Me.lblHokenryo2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryo2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryo2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo2.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryo2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo2.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryo2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo2.Height = 0.15!
        Me.lblHokenryo2.HyperLink = Nothing
        Me.lblHokenryo2.Left = 0.75!
        Me.lblHokenryo2.Name = "lblHokenryo2"
        Me.lblHokenryo2.Style = "text-align: center; font-size: 6.5pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblHokenryo2.Text = "(自賠責)"
        Me.lblHokenryo2.Top = 5.55!
        Me.lblHokenryo2.Width = 0.4!
        '
        'lblHokenryo3
        '
        Me.lblHokenryo3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHokenryo3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHokenryo3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo3.Border.RightColor = System.Drawing.Color.Black
        Me.lblHokenryo3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo3.Border.TopColor = System.Drawing.Color.Black
        Me.lblHokenryo3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHokenryo3.Height = 0.15!
        Me.lblHokenryo3.HyperLink = Nothing
        Me.lblHokenryo3.Left = 1.65!
        Me.lblHokenryo3.Name = "lblHokenryo3"
        Me.lblHokenryo3.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblHokenryo3.Text = "(任意)"
        Me.lblHokenryo3.Top = 5.55!
        Me.lblHokenryo3.Width = 0.35!
        '
        'Label112
        '
        Me.Label112.Border.BottomColor = System.Drawing.Color.Black
        Me.Label112.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label112.Border.LeftColor = System.Drawing.Color.Black
        Me.Label112.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label112.Border.RightColor = System.Drawing.Color.Black
        Me.Label112.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label112.Border.TopColor = System.Drawing.Color.Black
        Me.Label112.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label112.Height = 0.45!
        Me.Label112.HyperLink = Nothing
        Me.Label112.Left = 0.15!
        Me.Label112.Name = "Label112"
        Me.Label112.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ ゴ" & _
            "シック; vertical-align: middle; "
        Me.Label112.Text = "そ"
        Me.Label112.Top = 5.55!
        Me.Label112.Width = 0.15!
        '
        'Label113
        '
        Me.Label113.Border.BottomColor = System.Drawing.Color.Black
        Me.Label113.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label113.Border.LeftColor = System.Drawing.Color.Black
        Me.Label113.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label113.Border.RightColor = System.Drawing.Color.Black
        Me.Label113.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label113.Border.TopColor = System.Drawing.Color.Black
        Me.Label113.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label113.Height = 0.45!
        Me.Label113.HyperLink = Nothing
        Me.Label113.Left = 0.15!
        Me.Label113.Name = "Label113"
        Me.Label113.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ ゴ" & _
            "シック; vertical-align: middle; "
        Me.Label113.Text = "の"
        Me.Label113.Top = 6.0!
        Me.Label113.Width = 0.15!
        '
        'Label114
        '
        Me.Label114.Border.BottomColor = System.Drawing.Color.Black
        Me.Label114.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label114.Border.LeftColor = System.Drawing.Color.Black
        Me.Label114.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label114.Border.RightColor = System.Drawing.Color.Black
        Me.Label114.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label114.Border.TopColor = System.Drawing.Color.Black
        Me.Label114.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label114.Height = 0.45!
        Me.Label114.HyperLink = Nothing
        Me.Label114.Left = 0.15!
        Me.Label114.Name = "Label114"
        Me.Label114.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ ゴ" & _
            "シック; vertical-align: middle; "
        Me.Label114.Text = "他"
        Me.Label114.Top = 6.45!
        Me.Label114.Width = 0.15!
        '
        'Label115
        '
        Me.Label115.Border.BottomColor = System.Drawing.Color.Black
        Me.Label115.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label115.Border.LeftColor = System.Drawing.Color.Black
        Me.Label115.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label115.Border.RightColor = System.Drawing.Color.Black
        Me.Label115.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label115.Border.TopColor = System.Drawing.Color.Black
        Me.Label115.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label115.Height = 0.15!
        Me.Label115.HyperLink = Nothing
        Me.Label115.Left = 0.15!
        Me.Label115.Name = "Label115"
        Me.Label115.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-famil" & _
            "y: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label115.Text = "計　　(B)"
        Me.Label115.Top = 7.05!
        Me.Label115.Width = 1.35!
        '
        'LblHokenryoHO
        '
        Me.LblHokenryoHO.Border.BottomColor = System.Drawing.Color.Black
        Me.LblHokenryoHO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LblHokenryoHO.Border.LeftColor = System.Drawing.Color.Black
        Me.LblHokenryoHO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LblHokenryoHO.Border.RightColor = System.Drawing.Color.Black
        Me.LblHokenryoHO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LblHokenryoHO.Border.TopColor = System.Drawing.Color.Black
        Me.LblHokenryoHO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LblHokenryoHO.Height = 0.15!
        Me.LblHokenryoHO.HyperLink = Nothing
        Me.LblHokenryoHO.Left = 2.6!
        Me.LblHokenryoHO.Name = "LblHokenryoHO"
        Me.LblHokenryoHO.Style = "text-align: center; font-size: 7pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.LblHokenryoHO.Text = "(ﾎ)"
        Me.LblHokenryoHO.Top = 5.55!
        Me.LblHokenryoHO.Width = 0.3!
        '
        'lblNini
        '
        Me.lblNini.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNini.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNini.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Border.RightColor = System.Drawing.Color.Black
        Me.lblNini.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Border.TopColor = System.Drawing.Color.Black
        Me.lblNini.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNini.Height = 0.15!
        Me.lblNini.HyperLink = Nothing
        Me.lblNini.Left = 2.0!
        Me.lblNini.Name = "lblNini"
        Me.lblNini.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblNini.Text = "lblNini"
        Me.lblNini.Top = 5.55!
        Me.lblNini.Width = 0.55!
        '
        'lblAzukari1
        '
        Me.lblAzukari1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukari1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukari1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukari1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukari1.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukari1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukari1.Border.TopColor = System.Drawing.Color.Black
        Me.lblAzukari1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukari1.Height = 0.45!
        Me.lblAzukari1.HyperLink = Nothing
        Me.lblAzukari1.Left = 0.3!
        Me.lblAzukari1.Name = "lblAzukari1"
        Me.lblAzukari1.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblAzukari1.Text = "預り法定費用"
        Me.lblAzukari1.Top = 5.85!
        Me.lblAzukari1.Width = 0.15!
        '
        'lblAzukariKensaToroku
        '
        Me.lblAzukariKensaToroku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Border.TopColor = System.Drawing.Color.Black
        Me.lblAzukariKensaToroku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariKensaToroku.Height = 0.15!
        Me.lblAzukariKensaToroku.HyperLink = Nothing
        Me.lblAzukariKensaToroku.Left = 1.5!
        Me.lblAzukariKensaToroku.Name = "lblAzukariKensaToroku"
        Me.lblAzukariKensaToroku.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblAzukariKensaToroku.Text = "lblAzukariKensaToroku"
        Me.lblAzukariKensaToroku.Top = 5.85!
        Me.lblAzukariKensaToroku.Width = 1.05!
        '
        'Label124
        '
        Me.Label124.Border.BottomColor = System.Drawing.Color.Black
        Me.Label124.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label124.Border.LeftColor = System.Drawing.Color.Black
        Me.Label124.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label124.Border.RightColor = System.Drawing.Color.Black
        Me.Label124.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label124.Border.TopColor = System.Drawing.Color.Black
        Me.Label124.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label124.Height = 0.15!
        Me.Label124.HyperLink = Nothing
        Me.Label124.Left = 0.45!
        Me.Label124.Name = "Label124"
        Me.Label124.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label124.Text = "検査登録"
        Me.Label124.Top = 5.85!
        Me.Label124.Width = 0.6!
        '
        'Label125
        '
        Me.Label125.Border.BottomColor = System.Drawing.Color.Black
        Me.Label125.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label125.Border.LeftColor = System.Drawing.Color.Black
        Me.Label125.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label125.Border.RightColor = System.Drawing.Color.Black
        Me.Label125.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label125.Border.TopColor = System.Drawing.Color.Black
        Me.Label125.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label125.Height = 0.15!
        Me.Label125.HyperLink = Nothing
        Me.Label125.Left = 1.05!
        Me.Label125.Name = "Label125"
        Me.Label125.Style = "text-align: center; font-size: 6pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label125.Text = "(指定持込)"
        Me.Label125.Top = 5.85!
        Me.Label125.Width = 0.45!
        '
        'Label123
        '
        Me.Label123.Border.BottomColor = System.Drawing.Color.Black
        Me.Label123.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label123.Border.LeftColor = System.Drawing.Color.Black
        Me.Label123.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label123.Border.RightColor = System.Drawing.Color.Black
        Me.Label123.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label123.Border.TopColor = System.Drawing.Color.Black
        Me.Label123.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label123.Height = 0.15!
        Me.Label123.HyperLink = Nothing
        Me.Label123.Left = 0.45!
        Me.Label123.Name = "Label123"
        Me.Label123.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label123.Text = "車　庫　証　明"
        Me.Label123.Top = 6.0!
        Me.Label123.Width = 1.05!
        '
        'lblAzukariShakoShomei
        '
        Me.lblAzukariShakoShomei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Border.TopColor = System.Drawing.Color.Black
        Me.lblAzukariShakoShomei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariShakoShomei.Height = 0.15!
        Me.lblAzukariShakoShomei.HyperLink = Nothing
        Me.lblAzukariShakoShomei.Left = 1.5!
        Me.lblAzukariShakoShomei.Name = "lblAzukariShakoShomei"
        Me.lblAzukariShakoShomei.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblAzukariShakoShomei.Text = "lblAzukariShakoShomei"
        Me.lblAzukariShakoShomei.Top = 6.0!
        Me.lblAzukariShakoShomei.Width = 1.05!
        '
        'Label127
        '
        Me.Label127.Border.BottomColor = System.Drawing.Color.Black
        Me.Label127.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label127.Border.LeftColor = System.Drawing.Color.Black
        Me.Label127.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label127.Border.RightColor = System.Drawing.Color.Black
        Me.Label127.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label127.Border.TopColor = System.Drawing.Color.Black
        Me.Label127.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label127.Height = 0.15!
        Me.Label127.HyperLink = Nothing
        Me.Label127.Left = 0.45!
        Me.Label127.Name = "Label127"
        Me.Label127.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.Label127.Text = "下　 取　 車"
        Me.Label127.Top = 6.15!
        Me.Label127.Width = 1.05!
        '
        'lblAzukariSitadori
        '
        Me.lblAzukariSitadori.Border.BottomColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Border.LeftColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Border.RightColor = System.Drawing.Color.Black
        Me.lblAzukariSitadori.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAzukariSitadori.Border.TopColor = System.Drawing.Color.Black

    End Sub

End Class
