Partial Public Class EstimateReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.lblHikazeiTaishogaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblHikazeiTaishogaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHikazeiTaishogaku.Height = 0.2!
        Me.lblHikazeiTaishogaku.HyperLink = Nothing
        Me.lblHikazeiTaishogaku.Left = 2.05!
        Me.lblHikazeiTaishogaku.Name = "lblHikazeiTaishogaku"
        Me.lblHikazeiTaishogaku.Style = "text-align: center; background-color: Gainsboro; font-size: 9pt; font-family: ＭＳ Ｐゴシック; vertical-align: middle; "
        Me.lblHikazeiTaishogaku.Text = "非課税対象計"
        Me.lblHikazeiTaishogaku.Top = 3.25!
        Me.lblHikazeiTaishogaku.Width = 1.05!
        '
        'txtHikazeiTotalView
        '
        Me.txtHikazeiTotalView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.RightColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.Border.TopColor = System.Drawing.Color.Black
        Me.txtHikazeiTotalView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotalView.CanGrow = False
        Me.txtHikazeiTotalView.Height = 0.2!
        Me.txtHikazeiTotalView.Left = 2.05!
        Me.txtHikazeiTotalView.MultiLine = False
        Me.txtHikazeiTotalView.Name = "txtHikazeiTotalView"
        Me.txtHikazeiTotalView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtHikazeiTotalView.Text = "34,567,890"
        Me.txtHikazeiTotalView.Top = 3.45!
        Me.txtHikazeiTotalView.Width = 1.0!
        '
        'txtShohizeiMoneyView
        '
        Me.txtShohizeiMoneyView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohizeiMoneyView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoneyView.CanGrow = False
        Me.txtShohizeiMoneyView.Height = 0.2!
        Me.txtShohizeiMoneyView.Left = 1.15!
        Me.txtShohizeiMoneyView.MultiLine = False
        Me.txtShohizeiMoneyView.Name = "txtShohizeiMoneyView"
        Me.txtShohizeiMoneyView.Style = "text-align: right; font-weight: normal; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtShohizeiMoneyView.Text = "234,761,904"
        Me.txtShohizeiMoneyView.Top = 3.45!
        Me.txtShohizeiMoneyView.Width = 0.85!
        '
        'txtKazeiTotalView
        '
        Me.txtKazeiTotalView.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.RightColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.Border.TopColor = System.Drawing.Color.Black
        Me.txtKazeiTotalView.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotalView.CanGrow = False
        Me.txtKazeiTotalView.Height = 0.2!
        Me.txtKazeiTotalView.Left = 0.1!
        Me.txtKazeiTotalView.MultiLine = False
        Me.txtKazeiTotalView.Name = "txtKazeiTotalView"
        Me.txtKazeiTotalView.Style = "text-align: right; font-size: 10pt; font-family: ＭＳ 明朝; white-space: nowrap; vertical-align: middle; "
        Me.txtKazeiTotalView.Text = "1,234,567,890"
        Me.txtKazeiTotalView.Top = 3.45!
        Me.txtKazeiTotalView.Width = 1.0!
        '
        'Line11
        '
        Me.Line11.Border.BottomColor = System.Drawing.Color.Black
        Me.Line11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Border.LeftColor = System.Drawing.Color.Black
        Me.Line11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Border.RightColor = System.Drawing.Color.Black
        Me.Line11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Border.TopColor = System.Drawing.Color.Black
        Me.Line11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 0.1!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 3.7!
        Me.Line11.Width = 6.8!
        Me.Line11.X1 = 0.1!
        Me.Line11.X2 = 6.9!
        Me.Line11.Y1 = 3.7!
        Me.Line11.Y2 = 3.7!
        '
        'LineHdYoko1
        '
        Me.LineHdYoko1.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdYoko1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko1.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdYoko1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko1.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdYoko1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko1.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdYoko1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko1.Height = 0.0!
        Me.LineHdYoko1.Left = 0.1!
        Me.LineHdYoko1.LineWeight = 1.0!
        Me.LineHdYoko1.Name = "LineHdYoko1"
        Me.LineHdYoko1.Top = 3.25!
        Me.LineHdYoko1.Width = 6.8!
        Me.LineHdYoko1.X1 = 0.1!
        Me.LineHdYoko1.X2 = 6.9!
        Me.LineHdYoko1.Y1 = 3.25!
        Me.LineHdYoko1.Y2 = 3.25!
        '
        'LineHdYoko2
        '
        Me.LineHdYoko2.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdYoko2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko2.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdYoko2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko2.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdYoko2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko2.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdYoko2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdYoko2.Height = 0.0!
        Me.LineHdYoko2.Left = 0.1!
        Me.LineHdYoko2.LineWeight = 1.0!
        Me.LineHdYoko2.Name = "LineHdYoko2"
        Me.LineHdYoko2.Top = 3.45!
        Me.LineHdYoko2.Width = 4.05!
        Me.LineHdYoko2.X1 = 0.1!
        Me.LineHdYoko2.X2 = 4.15!
        Me.LineHdYoko2.Y1 = 3.45!
        Me.LineHdYoko2.Y2 = 3.45!
        '
        'LineHdTate1
        '
        Me.LineHdTate1.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate1.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate1.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate1.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate1.Height = 0.4000001!
        Me.LineHdTate1.Left = 0.1!
        Me.LineHdTate1.LineWeight = 1.0!
        Me.LineHdTate1.Name = "LineHdTate1"
        Me.LineHdTate1.Top = 3.25!
        Me.LineHdTate1.Width = 0.0!
        Me.LineHdTate1.X1 = 0.1!
        Me.LineHdTate1.X2 = 0.1!
        Me.LineHdTate1.Y1 = 3.25!
        Me.LineHdTate1.Y2 = 3.65!
        '
        'LineHdTate2
        '
        Me.LineHdTate2.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate2.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate2.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate2.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate2.Height = 0.4000001!
        Me.LineHdTate2.Left = 1.15!
        Me.LineHdTate2.LineWeight = 1.0!
        Me.LineHdTate2.Name = "LineHdTate2"
        Me.LineHdTate2.Top = 3.25!
        Me.LineHdTate2.Width = 0.0!
        Me.LineHdTate2.X1 = 1.15!
        Me.LineHdTate2.X2 = 1.15!
        Me.LineHdTate2.Y1 = 3.25!
        Me.LineHdTate2.Y2 = 3.65!
        '
        'LineHdTate3
        '
        Me.LineHdTate3.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate3.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate3.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate3.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate3.Height = 0.4000001!
        Me.LineHdTate3.Left = 2.05!
        Me.LineHdTate3.LineWeight = 1.0!
        Me.LineHdTate3.Name = "LineHdTate3"
        Me.LineHdTate3.Top = 3.25!
        Me.LineHdTate3.Width = 0.0!
        Me.LineHdTate3.X1 = 2.05!
        Me.LineHdTate3.X2 = 2.05!
        Me.LineHdTate3.Y1 = 3.25!
        Me.LineHdTate3.Y2 = 3.65!
        '
        'LineHdTate4
        '
        Me.LineHdTate4.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate4.Height = 0.4000001!
        Me.LineHdTate4.Left = 3.1!
        Me.LineHdTate4.LineWeight = 1.0!
        Me.LineHdTate4.Name = "LineHdTate4"
        Me.LineHdTate4.Top = 3.25!
        Me.LineHdTate4.Width = 0.0!
        Me.LineHdTate4.X1 = 3.1!
        Me.LineHdTate4.X2 = 3.1!
        Me.LineHdTate4.Y1 = 3.25!
        Me.LineHdTate4.Y2 = 3.65!
        '
        'LineHdTate5
        '
        Me.LineHdTate5.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHdTate5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate5.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHdTate5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate5.Border.RightColor = System.Drawing.Color.Black
        Me.LineHdTate5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate5.Border.TopColor = System.Drawing.Color.Black
        Me.LineHdTate5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHdTate5.Height = 0.4000001!
        Me.LineHdTate5.Left = 5.1!
        Me.LineHdTate5.LineWeight = 1.0!
        Me.LineHdTate5.Name = "LineHdTate5"
        Me.LineHdTate5.Top = 3.25!
        Me.LineHdTate5.Width = 0.0!
        Me.LineHdTate5.X1 = 5.1!
        Me.LineHdTate5.X2 = 5.1!
        Me.LineHdTate5.Y1 = 3.25!
        Me.LineHdTate5.Y2 = 3.65!
        '
        'txtShohizeiMoney
        '
        Me.txtShohizeiMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohizeiMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohizeiMoney.CanGrow = False
        Me.txtShohizeiMoney.Height = 0.2!
        Me.txtShohizeiMoney.Left = 2.9375!
        Me.txtShohizeiMoney.MultiLine = False
        Me.txtShohizeiMoney.Name = "txtShohizeiMoney"
        Me.txtShohizeiMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtShohizeiMoney.Text = "\4,761,904"
        Me.txtShohizeiMoney.Top = 1.875!
        Me.txtShohizeiMoney.Visible = False
        Me.txtShohizeiMoney.Width = 0.2!
        '
        'txtHikazeiTotal
        '
        Me.txtHikazeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtHikazeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHikazeiTotal.CanGrow = False
        Me.txtHikazeiTotal.Height = 0.2!
        Me.txtHikazeiTotal.Left = 2.625!
        Me.txtHikazeiTotal.MultiLine = False
        Me.txtHikazeiTotal.Name = "txtHikazeiTotal"
        Me.txtHikazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtHikazeiTotal.Text = "34,567,890"
        Me.txtHikazeiTotal.Top = 1.875!
        Me.txtHikazeiTotal.Visible = False
        Me.txtHikazeiTotal.Width = 0.2!
        '
        'txtShohiyoMoneyTotal
        '
        Me.txtShohiyoMoneyTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtShohiyoMoneyTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtShohiyoMoneyTotal.CanGrow = False
        Me.txtShohiyoMoneyTotal.Height = 0.2!
        Me.txtShohiyoMoneyTotal.Left = 2.0!
        Me.txtShohiyoMoneyTotal.MultiLine = False
        Me.txtShohiyoMoneyTotal.Name = "txtShohiyoMoneyTotal"
        Me.txtShohiyoMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtShohiyoMoneyTotal.Text = "34,567,890"
        Me.txtShohiyoMoneyTotal.Top = 1.875!
        Me.txtShohiyoMoneyTotal.Visible = False
        Me.txtShohiyoMoneyTotal.Width = 0.2!
        '
        'txtGijutsuMoneyTotal
        '
        Me.txtGijutsuMoneyTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtGijutsuMoneyTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGijutsuMoneyTotal.CanGrow = False
        Me.txtGijutsuMoneyTotal.Height = 0.2!
        Me.txtGijutsuMoneyTotal.Left = 1.75!
        Me.txtGijutsuMoneyTotal.MultiLine = False
        Me.txtGijutsuMoneyTotal.Name = "txtGijutsuMoneyTotal"
        Me.txtGijutsuMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtGijutsuMoneyTotal.Text = "34,567,890"
        Me.txtGijutsuMoneyTotal.Top = 1.875!
        Me.txtGijutsuMoneyTotal.Visible = False
        Me.txtGijutsuMoneyTotal.Width = 0.2!
        '
        'txtBuhinMoneyTotal
        '
        Me.txtBuhinMoneyTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtBuhinMoneyTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtBuhinMoneyTotal.CanGrow = False
        Me.txtBuhinMoneyTotal.Height = 0.2!
        Me.txtBuhinMoneyTotal.Left = 1.4375!
        Me.txtBuhinMoneyTotal.MultiLine = False
        Me.txtBuhinMoneyTotal.Name = "txtBuhinMoneyTotal"
        Me.txtBuhinMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtBuhinMoneyTotal.Text = "34,567,890"
        Me.txtBuhinMoneyTotal.Top = 1.75!
        Me.txtBuhinMoneyTotal.Visible = False
        Me.txtBuhinMoneyTotal.Width = 0.2!
        '
        'txtKazeiTotal
        '
        Me.txtKazeiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtKazeiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtKazeiTotal.CanGrow = False
        Me.txtKazeiTotal.Height = 0.2!
        Me.txtKazeiTotal.Left = 2.375!
        Me.txtKazeiTotal.MultiLine = False
        Me.txtKazeiTotal.Name = "txtKazeiTotal"
        Me.txtKazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtKazeiTotal.Text = "34,567,890"
        Me.txtKazeiTotal.Top = 2.0!
        Me.txtKazeiTotal.Visible = False
        Me.txtKazeiTotal.Width = 0.2!
        '
        'txtTotalMoney
        '
        Me.txtTotalMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.Border.RightColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.Border.TopColor = System.Drawing.Color.Black
        Me.txtTotalMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTotalMoney.CanGrow = False
        Me.txtTotalMoney.Height = 0.2!
        Me.txtTotalMoney.Left = 3.1875!
        Me.txtTotalMoney.MultiLine = False
        Me.txtTotalMoney.Name = "txtTotalMoney"
        Me.txtTotalMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-family: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoney.Text = "\34,567,890-"
        Me.txtTotalMoney.Top = 2.0!
        Me.txtTotalMoney.Visible = False
        Me.txtTotalMoney.Width = 0.2!
        '
        'txtTaxInfo
        '
        Me.txtTaxInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Border.RightColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Border.TopColor = System.Drawing.Color.Black
        Me.txtTaxInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxInfo.Height = 0.2!
        Me.txtTaxInfo.Left = 1.25!
        Me.txtTaxInfo.Name = "txtTaxInfo"
        Me.txtTaxInfo.Style = "color: Blue; "
        Me.txtTaxInfo.Text = "TextBox3"
        Me.txtTaxInfo.Top = 1.8125!
        Me.txtTaxInfo.Visible = False
        Me.txtTaxInfo.Width = 0.2!
        '
        'lblReportTypeInfo
        '
        Me.lblReportTypeInfo.Border.BottomColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Border.LeftColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Border.RightColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Border.TopColor = System.Drawing.Color.Black
        Me.lblReportTypeInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblReportTypeInfo.Height = 0.15!
        Me.lblReportTypeInfo.HyperLink = Nothing
        Me.lblReportTypeInfo.Left = 0.0!
        Me.lblReportTypeInfo.MultiLine = False
        Me.lblReportTypeInfo.Name = "lblReportTypeInfo"
        Me.lblReportTypeInfo.Style = "color: Black; text-decoration: underline; text-align: left; font-weight: normal; font-style: italic; font-size: 6pt; font-family: ＭＳ Ｐ明朝; white-space: nowrap; vertical-align: top; "
        Me.lblReportTypeInfo.Text = "lblReportTypeInfo"
        Me.lblReportTypeInfo.Top = 0.0!
        Me.lblReportTypeInfo.Width = 2.0!
        '
        'txtYobiMemo0
        '
        Me.txtYobiMemo0.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo0.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo0.Height = 0.2!
        Me.txtYobiMemo0.Left = 2.1875!
        Me.txtYobiMemo0.Name = "txtYobiMemo0"
        Me.txtYobiMemo0.Style = "color: Red; "
        Me.txtYobiMemo0.Text = "TextBox3"
        Me.txtYobiMemo0.Top = 0.375!
        Me.txtYobiMemo0.Visible = False
        Me.txtYobiMemo0.Width = 0.2!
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
        Me.txtYobiMemo1.Height = 0.2!
        Me.txtYobiMemo1.Left = 2.1875!
        Me.txtYobiMemo1.Name = "txtYobiMemo1"
        Me.txtYobiMemo1.Style = "color: Red; "
        Me.txtYobiMemo1.Text = "TextBox3"
        Me.txtYobiMemo1.Top = 0.6375!
        Me.txtYobiMemo1.Visible = False
        Me.txtYobiMemo1.Width = 0.2!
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
        Me.txtYobiMemo2.Height = 0.2!
        Me.txtYobiMemo2.Left = 2.1875!
        Me.txtYobiMemo2.Name = "txtYobiMemo2"
        Me.txtYobiMemo2.Style = "color: Red; "
        Me.txtYobiMemo2.Text = "TextBox3"
        Me.txtYobiMemo2.Top = 0.9!
        Me.txtYobiMemo2.Visible = False
        Me.txtYobiMemo2.Width = 0.2!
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
        Me.txtYobiMemo3.Height = 0.2!
        Me.txtYobiMemo3.Left = 2.1875!
        Me.txtYobiMemo3.Name = "txtYobiMemo3"
        Me.txtYobiMemo3.Style = "color: Red; "
        Me.txtYobiMemo3.Text = "TextBox3"
        Me.txtYobiMemo3.Top = 1.1625!
        Me.txtYobiMemo3.Visible = False
        Me.txtYobiMemo3.Width = 0.2!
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
        Me.txtYobiMemo4.Height = 0.2!
        Me.txtYobiMemo4.Left = 2.1875!
        Me.txtYobiMemo4.Name = "txtYobiMemo4"
        Me.txtYobiMemo4.Style = "color: Red; "
        Me.txtYobiMemo4.Text = "TextBox3"
        Me.txtYobiMemo4.Top = 1.425!
        Me.txtYobiMemo4.Visible = False
        Me.txtYobiMemo4.Width = 0.2!
        '
        'txtYobiMemo9
        '
        Me.txtYobiMemo9.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo9.Height = 0.2!
        Me.txtYobiMemo9.Left = 2.6875!
        Me.txtYobiMemo9.Name = "txtYobiMemo9"
        Me.txtYobiMemo9.Style = "color: Red; "
        Me.txtYobiMemo9.Text = "TextBox3"
        Me.txtYobiMemo9.Top = 1.5625!
        Me.txtYobiMemo9.Visible = False
        Me.txtYobiMemo9.Width = 0.2!
        '
        'txtYobiMemo8
        '
        Me.txtYobiMemo8.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo8.Height = 0.2!
        Me.txtYobiMemo8.Left = 2.6875!
        Me.txtYobiMemo8.Name = "txtYobiMemo8"
        Me.txtYobiMemo8.Style = "color: Red; "
        Me.txtYobiMemo8.Text = "TextBox3"
        Me.txtYobiMemo8.Top = 1.25!
        Me.txtYobiMemo8.Visible = False
        Me.txtYobiMemo8.Width = 0.2!
        '
        'txtYobiMemo7
        '
        Me.txtYobiMemo7.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo7.Height = 0.2!
        Me.txtYobiMemo7.Left = 2.6875!
        Me.txtYobiMemo7.Name = "txtYobiMemo7"
        Me.txtYobiMemo7.Style = "color: Red; "
        Me.txtYobiMemo7.Text = "TextBox3"
        Me.txtYobiMemo7.Top = 1.0!
        Me.txtYobiMemo7.Visible = False
        Me.txtYobiMemo7.Width = 0.2!
        '
        'txtYobiMemo6
        '
        Me.txtYobiMemo6.Border.BottomColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Border.LeftColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Border.RightColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Border.TopColor = System.Drawing.Color.Black
        Me.txtYobiMemo6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtYobiMemo6.Height = 0.2!
        Me.txtYobiMemo6.Left = 2.6875!
        Me.txtYobiMemo6.Name = "txtYobiMemo6"
        Me.txtYobiMemo6.Style = "color: Red; "
        Me.txtYobiMemo6.Text = "TextBox3"
        Me.txtYobiMemo6.Top = 0.75!
        Me.txtYobiMemo6.Visible = False
        Me.txtYobiMemo6.Width = 0.2!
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
        Me.txtYobiMemo5.Height = 0.2!
        Me.txtYobiMemo5.Left = 2.6875!
        Me.txtYobiMemo5.Name = "txtYobiMemo5"
        Me.txtYobiMemo5.Style = "color: Red; "
        Me.txtYobiMemo5.Text = "TextBox3"
        Me.txtYobiMemo5.Top = 0.5!
        Me.txtYobiMemo5.Visible = False
        Me.txtYobiMemo5.Width = 0.2!
        '
        'Line30
        '
        Me.Line30.Border.BottomColor = System.Drawing.Color.Black
        Me.Line30.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Border.LeftColor = System.Drawing.Color.Black
        Me.Line30.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Border.RightColor = System.Drawing.Color.Black
        Me.Line30.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Border.TopColor = System.Drawing.Color.Black
        Me.Line30.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line30.Height = 0.0!
        Me.Line30.Left = 3.6!
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 0.5!
        Me.Line30.Width = 3.2!
        Me.Line30.X1 = 3.6!
        Me.Line30.X2 = 6.8!
        Me.Line30.Y1 = 0.5!
        Me.Line30.Y2 = 0.5!
        '
        'Line31
        '
        Me.Line31.Border.BottomColor = System.Drawing.Color.Black
        Me.Line31.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line31.Border.LeftColor = System.Drawing.Color.Black
        Me.Line31.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line31.Border.RightColor = System.Drawing.Color.Black
        Me.Line31.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line31.Border.TopColor = System.Drawing.Color.Black
        Me.Line31.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line31.Height = 0.0!
        Me.Line31.Left = 3.6!
        Me.Line31.LineWeight = 1.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 1.3!
        Me.Line31.Width = 3.2!
        Me.Line31.X1 = 3.6!
        Me.Line31.X2 = 6.8!
        Me.Line31.Y1 = 1.3!
        Me.Line31.Y2 = 1.3!
        '
        'Line32
        '
        Me.Line32.Border.BottomColor = System.Drawing.Color.Black
        Me.Line32.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Border.LeftColor = System.Drawing.Color.Black
        Me.Line32.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Border.RightColor = System.Drawing.Color.Black
        Me.Line32.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Border.TopColor = System.Drawing.Color.Black
        Me.Line32.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line32.Height = 0.8!
        Me.Line32.Left = 3.6!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 0.5!
        Me.Line32.Width = 0.0!
        Me.Line32.X1 = 3.6!
        Me.Line32.X2 = 3.6!
        Me.Line32.Y1 = 0.5!
        Me.Line32.Y2 = 1.3!
        '
        'Line33
        '
        Me.Line33.Border.BottomColor = System.Drawing.Color.Black
        Me.Line33.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line33.Border.LeftColor = System.Drawing.Color.Black
        Me.Line33.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line33.Border.RightColor = System.Drawing.Color.Black
        Me.Line33.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line33.Border.TopColor = System.Drawing.Color.Black
        Me.Line33.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line33.Height = 0.8!
        Me.Line33.Left = 4.4!
        Me.Line33.LineWeight = 1.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 0.5!
        Me.Line33.Width = 0.0!
        Me.Line33.X1 = 4.4!
        Me.Line33.X2 = 4.4!
        Me.Line33.Y1 = 0.5!
        Me.Line33.Y2 = 1.3!
        '
        'Line34
        '
        Me.Line34.Border.BottomColor = System.Drawing.Color.Black
        Me.Line34.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line34.Border.LeftColor = System.Drawing.Color.Black
        Me.Line34.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line34.Border.RightColor = System.Drawing.Color.Black
        Me.Line34.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line34.Border.TopColor = System.Drawing.Color.Black
    End Sub

End Class
