' Declares the label fields this ActiveReports 3 report class shares across its partial files, in
' Shurui/Money pairs, totals and Biko labels; WithEvents lets class methods bind their events
' through Handles clauses.
Partial Public Class Rpt_EstHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3
    ''' <summary>
    ''' Each Shurui label is followed by its Money label for the Taijin, Taibutu and Tojosha groups.
    ''' </summary>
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
    Private WithEvents lblBiko1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblBiko2 As DataDynamics.ActiveReports.Label
End Class
