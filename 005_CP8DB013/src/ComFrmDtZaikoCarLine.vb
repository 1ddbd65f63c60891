Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' ComMjDtAccess: 表の読み書きの共通部分（このファイルは CarPrint8DB・CP8DB009・CP8DB013・CP8DB014 が取り込むため、ここに置く）
'   P_GetDataTable          SQL（? に InArgs を順に入れる）の結果を DataTable で返す
'   S_AddParameters         コマンドの ? に入る値を順に加える
'   P_GetNewIdKeyPrtData    PrtData.mdb の表に追加する行のキー（デモ版の件数上限では 0）
'   P_ExecuteInTransaction  パラメータを入れたコマンドを1つのトランザクションで実行する（失敗はロールバックしてメッセージ）
'----------------------------------------------------------------------
Friend Module ComMjDtAccess

    ''' <summary>
    ''' Binds InArgs to the ? marks in order, runs the query and copies every row into a new
    ''' DataTable before the reader is closed, so the returned table stays usable after the command
    ''' is disposed; the connection must already be open for ExecuteReader.
    ''' </summary>
    Friend Function P_GetDataTable(ByVal InCn As System.Data.OleDb.OleDbConnection, ByVal InStrSql As String, ByVal ParamArray InArgs() As Object) As System.Data.DataTable
        Dim DtList As New System.Data.DataTable
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand(InStrSql, InCn)
        Call S_AddParameters(OleDbCommand, InArgs)
        Dim OleDbDataReader As System.Data.OleDb.OleDbDataReader = OleDbCommand.ExecuteReader()
        DtList.Load(OleDbDataReader)
        OleDbDataReader.Close()
        OleDbCommand.Dispose()
        Return DtList
    End Function

    Friend Sub S_AddParameters(ByVal InCmd As System.Data.OleDb.OleDbCommand, ByVal ParamArray InArgs() As Object)
        For Each ObjArg As Object In InArgs
            ' OleDb matches parameters by position, not by name, so each value is added under the
            ' same name "?" and the order of InArgs must follow the order of the ? marks; for
            ' example, two arguments fill the first and second ? of the query.
            InCmd.Parameters.AddWithValue("?", ObjArg)
        Next
    End Sub

    '追加する行のキー（PrtData.mdb の表の IdKey の最大 + 1）。デモ版で件数の上限に達していれば 0
    Friend Function P_GetNewIdKeyPrtData(ByVal InStrTable As String) As Long
        ' In demo mode a failed limit check returns 0 instead of a key, so callers must treat 0 as
        ' "do not add"; otherwise the new key is the current maximum IdKey plus one, so a maximum
        ' of 41 gives 42.
        If ComMjVariable.PubBlnDemo Then
            If MjComFunc.P_RecordAddNewDemoLimitCheck(InStrTable, "", True) = False Then Return 0
        End If
        Return ComMjOLE.P_GetMaxValuePrtData(InStrTable, "IdKey", "") + 1
    End Function

    Friend Function P_ExecuteInTransaction(ByVal InCn As System.Data.OleDb.OleDbConnection, ByVal InCmd As System.Data.OleDb.OleDbCommand, ByVal InStrSql As String) As Boolean
        ' BeginTransaction needs a connection that is already open; the command is attached to
        ' this transaction before it runs, and on success it is disposed before the commit, so a
        ' caller cannot reuse it afterwards.
        Dim OleDbTransaction As System.Data.OleDb.OleDbTransaction = InCn.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        Try
            InCmd.CommandText = InStrSql
            InCmd.Connection = InCn
            InCmd.Transaction = OleDbTransaction
            InCmd.ExecuteNonQuery()
            InCmd.Dispose()
            OleDbTransaction.Commit()
        Catch OleExcept As Exception
            ' A failure while setting up or running the command rolls back, shows the error
            ' together with the SQL text, and reports False to the caller instead of throwing.
            OleDbTransaction.Rollback()
            Call ComMjMsgBox.S_MsgBox(OleExcept.Message.ToString() & vbCrLf & "P_Update Error" & vbCrLf & InStrSql, "S", 1)
            Return False
        End Try
        Return True
    End Function

End Module

'----------------------------------------------------------------------
' 一覧（選択）画面の共通部分: 一覧表に SQL の結果を並べ、選んだ行の1列目（キー）を
' ComMjVariable.PubStrSelectIndex1 に返す。選ばずに閉じたときは PubStrSelectIndex1 を変えない（呼び出し側が "0" を入れておく）。
' 仕入車両一覧（下）と自動車売買契約書データ一覧（ComFrmDtContractOfCarBoughtLine.vb）が使う。
'----------------------------------------------------------------------
Public Class ComFrmDtSelectLine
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
        ' Read-only cells, no blank new-row line and single full-row selection leave CurrentRow as
        ' either one real data row or Nothing.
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
        ' KeyPreview lets the form's KeyDown handler see Enter, Escape and F12 even while the grid
        ' has focus.
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

    '------------------------------------
    ' 一覧表示（InArgs は SQL の ? に順に入る値）
    '------------------------------------
    Protected Sub S_SetList(ByVal InCn As System.Data.OleDb.OleDbConnection, ByVal InStrSql As String, ByVal ParamArray InArgs() As Object)
        ' Passing the InArgs array on to a ParamArray parameter hands over that same array rather
        ' than wrapping it, so the values reach the ? marks unchanged.
        DataGridView1.DataSource = ComMjDtAccess.P_GetDataTable(InCn, InStrSql, InArgs)
    End Sub

    Private Sub S_SelectRow()
        ' With no rows there is no current row, so nothing is returned and the form stays open.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Column 0 is the first column of the subclass's SELECT, which is why each subclass lists
        ' its key column first.
        ComMjVariable.PubStrSelectIndex1 = CStr(DataGridView1.CurrentRow.Cells(0).Value)
        Me.Close()
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Call S_SelectRow()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Uses the current row rather than the clicked cell's row index, so a double-click on a
        ' header returns whichever row is current.
        Call S_SelectRow()
    End Sub

    Private Sub CmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub ComFrmDtSelectLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                Call S_SelectRow()
            Case Keys.Escape, Keys.F12
                ' Escape and F12 act the same as the close button.
                Me.Close()
        End Select
    End Sub

End Class

'----------------------------------------------------------------------
' 仕入車両一覧（選択）: TblDtZaikoCarNew の削除されていない車両を並べ、選んだ車両の CustCarIdKey を返す。
' どこにも無かったフォーム（呼び出し: CarPrint8DB 車販 仕入車両引用、CP8DB013 frm_Main F6、CP8DB014 frm_Entry F6、
' CP8DB009 frm_Main F1）を最も素直な形で補ったもの。
' PubStrArg0: "1" データ受取り（全車両。車販は売上済・注文済の車両を選んだときに確かめる）、
'             "3" ステータス３＝仕掛り（販売日付の無い、まだ売れていない車両）だけ（CP8DB014）。
'----------------------------------------------------------------------
Public Class ComFrmDtZaikoCarLine
    Inherits ComFrmDtSelectLine

    Public Sub New()
        MyBase.New()
        Me.Text = "仕入車両一覧"
    End Sub

    Private Sub ComFrmDtZaikoCarLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every query binds "1" to this first ? so rows with DeleteFlg 1 are excluded;
        ' CustCarIdKey comes first because the base form returns column 0.
        Dim StrSql As String = "SELECT CustCarIdKey, CarName, CarKindNm, ShadaiBango, DateShiire FROM TblDtZaikoCarNew WHERE DeleteFlg <> ?"
        ' Appending a space before trimming makes a Nothing PubStrArg0 compare as an empty string
        ' and lets " 3" or "3 " count as 3; any other value, including "1", lists all vehicles.
        If Trim(ComMjVariable.PubStrArg0 & Space(1)) = "3" Then
            '仕掛り: 販売日付の無い車両だけ
            Call S_SetList(PubCnDat, StrSql & " AND (DateSaled Is Null OR DateSaled = ?) ORDER BY CustCarIdKey", "1", "")
        Else
            ' Without the date filter only the DeleteFlg ? remains, so exactly one argument is
            ' passed.
            Call S_SetList(PubCnDat, StrSql & " ORDER BY CustCarIdKey", "1")
        End If
    End Sub

End Class
