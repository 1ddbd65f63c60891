Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private WithEvents lblJisoshaZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblJidoshaShutokuZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblJidoshaJuryoZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriMinouZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblJidoshaShozeiTotal As DataDynamics.ActiveReports.Label
    Private WithEvents lblJibaiseki As DataDynamics.ActiveReports.Label
    Private WithEvents lblJAF As DataDynamics.ActiveReports.Label
    Private WithEvents lblShidatoriKakaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriTotal As DataDynamics.ActiveReports.Label
    Private WithEvents lblGenkin As DataDynamics.ActiveReports.Label
    Private WithEvents lblNini As DataDynamics.ActiveReports.Label
    Private WithEvents lblAzukariKensaToroku As DataDynamics.ActiveReports.Label
    Private WithEvents lblAzukariShakoShomei As DataDynamics.ActiveReports.Label
    Private WithEvents lblAzukariSitadori As DataDynamics.ActiveReports.Label
    Private WithEvents lblHikazeiYobiM1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHikazeiYobiM2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHikazeiYobiM3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHikazeiYobiM4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblSonotaTotal As DataDynamics.ActiveReports.Label
    Private WithEvents lblShokeihiTotal As DataDynamics.ActiveReports.Label
    Private WithEvents lblShohizeiTotal As DataDynamics.ActiveReports.Label
    Private WithEvents Label117 As DataDynamics.ActiveReports.Label
    Private WithEvents lblGenkinHanbaiKakaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblGenkinInfo As DataDynamics.ActiveReports.Label
    Private WithEvents Label119 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriZansaiGaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblTaxInfo3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriZei As DataDynamics.ActiveReports.Label


End Class
