' Declares part of the ActiveReports report class Rpt_EstHakushi1 as private WithEvents Label
' fields. Because the class is Partial, these fields join its other declarations to form one class
' that inherits ActiveReport3. WithEvents lets any method in the class handle a label's events
' with a Handles clause. Each field is Nothing until it is assigned, and nothing in this file
' creates or positions the labels.
Partial Public Class Rpt_EstHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "デザイナー"
    ''' <summary>
    ''' Numbered labels such as Label117 sit among the named ones, so only their use elsewhere in
    ''' the class shows their role.
    ''' </summary>
    Private WithEvents Label117 As DataDynamics.ActiveReports.Label
    Private WithEvents lblGenkinHanbaiKakaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblGenkinInfo As DataDynamics.ActiveReports.Label
    Private WithEvents Label119 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The fields that begin with lblShitadori form a group by name.
    ''' </summary>
    Private WithEvents lblShitadoriZansaiGaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblTaxInfo3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriZei As DataDynamics.ActiveReports.Label
    Private WithEvents lblMoushikomikin As DataDynamics.ActiveReports.Label
    Private WithEvents lbbShitadorisha As DataDynamics.ActiveReports.Label
    Private WithEvents lblBottomBiko1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriNenshiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriKatashiki As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriShakennbi As DataDynamics.ActiveReports.Label
    Private WithEvents Label39 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriJibaiMikeika As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriSateigaku As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriShoyusha As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriTorokuNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriShadaiNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblShidadoriSoko As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriZeiMikeika As DataDynamics.ActiveReports.Label
    Private WithEvents Label161 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriSateibi As DataDynamics.ActiveReports.Label
    Private WithEvents lblShiyousha As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The fields that begin with lblNini form a second group by name, ending at
    ''' lblNiniSharyoMoney.
    ''' </summary>
    Private WithEvents lblNiniSharyoMenseki As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaijinKbn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTaibutuKbn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniTojoshaKbn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniSharyoShurui As DataDynamics.ActiveReports.Label
    Private WithEvents Label189 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNiniSharyoMoney As DataDynamics.ActiveReports.Label
#End Region

End Class
