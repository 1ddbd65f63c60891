' Declares eight private ActiveReports label fields on a report class derived from ActiveReport3;
' because they are declared WithEvents, methods of the class can handle their events through
' Handles clauses naming these fields.
Partial Public Class Rpt_EstHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private WithEvents lblKazeiYobiM3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblKazeiYobiM4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiYobiMoneyTax As DataDynamics.ActiveReports.Label
    Private WithEvents Label57 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiTotalTax As DataDynamics.ActiveReports.Label
    Private WithEvents lblShokeihiKazeiMoney As DataDynamics.ActiveReports.Label
    Private WithEvents Label56 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShokeihiKazeiTax As DataDynamics.ActiveReports.Label
End Class
