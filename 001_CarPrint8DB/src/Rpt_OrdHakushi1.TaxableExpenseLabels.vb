' Adds three label fields to an ActiveReports report class, declared WithEvents so that Handles
' clauses can bind to their events.
Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " Designer generated code "

    Private WithEvents lblShokeihiKazeiMoney As DataDynamics.ActiveReports.Label
    Private WithEvents Label56 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShokeihiKazeiTax As DataDynamics.ActiveReports.Label

#End Region

End Class
