' Defines an ActiveReports 3 report whose label controls are held in WithEvents fields; the
' constructor builds the layout through InitializeComponent, and a handler is attached to the
' report's own ReportEnd event.
Partial Public Class ComRptDtZaikoCarMfLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "変数定義"
    ''' <summary>
    ''' WithEvents lets any method in this class handle a label's events with a Handles clause
    ''' instead of AddHandler.
    ''' </summary>
    Private WithEvents Category As DataDynamics.ActiveReports.Label
    Private WithEvents lblSales As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
    Private WithEvents Label7 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNotesPH As DataDynamics.ActiveReports.Label
    Private WithEvents Label9 As DataDynamics.ActiveReports.Label
    Private WithEvents lblSokoKyoriPH As DataDynamics.ActiveReports.Label
    Private WithEvents lblDateShakenPH As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label11 As DataDynamics.ActiveReports.Label
    Private WithEvents Label12 As DataDynamics.ActiveReports.Label
    Private WithEvents Label14 As DataDynamics.ActiveReports.Label
#End Region

    ''' <summary>
    ''' Calls InitializeComponent so the layout is built as soon as the report object is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Attached through Handles Me.ReportEnd, so it runs once the report finishes processing; its
    ''' body takes no action.
    ''' </summary>
    Private Sub ComRptDtZaikoCarMfLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub

#Region "インスタンスとプロパティ"

#End Region

End Class
