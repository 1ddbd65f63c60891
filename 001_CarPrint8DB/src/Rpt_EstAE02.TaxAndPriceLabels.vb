' Declares, in one part of a partial report class derived from the ActiveReports ActiveReport3
' base, the Label controls that other parts of the same class can fill and lay out. Every field is
' Private and WithEvents, so only code inside Rpt_EstAE02 can reach these labels, and handler
' methods in any part of the class can bind to their events through Handles clauses.
Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Each field starts as Nothing until code elsewhere in the class assigns a Label. Assigning
    ''' one attaches any Handles-clause handlers, and reassigning moves those handlers to the new
    ''' control.
    ''' </summary>
    Private WithEvents lblJisoshaZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblJidoshaShutokuZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblJidoshaJuryoZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriMinouZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblSharyoHontaiKakaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiNebiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblKazeiTaishoGaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblFuzokuhin As DataDynamics.ActiveReports.Label
    Private WithEvents lblTokubetsu As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiYobiMoney As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiTotal As DataDynamics.ActiveReports.Label
    Private WithEvents lblKensaTorokuHiyou As DataDynamics.ActiveReports.Label
    Private WithEvents lblShakoShomei As DataDynamics.ActiveReports.Label
    Private WithEvents lblNoshahiyou As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoritetuduki As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadorisateiryou As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The four numbered labels are separate fields rather than an array, so code that works
    ''' through them must name each one.
    ''' </summary>
    Private WithEvents lblKazeiYobiM1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKazeiYobiM2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKazeiYobiM3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKazeiYobiM4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiYobiMoneyTax As DataDynamics.ActiveReports.Label
End Class
