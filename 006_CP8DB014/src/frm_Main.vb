Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' frm_Main（古物台帳データ作成の起動画面）: どこにも無かったフォームを、呼び出し側（メインメニューの
' 引数: 基本9項目 + Ctrl001 = "1" メンテ権限, Ctrl002 = 期限日付）と frm_Entry の参照
' （My.Forms.frm_Main.Show / ObjBlnMenteAccount）から最も素直な形で補ったもの。
' 台帳データ（PrtData.mdb TblDtKobutsuDaicho）を一覧にし、
'   F1:照会（選んだ行を frm_Entry で開く）  F3:新規  F8:印刷（台帳出力対象の行を RptCP8DB014Rpt で）  F9:削除  F12:終了
'----------------------------------------------------------------------
Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the ledger rows in the PrtData database table TblDtKobutsuDaicho and, through the
    ''' function keys or a double-click, opens frm_Entry to view or add a row, deletes a row, or
    ''' previews the printed ledger. Load must run first: it reads and checks the command-line
    ''' arguments, sets the maintenance flag, and opens both databases, and every later query uses
    ''' the PrtData connection. Each action funnels through CmdFkey_Click, which reads which button
    ''' was the sender. Entry and report screens get their inputs through shared ComMjVariable
    ''' fields set just before they are created. Closing the form closes both databases.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    '文字幅の測定用（MjComPrinter が frm_Main.PictureBox1 に描く）
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'メンテナンス権限（frm_Entry の F2/F3 が参照）
    Public ObjBlnMenteAccount As Boolean

    Public Sub New()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.CmdFkey1 = New System.Windows.Forms.Button
        Me.CmdFkey3 = New System.Windows.Forms.Button
        Me.CmdFkey8 = New System.Windows.Forms.Button
        Me.CmdFkey9 = New System.Windows.Forms.Button
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox1.Visible = False
        Me.Controls.Add(Me.PictureBox1)
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Font = New System.Drawing.Font(Me.Font.FontFamily, 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Text = "古物台帳データ作成"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 40)
        Me.DataGridView1.Size = New System.Drawing.Size(880, 440)
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.MultiSelect = False
        ' Buttons are laid out left to right, 120 wide with an 8-pixel gap, so their X positions
        ' are 8, 136, 264, 392 and 520, and the last one ends at 640.
        Dim IntLeft As Integer = 8
        For Each ObjButton As System.Windows.Forms.Button In New System.Windows.Forms.Button() {CmdFkey1, CmdFkey3, CmdFkey8, CmdFkey9, CmdFkey12}
            ObjButton.Location = New System.Drawing.Point(IntLeft, 490)
            ObjButton.Size = New System.Drawing.Size(120, 28)
            ObjButton.TabStop = False
            IntLeft = IntLeft + 128
        Next
        ' CmdFkey_Click picks its action by matching Name, so each button needs a distinct name.
        ' With duplicate names, every button would run the first matching Case.
        Me.CmdFkey1.Name = "CmdFkey1"
        Me.CmdFkey3.Name = "CmdFkey3"
        Me.CmdFkey8.Name = "CmdFkey8"
        Me.CmdFkey9.Name = "CmdFkey9"
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey1.Text = "F1:照会"
        Me.CmdFkey3.Text = "F3:新規"
        Me.CmdFkey8.Text = "F8:印刷"
        Me.CmdFkey9.Text = "F9:削除"
        Me.CmdFkey12.Text = "F12:終了"
        Me.ClientSize = New System.Drawing.Size(896, 526)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {lblTitle, DataGridView1, CmdFkey1, CmdFkey3, CmdFkey8, CmdFkey9, CmdFkey12})
        ' KeyPreview lets the form see F-keys before the grid does, so the shortcuts work while
        ' the grid has focus.
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' Steps run in order: DPI setting, argument parsing, path setup, argument checks, opening the
    ''' databases, title, list. Any failed check shows a message and closes the form before the list
    ''' is loaded.
    ''' </summary>
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim shtCnt As Integer
        Dim strMsgString As String

        'DPI調整係数の設定（F8 顧客・F9 郵便・F7 下取りの一覧が画面の大きさに使う。当フォームは AutoScaleMode を持たないので画面の DPI を渡す）
        Call ComMjVariable.S_SetDpiAdjustmentFactor(CreateGraphics().DpiX.ToString())

        'コマンドラインから、パラメータ取得
        shtCnt = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)
        ' Runs after the command line is parsed and before the argument fields are checked.
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()

        ' shtCnt is an Integer, so comparing with Nothing is comparing with 0, meaning no
        ' arguments were parsed.
        If shtCnt = Nothing Then
            strMsgString = "引数エラー 1"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If
        ' Appending a space before trimming makes a Nothing value and a blank value both compare
        ' equal to the empty result.
        If Trim$(ComMjVariable.PubStrCtrl001 + Space(1)) = "" Then
            strMsgString = "引数エラー 2"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If
        ' Only the exact value "1" grants maintenance rights. Any other non-blank value leaves the
        ' screen view-only, which blocks F3 and F9.
        ObjBlnMenteAccount = (ComMjVariable.PubStrCtrl001 = "1")
        If MjComStringProc.P_IsDate(ComMjVariable.PubStrCtrl002) = False Then
            strMsgString = "引数エラー 4-2"
            Call ComMjMsgBox.S_MsgBox(strMsgString, "S", 1)
            Me.Close()
            Exit Sub
        End If
        ' The limit date is stored only after it passes the date check.
        ComMjVariable.PubStrLimitMaxDate = ComMjVariable.PubStrCtrl002

        'データベースオープン
        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
            Call ComMjMsgBox.S_MsgBox("データベースOPENエラー", "S", 1)
            Me.Close()
            Exit Sub
        End If
        ' The list, delete and print actions use this second connection. If it fails to open, the
        ' first database stays open until FormClosed closes both.
        If ComMjOLE.P_JetMdbOpenDataMDBPrtData(True) = False Then
            Call ComMjMsgBox.S_MsgBox("データベースOPENエラー(P-Data)", "S", 1)
            Me.Close()
            Exit Sub
        End If

        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 古物台帳データ作成"
        Call S_ListRefresh()
    End Sub

    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both close calls run regardless of which databases actually opened in Load.
        Call ComMjOLE.S_JetMdbCloseDataMdb()
        Call ComMjOLE.S_JetMdbCloseDataMdbPrtData()
    End Sub

    '------------------------------------
    ' 台帳一覧の再表示
    '------------------------------------
    Friend Sub S_ListRefresh()
        ' A fresh DataTable replaces the grid source on each call, so new, edited and deleted rows
        ' show after returning from frm_Entry or a delete. Column 0 (IdKey) is the key that F1 and
        ' F9 read.
        Dim DtList As New System.Data.DataTable
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand( _
            "SELECT IdKey, BoughtDate, BoughtName1, BoushtNotes1, BoughtCutomerName, SaledDate, SaledCutomerName FROM TblDtKobutsuDaicho ORDER BY IdKey", PubCnDatPrtData)
        Dim OleDbDataReader As System.Data.OleDb.OleDbDataReader = OleDbCommand.ExecuteReader()
        DtList.Load(OleDbDataReader)
        OleDbDataReader.Close()
        OleDbCommand.Dispose()
        DataGridView1.DataSource = DtList
    End Sub

    Private Sub S_OpenEntry(ByVal InStrIndex As String)
        ' frm_Entry reads which row to open from PubStrSelectIndex1. F3 passes no row key, for a
        ' new record. PubBlnCtrl001 is reset before every open.
        ComMjVariable.PubStrSelectIndex1 = InStrIndex
        ComMjVariable.PubBlnCtrl001 = False
        Me.Hide()
        Dim ObjEntry As New frm_Entry
        ' ShowDialog blocks until frm_Entry closes, so the list is reloaded only after any edits
        ' are finished.
        ObjEntry.ShowDialog()
        Call S_ListRefresh()
    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Passing the matching button as the sender reuses the click handler's Name-based
            ' dispatch, so keys and buttons behave the same.
            Case Keys.F1 : Call CmdFkey_Click(CmdFkey1, e)
            Case Keys.F3 : Call CmdFkey_Click(CmdFkey3, e)
            Case Keys.F8 : Call CmdFkey_Click(CmdFkey8, e)
            Case Keys.F9 : Call CmdFkey_Click(CmdFkey9, e)
            Case Keys.F12 : Call CmdFkey_Click(CmdFkey12, e)
        End Select
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A double-click is treated exactly as F1. The cell event arguments are passed through but
        ' not read.
        Call CmdFkey_Click(CmdFkey1, e)
    End Sub

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey3.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey12.Click
        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case CmdFkey1.Name
                ' F1 and F9 exit quietly when no row is current, for example when the list is
                ' empty.
                If DataGridView1.CurrentRow Is Nothing Then Exit Sub
                Call S_OpenEntry(CStr(DataGridView1.CurrentRow.Cells(0).Value))
            Case CmdFkey3.Name
                If ObjBlnMenteAccount = False Then
                    Call ComMjMsgBox.S_MsgBox("操作権限がありません。", "S", 1)
                    Exit Sub
                End If
                Call S_OpenEntry("")
            Case CmdFkey8.Name
                Call S_Print()
            Case CmdFkey9.Name
                If DataGridView1.CurrentRow Is Nothing Then Exit Sub
                ' Delete requires both a selected row and maintenance rights, and then a Yes
                ' answer to the confirmation.
                If ObjBlnMenteAccount = False Then
                    Call ComMjMsgBox.S_MsgBox("操作権限がありません。", "S", 1)
                    Exit Sub
                End If
                If Not ComMjMsgBox.P_MsgYorN("削除してよろしいですか？", 1, 1) Then Exit Sub
                Call S_Delete(CStr(DataGridView1.CurrentRow.Cells(0).Value))
            Case CmdFkey12.Name
                Me.Close()
        End Select
    End Sub

    '------------------------------------
    ' 台帳データの削除（選んだ行）
    '------------------------------------
    Private Sub S_Delete(ByVal InStrIndex As String)
        Dim OleDbCommand As New System.Data.OleDb.OleDbCommand("DELETE FROM TblDtKobutsuDaicho WHERE IdKey = ?", PubCnDatPrtData)
        ' The OLE DB placeholder is positional, so the parameter name does not matter. CLng throws
        ' if the key text is not numeric.
        OleDbCommand.Parameters.AddWithValue("?", CLng(InStrIndex))
        OleDbCommand.ExecuteNonQuery()
        OleDbCommand.Dispose()
        Call ComMjMsgBox.S_MsgBox("削除しました。", "I", 1)
        Call S_ListRefresh()
    End Sub

    '------------------------------------
    ' 台帳印刷（台帳出力対象 Flg1=1 の行、受入日順）
    '------------------------------------
    Friend ObjRpt As RptCP8DB014Rpt

    Private Sub S_Print()
        ' The query and the row count are left in shared variables before the report object is
        ' created. Only rows with Flg1 = 1 are counted and selected, ordered by BoughtDate and
        ' then IdKey.
        ComMjVariable.PubStrArg0 = "SELECT * FROM TblDtKobutsuDaicho WHERE Flg1 = 1 ORDER BY BoughtDate, IdKey"
        ComMjVariable.PubIntCtrl003 = ComMjOLE.P_GetRecCountPrdData("TblDtKobutsuDaicho", "WHERE Flg1 = 1")
        ' When the count is 0, no report or viewer window is created.
        If ComMjVariable.PubIntCtrl003 = 0 Then
            Call ComMjMsgBox.S_MsgBox("印刷するデータがありません。", "I", 1)
            Exit Sub
        End If
        ObjRpt = New RptCP8DB014Rpt
        Dim FrmView As New System.Windows.Forms.Form
        Dim ObjViewer As New DataDynamics.ActiveReports.Viewer.Viewer
        ObjViewer.Dock = System.Windows.Forms.DockStyle.Fill
        FrmView.Controls.Add(ObjViewer)
        FrmView.ClientSize = New System.Drawing.Size(1000, 720)
        FrmView.Text = "古物台帳"
        ' The viewer is bound to the report document before Run(True), and the preview window
        ' opens modally.
        ObjViewer.Document = ObjRpt.Document
        ObjRpt.Run(True)
        FrmView.ShowDialog()
    End Sub

End Class
