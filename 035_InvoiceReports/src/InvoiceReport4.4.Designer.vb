Partial Public Class InvoiceReport4
    Inherits DataDynamics.ActiveReports.ActiveReport3

End Class
