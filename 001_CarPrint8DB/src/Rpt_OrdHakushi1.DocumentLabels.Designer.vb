Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private WithEvents lblDocInkanShomeisho As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocIninjyou As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocJuminHyo As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocShitadoriCarTax As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocHoshoninInkanShomei As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocJoutoShomei As DataDynamics.ActiveReports.Label
    Private WithEvents Label155 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDocJininshoShodakusho As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView1 As DataDynamics.ActiveReports.Label

End Class
