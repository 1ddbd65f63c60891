Imports CP8GETNTP.modMain
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports CP8GETE2.Rpt_Head_E2
Imports CP8GETE2.Rpt_Bottom_E2

Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "フィールド定義"

#End Region
#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Private labels can be reached only from within Rpt_OrdHakushi1, including its other partial
    ''' files. Any code that fills them must therefore live in this class, and changing one to
    ''' Friend widens who can set its text.
    ''' </summary>
    Private WithEvents lblMoushikomikin As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Its prefix is lbb, not lbl, so a search for lbl-prefixed fields skips it. Like every field
    ''' here, it holds Nothing until assigned, and WithEvents lets Handles clauses in any part of
    ''' this partial class bind to its events.
    ''' </summary>
    Private WithEvents lbbShitadorisha As DataDynamics.ActiveReports.Label
    Private WithEvents lblAtamakin As DataDynamics.ActiveReports.Label
    Private WithEvents lblKappuGankin As DataDynamics.ActiveReports.Label
    Private WithEvents lblShiharaiGokeikin As DataDynamics.ActiveReports.Label
    Private WithEvents lblSagaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblBottomBiko1 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The fields from here to lblShitadoriSateibi mostly share the lblShitadori prefix. Assigning
    ''' a new Label to any WithEvents field moves its Handles-bound handlers from the old instance
    ''' to the new one.
    ''' </summary>
    Private WithEvents lblShitadoriNenshiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriKatashiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriShakennbi As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label39 has no descriptive name, so only the code that sets its text or position shows what
    ''' it displays.
    ''' </summary>
    Private WithEvents Label39 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriJibaiMikeika As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriSateigaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriShoyusha As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriTorokuNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriShadaiNo As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' This field's prefix is spelled lblShidadori, so a search on lblShitadori misses it.
    ''' </summary>
    Private WithEvents lblShidadoriSoko As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriZeiMikeika As DataDynamics.ActiveReports.Label
    Private WithEvents Label161 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriSateibi As DataDynamics.ActiveReports.Label
    Private WithEvents lblShiyousha As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The lblNini fields form a second prefix group, with Label189 declared among them without
    ''' that prefix.
    ''' </summary>
    Private WithEvents lblNiniSharyoMenseki As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaijinKbn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaibutuKbn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTojoshaKbn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniSharyoShurui As DataDynamics.ActiveReports.Label
    Private WithEvents Label189 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Adding a label means declaring a field like this one and also assigning it in this class
    ''' before any use, since reading a member of a Nothing field throws NullReferenceException.
    ''' </summary>
    Private WithEvents lblNiniSharyoMoney As DataDynamics.ActiveReports.Label
#End Region

End Class
