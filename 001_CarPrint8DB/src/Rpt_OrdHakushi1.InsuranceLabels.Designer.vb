Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private WithEvents lblNiniTaijinShurui As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaijinMoney As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaibutuShurui As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaibutuMoney As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTojoshaShurui As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTojoshaMoney As DataDynamics.ActiveReports.Label
    Private WithEvents Label178 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniShurui As DataDynamics.ActiveReports.Label
    Private WithEvents Label180 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTotalMoney As DataDynamics.ActiveReports.Label
    Private WithEvents lblBiko2 As DataDynamics.ActiveReports.Label
End Class
