Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' ComRptFrmViewDtlShiireCar: 顧客車両の印刷プレビュー（どこにも無かったフォームを最も素直な形で補ったもの）
'   RptViewMfCutomerCar.S_GetNoteStringTable が My.Forms.ComRptFrmViewDtlShiireCar.PictureBox1 で文字幅を測るので、
'   その名前と PictureBox1 を持つ。frm_Main の F7（顧客車両）が PubStrArgTable1 を設定して開く。F12/ESC で閉じる。
'----------------------------------------------------------------------
Public Class ComRptFrmViewDtlShiireCar
    Inherits System.Windows.Forms.Form

    Friend WithEvents Viewer1 As DataDynamics.ActiveReports.Viewer.Viewer
    ''' <summary>
    ''' Added to Controls but made invisible in New, so it never covers the viewer that fills the
    ''' form.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    '表示した帳票（テストで印字内容を確かめる）
    Friend ObjRpt As RptViewMfCutomerCar

    Public Sub New()
        Me.Viewer1 = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.Viewer1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        ' KeyPreview lets the form's KeyDown handler see ESC and F12 even while the viewer holds
        ' focus. Without it, the close keys would reach only the focused control.
        Me.KeyPreview = True
        Me.Text = "顧客車両"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

    Private Sub ComRptFrmViewDtlShiireCar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new report is built on every Load, so each opening of the form shows the values as
        ' they stand at that moment.
        ObjRpt = New RptViewMfCutomerCar
        ' The viewer is given the report's document before Run, so pages appear in the viewer as
        ' Run produces them.
        Me.Viewer1.Document = ObjRpt.Document
        ObjRpt.Run(True)
    End Sub

    Private Sub ComRptFrmViewDtlShiireCar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

End Class
