' Recomputes the city code, prefecture name and city name of every customer row that has a postal
' number, using the postal dictionary, and writes back only the rows whose values differ. F5, as a
' key or a button, asks for confirmation and then runs P_Update. P_Update first loads the postal
' numbers that map to more than one city code. It then reads all customers with one reader,
' building an UPDATE statement for each changed row in an array, and closes the reader. Finally it
' runs those statements inside a single transaction on the shared connection PubCnDat. Progress
' lines are prepended to TextBox1 so the newest line is on top, and lblInfo shows the outcome; F12
' closes the form and F10 is absorbed in ProcessCmdKey.
Imports System.Data.OleDb

Public Class frmCityChange

    ''' <summary>
    ''' Minimum form width, computed in Load from a base of 730 scaled by PubDblAdjustFactor and
    ''' enforced in Resize.
    ''' </summary>
    Private ObjIntMinWidth As Integer                  '=====> frmのWidthMin 
    ''' <summary>
    ''' Minimum form height, computed in Load from a base of 500 with the same scale factor and
    ''' enforced in Resize.
    ''' </summary>
    Private ObjIntMinHeight As Integer                 '=====> frmのHeightMin 
    ''' <summary>
    ''' Reset and filled by the translator call at the start of P_Update;
    ''' P_CheckCanNotGetCityCdPostNo compares entries from index 1 upward, so element 0 is never
    ''' looked at.
    ''' </summary>
    Private ObjStrCanNotGetCityCdPostNo() As String    '=====> 同一郵便番号で異なる公共団体コードが複数存在する為に処理不可能な郵便番号

    '***************************************************************
    '機能        : 画面クローズイベント（フォームの後始末）
    '返り値      : なし
    '機能説明    : 画面クローズに伴う後始末を行う
    '備考        : 
    '***************************************************************
    Private Sub frmCityChange_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '-------------------------------------------------------------------------------------------------------
        'この画面を閉じた時、フォームの破棄をすることで例外エラーを解消する。
        Me.Dispose()
        '-------------------------------------------------------------------------------------------------------
    End Sub

    '***************************************************************
    '機能        : キー押下イベント（キー取得と採用・回避）
    '返り値      : なし
    'e.Modifiers 0=イベントなし 1=Ctrlイベントあり 4=Altイベントあり
    'e.KeyData   0=イベントなし 1048576=Ctrlイベント 2097152=Altイベント
    '機能説明    : 画面のキー押下を取得し関連する特殊キーならキーを回避
    '備考        : 
    '***************************************************************
    Private Sub frmCityChange_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '-------------------------------------------------------------------------------------------------------
        'キーの入力取得
        Dim PsIntKeyCd As Short = CShort(e.KeyCode)   '第一キーの取得
        ' Modifier flags of KeyData lie above the low 16 bits, so integer division by 65536 gives
        ' 0 only when no Shift, Ctrl or Alt is held; e.g. Shift+F5 gives 65536+116, which divides
        ' to 1 and sends F5 to the second Select, where it does nothing.
        Dim PsIntKeyDt As Short = e.KeyData \ 65536   '第２キーの有無

        'ctrl,altイベントの有無
        Dim PsIntKeyAct As Short
        ' Modifiers must equal Control exactly, so Ctrl combined with Shift or Alt leaves
        ' PsIntKeyAct at 0 and reaches the second Select below through a nonzero PsIntKeyDt
        ' instead.
        If e.Modifiers = Keys.Control Then
            PsIntKeyAct = 1
        Else
            PsIntKeyAct = 0
        End If

        '第２キーなし
        If PsIntKeyAct = 0 Then
            ' Only a bare function key with no modifier reaches the two actions in this file: F5
            ' runs the update and F12 closes the form.
            If PsIntKeyDt = 0 Then
                Select Case PsIntKeyCd
                    Case Keys.F1
                        '----------
                        '
                        '----------
                    Case Keys.F2
                        '----------
                        '
                        '----------
                    Case Keys.F3
                        '----------
                        '
                        '----------
                    Case Keys.F4
                        '----------
                        '
                        '----------
                    Case Keys.F5
                        ' Passing CmdBtn5 as sender makes CmdExit_Click take its F5 branch,
                        ' because that handler dispatches on the sender's Name, so the key and the
                        ' button share one confirmation and update path.
                        Call CmdExit_Click(CmdBtn5, e)   '変更処理イベント
                    Case Keys.F6
                        '----------
                        '
                        '----------
                    Case Keys.F7
                        '----------
                        '
                        '----------
                    Case Keys.F8
                        '----------
                        '
                        '----------
                    Case Keys.F9
                        '----------
                        '
                        '----------
                    Case Keys.F10
                        '----------
                        '
                        '----------
                    Case Keys.F11
                        '----------
                        '
                        '----------
                    Case Keys.F12
                        ' Passing CmdExit as sender selects the close branch of the same shared
                        ' handler.
                        Call CmdExit_Click(CmdExit, e)   '閉じる
                End Select
            Else
                Select Case PsIntKeyCd
                    Case Keys.F1
                        '----------
                        '
                        '----------
                    Case Keys.F2
                        '----------
                        '
                        '----------
                    Case Keys.F3
                        '----------
                        '
                        '----------
                    Case Keys.F4
                        '----------
                        '
                        '----------
                    Case Keys.F5
                        '----------
                        '
                        '----------
                    Case Keys.F6
                        '----------
                        '
                        '----------
                End Select
            End If
            '----------------------------------------------------------------
            'ctrlイベントとキーまたは他イベントとキーがある場合
        Else
            ' Ctrl with an F key lands here, and no case in this Select runs any code, so Ctrl+F5
            ' or Ctrl+F12 neither updates nor closes.
            Select Case PsIntKeyCd
                Case Keys.F11
                    '--------------
                    '
                    '--------------
                Case Keys.F12
                    '--------------
                    '
                    '--------------

                Case Keys.F1
                    '--------------
                    '
                    '--------------
                Case Keys.F2
                    '--------------
                    '
                    '--------------
                Case Keys.F3
                    '--------------
                    '
                    '--------------
                Case Keys.F4
                    '--------------
                    '
                    '--------------
                Case Keys.F5
                    '--------------
                    '
                    '--------------
                Case Keys.F6
                    '--------------
                    '
                    '--------------
                Case Keys.F7
                    '--------------
                    '
                    '--------------
                Case Keys.F8
                    '--------------
                    '
                    '--------------
                Case Keys.F9
                    '--------------
                    '
                    '--------------
                Case Keys.F10
                    '--------------
                    '
                    '--------------
            End Select
        End If
        '-------------------------------------------------------------------------------------------------------
    End Sub

    '***************************************************************
    '機能        : 画面初期表示処理（起動時処理）
    '返り値      : なし
    '機能説明    : 画面が最初に開かれる際の初期処理（キー扱い方）をセット
    '備考        : 
    '***************************************************************
    Private Sub frmCityChange_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------------------------------------
        'キープレビュー
        Me.KeyPreview = True
        '-------------------------------------------------------------------------------------------------------
        ObjIntMinWidth = CInt(730 * PubDblAdjustFactor)
        ' Base size 730×500 is scaled by the shared factor; e.g. a factor of 1.5 gives a minimum
        ' of 1095×750, and CInt rounds half values to the nearest even number.
        ObjIntMinHeight = CInt(500 * PubDblAdjustFactor)
        '-------------------------------------------------------------------------------------------------------
        'フォームサイズ初期化
        Me.Width = ObjIntMinWidth
        ' Setting the size fires Resize, which then finds both values already at the minimum and
        ' changes nothing.
        Me.Height = ObjIntMinHeight
        '-------------------------------------------------------------------------------------------------------
        'フォームのタイトルをセット
        Me.Text = "公共団体名一括変換" & Space(1) & MjComFileCtrl.P_GetVersion(0)
        '-------------------------------------------------------------------------------------------------------
        'キープレビュー
        Me.KeyPreview = True
        '-------------------------------------------------------------------------------------------------------
        '
        lblInfo.Text = "F5で顧客マスタデータの郡市区町村名を郵便番号辞書から再設定します。"
        ' The label starts blue; P_Update turns it red on a read or update error and keeps it blue
        ' for normal outcomes.
        lblInfo.ForeColor = Color.Blue
        ' The log is emptied only when the form loads, so the messages of several F5 runs stack
        ' up, with the latest run on top.
        TextBox1.Text = ""
        '-------------------------------------------------------------------------------------------------------
    End Sub

    '***************************************************************
    '機能        : リサイズ処理
    '返り値      : なし
    '機能説明    : フォームリサイズ処理
    '備考        : 
    '***************************************************************
    Private Sub frmCityChange_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '-------------------------------------------------------------------------------------------------------
        On Error Resume Next          'エラー発生時処理続行
        '-------------------------------------------------------------------------------------------------------
        'フォームのサイズ調整
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        ' Raising Width or Height here fires Resize again, but the second pass finds the size at
        ' the minimum and stops, so no loop results; On Error Resume Next lets a failed assignment
        ' pass silently.
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight
        '-------------------------------------------------------------------------------------------------------
        On Error GoTo 0               'エラー復帰
        '-------------------------------------------------------------------------------------------------------
    End Sub

    '***************************************************************
    '機能        : 終了ボタン処理、ファンクションボタン処理
    '返り値      : なし
    '機能説明    : フォームのボタンイベント処理を行う
    '備考        : 
    '***************************************************************
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click, CmdBtn5.Click
        '-------------------------------------------------------------------------------------------------------
        '押されたボタンで分岐
        'ファンクションキー
        Select Case DirectCast(sender, Button).Name
            ' Both the F5 button and the F5 key path arrive here through the sender's Name.
            Case CmdBtn5.Name   'F5
                ' Declining the prompt leaves the data untouched and only reports the cancellation
                ' on the label.
                If Not ComMjMsgBox.P_MsgYorN("変更処理を開始します。" & vbCrLf & "よろしいですか？", 0, 1) Then
                    lblInfo.Text = "中止しました。"
                    Exit Sub
                End If
                'コントロールの使用を禁止し、処理中のカーソルに設定 
                Me.Enabled = False
                ' The whole form is disabled while P_Update runs, so neither a second F5 nor F12
                ' can start during the update; P_Update shows its own outcome on lblInfo and
                ' TextBox1, and its Boolean result is not used here.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                '-------------------------
                Call P_Update()
                '-------------------------
                Me.Enabled = True
                ' Controls and the normal cursor come back once P_Update returns.
                System.Windows.Forms.Cursor.Current = Cursors.Default

            Case CmdExit.Name   'F12

                ' Closing raises FormClosed, whose handler disposes the form.
                Me.Close()
        End Select
        '-------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Called only from ProcessCmdKey when F10 is pressed; it has no body, so F10 has no effect on
    ''' this form.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

    End Sub

    '********************************************************************************
    '機能        : 処理事項（画面項目セット）
    '返り値      : なし
    '機能説明    : 
    '引数        : 
    '備考        : 
    '********************************************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As Keys) As Boolean
        '-----------------------------------------------------------------------------
        If keyData = Keys.F10 Then
            ' Returning True marks F10 as handled, so it reaches neither KeyDown nor the default
            ' key processing of the base form.
            Call S_CmdF10KeyRun()
            Return True
        End If
        '-----------------------------------------------------------------------------
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '------------------------------------------------------------------------------
    '機能        : 更新処理
    '------------------------------------------------------------------------------
    Private Function P_Update() As Boolean
        '-------------------------------------------------------------------------------------------------------
        P_Update = False
        ' Returns True when no row needs changing or when every collected UPDATE ran and was
        ' committed; it stays False after a read error or a failed UPDATE, and the counters below
        ' start at 0.
        Dim LngCnt As Integer           'カウント用
        Dim LngCntErr As Integer        'カウント用(エラーカウント)
        Dim LngCntUpd As Integer        'カウント用(更新件数カウント)
        lblInfo.Text = "設定処理中です。"
        lblInfo.ForeColor = Color.Blue
        ' A dashed separator is prepended first, so each run's messages sit below it in the
        ' newest-first log.
        TextBox1.Text = "---------------------------------------------------" & vbCrLf & TextBox1.Text
        ' The work runs on the UI thread, so DoEvents lets the label and log repaint before the
        ' long read starts.
        Application.DoEvents()          '処理を渡す
        '--Read用------------------------------------------------------------------
        Dim LngCnt2 As Integer          'カウント用
        Dim StrSelectTable1 As String
        Dim StrSelectColum As String
        Dim StrSelectCondition As String
        Dim StrSql As String
        '--Update用----------------------------------------------------------------
        Dim StrArySql() As String
        Dim LngCntSql As Integer        'カウント用
        '--------------------------------------------------------------------------
        Dim LngRtn As Integer

        '#### 2020 09 04 START UPDATE 郵便番号兼用対応 #####################################
        Dim StrSplitData() As String   'テーブル定義取得時設定用(配列)
        '#### 2020 09 04 END   UPDATE 郵便番号兼用対応 #####################################

        Dim objOleDbCmd As OleDbCommand              'Command
        Dim objOleDbTrn As OleDbTransaction          'トランザクション
        Dim objOleDbRd As OleDbDataReader
        Dim StrCityNm As String
        Dim StrPrefNm As String
        '-------------------------------------------------------------------------------------------------------
        '処理項目初期化
        StrSelectTable1 = "TblMfCustomer"                          '読み込み元テーブル１
        'パラメータ取得
        LngCntSql = 0                                              'カウント初期化
        ' Index 0 of the statement array is never filled: LngCntSql is incremented before each
        ' store, so statements occupy 1..LngCntSql, and the execute loop below walks the same
        ' range.
        ReDim StrArySql(LngCntSql)                                 '更新SQL保存用
        ' Reset on each run so a list from an earlier run is not reused; the translator returns
        ' the number of such postal numbers, and that count decides below whether the list is
        ' searched at all.
        ObjStrCanNotGetCityCdPostNo = New String(0) {}             '同一郵便番号で異なる公共団体コードが複数存在する為に処理不可能な郵便番号
        LngRtn = MjComTranslator.P_TransPostNoGetCanNotGetCityCdPostNo(ObjStrCanNotGetCityCdPostNo)
        TextBox1.Text = "同一郵便番号で異なる公共団体コードが複数存在する為に処理不可能な郵便番号が" & LngRtn & "件あります。" & vbCrLf & TextBox1.Text
        'Read処理
        TextBox1.Text = "読込処理開始" & vbCrLf & TextBox1.Text
        Application.DoEvents()          '処理を渡す
        '-------------------------------------------------------------------------------------
        StrSelectColum = "SELECT CustomerCd, PostNo, CityCd, PrefName, CityName "
        StrSelectTable1 = "FROM TblMfCustomer "
        ' Rows whose postal number is empty or null are never read, so their city data stays as it
        ' is.
        StrSelectCondition = "WHERE(PostNo <> '') and (PostNo Is Not Null) "
        StrSql = StrSelectColum & _
                 StrSelectTable1 & _
                 StrSelectCondition
        Try
            Dim LngCityCd As Integer
            Dim BlnCanNot As Boolean
            Dim StrPostNo As String
            '-------------------------------------------------------------------------------------
            objOleDbCmd = New OleDbCommand(StrSql, PubCnDat)           'Dataオブジェクトの設定
            ' The reader holds the connection only for this loop; each change is kept as SQL text
            ' and executed only after the reader is closed, so the reader and the UPDATE commands
            ' never use PubCnDat at the same time.
            objOleDbRd = objOleDbCmd.ExecuteReader
            '-------------------------------------------------------------------------------------
            '読み込み件数カウント指定数カウント
            LngCnt2 = 0                                        '読込件数カウント初期化
            Do Until objOleDbRd.Read = False
                LngCnt2 = LngCnt2 + 1
                ' When the translator reported no ambiguous postal numbers (LngRtn 0 or less), the
                ' search is skipped and every row is processed.
                If LngRtn > 0 Then
                    BlnCanNot = P_CheckCanNotGetCityCdPostNo(Trim(objOleDbRd.Item("PostNo").ToString & ""))
                Else
                    BlnCanNot = False
                End If
                '----------------------------------------------------------------------------------------------------------------------
                If BlnCanNot = False Then
                    ' A result of 0 means the postal number gave no usable city code, and the row
                    ' is left unchanged.
                    LngCityCd = MjComTranslator.P_GetTransPostNoPrefCityCd(Trim(objOleDbRd.Item("PostNo").ToString & ""))
                    If LngCityCd <> 0 Then
                        ' The row's current names are the fallback: if the lookup below yields
                        ' fewer than two tab-separated fields, the names compare equal and only a
                        ' different city code can cause an update.
                        StrPrefNm = Trim(objOleDbRd.Item("PrefName").ToString & "")
                        StrCityNm = Trim(objOleDbRd.Item("CityName").ToString & "")
                        ' StrPostNo is reused here to hold the tab-separated text returned for the
                        ' city code, not a postal number.
                        StrPostNo = MjComTranslator.P_GetTransCity(LngCityCd.ToString, 1)
                        If Trim(StrPostNo & "") <> "" Then
                            ' Example: a returned text "A<tab>B" splits into two elements, UBound
                            ' is 1, so A becomes the prefecture name and B the city name; any
                            ' further fields are ignored.
                            StrSplitData = StrPostNo.Split(Chr(9))
                            If UBound(StrSplitData) >= 1 Then
                                StrPrefNm = StrSplitData(0)
                                StrCityNm = StrSplitData(1)
                            End If
                        End If
                        ' A row is changed when any of the three stored values differs after
                        ' trimming, compared as text; e.g. a stored CityCd of "0" against a
                        ' looked-up 1234 differs, while trailing spaces in stored names are
                        ' ignored.
                        If Trim(objOleDbRd.Item("CityCd").ToString & "") <> LngCityCd.ToString _
                        Or Trim(objOleDbRd.Item("PrefName").ToString & "") <> StrPrefNm _
                        Or Trim(objOleDbRd.Item("CityName").ToString & "") <> StrCityNm Then
                            '-------------------------------------------------------------------------------------
                            LngCntSql = LngCntSql + 1
                            ' ReDim Preserve grows the array by one for each changed row and keeps
                            ' the statements already stored.
                            ReDim Preserve StrArySql(LngCntSql)
                            ' CityCD and CustomerCd are inserted unquoted as numbers; the names
                            ' and the user id pass through P_GetForDbSetString before being placed
                            ' inside quotes, and UpdateDay takes the text from P_GetDayOfNow(1).
                            StrArySql(LngCntSql) = _
                            "UPDATE  TblMfCustomer " & _
                            "SET CityCD=" & LngCityCd & " " & _
                            ", PrefName='" & MjComStringProc.P_GetForDbSetString(StrPrefNm) & "' " & _
                            ", CityName='" & MjComStringProc.P_GetForDbSetString(StrCityNm) & "' " & _
                            ", UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "' " & _
                            ", UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' " & _
                            "WHERE (CustomerCd=" & Trim(objOleDbRd.Item("CustomerCd").ToString) & ") "
                            '-------------------------------------------------------------------------------------
                        End If
                    End If
                    '----------------------------------------------------------------------------------------------------------------------
                End If
                '----------------------------------------------------------------------------------------------------------------------
            Loop
            ' Closed and set to Nothing on success so the Finally block does not close it a second
            ' time.
            objOleDbRd.Close()
            objOleDbRd = Nothing
        Catch exp As Exception
            Dim strErrMsg As String
            ' The SQL text is added to the message so the user sees which query failed.
            strErrMsg = exp.Message.ToString & vbCrLf & "P_Update strSql=" & StrSql
            Call ComMjMsgBox.S_MsgBox(strErrMsg, "S", 1)
            lblInfo.Text = "エラー終了しました。"
            lblInfo.ForeColor = Color.Red
            ' Exit Function still runs the Finally block, which closes the reader and disposes the
            ' command; nothing has been written yet, so a read error leaves the table unchanged.
            Exit Function
        Finally
            If objOleDbRd IsNot Nothing Then
                objOleDbRd.Close()
                objOleDbRd = Nothing
            End If
            If objOleDbCmd IsNot Nothing Then objOleDbCmd.Dispose()
        End Try
        TextBox1.Text = "読込処理終了" & vbCrLf & TextBox1.Text                           '<<メッセージ>>
        ' The read count includes rows skipped for an ambiguous or unknown postal number, so it
        ' can be larger than the change count.
        TextBox1.Text = "読込件数=" & LngCnt2 & " 変更対象件数=" & LngCntSql & vbCrLf & TextBox1.Text                                   '<<メッセージ>>
        '----------------------------------------------------------------------
        If LngCntSql = 0 Then
            TextBox1.Text = "処理終了" & vbCrLf & TextBox1.Text                            '<<メッセージ>>
            ' Needing no change counts as success, and no transaction is opened.
            P_Update = True
            lblInfo.Text = "設定処理対象データはありませんでした。"
            lblInfo.ForeColor = Color.Blue
            Exit Function
        End If
        '-----------------------------------------------------------------------
        TextBox1.Text = "変更処理開始" & vbCrLf & TextBox1.Text                           '<<メッセージ>>
        Application.DoEvents()                                          '処理を渡す
        'Tran開始
        objOleDbTrn = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Dim SqlCommand As OleDbCommand
        ' Statements execute in the order they were collected, starting at index 1.
        For LngCnt = 1 To LngCntSql
            Try
                SqlCommand = New OleDbCommand(StrArySql(LngCnt), PubCnDat)
                ' Each command must be enlisted in the open transaction before it can run on
                ' PubCnDat.
                SqlCommand.Transaction = objOleDbTrn
                SqlCommand.ExecuteNonQuery()
                SqlCommand.Dispose()
                LngCntUpd = LngCntUpd + 1
            Catch exc As Exception
                ' The first failure stops the loop; its message, SQL and location are prepended to
                ' the log, and the transaction is rolled back below.
                LngCntErr = LngCntErr + 1                           'エラーカウントを更新
                '---------------------------------
                TextBox1.Text = "エラーが発生しました。　処理を終了します。" & vbCrLf & TextBox1.Text     '<<メッセージ>>
                TextBox1.Text = "SQL=" & StrArySql(LngCnt) & vbCrLf & TextBox1.Text     '<<メッセージ>>
                TextBox1.Text = "CTM00010:frmCityChange:Update" & vbCrLf & TextBox1.Text     '<<メッセージ>>
                TextBox1.Text = exc.Message.ToString & vbCrLf & TextBox1.Text      '<<メッセージ>>
                lblInfo.Text = "エラー終了しました。"
                lblInfo.ForeColor = Color.Red
                '----------------------------------
                Exit For
            End Try
        Next LngCnt
        '-------------------------------------------------------------------------------------
        If LngCntUpd > 0 And LngCntErr = 0 Then
            'コミット
            objOleDbTrn.Commit()
            ' The commit happens only when at least one statement ran and none failed; otherwise
            ' the rollback discards every statement already executed, and P_Update returns False
            ' with the label left red.
            TextBox1.Text = "変更処理終了" & vbCrLf & TextBox1.Text                       '<<メッセージ>>
            lblInfo.Text = "設定処理が終了しました。 F12で前の画面に戻って下さい。"
            lblInfo.ForeColor = Color.Blue
            P_Update = True
        Else
            'ロールバック
            objOleDbTrn.Rollback()
        End If

        '--------------------------------
        objOleDbTrn.Dispose()
        '-------------------------------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Linear scan of the list filled in P_Update, returning True on the first exact match. The
    ''' caller passes a trimmed postal number, so an entry must equal that text exactly. When the
    ''' array has a single element, the loop runs zero times and the result is False.
    ''' </summary>
    Private Function P_CheckCanNotGetCityCdPostNo(ByVal InStrPostNo As String) As Boolean
        Dim LngCnt As Integer
        P_CheckCanNotGetCityCdPostNo = False
        For LngCnt = 1 To UBound(ObjStrCanNotGetCityCdPostNo)
            If InStrPostNo = ObjStrCanNotGetCityCdPostNo(LngCnt) Then
                P_CheckCanNotGetCityCdPostNo = True
                Exit Function
            End If
        Next
    End Function


End Class
