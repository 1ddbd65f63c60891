Partial Public Class Rpt_OrdHakushi1

    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.Label78.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label78.Height = 0.25!
        Me.Label78.HyperLink = Nothing
        Me.Label78.Left = 3.7!
        Me.Label78.Name = "Label78"
        Me.Label78.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label78.Text = "特"
        Me.Label78.Top = 3.9!
        Me.Label78.Width = 0.15!
        '
        'Label79
        '
        Me.Label79.Border.BottomColor = System.Drawing.Color.Black
        Me.Label79.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Border.LeftColor = System.Drawing.Color.Black
        Me.Label79.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Border.RightColor = System.Drawing.Color.Black
        Me.Label79.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Border.TopColor = System.Drawing.Color.Black
        Me.Label79.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label79.Height = 0.21!
        Me.Label79.HyperLink = Nothing
        Me.Label79.Left = 3.7!
        Me.Label79.Name = "Label79"
        Me.Label79.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label79.Text = "下"
        Me.Label79.Top = 5.55!
        Me.Label79.Width = 0.15!
        '
        'lblFuzokuNm2
        '
        Me.lblFuzokuNm2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm2.Height = 0.15!
        Me.lblFuzokuNm2.HyperLink = Nothing
        Me.lblFuzokuNm2.Left = 3.9!
        Me.lblFuzokuNm2.Name = "lblFuzokuNm2"
        Me.lblFuzokuNm2.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm2.Text = "lblFuzokuNm2"
        Me.lblFuzokuNm2.Top = 2.55!
        Me.lblFuzokuNm2.Width = 2.31!
        '
        'lblFuzokuNm3
        '
        Me.lblFuzokuNm3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm3.Height = 0.15!
        Me.lblFuzokuNm3.HyperLink = Nothing
        Me.lblFuzokuNm3.Left = 3.9!
        Me.lblFuzokuNm3.Name = "lblFuzokuNm3"
        Me.lblFuzokuNm3.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm3.Text = "lblFuzokuNm3"
        Me.lblFuzokuNm3.Top = 2.7!
        Me.lblFuzokuNm3.Width = 2.31!
        '
        'lblFuzokuNm4
        '
        Me.lblFuzokuNm4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm4.Height = 0.15!
        Me.lblFuzokuNm4.HyperLink = Nothing
        Me.lblFuzokuNm4.Left = 3.9!
        Me.lblFuzokuNm4.Name = "lblFuzokuNm4"
        Me.lblFuzokuNm4.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm4.Text = "lblFuzokuNm4"
        Me.lblFuzokuNm4.Top = 2.85!
        Me.lblFuzokuNm4.Width = 2.31!
        '
        'lblFuzokuNm5
        '
        Me.lblFuzokuNm5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm5.Height = 0.15!
        Me.lblFuzokuNm5.HyperLink = Nothing
        Me.lblFuzokuNm5.Left = 3.9!
        Me.lblFuzokuNm5.Name = "lblFuzokuNm5"
        Me.lblFuzokuNm5.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm5.Text = "lblFuzokuNm5"
        Me.lblFuzokuNm5.Top = 3.0!
        Me.lblFuzokuNm5.Width = 2.31!
        '
        'lblFuzokuNm6
        '
        Me.lblFuzokuNm6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm6.Height = 0.15!
        Me.lblFuzokuNm6.HyperLink = Nothing
        Me.lblFuzokuNm6.Left = 3.9!
        Me.lblFuzokuNm6.Name = "lblFuzokuNm6"
        Me.lblFuzokuNm6.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm6.Text = "lblFuzokuNm6"
        Me.lblFuzokuNm6.Top = 3.15!
        Me.lblFuzokuNm6.Width = 2.31!
        '
        'lblFuzokuNm7
        '
        Me.lblFuzokuNm7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm7.Height = 0.15!
        Me.lblFuzokuNm7.HyperLink = Nothing
        Me.lblFuzokuNm7.Left = 3.9!
        Me.lblFuzokuNm7.Name = "lblFuzokuNm7"
        Me.lblFuzokuNm7.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm7.Text = "lblFuzokuNm7"
        Me.lblFuzokuNm7.Top = 3.3!
        Me.lblFuzokuNm7.Width = 2.31!
        '
        'lblFuzokuNm8
        '
        Me.lblFuzokuNm8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm8.Height = 0.15!
        Me.lblFuzokuNm8.HyperLink = Nothing
        Me.lblFuzokuNm8.Left = 3.9!
        Me.lblFuzokuNm8.Name = "lblFuzokuNm8"
        Me.lblFuzokuNm8.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm8.Text = "lblFuzokuNm8"
        Me.lblFuzokuNm8.Top = 3.45!
        Me.lblFuzokuNm8.Width = 2.31!
        '
        'lblFuzokuNm9
        '
        Me.lblFuzokuNm9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuNm9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuNm9.Height = 0.15!
        Me.lblFuzokuNm9.HyperLink = Nothing
        Me.lblFuzokuNm9.Left = 3.9!
        Me.lblFuzokuNm9.Name = "lblFuzokuNm9"
        Me.lblFuzokuNm9.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblFuzokuNm9.Text = "lblFuzokuNm9"
        Me.lblFuzokuNm9.Top = 3.6!
        Me.lblFuzokuNm9.Width = 2.31!
        '
        'Label88
        '
        Me.Label88.Border.BottomColor = System.Drawing.Color.Black
        Me.Label88.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label88.Border.LeftColor = System.Drawing.Color.Black
        Me.Label88.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label88.Border.RightColor = System.Drawing.Color.Black
        Me.Label88.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label88.Border.TopColor = System.Drawing.Color.Black
        Me.Label88.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label88.Height = 0.15!
        Me.Label88.HyperLink = Nothing
        Me.Label88.Left = 3.85!
        Me.Label88.Name = "Label88"
        Me.Label88.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label88.Text = "計"
        Me.Label88.Top = 3.75!
        Me.Label88.Width = 2.36!
        '
        'Label38
        '
        Me.Label38.Border.BottomColor = System.Drawing.Color.Black
        Me.Label38.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Border.LeftColor = System.Drawing.Color.Black
        Me.Label38.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Border.RightColor = System.Drawing.Color.Black
        Me.Label38.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Border.TopColor = System.Drawing.Color.Black
        Me.Label38.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label38.Height = 0.15!
        Me.Label38.HyperLink = Nothing
        Me.Label38.Left = 6.21!
        Me.Label38.Name = "Label38"
        Me.Label38.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label38.Text = "数量"
        Me.Label38.Top = 2.25!
        Me.Label38.Width = 0.29!
        '
        'Label80
        '
        Me.Label80.Border.BottomColor = System.Drawing.Color.Black
        Me.Label80.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Border.LeftColor = System.Drawing.Color.Black
        Me.Label80.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Border.RightColor = System.Drawing.Color.Black
        Me.Label80.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Border.TopColor = System.Drawing.Color.Black
        Me.Label80.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label80.Height = 0.15!
        Me.Label80.HyperLink = Nothing
        Me.Label80.Left = 6.5!
        Me.Label80.Name = "Label80"
        Me.Label80.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label80.Text = "金　　　額"
        Me.Label80.Top = 2.25!
        Me.Label80.Width = 0.9!
        '
        'lblFuzokuSu1
        '
        Me.lblFuzokuSu1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu1.Height = 0.15!
        Me.lblFuzokuSu1.HyperLink = Nothing
        Me.lblFuzokuSu1.Left = 6.21!
        Me.lblFuzokuSu1.Name = "lblFuzokuSu1"
        Me.lblFuzokuSu1.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu1.Text = "lblFuzokuSu1"
        Me.lblFuzokuSu1.Top = 2.4!
        Me.lblFuzokuSu1.Width = 0.29!
        '
        'lblFuzokuSu2
        '
        Me.lblFuzokuSu2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu2.Height = 0.15!
        Me.lblFuzokuSu2.HyperLink = Nothing
        Me.lblFuzokuSu2.Left = 6.21!
        Me.lblFuzokuSu2.Name = "lblFuzokuSu2"
        Me.lblFuzokuSu2.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu2.Text = "数量"
        Me.lblFuzokuSu2.Top = 2.55!
        Me.lblFuzokuSu2.Width = 0.29!
        '
        'lblFuzokuSu3
        '
        Me.lblFuzokuSu3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu3.Height = 0.15!
        Me.lblFuzokuSu3.HyperLink = Nothing
        Me.lblFuzokuSu3.Left = 6.21!
        Me.lblFuzokuSu3.Name = "lblFuzokuSu3"
        Me.lblFuzokuSu3.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu3.Text = "数量"
        Me.lblFuzokuSu3.Top = 2.7!
        Me.lblFuzokuSu3.Width = 0.29!
        '
        'lblFuzokuSu4
        '
        Me.lblFuzokuSu4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu4.Height = 0.15!
        Me.lblFuzokuSu4.HyperLink = Nothing
        Me.lblFuzokuSu4.Left = 6.21!
        Me.lblFuzokuSu4.Name = "lblFuzokuSu4"
        Me.lblFuzokuSu4.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu4.Text = "数量"
        Me.lblFuzokuSu4.Top = 2.85!
        Me.lblFuzokuSu4.Width = 0.29!
        '
        'lblFuzokuSu5
        '
        Me.lblFuzokuSu5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu5.Height = 0.15!
        Me.lblFuzokuSu5.HyperLink = Nothing
        Me.lblFuzokuSu5.Left = 6.21!
        Me.lblFuzokuSu5.Name = "lblFuzokuSu5"
        Me.lblFuzokuSu5.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu5.Text = "数量"
        Me.lblFuzokuSu5.Top = 3.0!
        Me.lblFuzokuSu5.Width = 0.29!
        '
        'lblFuzokuSu6
        '
        Me.lblFuzokuSu6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu6.Height = 0.15!
        Me.lblFuzokuSu6.HyperLink = Nothing
        Me.lblFuzokuSu6.Left = 6.21!
        Me.lblFuzokuSu6.Name = "lblFuzokuSu6"
        Me.lblFuzokuSu6.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu6.Text = "数量"
        Me.lblFuzokuSu6.Top = 3.15!
        Me.lblFuzokuSu6.Width = 0.29!
        '
        'lblFuzokuSu7
        '
        Me.lblFuzokuSu7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu7.Height = 0.15!
        Me.lblFuzokuSu7.HyperLink = Nothing
        Me.lblFuzokuSu7.Left = 6.21!
        Me.lblFuzokuSu7.Name = "lblFuzokuSu7"
        Me.lblFuzokuSu7.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu7.Text = "数量"
        Me.lblFuzokuSu7.Top = 3.3!
        Me.lblFuzokuSu7.Width = 0.29!
        '
        'lblFuzokuSu8
        '
        Me.lblFuzokuSu8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu8.Height = 0.15!
        Me.lblFuzokuSu8.HyperLink = Nothing
        Me.lblFuzokuSu8.Left = 6.21!
        Me.lblFuzokuSu8.Name = "lblFuzokuSu8"
        Me.lblFuzokuSu8.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu8.Text = "数量"
        Me.lblFuzokuSu8.Top = 3.45!
        Me.lblFuzokuSu8.Width = 0.29!
        '
        'lblFuzokuSu9
        '
        Me.lblFuzokuSu9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuSu9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuSu9.Height = 0.15!
        Me.lblFuzokuSu9.HyperLink = Nothing
        Me.lblFuzokuSu9.Left = 6.21!
        Me.lblFuzokuSu9.Name = "lblFuzokuSu9"
        Me.lblFuzokuSu9.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuSu9.Text = "lblFuzokuSu9"
        Me.lblFuzokuSu9.Top = 3.6!
        Me.lblFuzokuSu9.Width = 0.29!
        '
        'lblFuzokuKin1
        '
        Me.lblFuzokuKin1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin1.Height = 0.15!
        Me.lblFuzokuKin1.HyperLink = Nothing
        Me.lblFuzokuKin1.Left = 6.5!
        Me.lblFuzokuKin1.Name = "lblFuzokuKin1"
        Me.lblFuzokuKin1.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin1.Text = "lblFuzokuKin1"
        Me.lblFuzokuKin1.Top = 2.4!
        Me.lblFuzokuKin1.Width = 0.8!
        '
        'lblFuzokuKin2
        '
        Me.lblFuzokuKin2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin2.Height = 0.15!
        Me.lblFuzokuKin2.HyperLink = Nothing
        Me.lblFuzokuKin2.Left = 6.5!
        Me.lblFuzokuKin2.Name = "lblFuzokuKin2"
        Me.lblFuzokuKin2.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin2.Text = "lblFuzokuKin2"
        Me.lblFuzokuKin2.Top = 2.55!
        Me.lblFuzokuKin2.Width = 0.8!
        '
        'lblFuzokuKin3
        '
        Me.lblFuzokuKin3.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin3.Height = 0.15!
        Me.lblFuzokuKin3.HyperLink = Nothing
        Me.lblFuzokuKin3.Left = 6.5!
        Me.lblFuzokuKin3.Name = "lblFuzokuKin3"
        Me.lblFuzokuKin3.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin3.Text = "lblFuzokuKin3"
        Me.lblFuzokuKin3.Top = 2.7!
        Me.lblFuzokuKin3.Width = 0.8!
        '
        'lblFuzokuKin4
        '
        Me.lblFuzokuKin4.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin4.Height = 0.15!
        Me.lblFuzokuKin4.HyperLink = Nothing
        Me.lblFuzokuKin4.Left = 6.5!
        Me.lblFuzokuKin4.Name = "lblFuzokuKin4"
        Me.lblFuzokuKin4.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin4.Text = "lblFuzokuKin4"
        Me.lblFuzokuKin4.Top = 2.85!
        Me.lblFuzokuKin4.Width = 0.8!
        '
        'lblFuzokuKin5
        '
        Me.lblFuzokuKin5.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin5.Height = 0.15!
        Me.lblFuzokuKin5.HyperLink = Nothing
        Me.lblFuzokuKin5.Left = 6.5!
        Me.lblFuzokuKin5.Name = "lblFuzokuKin5"
        Me.lblFuzokuKin5.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin5.Text = "lblFuzokuKin5"
        Me.lblFuzokuKin5.Top = 3.0!
        Me.lblFuzokuKin5.Width = 0.8!
        '
        'lblFuzokuKin6
        '
        Me.lblFuzokuKin6.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin6.Height = 0.15!
        Me.lblFuzokuKin6.HyperLink = Nothing
        Me.lblFuzokuKin6.Left = 6.5!
        Me.lblFuzokuKin6.Name = "lblFuzokuKin6"
        Me.lblFuzokuKin6.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin6.Text = "lblFuzokuKin6"
        Me.lblFuzokuKin6.Top = 3.15!
        Me.lblFuzokuKin6.Width = 0.8!
        '
        'lblFuzokuKin7
        '
        Me.lblFuzokuKin7.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin7.Height = 0.15!
        Me.lblFuzokuKin7.HyperLink = Nothing
        Me.lblFuzokuKin7.Left = 6.5!
        Me.lblFuzokuKin7.Name = "lblFuzokuKin7"
        Me.lblFuzokuKin7.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin7.Text = "lblFuzokuKin7"
        Me.lblFuzokuKin7.Top = 3.3!
        Me.lblFuzokuKin7.Width = 0.8!
        '
        'lblFuzokuKin8
        '
        Me.lblFuzokuKin8.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin8.Height = 0.15!
        Me.lblFuzokuKin8.HyperLink = Nothing
        Me.lblFuzokuKin8.Left = 6.5!
        Me.lblFuzokuKin8.Name = "lblFuzokuKin8"
        Me.lblFuzokuKin8.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin8.Text = "lblFuzokuKin8"
        Me.lblFuzokuKin8.Top = 3.45!
        Me.lblFuzokuKin8.Width = 0.8!
        '
        'lblFuzokuKin9
        '
        Me.lblFuzokuKin9.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKin9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKin9.Height = 0.15!
        Me.lblFuzokuKin9.HyperLink = Nothing
        Me.lblFuzokuKin9.Left = 6.5!
        Me.lblFuzokuKin9.Name = "lblFuzokuKin9"
        Me.lblFuzokuKin9.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKin9.Text = "lblFuzokuKin9"
        Me.lblFuzokuKin9.Top = 3.6!
        Me.lblFuzokuKin9.Width = 0.8!
        '
        'lblFuzokuKinTotal
        '
        Me.lblFuzokuKinTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuKinTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuKinTotal.Height = 0.15!
        Me.lblFuzokuKinTotal.HyperLink = Nothing
        Me.lblFuzokuKinTotal.Left = 6.5!
        Me.lblFuzokuKinTotal.Name = "lblFuzokuKinTotal"
        Me.lblFuzokuKinTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblFuzokuKinTotal.Text = "lblFuzokuKinTotal"
        Me.lblFuzokuKinTotal.Top = 3.75!
        Me.lblFuzokuKinTotal.Width = 0.8!
        '
        'Label81
        '
        Me.Label81.Border.BottomColor = System.Drawing.Color.Black
        Me.Label81.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Border.LeftColor = System.Drawing.Color.Black
        Me.Label81.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Border.RightColor = System.Drawing.Color.Black
        Me.Label81.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Border.TopColor = System.Drawing.Color.Black
        Me.Label81.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label81.Height = 0.15!
        Me.Label81.HyperLink = Nothing
        Me.Label81.Left = 6.21!
        Me.Label81.Name = "Label81"
        Me.Label81.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label81.Text = "(ｲ)"
        Me.Label81.Top = 3.75!
        Me.Label81.Width = 0.29!
        '
        'Label82
        '
        Me.Label82.Border.BottomColor = System.Drawing.Color.Black
        Me.Label82.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label82.Border.LeftColor = System.Drawing.Color.Black
        Me.Label82.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label82.Border.RightColor = System.Drawing.Color.Black
        Me.Label82.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label82.Border.TopColor = System.Drawing.Color.Black
        Me.Label82.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label82.Height = 0.25!
        Me.Label82.HyperLink = Nothing
        Me.Label82.Left = 3.7!
        Me.Label82.Name = "Label82"
        Me.Label82.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label82.Text = "別"
        Me.Label82.Top = 4.15!
        Me.Label82.Width = 0.15!
        '
        'Label83
        '
        Me.Label83.Border.BottomColor = System.Drawing.Color.Black
        Me.Label83.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label83.Border.LeftColor = System.Drawing.Color.Black
        Me.Label83.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label83.Border.RightColor = System.Drawing.Color.Black
        Me.Label83.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label83.Border.TopColor = System.Drawing.Color.Black
        Me.Label83.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label83.Height = 0.25!
        Me.Label83.HyperLink = Nothing
        Me.Label83.Left = 3.7!
        Me.Label83.Name = "Label83"
        Me.Label83.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label83.Text = "仕"
        Me.Label83.Top = 4.4!
        Me.Label83.Width = 0.15!
        '
        'Label84
        '
        Me.Label84.Border.BottomColor = System.Drawing.Color.Black
        Me.Label84.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label84.Border.LeftColor = System.Drawing.Color.Black
        Me.Label84.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label84.Border.RightColor = System.Drawing.Color.Black
        Me.Label84.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label84.Border.TopColor = System.Drawing.Color.Black
        Me.Label84.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label84.Height = 0.25!
        Me.Label84.HyperLink = Nothing
        Me.Label84.Left = 3.7!
        Me.Label84.Name = "Label84"
        Me.Label84.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label84.Text = "様"
        Me.Label84.Top = 4.65!
        Me.Label84.Width = 0.15!
        '
        'Label85
        '
        Me.Label85.Border.BottomColor = System.Drawing.Color.Black
        Me.Label85.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label85.Border.LeftColor = System.Drawing.Color.Black
        Me.Label85.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label85.Border.RightColor = System.Drawing.Color.Black
        Me.Label85.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label85.Border.TopColor = System.Drawing.Color.Black
        Me.Label85.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label85.Height = 0.25!
        Me.Label85.HyperLink = Nothing
        Me.Label85.Left = 3.7!
        Me.Label85.Name = "Label85"
        Me.Label85.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label85.Text = "明"
        Me.Label85.Top = 4.9!
        Me.Label85.Width = 0.15!
        '
        'Label86
        '
        Me.Label86.Border.BottomColor = System.Drawing.Color.Black
        Me.Label86.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label86.Border.LeftColor = System.Drawing.Color.Black
        Me.Label86.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    End Sub

End Class
