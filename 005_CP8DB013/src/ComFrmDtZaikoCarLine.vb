Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' 仕入車両一覧（選択）: TblDtZaikoCarNew の削除されていない車両を並べ、
' 選んだ車両の CustCarIdKey を ComMjVariable.PubStrSelectIndex1 に返す。
' どこにも無かったフォーム（呼び出し: CP8DB013 frm_Main F6、CP8DB014 frm_Entry F6、CP8DB009 frm_Main F1）を
' 最も素直な形で補ったもの。選ばずに閉じたときは PubStrSelectIndex1 を変えない（呼び出し側が "0" を入れておく）。
'----------------------------------------------------------------------
Public Class ComFrmDtZaikoCarLine
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button

    Public Sub New()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.CmdClose = New System.Windows.Forms.Button
        Me.DataGridView1.Location = New System.Drawing.Point(8, 8)
        Me.DataGridView1.Size = New System.Drawing.Size(760, 400)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.MultiSelect = False
        Me.CmdSelect.Location = New System.Drawing.Point(560, 416)
        Me.CmdSelect.Size = New System.Drawing.Size(100, 28)
        Me.CmdSelect.Text = "選択"
        Me.CmdClose.Location = New System.Drawing.Point(668, 416)
        Me.CmdClose.Size = New System.Drawing.Size(100, 28)
        Me.CmdClose.Text = "閉じる"
        Me.ClientSize = New System.Drawing.Size(776, 452)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.CmdClose)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "仕入車両一覧"
    End Sub

    Private Sub ComFrmDtZaikoCarLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DtList As New System.Data.DataTable
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand( _
            "SELECT CustCarIdKey, CarName, CarKindNm, ShadaiBango, DateShiire FROM TblDtZaikoCarNew " & _
            "WHERE DeleteFlg <> ? ORDER BY CustCarIdKey", PubCnDat)
        OleDbCommand.Parameters.AddWithValue("?", "1")
        Dim OleDbDataReader As System.Data.OleDb.OleDbDataReader = OleDbCommand.ExecuteReader()
        DtList.Load(OleDbDataReader)
        OleDbDataReader.Close()
        OleDbCommand.Dispose()
        DataGridView1.DataSource = DtList
    End Sub

    Private Sub S_SelectRow()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ComMjVariable.PubStrSelectIndex1 = CStr(DataGridView1.CurrentRow.Cells(0).Value)
        Me.Close()
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Call S_SelectRow()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Call S_SelectRow()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub ComFrmDtZaikoCarLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                Call S_SelectRow()
            Case Keys.Escape, Keys.F12
                Me.Close()
        End Select
    End Sub

End Class
