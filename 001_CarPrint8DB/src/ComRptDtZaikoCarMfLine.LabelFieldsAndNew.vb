' Holds the label controls of an ActiveReports 3 report, builds them through InitializeComponent
' in the constructor, and wires an empty handler for the report's end.
Partial Public Class ComRptDtZaikoCarMfLine
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' WithEvents lets other methods of this class subscribe to these labels' events with Handles
    ''' clauses.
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

    ''' <summary>
    ''' InitializeComponent must run first, because until then every label field above is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "イベント"

#Region "ReportEnd イベント"
    ''' <summary>
    ''' Runs after the report finishes processing, and currently does nothing.
    ''' </summary>
    Private Sub ComRptDtZaikoCarMfLine_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

    End Sub
#End Region

#End Region

End Class
