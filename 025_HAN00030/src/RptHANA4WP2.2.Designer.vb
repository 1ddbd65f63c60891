Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

End Class
