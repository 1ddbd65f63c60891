Imports System.Data.OleDb

Partial Public Class ComRptShohinBarCode30
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "コントロール"
#End Region

End Class
