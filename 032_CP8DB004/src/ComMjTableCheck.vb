' Brings the main data database and the print database up to the current schema. Each entry
' function reads a stored version string and maps it to a step number. It then runs every upgrade
' step from that number onward, in order, and records a new version string in the a_Version table.
' Most steps and helpers check the matching open flag (PubBlnOpenModeData or
' PubBlnOpenModeDataPrtData), open the connection only when needed, and close only what they
' opened, so they work standalone or nested. Existence checks read OleDb schema tables so that
' steps can skip objects already present, and a False return from any step stops the chain.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module ComMjTableCheck
    '   機能      : 内部テーブル1のレイアウト確認、構築（全テーブル）
    '
    '   返り値    : True=正常終了,False=エラー
    '
    '   機能説明  : 各テーブルの存在をチェックする
    '               存在しない場合にはテーブルの作成を行う
    '
    '   備考      : Call時点で必ず「就職処理局」のデータベースがOPENされている事
    '---------------------------------------------------------------------------------------
    Public Function AP_CheckMdbTableAndLayout() As Boolean
        ' RtnBlnOK stays False until every required step and the version write have succeeded.
        ' BlnOpen records whether this function opened the connection, so that only then does it
        ' close it on the way out.
        Dim RtnBlnOK As Boolean
        Dim BlnOpen As Boolean

        ' DataBaseVersionKbn is the step number derived from the stored version string. A value of
        ' 0 means the string was not recognised, and then no step runs.
        Dim DataBaseVersionKbn As Integer
        Dim DataBaseVersion As String

        RtnBlnOK = False
        BlnOpen = False

        '//HACK: Mfデータベースの OPEN　をかける(VB6ではかけてなかった)
        If PubBlnOpenModeData = False Then
            ' The connection is opened only when it is not already open. On failure the function
            ' leaves before changing anything, returns False, and has nothing to close.
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpen = True
        End If

        ' P_GetTransDataBaseVersion supplies the stored version string, which is compared as text
        ' against the Case values below.
        DataBaseVersion = P_GetTransDataBaseVersion()

        '//HACK: 取得Dataに無好必プログラム起動により Date型型でない文字列が設定される場合あり
        If IsDate(DataBaseVersion) = False Then
            ' A string that IsDate rejects is treated as the oldest listed version. That gives
            ' step number 1, so every upgrade block below runs.
            DataBaseVersion = "2011/01/05"
        End If
        ' The match is an exact string comparison. A valid date that is not listed falls to Case
        ' Else and gives 0. The string written by P_Update_MdbVersion at the end is one such
        ' unlisted value.
        Select Case DataBaseVersion
            Case "2011/01/05"
                DataBaseVersionKbn = 1
            Case "2011/01/15"
                DataBaseVersionKbn = 2  '//P_001AddColumn_TblMfCustomer
            Case "2011/02/05"
                DataBaseVersionKbn = 3  '//P_004MakeTable_TblMfJibasekiHokenryoB
            Case "2011/02/28"
                DataBaseVersionKbn = 4 '//P_005MakeTable_1, P_005MakeTable_2
            Case "2011/03/15"
                DataBaseVersionKbn = 5    '//P_006DataAdd
            Case "2011/05/02"
                DataBaseVersionKbn = 6  '//P_007MakeTable
            Case "2011/06/09"
                DataBaseVersionKbn = 7  '//P_008AddIndex
            Case "2011/06/13"
                DataBaseVersionKbn = 8  '//P_009AddIndex
            Case "2011/07/12"
                DataBaseVersionKbn = 9  '//P_010AddTable
            Case "2011/07/25"
                DataBaseVersionKbn = 10  '//P_011AddIndex
            Case "2011/08/25"
                DataBaseVersionKbn = 11  '//P_012AddIndex
            Case "2011/11/29"
                DataBaseVersionKbn = 12  '//P_013DataChange
            Case "2011/12/15"
                DataBaseVersionKbn = 13  '//P_014AddColumn_TblMfCustomer
            Case "2012/07/10"
                DataBaseVersionKbn = 14  '//P_015DataAdd
            Case "2012/07/11"
                DataBaseVersionKbn = 15  '//P_016DataAdd
            Case "2012/07/13"
                DataBaseVersionKbn = 16  '//P_017AddColumnIndex_TblMfShohin
            Case "2012/12/07"
                DataBaseVersionKbn = 17  '//P_018AddColumn_TblDtShahanSubNotes
            Case "2013/03/28"
                DataBaseVersionKbn = 18  '//P_019DataChangeTblMfCommon
            Case Else
                DataBaseVersionKbn = 0
        End Select
        ' The blocks fall through cumulatively: each runs when the step number is at or below its
        ' threshold, so a database at number N runs every block from N upward. For example, number
        ' 16 runs P_017AddColumnIndex_TblMfShohin, P_018AddColumn_TblDtShahanSubNotes and
        ' P_019DataChangeTblMfCommon and then writes the version, while number 1 runs all of them.
        If DataBaseVersionKbn <> 0 Then
            ' This threshold has no work of its own. Number 1 simply continues into every later
            ' block.
            If DataBaseVersionKbn <= 1 Then
            End If
            If DataBaseVersionKbn <= 2 Then
                ' Any step that returns False jumps to the exit, skipping the remaining steps and
                ' the version write. The stored version then stays unchanged, so the same steps
                ' run again on the next call. Steps such as this one therefore check for existing
                ' columns and indexes before creating them.
                If Not P_001AddColumn_TblMfCustomer() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 3 Then
                If Not P_004MakeTable_TblMfJibasekiHokenryoB() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 4 Then
                ' Both calls share one threshold, and the second runs only if the first returned
                ' True.
                If Not P_005MakeTable_1() Then GoTo AP_CheckMdbTableAndLayout_Exit
                If Not P_005MakeTable_2() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 5 Then
                If Not P_006DataAdd() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 6 Then
                ' The two table steps for this threshold run in the order shown, and a failure in
                ' the first skips the second.
                If Not P_007MakeTable_1() Then GoTo AP_CheckMdbTableAndLayout_Exit
                If Not P_007MakeTable_2() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 7 Then
                If Not P_008AddIndex() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 8 Then
                If Not P_009AddIndex() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 9 Then
                ' P_010AddTableB runs only after P_010AddTable has succeeded, under the same
                ' threshold.
                If Not P_010AddTable() Then GoTo AP_CheckMdbTableAndLayout_Exit
                If Not P_010AddTableB() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 10 Then
                If Not P_011AddIndex() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 11 Then
                If Not P_012AddIndex() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 12 Then
                If Not P_013DataChange() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 13 Then
                If Not P_014AddColumn_TblMfCustomer() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 14 Then
                If Not P_015DataAdd() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 15 Then
                If Not P_016DataAdd() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 16 Then
                If Not P_017AddColumnIndex_TblMfShohin() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            If DataBaseVersionKbn <= 17 Then
                If Not P_018AddColumn_TblDtShahanSubNotes() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            ' Even the highest listed number, 18, still runs this last step before the version is
            ' written.
            If DataBaseVersionKbn <= 18 Then
                If Not P_019DataChangeTblMfCommon() Then GoTo AP_CheckMdbTableAndLayout_Exit
            End If
            ' The string written here is not one of the Case values above. Once it is stored,
            ' later calls map it to 0 and run no step. A new upgrade step therefore needs this
            ' string added as a Case with its threshold, and a newer string written here.
            If P_Update_MdbVersion("2013/06/20") = False Then
                GoTo AP_CheckMdbTableAndLayout_Exit
            End If
        End If

        ' This line is also reached when the step number is 0, so an unrecognised version counts
        ' as success with nothing changed.
        RtnBlnOK = True

AP_CheckMdbTableAndLayout_Exit:

        ' The connection is closed on both the success path and the failure path, but only when
        ' this function opened it.
        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If
        Return RtnBlnOK
    End Function

    '   機能      : 内部テーブル1のレイアウト確認、構築（全テーブル）
    '
    '   返り値    : True=正常終了,False=エラー
    '
    '   機能説明  : 各テーブルの存在をチェックする
    '               存在しない場合にはテーブルの作成を行う
    '
    '   備考      : Call時点で必ず「就職処理局」のデータベースがOPENされている事
    '---------------------------------------------------------------------------------------
    Public Function AP_PRT_CheckMdbTableAndLayout() As Boolean
        ' The variables play the same roles as in AP_CheckMdbTableAndLayout, here applied to the
        ' print database connection PubCnDatPrtData.
        Dim RtnBlnOK As Boolean
        Dim BlnOpen As Boolean
        Dim DataBaseVersionKbn As Integer
        Dim DataBaseVersion As String

        RtnBlnOK = False
        BlnOpen = False

        '//HACK: Mfデータベースの OPEN　をかける(VB6ではかけてなかった)
        If PubBlnOpenModeDataPrtData = False Then
            ' On open failure the message shows PubStrTmpFullName1, and control jumps to the exit.
            ' BlnOpen is still False there, so nothing is closed and False is returned.
            If Not P_JetMdbOpenDataMDBPrtData() Then
                S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" + vbCrLf + _
                  PubStrTmpFullName1, "S", 1)
                GoTo AP_PRT_CheckMdbTableAndLayout_Exit
            End If
            BlnOpen = True
        End If

        ' P_GetTransDataBaseVersionPRT reads the print database's own version string, which is
        ' independent of the main database's version.
        DataBaseVersion = P_GetTransDataBaseVersionPRT()

        '//HACK: 取得Dataに無好必プログラム起動により Date型型でない文字列が設定される場合あり
        If IsDate(DataBaseVersion) = False Then
            ' A string that IsDate rejects maps to the oldest print version, step 1, so both print
            ' steps run.
            DataBaseVersion = "2011/08/25"
        End If
        ' Only two print versions are recognised. Any other valid date string gives 0 and no step
        ' runs.
        Select Case DataBaseVersion
            Case "2011/08/25"
                DataBaseVersionKbn = 1 'P_PRT002AddColumn_DtPrintedUrikakeHanMain 
            Case "2013/01/07"
                DataBaseVersionKbn = 2 'P_PRT003AddTable
            Case Else
                DataBaseVersionKbn = 0
        End Select
        'バージョンが取得できたかどうか
        If DataBaseVersionKbn <> 0 Then
            ' Step 1 runs P_PRT002AddColumn_DtPrintedUrikakeHanMain and then P_PRT003AddTable.
            ' Step 2 runs only P_PRT003AddTable.
            If DataBaseVersionKbn <= 1 Then
                If Not P_PRT002AddColumn_DtPrintedUrikakeHanMain() Then
                    GoTo AP_PRT_CheckMdbTableAndLayout_Exit
                End If
            End If
            If DataBaseVersionKbn <= 2 Then
                If Not P_PRT003AddTable() Then
                    GoTo AP_PRT_CheckMdbTableAndLayout_Exit
                End If
            End If
            '現在のバージョン保存
            If P_PRT_Update_MdbVersion("2013/03/28") = False Then
                GoTo AP_PRT_CheckMdbTableAndLayout_Exit
            End If
        End If

        ' This line is also reached for step 0. The version string written above is not a listed
        ' Case, so later calls map it to 0 and return True without changing anything.
        RtnBlnOK = True

AP_PRT_CheckMdbTableAndLayout_Exit:

        If BlnOpen Then
            S_JetMdbCloseDataMdbPrtData()
        End If
        Return RtnBlnOK
    End Function

    '   機能      : データベースのバージョンをアップデート
    '
    '   返り値    : True=正常終了,False=エラー
    '
    '   備考      : Call時点で必ず「就職処理局」のデータベースがOPENされている事
    '---------------------------------------------------------------------------------------
    Private Function P_Update_MdbVersion _
      (ByVal InStrVersion) As Boolean
        ' RecFound is True when no IdKey=1 row exists, which selects the INSERT statement instead
        ' of the UPDATE. InStrVersion has no declared type, so it arrives as Object under Option
        ' Strict Off.
        Dim RtnBlnOK, RecFound As Boolean
        Dim Cm As OleDbCommand
        Dim mTransaction As OleDbTransaction
        Dim StrSQL As String
        Dim WhereClause As String
        Dim BlnOpen As Boolean

        RtnBlnOK = False
        BlnOpen = False

        If PubBlnOpenModeData = False Then
            ' The open check matches the other helpers. On failure control jumps past the close
            ' section to the final Return with False.
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + "処理を中止します。", "S", 1)
                GoTo P_Update_MdbVersion_Exit
            End If
            BlnOpen = True
        End If

        ' The version table is created on demand. The result of P_001MakeTable_a_Version is not
        ' checked, so a creation failure only shows up later as a failed INSERT inside the Try
        ' below.
        If P_CheckTableUmu("a_Version") = False Then
            Call P_001MakeTable_a_Version()
        End If

        WhereClause = "WHERE IdKey= 1 "
        ' A count of 0 leads to an INSERT of the single row with key 1. Any larger count leads to
        ' an UPDATE of that row's UpdateDate. The unique index on IdKey keeps the row single.
        If P_GetRecCount("a_Version", WhereClause) <= 0 Then
            RecFound = True
        Else
            RecFound = False
        End If

        If RecFound Then
            ' The ? is a positional OleDb placeholder. The value is bound by order, and the
            ' parameter name added below serves only as a label.
            StrSQL = "INSERT INTO a_Version"
            StrSQL = StrSQL + " ("
            StrSQL = StrSQL + "IdKey, "
            StrSQL = StrSQL + "UpdateDate) "
            StrSQL = StrSQL + "values ("
            StrSQL = StrSQL + "1, "
            StrSQL = StrSQL + "?"
            StrSQL = StrSQL + ")"
        Else
            StrSQL = "UPDATE a_Version "
            StrSQL = StrSQL + "SET "
            StrSQL = StrSQL + "UpdateDate=? "
            StrSQL = StrSQL + "WHERE IdKey=1 "
        End If

        ' The single INSERT or UPDATE runs in a ReadCommitted transaction on PubCnDat. It is
        ' committed on success, or rolled back on any exception, which is shown with the SQL text
        ' and leaves RtnBlnOK False.
        mTransaction = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        'データベースの更新処理（VERSION判定）
        Try
            Cm = New OleDbCommand(StrSQL, PubCnDat)
            Cm.Transaction = mTransaction
            ' CStr turns the untyped argument into text, because UpdateDate is stored as CHAR(50)
            ' rather than as a date.
            Cm.Parameters.AddWithValue("@UpdateDate", CStr(InStrVersion))
            Cm.ExecuteNonQuery()
            Cm.Dispose()
            mTransaction.Commit()
            RtnBlnOK = True
        Catch ex As System.Exception
            mTransaction.Rollback()
            S_MsgBox(ex.Message + vbCrLf + "P_Update_MdbVersion Error" + vbCrLf + StrSQL, "S", 1)
        End Try

        ' The connection is closed only when this function opened it. The open-failure path jumps
        ' past this block because nothing was opened.
        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If

P_Update_MdbVersion_Exit:
        Return RtnBlnOK
    End Function

    '   機能      : データベースのバージョンをアップデート
    '
    '   返り値    : True=正常終了,False=エラー
    '
    '   備考      : Call時点で必ず「就職処理局」のプリントデータベースがOPENされている事
    '---------------------------------------------------------------------------------------
    Private Function P_PRT_Update_MdbVersion _
        (ByVal InStrVersion) As Boolean
        ' The variables serve the same purpose as in P_Update_MdbVersion, but every database call
        ' here uses the print connection PubCnDatPrtData.
        Dim RtnBlnOK, RecFound As Boolean
        Dim mTransaction As OleDbTransaction
        Dim Cm As OleDbCommand
        Dim StrSQL As String
        Dim WhereClause As String
        Dim BlnOpen As Boolean

        RtnBlnOK = False
        BlnOpen = False

        If PubBlnOpenModeDataPrtData = False Then
            ' BlnOpen is set before the open attempt. If the open fails, the GoTo lands after the
            ' close section, so no close is attempted.
            BlnOpen = True
            If Not P_JetMdbOpenDataMDBPrtData() Then
                S_MsgBox("データベースオープンエラー P_PRT_Update_MdbVersion" + vbCrLf + _
                  PubStrTmpFullName1, "S", 1)
                GoTo P_PRT_Update_MdbVersion_Exit
            End If
        End If

        ' The version table is created if missing, and the result of P_PRT_CreateVersionTable is
        ' not checked.
        If P_PRT_CheckTableUmu("a_Version") = False Then
            Call P_PRT_CreateVersionTable()
        End If

        WhereClause = "WHERE IdKey= 1 "
        ' P_PRT_CountVersionRow also returns 0 when its query fails, and that selects the INSERT
        ' path.
        If P_PRT_CountVersionRow(WhereClause) <= 0 Then
            RecFound = True
        Else
            RecFound = False
        End If

        If RecFound Then
            StrSQL = "INSERT INTO a_Version"
            StrSQL = StrSQL + " ("
            StrSQL = StrSQL + "IdKey, "
            StrSQL = StrSQL + "UpdateDate) "
            StrSQL = StrSQL + "values ("
            StrSQL = StrSQL + "1, "
            StrSQL = StrSQL + "?"
            StrSQL = StrSQL + ")"
        Else
            StrSQL = "UPDATE a_Version "
            StrSQL = StrSQL + "SET "
            StrSQL = StrSQL + "UpdateDate=? "
            StrSQL = StrSQL + "WHERE IdKey=1 "
        End If

        ' The transaction is opened on the print connection, and the command is tied to it so that
        ' the commit or rollback covers the statement.
        mTransaction = PubCnDatPrtData.BeginTransaction(IsolationLevel.ReadCommitted)
        'データベースの更新処理（VERSION判定）
        Try
            Cm = New OleDbCommand(StrSQL, PubCnDatPrtData)
            Cm.Transaction = mTransaction
            Cm.Parameters.AddWithValue("@UpdateDate", CStr(InStrVersion))
            Cm.ExecuteNonQuery()
            Cm.Dispose()
            mTransaction.Commit()
            RtnBlnOK = True
        Catch ex As System.Exception
            mTransaction.Rollback()
            S_MsgBox(ex.Message + vbCrLf + "P_PRT_Update_MdbVersion Error" + vbCrLf + StrSQL, "S", 1)
        End Try

        If BlnOpen Then
            S_JetMdbCloseDataMdbPrtData()
        End If

P_PRT_Update_MdbVersion_Exit:
        Return RtnBlnOK
    End Function

    ''' <summary>
    ''' Creates a_Version in the print database with an integer key, a 50-character text UpdateDate,
    ''' and a unique index on IdKey. It returns True only when both statements succeed and swallows
    ''' any exception, returning False. It does no open check, so PubCnDatPrtData must already be
    ''' open.
    ''' </summary>
    Private Function P_PRT_CreateVersionTable() As Boolean
        Dim MyCm As OleDbCommand
        P_PRT_CreateVersionTable = False
        Try
            MyCm = New OleDbCommand _
            ("CREATE TABLE a_Version" + _
              "(IdKey INT, " + _
             "UpdateDate CHAR(50)" + _
             ")", PubCnDatPrtData)
            MyCm.ExecuteNonQuery()
            MyCm = New OleDbCommand _
            ("CREATE UNIQUE INDEX INDEX01 ON a_Version(IdKey)", _
               PubCnDatPrtData)
            MyCm.ExecuteNonQuery()
            MyCm.Dispose()
            P_PRT_CreateVersionTable = True
        Catch ex As System.Exception
        End Try
    End Function

    ''' <summary>
    ''' Returns COUNT(*) over a_Version, with the caller's WHERE text appended verbatim after the
    ''' table name. Callers pass text such as "WHERE IdKey= 1 ". Any exception, such as a missing
    ''' table, yields 0, and the print connection must already be open.
    ''' </summary>
    Private Function P_PRT_CountVersionRow(ByVal InStrWhere As String) As Integer
        Dim MyCm As OleDbCommand
        P_PRT_CountVersionRow = 0
        Try
            MyCm = New OleDbCommand("SELECT COUNT(*) FROM a_Version " + InStrWhere, PubCnDatPrtData)
            P_PRT_CountVersionRow = CInt(MyCm.ExecuteScalar())
            MyCm.Dispose()
        Catch ex As System.Exception
        End Try
    End Function

    ''' <summary>
    ''' The Columns restriction array is ordered catalog, schema, table name, column name, so
    ''' Nothing leaves a position unfiltered. Any returned row means the column exists. This uses
    ''' PubCnDat without an open check, so an exception here goes to the caller.
    ''' </summary>
    Private Function P_001ColumnExists(ByVal InStrTableName As String, ByVal InStrColumnName As String) As Boolean
        Dim MySchemaTable As DataTable
        MySchemaTable = PubCnDat.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, _
             New Object() {Nothing, Nothing, InStrTableName, InStrColumnName})
        P_001ColumnExists = (MySchemaTable.Rows.Count > 0)
        MySchemaTable.Dispose()
    End Function

    ''' <summary>
    ''' The Indexes restriction array is ordered catalog, schema, index name, type, table name. The
    ''' check is True when at least one schema row comes back for that index on that table.
    ''' </summary>
    Private Function P_001IndexExists(ByVal InStrTableName As String, ByVal InStrIndexName As String) As Boolean
        Dim MySchemaTable As DataTable
        MySchemaTable = PubCnDat.GetOleDbSchemaTable(OleDbSchemaGuid.Indexes, _
             New Object() {Nothing, Nothing, InStrIndexName, Nothing, InStrTableName})
        P_001IndexExists = (MySchemaTable.Rows.Count > 0)
        MySchemaTable.Dispose()
    End Function

    '   機能      : テーブル１の存在をチェックする
    '
    '   返り値    : True or False
    '
    '   備考      : Call時点で必ず「就職処理局」のデータベースがOPENされている事
    '---------------------------------------------------------------------------------------
    Public Function P_CheckTableUmu _
      (ByVal InStrTableName As String) As Boolean
        ' RtnBlnOK becomes True only when the table name is found. If the open fails, Exit
        ' Function returns the default False.
        Dim RtnBlnOK, BlnOpen, BlnFound As Boolean
        Dim MySchemaTable As DataTable
        Dim MySchemaRow As DataRow
        Dim MySchemaList() As String
        Dim RowCnt As Integer

        RtnBlnOK = False
        BlnOpen = False

        If PubBlnOpenModeData = False Then
            '//HACK: Mfデータベースの OPEN　をかける(VB6ではかけてなかった)
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpen = True
        End If

        '// *** TABLE がどれほど存在するか　****

        ' TABLE情報の取得
        MySchemaTable = PubCnDat.GetOleDbSchemaTable( _
             OleDbSchemaGuid.Tables, _
             New Object() {Nothing, Nothing, Nothing, "TABLE"})
        ' TABLEのリストを作成
        RowCnt = 0
        ' Slot 0 is left empty and names are stored from index 1, so UBound equals the table
        ' count. For example, three tables give slots 1 to 3 and a UBound of 3. The "TABLE"
        ' restriction limits rows to user tables, and column 2 of each row is the table name.
        ReDim MySchemaList(RowCnt)
        For Each MySchemaRow In MySchemaTable.Rows
            RowCnt = RowCnt + 1
            ReDim Preserve MySchemaList(RowCnt)
            MySchemaList(RowCnt) = CStr(MySchemaRow(2))
        Next MySchemaRow

        ' With no tables, UBound stays 0 and the result is False without searching.
        If UBound(MySchemaList) > 0 Then
            '// *** Tableが存在した。 ****

            '// *** Tableの存在チェック　****
            BlnFound = False
            RowCnt = 0
            ' This is a linear search. BlnFound ends the loop either on a match or once RowCnt
            ' passes the last slot, and only a match sets RtnBlnOK. The comparison is by exact
            ' string.
            Do While BlnFound = False
                RowCnt = RowCnt + 1
                If RowCnt > UBound(MySchemaList) Then
                    BlnFound = True
                Else
                    If MySchemaList(RowCnt) = InStrTableName Then
                        RtnBlnOK = True
                        BlnFound = True
                    End If
                End If
            Loop
        End If

        MySchemaTable.Dispose()
        MySchemaRow = Nothing

        ' The connection is closed only if this call opened it, so a caller that already holds it
        ' open keeps it open.
        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If

        Return RtnBlnOK
    End Function

    ''' <summary>
    ''' Same table search as P_CheckTableUmu, run against the print database. BlnOpen is set before
    ''' the open attempt, but on open failure Exit Function returns False before any close.
    ''' </summary>
    Public Function P_PRT_CheckTableUmu _
      (ByVal InStrTableName As String) As Boolean
        Dim RtnBlnOK, BlnOpen, BlnFound As Boolean
        Dim MySchemaTable As DataTable
        Dim MySchemaRow As DataRow
        Dim MySchemaList() As String
        Dim RowCnt As Integer

        RtnBlnOK = False
        BlnOpen = False

        If PubBlnOpenModeDataPrtData = False Then
            BlnOpen = True
            If P_JetMdbOpenDataMDBPrtData() = False Then
                S_MsgBox("データベースオープンエラー P_PRT_Update_MdbVersion" + vbCrLf + _
                PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        ' TABLE情報の取得
        MySchemaTable = PubCnDatPrtData.GetOleDbSchemaTable( _
             OleDbSchemaGuid.Tables, _
             New Object() {Nothing, Nothing, Nothing, "TABLE"})
        ' TABLEのリストを作成
        RowCnt = 0
        ReDim MySchemaList(RowCnt)
        For Each MySchemaRow In MySchemaTable.Rows
            RowCnt = RowCnt + 1
            ReDim Preserve MySchemaList(RowCnt)
            MySchemaList(RowCnt) = CStr(MySchemaRow(2))
        Next MySchemaRow

        If UBound(MySchemaList) > 0 Then
            '// *** Tableが存在した。 ****

            '// *** Tableの存在チェック　****
            BlnFound = False
            RowCnt = 0
            Do While BlnFound = False
                RowCnt = RowCnt + 1
                If RowCnt > UBound(MySchemaList) Then
                    BlnFound = True
                Else
                    If MySchemaList(RowCnt) = InStrTableName Then
                        RtnBlnOK = True
                        BlnFound = True
                    End If
                End If
            Loop
        End If

        MySchemaTable.Dispose()
        MySchemaRow = Nothing

        If BlnOpen Then
            S_JetMdbCloseDataMdbPrtData()
        End If
        Return RtnBlnOK
    End Function

    'Version2011/01/15
    'TblMfCustomer に【年間契約顧客区分（1：スポット,2:契約,3:その他）】必須
    Private Function P_000MakeTable() As Boolean
        Dim BlnOpen As Boolean
        Dim MyCm As OleDbCommand


        ' Follows the usual pattern: False by default, and the data database is opened here only
        ' when the open flag says it is closed.
        P_000MakeTable = False
        BlnOpen = False

        'MFデータベースがＯＰＥＮされていない場合
        If PubBlnOpenModeData = False Then
            'データベースＯＰＥＮ処理
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpen = True
        End If

        '******************************************************************
        '*** テーブル追加 DB MASTier TblMfCustomerHosoku            ***
        '******************************************************************
        'CustomerCd	Long	顧客コード
        'CustTxtYobi1	TEXT	テキスト予備1
        'CustTxtYobi2	TEXT	テキスト予備2
        'CustTxtYobi3	TEXT	テキスト予備3
        'CustDateYob1	Date/Time	日付予備1
        'CustDateYob2	Date/Time	日付予備2
        'CustDateYob3	Date/Time	日付予備3
        'CustLongYob1	Long	数値予備1
        'CustLongYob2	Long	数値予備2
        'CustLongYob3	Long	数値予備3
        'CustDblYob1	Double	数値予備4
        'CustLongYob1	Long	数値予備5
        'CustLongYob2	Long	数値予備6
        'CustLongYob3	Long	数値予備7
        'CustMoneyYob1	Currency	金額予備
        'CustMoneyYob2	Currency	金額予備
        'CustMoneyYob3	Currency	金額予備
        MyCm = New OleDbCommand _
        ("ALTER TABLE XXXXX" + _
          " (" + _
         "CustomerCd INT, " + _
         "CustTxtYobi1 CHAR(255), " + _
         "CustTxtYobi2 CHAR(255), " + _
         "CustTxtYobi3 CHAR(255), " + _
         "CustTxtYobi4 CHAR(255), " + _
         "CustTxtYobi5 CHAR(255), " + _
         "CustDateYob1 Date, " + _
         "CustDateYob2 Date, " + _
         "CustDateYob3 Date, " + _
         "CustLongYob1 INT, " + _
         "CustLongYob2 INT, " + _
         "CustLongYob3 INT, " + _
         "CustDblYob1 Double, " + _
         "CustLongYob1 INT, " + _
         "CustLongYob2 INT, " + _
         "CustLongYob3 INT, " + _
         "CustMoneyYob1 CURRENCY, " + _
         "CustMoneyYob2 CURRENCY, " + _
         "CustMoneyYob3 CURRENCY, " + _
         "DblArea Double, " + _
         "Money1 currency" + _
         ")", PubCnDat)
        ' The three statements are not inside a Try, so an exception from any of them leaves the
        ' function at once. The True result and the close below are then skipped.
        MyCm.ExecuteNonQuery()

        'インデックス１
        MyCm = New OleDbCommand _
        ("CREATE UNIQUE INDEX INDEX01 ON TblMfCustomerHosoku(CustomerCd)", _
           PubCnDat)
        MyCm.ExecuteNonQuery()

        'インデックス２
        MyCm = New OleDbCommand _
        ("CREATE INDEX INDEX02 ON TblMfCustomerHosoku(商品名)", _
           PubCnDat)
        MyCm.ExecuteNonQuery()

        ' True is set only after all three statements have run, and the connection is closed only
        ' when this function opened it.
        P_000MakeTable = True
        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If

P_000MakeTable_Exit:

    End Function

    '*****************************************************************
    '   関数名 :  P_001MakeTable_a_Version
    '
    '   機能      : a_Versionテーブルを作成
    '
    '   返り値    : True or False
    '*****************************************************************
    Private Function P_001MakeTable_a_Version _
  () As Boolean
        Dim BlnOpen As Boolean
        Dim MyCm As OleDbCommand


        ' Returns True only when both the table and its unique index are created. Any exception is
        ' swallowed and gives False, and the result is not checked by the shown callers.
        P_001MakeTable_a_Version = False
        BlnOpen = False

        'MFデータベースがＯＰＥＮされていない場合
        If PubBlnOpenModeData = False Then
            'データベースＯＰＥＮ処理
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpen = True
        End If

        '******************************************************************
        '*** テーブル追加 DB a_Version                              ***
        '******************************************************************
        Try
            MyCm = New OleDbCommand _
            ("CREATE TABLE a_Version" + _
              "(IdKey INT, " + _
             "UpdateDate CHAR(50)" + _
             ")", PubCnDat)
            ' If a_Version already exists, this CREATE fails. The outer Catch then skips the
            ' index, and the function returns False while still closing an opened connection.
            MyCm.ExecuteNonQuery()

            'インデックス１
            Try
                MyCm = New OleDbCommand _
                ("CREATE UNIQUE INDEX INDEX01 ON a_Version(IdKey)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()

                ' The GoTo leaves both Try blocks and goes to the exit label, so the close still
                ' runs.
                P_001MakeTable_a_Version = True
                GoTo P_001MakeTable_a_Version_Exit
            Catch ex As System.Exception
            End Try
        Catch ex As System.Exception
        End Try

P_001MakeTable_a_Version_Exit:

        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If
P_001MakeTable_a_Version_NoCreate:

    End Function

    Private Function P_001AddColumn_TblMfCustomer() As Boolean
        Dim BlnOpen As Boolean
        Dim MyCm As OleDbCommand

        ' Open failure jumps to the exit label with False. BlnOpen is still False there, so
        ' nothing is closed.
        P_001AddColumn_TblMfCustomer = False
        BlnOpen = False

        'MFデータベースがＯＰＥＮされていない場合
        If PubBlnOpenModeData = False Then
            'データベースＯＰＥＮ処理
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                GoTo P_001AddColumn_TblMfCustomer_Exit
            End If
            BlnOpen = True
        End If

        '******************************************************************
        '*** Version2011/01/15
        ' TblMfCustomerに　作成&請求書印刷(イントレ専用)必須           ***
        '******************************************************************
        'PrintDateKbnEst	Integer	見積書発行日指定区分
        'PrintDateKbnBill	Integer	請求書発行日指定区分
        'PrintDateKbnDel	Integer	納品書発行日指定区分
        'TextYobi1	Text	テキスト予備1
        'TextYobi2	Text	テキスト予備2
        'TextYobi3	Text	テキスト予備3
        'TextYobi4	Text	テキスト予備4
        'TextYobi5	Text	テキスト予備5
        'TextYobiBig	Text	テキスト予備大容量
        'Date1	Date/Time	日付予備
        Try
            ' Only PrintDateKbnEst is checked. Its absence triggers a single ALTER that adds all
            ' nine columns, and its presence skips the whole ALTER.
            If Not P_001ColumnExists("TblMfCustomer", "PrintDateKbnEst") Then
            MyCm = New OleDbCommand _
            ("ALTER TABLE TblMfCustomer" + _
              " ADD COLUMN" + _
             " PrintDateKbnEst INT NULL," + _
             " PrintDateKbnBill INT NULL," + _
             " PrintDateKbnDel INT NULL," + _
             " TextYobi1 CHAR(10) NULL," + _
             " TextYobi2 CHAR(10) NULL," + _
             " TextYobi3 CHAR(10) NULL," + _
             " TextYobi4 CHAR(10) NULL," + _
             " TextYobi5 CHAR(10) NULL," + _
             " TextYobiBig CHAR(255) NULL," + _
             " Date1 Date NULL" _
            , PubCnDat)
            MyCm.ExecuteNonQuery()
            End If

            ' Each index is checked separately, so a rerun after a partial failure creates only
            ' the missing ones. An exception here is caught by the inner Catch and leaves the
            ' result False.
            Try
                If Not P_001IndexExists("TblMfCustomer", "Index_TextYobi1") Then
                MyCm = New OleDbCommand _
                ("CREATE INDEX Index_TextYobi1 ON TblMfCustomer(TextYobi1)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()
                End If

                If Not P_001IndexExists("TblMfCustomer", "Index_TextYobi2") Then
                MyCm = New OleDbCommand _
                ("CREATE INDEX Index_TextYobi2 ON TblMfCustomer(TextYobi2)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()
                End If

                If Not P_001IndexExists("TblMfCustomer", "Index_TextYobi3") Then
                MyCm = New OleDbCommand _
                ("CREATE INDEX Index_TextYobi3 ON TblMfCustomer(TextYobi3)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()
                End If

                If Not P_001IndexExists("TblMfCustomer", "Index_TextYobi4") Then
                MyCm = New OleDbCommand _
                ("CREATE INDEX Index_TextYobi4 ON TblMfCustomer(TextYobi4)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()
                End If

                If Not P_001IndexExists("TblMfCustomer", "Index_TextYobi5") Then
                MyCm = New OleDbCommand _
                ("CREATE INDEX Index_TextYobi5 ON TblMfCustomer(TextYobi5)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()
                End If

                If Not P_001IndexExists("TblMfCustomer", "Index_Date1") Then
                MyCm = New OleDbCommand _
                ("CREATE INDEX Index_Date1 ON TblMfCustomer(Date1)", _
                   PubCnDat)
                MyCm.ExecuteNonQuery()
                End If


                ' True only when the columns and all six indexes exist.
                P_001AddColumn_TblMfCustomer = True
            Catch ex As System.Exception
            End Try
            ' The last command created is disposed after either the success or the failure of the
            ' index block.
            If MyCm IsNot Nothing Then MyCm.Dispose()

        Catch ex As System.Exception
        End Try

P_001AddColumn_TblMfCustomer_Exit:

        ' The connection is closed only if it was opened at the start of this function, whichever
        ' way the body ended.
        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If

    End Function
    '*************************************
    ' TblMfJibasekiHokenryoB削除に伴う作成処理中
    'TblMfJibasekiHokenryoB作成(ローカルデータベースのみ)
    '   関数名 :    P_004MakeTable_TblMfJibasekiHokenryoB
    '
    '   機能      : TblMfJibasekiHokenryoBを作成
    '
    '   返り値    : True or False
    '
    '   備考      : クリスタル履歴表印字用テーブル追加)
    '*****************************************************************
    Private Function P_004MakeTable_TblMfJibasekiHokenryoB() As Boolean
        Dim BlnOpen As Boolean
        Dim MyCm As OleDbCommand

        ' False remains the result unless the table already exists or both the table and its
        ' indexes are created below.
        P_004MakeTable_TblMfJibasekiHokenryoB = False
        BlnOpen = False

        'MFデータベースがＯＰＥＮされていない場合
        If PubBlnOpenModeData = False Then
            'データベースＯＰＥＮ処理
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpen = True
        End If

        ' If the table already exists, the function returns True immediately and does not check
        ' its indexes.
        If P_CheckTableUmu("TblMfJibasekiHokenryoB") Then
            P_004MakeTable_TblMfJibasekiHokenryoB = True
            GoTo P_004MakeTable_TblMfJibasekiHokenryoB_Exit
        End If

        '******************************************************************
        '*** テーブル追加 DB TblMfJibasekiHokenryoB             ***
        '******************************************************************
        Try
            ' Both key columns are LONG, and audit columns record creation, update and a
            ' one-character DeleteFlg.
            MyCm = New OleDbCommand _
            ("CREATE TABLE TblMfJibasekiHokenryoB" + _
              "(JibasekiShashuKey LONG, " + _
             "MonthKey LONG, " + _
             "Hokenryo CURRENCY, " + _
             "CreateDay Date, " + _
             "CreateUser CHAR(50), " + _
             "UpdateDay Date, " + _
             "UpdateUser CHAR(50), " + _
             "DeleteFlg CHAR(1)" + _
             ")", PubCnDat)


            MyCm.ExecuteNonQuery()


            'インデックス１
            Try
                ' In Jet SQL, WITH PRIMARY makes this composite unique index the primary key, so
                ' each JibasekiShashuKey and MonthKey pair can occur only once.
                MyCm = New OleDbCommand _
                ("CREATE UNIQUE INDEX INDEX01 ON TblMfJibasekiHokenryoB(JibasekiShashuKey, MonthKey)" + _
                 " WITH PRIMARY", PubCnDat)
                MyCm.ExecuteNonQuery()

                'インデックス２
                MyCm = New OleDbCommand _
                    ("CREATE INDEX INDEX02 ON TblMfJibasekiHokenryoB(DeleteFlg)", _
                     PubCnDat)
                MyCm.ExecuteNonQuery()

                P_004MakeTable_TblMfJibasekiHokenryoB = True
                GoTo P_004MakeTable_TblMfJibasekiHokenryoB_Exit
            Catch ex As System.Exception
                ' An index failure goes to the exit with False and shows no message. The table
                ' created above stays in place.
                GoTo P_004MakeTable_TblMfJibasekiHokenryoB_Exit
            End Try
        Catch ex As System.Exception
            ' A failure creating the table shows the exception text in a message box and returns
            ' False.
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try

P_004MakeTable_TblMfJibasekiHokenryoB_Exit:

        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If
P_004MakeTable_TblMfJibasekiHokenryoB_NoCreate:

    End Function

    '*************************************
    'テーブル変更　TblMfCustomerCar
    '   関数名 :   P_005AddColumn
    '
    '   機能      : テーブル変更　TblMfCustomerCar
    '
    '   返り値    : True or False
    '*****************************************************************
    Private Function P_005AddColumn() As Boolean
        Dim BlnOpen As Boolean
        Dim MyCm As OleDbCommand

        ' The result is True only when both ALTER statements below succeed.
        P_005AddColumn = False
        BlnOpen = False

        'MFデータベースがＯＰＥＮされていない場合
        If PubBlnOpenModeData = False Then
            'データベースＯＰＥＮ処理
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" + vbCrLf + _
                  "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnOpen = True
        End If

        '******************************************************************
        '*** テーブル変更 DB TblMfCustomerCar                        ***
        '******************************************************************
        'SadaiSekisai2	DOUBLE	指数2
        'TextYobi1	TEXT	テキスト予備1
        'TextYobi2	TEXT	テキスト予備2
        'TextYobi3	TEXT	テキスト予備3
        'TextYobi4	TEXT	テキスト予備4
        'TextYobi5	TEXT	テキスト予備5
        Try
            ' The columns' presence is not checked beforehand. If any of them already exists, this
            ' ALTER raises an exception, the outer Catch returns False, and the second table is
            ' not altered.
            MyCm = New OleDbCommand _
            ("ALTER TABLE TblMfCustomerCar" + _
              " ADD COLUMN" + _
             " SadaiSekisai2 DOUBLE NULL," + _
             " TextYobi1 CHAR(10) NULL," + _
             " TextYobi2 CHAR(10) NULL," + _
             " TextYobi3 CHAR(10) NULL," + _
             " TextYobi4 CHAR(10) NULL," + _
             " TextYobi5 CHAR(10) NULL " _
            , PubCnDat)
            MyCm.ExecuteNonQuery()

            MyCm.Dispose()

            '******************************************************************
            '*** 指数2（指数を表示）                                ***
            '*** テキスト予備1 （輸送便）                                  ***
            '*** テキスト予備2 （問屋コード）                               ***
            '*** テキスト予備3 （問屋名）                               ***
            '*** テキスト予備4 （初残回数）                             ***
            '*** テキスト予備5 （初残実施日）                        ***
            '******************************************************************
            Try
                ' The same six columns are added to TblDtShireCar. A failure here jumps to the
                ' exit with False, even though TblMfCustomerCar was already altered.
                MyCm = New OleDbCommand _
                ("ALTER TABLE TblDtShireCar" + _
                  " ADD COLUMN" + _
                 " SadaiSekisai2 DOUBLE NULL," + _
                 " TextYobi1 CHAR(10) NULL," + _
                 " TextYobi2 CHAR(10) NULL," + _
                 " TextYobi3 CHAR(10) NULL," + _
                 " TextYobi4 CHAR(10) NULL," + _
                 " TextYobi5 CHAR(10) NULL " _
                , PubCnDat)
                MyCm.ExecuteNonQuery()

                MyCm.Dispose()
                P_005AddColumn = True
                GoTo P_005AddColumn_Exit
            Catch ex As System.Exception
                GoTo P_005AddColumn_Exit
            End Try
        Catch ex As System.Exception
        End Try

P_005AddColumn_Exit:

        ' The connection is closed only when this function opened it at the start.
        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If


        If BlnOpen Then
            S_JetMdbCloseDataMdb()
        End If

    End Function
End Module
