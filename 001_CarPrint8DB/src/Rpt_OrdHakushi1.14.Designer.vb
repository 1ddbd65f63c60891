Partial Public Class Rpt_OrdHakushi1
    Inherits DataDynamics.ActiveReports.ActiveReport3
End Class
