<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RptCustomerA4_12
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'ActiveReport がコンポーネント一覧に対して dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ' 面の並び: 左→右、上→下（2 列 × 6 段、012 ComRptCustomer12 と同じ寸法・インチ）
    Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.PageHeader.Height = 0!
        Me.GroupHeader1.Height = 0!
        Me.GroupFooter1.Height = 0!
        Me.PageFooter.Height = 0!
        Me.Detail.Height = 10.0!
        Me.PrintWidth = 6.6!
        Me.lblSheet01 = New DataDynamics.ActiveReports.Label
        Me.lblSheet01.Name = "lblSheet01"
        Me.lblSheet01.Left = 0.0!
        Me.lblSheet01.Top = 0.0!
        Me.lblSheet01.Width = 3.2!
        Me.lblSheet01.Height = 1.6!
        Me.lblSheet01.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet01)
        Me.txtCustomerCD01 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD01.Name = "txtCustomerCD01"
        Me.txtCustomerCD01.Left = 0.0!
        Me.txtCustomerCD01.Top = 0.0!
        Me.txtCustomerCD01.Width = 0.5!
        Me.txtCustomerCD01.Height = 0.2!
        Me.txtCustomerCD01.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD01)
        Me.txtNotes01 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes01.Name = "txtNotes01"
        Me.txtNotes01.Left = 0.0!
        Me.txtNotes01.Top = 0.0!
        Me.txtNotes01.Width = 0.5!
        Me.txtNotes01.Height = 0.2!
        Me.txtNotes01.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes01)
        Me.labelHyoukabanInfo01 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo01.Name = "labelHyoukabanInfo01"
        Me.labelHyoukabanInfo01.Left = 0.0!
        Me.labelHyoukabanInfo01.Top = 0.0!
        Me.labelHyoukabanInfo01.Width = 3.2!
        Me.labelHyoukabanInfo01.Height = 1.6!
        Me.labelHyoukabanInfo01.Text = "評価版"
        Me.labelHyoukabanInfo01.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo01.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo01)
        Me.lblSheet02 = New DataDynamics.ActiveReports.Label
        Me.lblSheet02.Name = "lblSheet02"
        Me.lblSheet02.Left = 3.4!
        Me.lblSheet02.Top = 0.0!
        Me.lblSheet02.Width = 3.2!
        Me.lblSheet02.Height = 1.6!
        Me.lblSheet02.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet02)
        Me.txtCustomerCD02 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD02.Name = "txtCustomerCD02"
        Me.txtCustomerCD02.Left = 3.4!
        Me.txtCustomerCD02.Top = 0.0!
        Me.txtCustomerCD02.Width = 0.5!
        Me.txtCustomerCD02.Height = 0.2!
        Me.txtCustomerCD02.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD02)
        Me.txtNotes02 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes02.Name = "txtNotes02"
        Me.txtNotes02.Left = 3.4!
        Me.txtNotes02.Top = 0.0!
        Me.txtNotes02.Width = 0.5!
        Me.txtNotes02.Height = 0.2!
        Me.txtNotes02.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes02)
        Me.labelHyoukabanInfo02 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo02.Name = "labelHyoukabanInfo02"
        Me.labelHyoukabanInfo02.Left = 3.4!
        Me.labelHyoukabanInfo02.Top = 0.0!
        Me.labelHyoukabanInfo02.Width = 3.2!
        Me.labelHyoukabanInfo02.Height = 1.6!
        Me.labelHyoukabanInfo02.Text = "評価版"
        Me.labelHyoukabanInfo02.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo02.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo02)
        Me.lblSheet03 = New DataDynamics.ActiveReports.Label
        Me.lblSheet03.Name = "lblSheet03"
        Me.lblSheet03.Left = 0.0!
        Me.lblSheet03.Top = 1.665!
        Me.lblSheet03.Width = 3.2!
        Me.lblSheet03.Height = 1.6!
        Me.lblSheet03.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet03)
        Me.txtCustomerCD03 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD03.Name = "txtCustomerCD03"
        Me.txtCustomerCD03.Left = 0.0!
        Me.txtCustomerCD03.Top = 1.665!
        Me.txtCustomerCD03.Width = 0.5!
        Me.txtCustomerCD03.Height = 0.2!
        Me.txtCustomerCD03.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD03)
        Me.txtNotes03 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes03.Name = "txtNotes03"
        Me.txtNotes03.Left = 0.0!
        Me.txtNotes03.Top = 1.665!
        Me.txtNotes03.Width = 0.5!
        Me.txtNotes03.Height = 0.2!
        Me.txtNotes03.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes03)
        Me.labelHyoukabanInfo03 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo03.Name = "labelHyoukabanInfo03"
        Me.labelHyoukabanInfo03.Left = 0.0!
        Me.labelHyoukabanInfo03.Top = 1.665!
        Me.labelHyoukabanInfo03.Width = 3.2!
        Me.labelHyoukabanInfo03.Height = 1.6!
        Me.labelHyoukabanInfo03.Text = "評価版"
        Me.labelHyoukabanInfo03.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo03.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo03)
        Me.lblSheet04 = New DataDynamics.ActiveReports.Label
        Me.lblSheet04.Name = "lblSheet04"
        Me.lblSheet04.Left = 3.4!
        Me.lblSheet04.Top = 1.665!
        Me.lblSheet04.Width = 3.2!
        Me.lblSheet04.Height = 1.6!
        Me.lblSheet04.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet04)
        Me.txtCustomerCD04 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD04.Name = "txtCustomerCD04"
        Me.txtCustomerCD04.Left = 3.4!
        Me.txtCustomerCD04.Top = 1.665!
        Me.txtCustomerCD04.Width = 0.5!
        Me.txtCustomerCD04.Height = 0.2!
        Me.txtCustomerCD04.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD04)
        Me.txtNotes04 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes04.Name = "txtNotes04"
        Me.txtNotes04.Left = 3.4!
        Me.txtNotes04.Top = 1.665!
        Me.txtNotes04.Width = 0.5!
        Me.txtNotes04.Height = 0.2!
        Me.txtNotes04.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes04)
        Me.labelHyoukabanInfo04 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo04.Name = "labelHyoukabanInfo04"
        Me.labelHyoukabanInfo04.Left = 3.4!
        Me.labelHyoukabanInfo04.Top = 1.665!
        Me.labelHyoukabanInfo04.Width = 3.2!
        Me.labelHyoukabanInfo04.Height = 1.6!
        Me.labelHyoukabanInfo04.Text = "評価版"
        Me.labelHyoukabanInfo04.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo04.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo04)
        Me.lblSheet05 = New DataDynamics.ActiveReports.Label
        Me.lblSheet05.Name = "lblSheet05"
        Me.lblSheet05.Left = 0.0!
        Me.lblSheet05.Top = 3.33!
        Me.lblSheet05.Width = 3.2!
        Me.lblSheet05.Height = 1.6!
        Me.lblSheet05.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet05)
        Me.txtCustomerCD05 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD05.Name = "txtCustomerCD05"
        Me.txtCustomerCD05.Left = 0.0!
        Me.txtCustomerCD05.Top = 3.33!
        Me.txtCustomerCD05.Width = 0.5!
        Me.txtCustomerCD05.Height = 0.2!
        Me.txtCustomerCD05.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD05)
        Me.txtNotes05 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes05.Name = "txtNotes05"
        Me.txtNotes05.Left = 0.0!
        Me.txtNotes05.Top = 3.33!
        Me.txtNotes05.Width = 0.5!
        Me.txtNotes05.Height = 0.2!
        Me.txtNotes05.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes05)
        Me.labelHyoukabanInfo05 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo05.Name = "labelHyoukabanInfo05"
        Me.labelHyoukabanInfo05.Left = 0.0!
        Me.labelHyoukabanInfo05.Top = 3.33!
        Me.labelHyoukabanInfo05.Width = 3.2!
        Me.labelHyoukabanInfo05.Height = 1.6!
        Me.labelHyoukabanInfo05.Text = "評価版"
        Me.labelHyoukabanInfo05.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo05.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo05)
        Me.lblSheet06 = New DataDynamics.ActiveReports.Label
        Me.lblSheet06.Name = "lblSheet06"
        Me.lblSheet06.Left = 3.4!
        Me.lblSheet06.Top = 3.33!
        Me.lblSheet06.Width = 3.2!
        Me.lblSheet06.Height = 1.6!
        Me.lblSheet06.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet06)
        Me.txtCustomerCD06 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD06.Name = "txtCustomerCD06"
        Me.txtCustomerCD06.Left = 3.4!
        Me.txtCustomerCD06.Top = 3.33!
        Me.txtCustomerCD06.Width = 0.5!
        Me.txtCustomerCD06.Height = 0.2!
        Me.txtCustomerCD06.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD06)
        Me.txtNotes06 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes06.Name = "txtNotes06"
        Me.txtNotes06.Left = 3.4!
        Me.txtNotes06.Top = 3.33!
        Me.txtNotes06.Width = 0.5!
        Me.txtNotes06.Height = 0.2!
        Me.txtNotes06.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes06)
        Me.labelHyoukabanInfo06 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo06.Name = "labelHyoukabanInfo06"
        Me.labelHyoukabanInfo06.Left = 3.4!
        Me.labelHyoukabanInfo06.Top = 3.33!
        Me.labelHyoukabanInfo06.Width = 3.2!
        Me.labelHyoukabanInfo06.Height = 1.6!
        Me.labelHyoukabanInfo06.Text = "評価版"
        Me.labelHyoukabanInfo06.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo06.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo06)
        Me.lblSheet07 = New DataDynamics.ActiveReports.Label
        Me.lblSheet07.Name = "lblSheet07"
        Me.lblSheet07.Left = 0.0!
        Me.lblSheet07.Top = 4.995!
        Me.lblSheet07.Width = 3.2!
        Me.lblSheet07.Height = 1.6!
        Me.lblSheet07.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet07)
        Me.txtCustomerCD07 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD07.Name = "txtCustomerCD07"
        Me.txtCustomerCD07.Left = 0.0!
        Me.txtCustomerCD07.Top = 4.995!
        Me.txtCustomerCD07.Width = 0.5!
        Me.txtCustomerCD07.Height = 0.2!
        Me.txtCustomerCD07.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD07)
        Me.txtNotes07 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes07.Name = "txtNotes07"
        Me.txtNotes07.Left = 0.0!
        Me.txtNotes07.Top = 4.995!
        Me.txtNotes07.Width = 0.5!
        Me.txtNotes07.Height = 0.2!
        Me.txtNotes07.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes07)
        Me.labelHyoukabanInfo07 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo07.Name = "labelHyoukabanInfo07"
        Me.labelHyoukabanInfo07.Left = 0.0!
        Me.labelHyoukabanInfo07.Top = 4.995!
        Me.labelHyoukabanInfo07.Width = 3.2!
        Me.labelHyoukabanInfo07.Height = 1.6!
        Me.labelHyoukabanInfo07.Text = "評価版"
        Me.labelHyoukabanInfo07.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo07.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo07)
        Me.lblSheet08 = New DataDynamics.ActiveReports.Label
        Me.lblSheet08.Name = "lblSheet08"
        Me.lblSheet08.Left = 3.4!
        Me.lblSheet08.Top = 4.995!
        Me.lblSheet08.Width = 3.2!
        Me.lblSheet08.Height = 1.6!
        Me.lblSheet08.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet08)
        Me.txtCustomerCD08 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD08.Name = "txtCustomerCD08"
        Me.txtCustomerCD08.Left = 3.4!
        Me.txtCustomerCD08.Top = 4.995!
        Me.txtCustomerCD08.Width = 0.5!
        Me.txtCustomerCD08.Height = 0.2!
        Me.txtCustomerCD08.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD08)
        Me.txtNotes08 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes08.Name = "txtNotes08"
        Me.txtNotes08.Left = 3.4!
        Me.txtNotes08.Top = 4.995!
        Me.txtNotes08.Width = 0.5!
        Me.txtNotes08.Height = 0.2!
        Me.txtNotes08.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes08)
        Me.labelHyoukabanInfo08 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo08.Name = "labelHyoukabanInfo08"
        Me.labelHyoukabanInfo08.Left = 3.4!
        Me.labelHyoukabanInfo08.Top = 4.995!
        Me.labelHyoukabanInfo08.Width = 3.2!
        Me.labelHyoukabanInfo08.Height = 1.6!
        Me.labelHyoukabanInfo08.Text = "評価版"
        Me.labelHyoukabanInfo08.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo08.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo08)
        Me.lblSheet09 = New DataDynamics.ActiveReports.Label
        Me.lblSheet09.Name = "lblSheet09"
        Me.lblSheet09.Left = 0.0!
        Me.lblSheet09.Top = 6.66!
        Me.lblSheet09.Width = 3.2!
        Me.lblSheet09.Height = 1.6!
        Me.lblSheet09.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet09)
        Me.txtCustomerCD09 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD09.Name = "txtCustomerCD09"
        Me.txtCustomerCD09.Left = 0.0!
        Me.txtCustomerCD09.Top = 6.66!
        Me.txtCustomerCD09.Width = 0.5!
        Me.txtCustomerCD09.Height = 0.2!
        Me.txtCustomerCD09.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD09)
        Me.txtNotes09 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes09.Name = "txtNotes09"
        Me.txtNotes09.Left = 0.0!
        Me.txtNotes09.Top = 6.66!
        Me.txtNotes09.Width = 0.5!
        Me.txtNotes09.Height = 0.2!
        Me.txtNotes09.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes09)
        Me.labelHyoukabanInfo09 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo09.Name = "labelHyoukabanInfo09"
        Me.labelHyoukabanInfo09.Left = 0.0!
        Me.labelHyoukabanInfo09.Top = 6.66!
        Me.labelHyoukabanInfo09.Width = 3.2!
        Me.labelHyoukabanInfo09.Height = 1.6!
        Me.labelHyoukabanInfo09.Text = "評価版"
        Me.labelHyoukabanInfo09.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo09.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo09)
        Me.lblSheet10 = New DataDynamics.ActiveReports.Label
        Me.lblSheet10.Name = "lblSheet10"
        Me.lblSheet10.Left = 3.4!
        Me.lblSheet10.Top = 6.66!
        Me.lblSheet10.Width = 3.2!
        Me.lblSheet10.Height = 1.6!
        Me.lblSheet10.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet10)
        Me.txtCustomerCD10 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD10.Name = "txtCustomerCD10"
        Me.txtCustomerCD10.Left = 3.4!
        Me.txtCustomerCD10.Top = 6.66!
        Me.txtCustomerCD10.Width = 0.5!
        Me.txtCustomerCD10.Height = 0.2!
        Me.txtCustomerCD10.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD10)
        Me.txtNotes10 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes10.Name = "txtNotes10"
        Me.txtNotes10.Left = 3.4!
        Me.txtNotes10.Top = 6.66!
        Me.txtNotes10.Width = 0.5!
        Me.txtNotes10.Height = 0.2!
        Me.txtNotes10.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes10)
        Me.labelHyoukabanInfo10 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo10.Name = "labelHyoukabanInfo10"
        Me.labelHyoukabanInfo10.Left = 3.4!
        Me.labelHyoukabanInfo10.Top = 6.66!
        Me.labelHyoukabanInfo10.Width = 3.2!
        Me.labelHyoukabanInfo10.Height = 1.6!
        Me.labelHyoukabanInfo10.Text = "評価版"
        Me.labelHyoukabanInfo10.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo10.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo10)
        Me.lblSheet11 = New DataDynamics.ActiveReports.Label
        Me.lblSheet11.Name = "lblSheet11"
        Me.lblSheet11.Left = 0.0!
        Me.lblSheet11.Top = 8.325!
        Me.lblSheet11.Width = 3.2!
        Me.lblSheet11.Height = 1.6!
        Me.lblSheet11.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet11)
        Me.txtCustomerCD11 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD11.Name = "txtCustomerCD11"
        Me.txtCustomerCD11.Left = 0.0!
        Me.txtCustomerCD11.Top = 8.325!
        Me.txtCustomerCD11.Width = 0.5!
        Me.txtCustomerCD11.Height = 0.2!
        Me.txtCustomerCD11.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD11)
        Me.txtNotes11 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes11.Name = "txtNotes11"
        Me.txtNotes11.Left = 0.0!
        Me.txtNotes11.Top = 8.325!
        Me.txtNotes11.Width = 0.5!
        Me.txtNotes11.Height = 0.2!
        Me.txtNotes11.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes11)
        Me.labelHyoukabanInfo11 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo11.Name = "labelHyoukabanInfo11"
        Me.labelHyoukabanInfo11.Left = 0.0!
        Me.labelHyoukabanInfo11.Top = 8.325!
        Me.labelHyoukabanInfo11.Width = 3.2!
        Me.labelHyoukabanInfo11.Height = 1.6!
        Me.labelHyoukabanInfo11.Text = "評価版"
        Me.labelHyoukabanInfo11.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo11.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo11)
        Me.lblSheet12 = New DataDynamics.ActiveReports.Label
        Me.lblSheet12.Name = "lblSheet12"
        Me.lblSheet12.Left = 3.4!
        Me.lblSheet12.Top = 8.325!
        Me.lblSheet12.Width = 3.2!
        Me.lblSheet12.Height = 1.6!
        Me.lblSheet12.Style = "font-size: 9pt; font-family: ＭＳ ゴシック; "
        Me.Detail.Controls.Add(Me.lblSheet12)
        Me.txtCustomerCD12 = New DataDynamics.ActiveReports.TextBox
        Me.txtCustomerCD12.Name = "txtCustomerCD12"
        Me.txtCustomerCD12.Left = 3.4!
        Me.txtCustomerCD12.Top = 8.325!
        Me.txtCustomerCD12.Width = 0.5!
        Me.txtCustomerCD12.Height = 0.2!
        Me.txtCustomerCD12.Visible = False
        Me.Detail.Controls.Add(Me.txtCustomerCD12)
        Me.txtNotes12 = New DataDynamics.ActiveReports.TextBox
        Me.txtNotes12.Name = "txtNotes12"
        Me.txtNotes12.Left = 3.4!
        Me.txtNotes12.Top = 8.325!
        Me.txtNotes12.Width = 0.5!
        Me.txtNotes12.Height = 0.2!
        Me.txtNotes12.Visible = False
        Me.Detail.Controls.Add(Me.txtNotes12)
        Me.labelHyoukabanInfo12 = New DataDynamics.ActiveReports.Label
        Me.labelHyoukabanInfo12.Name = "labelHyoukabanInfo12"
        Me.labelHyoukabanInfo12.Left = 3.4!
        Me.labelHyoukabanInfo12.Top = 8.325!
        Me.labelHyoukabanInfo12.Width = 3.2!
        Me.labelHyoukabanInfo12.Height = 1.6!
        Me.labelHyoukabanInfo12.Text = "評価版"
        Me.labelHyoukabanInfo12.Style = "color: Silver; font-size: 36pt; text-align: center; "
        Me.labelHyoukabanInfo12.Visible = False
        Me.Detail.Controls.Add(Me.labelHyoukabanInfo12)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lblSheet01 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo01 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet02 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo02 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet03 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo03 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet04 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo04 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet05 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo05 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet06 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo06 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet07 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo07 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet08 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo08 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet09 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo09 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet10 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo10 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo11 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSheet12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCustomerCD12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNotes12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents labelHyoukabanInfo12 As DataDynamics.ActiveReports.Label
End Class
