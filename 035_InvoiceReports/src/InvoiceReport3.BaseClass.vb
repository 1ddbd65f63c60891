Option Explicit On

Partial Public Class InvoiceReport3
    Inherits DataDynamics.ActiveReports.ActiveReport3

End Class
