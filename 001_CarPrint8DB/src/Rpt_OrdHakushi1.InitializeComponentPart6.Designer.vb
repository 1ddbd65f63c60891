Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " ActiveReports デザイナで生成されたコード "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.Line14.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Border.TopColor = System.Drawing.Color.Black
        Me.Line14.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line14.Height = 0.6099999!
        Me.Line14.Left = 0!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 1.49!
        Me.Line14.Width = 0!
        Me.Line14.X1 = 0!
        Me.Line14.X2 = 0!
        Me.Line14.Y1 = 1.49!
        Me.Line14.Y2 = 2.1!
        '
        'Line15
        '
        Me.Line15.Border.BottomColor = System.Drawing.Color.Black
        Me.Line15.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Border.LeftColor = System.Drawing.Color.Black
        Me.Line15.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Border.RightColor = System.Drawing.Color.Black
        Me.Line15.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Border.TopColor = System.Drawing.Color.Black
        Me.Line15.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line15.Height = 0!
        Me.Line15.Left = 0!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 1.49!
        Me.Line15.Width = 7.4!
        Me.Line15.X1 = 0!
        Me.Line15.X2 = 7.4!
        Me.Line15.Y1 = 1.49!
        Me.Line15.Y2 = 1.49!
        '
        'Line16
        '
        Me.Line16.Border.BottomColor = System.Drawing.Color.Black
        Me.Line16.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.LeftColor = System.Drawing.Color.Black
        Me.Line16.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.RightColor = System.Drawing.Color.Black
        Me.Line16.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Border.TopColor = System.Drawing.Color.Black
        Me.Line16.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line16.Height = 0.1600001!
        Me.Line16.Left = 0.45!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 1.05!
        Me.Line16.Width = 0!
        Me.Line16.X1 = 0.45!
        Me.Line16.X2 = 0.45!
        Me.Line16.Y1 = 1.05!
        Me.Line16.Y2 = 1.21!
        '
        'Line17
        '
        Me.Line17.Border.BottomColor = System.Drawing.Color.Black
        Me.Line17.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.LeftColor = System.Drawing.Color.Black
        Me.Line17.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.RightColor = System.Drawing.Color.Black
        Me.Line17.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Border.TopColor = System.Drawing.Color.Black
        Me.Line17.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line17.Height = 0.1600001!
        Me.Line17.Left = 1.75!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 1.05!
        Me.Line17.Width = 0!
        Me.Line17.X1 = 1.75!
        Me.Line17.X2 = 1.75!
        Me.Line17.Y1 = 1.05!
        Me.Line17.Y2 = 1.21!
        '
        'Line18
        '
        Me.Line18.Border.BottomColor = System.Drawing.Color.Black
        Me.Line18.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.LeftColor = System.Drawing.Color.Black
        Me.Line18.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.RightColor = System.Drawing.Color.Black
        Me.Line18.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Border.TopColor = System.Drawing.Color.Black
        Me.Line18.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line18.Height = 0.1600001!
        Me.Line18.Left = 2.2!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 1.05!
        Me.Line18.Width = 0!
        Me.Line18.X1 = 2.2!
        Me.Line18.X2 = 2.2!
        Me.Line18.Y1 = 1.05!
        Me.Line18.Y2 = 1.21!
        '
        'Line20
        '
        Me.Line20.Border.BottomColor = System.Drawing.Color.Black
        Me.Line20.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.LeftColor = System.Drawing.Color.Black
        Me.Line20.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.RightColor = System.Drawing.Color.Black
        Me.Line20.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Border.TopColor = System.Drawing.Color.Black
        Me.Line20.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line20.Height = 0.6099999!
        Me.Line20.Left = 0.15!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 1.49!
        Me.Line20.Width = 0!
        Me.Line20.X1 = 0.15!
        Me.Line20.X2 = 0.15!
        Me.Line20.Y1 = 1.49!
        Me.Line20.Y2 = 2.1!
        '
        'Line21
        '
        Me.Line21.Border.BottomColor = System.Drawing.Color.Black
        Me.Line21.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.LeftColor = System.Drawing.Color.Black
        Me.Line21.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.RightColor = System.Drawing.Color.Black
        Me.Line21.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Border.TopColor = System.Drawing.Color.Black
        Me.Line21.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line21.Height = 0!
        Me.Line21.Left = 0.15!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 1.65!
        Me.Line21.Width = 7.25!
        Me.Line21.X1 = 0.15!
        Me.Line21.X2 = 7.4!
        Me.Line21.Y1 = 1.65!
        Me.Line21.Y2 = 1.65!
        '
        'Line22
        '
        Me.Line22.Border.BottomColor = System.Drawing.Color.Black
        Me.Line22.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.LeftColor = System.Drawing.Color.Black
        Me.Line22.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.RightColor = System.Drawing.Color.Black
        Me.Line22.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Border.TopColor = System.Drawing.Color.Black
        Me.Line22.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line22.Height = 0!
        Me.Line22.Left = 0.15!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 1.8!
        Me.Line22.Width = 7.25!
        Me.Line22.X1 = 0.15!
        Me.Line22.X2 = 7.4!
        Me.Line22.Y1 = 1.8!
        Me.Line22.Y2 = 1.8!
        '
        'Line23
        '
        Me.Line23.Border.BottomColor = System.Drawing.Color.Black
        Me.Line23.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line23.Border.LeftColor = System.Drawing.Color.Black
        Me.Line23.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line23.Border.RightColor = System.Drawing.Color.Black
        Me.Line23.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line23.Border.TopColor = System.Drawing.Color.Black
        Me.Line23.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line23.Height = 0!
        Me.Line23.Left = 0.6!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 1.95!
        Me.Line23.Width = 6.8!
        Me.Line23.X1 = 0.6!
        Me.Line23.X2 = 7.4!
        Me.Line23.Y1 = 1.95!
        Me.Line23.Y2 = 1.95!
        '
        'Line24
        '
        Me.Line24.Border.BottomColor = System.Drawing.Color.Black
        Me.Line24.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.LeftColor = System.Drawing.Color.Black
        Me.Line24.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.RightColor = System.Drawing.Color.Black
        Me.Line24.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Border.TopColor = System.Drawing.Color.Black
        Me.Line24.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line24.Height = 0!
        Me.Line24.Left = 0!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 2.1!
        Me.Line24.Width = 7.4!
        Me.Line24.X1 = 0!
        Me.Line24.X2 = 7.4!
        Me.Line24.Y1 = 2.1!
        Me.Line24.Y2 = 2.1!
        '
        'Line25
        '
        Me.Line25.Border.BottomColor = System.Drawing.Color.Black
        Me.Line25.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.LeftColor = System.Drawing.Color.Black
        Me.Line25.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.RightColor = System.Drawing.Color.Black
        Me.Line25.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Border.TopColor = System.Drawing.Color.Black
        Me.Line25.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line25.Height = 0.6099999!
        Me.Line25.Left = 0.6!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 1.49!
        Me.Line25.Width = 0!
        Me.Line25.X1 = 0.6!
        Me.Line25.X2 = 0.6!
        Me.Line25.Y1 = 1.49!
        Me.Line25.Y2 = 2.1!
        '
        'Line26
        '
        Me.Line26.Border.BottomColor = System.Drawing.Color.Black
        Me.Line26.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.LeftColor = System.Drawing.Color.Black
        Me.Line26.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.RightColor = System.Drawing.Color.Black
        Me.Line26.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Border.TopColor = System.Drawing.Color.Black
        Me.Line26.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line26.Height = 0.6099999!
        Me.Line26.Left = 4.9!
        Me.Line26.LineWeight = 1.0!
        Me.Line26.Name = "Line26"
        Me.Line26.Top = 1.49!
        Me.Line26.Width = 0!
        Me.Line26.X1 = 4.9!
        Me.Line26.X2 = 4.9!
        Me.Line26.Y1 = 1.49!
        Me.Line26.Y2 = 2.1!
        '
        'Line27
        '
        Me.Line27.Border.BottomColor = System.Drawing.Color.Black
        Me.Line27.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.LeftColor = System.Drawing.Color.Black
        Me.Line27.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.RightColor = System.Drawing.Color.Black
        Me.Line27.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Border.TopColor = System.Drawing.Color.Black
        Me.Line27.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line27.Height = 0.15!
        Me.Line27.Left = 1.9!
        Me.Line27.LineWeight = 1.0!
        Me.Line27.Name = "Line27"
        Me.Line27.Top = 1.65!
        Me.Line27.Width = 0!
        Me.Line27.X1 = 1.9!
        Me.Line27.X2 = 1.9!
        Me.Line27.Y1 = 1.65!
        Me.Line27.Y2 = 1.8!
        '
        'Line28
        '
        Me.Line28.Border.BottomColor = System.Drawing.Color.Black
        Me.Line28.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Border.LeftColor = System.Drawing.Color.Black
        Me.Line28.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Border.RightColor = System.Drawing.Color.Black
        Me.Line28.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Border.TopColor = System.Drawing.Color.Black
        Me.Line28.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line28.Height = 0.3!
        Me.Line28.Left = 1.05!
        Me.Line28.LineWeight = 1.0!
        Me.Line28.Name = "Line28"
        Me.Line28.Top = 1.8!
        Me.Line28.Width = 0!
        Me.Line28.X1 = 1.05!
        Me.Line28.X2 = 1.05!
        Me.Line28.Y1 = 1.8!
        Me.Line28.Y2 = 2.1!
        '
        'Line29
        '
        Me.Line29.Border.BottomColor = System.Drawing.Color.Black
        Me.Line29.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line29.Border.LeftColor = System.Drawing.Color.Black
        Me.Line29.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line29.Border.RightColor = System.Drawing.Color.Black
        Me.Line29.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line29.Border.TopColor = System.Drawing.Color.Black
        Me.Line29.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line29.Height = 0.4499999!
        Me.Line29.Left = 2.2!
        Me.Line29.LineWeight = 1.0!
        Me.Line29.Name = "Line29"
        Me.Line29.Top = 1.65!
        Me.Line29.Width = 0!
        Me.Line29.X1 = 2.2!
        Me.Line29.X2 = 2.2!
        Me.Line29.Y1 = 1.65!
        Me.Line29.Y2 = 2.1!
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
        Me.Line30.Height = 0.15!
        Me.Line30.Left = 2.5!
        Me.Line30.LineWeight = 1.0!
        Me.Line30.Name = "Line30"
        Me.Line30.Top = 1.65!
        Me.Line30.Width = 0!
        Me.Line30.X1 = 2.5!
        Me.Line30.X2 = 2.5!
        Me.Line30.Y1 = 1.65!
        Me.Line30.Y2 = 1.8!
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
        Me.Line31.Height = 0.15!
        Me.Line31.Left = 2.9!
        Me.Line31.LineWeight = 1.0!
        Me.Line31.Name = "Line31"
        Me.Line31.Top = 1.65!
        Me.Line31.Width = 0!
        Me.Line31.X1 = 2.9!
        Me.Line31.X2 = 2.9!
        Me.Line31.Y1 = 1.65!
        Me.Line31.Y2 = 1.8!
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
        Me.Line32.Height = 0.3!
        Me.Line32.Left = 2.65!
        Me.Line32.LineWeight = 1.0!
        Me.Line32.Name = "Line32"
        Me.Line32.Top = 1.8!
        Me.Line32.Width = 0!
        Me.Line32.X1 = 2.65!
        Me.Line32.X2 = 2.65!
        Me.Line32.Y1 = 1.8!
        Me.Line32.Y2 = 2.1!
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
        Me.Line33.Height = 0.3!
        Me.Line33.Left = 4.45!
        Me.Line33.LineWeight = 1.0!
        Me.Line33.Name = "Line33"
        Me.Line33.Top = 1.8!
        Me.Line33.Width = 0!
        Me.Line33.X1 = 4.45!
        Me.Line33.X2 = 4.45!
        Me.Line33.Y1 = 1.8!
        Me.Line33.Y2 = 2.1!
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
        Me.Line34.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line34.Height = 0.3!
        Me.Line34.Left = 5.35!
        Me.Line34.LineWeight = 1.0!
        Me.Line34.Name = "Line34"
        Me.Line34.Top = 1.5!
        Me.Line34.Width = 0!
        Me.Line34.X1 = 5.35!
        Me.Line34.X2 = 5.35!
        Me.Line34.Y1 = 1.5!
        Me.Line34.Y2 = 1.8!
        '
        'Line35
        '
        Me.Line35.Border.BottomColor = System.Drawing.Color.Black
        Me.Line35.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Border.LeftColor = System.Drawing.Color.Black
        Me.Line35.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Border.RightColor = System.Drawing.Color.Black
        Me.Line35.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Border.TopColor = System.Drawing.Color.Black
        Me.Line35.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line35.Height = 0.1499999!
        Me.Line35.Left = 5.35!
        Me.Line35.LineWeight = 1.0!
        Me.Line35.Name = "Line35"
        Me.Line35.Top = 1.95!
        Me.Line35.Width = 0!
        Me.Line35.X1 = 5.35!
        Me.Line35.X2 = 5.35!
        Me.Line35.Y1 = 1.95!
        Me.Line35.Y2 = 2.1!
        '
        'Line36
        '
        Me.Line36.Border.BottomColor = System.Drawing.Color.Black
        Me.Line36.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Border.LeftColor = System.Drawing.Color.Black
        Me.Line36.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Border.RightColor = System.Drawing.Color.Black
        Me.Line36.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Border.TopColor = System.Drawing.Color.Black
        Me.Line36.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line36.Height = 0.1499999!
        Me.Line36.Left = 5.8!
        Me.Line36.LineWeight = 1.0!
        Me.Line36.Name = "Line36"
        Me.Line36.Top = 1.95!
        Me.Line36.Width = 0!
        Me.Line36.X1 = 5.8!
        Me.Line36.X2 = 5.8!
        Me.Line36.Y1 = 1.95!
        Me.Line36.Y2 = 2.1!
        '
        'Line37
        '
        Me.Line37.Border.BottomColor = System.Drawing.Color.Black
        Me.Line37.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line37.Border.LeftColor = System.Drawing.Color.Black
        Me.Line37.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line37.Border.RightColor = System.Drawing.Color.Black
        Me.Line37.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line37.Border.TopColor = System.Drawing.Color.Black
        Me.Line37.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line37.Height = 0!
        Me.Line37.Left = 0!
        Me.Line37.LineWeight = 1.0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 2.25!
        Me.Line37.Width = 2.6!
        Me.Line37.X1 = 0!
        Me.Line37.X2 = 2.6!
        Me.Line37.Y1 = 2.25!
        Me.Line37.Y2 = 2.25!
        '
        'Line39
        '
        Me.Line39.Border.BottomColor = System.Drawing.Color.Black
        Me.Line39.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line39.Border.LeftColor = System.Drawing.Color.Black
        Me.Line39.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line39.Border.RightColor = System.Drawing.Color.Black
        Me.Line39.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line39.Border.TopColor = System.Drawing.Color.Black
        Me.Line39.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line39.Height = 0.15!
        Me.Line39.Left = 3.65!
        Me.Line39.LineWeight = 1.0!
        Me.Line39.Name = "Line39"
        Me.Line39.Top = 1.65!
        Me.Line39.Width = 0!
        Me.Line39.X1 = 3.65!
        Me.Line39.X2 = 3.65!
        Me.Line39.Y1 = 1.65!
        Me.Line39.Y2 = 1.8!
        '
        'Line40
        '
        Me.Line40.Border.BottomColor = System.Drawing.Color.Black
        Me.Line40.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line40.Border.LeftColor = System.Drawing.Color.Black
        Me.Line40.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line40.Border.RightColor = System.Drawing.Color.Black
        Me.Line40.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line40.Border.TopColor = System.Drawing.Color.Black
        Me.Line40.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line40.Height = 0.15!
        Me.Line40.Left = 4.05!
        Me.Line40.LineWeight = 1.0!
        Me.Line40.Name = "Line40"
        Me.Line40.Top = 1.65!
        Me.Line40.Width = 0!
        Me.Line40.X1 = 4.05!
        Me.Line40.X2 = 4.05!
        Me.Line40.Y1 = 1.65!
        Me.Line40.Y2 = 1.8!
        '
        'lblHontaiNebiki
        '
        Me.lblHontaiNebiki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiNebiki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiNebiki.Height = 0.15!
        Me.lblHontaiNebiki.HyperLink = Nothing
        Me.lblHontaiNebiki.Left = 1.5!
        Me.lblHontaiNebiki.Name = "lblHontaiNebiki"
        Me.lblHontaiNebiki.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblHontaiNebiki.Text = "lblHontaiNebiki"
        Me.lblHontaiNebiki.Top = 2.4!
        Me.lblHontaiNebiki.Width = 1.05!
        '
        'lblKazeiTaishoGaku
        '
        Me.lblKazeiTaishoGaku.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiTaishoGaku.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiTaishoGaku.Height = 0.15!
        Me.lblKazeiTaishoGaku.HyperLink = Nothing
        Me.lblKazeiTaishoGaku.Left = 1.5!
        Me.lblKazeiTaishoGaku.Name = "lblKazeiTaishoGaku"
        Me.lblKazeiTaishoGaku.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblKazeiTaishoGaku.Text = "lblKazeiTaishoGaku"
        Me.lblKazeiTaishoGaku.Top = 2.55!
        Me.lblKazeiTaishoGaku.Width = 1.05!
        '
        'lblFuzokuhin
        '
        Me.lblFuzokuhin.Border.BottomColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Border.LeftColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Border.RightColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Border.TopColor = System.Drawing.Color.Black
        Me.lblFuzokuhin.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblFuzokuhin.Height = 0.15!
        Me.lblFuzokuhin.HyperLink = Nothing
        Me.lblFuzokuhin.Left = 1.65!
        Me.lblFuzokuhin.Name = "lblFuzokuhin"
        Me.lblFuzokuhin.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblFuzokuhin.Text = "lblFuzokuhin"
        Me.lblFuzokuhin.Top = 2.7!
        Me.lblFuzokuhin.Width = 0.9!
        '
        'lblHontaiYobiMoney
        '
        Me.lblHontaiYobiMoney.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiYobiMoney.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiYobiMoney.Height = 0.15!
        Me.lblHontaiYobiMoney.HyperLink = Nothing
        Me.lblHontaiYobiMoney.Left = 1.5!
        Me.lblHontaiYobiMoney.Name = "lblHontaiYobiMoney"
        Me.lblHontaiYobiMoney.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblHontaiYobiMoney.Text = "lblHontaiYobiMoney"
        Me.lblHontaiYobiMoney.Top = 3.0!
        Me.lblHontaiYobiMoney.Width = 1.05!
        '
        'lblHontaiTotal
        '
        Me.lblHontaiTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Border.RightColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Border.TopColor = System.Drawing.Color.Black
        Me.lblHontaiTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblHontaiTotal.Height = 0.15!
        Me.lblHontaiTotal.HyperLink = Nothing
        Me.lblHontaiTotal.Left = 1.5!
        Me.lblHontaiTotal.Name = "lblHontaiTotal"
        Me.lblHontaiTotal.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblHontaiTotal.Text = "lblHontaiTotal"
        Me.lblHontaiTotal.Top = 3.15!
        Me.lblHontaiTotal.Width = 1.05!
        '
        'lblKensaTorokuHiyou
        '
        Me.lblKensaTorokuHiyou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Border.RightColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Border.TopColor = System.Drawing.Color.Black
        Me.lblKensaTorokuHiyou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKensaTorokuHiyou.Height = 0.15!
        Me.lblKensaTorokuHiyou.HyperLink = Nothing
        Me.lblKensaTorokuHiyou.Left = 1.5!
        Me.lblKensaTorokuHiyou.Name = "lblKensaTorokuHiyou"
        Me.lblKensaTorokuHiyou.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblKensaTorokuHiyou.Text = "lblKensaTorokuHiyou"
        Me.lblKensaTorokuHiyou.Top = 3.3!
        Me.lblKensaTorokuHiyou.Width = 1.05!
        '
        'lblShakoShomei
        '
        Me.lblShakoShomei.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Border.RightColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Border.TopColor = System.Drawing.Color.Black
        Me.lblShakoShomei.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShakoShomei.Height = 0.15!
        Me.lblShakoShomei.HyperLink = Nothing
        Me.lblShakoShomei.Left = 1.5!
        Me.lblShakoShomei.Name = "lblShakoShomei"
        Me.lblShakoShomei.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblShakoShomei.Text = "lblShakoShomei"
        Me.lblShakoShomei.Top = 3.45!
        Me.lblShakoShomei.Width = 1.05!
        '
        'lblNoshahiyou
        '
        Me.lblNoshahiyou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Border.RightColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Border.TopColor = System.Drawing.Color.Black
        Me.lblNoshahiyou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblNoshahiyou.Height = 0.15!
        Me.lblNoshahiyou.HyperLink = Nothing
        Me.lblNoshahiyou.Left = 1.5!
        Me.lblNoshahiyou.Name = "lblNoshahiyou"
        Me.lblNoshahiyou.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblNoshahiyou.Text = "lblNoshahiyou"
        Me.lblNoshahiyou.Top = 3.6!
        Me.lblNoshahiyou.Width = 1.05!
        '
        'lblShitadoritetuduki
        '
        Me.lblShitadoritetuduki.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadoritetuduki.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadoritetuduki.Height = 0.15!
        Me.lblShitadoritetuduki.HyperLink = Nothing
        Me.lblShitadoritetuduki.Left = 1.5!
        Me.lblShitadoritetuduki.Name = "lblShitadoritetuduki"
        Me.lblShitadoritetuduki.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblShitadoritetuduki.Text = "lblShitadoritetuduki"
        Me.lblShitadoritetuduki.Top = 3.75!
        Me.lblShitadoritetuduki.Width = 1.05!
        '
        'lblShitadorisateiryou
        '
        Me.lblShitadorisateiryou.Border.BottomColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Border.LeftColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Border.RightColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Border.TopColor = System.Drawing.Color.Black
        Me.lblShitadorisateiryou.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblShitadorisateiryou.Height = 0.15!
        Me.lblShitadorisateiryou.HyperLink = Nothing
        Me.lblShitadorisateiryou.Left = 1.5!
        Me.lblShitadorisateiryou.Name = "lblShitadorisateiryou"
        Me.lblShitadorisateiryou.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblShitadorisateiryou.Text = "lblShitadorisateiryou"
        Me.lblShitadorisateiryou.Top = 3.9!
        Me.lblShitadorisateiryou.Width = 1.05!
        '
        'lblKazeiYobiM1
        '
        Me.lblKazeiYobiM1.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM1.Height = 0.15!
        Me.lblKazeiYobiM1.HyperLink = Nothing
        Me.lblKazeiYobiM1.Left = 1.5!
        Me.lblKazeiYobiM1.Name = "lblKazeiYobiM1"
        Me.lblKazeiYobiM1.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblKazeiYobiM1.Text = "lblKazeiYobiM1"
        Me.lblKazeiYobiM1.Top = 4.05!
        Me.lblKazeiYobiM1.Width = 1.05!
        '
        'lblKazeiYobiM2
        '
        Me.lblKazeiYobiM2.Border.BottomColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Border.LeftColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Border.RightColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Border.TopColor = System.Drawing.Color.Black
        Me.lblKazeiYobiM2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblKazeiYobiM2.Height = 0.15!
        Me.lblKazeiYobiM2.HyperLink = Nothing
        Me.lblKazeiYobiM2.Left = 1.5!
        Me.lblKazeiYobiM2.Name = "lblKazeiYobiM2"
        Me.lblKazeiYobiM2.Style = "text-align: right; font-size: 8pt; font-family: ＭＳ ゴシック; vertical-align: mi" & _
            "ddle; "
        Me.lblKazeiYobiM2.Text = "lblKazeiYobiM2"
        Me.lblKazeiYobiM2.Top = 4.2!
        Me.lblKazeiYobiM2.Width = 1.05!
        '
        'Label53
        '
        Me.Label53.Border.BottomColor = System.Drawing.Color.Black
        Me.Label53.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label53.Border.LeftColor = System.Drawing.Color.Black
        Me.Label53.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label53.Border.RightColor = System.Drawing.Color.Black
        Me.Label53.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label53.Border.TopColor = System.Drawing.Color.Black
        Me.Label53.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label53.Height = 1.3!
        Me.Label53.HyperLink = Nothing
        Me.Label53.Left = 0!
        Me.Label53.Name = "Label53"
        Me.Label53.Style = "color: White; text-align: center; background-color: Gray; font-size: 8pt; font-fa" & _
            "mily: ＭＳ ゴシック; vertical-align: middle; "
        Me.Label53.Text = "費"
        Me.Label53.Top = 4.6!
        Me.Label53.Width = 0.15!
        '
        'Label61
        '
        Me.Label61.Border.BottomColor = System.Drawing.Color.Black
        Me.Label61.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Border.LeftColor = System.Drawing.Color.Black
        Me.Label61.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Border.RightColor = System.Drawing.Color.Black
        Me.Label61.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Border.TopColor = System.Drawing.Color.Black
        Me.Label61.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label61.Height = 1.3!
        Me.Label61.HyperLink = Nothing

    End Sub

#End Region

End Class
