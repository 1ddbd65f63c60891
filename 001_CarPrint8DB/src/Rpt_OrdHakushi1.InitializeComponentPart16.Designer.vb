Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        Me.Line107.Border.LeftColor = System.Drawing.Color.Black
        Me.Line107.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line107.Border.RightColor = System.Drawing.Color.Black
        Me.Line107.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line107.Border.TopColor = System.Drawing.Color.Black
        Me.Line107.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line107.Height = 0.1500001!
        Me.Line107.Left = 7.05!
        Me.Line107.LineWeight = 1.0!
        Me.Line107.Name = "Line107"
        Me.Line107.Top = 6.9!
        Me.Line107.Width = 0!
        Me.Line107.X1 = 7.05!
        Me.Line107.X2 = 7.05!
        Me.Line107.Y1 = 6.9!
        Me.Line107.Y2 = 7.05!
        '
        'Line108
        '
        Me.Line108.Border.BottomColor = System.Drawing.Color.Black
        Me.Line108.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line108.Border.LeftColor = System.Drawing.Color.Black
        Me.Line108.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line108.Border.RightColor = System.Drawing.Color.Black
        Me.Line108.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line108.Border.TopColor = System.Drawing.Color.Black
        Me.Line108.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line108.Height = 0.0!
        Me.Line108.Left = 3.85!
        Me.Line108.LineWeight = 1.0!
        Me.Line108.Name = "Line108"
        Me.Line108.Top = 6.9!
        Me.Line108.Width = 3.55!
        Me.Line108.X1 = 3.85!
        Me.Line108.X2 = 7.4!
        Me.Line108.Y1 = 6.9!
        Me.Line108.Y2 = 6.9!
        '
        'Line109
        '
        Me.Line109.Border.BottomColor = System.Drawing.Color.Black
        Me.Line109.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line109.Border.LeftColor = System.Drawing.Color.Black
        Me.Line109.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line109.Border.RightColor = System.Drawing.Color.Black
        Me.Line109.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line109.Border.TopColor = System.Drawing.Color.Black
        Me.Line109.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line109.Height = 0.0!
        Me.Line109.Left = 3.85!
        Me.Line109.LineWeight = 1.0!
        Me.Line109.Name = "Line109"
        Me.Line109.Top = 7.05!
        Me.Line109.Width = 3.55!
        Me.Line109.X1 = 3.85!
        Me.Line109.X2 = 7.4!
        Me.Line109.Y1 = 7.05!
        Me.Line109.Y2 = 7.05!
        '
        'Line110
        '
        Me.Line110.Border.BottomColor = System.Drawing.Color.Black
        Me.Line110.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line110.Border.LeftColor = System.Drawing.Color.Black
        Me.Line110.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line110.Border.RightColor = System.Drawing.Color.Black
        Me.Line110.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line110.Border.TopColor = System.Drawing.Color.Black
        Me.Line110.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line110.Height = 0.0!
        Me.Line110.Left = 3.85!
        Me.Line110.LineWeight = 1.0!
        Me.Line110.Name = "Line110"
        Me.Line110.Top = 7.2!
        Me.Line110.Width = 3.55!
        Me.Line110.X1 = 3.85!
        Me.Line110.X2 = 7.4!
        Me.Line110.Y1 = 7.2!
        Me.Line110.Y2 = 7.2!
        '
        'Line111
        '
        Me.Line111.Border.BottomColor = System.Drawing.Color.Black
        Me.Line111.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line111.Border.LeftColor = System.Drawing.Color.Black
        Me.Line111.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line111.Border.RightColor = System.Drawing.Color.Black
        Me.Line111.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line111.Border.TopColor = System.Drawing.Color.Black
        Me.Line111.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line111.Height = 0.0!
        Me.Line111.Left = 3.85!
        Me.Line111.LineWeight = 1.0!
        Me.Line111.Name = "Line111"
        Me.Line111.Top = 7.35!
        Me.Line111.Width = 3.55!
        Me.Line111.X1 = 3.85!
        Me.Line111.X2 = 7.4!
        Me.Line111.Y1 = 7.35!
        Me.Line111.Y2 = 7.35!
        '
        'Line112
        '
        Me.Line112.Border.BottomColor = System.Drawing.Color.Black
        Me.Line112.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line112.Border.LeftColor = System.Drawing.Color.Black
        Me.Line112.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line112.Border.RightColor = System.Drawing.Color.Black
        Me.Line112.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line112.Border.TopColor = System.Drawing.Color.Black
        Me.Line112.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line112.Height = 0.0!
        Me.Line112.Left = 3.7!
        Me.Line112.LineWeight = 1.0!
        Me.Line112.Name = "Line112"
        Me.Line112.Top = 7.5!
        Me.Line112.Width = 3.7!
        Me.Line112.X1 = 3.7!
        Me.Line112.X2 = 7.4!
        Me.Line112.Y1 = 7.5!
        Me.Line112.Y2 = 7.5!
        '
        'Line115
        '
        Me.Line115.Border.BottomColor = System.Drawing.Color.Black
        Me.Line115.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line115.Border.LeftColor = System.Drawing.Color.Black
        Me.Line115.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line115.Border.RightColor = System.Drawing.Color.Black
        Me.Line115.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line115.Border.TopColor = System.Drawing.Color.Black
        Me.Line115.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line115.Height = 0.0!
        Me.Line115.Left = 3.85!
        Me.Line115.LineWeight = 1.0!
        Me.Line115.Name = "Line115"
        Me.Line115.Top = 7.95!
        Me.Line115.Width = 0.4000001!
        Me.Line115.X1 = 3.85!
        Me.Line115.X2 = 4.25!
        Me.Line115.Y1 = 7.95!
        Me.Line115.Y2 = 7.95!
        '
        'Line117
        '
        Me.Line117.Border.BottomColor = System.Drawing.Color.Black
        Me.Line117.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line117.Border.LeftColor = System.Drawing.Color.Black
        Me.Line117.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line117.Border.RightColor = System.Drawing.Color.Black
        Me.Line117.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line117.Border.TopColor = System.Drawing.Color.Black
        Me.Line117.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line117.Height = 0.0!
        Me.Line117.Left = 3.85!
        Me.Line117.LineWeight = 1.0!
        Me.Line117.Name = "Line117"
        Me.Line117.Top = 8.25!
        Me.Line117.Width = 3.55!
        Me.Line117.X1 = 3.85!
        Me.Line117.X2 = 7.4!
        Me.Line117.Y1 = 8.25!
        Me.Line117.Y2 = 8.25!
        '
        'Line118
        '
        Me.Line118.Border.BottomColor = System.Drawing.Color.Black
        Me.Line118.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line118.Border.LeftColor = System.Drawing.Color.Black
        Me.Line118.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line118.Border.RightColor = System.Drawing.Color.Black
        Me.Line118.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line118.Border.TopColor = System.Drawing.Color.Black
        Me.Line118.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line118.Height = 0.7499995!
        Me.Line118.Left = 3.7!
        Me.Line118.LineWeight = 1.0!
        Me.Line118.Name = "Line118"
        Me.Line118.Top = 7.65!
        Me.Line118.Width = 0!
        Me.Line118.X1 = 3.7!
        Me.Line118.X2 = 3.7!
        Me.Line118.Y1 = 7.65!
        Me.Line118.Y2 = 8.4!
        '
        'Line119
        '
        Me.Line119.Border.BottomColor = System.Drawing.Color.Black
        Me.Line119.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line119.Border.LeftColor = System.Drawing.Color.Black
        Me.Line119.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line119.Border.RightColor = System.Drawing.Color.Black
        Me.Line119.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line119.Border.TopColor = System.Drawing.Color.Black
        Me.Line119.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line119.Height = 0.5999999!
        Me.Line119.Left = 3.85!
        Me.Line119.LineWeight = 1.0!
        Me.Line119.Name = "Line119"
        Me.Line119.Top = 7.65!
        Me.Line119.Width = 0!
        Me.Line119.X1 = 3.85!
        Me.Line119.X2 = 3.85!
        Me.Line119.Y1 = 7.65!
        Me.Line119.Y2 = 8.25!
        '
        'Line120
        '
        Me.Line120.Border.BottomColor = System.Drawing.Color.Black
        Me.Line120.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line120.Border.LeftColor = System.Drawing.Color.Black
        Me.Line120.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line120.Border.RightColor = System.Drawing.Color.Black
        Me.Line120.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line120.Border.TopColor = System.Drawing.Color.Black
        Me.Line120.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line120.Height = 0.7499995!
        Me.Line120.Left = 4.25!
        Me.Line120.LineWeight = 1.0!
        Me.Line120.Name = "Line120"
        Me.Line120.Top = 7.65!
        Me.Line120.Width = 0!
        Me.Line120.X1 = 4.25!
        Me.Line120.X2 = 4.25!
        Me.Line120.Y1 = 7.65!
        Me.Line120.Y2 = 8.4!
        '
        'Line121
        '
        Me.Line121.Border.BottomColor = System.Drawing.Color.Black
        Me.Line121.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line121.Border.LeftColor = System.Drawing.Color.Black
        Me.Line121.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line121.Border.RightColor = System.Drawing.Color.Black
        Me.Line121.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line121.Border.TopColor = System.Drawing.Color.Black
        Me.Line121.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line121.Height = 0.5999999!
        Me.Line121.Left = 5.35!
        Me.Line121.LineWeight = 1.0!
        Me.Line121.Name = "Line121"
        Me.Line121.Top = 7.65!
        Me.Line121.Width = 0!
        Me.Line121.X1 = 5.35!
        Me.Line121.X2 = 5.35!
        Me.Line121.Y1 = 7.65!
        Me.Line121.Y2 = 8.25!
        '
        'Line122
        '
        Me.Line122.Border.BottomColor = System.Drawing.Color.Black
        Me.Line122.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line122.Border.LeftColor = System.Drawing.Color.Black
        Me.Line122.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line122.Border.RightColor = System.Drawing.Color.Black
        Me.Line122.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line122.Border.TopColor = System.Drawing.Color.Black
        Me.Line122.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line122.Height = 0.7499995!
        Me.Line122.Left = 6.35!
        Me.Line122.LineWeight = 1.0!
        Me.Line122.Name = "Line122"
        Me.Line122.Top = 7.65!
        Me.Line122.Width = 0!
        Me.Line122.X1 = 6.35!
        Me.Line122.X2 = 6.35!
        Me.Line122.Y1 = 7.65!
        Me.Line122.Y2 = 8.4!
        '
        'Line123
        '
        Me.Line123.Border.BottomColor = System.Drawing.Color.Black
        Me.Line123.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line123.Border.LeftColor = System.Drawing.Color.Black
        Me.Line123.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line123.Border.RightColor = System.Drawing.Color.Black
        Me.Line123.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line123.Border.TopColor = System.Drawing.Color.Black
        Me.Line123.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line123.Height = 0.1499996!
        Me.Line123.Left = 5.8!
        Me.Line123.LineWeight = 1.0!
        Me.Line123.Name = "Line123"
        Me.Line123.Top = 8.25!
        Me.Line123.Width = 0!
        Me.Line123.X1 = 5.8!
        Me.Line123.X2 = 5.8!
        Me.Line123.Y1 = 8.25!
        Me.Line123.Y2 = 8.4!
        '
        'Line124
        '
        Me.Line124.Border.BottomColor = System.Drawing.Color.Black
        Me.Line124.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line124.Border.LeftColor = System.Drawing.Color.Black
        Me.Line124.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line124.Border.RightColor = System.Drawing.Color.Black
        Me.Line124.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line124.Border.TopColor = System.Drawing.Color.Black
        Me.Line124.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line124.Height = 0.7499995!
        Me.Line124.Left = 7.4!
        Me.Line124.LineWeight = 1.0!
        Me.Line124.Name = "Line124"
        Me.Line124.Top = 7.65!
        Me.Line124.Width = 0!
        Me.Line124.X1 = 7.4!
        Me.Line124.X2 = 7.4!
        Me.Line124.Y1 = 7.65!
        Me.Line124.Y2 = 8.4!
        '
        'Line125
        '
        Me.Line125.Border.BottomColor = System.Drawing.Color.Black
        Me.Line125.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line125.Border.LeftColor = System.Drawing.Color.Black
        Me.Line125.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line125.Border.RightColor = System.Drawing.Color.Black
        Me.Line125.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line125.Border.TopColor = System.Drawing.Color.Black
        Me.Line125.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line125.Height = 0.0!
        Me.Line125.Left = 3.7!
        Me.Line125.LineWeight = 1.0!
        Me.Line125.Name = "Line125"
        Me.Line125.Top = 8.4!
        Me.Line125.Width = 3.7!
        Me.Line125.X1 = 3.7!
        Me.Line125.X2 = 7.4!
        Me.Line125.Y1 = 8.4!
        Me.Line125.Y2 = 8.4!
        '
        'Line126
        '
        Me.Line126.Border.BottomColor = System.Drawing.Color.Black
        Me.Line126.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line126.Border.LeftColor = System.Drawing.Color.Black
        Me.Line126.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line126.Border.RightColor = System.Drawing.Color.Black
        Me.Line126.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line126.Border.TopColor = System.Drawing.Color.Black
        Me.Line126.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line126.Height = 0.0!
        Me.Line126.Left = 0.3!
        Me.Line126.LineWeight = 1.0!
        Me.Line126.Name = "Line126"
        Me.Line126.Top = 3.45!
        Me.Line126.Width = 2.3!
        Me.Line126.X1 = 0.3!
        Me.Line126.X2 = 2.6!
        Me.Line126.Y1 = 3.45!
        Me.Line126.Y2 = 3.45!
        '
        'Line127
        '
        Me.Line127.Border.BottomColor = System.Drawing.Color.Black
        Me.Line127.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line127.Border.LeftColor = System.Drawing.Color.Black
        Me.Line127.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line127.Border.RightColor = System.Drawing.Color.Black
        Me.Line127.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line127.Border.TopColor = System.Drawing.Color.Black
        Me.Line127.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line127.Height = 1.35!
        Me.Line127.Left = 0.3!
        Me.Line127.LineWeight = 1.0!
        Me.Line127.Name = "Line127"
        Me.Line127.Top = 3.3!
        Me.Line127.Width = 0!
        Me.Line127.X1 = 0.3!
        Me.Line127.X2 = 0.3!
        Me.Line127.Y1 = 3.3!
        Me.Line127.Y2 = 4.65!
        '
        'Line128
        '
        Me.Line128.Border.BottomColor = System.Drawing.Color.Black
        Me.Line128.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line128.Border.LeftColor = System.Drawing.Color.Black
        Me.Line128.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line128.Border.RightColor = System.Drawing.Color.Black
        Me.Line128.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line128.Border.TopColor = System.Drawing.Color.Black
        Me.Line128.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line128.Height = 3.75!
        Me.Line128.Left = 0.15!
        Me.Line128.LineWeight = 1.0!
        Me.Line128.Name = "Line128"
        Me.Line128.Top = 3.3!
        Me.Line128.Width = 0!
        Me.Line128.X1 = 0.15!
        Me.Line128.X2 = 0.15!
        Me.Line128.Y1 = 3.3!
        Me.Line128.Y2 = 7.05!
        '
        'Line129
        '
        Me.Line129.Border.BottomColor = System.Drawing.Color.Black
        Me.Line129.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line129.Border.LeftColor = System.Drawing.Color.Black
        Me.Line129.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line129.Border.RightColor = System.Drawing.Color.Black
        Me.Line129.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line129.Border.TopColor = System.Drawing.Color.Black
        Me.Line129.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line129.Height = 0.5999999!
        Me.Line129.Left = 0.3!
        Me.Line129.LineWeight = 1.0!
        Me.Line129.Name = "Line129"
        Me.Line129.Top = 4.8!
        Me.Line129.Width = 0!
        Me.Line129.X1 = 0.3!
        Me.Line129.X2 = 0.3!
        Me.Line129.Y1 = 4.8!
        Me.Line129.Y2 = 5.4!
        '
        'Line130
        '
        Me.Line130.Border.BottomColor = System.Drawing.Color.Black
        Me.Line130.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line130.Border.LeftColor = System.Drawing.Color.Black
        Me.Line130.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line130.Border.RightColor = System.Drawing.Color.Black
        Me.Line130.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line130.Border.TopColor = System.Drawing.Color.Black
        Me.Line130.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line130.Height = 1.35!
        Me.Line130.Left = 0.3!
        Me.Line130.LineWeight = 1.0!
        Me.Line130.Name = "Line130"
        Me.Line130.Top = 5.55!
        Me.Line130.Width = 0!
        Me.Line130.X1 = 0.3!
        Me.Line130.X2 = 0.3!
        Me.Line130.Y1 = 5.55!
        Me.Line130.Y2 = 6.9!
        '
        'Line131
        '
        Me.Line131.Border.BottomColor = System.Drawing.Color.Black
        Me.Line131.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line131.Border.LeftColor = System.Drawing.Color.Black
        Me.Line131.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line131.Border.RightColor = System.Drawing.Color.Black
        Me.Line131.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line131.Border.TopColor = System.Drawing.Color.Black
        Me.Line131.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line131.Height = 0.4500003!
        Me.Line131.Left = 0.45!
        Me.Line131.LineWeight = 1.0!
        Me.Line131.Name = "Line131"
        Me.Line131.Top = 5.85!
        Me.Line131.Width = 0!
        Me.Line131.X1 = 0.45!
        Me.Line131.X2 = 0.45!
        Me.Line131.Y1 = 5.85!
        Me.Line131.Y2 = 6.3!
        '
        'Line132
        '
        Me.Line132.Border.BottomColor = System.Drawing.Color.Black
        Me.Line132.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line132.Border.LeftColor = System.Drawing.Color.Black
        Me.Line132.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line132.Border.RightColor = System.Drawing.Color.Black
        Me.Line132.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line132.Border.TopColor = System.Drawing.Color.Black
        Me.Line132.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line132.Height = 0.4500003!
        Me.Line132.Left = 0.15!
        Me.Line132.LineWeight = 1.0!
        Me.Line132.Name = "Line132"
        Me.Line132.Top = 7.6!
        Me.Line132.Width = 0!
        Me.Line132.X1 = 0.15!
        Me.Line132.X2 = 0.15!
        Me.Line132.Y1 = 7.6!
        Me.Line132.Y2 = 8.05!
        '
        'Line133
        '
        Me.Line133.Border.BottomColor = System.Drawing.Color.Black
        Me.Line133.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line133.Border.LeftColor = System.Drawing.Color.Black
        Me.Line133.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line133.Border.RightColor = System.Drawing.Color.Black
        Me.Line133.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line133.Border.TopColor = System.Drawing.Color.Black
        Me.Line133.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line133.Height = 0.75!
        Me.Line133.Left = 0.15!
        Me.Line133.LineWeight = 1.0!
        Me.Line133.Name = "Line133"
        Me.Line133.Top = 8.2!
        Me.Line133.Width = 0!
        Me.Line133.X1 = 0.15!
        Me.Line133.X2 = 0.15!
        Me.Line133.Y1 = 8.2!
        Me.Line133.Y2 = 8.95!
        '
        'Line134
        '
        Me.Line134.Border.BottomColor = System.Drawing.Color.Black
        Me.Line134.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line134.Border.LeftColor = System.Drawing.Color.Black
        Me.Line134.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line134.Border.RightColor = System.Drawing.Color.Black
        Me.Line134.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line134.Border.TopColor = System.Drawing.Color.Black
        Me.Line134.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line134.Height = 0.4400005!
        Me.Line134.Left = 0.3!
        Me.Line134.LineWeight = 1.0!
        Me.Line134.Name = "Line134"
        Me.Line134.Top = 8.2!
        Me.Line134.Width = 0!
        Me.Line134.X1 = 0.3!
        Me.Line134.X2 = 0.3!
        Me.Line134.Y1 = 8.2!
        Me.Line134.Y2 = 8.64!
        '
        'Line135
        '
        Me.Line135.Border.BottomColor = System.Drawing.Color.Black
        Me.Line135.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line135.Border.LeftColor = System.Drawing.Color.Black
        Me.Line135.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line135.Border.RightColor = System.Drawing.Color.Black
        Me.Line135.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line135.Border.TopColor = System.Drawing.Color.Black
        Me.Line135.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line135.Height = 0.5599995!
        Me.Line135.Left = 2.9!
        Me.Line135.LineWeight = 1.0!
        Me.Line135.Name = "Line135"
        Me.Line135.Top = 8.8!
        Me.Line135.Width = 0!
        Me.Line135.X1 = 2.9!
        Me.Line135.X2 = 2.9!
        Me.Line135.Y1 = 8.8!
        Me.Line135.Y2 = 9.36!
        '
        'Line136
        '
        Me.Line136.Border.BottomColor = System.Drawing.Color.Black
        Me.Line136.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line136.Border.LeftColor = System.Drawing.Color.Black
        Me.Line136.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line136.Border.RightColor = System.Drawing.Color.Black
        Me.Line136.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line136.Border.TopColor = System.Drawing.Color.Black
        Me.Line136.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line136.Height = 0.1499996!
        Me.Line136.Left = 2.9!
        Me.Line136.LineWeight = 1.0!
        Me.Line136.Name = "Line136"
        Me.Line136.Top = 8.5!
        Me.Line136.Width = 0!
        Me.Line136.X1 = 2.9!
        Me.Line136.X2 = 2.9!
        Me.Line136.Y1 = 8.5!
        Me.Line136.Y2 = 8.65!
        '
        'Line137
        '
        Me.Line137.Border.BottomColor = System.Drawing.Color.Black
        Me.Line137.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line137.Border.LeftColor = System.Drawing.Color.Black
        Me.Line137.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line137.Border.RightColor = System.Drawing.Color.Black
        Me.Line137.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line137.Border.TopColor = System.Drawing.Color.Black
        Me.Line137.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line137.Height = 0.7000003!
        Me.Line137.Left = 3.5!
        Me.Line137.LineWeight = 1.0!
        Me.Line137.Name = "Line137"
        Me.Line137.Top = 7.2!
        Me.Line137.Width = 0!
        Me.Line137.X1 = 3.5!
        Me.Line137.X2 = 3.5!
        Me.Line137.Y1 = 7.2!
        Me.Line137.Y2 = 7.9!
        '
        'Line138
        '
        Me.Line138.Border.BottomColor = System.Drawing.Color.Black
        Me.Line138.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line138.Border.LeftColor = System.Drawing.Color.Black
        Me.Line138.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line138.Border.RightColor = System.Drawing.Color.Black
        Me.Line138.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line138.Border.TopColor = System.Drawing.Color.Black
        Me.Line138.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line138.Height = 0.3000002!
        Me.Line138.Left = 3.5!
        Me.Line138.LineWeight = 1.0!
        Me.Line138.Name = "Line138"
        Me.Line138.Top = 4.5!
        Me.Line138.Width = 0!
        Me.Line138.X1 = 3.5!
        Me.Line138.X2 = 3.5!
        Me.Line138.Y1 = 4.5!
        Me.Line138.Y2 = 4.8!
        '
        'LineHokenryo2T
        '
        Me.LineHokenryo2T.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHokenryo2T.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo2T.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHokenryo2T.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo2T.Border.RightColor = System.Drawing.Color.Black
        Me.LineHokenryo2T.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo2T.Border.TopColor = System.Drawing.Color.Black
        Me.LineHokenryo2T.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo2T.Height = 0.1499996!
        Me.LineHokenryo2T.Left = 2.9!
        Me.LineHokenryo2T.LineWeight = 1.0!
        Me.LineHokenryo2T.Name = "LineHokenryo2T"
        Me.LineHokenryo2T.Top = 5.55!
        Me.LineHokenryo2T.Width = 0!
        Me.LineHokenryo2T.X1 = 2.9!
        Me.LineHokenryo2T.X2 = 2.9!
        Me.LineHokenryo2T.Y1 = 5.55!
        Me.LineHokenryo2T.Y2 = 5.7!
        '
        'Line140
        '
        Me.Line140.Border.BottomColor = System.Drawing.Color.Black
        Me.Line140.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line140.Border.LeftColor = System.Drawing.Color.Black
        Me.Line140.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line140.Border.RightColor = System.Drawing.Color.Black
        Me.Line140.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line140.Border.TopColor = System.Drawing.Color.Black
        Me.Line140.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line140.Height = 0.0!
        Me.Line140.Left = 0.3!
        Me.Line140.LineWeight = 1.0!
        Me.Line140.Name = "Line140"
        Me.Line140.Top = 3.6!
        Me.Line140.Width = 2.3!
        Me.Line140.X1 = 0.3!
        Me.Line140.X2 = 2.6!
        Me.Line140.Y1 = 3.6!
        Me.Line140.Y2 = 3.6!
        '
        'Line141
        '
        Me.Line141.Border.BottomColor = System.Drawing.Color.Black
        Me.Line141.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line141.Border.LeftColor = System.Drawing.Color.Black
        Me.Line141.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line141.Border.RightColor = System.Drawing.Color.Black
        Me.Line141.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line141.Border.TopColor = System.Drawing.Color.Black
        Me.Line141.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line141.Height = 0.0!
        Me.Line141.Left = 0.3!
        Me.Line141.LineWeight = 1.0!
        Me.Line141.Name = "Line141"
        Me.Line141.Top = 3.75!
        Me.Line141.Width = 2.3!
        Me.Line141.X1 = 0.3!
        Me.Line141.X2 = 2.6!
        Me.Line141.Y1 = 3.75!
        Me.Line141.Y2 = 3.75!
        '
        'Line142
        '
        Me.Line142.Border.BottomColor = System.Drawing.Color.Black
        Me.Line142.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line142.Border.LeftColor = System.Drawing.Color.Black
        Me.Line142.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line142.Border.RightColor = System.Drawing.Color.Black
        Me.Line142.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line142.Border.TopColor = System.Drawing.Color.Black
        Me.Line142.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line142.Height = 0.0!
        Me.Line142.Left = 0.3!
        Me.Line142.LineWeight = 1.0!
        Me.Line142.Name = "Line142"
        Me.Line142.Top = 3.9!
        Me.Line142.Width = 2.3!
        Me.Line142.X1 = 0.3!
        Me.Line142.X2 = 2.6!
        Me.Line142.Y1 = 3.9!
        Me.Line142.Y2 = 3.9!
        '
        'Line143
        '
        Me.Line143.Border.BottomColor = System.Drawing.Color.Black
        Me.Line143.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line143.Border.LeftColor = System.Drawing.Color.Black
        Me.Line143.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line143.Border.RightColor = System.Drawing.Color.Black
        Me.Line143.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line143.Border.TopColor = System.Drawing.Color.Black
        Me.Line143.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line143.Height = 0.0!
        Me.Line143.Left = 0.3!
        Me.Line143.LineWeight = 1.0!
        Me.Line143.Name = "Line143"
        Me.Line143.Top = 4.05!
        Me.Line143.Width = 2.3!
        Me.Line143.X1 = 0.3!
        Me.Line143.X2 = 2.6!
        Me.Line143.Y1 = 4.05!
        Me.Line143.Y2 = 4.05!
        '
        'Line144
        '
        Me.Line144.Border.BottomColor = System.Drawing.Color.Black
        Me.Line144.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line144.Border.LeftColor = System.Drawing.Color.Black
        Me.Line144.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line144.Border.RightColor = System.Drawing.Color.Black
        Me.Line144.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line144.Border.TopColor = System.Drawing.Color.Black
        Me.Line144.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line144.Height = 0.0!
        Me.Line144.Left = 0.3!
        Me.Line144.LineWeight = 1.0!
        Me.Line144.Name = "Line144"
        Me.Line144.Top = 4.2!
        Me.Line144.Width = 2.3!
        Me.Line144.X1 = 0.3!
        Me.Line144.X2 = 2.6!
        Me.Line144.Y1 = 4.2!
        Me.Line144.Y2 = 4.2!
        '
        'Line145
        '
        Me.Line145.Border.BottomColor = System.Drawing.Color.Black
        Me.Line145.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line145.Border.LeftColor = System.Drawing.Color.Black
        Me.Line145.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line145.Border.RightColor = System.Drawing.Color.Black
        Me.Line145.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line145.Border.TopColor = System.Drawing.Color.Black
        Me.Line145.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line145.Height = 0.0!
        Me.Line145.Left = 0.3!
        Me.Line145.LineWeight = 1.0!
        Me.Line145.Name = "Line145"
        Me.Line145.Top = 4.35!
        Me.Line145.Width = 2.3!
        Me.Line145.X1 = 0.3!
        Me.Line145.X2 = 2.6!
        Me.Line145.Y1 = 4.35!
        Me.Line145.Y2 = 4.35!
        '
        'Line146
        '
        Me.Line146.Border.BottomColor = System.Drawing.Color.Black
        Me.Line146.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line146.Border.LeftColor = System.Drawing.Color.Black
        Me.Line146.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line146.Border.RightColor = System.Drawing.Color.Black
        Me.Line146.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line146.Border.TopColor = System.Drawing.Color.Black
        Me.Line146.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line146.Height = 0.0!
        Me.Line146.Left = 0.3!
        Me.Line146.LineWeight = 1.0!
        Me.Line146.Name = "Line146"
        Me.Line146.Top = 4.5!
        Me.Line146.Width = 3.2!
        Me.Line146.X1 = 0.3!
        Me.Line146.X2 = 3.5!
        Me.Line146.Y1 = 4.5!
        Me.Line146.Y2 = 4.5!
        '
        'Line147
        '
        Me.Line147.Border.BottomColor = System.Drawing.Color.Black
        Me.Line147.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line147.Border.LeftColor = System.Drawing.Color.Black
        Me.Line147.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line147.Border.RightColor = System.Drawing.Color.Black
        Me.Line147.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line147.Border.TopColor = System.Drawing.Color.Black
        Me.Line147.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line147.Height = 0.0!
        Me.Line147.Left = 0.3!
        Me.Line147.LineWeight = 1.0!
        Me.Line147.Name = "Line147"
        Me.Line147.Top = 4.65!
        Me.Line147.Width = 3.2!
        Me.Line147.X1 = 0.3!
        Me.Line147.X2 = 3.5!
        Me.Line147.Y1 = 4.65!
        Me.Line147.Y2 = 4.65!
        '
        'Line148
        '
        Me.Line148.Border.BottomColor = System.Drawing.Color.Black
        Me.Line148.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line148.Border.LeftColor = System.Drawing.Color.Black
        Me.Line148.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line148.Border.RightColor = System.Drawing.Color.Black
        Me.Line148.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line148.Border.TopColor = System.Drawing.Color.Black
        Me.Line148.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line148.Height = 0.0!
        Me.Line148.Left = 0.15!
        Me.Line148.LineWeight = 1.0!
        Me.Line148.Name = "Line148"
        Me.Line148.Top = 4.8!
        Me.Line148.Width = 3.35!
        Me.Line148.X1 = 0.15!
        Me.Line148.X2 = 3.5!
        Me.Line148.Y1 = 4.8!
        Me.Line148.Y2 = 4.8!
        '
        'LineHokenryo1
        '
        Me.LineHokenryo1.Border.BottomColor = System.Drawing.Color.Black
        Me.LineHokenryo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo1.Border.LeftColor = System.Drawing.Color.Black
        Me.LineHokenryo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo1.Border.RightColor = System.Drawing.Color.Black
        Me.LineHokenryo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo1.Border.TopColor = System.Drawing.Color.Black
        Me.LineHokenryo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.LineHokenryo1.Height = 0.1499996!
    End Sub

End Class
