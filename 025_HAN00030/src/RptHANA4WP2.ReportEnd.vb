' When the report ends, closes and disposes Obj_m_cnn, then re-enables the toolbar of frm_Main's
' Viewer1.
Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private Sub RptHANA4WP2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Obj_m_cnn.Close()
        Obj_m_cnn.Dispose()
        My.Forms.frm_Main.Viewer1.Toolbar.Enabled = True
    End Sub

End Class
