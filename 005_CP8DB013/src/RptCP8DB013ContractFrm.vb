Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' 自動車売買契約書のプレビュー画面（frm_Main F8 が開く。どこにも無かったフォームを最も素直な形で補ったもの）
' frm_Main.ObjRowContract（P_FormSet(id, 1) で読んだ契約データ）を RptCP8DB013Contract に渡して表示する。
'----------------------------------------------------------------------
Public Class RptCP8DB013ContractFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Viewer1 As DataDynamics.ActiveReports.Viewer.Viewer
    '表示した帳票（テストで印字内容を確かめる）
    Friend ObjRpt As RptCP8DB013Contract

    ''' <summary>
    ''' Builds the form in code, with the viewer docked to fill it. KeyPreview lets the form's
    ''' KeyDown see keys before the focused viewer does.
    ''' </summary>
    Public Sub New()
        Me.Viewer1 = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.Viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.Viewer1)
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.KeyPreview = True
        Me.Text = "自動車売買契約書"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

    ''' <summary>
    ''' Reads the row from the default frm_Main instance, so the caller must load it with
    ''' P_FormSet(id, 1) before opening this form. The document is attached to the viewer before Run
    ''' fills it.
    ''' </summary>
    Private Sub RptCP8DB013ContractFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ObjRpt = New RptCP8DB013Contract
        ObjRpt.ObjRowContract = My.Forms.frm_Main.ObjRowContract
        Me.Viewer1.Document = ObjRpt.Document
        ObjRpt.Run(True)
    End Sub

    ''' <summary>
    ''' Escape or F12 closes the preview, and F12 is also the close key on frm_Main.
    ''' </summary>
    Private Sub RptCP8DB013ContractFrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

End Class
