Partial Public Class Rpt_EstHakushi1
	Inherits DataDynamics.ActiveReports.ActiveReport3

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart18()
		Me.Line179.Top = 1.5!
		Me.Line179.Width = 2.5!
		Me.Line179.X1 = 4.9!
		Me.Line179.X2 = 7.4!
		Me.Line179.Y1 = 1.5!
		Me.Line179.Y2 = 1.5!
		Me.Line180.Border.BottomColor = System.Drawing.Color.Black
		Me.Line180.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line180.Border.LeftColor = System.Drawing.Color.Black
		Me.Line180.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line180.Border.RightColor = System.Drawing.Color.Black
		Me.Line180.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line180.Border.TopColor = System.Drawing.Color.Black
		Me.Line180.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line180.Height = 0!
		Me.Line180.Left = 5.35!
		Me.Line180.LineWeight = 1.0!
		Me.Line180.Name = "Line180"
		Me.Line180.Top = 7.95!
		Me.Line180.Width = 2.05!
		Me.Line180.X1 = 5.35!
		Me.Line180.X2 = 7.4!
		Me.Line180.Y1 = 7.95!
		Me.Line180.Y2 = 7.95!
		Me.lblHokenKingakuView1.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView1.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView1.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView1.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView1.Height = 0.17!
		Me.lblHokenKingakuView1.HyperLink = Nothing
		Me.lblHokenKingakuView1.Left = 5.36!
		Me.lblHokenKingakuView1.Name = "lblHokenKingakuView1"
		Me.lblHokenKingakuView1.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenKingakuView1.Text = "保険金額"
		Me.lblHokenKingakuView1.Top = 7.65!
		Me.lblHokenKingakuView1.Width = 0.18!
		Me.lblHokenKingakuView2.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView2.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView2.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView2.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView2.Height = 0.17!
		Me.lblHokenKingakuView2.HyperLink = Nothing
		Me.lblHokenKingakuView2.Left = 5.36!
		Me.lblHokenKingakuView2.Name = "lblHokenKingakuView2"
		Me.lblHokenKingakuView2.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenKingakuView2.Text = "保険金額"
		Me.lblHokenKingakuView2.Top = 7.8!
		Me.lblHokenKingakuView2.Width = 0.18!
		Me.lblHokenKingakuView3.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView3.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView3.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView3.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView3.Height = 0.17!
		Me.lblHokenKingakuView3.HyperLink = Nothing
		Me.lblHokenKingakuView3.Left = 5.36!
		Me.lblHokenKingakuView3.Name = "lblHokenKingakuView3"
		Me.lblHokenKingakuView3.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenKingakuView3.Text = "保険金額"
		Me.lblHokenKingakuView3.Top = 7.95!
		Me.lblHokenKingakuView3.Width = 0.18!
		Me.lblHokenKingakuView4.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView4.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView4.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView4.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenKingakuView4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenKingakuView4.Height = 0.17!
		Me.lblHokenKingakuView4.HyperLink = Nothing
		Me.lblHokenKingakuView4.Left = 5.36!
		Me.lblHokenKingakuView4.Name = "lblHokenKingakuView4"
		Me.lblHokenKingakuView4.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenKingakuView4.Text = "保険金額"
		Me.lblHokenKingakuView4.Top = 8.1!
		Me.lblHokenKingakuView4.Width = 0.18!
		Me.lblHokenryoView1.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenryoView1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView1.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenryoView1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView1.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenryoView1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView1.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenryoView1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView1.Height = 0.17!
		Me.lblHokenryoView1.HyperLink = Nothing
		Me.lblHokenryoView1.Left = 6.36!
		Me.lblHokenryoView1.Name = "lblHokenryoView1"
		Me.lblHokenryoView1.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenryoView1.Text = "保険料"
		Me.lblHokenryoView1.Top = 7.65!
		Me.lblHokenryoView1.Width = 0.18!
		Me.lblHokenryoView2.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenryoView2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView2.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenryoView2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView2.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenryoView2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView2.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenryoView2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView2.Height = 0.17!
		Me.lblHokenryoView2.HyperLink = Nothing
		Me.lblHokenryoView2.Left = 6.36!
		Me.lblHokenryoView2.Name = "lblHokenryoView2"
		Me.lblHokenryoView2.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenryoView2.Text = "保険料"
		Me.lblHokenryoView2.Top = 7.8!
		Me.lblHokenryoView2.Width = 0.18!
		Me.lblHokenryoView3.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenryoView3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView3.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenryoView3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView3.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenryoView3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView3.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenryoView3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView3.Height = 0.17!
		Me.lblHokenryoView3.HyperLink = Nothing
		Me.lblHokenryoView3.Left = 6.36!
		Me.lblHokenryoView3.Name = "lblHokenryoView3"
		Me.lblHokenryoView3.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenryoView3.Text = "保険料"
		Me.lblHokenryoView3.Top = 7.95!
		Me.lblHokenryoView3.Width = 0.18!
		Me.lblHokenryoView4.Border.BottomColor = System.Drawing.Color.Black
		Me.lblHokenryoView4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView4.Border.LeftColor = System.Drawing.Color.Black
		Me.lblHokenryoView4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView4.Border.RightColor = System.Drawing.Color.Black
		Me.lblHokenryoView4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView4.Border.TopColor = System.Drawing.Color.Black
		Me.lblHokenryoView4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblHokenryoView4.Height = 0.17!
		Me.lblHokenryoView4.HyperLink = Nothing
		Me.lblHokenryoView4.Left = 6.36!
		Me.lblHokenryoView4.Name = "lblHokenryoView4"
		Me.lblHokenryoView4.Style = "text-align: center; font-size: 5pt; font-family: ＭＳ 明朝; vertical-align: middle; "
		Me.lblHokenryoView4.Text = "保険料"
		Me.lblHokenryoView4.Top = 8.1!
		Me.lblHokenryoView4.Width = 0.18!
		Me.Line181.Border.BottomColor = System.Drawing.Color.Black
		Me.Line181.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line181.Border.LeftColor = System.Drawing.Color.Black
		Me.Line181.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line181.Border.RightColor = System.Drawing.Color.Black
		Me.Line181.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line181.Border.TopColor = System.Drawing.Color.Black
		Me.Line181.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line181.Height = 0.1500001!
		Me.Line181.Left = 6.35!
		Me.Line181.LineWeight = 1.0!
		Me.Line181.Name = "Line181"
		Me.Line181.Top = 7.35!
		Me.Line181.Width = 0.0!
		Me.Line181.X1 = 6.35!
		Me.Line181.X2 = 6.35!
		Me.Line181.Y1 = 7.35!
		Me.Line181.Y2 = 7.5!
		Me.Line182.Border.BottomColor = System.Drawing.Color.Black
		Me.Line182.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line182.Border.LeftColor = System.Drawing.Color.Black
		Me.Line182.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line182.Border.RightColor = System.Drawing.Color.Black
		Me.Line182.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line182.Border.TopColor = System.Drawing.Color.Black
		Me.Line182.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line182.Height = 0.2999997!
		Me.Line182.Left = 5.65!
		Me.Line182.LineWeight = 1.0!
		Me.Line182.Name = "Line182"
		Me.Line182.Top = 6.3!
		Me.Line182.Width = 0.0!
		Me.Line182.X1 = 5.65!
		Me.Line182.X2 = 5.65!
		Me.Line182.Y1 = 6.3!
		Me.Line182.Y2 = 6.6!
		Me.Line183.Border.BottomColor = System.Drawing.Color.Black
		Me.Line183.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line183.Border.LeftColor = System.Drawing.Color.Black
		Me.Line183.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line183.Border.RightColor = System.Drawing.Color.Black
		Me.Line183.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line183.Border.TopColor = System.Drawing.Color.Black
		Me.Line183.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line183.Height = 0.2999997!
		Me.Line183.Left = 5.96!
		Me.Line183.LineWeight = 1.0!
		Me.Line183.Name = "Line183"
		Me.Line183.Top = 6.3!
		Me.Line183.Width = 0.0!
		Me.Line183.X1 = 5.96!
		Me.Line183.X2 = 5.96!
		Me.Line183.Y1 = 6.3!
		Me.Line183.Y2 = 6.6!
		Me.Line184.Border.BottomColor = System.Drawing.Color.Black
		Me.Line184.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line184.Border.LeftColor = System.Drawing.Color.Black
		Me.Line184.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line184.Border.RightColor = System.Drawing.Color.Black
		Me.Line184.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line184.Border.TopColor = System.Drawing.Color.Black
		Me.Line184.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line184.Height = 0.1500001!
		Me.Line184.Left = 5.39!
		Me.Line184.LineWeight = 1.0!
		Me.Line184.Name = "Line184"
		Me.Line184.Top = 6.15!
		Me.Line184.Width = 0.0!
		Me.Line184.X1 = 5.39!
		Me.Line184.X2 = 5.39!
		Me.Line184.Y1 = 6.15!
		Me.Line184.Y2 = 6.3!
		Me.Line185.Border.BottomColor = System.Drawing.Color.Black
		Me.Line185.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line185.Border.LeftColor = System.Drawing.Color.Black
		Me.Line185.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line185.Border.RightColor = System.Drawing.Color.Black
		Me.Line185.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line185.Border.TopColor = System.Drawing.Color.Black
		Me.Line185.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line185.Height = 0.1500001!
		Me.Line185.Left = 5.08!
		Me.Line185.LineWeight = 1.0!
		Me.Line185.Name = "Line185"
		Me.Line185.Top = 6.15!
		Me.Line185.Width = 0.0!
		Me.Line185.X1 = 5.08!
		Me.Line185.X2 = 5.08!
		Me.Line185.Y1 = 6.15!
		Me.Line185.Y2 = 6.3!
		Me.lblShitadoriRecycleKin.Border.BottomColor = System.Drawing.Color.Black
		Me.lblShitadoriRecycleKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblShitadoriRecycleKin.Border.LeftColor = System.Drawing.Color.Black
		Me.lblShitadoriRecycleKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblShitadoriRecycleKin.Border.RightColor = System.Drawing.Color.Black
		Me.lblShitadoriRecycleKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblShitadoriRecycleKin.Border.TopColor = System.Drawing.Color.Black
		Me.lblShitadoriRecycleKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.lblShitadoriRecycleKin.Height = 0.15!
		Me.lblShitadoriRecycleKin.HyperLink = Nothing
		Me.lblShitadoriRecycleKin.Left = 6.8125!
		Me.lblShitadoriRecycleKin.Name = "lblShitadoriRecycleKin"
		Me.lblShitadoriRecycleKin.Style = "text-align: right; font-size: 8.25pt; font-family: MS UI Gothic; vertical-align: middle; "
		Me.lblShitadoriRecycleKin.Text = "lblShitadoriZeiMikeika"
		Me.lblShitadoriRecycleKin.Top = 6.15!
		Me.lblShitadoriRecycleKin.Width = 0.59!
		Me.Label16.Border.BottomColor = System.Drawing.Color.Black
		Me.Label16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label16.Border.LeftColor = System.Drawing.Color.Black
		Me.Label16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label16.Border.RightColor = System.Drawing.Color.Black
		Me.Label16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label16.Border.TopColor = System.Drawing.Color.Black
		Me.Label16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label16.Height = 0.15!
		Me.Label16.HyperLink = Nothing
		Me.Label16.Left = 6.26!
		Me.Label16.Name = "Label16"
		Me.Label16.Style = "text-align: center; background-color: LightGrey; font-size: 4pt; font-family: ＭＳ " & _
		    "ゴシック; vertical-align: middle; "
		Me.Label16.Text = "リサイクル預託金"
		Me.Label16.Top = 6.15!
		Me.Label16.Width = 0.31!
		Me.Label58.Border.BottomColor = System.Drawing.Color.Black
		Me.Label58.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label58.Border.LeftColor = System.Drawing.Color.Black
		Me.Label58.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label58.Border.RightColor = System.Drawing.Color.Black
		Me.Label58.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label58.Border.TopColor = System.Drawing.Color.Black
		Me.Label58.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Label58.Height = 0.15!
		Me.Label58.HyperLink = Nothing
		Me.Label58.Left = 6.57!
		Me.Label58.Name = "Label58"
		Me.Label58.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: m" & _
		    "iddle; "
		Me.Label58.Text = "(ﾍ)"
		Me.Label58.Top = 6.145!
		Me.Label58.Width = 0.24!
		Me.Line93.Border.BottomColor = System.Drawing.Color.Black
		Me.Line93.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line93.Border.LeftColor = System.Drawing.Color.Black
		Me.Line93.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line93.Border.RightColor = System.Drawing.Color.Black
		Me.Line93.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line93.Border.TopColor = System.Drawing.Color.Black
		Me.Line93.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line93.Height = 0.0!
		Me.Line93.Left = 3.85!
		Me.Line93.LineWeight = 1.0!
		Me.Line93.Name = "Line93"
		Me.Line93.Top = 6.15!
		Me.Line93.Width = 3.55!
		Me.Line93.X1 = 3.85!
		Me.Line93.X2 = 7.4!
		Me.Line93.Y1 = 6.15!
		Me.Line93.Y2 = 6.15!
		Me.Line94.Border.BottomColor = System.Drawing.Color.Black
		Me.Line94.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line94.Border.LeftColor = System.Drawing.Color.Black
		Me.Line94.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line94.Border.RightColor = System.Drawing.Color.Black
		Me.Line94.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line94.Border.TopColor = System.Drawing.Color.Black
		Me.Line94.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line94.Height = 0.0!
		Me.Line94.Left = 3.85!
		Me.Line94.LineWeight = 1.0!
		Me.Line94.Name = "Line94"
		Me.Line94.Top = 6.3!
		Me.Line94.Width = 3.55!
		Me.Line94.X1 = 3.85!
		Me.Line94.X2 = 7.4!
		Me.Line94.Y1 = 6.3!
		Me.Line94.Y2 = 6.3!
		Me.Line186.Border.BottomColor = System.Drawing.Color.Black
		Me.Line186.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line186.Border.LeftColor = System.Drawing.Color.Black
		Me.Line186.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line186.Border.RightColor = System.Drawing.Color.Black
		Me.Line186.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line186.Border.TopColor = System.Drawing.Color.Black
		Me.Line186.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line186.Height = 0.1500001!
		Me.Line186.Left = 6.26!
		Me.Line186.LineWeight = 1.0!
		Me.Line186.Name = "Line186"
		Me.Line186.Top = 6.15!
		Me.Line186.Width = 0.0!
		Me.Line186.X1 = 6.26!
		Me.Line186.X2 = 6.26!
		Me.Line186.Y1 = 6.15!
		Me.Line186.Y2 = 6.3!
		Me.Line187.Border.BottomColor = System.Drawing.Color.Black
		Me.Line187.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line187.Border.LeftColor = System.Drawing.Color.Black
		Me.Line187.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line187.Border.RightColor = System.Drawing.Color.Black
		Me.Line187.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line187.Border.TopColor = System.Drawing.Color.Black
		Me.Line187.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line187.Height = 0.1500001!
		Me.Line187.Left = 6.57!
		Me.Line187.LineWeight = 1.0!
		Me.Line187.Name = "Line187"
		Me.Line187.Top = 6.15!
		Me.Line187.Width = 0.0!
		Me.Line187.X1 = 6.57!
		Me.Line187.X2 = 6.57!
		Me.Line187.Y1 = 6.15!
		Me.Line187.Y2 = 6.3!
		Me.Line89.Border.BottomColor = System.Drawing.Color.Black
		Me.Line89.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line89.Border.LeftColor = System.Drawing.Color.Black
		Me.Line89.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line89.Border.RightColor = System.Drawing.Color.Black
		Me.Line89.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line89.Border.TopColor = System.Drawing.Color.Black
		Me.Line89.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line89.Height = 1.05!
		Me.Line89.Left = 7.4!
		Me.Line89.LineWeight = 1.0!
		Me.Line89.Name = "Line89"
		Me.Line89.Top = 5.55!
		Me.Line89.Width = 0.0!
		Me.Line89.X1 = 7.4!
		Me.Line89.X2 = 7.4!
		Me.Line89.Y1 = 5.55!
		Me.Line89.Y2 = 6.6!
		Me.Line139.Border.BottomColor = System.Drawing.Color.Black
		Me.Line139.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line139.Border.LeftColor = System.Drawing.Color.Black
		Me.Line139.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line139.Border.RightColor = System.Drawing.Color.Black
		Me.Line139.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line139.Border.TopColor = System.Drawing.Color.Black
		Me.Line139.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line139.Height = 0.0!
		Me.Line139.Left = 0.3!
		Me.Line139.LineWeight = 1.0!
		Me.Line139.Name = "Line139"
		Me.Line139.Top = 8.65!
		Me.Line139.Width = 2.6!
		Me.Line139.X1 = 0.3!
		Me.Line139.X2 = 2.9!
		Me.Line139.Y1 = 8.65!
		Me.Line139.Y2 = 8.65!
		Me.Line149.Border.BottomColor = System.Drawing.Color.Black
		Me.Line149.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line149.Border.LeftColor = System.Drawing.Color.Black
		Me.Line149.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line149.Border.RightColor = System.Drawing.Color.Black
		Me.Line149.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line149.Border.TopColor = System.Drawing.Color.Black
		Me.Line149.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line149.Height = 0.2999997!
		Me.Line149.Left = 3.5!
		Me.Line149.LineWeight = 1.0!
		Me.Line149.Name = "Line149"
		Me.Line149.Top = 7.9!
		Me.Line149.Width = 0.0!
		Me.Line149.X1 = 3.5!
		Me.Line149.X2 = 3.5!
		Me.Line149.Y1 = 7.9!
		Me.Line149.Y2 = 8.2!
		Me.Line134.Border.BottomColor = System.Drawing.Color.Black
		Me.Line134.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line134.Border.LeftColor = System.Drawing.Color.Black
		Me.Line134.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line134.Border.RightColor = System.Drawing.Color.Black
		Me.Line134.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line134.Border.TopColor = System.Drawing.Color.Black
		Me.Line134.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line134.Height = 0.4499998!
		Me.Line134.Left = 0.3!
		Me.Line134.LineWeight = 1.0!
		Me.Line134.Name = "Line134"
		Me.Line134.Top = 8.2!
		Me.Line134.Width = 0.0!
		Me.Line134.X1 = 0.3!
		Me.Line134.X2 = 0.3!
		Me.Line134.Y1 = 8.2!
		Me.Line134.Y2 = 8.65!
		Me.Line190.Border.BottomColor = System.Drawing.Color.Black
		Me.Line190.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line190.Border.LeftColor = System.Drawing.Color.Black
		Me.Line190.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line190.Border.RightColor = System.Drawing.Color.Black
		Me.Line190.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line190.Border.TopColor = System.Drawing.Color.Black
		Me.Line190.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line190.Height = 0.1499999!
		Me.Line190.Left = 6.5!
		Me.Line190.LineWeight = 1.0!
		Me.Line190.Name = "Line190"
		Me.Line190.Top = 1.95!
		Me.Line190.Width = 0.0!
		Me.Line190.X1 = 6.5!
		Me.Line190.X2 = 6.5!
		Me.Line190.Y1 = 1.95!
		Me.Line190.Y2 = 2.1!
		Me.Line191.Border.BottomColor = System.Drawing.Color.Black
		Me.Line191.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line191.Border.LeftColor = System.Drawing.Color.Black
		Me.Line191.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line191.Border.RightColor = System.Drawing.Color.Black
		Me.Line191.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line191.Border.TopColor = System.Drawing.Color.Black
		Me.Line191.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
		Me.Line191.Height = 0.1499999!
		Me.Line191.Left = 6.95!
		Me.Line191.LineWeight = 1.0!
		Me.Line191.Name = "Line191"
		Me.Line191.Top = 1.95!
		Me.Line191.Width = 0.0!
		Me.Line191.X1 = 6.95!
		Me.Line191.X2 = 6.95!
		Me.Line191.Y1 = 1.95!
		Me.Line191.Y2 = 2.1!
		'
		'PageFooter
		'
		Me.PageFooter.Height = 0.0!
		Me.PageFooter.Name = "PageFooter"
		'
		'Rpt_EstHakushi1
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.42!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B"& _ 
                    "lack; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
		CType(Me.Label154,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShuHukuReki,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label111,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label110,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label93,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadori1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadori2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadori3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label59,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label101,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadoriRecycleKin2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label126,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label128,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label129,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label130,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblPaperVersion,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.labelHyoukabanInfo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label75,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label51,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTokubetsu,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label122,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label42,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblSharyoHontaiKakaku,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblMitsumoriComents,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblPrintDate,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblUserName1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblUserName2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShinChuuKbn,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblPostNo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblAdress,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTel,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblEstimateDay,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTaxKbn,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblOrderNo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblUserAdress1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblUserAdress2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblUserTelFax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblUserNmTopInfo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblMitsumorisharyo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label19,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label20,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label21,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label22,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label23,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label24,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblCarName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKatashiki,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label25,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label26,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label27,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label28,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label29,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label30,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label31,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label32,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblDoor,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHensokuki,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblGrade,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTorokuNo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShakenbi,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblNenshiki,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHaikiryo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblColor,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label33,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label34,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblSokoKyori,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShadaiBango,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTenkenBo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShiyou,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTaxInfo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label37,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadoriCarName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label35,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label36,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label40,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label43,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label44,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label45,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label46,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label47,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label48,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label49,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label50,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeitaishoRitsu,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuhinRitsu,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTokubetsuShiyouRitsu,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHontaiYobi,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label52,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHontaiNebiki,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiTaishoGaku,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuhin,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHontaiYobiMoney,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHontaiTotal,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKensaTorokuHiyou,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShakoShomei,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblNoshahiyou,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadoritetuduki,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShitadorisateiryou,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiM1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiM2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label53,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label61,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label62,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label63,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label64,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label65,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label66,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label67,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label68,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label69,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label70,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label71,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label72,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiN1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiN2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiN3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiN4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label55,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiM3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiYobiM4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHontaiYobiMoneyTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label57,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTaxInfo1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblKazeiTaishoTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuhinTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTokubetsuTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblHontaiTotalTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label54,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShokeihiKazeiMoney,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label56,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblShokeihiKazeiTax,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTaxInfo2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label60,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label73,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label74,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label76,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label77,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label78,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label79,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuNm9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label88,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label38,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label80,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuSu9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKin9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblFuzokuKinTotal,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Label81,System.ComponentModel.ISupportInitialize).EndInit

	End Sub


End Class
