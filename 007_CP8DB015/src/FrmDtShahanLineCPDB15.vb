Option Strict Off
Option Explicit On

'------------------------------------------------------------------------------
' 入金完了日 入力の受注一覧（元のファイルには無い。CP8DB015 の起動フォーム）
' frm_Main（入金完了日の入力）が名指しする一覧画面: 受注を選んで frm_Main を開き、閉じると戻る。
' 引数（呼び出し元 001 faMainMenu.ButtonClick）: 基本の９項目 + 1（保守権限）+ 期限日付（PubStrLimitMaxDate）
'------------------------------------------------------------------------------
Public Class FrmDtShahanLineCPDB15
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the orders in TblDtShahanMain that are not flagged as deleted, and opens frm_Main for
    ''' the selected order so its payment-completion date can be entered. Load parses the command
    ''' line, sets the maintenance flag and the limit date, opens the main database, and fills the
    ''' grid. Opening an order writes its OrderNo to PubStrSelectIndex1, hides this list and shows
    ''' frm_Main modelessly. When this form becomes visible again, VisibleChanged reloads the list
    ''' so changes made in frm_Main appear.
    ''' </summary>
    Friend WithEvents DataGridView1 As New System.Windows.Forms.DataGridView
    Friend WithEvents CmdFkey1 As New System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As New System.Windows.Forms.Button
    ''' <summary>
    ''' Not added to Controls, so it is never displayed.
    ''' </summary>
    Friend PictureBox1 As New System.Windows.Forms.PictureBox

    '操作権限（frm_Main の F2 が読む）
    Public PubObjBlnMenteAccount As Boolean

    Public Sub New()
        Me.Text = "入金完了日 入力 受注一覧"
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.KeyPreview = True
        DataGridView1.SetBounds(8, 8, 624, 360)
        DataGridView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False
        CmdFkey1.Text = "F1:入力"
        CmdFkey1.SetBounds(8, 376, 120, 36)
        CmdFkey12.Text = "F12:Exit"
        CmdFkey12.SetBounds(512, 376, 120, 36)
        CmdFkey1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CmdFkey12.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.AddRange(New Control() {DataGridView1, CmdFkey1, CmdFkey12})
    End Sub

    Private Sub FrmDtShahanLineCPDB15_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim shtCnt As Integer

        'コマンドラインから、パラメータ取得
        shtCnt = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        ' A count of 0 means no arguments were parsed.
        If shtCnt = 0 Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 1", "S", 1)
            Me.Close()
            Exit Sub
        End If
        ' Only "1" grants maintenance rights; any other value, including blank, does not.
        PubObjBlnMenteAccount = (PubStrCtrl001 = "1")
        '期限日付（入金完了日等の入力範囲を P_GetLimitDateCheckForSubPrj が検査する）
        If MjComStringProc.P_IsDate(PubStrCtrl002) = False Then
            Call ComMjMsgBox.S_MsgBox("引数エラー 2", "S", 1)
            Me.Close()
            Exit Sub
        End If
        PubStrLimitMaxDate = PubStrCtrl002

        'データベースオープン
        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
            Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
            Me.Close()
            Exit Sub
        End If

        S_ListSet()
    End Sub

    '-------------------------------------------------------------------------------
    '   一覧表示（削除されていない受注）
    '-------------------------------------------------------------------------------
    Friend Sub S_ListSet()
        ' NULL is tested separately because NULL <> '1' is not true in SQL, so rows with no flag
        ' would otherwise be dropped. The header renames below look columns up by the names in
        ' this SELECT, so renaming a selected column here requires the same change there.
        Dim da As New OleDb.OleDbDataAdapter("SELECT OrderNo, DateOrder, CutomerName, PayAllKin, DateNyukinComplete FROM TblDtShahanMain WHERE (DeleteFlg IS NULL OR DeleteFlg <> '1') ORDER BY OrderNo", PubCnDat)
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
        DataGridView1.Columns("OrderNo").HeaderText = "受注番号"
        DataGridView1.Columns("DateOrder").HeaderText = "受注日"
        DataGridView1.Columns("CutomerName").HeaderText = "顧客名"
        DataGridView1.Columns("PayAllKin").HeaderText = "支払総額"
        DataGridView1.Columns("DateNyukinComplete").HeaderText = "入金完了日"
    End Sub

    '-------------------------------------------------------------------------------
    '   選んだ受注の入金完了日 入力（frm_Main）を開く。閉じると frm_Main がこの一覧を戻す
    '-------------------------------------------------------------------------------
    Friend Sub S_OpenSelected()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' The key is passed as text through the shared variable that frm_Main reads.
        PubStrSelectIndex1 = DataGridView1.CurrentRow.Cells("OrderNo").Value.ToString()
        Me.Hide()
        ' The form is hidden rather than closed, so FormClosed does not fire and the database
        ' stays open while frm_Main uses it.
        frm_Main.Show()
    End Sub

    ' frm_Main が閉じるとこの一覧を Show し直す: そのとき読み直す（Activated はウィンドウマネージャの無い画面では起きない）
    Private Sub FrmDtShahanLineCPDB15_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Also fires when the form is first shown, after Load has already filled the list. It
        ' reloads only while ComMjOLE.PubBlnOpenModeData is true.
        If Me.Visible AndAlso ComMjOLE.PubBlnOpenModeData Then S_ListSet()
    End Sub

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey12.Click
        ' The sender is checked by reference, so any sender other than CmdFkey1 closes the form.
        If sender Is CmdFkey1 Then
            S_OpenSelected()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' RowIndex is -1 for a header double-click, which is ignored.
        If e.RowIndex >= 0 Then S_OpenSelected()
    End Sub

    Private Sub FrmDtShahanLineCPDB15_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1 : S_OpenSelected()
            Case Keys.F12 : Me.Close()
        End Select
    End Sub

    Private Sub FrmDtShahanLineCPDB15_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Only the main database is closed; this screen opens no other.
        Call ComMjOLE.S_JetMdbCloseDataMdb()
    End Sub

End Class
