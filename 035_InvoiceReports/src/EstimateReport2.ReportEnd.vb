' When the report finishes running, its ReportEnd handler closes and disposes the database
' connection held in Obj_m_cnn, then re-enables the toolbar of Viewer1 on frm_Main so the viewer
' buttons can be pressed again.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document


Partial Public Class EstimateReport2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '/*【宣言】*********************************************************************/

#Region "Private Variable"

    '接続オブジェクト

#End Region

    '**********************************************************************
    '*  Name        : EstimateReport2_ReportEnd
    '*  Content     : レポート終了時の処理(ActiveReportsのイベント)
    '*  Arguments   : 
    '*              : sender  オブジェクト
    '*              : e       イベント引数
    '*  Returns     : なし
    '**********************************************************************
    Private Sub EstimateReport2_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        'データベース切断
        Obj_m_cnn.Close()
        ' Dispose follows Close, so this connection object is finished with once the report ends.
        Obj_m_cnn.Dispose()

        'ビューワボタンを押下可にする
        frm_Main.Viewer1.Toolbar.Enabled = True
    End Sub

End Class
