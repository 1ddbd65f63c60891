Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Me.Label141.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label141.Border.TopColor = System.Drawing.Color.Black
        Me.Label141.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label141.Height = 0.252!
        Me.Label141.HyperLink = Nothing
        Me.Label141.Left = 3.7!
        Me.Label141.Name = "Label141"
        Me.Label141.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label141.Text = "明"
        Me.Label141.Top = 6.146!
        Me.Label141.Width = 0.15!
        '
        'Label142
        '
        Me.Label142.Border.BottomColor = System.Drawing.Color.Black
        Me.Label142.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label142.Border.LeftColor = System.Drawing.Color.Black
        Me.Label142.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label142.Border.RightColor = System.Drawing.Color.Black
        Me.Label142.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label142.Border.TopColor = System.Drawing.Color.Black
        Me.Label142.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label142.Height = 0.252!
        Me.Label142.HyperLink = Nothing
        Me.Label142.Left = 3.7!
        Me.Label142.Name = "Label142"
        Me.Label142.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label142.Text = "細"
        Me.Label142.Top = 6.398!
        Me.Label142.Width = 0.15!
        '
        'Label143
        '
        Me.Label143.Border.BottomColor = System.Drawing.Color.Black
        Me.Label143.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label143.Border.LeftColor = System.Drawing.Color.Black
        Me.Label143.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label143.Border.RightColor = System.Drawing.Color.Black
        Me.Label143.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label143.Border.TopColor = System.Drawing.Color.Black
        Me.Label143.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label143.Height = 0.18!
        Me.Label143.HyperLink = Nothing
        Me.Label143.Left = 3.85!
        Me.Label143.Name = "Label143"
        Me.Label143.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label143.Text = "車名"
        Me.Label143.Top = 5.39!
        Me.Label143.Width = 0.31!
        '
        'Label144
        '
        Me.Label144.Border.BottomColor = System.Drawing.Color.Black
        Me.Label144.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label144.Border.LeftColor = System.Drawing.Color.Black
        Me.Label144.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label144.Border.RightColor = System.Drawing.Color.Black
        Me.Label144.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label144.Border.TopColor = System.Drawing.Color.Black
        Me.Label144.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label144.Height = 0.18!
        Me.Label144.HyperLink = Nothing
        Me.Label144.Left = 3.85!
        Me.Label144.Name = "Label144"
        Me.Label144.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label144.Text = "年式"
        Me.Label144.Top = 5.57!
        Me.Label144.Width = 0.31!
        '
        'Label145
        '
        Me.Label145.Border.BottomColor = System.Drawing.Color.Black
        Me.Label145.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label145.Border.LeftColor = System.Drawing.Color.Black
        Me.Label145.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label145.Border.RightColor = System.Drawing.Color.Black
        Me.Label145.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label145.Border.TopColor = System.Drawing.Color.Black
        Me.Label145.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label145.Height = 0.18!
        Me.Label145.HyperLink = Nothing
        Me.Label145.Left = 3.85!
        Me.Label145.Name = "Label145"
        Me.Label145.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label145.Text = "型式"
        Me.Label145.Top = 5.75!
        Me.Label145.Width = 0.31!
        '
        'Label146
        '
        Me.Label146.Border.BottomColor = System.Drawing.Color.Black
        Me.Label146.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label146.Border.LeftColor = System.Drawing.Color.Black
        Me.Label146.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label146.Border.RightColor = System.Drawing.Color.Black
        Me.Label146.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label146.Border.TopColor = System.Drawing.Color.Black
        Me.Label146.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label146.Height = 0.18!
        Me.Label146.HyperLink = Nothing
        Me.Label146.Left = 3.85!
        Me.Label146.Name = "Label146"
        Me.Label146.Style = "text-align: center; background-color: LightGrey; font-size: 5pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label146.Text = "車検期限"
        Me.Label146.Top = 5.93!
        Me.Label146.Width = 0.31!
        '
        'lblJibaisekiMikeikagaku
        '
        Me.lblJibaisekiMikeikagaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblJibaisekiMikeikagaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaisekiMikeikagaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblJibaisekiMikeikagaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaisekiMikeikagaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblJibaisekiMikeikagaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaisekiMikeikagaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblJibaisekiMikeikagaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblJibaisekiMikeikagaku.Height = 0.18!
        Me.lblJibaisekiMikeikagaku.HyperLink = Nothing
        Me.lblJibaisekiMikeikagaku.Left = 3.85!
        Me.lblJibaisekiMikeikagaku.Name = "lblJibaisekiMikeikagaku"
        Me.lblJibaisekiMikeikagaku.Style = "text-align: center; background-color: LightGrey; font-size: 4.5pt; font-family: " & _
            "ＭＳ ゴシック; vertical-align: middle; "
        Me.lblJibaisekiMikeikagaku.Text = "自賠責"
        Me.lblJibaisekiMikeikagaku.Top = 6.11!
        Me.lblJibaisekiMikeikagaku.Width = 0.31!
        '
        'Label149
        '
        Me.Label149.Border.BottomColor = System.Drawing.Color.Black
        Me.Label149.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label149.Border.LeftColor = System.Drawing.Color.Black
        Me.Label149.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label149.Border.RightColor = System.Drawing.Color.Black
        Me.Label149.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label149.Border.TopColor = System.Drawing.Color.Black
        Me.Label149.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label149.Height = 0.18!
        Me.Label149.HyperLink = Nothing
        Me.Label149.Left = 3.85!
        Me.Label149.Name = "Label149"
        Me.Label149.Style = "text-align: center; background-color: LightGrey; font-size: 6pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label149.Text = "査定額"
        Me.Label149.Top = 6.29!
        Me.Label149.Width = 0.31!
        '
        'Label150
        '
        Me.Label150.Border.BottomColor = System.Drawing.Color.Black
        Me.Label150.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label150.Border.LeftColor = System.Drawing.Color.Black
        Me.Label150.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label150.Border.RightColor = System.Drawing.Color.Black
        Me.Label150.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label150.Border.TopColor = System.Drawing.Color.Black
        Me.Label150.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label150.Height = 0.18!
        Me.Label150.HyperLink = Nothing
        Me.Label150.Left = 3.85!
        Me.Label150.Name = "Label150"
        Me.Label150.Style = "text-align: center; background-color: LightGrey; font-size: 6pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label150.Text = "所有者"
        Me.Label150.Top = 6.47!
        Me.Label150.Width = 0.31!
        '
        'Label153
        '
        Me.Label153.Border.BottomColor = System.Drawing.Color.Black
        Me.Label153.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label153.Border.LeftColor = System.Drawing.Color.Black
        Me.Label153.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label153.Border.RightColor = System.Drawing.Color.Black
        Me.Label153.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label153.Border.TopColor = System.Drawing.Color.Black
        Me.Label153.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label153.Height = 0.18!
        Me.Label153.HyperLink = Nothing
        Me.Label153.Left = 5.65!
        Me.Label153.Name = "Label153"
        Me.Label153.Style = "text-align: center; background-color: LightGrey; font-size: 5pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label153.Text = "走行距離"
        Me.Label153.Top = 5.93!
        Me.Label153.Width = 0.31!
        '
        'Label157
        '
        Me.Label157.Border.BottomColor = System.Drawing.Color.Black
        Me.Label157.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label157.Border.LeftColor = System.Drawing.Color.Black
        Me.Label157.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label157.Border.RightColor = System.Drawing.Color.Black
        Me.Label157.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label157.Border.TopColor = System.Drawing.Color.Black
        Me.Label157.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label157.Height = 0.18!
        Me.Label157.HyperLink = Nothing
        Me.Label157.Left = 5.65!
        Me.Label157.Name = "Label157"
        Me.Label157.Style = "text-align: center; background-color: LightGrey; font-size: 6pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label157.Text = "使用者"
        Me.Label157.Top = 6.47!
        Me.Label157.Width = 0.31!
        '
        'lblShitadoriNenshiki
        '
        Me.lblShitadoriNenshiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriNenshiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriNenshiki.Height = 0.18!
        Me.lblShitadoriNenshiki.HyperLink = Nothing
        Me.lblShitadoriNenshiki.Left = 4.21!
        Me.lblShitadoriNenshiki.Name = "lblShitadoriNenshiki"
        Me.lblShitadoriNenshiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middl" & _
            "e; "
        Me.lblShitadoriNenshiki.Text = "lblShitadoriNenshiki"
        Me.lblShitadoriNenshiki.Top = 5.57!
        Me.lblShitadoriNenshiki.Width = 1.44!
        '
        'lblShitadoriKatashiki
        '
        Me.lblShitadoriKatashiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriKatashiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriKatashiki.Height = 0.18!
        Me.lblShitadoriKatashiki.HyperLink = Nothing
        Me.lblShitadoriKatashiki.Left = 4.21!
        Me.lblShitadoriKatashiki.Name = "lblShitadoriKatashiki"
        Me.lblShitadoriKatashiki.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middl" & _
            "e; "
        Me.lblShitadoriKatashiki.Text = "lblShitadoriKatashiki"
        Me.lblShitadoriKatashiki.Top = 5.75!
        Me.lblShitadoriKatashiki.Width = 1.44!
        '
        'lblShitadoriShakennbi
        '
        Me.lblShitadoriShakennbi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriShakennbi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShakennbi.Height = 0.18!
        Me.lblShitadoriShakennbi.HyperLink = Nothing
        Me.lblShitadoriShakennbi.Left = 4.21!
        Me.lblShitadoriShakennbi.Name = "lblShitadoriShakennbi"
        Me.lblShitadoriShakennbi.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblShitadoriShakennbi.Text = "lblShitadoriShakennbi"
        Me.lblShitadoriShakennbi.Top = 5.93!
        Me.lblShitadoriShakennbi.Width = 1.44!
        '
        'Label39
        '
        Me.Label39.Border.BottomColor = System.Drawing.Color.Black
        Me.Label39.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Border.LeftColor = System.Drawing.Color.Black
        Me.Label39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Border.RightColor = System.Drawing.Color.Black
        Me.Label39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Border.TopColor = System.Drawing.Color.Black
        Me.Label39.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label39.Height = 0.18!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 4.21!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label39.Text = "(ﾊ)"
        Me.Label39.Top = 6.11!
        Me.Label39.Width = 0.2!
        '
        'lblShitadoriJibaiMikeika
        '
        Me.lblShitadoriJibaiMikeika.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriJibaiMikeika.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriJibaiMikeika.Height = 0.18!
        Me.lblShitadoriJibaiMikeika.HyperLink = Nothing
        Me.lblShitadoriJibaiMikeika.Left = 4.41!
        Me.lblShitadoriJibaiMikeika.Name = "lblShitadoriJibaiMikeika"
        Me.lblShitadoriJibaiMikeika.Style = "text-align: right; font-size: 8pt; font-family: MS UI Gothic; vertical-align: mid" & _
            "dle; "
        Me.lblShitadoriJibaiMikeika.Text = "lblShitadoriJibaiMikeika"
        Me.lblShitadoriJibaiMikeika.Top = 6.11!
        Me.lblShitadoriJibaiMikeika.Width = 0.64!
        '
        'lblShitadoriSateigaku
        '
        Me.lblShitadoriSateigaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriSateigaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateigaku.Height = 0.18!
        Me.lblShitadoriSateigaku.HyperLink = Nothing
        Me.lblShitadoriSateigaku.Left = 4.45!
        Me.lblShitadoriSateigaku.Name = "lblShitadoriSateigaku"
        Me.lblShitadoriSateigaku.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblShitadoriSateigaku.Text = "lblShitadoriSateigaku"
        Me.lblShitadoriSateigaku.Top = 6.3!
        Me.lblShitadoriSateigaku.Width = 1.17!
        '
        'lblShitadoriShoyusha
        '
        Me.lblShitadoriShoyusha.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriShoyusha.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShoyusha.Height = 0.18!
        Me.lblShitadoriShoyusha.HyperLink = Nothing
        Me.lblShitadoriShoyusha.Left = 4.21!
        Me.lblShitadoriShoyusha.Name = "lblShitadoriShoyusha"
        Me.lblShitadoriShoyusha.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middl" & _
            "e; "
        Me.lblShitadoriShoyusha.Text = "lblShitadoriShoyusha"
        Me.lblShitadoriShoyusha.Top = 6.47!
        Me.lblShitadoriShoyusha.Width = 1.44!
        '
        'lblShitadoriShadaiNo
        '
        Me.lblShitadoriShadaiNo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriShadaiNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriShadaiNo.Height = 0.18!
        Me.lblShitadoriShadaiNo.HyperLink = Nothing
        Me.lblShitadoriShadaiNo.Left = 6.01!
        Me.lblShitadoriShadaiNo.Name = "lblShitadoriShadaiNo"
        Me.lblShitadoriShadaiNo.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middl" & _
            "e; "
        Me.lblShitadoriShadaiNo.Text = "lblShitadoriShadaiNo"
        Me.lblShitadoriShadaiNo.Top = 5.75!
        Me.lblShitadoriShadaiNo.Width = 1.39!
        '
        'lblShidadoriSoko
        '
        Me.lblShidadoriSoko.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Border.RightColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Border.TopColor = System.Drawing.Color.Black
        Me.lblShidadoriSoko.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShidadoriSoko.Height = 0.18!
        Me.lblShidadoriSoko.HyperLink = Nothing
        Me.lblShidadoriSoko.Left = 6.01!
        Me.lblShidadoriSoko.Name = "lblShidadoriSoko"
        Me.lblShidadoriSoko.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middl" & _
            "e; "
        Me.lblShidadoriSoko.Text = "lblShidadoriSoko"
        Me.lblShidadoriSoko.Top = 5.93!
        Me.lblShidadoriSoko.Width = 1.34!
        '
        'lblShitadoriZeiMikeika
        '
        Me.lblShitadoriZeiMikeika.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriZeiMikeika.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriZeiMikeika.Height = 0.18!
        Me.lblShitadoriZeiMikeika.HyperLink = Nothing
        Me.lblShitadoriZeiMikeika.Left = 5.59!
        Me.lblShitadoriZeiMikeika.Name = "lblShitadoriZeiMikeika"
        Me.lblShitadoriZeiMikeika.Style = "text-align: right; font-size: 8pt; font-family: MS UI Gothic; vertical-align: mid" & _
            "dle; "
        Me.lblShitadoriZeiMikeika.Text = "lblShitadoriZeiMikeika"
        Me.lblShitadoriZeiMikeika.Top = 6.11!
        Me.lblShitadoriZeiMikeika.Width = 0.64!
        '
        'Label161
        '
        Me.Label161.Border.BottomColor = System.Drawing.Color.Black
        Me.Label161.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label161.Border.LeftColor = System.Drawing.Color.Black
        Me.Label161.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label161.Border.RightColor = System.Drawing.Color.Black
        Me.Label161.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label161.Border.TopColor = System.Drawing.Color.Black
        Me.Label161.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label161.Height = 0.18!
        Me.Label161.HyperLink = Nothing
        Me.Label161.Left = 5.39!
        Me.Label161.Name = "Label161"
        Me.Label161.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.Label161.Text = "(ﾆ)"
        Me.Label161.Top = 6.11!
        Me.Label161.Width = 0.2!
        '
        'lblShitadoriSateibi
        '
        Me.lblShitadoriSateibi.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriSateibi.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriSateibi.Height = 0.18!
        Me.lblShitadoriSateibi.HyperLink = Nothing
        Me.lblShitadoriSateibi.Left = 6.01!
        Me.lblShitadoriSateibi.Name = "lblShitadoriSateibi"
        Me.lblShitadoriSateibi.Style = "text-align: center; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: mid" & _
            "dle; "
        Me.lblShitadoriSateibi.Text = "lblShitadoriSateibi"
        Me.lblShitadoriSateibi.Top = 6.29!
        Me.lblShitadoriSateibi.Width = 1.39!
        '
        'lblShiyousha
        '
        Me.lblShiyousha.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Border.RightColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Border.TopColor = System.Drawing.Color.Black
        Me.lblShiyousha.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShiyousha.Height = 0.18!
        Me.lblShiyousha.HyperLink = Nothing
        Me.lblShiyousha.Left = 6.01!
        Me.lblShiyousha.Name = "lblShiyousha"
        Me.lblShiyousha.Style = "text-align: left; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: middle" & _
            "; "
        Me.lblShiyousha.Text = "lblShiyousha"
        Me.lblShiyousha.Top = 6.47!
        Me.lblShiyousha.Width = 1.39!
        '
        'lblKappuShokai
        '
        Me.lblKappuShokai.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Border.RightColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Border.TopColor = System.Drawing.Color.Black
        Me.lblKappuShokai.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKappuShokai.Height = 0.18!
        Me.lblKappuShokai.HyperLink = Nothing
        Me.lblKappuShokai.Left = 4.41!
        Me.lblKappuShokai.Name = "lblKappuShokai"
        Me.lblKappuShokai.Style = "text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; vertical-align: midd" & _
            "le; "
        Me.lblKappuShokai.Text = "lblKappuShokai"
        Me.lblKappuShokai.Top = 6.85!
        Me.lblKappuShokai.Width = 0.89!
        '
        'Label163
        '
        Me.Label163.Border.BottomColor = System.Drawing.Color.Black
        Me.Label163.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label163.Border.LeftColor = System.Drawing.Color.Black
        Me.Label163.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label163.Border.RightColor = System.Drawing.Color.Black
        Me.Label163.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label163.Border.TopColor = System.Drawing.Color.Black
        Me.Label163.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label163.Height = 0.18!
        Me.Label163.HyperLink = Nothing
        Me.Label163.Left = 3.7!
        Me.Label163.Name = "Label163"
        Me.Label163.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label163.Text = "賦"
        Me.Label163.Top = 6.85!
        Me.Label163.Width = 0.15!
        '
        'Label164
        '
        Me.Label164.Border.BottomColor = System.Drawing.Color.Black
        Me.Label164.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label164.Border.LeftColor = System.Drawing.Color.Black
        Me.Label164.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label164.Border.RightColor = System.Drawing.Color.Black
        Me.Label164.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label164.Border.TopColor = System.Drawing.Color.Black
        Me.Label164.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label164.Height = 0.18!
        Me.Label164.HyperLink = Nothing
        Me.Label164.Left = 3.7!
        Me.Label164.Name = "Label164"
        Me.Label164.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label164.Text = "払"
        Me.Label164.Top = 7.03!
        Me.Label164.Width = 0.15!
        '
        'Label165
        '
        Me.Label165.Border.BottomColor = System.Drawing.Color.Black
        Me.Label165.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label165.Border.LeftColor = System.Drawing.Color.Black
        Me.Label165.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label165.Border.RightColor = System.Drawing.Color.Black
        Me.Label165.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label165.Border.TopColor = System.Drawing.Color.Black
        Me.Label165.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label165.Height = 0.18!
        Me.Label165.HyperLink = Nothing
        Me.Label165.Left = 3.7!
        Me.Label165.Name = "Label165"
        Me.Label165.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label165.Text = "金"
        Me.Label165.Top = 7.21!
        Me.Label165.Width = 0.15!
        '
        'Label166
        '
        Me.Label166.Border.BottomColor = System.Drawing.Color.Black
        Me.Label166.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label166.Border.LeftColor = System.Drawing.Color.Black
        Me.Label166.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label166.Border.RightColor = System.Drawing.Color.Black
        Me.Label166.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label166.Border.TopColor = System.Drawing.Color.Black
        Me.Label166.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label166.Height = 0.18!
        Me.Label166.HyperLink = Nothing
        Me.Label166.Left = 3.7!
        Me.Label166.Name = "Label166"
        Me.Label166.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label166.Text = "明"
        Me.Label166.Top = 7.39!
        Me.Label166.Width = 0.15!
        '
        'Label167
        '
        Me.Label167.Border.BottomColor = System.Drawing.Color.Black
        Me.Label167.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label167.Border.LeftColor = System.Drawing.Color.Black
        Me.Label167.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label167.Border.RightColor = System.Drawing.Color.Black
        Me.Label167.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label167.Border.TopColor = System.Drawing.Color.Black
        Me.Label167.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label167.Height = 0.18!
        Me.Label167.HyperLink = Nothing
        Me.Label167.Left = 3.7!
        Me.Label167.Name = "Label167"
        Me.Label167.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-f" & _
            "amily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label167.Text = "細"
        Me.Label167.Top = 7.57!
        Me.Label167.Width = 0.15!
        '
        'Label168
        '
        Me.Label168.Border.BottomColor = System.Drawing.Color.Black
        Me.Label168.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label168.Border.LeftColor = System.Drawing.Color.Black
        Me.Label168.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label168.Border.RightColor = System.Drawing.Color.Black
        Me.Label168.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label168.Border.TopColor = System.Drawing.Color.Black
        Me.Label168.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label168.Height = 0.18!
        Me.Label168.HyperLink = Nothing
        Me.Label168.Left = 3.85!
        Me.Label168.Name = "Label168"
        Me.Label168.Style = "text-align: center; background-color: LightGrey; font-size: 6.5pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label168.Text = "初回支払金"
        Me.Label168.Top = 6.85!
        Me.Label168.Width = 0.51!
        '
        'Label169
        '
        Me.Label169.Border.BottomColor = System.Drawing.Color.Black
        Me.Label169.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label169.Border.LeftColor = System.Drawing.Color.Black
        Me.Label169.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label169.Border.RightColor = System.Drawing.Color.Black
        Me.Label169.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label169.Border.TopColor = System.Drawing.Color.Black
        Me.Label169.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label169.Height = 0.18!
        Me.Label169.HyperLink = Nothing
        Me.Label169.Left = 3.85!
        Me.Label169.Name = "Label169"
        Me.Label169.Style = "text-align: center; background-color: LightGrey; font-size: 7pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label169.Text = "2回目以降"
        Me.Label169.Top = 7.03!
        Me.Label169.Width = 0.51!
        '
        'Label170
        '
        Me.Label170.Border.BottomColor = System.Drawing.Color.Black
        Me.Label170.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label170.Border.LeftColor = System.Drawing.Color.Black
        Me.Label170.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label170.Border.RightColor = System.Drawing.Color.Black
        Me.Label170.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label170.Border.TopColor = System.Drawing.Color.Black
        Me.Label170.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label170.Height = 0.18!
        Me.Label170.HyperLink = Nothing
        Me.Label170.Left = 3.85!
        Me.Label170.Name = "Label170"
        Me.Label170.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label170.Text = "ﾎﾞｰﾅｽ時"
        Me.Label170.Top = 7.21!
        Me.Label170.Width = 0.51!
        '
        'Label171
        '
        Me.Label171.Border.BottomColor = System.Drawing.Color.Black
        Me.Label171.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label171.Border.LeftColor = System.Drawing.Color.Black
        Me.Label171.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label171.Border.RightColor = System.Drawing.Color.Black
        Me.Label171.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label171.Border.TopColor = System.Drawing.Color.Black
        Me.Label171.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label171.Height = 0.18!
        Me.Label171.HyperLink = Nothing
        Me.Label171.Left = 3.85!
        Me.Label171.Name = "Label171"
        Me.Label171.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label171.Text = "金融機関"
        Me.Label171.Top = 7.39!
        Me.Label171.Width = 0.51!
        '
        'Label173
        '
        Me.Label173.Border.BottomColor = System.Drawing.Color.Black
        Me.Label173.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label173.Border.LeftColor = System.Drawing.Color.Black
        Me.Label173.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label173.Border.RightColor = System.Drawing.Color.Black
        Me.Label173.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label173.Border.TopColor = System.Drawing.Color.Black
        Me.Label173.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label173.Height = 0.18!
        Me.Label173.HyperLink = Nothing
        Me.Label173.Left = 3.85!
        Me.Label173.Name = "Label173"
        Me.Label173.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label173.Text = "車　両"
        Me.Label173.Top = 7.77!
        Me.Label173.Width = 0.4!
        '
        'Label174
        '
        Me.Label174.Border.BottomColor = System.Drawing.Color.Black
        Me.Label174.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label174.Border.LeftColor = System.Drawing.Color.Black
        Me.Label174.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label174.Border.RightColor = System.Drawing.Color.Black
        Me.Label174.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label174.Border.TopColor = System.Drawing.Color.Black
        Me.Label174.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label174.Height = 0.18!
        Me.Label174.HyperLink = Nothing
        Me.Label174.Left = 3.85!
        Me.Label174.Name = "Label174"
        Me.Label174.Style = "text-align: center; background-color: LightGrey; font-size: 8pt; font-family: ＭＳ" & _
            " ゴシック; vertical-align: middle; "
        Me.Label174.Text = "割賦元金"
        Me.Label174.Top = 7.57!
        Me.Label174.Width = 0.51!
        '
        'Label176
        '
        Me.Label176.Border.BottomColor = System.Drawing.Color.Black
        Me.Label176.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label176.Border.LeftColor = System.Drawing.Color.Black
        Me.Label176.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label176.Border.RightColor = System.Drawing.Color.Black
        Me.Label176.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
    End Sub
End Class
