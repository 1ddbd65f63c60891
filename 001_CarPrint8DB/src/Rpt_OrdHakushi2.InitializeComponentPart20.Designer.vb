Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports CP8GETNTP
Imports CP8GETE2
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Text
Imports System.Drawing.Font

Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '''<summary>
    '''コントロール InitializeComponent() の初期化を必要とするメソッド。
    '''コード エディタでこのメソッドを変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart20()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rpt_OrdHakushi2))
        Me.Line87.Y2 = CType(6.11!, Single)
        Me.Line84.Border.BottomColor = System.Drawing.Color.Black
        Me.Line84.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Border.LeftColor = System.Drawing.Color.Black
        Me.Line84.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Border.RightColor = System.Drawing.Color.Black
        Me.Line84.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Border.TopColor = System.Drawing.Color.Black
        Me.Line84.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Height = 0.54!
        Me.Line84.Left = 5.96!
        Me.Line84.LineWeight = 1!
        Me.Line84.Name = "Line84"
        Me.Line84.Top = 5.57!
        Me.Line84.Width = 0!
        Me.Line84.X1 = 5.96!
        Me.Line84.X2 = 5.96!
        Me.Line84.Y1 = 5.57!
        Me.Line84.Y2 = 6.11!
        Me.lblSobihin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSobihin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSobihin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSobihin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSobihin.Border.RightColor = System.Drawing.Color.Black
        Me.lblSobihin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSobihin.Border.TopColor = System.Drawing.Color.Black
        Me.lblSobihin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblSobihin.Height = 0.52!
        Me.lblSobihin.HyperLink = Nothing
        Me.lblSobihin.Left = 3.05!
        Me.lblSobihin.Name = "lblSobihin"
        Me.lblSobihin.Style = "text-align: left; font-size: 10pt; font-family: ＭＳ Ｐ明朝; vertical-align: top; "& _ 
            ""
        Me.lblSobihin.Text = "lblSobihin"
        Me.lblSobihin.Top = 8.75!
        Me.lblSobihin.Width = 4.3!
        Me.Line214.Border.BottomColor = System.Drawing.Color.Black
        Me.Line214.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line214.Border.LeftColor = System.Drawing.Color.Black
        Me.Line214.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line214.Border.RightColor = System.Drawing.Color.Black
        Me.Line214.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line214.Border.TopColor = System.Drawing.Color.Black
        Me.Line214.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line214.Height = 0.3800001!
        Me.Line214.Left = 5.65!
        Me.Line214.LineWeight = 1!
        Me.Line214.Name = "Line214"
        Me.Line214.Top = 6.29!
        Me.Line214.Width = 0!
        Me.Line214.X1 = 5.65!
        Me.Line214.X2 = 5.65!
        Me.Line214.Y1 = 6.29!
        Me.Line214.Y2 = 6.67!
        Me.Line215.Border.BottomColor = System.Drawing.Color.Black
        Me.Line215.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line215.Border.LeftColor = System.Drawing.Color.Black
        Me.Line215.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line215.Border.RightColor = System.Drawing.Color.Black
        Me.Line215.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line215.Border.TopColor = System.Drawing.Color.Black
        Me.Line215.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line215.Height = 0.3800001!
        Me.Line215.Left = 5.96!
        Me.Line215.LineWeight = 1!
        Me.Line215.Name = "Line215"
        Me.Line215.Top = 6.29!
        Me.Line215.Width = 0!
        Me.Line215.X1 = 5.96!
        Me.Line215.X2 = 5.96!
        Me.Line215.Y1 = 6.29!
        Me.Line215.Y2 = 6.67!
        Me.Line216.Border.BottomColor = System.Drawing.Color.Black
        Me.Line216.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line216.Border.LeftColor = System.Drawing.Color.Black
        Me.Line216.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line216.Border.RightColor = System.Drawing.Color.Black
        Me.Line216.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line216.Border.TopColor = System.Drawing.Color.Black
        Me.Line216.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line216.Height = 0.1799998!
        Me.Line216.Left = 5.39!
        Me.Line216.LineWeight = 1!
        Me.Line216.Name = "Line216"
        Me.Line216.Top = 6.11!
        Me.Line216.Width = 0!
        Me.Line216.X1 = 5.39!
        Me.Line216.X2 = 5.39!
        Me.Line216.Y1 = 6.11!
        Me.Line216.Y2 = 6.29!
        Me.Line217.Border.BottomColor = System.Drawing.Color.Black
        Me.Line217.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line217.Border.LeftColor = System.Drawing.Color.Black
        Me.Line217.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line217.Border.RightColor = System.Drawing.Color.Black
        Me.Line217.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line217.Border.TopColor = System.Drawing.Color.Black
        Me.Line217.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line217.Height = 0.1799998!
        Me.Line217.Left = 5.08!
        Me.Line217.LineWeight = 1!
        Me.Line217.Name = "Line217"
        Me.Line217.Top = 6.11!
        Me.Line217.Width = 0!
        Me.Line217.X1 = 5.08!
        Me.Line217.X2 = 5.08!
        Me.Line217.Y1 = 6.11!
        Me.Line217.Y2 = 6.29!
        Me.lblShitadoriRecycleKin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoriRecycleKin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoriRecycleKin.Height = 0.18!
        Me.lblShitadoriRecycleKin.HyperLink = Nothing
        Me.lblShitadoriRecycleKin.Left = 6.77!
        Me.lblShitadoriRecycleKin.Name = "lblShitadoriRecycleKin"
        Me.lblShitadoriRecycleKin.Style = "text-align: right; font-size: 8pt; font-family: MS UI Gothic; vertical-align: mi"& _ 
            "ddle; "
        Me.lblShitadoriRecycleKin.Text = "lblShitadoriZeiMikeika"
        Me.lblShitadoriRecycleKin.Top = 6.11!
        Me.lblShitadoriRecycleKin.Width = 0.62!
        Me.Label58.Border.BottomColor = System.Drawing.Color.Black
        Me.Label58.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label58.Border.LeftColor = System.Drawing.Color.Black
        Me.Label58.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label58.Border.RightColor = System.Drawing.Color.Black
        Me.Label58.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label58.Border.TopColor = System.Drawing.Color.Black
        Me.Label58.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label58.Height = 0.18!
        Me.Label58.HyperLink = Nothing
        Me.Label58.Left = 6.57!
        Me.Label58.Name = "Label58"
        Me.Label58.Style = "text-align: center; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-al"& _ 
            "ign: middle; "
        Me.Label58.Text = "(ﾍ)"
        Me.Label58.Top = 6.11!
        Me.Label58.Width = 0.2!
        Me.Label59.Border.BottomColor = System.Drawing.Color.Black
        Me.Label59.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Border.LeftColor = System.Drawing.Color.Black
        Me.Label59.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Border.RightColor = System.Drawing.Color.Black
        Me.Label59.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Border.TopColor = System.Drawing.Color.Black
        Me.Label59.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label59.Height = 0.18!
        Me.Label59.HyperLink = Nothing
        Me.Label59.Left = 6.26!
        Me.Label59.Name = "Label59"
        Me.Label59.Style = "text-align: center; background-color: LightGrey; font-size: 4pt; font-famil"& _ 
            "y: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label59.Text = "リサイクル預託金"
        Me.Label59.Top = 6.11!
        Me.Label59.Width = 0.31!
        Me.Line218.Border.BottomColor = System.Drawing.Color.Black
        Me.Line218.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line218.Border.LeftColor = System.Drawing.Color.Black
        Me.Line218.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line218.Border.RightColor = System.Drawing.Color.Black
        Me.Line218.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line218.Border.TopColor = System.Drawing.Color.Black
        Me.Line218.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line218.Height = 0.1799998!
        Me.Line218.Left = 6.26!
        Me.Line218.LineWeight = 1!
        Me.Line218.Name = "Line218"
        Me.Line218.Top = 6.11!
        Me.Line218.Width = 0!
        Me.Line218.X1 = 6.26!
        Me.Line218.X2 = 6.26!
        Me.Line218.Y1 = 6.11!
        Me.Line218.Y2 = 6.29!
        Me.Line219.Border.BottomColor = System.Drawing.Color.Black
        Me.Line219.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line219.Border.LeftColor = System.Drawing.Color.Black
        Me.Line219.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line219.Border.RightColor = System.Drawing.Color.Black
        Me.Line219.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line219.Border.TopColor = System.Drawing.Color.Black
        Me.Line219.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line219.Height = 0.1799998!
        Me.Line219.Left = 6.57!
        Me.Line219.LineWeight = 1!
        Me.Line219.Name = "Line219"
        Me.Line219.Top = 6.11!
        Me.Line219.Width = 0!
        Me.Line219.X1 = 6.57!
        Me.Line219.X2 = 6.57!
        Me.Line219.Y1 = 6.11!
        Me.Line219.Y2 = 6.29!
        Me.Line93.Border.BottomColor = System.Drawing.Color.Black
        Me.Line93.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line93.Border.LeftColor = System.Drawing.Color.Black
        Me.Line93.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line93.Border.RightColor = System.Drawing.Color.Black
        Me.Line93.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line93.Border.TopColor = System.Drawing.Color.Black
        Me.Line93.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line93.Height = 0!
        Me.Line93.Left = 3.85!
        Me.Line93.LineWeight = 1!
        Me.Line93.Name = "Line93"
        Me.Line93.Top = 6.11!
        Me.Line93.Width = 3.55!
        Me.Line93.X1 = 3.85!
        Me.Line93.X2 = 7.4!
        Me.Line93.Y1 = 6.11!
        Me.Line93.Y2 = 6.11!
        Me.Line94.Border.BottomColor = System.Drawing.Color.Black
        Me.Line94.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line94.Border.LeftColor = System.Drawing.Color.Black
        Me.Line94.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line94.Border.RightColor = System.Drawing.Color.Black
        Me.Line94.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line94.Border.TopColor = System.Drawing.Color.Black
        Me.Line94.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line94.Height = 0!
        Me.Line94.Left = 3.85!
        Me.Line94.LineWeight = 1!
        Me.Line94.Name = "Line94"
        Me.Line94.Top = 6.29!
        Me.Line94.Width = 3.55!
        Me.Line94.X1 = 3.85!
        Me.Line94.X2 = 7.4!
        Me.Line94.Y1 = 6.29!
        Me.Line94.Y2 = 6.29!
        Me.Line89.Border.BottomColor = System.Drawing.Color.Black
        Me.Line89.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line89.Border.LeftColor = System.Drawing.Color.Black
        Me.Line89.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line89.Border.RightColor = System.Drawing.Color.Black
        Me.Line89.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line89.Border.TopColor = System.Drawing.Color.Black
        Me.Line89.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line89.Height = 1.26!
        Me.Line89.Left = 7.4!
        Me.Line89.LineWeight = 1!
        Me.Line89.Name = "Line89"
        Me.Line89.Top = 5.39!
        Me.Line89.Width = 0!
        Me.Line89.X1 = 7.4!
        Me.Line89.X2 = 7.4!
        Me.Line89.Y1 = 5.39!
        Me.Line89.Y2 = 6.65!
        Me.Shape2.Border.BottomColor = System.Drawing.Color.Black
        Me.Shape2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape2.Border.LeftColor = System.Drawing.Color.Black
        Me.Shape2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape2.Border.RightColor = System.Drawing.Color.Black
        Me.Shape2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape2.Border.TopColor = System.Drawing.Color.Black
        Me.Shape2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape2.Height = 0.25!
        Me.Shape2.Left = 0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 30!
        Me.Shape2.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.Shape2.Top = 10.5!
        Me.Shape2.Width = 7.4!
        Me.Line139.Border.BottomColor = System.Drawing.Color.Black
        Me.Line139.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line139.Border.LeftColor = System.Drawing.Color.Black
        Me.Line139.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line139.Border.RightColor = System.Drawing.Color.Black
        Me.Line139.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line139.Border.TopColor = System.Drawing.Color.Black
        Me.Line139.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line139.Height = 0!
        Me.Line139.Left = 0.15!
        Me.Line139.LineWeight = 1!
        Me.Line139.Name = "Line139"
        Me.Line139.Top = 8.3!
        Me.Line139.Width = 3.35!
        Me.Line139.X1 = 0.15!
        Me.Line139.X2 = 3.5!
        Me.Line139.Y1 = 8.3!
        Me.Line139.Y2 = 8.3!
        Me.Line149.Border.BottomColor = System.Drawing.Color.Black
        Me.Line149.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line149.Border.LeftColor = System.Drawing.Color.Black
        Me.Line149.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line149.Border.RightColor = System.Drawing.Color.Black
        Me.Line149.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line149.Border.TopColor = System.Drawing.Color.Black
        Me.Line149.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line149.Height = 0.3800001!
        Me.Line149.Left = 3.5!
        Me.Line149.LineWeight = 1!
        Me.Line149.Name = "Line149"
        Me.Line149.Top = 8.3!
        Me.Line149.Width = 0!
        Me.Line149.X1 = 3.5!
        Me.Line149.X2 = 3.5!
        Me.Line149.Y1 = 8.3!
        Me.Line149.Y2 = 8.68!
        Me.Label110.Border.BottomColor = System.Drawing.Color.Black
        Me.Label110.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Border.LeftColor = System.Drawing.Color.Black
        Me.Label110.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Border.RightColor = System.Drawing.Color.Black
        Me.Label110.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Border.TopColor = System.Drawing.Color.Black
        Me.Label110.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label110.Height = 0.13!
        Me.Label110.HyperLink = Nothing
        Me.Label110.Left = 4.16!
        Me.Label110.Name = "Label110"
        Me.Label110.Style = "text-align: left; font-size: 8pt; font-family: ＭＳ 明朝; vertical-align: mi"& _ 
            "ddle; "
        Me.Label110.Text = "※(E)はﾊ､ﾆ､ﾍを含み残債額で減じた金額です"
        Me.Label110.Top = 6.67!
        Me.Label110.Width = 3.0!
        Me.Line223.Border.BottomColor = System.Drawing.Color.Black
        Me.Line223.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line223.Border.LeftColor = System.Drawing.Color.Black
        Me.Line223.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line223.Border.RightColor = System.Drawing.Color.Black
        Me.Line223.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line223.Border.TopColor = System.Drawing.Color.Black
        Me.Line223.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line223.Height = 0.1499999!
        Me.Line223.Left = 6.5!
        Me.Line223.LineWeight = 1!
        Me.Line223.Name = "Line223"
        Me.Line223.Top = 1.95!
        Me.Line223.Width = 0!
        Me.Line223.X1 = 6.5!
        Me.Line223.X2 = 6.5!
        Me.Line223.Y1 = 1.95!
        Me.Line223.Y2 = 2.1!
        Me.Line222.Border.BottomColor = System.Drawing.Color.Black
        Me.Line222.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line222.Border.LeftColor = System.Drawing.Color.Black
        Me.Line222.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line222.Border.RightColor = System.Drawing.Color.Black
        Me.Line222.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line222.Border.TopColor = System.Drawing.Color.Black
        Me.Line222.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line222.Height = 0.1499999!
        Me.Line222.Left = 6.95!
        Me.Line222.LineWeight = 1!
        Me.Line222.Name = "Line222"
        Me.Line222.Top = 1.95!
        Me.Line222.Width = 0!
        Me.Line222.X1 = 6.95!
        Me.Line222.X2 = 6.95!
        Me.Line222.Y1 = 1.95!
        Me.Line222.Y2 = 2.1!
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        Me.ReportHeader1.Height = 0!
        Me.ReportHeader1.Name = "ReportHeader1"
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ShapeFKojinJoho, Me.lblFYakkanIppan1, Me.lblFYakkanIppan2, Me.lblFYakkanKappu2, Me.lblFYakkanKappu1, Me.lblFYakkanLoan1, Me.lblFYakkanLoan2, Me.lblFYakkanKojinJoho, Me.lblFYakkanIkkatuBarai})
        Me.ReportFooter1.Height = 10.8!
        Me.ReportFooter1.Name = "ReportFooter1"
        Me.ShapeFKojinJoho.Border.BottomColor = System.Drawing.Color.Black
        Me.ShapeFKojinJoho.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ShapeFKojinJoho.Border.LeftColor = System.Drawing.Color.Black
        Me.ShapeFKojinJoho.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ShapeFKojinJoho.Border.RightColor = System.Drawing.Color.Black
        Me.ShapeFKojinJoho.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ShapeFKojinJoho.Border.TopColor = System.Drawing.Color.Black
        Me.ShapeFKojinJoho.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ShapeFKojinJoho.Height = 1.64!
        Me.ShapeFKojinJoho.Left = 3.75!
        Me.ShapeFKojinJoho.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ShapeFKojinJoho.Name = "ShapeFKojinJoho"
        Me.ShapeFKojinJoho.RoundingRadius = 15!
        Me.ShapeFKojinJoho.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.ShapeFKojinJoho.Top = 7.58!
        Me.ShapeFKojinJoho.Width = 3.55!
        Me.lblFYakkanIppan1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan1.Height = 4.2!
        Me.lblFYakkanIppan1.HyperLink = Nothing
        Me.lblFYakkanIppan1.Left = 0.2!
        Me.lblFYakkanIppan1.Name = "lblFYakkanIppan1"
        Me.lblFYakkanIppan1.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanIppan1.Text = "lblFYakkanIppan"
        Me.lblFYakkanIppan1.Top = 0.5!
        Me.lblFYakkanIppan1.Width = 3.4!
        Me.lblFYakkanIppan2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanIppan2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIppan2.Height = 4.2!
        Me.lblFYakkanIppan2.HyperLink = Nothing
        Me.lblFYakkanIppan2.Left = 3.8!
        Me.lblFYakkanIppan2.Name = "lblFYakkanIppan2"
        Me.lblFYakkanIppan2.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanIppan2.Text = "lblFYakkanIppan"
        Me.lblFYakkanIppan2.Top = 0.5!
        Me.lblFYakkanIppan2.Width = 3.4!
        Me.lblFYakkanKappu2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu2.Height = 0.8!
        Me.lblFYakkanKappu2.HyperLink = Nothing
        Me.lblFYakkanKappu2.Left = 3.8!
        Me.lblFYakkanKappu2.Name = "lblFYakkanKappu2"
        Me.lblFYakkanKappu2.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanKappu2.Text = resources.GetString("lblFYakkanKappu2.Text")
        Me.lblFYakkanKappu2.Top = 5.0!
        Me.lblFYakkanKappu2.Width = 3.5!
        Me.lblFYakkanKappu1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanKappu1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKappu1.Height = 0.8!
        Me.lblFYakkanKappu1.HyperLink = Nothing
        Me.lblFYakkanKappu1.Left = 0.2!
        Me.lblFYakkanKappu1.Name = "lblFYakkanKappu1"
        Me.lblFYakkanKappu1.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanKappu1.Text = resources.GetString("lblFYakkanKappu1.Text")
        Me.lblFYakkanKappu1.Top = 5.0!
        Me.lblFYakkanKappu1.Width = 3.4!
        Me.lblFYakkanLoan1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan1.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan1.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan1.Height = 1.4!
        Me.lblFYakkanLoan1.HyperLink = Nothing
        Me.lblFYakkanLoan1.Left = 0.2!
        Me.lblFYakkanLoan1.Name = "lblFYakkanLoan1"
        Me.lblFYakkanLoan1.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanLoan1.Text = resources.GetString("lblFYakkanLoan1.Text")
        Me.lblFYakkanLoan1.Top = 6.0!
        Me.lblFYakkanLoan1.Width = 3.4!
        Me.lblFYakkanLoan2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan2.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan2.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanLoan2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanLoan2.Height = 1.4!
        Me.lblFYakkanLoan2.HyperLink = Nothing
        Me.lblFYakkanLoan2.Left = 3.8!
        Me.lblFYakkanLoan2.Name = "lblFYakkanLoan2"
        Me.lblFYakkanLoan2.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanLoan2.Text = resources.GetString("lblFYakkanLoan2.Text")
        Me.lblFYakkanLoan2.Top = 6.0!
        Me.lblFYakkanLoan2.Width = 3.4!
        Me.lblFYakkanKojinJoho.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanKojinJoho.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKojinJoho.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanKojinJoho.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKojinJoho.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanKojinJoho.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKojinJoho.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanKojinJoho.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanKojinJoho.Height = 1.4!
        Me.lblFYakkanKojinJoho.HyperLink = Nothing
        Me.lblFYakkanKojinJoho.Left = 3.8!
        Me.lblFYakkanKojinJoho.Name = "lblFYakkanKojinJoho"
        Me.lblFYakkanKojinJoho.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanKojinJoho.Text = "lblFKojinJoho"
        Me.lblFYakkanKojinJoho.Top = 7.7!
        Me.lblFYakkanKojinJoho.Width = 3.4!
        Me.lblFYakkanIkkatuBarai.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFYakkanIkkatuBarai.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIkkatuBarai.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFYakkanIkkatuBarai.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIkkatuBarai.Border.RightColor = System.Drawing.Color.Black
        Me.lblFYakkanIkkatuBarai.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIkkatuBarai.Border.TopColor = System.Drawing.Color.Black
        Me.lblFYakkanIkkatuBarai.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFYakkanIkkatuBarai.Height = 1.0!
        Me.lblFYakkanIkkatuBarai.HyperLink = Nothing
        Me.lblFYakkanIkkatuBarai.Left = 0.2!
        Me.lblFYakkanIkkatuBarai.Name = "lblFYakkanIkkatuBarai"
        Me.lblFYakkanIkkatuBarai.Style = "color: #404040; font-size: 8pt; font-family: ＭＳ 明朝; "
        Me.lblFYakkanIkkatuBarai.Text = resources.GetString("lblFYakkanIkkatuBarai.Text")
        Me.lblFYakkanIkkatuBarai.Top = 7.7!
        Me.lblFYakkanIkkatuBarai.Width = 3.4!
        Me.MasterReport = false
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.416667!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; col"& _ 
                    "or: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.lblShuHukuReki,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label206,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label111,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label101,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label126,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label128,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label129,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label130,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label107,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label103,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label87,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShitadori1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShitadori2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShitadori3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label93,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShitadoriRecycleKin2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPaperVesion,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblBottomBiko1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShitadoriTorokuNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label152,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblJidoshaJuryoZei,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label151,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label156,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblJidoshaZeiMikeikagaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label195,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label88,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label81,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblUserPostNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPostNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label155,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblContractInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblKiboNokiDay,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblOrderDay,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.labelHyoukabanInfo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label75,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label51,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTokubetsu,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label122,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label42,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblSharyoHontaiKakaku,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblMitsumoriComents,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblPrintDate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblUserName1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblUserName2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblShinChuuKbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblName,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblAdress,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblTaxKbn,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblOrderNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblUserAdress1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.lblUserTelFax,System.ComponentModel.ISupportInitialize).EndInit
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
    End Sub

#Region "Inner classes"
    #End Region

End Class
