Partial Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'アクティブ レポートのデザイナーで必要です
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    '注意: 以下はアクティブ レポートのデザイナーで必要です。
    'アクティブ レポート デザイナーを使用して変更できます。
	'コード エディタを使用して変更しないでください。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

End Class
