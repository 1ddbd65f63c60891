' When the report ends, closes and disposes the connection, re-enables the main viewer's toolbar,
' then disposes this report.
Partial Public Class InvoiceReport2
	Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " Windows フォーム デザイナで生成されたコード "


#End Region
#Region "変数定義"

#End Region

#Region "レポート終了"
	Private Sub InvoiceReport2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
		'クローズし、保持オブジェクト削除

		Obj_m_cnn.Close()
		Obj_m_cnn.Dispose()

		frm_Main.Viewer1.Toolbar.Enabled = True
		' Kept last so the other cleanup runs before the report itself is released.
		Me.Dispose()

	End Sub
#End Region

End Class
