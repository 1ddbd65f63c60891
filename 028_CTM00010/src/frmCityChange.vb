''' <summary>
''' Re-derives each customer's city code, prefecture name and city name from the postal code and
''' writes any differences back to TblMfCustomer after a Yes/No confirmation. F5 or CmdBtn5 goes
''' through CmdExit_Click into P_Update. P_Update first loads the postal codes that map to more than
''' one city code into ObjStrCanNotGetCityCdPostNo, so that P_CheckCanNotGetCityCdPostNo can skip
''' them. It then reads every row and buffers one UPDATE per changed row, and runs them in one
''' transaction once the reader is closed. Progress is prepended to TextBox1 so the newest line is
''' on top, F12 closes the form, and Load and Resize keep the form at a scaled minimum size.
''' </summary>
Public Class frmCityChange
    ''' <summary>
    ''' Minimum width in pixels. Load sets it once as 730 times ComMjVariable.PubDblAdjustFactor,
    ''' and Resize enforces it.
    ''' </summary>
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer
    ''' <summary>
    ''' Postal codes excluded from conversion, refilled at the start of each P_Update run.
    ''' P_CheckCanNotGetCityCdPostNo scans it from index 1, so element 0 never counts as a match.
    ''' </summary>
    Private ObjStrCanNotGetCityCdPostNo() As String

    Private Sub frmCityChange_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Relies on KeyPreview, set in Load, so keys reach the form before the focused control. Only
    ''' unmodified F12 (close) and F5 (run the update) do anything, and every other F-key branch,
    ''' with or without Shift or Ctrl, is an empty case. F10 never arrives here because
    ''' ProcessCmdKey consumes it first.
    ''' </summary>
    Private Sub frmCityChange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyDownイベントストアドプロシージャ
        ' 機能      : 特殊キー押下をチェックする
        ' 返り値    : なし
        ' 機能説明  : キー押下をチェックする
        ' 備考      : フォームのKeyPreviewプロパティをtrueにしておくこと
        Dim intKeyCode As Short ' KeyCode値
        Dim intShift As Short   ' Shift値
        Dim intOpCode As Short  ' OpCode設定値

        intKeyCode = CShort(e.KeyCode) ' キーコードの取得
        ' KeyData keeps the modifier flags above the low 16 bits, so integer division by &H10000
        ' leaves only Shift, Ctrl and Alt. For example Shift+F5 gives 1, Ctrl+F5 gives 2 and plain
        ' F5 gives 0.
        intShift = CShort(e.KeyData \ &H10000) ' シフト値の取得
        ' Only Ctrl alone selects the Ctrl branch. Ctrl+Shift falls into branch 0 with a nonzero
        ' shift value, and there it does nothing.
        If e.Modifiers = Keys.Control Then
            intOpCode = 1
        Else
            intOpCode = 0
        End If

        Select Case intOpCode
            Case 0
                Select Case intShift
                    Case 0
                        Select Case intKeyCode
                            Case System.Windows.Forms.Keys.F12
                                CmdExit_Click(CmdExit, e)
                            Case System.Windows.Forms.Keys.F5
                                ' Passing CmdBtn5 as the sender makes CmdExit_Click take its
                                ' confirmation-and-update branch, exactly as a click on that
                                ' button would.
                                CmdExit_Click(CmdBtn5, e)
                            Case System.Windows.Forms.Keys.F1
                            Case System.Windows.Forms.Keys.F2
                            Case System.Windows.Forms.Keys.F3
                            Case System.Windows.Forms.Keys.F4
                            Case System.Windows.Forms.Keys.F6
                            Case System.Windows.Forms.Keys.F7
                            Case System.Windows.Forms.Keys.F8
                            Case System.Windows.Forms.Keys.F9
                            Case System.Windows.Forms.Keys.F10
                            Case System.Windows.Forms.Keys.F11
                        End Select
                    Case Else
                        Select Case intKeyCode
                            Case System.Windows.Forms.Keys.F1
                            Case System.Windows.Forms.Keys.F2
                            Case System.Windows.Forms.Keys.F3
                            Case System.Windows.Forms.Keys.F4
                            Case System.Windows.Forms.Keys.F5
                            Case System.Windows.Forms.Keys.F6
                        End Select
                End Select
                'システムコントロール
            Case Else
                Select Case intKeyCode
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9
                    Case System.Windows.Forms.Keys.F10
                End Select
                'カスタムコントロール
        End Select

    End Sub

    Private Sub frmCityChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        KeyPreview = True
        ' The scaled product is converted to Integer. For example a factor of 1.5 gives a minimum
        ' of 1095 by 750.
        ObjIntMinWidth = 730 * ComMjVariable.PubDblAdjustFactor
        ObjIntMinHeight = 500 * ComMjVariable.PubDblAdjustFactor
        ' 最小サイズ設定
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight

        Me.Text = "公共団体名一括変換" & Space(1) & MjComFileCtrl.P_GetVersion(0)
        Me.KeyPreview = True
        Me.lblInfo.Text = "F5で顧客マスタデータの郡市区町村名を郵便番号辞書から再設定します。"
        Me.lblInfo.ForeColor = Color.Blue
        Me.TextBox1.Text = ""

    End Sub

    Private Sub frmCityChange_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' 最小サイズ設定
        On Error Resume Next
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Serves both buttons and the F5/F12 keys, choosing the action by the sender's Name. The
    ''' update branch asks first, and on No it only reports the cancellation. During P_Update the
    ''' form is disabled with a wait cursor, and it is re-enabled afterwards whatever P_Update
    ''' returns.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click, CmdBtn5.Click
        Dim objButton As Button
        objButton = CType(sender, Button)
        Select Case objButton.Name
            Case CmdBtn5.Name
                If Not ComMjMsgBox.P_MsgYorN("変更処理を開始します。" & vbCrLf & "よろしいですか？", 0, 1) Then
                    Me.lblInfo.Text = "中止しました。"
                    Exit Sub
                End If
                Me.Enabled = False
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                P_Update()
                Me.Enabled = True
                System.Windows.Forms.Cursor.Current = Cursors.Default
            Case CmdExit.Name
                Me.Close()
        End Select
    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    ''' <summary>
    ''' Runs before KeyDown. Returning True for F10 consumes the key, so the base form's default F10
    ''' handling never happens, while every other key takes the normal path.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function


    ''' <summary>
    ''' Returns True when nothing needed changing or all updates were committed, and False after a
    ''' read error or a failed UPDATE. Works in two phases: the read loop only collects UPDATE text
    ''' into StrSqlUp, and the statements run after the reader is closed.
    ''' </summary>
    Private Function P_Update() As Boolean
        P_Update = False
        Me.lblInfo.Text = "設定処理中です。"
        Me.lblInfo.ForeColor = Color.Blue
        Me.TextBox1.Text = "---------------------------------------------------" & vbCrLf & Me.TextBox1.Text
        ' Lets the label and log repaint while the form is disabled, since the work runs on the UI
        ' thread.
        System.Windows.Forms.Application.DoEvents()

        Dim StrTable As String = "TblMfCustomer"   'テーブル名
        Dim IntRecordNum As Integer
        Dim IntRecordNumUpDate As Integer
        Dim IntRecordNumUpSql As Integer = 0
        ' Starts with one element. Entries are filled from index 1 because the counter is
        ' incremented before each ReDim Preserve, so index 0 stays unused.
        Dim StrSqlUp(IntRecordNumUpSql) As String

        Dim StrSearchPostNo As String
        Dim StrOldPrefName As String
        Dim StrOldCityName As String
        Dim IntCityCd As Integer
        Dim StrNewPrefName As String
        Dim StrNewCityName As String
        Dim tmp() As String
        Dim StrTableArgCityCd As String
        Dim IntCanNotGetCityCdPostNo As Integer
        Dim BlnCanNotGetPostNo As Boolean

        Dim StrSQL As String
        Dim StrColumn As String
        Dim StrFrom As String
        Dim StrWhere As String

        '郵便番号一覧の取得(郵便番号への変更では処理対象外パターン)
        ReDim ObjStrCanNotGetCityCdPostNo(0)
        ' The count returned here decides whether each row is checked against the exclusion list.
        ' When it is 0, that check is skipped for every row.
        IntCanNotGetCityCdPostNo = MjComTranslator.P_TransPostNoGetCanNotGetCityCdPostNo(ObjStrCanNotGetCityCdPostNo)
        Me.TextBox1.Text = "同一郵便番号で異なる公共団体コードが複数存在する為に処理不可能な郵便番号が" & IntCanNotGetCityCdPostNo & "件あります。" & vbCrLf & Me.TextBox1.Text
        Me.TextBox1.Text = "読込処理開始" & vbCrLf & Me.TextBox1.Text
        System.Windows.Forms.Application.DoEvents()
        '公共団体コードへの変更で、「同一郵便番号で異なる公共団体コードが存在する為に変換不能なデータへの対処」を対応するまで処理追加

        StrColumn = "SELECT CustomerCd, PostNo, CityCd, PrefName, CityName "
        StrFrom = "FROM TblMfCustomer "
        StrWhere = "WHERE(PostNo <> '') and (PostNo Is Not Null) "

        StrSQL = StrColumn & StrFrom & StrWhere

        Dim cmdRead As OleDb.OleDbCommand = Nothing
        Dim reader As OleDb.OleDbDataReader = Nothing
        Try
            cmdRead = New OleDb.OleDbCommand(StrSQL, ComMjOLE.PubCnDat)
            reader = cmdRead.ExecuteReader
            Do While reader.Read()

                IntRecordNum = IntRecordNum + 1
                '郵便番号一覧の取得(公共団体コードへの変更では処理対象外パターン)
                If IntCanNotGetCityCdPostNo > 0 Then
                    BlnCanNotGetPostNo = P_CheckCanNotGetCityCdPostNo(Trim(reader("PostNo").ToString & ""))
                Else
                    BlnCanNotGetPostNo = False
                End If

                If BlnCanNotGetPostNo = False Then
                    StrSearchPostNo = Trim(reader("PostNo").ToString & "")
                    ' A city code of 0 means no code was found, and such rows are left untouched.
                    IntCityCd = MjComTranslator.P_GetTransPostNoPrefCityCd(StrSearchPostNo)
                    '公共団体コードがあるなら
                    If IntCityCd <> 0 Then
                        StrOldPrefName = Trim(reader("PrefName").ToString & "")
                        StrOldCityName = Trim(reader("CityName").ToString & "")
                        ' The lookup result is split on tabs, with the prefecture first and the
                        ' city second, so a value "A<tab>B" yields prefecture A and city B. A
                        ' blank result, or one with fewer than two fields, keeps the stored names.
                        ' In that case only a changed city code can trigger an update.
                        StrTableArgCityCd = MjComTranslator.P_GetTransCity(IntCityCd.ToString, 1)
                        If Trim(StrTableArgCityCd & "") <> "" Then
                            tmp = StrTableArgCityCd.Split(vbTab)
                            If UBound(tmp) >= 1 Then
                                StrNewPrefName = tmp(0)
                                StrNewCityName = tmp(1)
                            Else
                                StrNewPrefName = StrOldPrefName
                                StrNewCityName = StrOldCityName
                            End If
                        Else
                            StrNewPrefName = StrOldPrefName
                            StrNewCityName = StrOldCityName
                        End If
                        '公共団体コードが違う or 都道府県 or 市区町村名が違う
                        If Trim(reader("CityCd").ToString & "") <> IntCityCd.ToString _
                            Or Trim(reader("PrefName").ToString & "") <> StrNewPrefName _
                            Or Trim(reader("CityName").ToString & "") <> StrNewCityName Then

                            ' A row is queued when any of the three values differs after trimming.
                            ' The city code is compared as text, so a stored "13101" matches a
                            ' lookup of 13101.
                            IntRecordNumUpDate = IntRecordNumUpDate + 1

                            ReDim Preserve StrSqlUp(IntRecordNumUpDate)
                            StrSqlUp(IntRecordNumUpDate) = "UPDATE  " & StrTable & " "
                            StrSqlUp(IntRecordNumUpDate) = StrSqlUp(IntRecordNumUpDate) & "SET CityCD=" & IntCityCd & " "
                            ' Text values pass through P_GetForDbSetString before being wrapped in
                            ' single quotes. CityCD and CustomerCd are written unquoted as
                            ' numbers.
                            StrSqlUp(IntRecordNumUpDate) = StrSqlUp(IntRecordNumUpDate) & ", PrefName='" & MjComStringProc.P_GetForDbSetString(StrNewPrefName) & "' "
                            StrSqlUp(IntRecordNumUpDate) = StrSqlUp(IntRecordNumUpDate) & ", CityName='" & MjComStringProc.P_GetForDbSetString(StrNewCityName) & "' "
                            StrSqlUp(IntRecordNumUpDate) = StrSqlUp(IntRecordNumUpDate) & ", UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "' "
                            StrSqlUp(IntRecordNumUpDate) = StrSqlUp(IntRecordNumUpDate) & ", UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(ComMjVariable.PubStrUserId & Space(1))) & "' "
                            StrSqlUp(IntRecordNumUpDate) = StrSqlUp(IntRecordNumUpDate) & "WHERE (CustomerCd=" & Trim(reader("CustomerCd").ToString) & ") "

                        End If
                    End If
                End If
            Loop
            reader.Close()
            reader = Nothing
        Catch objException As Exception
            '例外が発生した時の処理
            ComMjMsgBox.S_MsgBox(objException.Message.ToString & vbCrLf & "P_Update strSql=" & StrSQL, "S", 1)
            Me.lblInfo.Text = "エラー終了しました。"
            Me.lblInfo.ForeColor = Color.Red
            Exit Function
        Finally
            If reader IsNot Nothing Then
                reader.Close()
                reader = Nothing
            End If
            If cmdRead IsNot Nothing Then cmdRead.Dispose()
        End Try

        Me.TextBox1.Text = "読込処理終了" & vbCrLf & Me.TextBox1.Text
        Me.TextBox1.Text = "読込件数=" & IntRecordNum & " 変更対象件数=" & IntRecordNumUpDate & vbCrLf & Me.TextBox1.Text
        ' If no row differs, no transaction is opened and the run counts as a success.
        If IntRecordNumUpDate = 0 Then
            Me.TextBox1.Text = "処理終了" & vbCrLf & Me.TextBox1.Text
            P_Update = True
            Me.lblInfo.Text = "設定処理対象データはありませんでした。"
            Me.lblInfo.ForeColor = Color.Blue
            Exit Function
        End If

        Me.TextBox1.Text = "変更処理開始" & vbCrLf & Me.TextBox1.Text
        System.Windows.Forms.Application.DoEvents()
        Dim tran As OleDb.OleDbTransaction
        'トランザクション開始
        tran = ComMjOLE.PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        Dim IntErr As Integer
        Dim IntCommit As Integer
        For IntRecordNum = 1 To IntRecordNumUpDate
            Try
                ' Each statement gets its own command bound to the transaction. The first failure
                ' logs the SQL and the message and stops the loop, so later statements are never
                ' executed.
                Dim command As OleDb.OleDbCommand = New OleDb.OleDbCommand(StrSqlUp(IntRecordNum), ComMjOLE.PubCnDat)
                command.Transaction = tran
                command.ExecuteNonQuery()
                command.Dispose()
                IntCommit = IntCommit + 1
            Catch objException As Exception
                IntErr = IntErr + 1
                Me.TextBox1.Text = "エラーが発生しました。　処理を終了します。" & vbCrLf & Me.TextBox1.Text
                Me.TextBox1.Text = "SQL=" & StrSqlUp(IntRecordNum) & vbCrLf & Me.TextBox1.Text
                Me.TextBox1.Text = "CTM00010:frmCityChange:Update" & vbCrLf & Me.TextBox1.Text
                Me.TextBox1.Text = objException.Message.ToString & vbCrLf & Me.TextBox1.Text
                Me.lblInfo.Text = "エラー終了しました。"
                Me.lblInfo.ForeColor = Color.Red
                Exit For
            End Try
        Next
        ' Commits only when at least one UPDATE ran and none failed. The loop always runs at least
        ' once here, so any other outcome is a failure: it rolls back every earlier success and
        ' returns False.
        If IntCommit > 0 And IntErr = 0 Then
            'コミット
            tran.Commit()
            Me.TextBox1.Text = "変更処理終了" & vbCrLf & Me.TextBox1.Text
            Me.lblInfo.Text = "設定処理が終了しました。 F12で前の画面に戻って下さい。"
            Me.lblInfo.ForeColor = Color.Blue
            P_Update = True
        Else
            '明示してロールバック
            tran.Rollback()
        End If
        tran.Dispose()

    End Function

    '******************************************************************************
    '処理概要   :郵便番号一覧の実情報取得(公共団体コードへの変更では処理対象外パターン)
    '関 数 名   :Function P_CheckCanNotGetCityCdPostNo(ByVal InStrPostNo As String) As Boolean
    '戻 り 値   :True:対象外/False:対象
    '******************************************************************************
    Private Function P_CheckCanNotGetCityCdPostNo(ByVal InStrPostNo As String) As Boolean
        '変換処理）(i)特定パターン郵便番号退避エリア数分ループする。
        P_CheckCanNotGetCityCdPostNo = False
        Dim IntStrCanNotGetPostNo As Integer
        ' A linear scan from index 1 that matches exact strings. The caller passes a trimmed
        ' postal code, so stored entries must be in that form to match, and a list holding only
        ' element 0 never matches.
        For IntStrCanNotGetPostNo = 1 To UBound(ObjStrCanNotGetCityCdPostNo)
            If InStrPostNo = ObjStrCanNotGetCityCdPostNo(IntStrCanNotGetPostNo) Then
                P_CheckCanNotGetCityCdPostNo = True
                Exit For
            End If
        Next
    End Function

End Class
