Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class EstimateReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "デザイナで設定したコントロール"

#End Region

End Class
