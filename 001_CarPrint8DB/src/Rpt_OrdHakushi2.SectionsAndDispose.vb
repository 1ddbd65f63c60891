Partial Public Class Rpt_OrdHakushi2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'UPGRADE_NOTE: Dispose は、アンマネージ リソースをクリーンアップするために、Overrides されました。 詳細は、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="E47681D0-3785-456A-8DDF-D4B4E9D77A17"' をクリックしてください。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Passing disposing through unchanged lets the ActiveReport3 base release its own
        ' resources, including the sections' resources, so any cleanup added here should run
        ' before this call.
        MyBase.Dispose(disposing)
    End Sub

    'UPGRADE_NOTE: PageHeader は ARD Designer でサポートされていません。ARD Designer を開いてこのプロシージャを再生成してください。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    'UPGRADE_NOTE: Detail は ARD Designer でサポートされていません。ARD Designer を開いてこのプロシージャを再生成してください。
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    'UPGRADE_NOTE: PageFooter は ARD Designer でサポートされていません。ARD Designer を開いてこのプロシージャを再生成してください。
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
End Class
