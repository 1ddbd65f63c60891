Partial Public Class RptCP8DB013Contract
    Inherits DataDynamics.ActiveReports.ActiveReport3

End Class
