Imports CommonModule1.Module1
Imports common1.MojiHenkan
Imports common1.RepCom1
Imports common1.PrintUtl

Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Me.Line64.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line64.Border.LeftColor = System.Drawing.Color.Black
        Me.Line64.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line64.Border.RightColor = System.Drawing.Color.Black
        Me.Line64.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line64.Border.TopColor = System.Drawing.Color.Black
        Me.Line64.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line64.Height = 0.0!
        Me.Line64.Left = 3.85!
        Me.Line64.LineWeight = 1.0!
        Me.Line64.Name = "Line64"
        Me.Line64.Top = 3.75!
        Me.Line64.Width = 3.55!
        Me.Line64.X1 = 3.85!
        Me.Line64.X2 = 7.4!
        Me.Line64.Y1 = 3.75!
        Me.Line64.Y2 = 3.75!
        '
        'Line65
        '
        Me.Line65.Border.BottomColor = System.Drawing.Color.Black
        Me.Line65.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line65.Border.LeftColor = System.Drawing.Color.Black
        Me.Line65.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line65.Border.RightColor = System.Drawing.Color.Black
        Me.Line65.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line65.Border.TopColor = System.Drawing.Color.Black
        Me.Line65.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line65.Height = 0.0!
        Me.Line65.Left = 3.7!
        Me.Line65.LineWeight = 1.0!
        Me.Line65.Name = "Line65"
        Me.Line65.Top = 3.9!
        Me.Line65.Width = 3.7!
        Me.Line65.X1 = 3.7!
        Me.Line65.X2 = 7.4!
        Me.Line65.Y1 = 3.9!
        Me.Line65.Y2 = 3.9!
        '
        'Line66
        '
        Me.Line66.Border.BottomColor = System.Drawing.Color.Black
        Me.Line66.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line66.Border.LeftColor = System.Drawing.Color.Black
        Me.Line66.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line66.Border.RightColor = System.Drawing.Color.Black
        Me.Line66.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line66.Border.TopColor = System.Drawing.Color.Black
        Me.Line66.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line66.Height = 0.0!
        Me.Line66.Left = 3.85!
        Me.Line66.LineWeight = 1.0!
        Me.Line66.Name = "Line66"
        Me.Line66.Top = 4.05!
        Me.Line66.Width = 3.55!
        Me.Line66.X1 = 3.85!
        Me.Line66.X2 = 7.4!
        Me.Line66.Y1 = 4.05!
        Me.Line66.Y2 = 4.05!
        '
        'Line67
        '
        Me.Line67.Border.BottomColor = System.Drawing.Color.Black
        Me.Line67.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line67.Border.LeftColor = System.Drawing.Color.Black
        Me.Line67.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line67.Border.RightColor = System.Drawing.Color.Black
        Me.Line67.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line67.Border.TopColor = System.Drawing.Color.Black
        Me.Line67.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line67.Height = 0.0!
        Me.Line67.Left = 3.85!
        Me.Line67.LineWeight = 1.0!
        Me.Line67.Name = "Line67"
        Me.Line67.Top = 4.2!
        Me.Line67.Width = 3.55!
        Me.Line67.X1 = 3.85!
        Me.Line67.X2 = 7.4!
        Me.Line67.Y1 = 4.2!
        Me.Line67.Y2 = 4.2!
        '
        'Line68
        '
        Me.Line68.Border.BottomColor = System.Drawing.Color.Black
        Me.Line68.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line68.Border.LeftColor = System.Drawing.Color.Black
        Me.Line68.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line68.Border.RightColor = System.Drawing.Color.Black
        Me.Line68.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line68.Border.TopColor = System.Drawing.Color.Black
        Me.Line68.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line68.Height = 0.0!
        Me.Line68.Left = 3.85!
        Me.Line68.LineWeight = 1.0!
        Me.Line68.Name = "Line68"
        Me.Line68.Top = 4.35!
        Me.Line68.Width = 3.55!
        Me.Line68.X1 = 3.85!
        Me.Line68.X2 = 7.4!
        Me.Line68.Y1 = 4.35!
        Me.Line68.Y2 = 4.35!
        '
        'Line69
        '
        Me.Line69.Border.BottomColor = System.Drawing.Color.Black
        Me.Line69.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line69.Border.LeftColor = System.Drawing.Color.Black
        Me.Line69.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line69.Border.RightColor = System.Drawing.Color.Black
        Me.Line69.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line69.Border.TopColor = System.Drawing.Color.Black
        Me.Line69.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line69.Height = 0.0!
        Me.Line69.Left = 3.85!
        Me.Line69.LineWeight = 1.0!
        Me.Line69.Name = "Line69"
        Me.Line69.Top = 4.5!
        Me.Line69.Width = 3.55!
        Me.Line69.X1 = 3.85!
        Me.Line69.X2 = 7.4!
        Me.Line69.Y1 = 4.5!
        Me.Line69.Y2 = 4.5!
        '
        'Line70
        '
        Me.Line70.Border.BottomColor = System.Drawing.Color.Black
        Me.Line70.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line70.Border.LeftColor = System.Drawing.Color.Black
        Me.Line70.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line70.Border.RightColor = System.Drawing.Color.Black
        Me.Line70.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line70.Border.TopColor = System.Drawing.Color.Black
        Me.Line70.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line70.Height = 0.0!
        Me.Line70.Left = 3.85!
        Me.Line70.LineWeight = 1.0!
        Me.Line70.Name = "Line70"
        Me.Line70.Top = 4.65!
        Me.Line70.Width = 3.55!
        Me.Line70.X1 = 3.85!
        Me.Line70.X2 = 7.4!
        Me.Line70.Y1 = 4.65!
        Me.Line70.Y2 = 4.65!
        '
        'Line71
        '
        Me.Line71.Border.BottomColor = System.Drawing.Color.Black
        Me.Line71.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line71.Border.LeftColor = System.Drawing.Color.Black
        Me.Line71.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line71.Border.RightColor = System.Drawing.Color.Black
        Me.Line71.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line71.Border.TopColor = System.Drawing.Color.Black
        Me.Line71.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line71.Height = 0.0!
        Me.Line71.Left = 3.85!
        Me.Line71.LineWeight = 1.0!
        Me.Line71.Name = "Line71"
        Me.Line71.Top = 4.8!
        Me.Line71.Width = 3.55!
        Me.Line71.X1 = 3.85!
        Me.Line71.X2 = 7.4!
        Me.Line71.Y1 = 4.8!
        Me.Line71.Y2 = 4.8!
        '
        'Line72
        '
        Me.Line72.Border.BottomColor = System.Drawing.Color.Black
        Me.Line72.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line72.Border.LeftColor = System.Drawing.Color.Black
        Me.Line72.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line72.Border.RightColor = System.Drawing.Color.Black
        Me.Line72.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line72.Border.TopColor = System.Drawing.Color.Black
        Me.Line72.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line72.Height = 0.0!
        Me.Line72.Left = 3.85!
        Me.Line72.LineWeight = 1.0!
        Me.Line72.Name = "Line72"
        Me.Line72.Top = 4.95!
        Me.Line72.Width = 3.55!
        Me.Line72.X1 = 3.85!
        Me.Line72.X2 = 7.4!
        Me.Line72.Y1 = 4.95!
        Me.Line72.Y2 = 4.95!
        '
        'Line73
        '
        Me.Line73.Border.BottomColor = System.Drawing.Color.Black
        Me.Line73.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line73.Border.LeftColor = System.Drawing.Color.Black
        Me.Line73.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line73.Border.RightColor = System.Drawing.Color.Black
        Me.Line73.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line73.Border.TopColor = System.Drawing.Color.Black
        Me.Line73.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line73.Height = 0.0!
        Me.Line73.Left = 3.85!
        Me.Line73.LineWeight = 1.0!
        Me.Line73.Name = "Line73"
        Me.Line73.Top = 5.1!
        Me.Line73.Width = 3.55!
        Me.Line73.X1 = 3.85!
        Me.Line73.X2 = 7.4!
        Me.Line73.Y1 = 5.1!
        Me.Line73.Y2 = 5.1!
        '
        'Line74
        '
        Me.Line74.Border.BottomColor = System.Drawing.Color.Black
        Me.Line74.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line74.Border.LeftColor = System.Drawing.Color.Black
        Me.Line74.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line74.Border.RightColor = System.Drawing.Color.Black
        Me.Line74.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line74.Border.TopColor = System.Drawing.Color.Black
        Me.Line74.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line74.Height = 0.0!
        Me.Line74.Left = 3.85!
        Me.Line74.LineWeight = 1.0!
        Me.Line74.Name = "Line74"
        Me.Line74.Top = 5.25!
        Me.Line74.Width = 3.55!
        Me.Line74.X1 = 3.85!
        Me.Line74.X2 = 7.4!
        Me.Line74.Y1 = 5.25!
        Me.Line74.Y2 = 5.25!
        '
        'Line75
        '
        Me.Line75.Border.BottomColor = System.Drawing.Color.Black
        Me.Line75.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line75.Border.LeftColor = System.Drawing.Color.Black
        Me.Line75.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line75.Border.RightColor = System.Drawing.Color.Black
        Me.Line75.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line75.Border.TopColor = System.Drawing.Color.Black
        Me.Line75.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line75.Height = 0.0!
        Me.Line75.Left = 3.7!
        Me.Line75.LineWeight = 1.0!
        Me.Line75.Name = "Line75"
        Me.Line75.Top = 5.4!
        Me.Line75.Width = 3.7!
        Me.Line75.X1 = 3.7!
        Me.Line75.X2 = 7.4!
        Me.Line75.Y1 = 5.4!
        Me.Line75.Y2 = 5.4!
        '
        'Line76
        '
        Me.Line76.Border.BottomColor = System.Drawing.Color.Black
        Me.Line76.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line76.Border.LeftColor = System.Drawing.Color.Black
        Me.Line76.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line76.Border.RightColor = System.Drawing.Color.Black
        Me.Line76.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line76.Border.TopColor = System.Drawing.Color.Black
        Me.Line76.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line76.Height = 3.15!
        Me.Line76.Left = 3.7!
        Me.Line76.LineWeight = 1.0!
        Me.Line76.Name = "Line76"
        Me.Line76.Top = 2.25!
        Me.Line76.Width = 0.0!
        Me.Line76.X1 = 3.7!
        Me.Line76.X2 = 3.7!
        Me.Line76.Y1 = 2.25!
        Me.Line76.Y2 = 5.4!
        '
        'Line77
        '
        Me.Line77.Border.BottomColor = System.Drawing.Color.Black
        Me.Line77.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line77.Border.LeftColor = System.Drawing.Color.Black
        Me.Line77.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line77.Border.RightColor = System.Drawing.Color.Black
        Me.Line77.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line77.Border.TopColor = System.Drawing.Color.Black
        Me.Line77.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line77.Height = 1.5!
        Me.Line77.Left = 3.85!
        Me.Line77.LineWeight = 1.0!
        Me.Line77.Name = "Line77"
        Me.Line77.Top = 2.25!
        Me.Line77.Width = 0.0!
        Me.Line77.X1 = 3.85!
        Me.Line77.X2 = 3.85!
        Me.Line77.Y1 = 2.25!
        Me.Line77.Y2 = 3.75!
        '
        'Line78
        '
        Me.Line78.Border.BottomColor = System.Drawing.Color.Black
        Me.Line78.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line78.Border.LeftColor = System.Drawing.Color.Black
        Me.Line78.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line78.Border.RightColor = System.Drawing.Color.Black
        Me.Line78.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line78.Border.TopColor = System.Drawing.Color.Black
        Me.Line78.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line78.Height = 1.35!
        Me.Line78.Left = 3.85!
        Me.Line78.LineWeight = 1.0!
        Me.Line78.Name = "Line78"
        Me.Line78.Top = 3.9!
        Me.Line78.Width = 0.0!
        Me.Line78.X1 = 3.85!
        Me.Line78.X2 = 3.85!
        Me.Line78.Y1 = 3.9!
        Me.Line78.Y2 = 5.25!
        '
        'Line79
        '
        Me.Line79.Border.BottomColor = System.Drawing.Color.Black
        Me.Line79.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line79.Border.LeftColor = System.Drawing.Color.Black
        Me.Line79.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line79.Border.RightColor = System.Drawing.Color.Black
        Me.Line79.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line79.Border.TopColor = System.Drawing.Color.Black
        Me.Line79.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line79.Height = 1.5!
        Me.Line79.Left = 6.21!
        Me.Line79.LineWeight = 1.0!
        Me.Line79.Name = "Line79"
        Me.Line79.Top = 2.25!
        Me.Line79.Width = 0.0!
        Me.Line79.X1 = 6.21!
        Me.Line79.X2 = 6.21!
        Me.Line79.Y1 = 2.25!
        Me.Line79.Y2 = 3.75!
        '
        'Line80
        '
        Me.Line80.Border.BottomColor = System.Drawing.Color.Black
        Me.Line80.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line80.Border.LeftColor = System.Drawing.Color.Black
        Me.Line80.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line80.Border.RightColor = System.Drawing.Color.Black
        Me.Line80.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line80.Border.TopColor = System.Drawing.Color.Black
        Me.Line80.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line80.Height = 3.15!
        Me.Line80.Left = 6.5!
        Me.Line80.LineWeight = 1.0!
        Me.Line80.Name = "Line80"
        Me.Line80.Top = 2.25!
        Me.Line80.Width = 0.0!
        Me.Line80.X1 = 6.5!
        Me.Line80.X2 = 6.5!
        Me.Line80.Y1 = 2.25!
        Me.Line80.Y2 = 5.4!
        '
        'Line81
        '
        Me.Line81.Border.BottomColor = System.Drawing.Color.Black
        Me.Line81.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line81.Border.LeftColor = System.Drawing.Color.Black
        Me.Line81.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line81.Border.RightColor = System.Drawing.Color.Black
        Me.Line81.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line81.Border.TopColor = System.Drawing.Color.Black
        Me.Line81.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line81.Height = 3.15!
        Me.Line81.Left = 7.4!
        Me.Line81.LineWeight = 1.0!
        Me.Line81.Name = "Line81"
        Me.Line81.Top = 2.25!
        Me.Line81.Width = 0.0!
        Me.Line81.X1 = 7.4!
        Me.Line81.X2 = 7.4!
        Me.Line81.Y1 = 2.25!
        Me.Line81.Y2 = 5.4!
        '
        'Line82
        '
        Me.Line82.Border.BottomColor = System.Drawing.Color.Black
        Me.Line82.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line82.Border.LeftColor = System.Drawing.Color.Black
        Me.Line82.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line82.Border.RightColor = System.Drawing.Color.Black
        Me.Line82.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line82.Border.TopColor = System.Drawing.Color.Black
        Me.Line82.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line82.Height = 1.35!
        Me.Line82.Left = 6.21!
        Me.Line82.LineWeight = 1.0!
        Me.Line82.Name = "Line82"
        Me.Line82.Top = 3.9!
        Me.Line82.Width = 0.0!
        Me.Line82.X1 = 6.21!
        Me.Line82.X2 = 6.21!
        Me.Line82.Y1 = 3.9!
        Me.Line82.Y2 = 5.25!
        '
        'Line83
        '
        Me.Line83.Border.BottomColor = System.Drawing.Color.Black
        Me.Line83.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line83.Border.LeftColor = System.Drawing.Color.Black
        Me.Line83.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line83.Border.RightColor = System.Drawing.Color.Black
        Me.Line83.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line83.Border.TopColor = System.Drawing.Color.Black
        Me.Line83.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line83.Height = 0.0!
        Me.Line83.Left = 3.7!
        Me.Line83.LineWeight = 1.0!
        Me.Line83.Name = "Line83"
        Me.Line83.Top = 5.55!
        Me.Line83.Width = 3.7!
        Me.Line83.X1 = 3.7!
        Me.Line83.X2 = 7.4!
        Me.Line83.Y1 = 5.55!
        Me.Line83.Y2 = 5.55!
        '
        'Line84
        '
        Me.Line84.Border.BottomColor = System.Drawing.Color.Black
        Me.Line84.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Border.LeftColor = System.Drawing.Color.Black
        Me.Line84.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Border.RightColor = System.Drawing.Color.Black
        Me.Line84.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Border.TopColor = System.Drawing.Color.Black
        Me.Line84.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line84.Height = 0.4500003!
        Me.Line84.Left = 5.96!
        Me.Line84.LineWeight = 1.0!
        Me.Line84.Name = "Line84"
        Me.Line84.Top = 5.7!
        Me.Line84.Width = 0.0!
        Me.Line84.X1 = 5.96!
        Me.Line84.X2 = 5.96!
        Me.Line84.Y1 = 5.7!
        Me.Line84.Y2 = 6.15!
        '
        'Line85
        '
        Me.Line85.Border.BottomColor = System.Drawing.Color.Black
        Me.Line85.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line85.Border.LeftColor = System.Drawing.Color.Black
        Me.Line85.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line85.Border.RightColor = System.Drawing.Color.Black
        Me.Line85.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line85.Border.TopColor = System.Drawing.Color.Black
        Me.Line85.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line85.Height = 1.05!
        Me.Line85.Left = 3.85!
        Me.Line85.LineWeight = 1.0!
        Me.Line85.Name = "Line85"
        Me.Line85.Top = 5.55!
        Me.Line85.Width = 0.0!
        Me.Line85.X1 = 3.85!
        Me.Line85.X2 = 3.85!
        Me.Line85.Y1 = 5.55!
        Me.Line85.Y2 = 6.6!
        '
        'Line86
        '
        Me.Line86.Border.BottomColor = System.Drawing.Color.Black
        Me.Line86.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line86.Border.LeftColor = System.Drawing.Color.Black
        Me.Line86.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line86.Border.RightColor = System.Drawing.Color.Black
        Me.Line86.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line86.Border.TopColor = System.Drawing.Color.Black
        Me.Line86.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line86.Height = 1.05!
        Me.Line86.Left = 3.7!
        Me.Line86.LineWeight = 1.0!
        Me.Line86.Name = "Line86"
        Me.Line86.Top = 5.55!
        Me.Line86.Width = 0.0!
        Me.Line86.X1 = 3.7!
        Me.Line86.X2 = 3.7!
        Me.Line86.Y1 = 5.55!
        Me.Line86.Y2 = 6.6!
        '
        'Line87
        '
        Me.Line87.Border.BottomColor = System.Drawing.Color.Black
        Me.Line87.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line87.Border.LeftColor = System.Drawing.Color.Black
        Me.Line87.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line87.Border.RightColor = System.Drawing.Color.Black
        Me.Line87.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line87.Border.TopColor = System.Drawing.Color.Black
        Me.Line87.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line87.Height = 0.4500003!
        Me.Line87.Left = 5.65!
        Me.Line87.LineWeight = 1.0!
        Me.Line87.Name = "Line87"
        Me.Line87.Top = 5.7!
        Me.Line87.Width = 0.0!
        Me.Line87.X1 = 5.65!
        Me.Line87.X2 = 5.65!
        Me.Line87.Y1 = 5.7!
        Me.Line87.Y2 = 6.15!
        '
        'Line88
        '
        Me.Line88.Border.BottomColor = System.Drawing.Color.Black
        Me.Line88.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line88.Border.LeftColor = System.Drawing.Color.Black
        Me.Line88.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line88.Border.RightColor = System.Drawing.Color.Black
        Me.Line88.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line88.Border.TopColor = System.Drawing.Color.Black
        Me.Line88.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line88.Height = 1.05!
        Me.Line88.Left = 4.16!
        Me.Line88.LineWeight = 1.0!
        Me.Line88.Name = "Line88"
        Me.Line88.Top = 5.55!
        Me.Line88.Width = 0.0!
        Me.Line88.X1 = 4.16!
        Me.Line88.X2 = 4.16!
        Me.Line88.Y1 = 5.55!
        Me.Line88.Y2 = 6.6!
        '
        'Line90
        '
        Me.Line90.Border.BottomColor = System.Drawing.Color.Black
        Me.Line90.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line90.Border.LeftColor = System.Drawing.Color.Black
        Me.Line90.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line90.Border.RightColor = System.Drawing.Color.Black
        Me.Line90.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line90.Border.TopColor = System.Drawing.Color.Black
        Me.Line90.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line90.Height = 0.0!
        Me.Line90.Left = 3.85!
        Me.Line90.LineWeight = 1.0!
        Me.Line90.Name = "Line90"
        Me.Line90.Top = 5.7!
        Me.Line90.Width = 3.55!
        Me.Line90.X1 = 3.85!
        Me.Line90.X2 = 7.4!
        Me.Line90.Y1 = 5.7!
        Me.Line90.Y2 = 5.7!
        '
        'Line91
        '
        Me.Line91.Border.BottomColor = System.Drawing.Color.Black
        Me.Line91.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line91.Border.LeftColor = System.Drawing.Color.Black
        Me.Line91.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line91.Border.RightColor = System.Drawing.Color.Black
        Me.Line91.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line91.Border.TopColor = System.Drawing.Color.Black
        Me.Line91.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line91.Height = 0.0!
        Me.Line91.Left = 3.85!
        Me.Line91.LineWeight = 1.0!
        Me.Line91.Name = "Line91"
        Me.Line91.Top = 5.85!
        Me.Line91.Width = 3.55!
        Me.Line91.X1 = 3.85!
        Me.Line91.X2 = 7.4!
        Me.Line91.Y1 = 5.85!
        Me.Line91.Y2 = 5.85!
        '
        'Line92
        '
        Me.Line92.Border.BottomColor = System.Drawing.Color.Black
        Me.Line92.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line92.Border.LeftColor = System.Drawing.Color.Black
        Me.Line92.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line92.Border.RightColor = System.Drawing.Color.Black
        Me.Line92.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line92.Border.TopColor = System.Drawing.Color.Black
        Me.Line92.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line92.Height = 0.0!
        Me.Line92.Left = 3.85!
        Me.Line92.LineWeight = 1.0!
        Me.Line92.Name = "Line92"
        Me.Line92.Top = 6.0!
        Me.Line92.Width = 3.55!
        Me.Line92.X1 = 3.85!
        Me.Line92.X2 = 7.4!
        Me.Line92.Y1 = 6.0!
        Me.Line92.Y2 = 6.0!
        '
        'Line95
        '
        Me.Line95.Border.BottomColor = System.Drawing.Color.Black
        Me.Line95.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line95.Border.LeftColor = System.Drawing.Color.Black
        Me.Line95.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line95.Border.RightColor = System.Drawing.Color.Black
        Me.Line95.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line95.Border.TopColor = System.Drawing.Color.Black
        Me.Line95.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line95.Height = 0.0!
        Me.Line95.Left = 3.85!
        Me.Line95.LineWeight = 1.0!
        Me.Line95.Name = "Line95"
        Me.Line95.Top = 6.45!
        Me.Line95.Width = 3.55!
        Me.Line95.X1 = 3.85!
        Me.Line95.X2 = 7.4!
        Me.Line95.Y1 = 6.45!
        Me.Line95.Y2 = 6.45!
        '
        'Line96
        '
        Me.Line96.Border.BottomColor = System.Drawing.Color.Black
        Me.Line96.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line96.Border.LeftColor = System.Drawing.Color.Black
        Me.Line96.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line96.Border.RightColor = System.Drawing.Color.Black
        Me.Line96.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line96.Border.TopColor = System.Drawing.Color.Black
        Me.Line96.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line96.Height = 0.0!
        Me.Line96.Left = 3.7!
        Me.Line96.LineWeight = 1.0!
        Me.Line96.Name = "Line96"
        Me.Line96.Top = 6.6!
        Me.Line96.Width = 3.7!
        Me.Line96.X1 = 3.7!
        Me.Line96.X2 = 7.4!
        Me.Line96.Y1 = 6.6!
        Me.Line96.Y2 = 6.6!
        '
        'Line97
        '
        Me.Line97.Border.BottomColor = System.Drawing.Color.Black
        Me.Line97.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line97.Border.LeftColor = System.Drawing.Color.Black
        Me.Line97.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line97.Border.RightColor = System.Drawing.Color.Black
        Me.Line97.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line97.Border.TopColor = System.Drawing.Color.Black
        Me.Line97.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line97.Height = 0.0!
        Me.Line97.Left = 3.7!
        Me.Line97.LineWeight = 1.0!
        Me.Line97.Name = "Line97"
        Me.Line97.Top = 6.75!
        Me.Line97.Width = 3.7!
        Me.Line97.X1 = 3.7!
        Me.Line97.X2 = 7.4!
        Me.Line97.Y1 = 6.75!
        Me.Line97.Y2 = 6.75!
        '
        'Line98
        '
        Me.Line98.Border.BottomColor = System.Drawing.Color.Black
        Me.Line98.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line98.Border.LeftColor = System.Drawing.Color.Black
        Me.Line98.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line98.Border.RightColor = System.Drawing.Color.Black
        Me.Line98.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line98.Border.TopColor = System.Drawing.Color.Black
        Me.Line98.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line98.Height = 0.75!
        Me.Line98.Left = 3.7!
        Me.Line98.LineWeight = 1.0!
        Me.Line98.Name = "Line98"
        Me.Line98.Top = 6.75!
        Me.Line98.Width = 0.0!
        Me.Line98.X1 = 3.7!
        Me.Line98.X2 = 3.7!
        Me.Line98.Y1 = 6.75!
        Me.Line98.Y2 = 7.5!
        '
        'Line99
        '
        Me.Line99.Border.BottomColor = System.Drawing.Color.Black
        Me.Line99.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line99.Border.LeftColor = System.Drawing.Color.Black
        Me.Line99.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line99.Border.RightColor = System.Drawing.Color.Black
        Me.Line99.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line99.Border.TopColor = System.Drawing.Color.Black
        Me.Line99.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line99.Height = 0.75!
        Me.Line99.Left = 3.85!
        Me.Line99.LineWeight = 1.0!
        Me.Line99.Name = "Line99"
        Me.Line99.Top = 6.75!
        Me.Line99.Width = 0.0!
        Me.Line99.X1 = 3.85!
        Me.Line99.X2 = 3.85!
        Me.Line99.Y1 = 6.75!
        Me.Line99.Y2 = 7.5!
        '
        'Line100
        '
        Me.Line100.Border.BottomColor = System.Drawing.Color.Black
        Me.Line100.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line100.Border.LeftColor = System.Drawing.Color.Black
        Me.Line100.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line100.Border.RightColor = System.Drawing.Color.Black
        Me.Line100.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line100.Border.TopColor = System.Drawing.Color.Black
        Me.Line100.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line100.Height = 0.75!
        Me.Line100.Left = 4.36!
        Me.Line100.LineWeight = 1.0!
        Me.Line100.Name = "Line100"
        Me.Line100.Top = 6.75!
        Me.Line100.Width = 0.0!
        Me.Line100.X1 = 4.36!
        Me.Line100.X2 = 4.36!
        Me.Line100.Y1 = 6.75!
        Me.Line100.Y2 = 7.5!
        '
        'Line101
        '
        Me.Line101.Border.BottomColor = System.Drawing.Color.Black
        Me.Line101.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line101.Border.LeftColor = System.Drawing.Color.Black
        Me.Line101.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line101.Border.RightColor = System.Drawing.Color.Black
        Me.Line101.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line101.Border.TopColor = System.Drawing.Color.Black
        Me.Line101.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line101.Height = 0.4499998!
        Me.Line101.Left = 5.35!
        Me.Line101.LineWeight = 1.0!
        Me.Line101.Name = "Line101"
        Me.Line101.Top = 6.75!
        Me.Line101.Width = 0.0!
        Me.Line101.X1 = 5.35!
        Me.Line101.X2 = 5.35!
        Me.Line101.Y1 = 6.75!
        Me.Line101.Y2 = 7.2!
        '
        'Line102
        '
        Me.Line102.Border.BottomColor = System.Drawing.Color.Black
        Me.Line102.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line102.Border.LeftColor = System.Drawing.Color.Black
        Me.Line102.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line102.Border.RightColor = System.Drawing.Color.Black
        Me.Line102.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line102.Border.TopColor = System.Drawing.Color.Black
        Me.Line102.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line102.Height = 0.4499998!
        Me.Line102.Left = 5.8!
        Me.Line102.LineWeight = 1.0!
        Me.Line102.Name = "Line102"
        Me.Line102.Top = 6.75!
        Me.Line102.Width = 0.0!
        Me.Line102.X1 = 5.8!
        Me.Line102.X2 = 5.8!
        Me.Line102.Y1 = 6.75!
        Me.Line102.Y2 = 7.2!
        '
        'Line103
        '
        Me.Line103.Border.BottomColor = System.Drawing.Color.Black
        Me.Line103.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line103.Border.LeftColor = System.Drawing.Color.Black
        Me.Line103.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line103.Border.RightColor = System.Drawing.Color.Black
        Me.Line103.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line103.Border.TopColor = System.Drawing.Color.Black
        Me.Line103.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line103.Height = 0.2999997!
        Me.Line103.Left = 6.1!
        Me.Line103.LineWeight = 1.0!
        Me.Line103.Name = "Line103"
        Me.Line103.Top = 6.9!
        Me.Line103.Width = 0.0!
        Me.Line103.X1 = 6.1!
        Me.Line103.X2 = 6.1!
        Me.Line103.Y1 = 6.9!
        Me.Line103.Y2 = 7.2!
        '
        'Line104
        '
        Me.Line104.Border.BottomColor = System.Drawing.Color.Black
        Me.Line104.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line104.Border.LeftColor = System.Drawing.Color.Black
        Me.Line104.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line104.Border.RightColor = System.Drawing.Color.Black
        Me.Line104.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line104.Border.TopColor = System.Drawing.Color.Black
        Me.Line104.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line104.Height = 0.1500001!
        Me.Line104.Left = 5.75!
        Me.Line104.LineWeight = 1.0!
        Me.Line104.Name = "Line104"
        Me.Line104.Top = 7.35!
        Me.Line104.Width = 0.0!
        Me.Line104.X1 = 5.75!
        Me.Line104.X2 = 5.75!
        Me.Line104.Y1 = 7.35!
        Me.Line104.Y2 = 7.5!
        '
        'Line105
        '
        Me.Line105.Border.BottomColor = System.Drawing.Color.Black
        Me.Line105.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line105.Border.LeftColor = System.Drawing.Color.Black
        Me.Line105.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line105.Border.RightColor = System.Drawing.Color.Black
        Me.Line105.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line105.Border.TopColor = System.Drawing.Color.Black
        Me.Line105.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line105.Height = 0.75!
        Me.Line105.Left = 7.4!
        Me.Line105.LineWeight = 1.0!
        Me.Line105.Name = "Line105"
        Me.Line105.Top = 6.75!
        Me.Line105.Width = 0.0!
        Me.Line105.X1 = 7.4!
        Me.Line105.X2 = 7.4!
        Me.Line105.Y1 = 6.75!
        Me.Line105.Y2 = 7.5!
        '
        'Line106
        '
        Me.Line106.Border.BottomColor = System.Drawing.Color.Black
        Me.Line106.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line106.Border.LeftColor = System.Drawing.Color.Black
        Me.Line106.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line106.Border.RightColor = System.Drawing.Color.Black
        Me.Line106.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line106.Border.TopColor = System.Drawing.Color.Black
        Me.Line106.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line106.Height = 0.1500001!
        Me.Line106.Left = 6.7!
        Me.Line106.LineWeight = 1.0!
        Me.Line106.Name = "Line106"
        Me.Line106.Top = 6.9!
        Me.Line106.Width = 0.0!
        Me.Line106.X1 = 6.7!
        Me.Line106.X2 = 6.7!
        Me.Line106.Y1 = 6.9!
        Me.Line106.Y2 = 7.05!
        '
        'Line107
        '
        Me.Line107.Border.BottomColor = System.Drawing.Color.Black
        Me.Line107.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None

    End Sub

End Class
