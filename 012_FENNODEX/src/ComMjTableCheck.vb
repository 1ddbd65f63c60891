' Brings the main data database and the print database up to the current layout. Each of the two
' entry points reads the stored version string and maps it through a Select Case to a level. It
' then runs, in order, every upgrade step from that level onward, and finally writes the newest
' version into the one-row a_Version table. Most routines open the shared connection (PubCnDat, or
' PubCnDatPrtData for print) only when its open flag is False, and close it afterwards only if
' they opened it themselves. A failing step ends the chain before the version is written, so the
' next run starts again from the same level. Option Strict Off lets untyped parameters and
' Object-to-String assignments such as the schema row reads compile.
Option Strict Off
Option Explicit On
Partial Module ComMjTableCheck

    '****************************************************************
    '*　機能：　管理DBをチェック＆アップデート
    '*
    '*　戻値：　True-成功、False-失敗
    '*
    '*　説明：
    '*　　
    '****************************************************************
    Public Function AP_CheckMdbTableAndLayout() As Boolean
        '========================================================================================
        '過去バージョンでの適用済みバージョン番号をセット
        '
        '========================================================================================
        Const STR_DEFAULT_VERSION = "2011/01/05"    '仮のデフォルトバージョン

        ' True only when this function opened the data database itself, so the Finally block
        ' closes it only in that case and leaves a caller's open connection alone.
        Dim blnCloseDataDBFlg As Boolean = False
        Dim intHantei As Integer
        Dim strOldVersion As String

        ' The result stays False on every early exit; only a normal pass through the Try block
        ' reaches the final assignment to True.
        AP_CheckMdbTableAndLayout = False

        ' The open happens before the Try block, so a failed open returns False with nothing to
        ' close.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnCloseDataDBFlg = True
        End If

        'MDBバージョン取得
        strOldVersion = MjComTranslator.P_GetTransDataBaseVersion(True)

        ' A stored value that is not a date falls back to the default, which matches the first
        ' Case and yields level 1, so every upgrade step runs.
        If Not MjComStringProc.P_IsDate(strOldVersion) Then
            strOldVersion = STR_DEFAULT_VERSION
        End If

        ' The comparisons are string comparisons, which follow date order only while both sides
        ' are zero-padded year/month/day text like the literals. For example, a stored value
        ' between the ninth and tenth bounds fails the ninth test and passes the tenth, so it gets
        ' level 10. Steps 10 through 28 then run, followed by the version write. The first Case
        ' that matches wins, so the bounds must stay in ascending order.
        Select Case strOldVersion
            Case Is <= "2011/01/05" : intHantei = 1
            Case Is <= "2011/01/15" : intHantei = 2
            Case Is <= "2011/02/05" : intHantei = 3
            Case Is <= "2011/02/28" : intHantei = 4
            Case Is <= "2011/03/15" : intHantei = 5
            Case Is <= "2011/05/02" : intHantei = 6
            Case Is <= "2011/06/09" : intHantei = 7
            Case Is <= "2011/06/13" : intHantei = 8
            Case Is <= "2011/07/12" : intHantei = 9
            Case Is <= "2011/07/25" : intHantei = 10
            Case Is <= "2011/08/25" : intHantei = 11
            Case Is <= "2011/11/29" : intHantei = 12
            Case Is <= "2011/12/15" : intHantei = 13
            Case Is <= "2012/07/10" : intHantei = 14
            Case Is <= "2012/07/11" : intHantei = 15
            Case Is <= "2012/07/13" : intHantei = 16
            Case Is <= "2012/12/07" : intHantei = 17
            ' From here on the tests use "<", not "<=". A stored value exactly equal to one of
            ' these bounds falls through to the next Case; a value equal to the bound that yields
            ' 18, for instance, gets 19. This Case also yields 17, the same level as the Case
            ' above it, so both ranges rerun step 17.
            Case Is < "2013/03/28" : intHantei = 17
            Case Is < "2013/06/20" : intHantei = 18
            Case Is < "2014/01/16" : intHantei = 19
            Case Is < "2014/03/24" : intHantei = 20
            Case Is < "2014/04/19" : intHantei = 21
            Case Is < "2014/04/22" : intHantei = 22
            Case Is < "2014/04/30" : intHantei = 23
            Case Is < "2014/07/05" : intHantei = 24
            Case Is < "2016/03/16" : intHantei = 25
            Case Is < "2017/06/14" : intHantei = 26
            Case Is < "2018/02/01" : intHantei = 27
            Case Is < "2018/02/23" : intHantei = 28
            ' A value at or past the last bound, including the one written below, lands here.
            ' Level 0 skips every step and the version write, and the function still returns True.
            Case Else : intHantei = 0
        End Select

        ' The Try block has no Catch: an exception from a step passes to the caller after Finally
        ' has closed the database. Exit Function inside Try also runs Finally first and leaves the
        ' result False.
        Try
        ' Each block below tests "<=", so the steps are cumulative. A database at level n runs the
        ' block for n and every later block, in the order written. Steps may therefore run again
        ' on a database that already has part of their change.
        If intHantei <> 0 Then
            ' Level 1 has no step of its own; a level-1 database differs from level 2 only in
            ' being at the start of the chain.
            If intHantei <= 1 Then  ''2011/04/01
            End If
            ' Every step returns a Boolean, and the first False ends the upgrade with the version
            ' left unchanged.
            If intHantei <= 2 Then  ''2011/04/09
                If P_001AddColumn_TblMfCustomer() = False Then
                    Exit Function
                End If
            End If
            If intHantei <= 3 Then  ''2011/04/20
                If P_004MakeTable_TblMfJibasekiHokenryoB() = False Then
                    Exit Function
                End If
            End If
            If intHantei <= 4 Then  ''2011/04/30
                If P_005MakeTable_1() = False Then
                    Exit Function
                End If
                If P_005MakeTable_2() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 5 Then  ''2011/05/02
                If P_006DataAdd() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 6 Then  ''2011/06/01
                If P_007MakeTable_1() = False Then
                    Exit Function
                End If
                If P_007MakeTable_2() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 7 Then  ''2011/06/09
                If P_008AddIndex() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 8 Then  ''2011/06/13
                If P_009AddIndex() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 9 Then  ''2011/07/12
                If P_010AddTable() = False Then
                    Exit Function
                End If
                If P_010AddTableB() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 10 Then  ''2011/07/25
                If P_011AddIndex() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 11 Then  ''2011/08/25
                If P_012AddIndex() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 12 Then  ''2011/11/29 
                If P_013DataChange() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 13 Then  ''2011/12/15
                If P_014AddColumn_TblMfCustomer() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 14 Then  ''2012/07/10
                If P_015DataAdd() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 15 Then  ''2012/07/11
                If P_016DataAdd() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 16 Then  ''2012/07/13
                If P_017AddColumnIndex_TblMfShohin() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 17 Then  ''2012/12/07
                If P_018AddColumn_TblDtShahanSubNotes() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 18 Then  '2013/01/17
                If P_019DataChangeTblMfCommon() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 19 Then  '2013/03/19
                If P_020DataAddTblMfCarEtc() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 20 Then  '2013/04/09
                If P_021DataAddTblMfCarEtc() = False Then
                    Exit Function
                End If

                If P_021FldAddShitadoriTaxRitsu() = False Then  '(3)実行完了待ち
                    Exit Function
                End If
            End If

            If intHantei <= 21 Then  '2014/01/16
                If P_022QueryCreate() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 22 Then
                If P_023AddColumn_TblMfCustomer() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 23 Then
                If P_024AddColumnIndex_TblDtOrderMain() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 24 Then '2014/07/26
                If P_025AddColumn_TblDtShahanSubFuzoku() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 25 Then '2016/03/16
                If P_026DataAdd() = False Then
                    Exit Function
                End If

                If P_026DataChangeJibaiseki() = False Then
                    Exit Function
                End If

                ' The same routine is applied to two tables in turn; if the first call fails, the
                ' second table is not touched.
                If P_026DataChangeJibaisekiData("TblMfJibasekiHokenryo") = False Then
                    Exit Function
                End If

                If P_026DataChangeJibaisekiData("TblMfJibasekiHokenryoB") = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 26 Then '2017/06/14
                If P_027DataAddA() = False Then
                    Exit Function
                End If
                If P_027DataAddB() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 27 Then '2018/02/01
                If P_028FieldAddA() = False Then
                    Exit Function
                End If
            End If

            If intHantei <= 28 Then '2018/02/23
                If P_029DataAdd() = False Then
                    ' Return False has the same effect as the Exit Function used elsewhere,
                    ' because the result is already False and Finally still runs.
                    Return False
                End If
            End If

            '最新のバージョン情報をアップデート
            If P_Update_MdbVersion("2018/02/23") = False Then '最新のバージョンをアップデート
                ' This point is reached only after every selected step succeeded. The written
                ' value must lie past the last Case bound so the next run maps to level 0. If the
                ' write fails, the function returns False and the same steps run again next time.
                Exit Function
            End If
        End If

        Finally
            ' Runs on success, on every Exit Function inside Try, and when an exception leaves the
            ' block.
            If blnCloseDataDBFlg Then
                S_JetMdbCloseDataMdb()
            End If
        End Try

        ' Reached for level 0 as well as after a full upgrade, so True means the database is
        ' current and does not mean steps ran.
        AP_CheckMdbTableAndLayout = True

    End Function

    '****************************************************************
    '*　機能：　印刷系管理DBをチェック＆アップデート
    '*
    '*　戻値：　True-成功、False-失敗
    '*
    '*　説明：
    '*　　
    '****************************************************************
    Public Function AP_PRT_CheckMdbTableAndLayout() As Boolean
        '========================================================================================
        '過去バージョンでの適用済みバージョン番号をセット
        '
        '========================================================================================
        Const STR_DEFAULT_VERSION = "2011/08/25"    '仮のデフォルトバージョン

        ' Plays the same role for the print database as the flag in the main routine, but here it
        ' is set before the open attempt.
        Dim blnCloseDataDBFlg As Boolean = False
        Dim intHantei As Integer
        Dim strOldVersion As String

        AP_PRT_CheckMdbTableAndLayout = False

        ' The print connection is checked through its own open flag and opened with
        ' P_JetMdbOpenDataMDBPrtData(True); the error message also shows PubStrTmpFullName1.
        If PubBlnOpenModeDataPrtData = False Then
            blnCloseDataDBFlg = True

            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                S_MsgBox("データベースオープンエラー AP_PRT_CheckMdbTableAndLayout" & vbNewLine & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        'MDBバージョン取得
        strOldVersion = MjComTranslator.P_GetTransDataBaseVersionPRT(True)

        ' The default for the print database equals the first bound, so an unreadable version
        ' yields level 1 and runs all four print steps.
        If Not MjComStringProc.P_IsDate(strOldVersion) Then
            strOldVersion = STR_DEFAULT_VERSION
        End If

        ' Uses the same string ordering as the main routine. There are only four levels here, and
        ' anything after the fourth bound gets 0 and is left untouched.
        Select Case strOldVersion
            Case Is <= "2011/08/25" : intHantei = 1
            Case Is <= "2013/01/07" : intHantei = 2
            Case Is <= "2013/03/28" : intHantei = 3
            Case Is <= "2014/03/02" : intHantei = 4 '2014/04/25追加

            Case Else : intHantei = 0
        End Select

        Try
        ' Steps are cumulative as in the main routine: level n runs its own block and every later
        ' block in order, and the first False stops the chain.
        If intHantei <> 0 Then
            If intHantei <= 1 Then  ''2011/08/25 
                If P_PRT002AddColumn_DtPrintedUrikakeHanMain() = False Then
                    Exit Function
                End If
            End If
            If intHantei <= 2 Then  '2013/01/07
                If P_PRT003AddTable() = False Then
                    Exit Function
                End If
            End If
            If intHantei <= 3 Then  '2013/03/28
                If P_PRT004AddTable() = False Then
                    Exit Function
                End If
            End If
            If intHantei <= 4 Then  '2014/03/05 追加
                If P_PRT005AddColumn_DtPrintedUrikakeHanMain() = False Then
                    Exit Function
                End If
            End If

            '2014/04/25 追加
            If P_PRT_Update_MdbVersion("2014/04/25") = False Then '最新のバージョンをアップデート
                ' The written value lies after the fourth bound, so an upgraded print database
                ' maps to Case Else on the next run.
                Exit Function
            End If
        End If

        Finally
            ' Closes the print connection only if this function opened it, on normal exit, early
            ' exit or exception.
            If blnCloseDataDBFlg Then
                S_JetMdbCloseDataMdbPrtData()
            End If
        End Try

        ' True covers both an already current print database and a completed upgrade.
        AP_PRT_CheckMdbTableAndLayout = True
    End Function

    '****************************************************************
    '*　機能：　現在ある管理DBのバージョンを更新
    '*
    '*　戻値：　True-成功、False-失敗
    '*
    '*　説明：
    '*　　
    '****************************************************************
    Private Function P_Update_MdbVersion(ByVal InStrVersion) As Boolean
        ' Writes InStrVersion as the single version row (IdKey 1) of a_Version in the main
        ' database, inserting the row the first time and updating it afterwards.
        P_Update_MdbVersion = False

        Dim bRet As Boolean = False
        Dim blnCloseDataDBFlg As Boolean = Nothing
        Dim blnInsertData As Boolean = Nothing
        Dim strMessage As String
        Dim strSQL As String

        Dim myTrans As System.Data.OleDb.OleDbTransaction
        Dim olecmd As OleDb.OleDbCommand

        ' Opens the main database only when it is closed; the flag set here makes the close at the
        ' end happen only in that case.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnCloseDataDBFlg = True
        End If

        ' Creates a_Version, with a unique index on IdKey, when the table does not exist yet, so
        ' the first upgrade of an old database can still record its version.
        If P_CheckTableUmu("a_Version") = False Then
            P_001MakeTable_a_Version()
        End If

        ' Only the WHERE fragment is built here; P_GetRecCount receives the table name and this
        ' condition.
        strSQL = "WHERE IdKey= 1 "

        ' A count of zero or less selects an INSERT; otherwise the existing row is updated, so the
        ' table keeps one row keyed 1.
        If P_GetRecCount("a_Version", strSQL) <= 0 Then
            blnInsertData = True
        Else
            blnInsertData = False
        End If

        ' Both statements use a single "?" placeholder. OleDb binds parameters by position, so the
        ' name given to the parameter below plays no part in matching.
        If blnInsertData Then
            strSQL = "INSERT INTO a_Version"
            strSQL = strSQL & " ("
            strSQL = strSQL & "IdKey, "
            strSQL = strSQL & "UpdateDate) "
            strSQL = strSQL & "values ("
            strSQL = strSQL & "1, "
            strSQL = strSQL & "?"
            strSQL = strSQL & ")"
        Else
            strSQL = "UPDATE a_Version "
            strSQL = strSQL & "SET "
            strSQL = strSQL & "UpdateDate=? "
            strSQL = strSQL & "WHERE IdKey=1 "
        End If

        'トランを開始する
        myTrans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

        ' If the command construction or execution throws, the catch rolls back the transaction
        ' and shows the message along with the SQL text; bRet stays False.
        Try
            olecmd = New OleDb.OleDbCommand(strSQL, PubCnDat)
            ' Concatenating with "" turns the untyped argument into a string, and a Nothing
            ' argument becomes an empty string.
            olecmd.Parameters.AddWithValue("@UpdateDate", CStr("" & InStrVersion))
            ' With a transaction pending on the connection, OleDb refuses to run a command that is
            ' not enlisted in it, so this assignment must come before ExecuteNonQuery.
            olecmd.Transaction = myTrans
            olecmd.ExecuteNonQuery()
            olecmd.Dispose()

            'コミットする
            myTrans.Commit()
            ' bRet becomes True only after the commit succeeds.
            bRet = True
        Catch ex As Exception
            myTrans.Rollback()

            strMessage = ex.Message.ToString & vbNewLine & "P_Update_MdbVersion Error" & vbNewLine & strSQL

            S_MsgBox(strMessage, "S", 1)
        End Try

        ' Closing happens after the Try block, so it runs whether the write succeeded or was
        ' rolled back.
        If blnCloseDataDBFlg Then
            S_JetMdbCloseDataMdb()
        End If

        P_Update_MdbVersion = bRet
    End Function

    '****************************************************************
    '*  機能：現在ある印刷系管理DBのバージョンを更新
    '*　戻値：True-成功、False-失敗
    '****************************************************************
    Private Function P_PRT_Update_MdbVersion(ByVal InStrVersion) As Boolean
        ' Print-database version of the row write above, with the table creation done inline
        ' instead of through a helper.
        Dim bRet As Boolean = False
        Dim blnCloseDataDBFlg As Boolean = False
        Dim blnInsertData As Boolean = Nothing
        Dim strMessage As String
        Dim strSQL As String
        Dim myTrans As System.Data.OleDb.OleDbTransaction
        Dim olecmd As OleDb.OleDbCommand

        P_PRT_Update_MdbVersion = False

        If PubBlnOpenModeDataPrtData = False Then
            ' The close flag is set before the open attempt. If the open fails the function
            ' returns False at once and does not reach the close.
            blnCloseDataDBFlg = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                S_MsgBox("データベースオープンエラー P_PRT_Update_MdbVersion" & vbNewLine & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If
        ' Table and index creation errors are only printed to the debug output; the count and
        ' write below still run.
        If P_PRT_CheckTableUmu("a_Version") = False Then
            Try
                ' The layout matches the main database's a_Version: an integer key and a
                ' 50-character text version.
                olecmd = New OleDb.OleDbCommand("CREATE TABLE a_Version(IdKey INT, UpdateDate CHAR(50))", PubCnDatPrtData)
                olecmd.ExecuteNonQuery()
                ' The unique index on IdKey keeps a second row with key 1 from being inserted.
                olecmd = New OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON a_Version(IdKey)", PubCnDatPrtData)
                olecmd.ExecuteNonQuery()
            Catch ex As Exception
                Debug.Print(ex.Message.ToString & " P_PRT_Update_MdbVersion")
            End Try
        End If
        strSQL = "WHERE IdKey= 1 "
        ' Counts rows with IdKey 1 in the print database to choose between INSERT and UPDATE,
        ' exactly as in the main routine.
        If P_GetRecCountPrdData("a_Version", strSQL) <= 0 Then
            blnInsertData = True
        Else
            blnInsertData = False
        End If
        If blnInsertData Then
            strSQL = "INSERT INTO a_Version"
            strSQL = strSQL & " ("
            strSQL = strSQL & "IdKey, "
            strSQL = strSQL & "UpdateDate) "
            strSQL = strSQL & "values ("
            strSQL = strSQL & "1, "
            strSQL = strSQL & "?"
            strSQL = strSQL & ")"
        Else
            strSQL = "UPDATE a_Version "
            strSQL = strSQL & "SET "
            strSQL = strSQL & "UpdateDate=? "
            strSQL = strSQL & "WHERE IdKey=1 "
        End If
        'トランを開始する
        myTrans = PubCnDatPrtData.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
            olecmd = New OleDb.OleDbCommand(strSQL, PubCnDatPrtData)
            ' The version goes in through the single positional "?" parameter, enlisted below in
            ' the ReadCommitted transaction.
            olecmd.Parameters.AddWithValue("@UpdateDate", CStr("" & InStrVersion))
            olecmd.Transaction = myTrans
            olecmd.ExecuteNonQuery()
            olecmd.Dispose()
            'コミットする
            myTrans.Commit()
            bRet = True
        Catch ex As Exception
            ' Rolls back, then reports the error message together with the SQL text that failed.
            myTrans.Rollback()
            strMessage = ex.Message.ToString & vbNewLine & "P_PRT_Update_MdbVersion Error" & vbNewLine & strSQL
            S_MsgBox(strMessage, "S", 1)
        End Try
        ' Closes the print connection only when this call opened it.
        If blnCloseDataDBFlg Then
            S_JetMdbCloseDataMdbPrtData()
        End If
        P_PRT_Update_MdbVersion = bRet
    End Function


    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '機能：データベースにテーブルが存在するかどうかをチェックする
    '
    '引数：InStrTableName   : テーブル名
    '
    '戻値：テーブルが存在する場合 True
    '
    '備考：
    '
    '--------------------------------------------------------------------------------
    Public Function P_CheckTableUmu(ByVal InStrTableName As String) As Boolean
        ' Holds whether a user table named InStrTableName exists; the method opens the main
        ' database if needed and closes it again only if it opened it.
        Dim blnTableCheck As Boolean
        Dim blnFlgOpenData As Boolean
        Dim OdrDtDt As DataTable
        Dim OdrDtRE As DataRow
        Dim ReUnq As Integer
        Dim RefReUnq() As String

        P_CheckTableUmu = False
        blnTableCheck = False
        blnFlgOpenData = False

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'データベースがオープンしていなければオープンする
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－

        If PubBlnOpenModeData = False Then
            ' On an open failure the method returns False, which callers cannot tell apart from an
            ' absent table.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnFlgOpenData = True
        End If

        ' The four restrictions are catalog, schema, table name and table type. Only the type is
        ' fixed, to "TABLE", so the list holds every ordinary table and leaves out views and
        ' system tables.
        OdrDtDt = PubCnDat.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        ReUnq = 0
        ' Slot 0 of the array stays unused, and names are stored from index 1. An upper bound of 0
        ' therefore means the schema returned no tables.
        ReDim RefReUnq(ReUnq)
        For Each OdrDtRE In OdrDtDt.Rows
            ReUnq = ReUnq + 1
            ReDim Preserve RefReUnq(ReUnq)
            ' Column 2 of a Tables schema row is the table name.
            RefReUnq(ReUnq) = OdrDtRE(2)
        Next

        ' Linear search from index 1 that stops at the first equal name or after the last slot.
        ' With three tables, a name not present is compared three times, and the fourth increment
        ' ends the loop.
        If UBound(RefReUnq) > 0 Then
            Dim Loopflg As Boolean = False
            ReUnq = 0
            While Loopflg = False
                ReUnq = ReUnq + 1
                If ReUnq > UBound(RefReUnq) Then
                    Loopflg = True
                Else
                    If RefReUnq(ReUnq) = InStrTableName Then
                        blnTableCheck = True
                        Loopflg = True
                    End If
                End If
            End While
        End If

        ' The schema table is released before the optional close so the result does not depend on
        ' the connection staying open.
        OdrDtDt.Dispose()
        OdrDtRE = Nothing

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'データベースをクローズする（あらかじめオープンされていない場合のみ）
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        If blnFlgOpenData = True Then
            S_JetMdbCloseDataMdb()
        End If

        ' False when the name is absent and also when the database could not be opened.
        P_CheckTableUmu = blnTableCheck

    End Function

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '機能：データベースにクエリーが存在するかどうかをチェックする
    '
    '引数：InStrTableName   : テーブル名
    '
    '戻値：テーブルが存在する場合 True
    '
    '備考：
    '
    '--------------------------------------------------------------------------------
    Public Function P_CheckQueryUmu(ByVal InStrTableName As String) As Boolean
        Dim blnTableCheck As Boolean
        Dim blnFlgOpenData As Boolean
        Dim OdrDtDt As DataTable
        Dim OdrDtRE As DataRow
        Dim ReUnq As Integer
        Dim RefReUnq() As String

        P_CheckQueryUmu = False
        blnTableCheck = False
        blnFlgOpenData = False

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'データベースがオープンしていなければオープンする
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnFlgOpenData = True
        End If

        ' Reads the Views schema with no restrictions, so every view the provider reports is
        ' listed and then searched by name.
        OdrDtDt = PubCnDat.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Views, New Object() {})

        ReUnq = 0
        ReDim RefReUnq(ReUnq)
        For Each OdrDtRE In OdrDtDt.Rows
            ReUnq = ReUnq + 1
            ReDim Preserve RefReUnq(ReUnq)
            ' Column 2 of a Views schema row is the view name, stored from index 1 like the table
            ' names above.
            RefReUnq(ReUnq) = OdrDtRE(2)
        Next

        ' Same linear search as the table check: a match sets the flag and ends the loop, and
        ' running past the last slot ends it with False.
        If UBound(RefReUnq) > 0 Then
            Dim Loopflg As Boolean = False
            ReUnq = 0
            While Loopflg = False
                ReUnq = ReUnq + 1
                If ReUnq > UBound(RefReUnq) Then
                    Loopflg = True
                Else
                    If RefReUnq(ReUnq) = InStrTableName Then
                        blnTableCheck = True
                        Loopflg = True
                    End If
                End If
            End While
        End If

        OdrDtDt.Dispose()
        OdrDtRE = Nothing

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'データベースをクローズする（あらかじめオープンされていない場合のみ）
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        If blnFlgOpenData = True Then
            S_JetMdbCloseDataMdb()
        End If

        ' The parameter is named for tables, but the value returned tells whether a view of that
        ' name exists.
        P_CheckQueryUmu = blnTableCheck

    End Function

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '機能：印刷系データベースにテーブルが存在するかどうかをチェックする
    '
    '引数：InStrTableName   : テーブル名
    '
    '戻値：テーブルが存在する場合 True
    '
    '備考：
    '     
    '--------------------------------------------------------------------------------
    Public Function P_PRT_CheckTableUmu(ByVal InStrTableName As String) As Boolean
        Dim blnTableCheck As Boolean
        Dim blnFlgOpenData As Boolean
        Dim OdrDtDt As DataTable
        Dim OdrDtRE As DataRow
        Dim ReUnq As Integer
        Dim RefReUnq() As String

        P_PRT_CheckTableUmu = False
        blnTableCheck = False
        blnFlgOpenData = False

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'データベースがオープンしていなければオープンする
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        If PubBlnOpenModeDataPrtData = False Then
            ' The close flag is set before the open attempt; on failure the method returns False
            ' without closing.
            blnFlgOpenData = True
            If P_JetMdbOpenDataMDBPrtData(True) = False Then
                S_MsgBox("データベースオープンエラー P_PRT_Update_MdbVersion" & vbNewLine & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        ' Same restrictions as the main check, applied to the print connection: only ordinary
        ' tables, matched by name in column 2.
        OdrDtDt = PubCnDatPrtData.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

        ReUnq = 0
        ReDim RefReUnq(ReUnq)
        For Each OdrDtRE In OdrDtDt.Rows
            ReUnq = ReUnq + 1
            ReDim Preserve RefReUnq(ReUnq)
            RefReUnq(ReUnq) = OdrDtRE(2)
        Next

        ' Identical search: index 0 is unused and the first equal name ends the loop with True.
        If UBound(RefReUnq) > 0 Then
            Dim Loopflg As Boolean = False
            ReUnq = 0
            While Loopflg = False
                ReUnq = ReUnq + 1
                If ReUnq > UBound(RefReUnq) Then
                    Loopflg = True
                Else
                    If RefReUnq(ReUnq) = InStrTableName Then
                        blnTableCheck = True
                        Loopflg = True
                    End If
                End If
            End While
        End If

        OdrDtDt.Dispose()
        OdrDtRE = Nothing

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'データベースをクローズする（あらかじめオープンされていない場合のみ）
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        If blnFlgOpenData = True Then
            ' Closes the print database only when this method opened it.
            S_JetMdbCloseDataMdbPrtData()
        End If

        P_PRT_CheckTableUmu = blnTableCheck

    End Function

    '****************************************************************
    '*　機能：　マスター＆トラン＆レイアウトをインデックスを作成
    '*
    '*　戻値：　True-成功、False-失敗
    '*
    '*　説明：
    '*　　
    '****************************************************************
    Private Function P_000MakeTable() As Boolean
        ' Runs a fixed set of DDL statements on the main database with no error handling, so any
        ' failing statement raises to the caller.
        Dim blnRtn As Boolean = False
        Dim blnCloseDataDBFlg As Boolean = False
        Dim olecmd As OleDb.OleDbCommand

        P_000MakeTable = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnCloseDataDBFlg = True
        End If

        ' The column list covers text, date, integer, double and currency fields.
        olecmd = New OleDb.OleDbCommand("ALTER TABLE XXXXX (CustomerCd INT, CustTxtYobi1 CHAR(255), CustTxtYobi2 CHAR(255), CustTxtYobi3 CHAR(255), CustTxtYobi4 CHAR(255), CustTxtYobi5 CHAR(255), CustDateYob1 Date, CustDateYob2 Date, CustDateYob3 Date, CustLongYob1 INT, CustLongYob2 INT, CustLongYob3 INT, CustDblYob1 Double, CustLongYob1 INT, CustLongYob2 INT, CustLongYob3 INT, CustMoneyYob1 CURRENCY, CustMoneyYob2 CURRENCY, CustMoneyYob3 CURRENCY, DblArea Double, Money1 currency)", PubCnDat)
        olecmd.ExecuteNonQuery()

        'インデックスを張る
        olecmd = New OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON TblMfCustomerHosoku(CustomerCd)", PubCnDat)
        ' The unique index on CustomerCd rejects duplicate customer codes once it exists; creating
        ' it fails if duplicates are already present.
        olecmd.ExecuteNonQuery()
        olecmd = New OleDb.OleDbCommand("CREATE INDEX INDEX02 ON TblMfCustomerHosoku(商品名)", PubCnDat)
        ' The second index is non-unique.
        olecmd.ExecuteNonQuery()

        ' Reached only when every statement above succeeded, since none of them is wrapped in a
        ' Try.
        blnRtn = True

        If blnCloseDataDBFlg Then
            S_JetMdbCloseDataMdb()
        End If

        P_000MakeTable = blnRtn
    End Function

    '****************************************************************
    '*　機能：　a_Version テーブル作成
    '*
    '*　戻値：　True-成功、False-失敗
    '*
    '*　説明：
    '*　　
    '****************************************************************
    Private Function P_001MakeTable_a_Version() As Boolean
        Dim blnRtn As Boolean = False
        Dim blnCloseDataDBFlg As Boolean = False
        Dim olecmd As OleDb.OleDbCommand
        ' A method-level variable serves as the target of both Catch clauses below.
        Dim ex As Exception
        P_001MakeTable_a_Version = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnCloseDataDBFlg = True
        End If

        Try
            ' If the table already exists this throws, and the outer catch leaves the result False
            ' without trying the index.
            olecmd = New OleDb.OleDbCommand("CREATE TABLE a_Version(IdKey INT, UpdateDate CHAR(50))", PubCnDat)
            olecmd.ExecuteNonQuery()
            Try
                ' The inner Try separates an index failure from a table failure in the debug
                ' output; in both cases the result stays False.
                olecmd = New OleDb.OleDbCommand("CREATE UNIQUE INDEX INDEX01 ON a_Version(IdKey)", PubCnDat)
                olecmd.ExecuteNonQuery()
                ' True only when both the table and its unique index on IdKey were created in this
                ' call.
                blnRtn = True
            Catch ex
                Debug.Print(ex.Message.ToString & " P_MakeTable001_a_Version1")
            End Try
        Catch ex
            ' Failures go only to the debug output; no message is shown to the user.
            Debug.Print(ex.Message.ToString & " P_MakeTable001_a_Version2")
        End Try

        If blnCloseDataDBFlg Then
            S_JetMdbCloseDataMdb()
        End If

        ' Returns False both when creation fails and when a_Version already exists.
        P_001MakeTable_a_Version = blnRtn
    End Function

    '****************************************************************
    '*　機能：　TblMfCustomerにカラムを追加
    '*
    '*　戻値：　True-成功、False-失敗
    '*
    '*　説明：
    '*　　
    '****************************************************************
    Private Function P_001AddColumn_TblMfCustomer() As Boolean
        ' Extends TblMfCustomer with extra columns and six single-column indexes, checking the
        ' schema first so a rerun on a partly upgraded database skips the parts already present.
        Dim blnRtn As Boolean = False
        Dim blnCloseDataDBFlg As Boolean = False
        Dim olecmd As OleDb.OleDbCommand
        Dim ex As Exception
        P_001AddColumn_TblMfCustomer = False

        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnCloseDataDBFlg = True
        End If

        ' The outer Try covers the column addition, and the inner Try covers the index creation.
        Try
            ' All the columns are added in one statement. The statement is skipped when the first
            ' column already exists, and each index is created only when it is missing.
            If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, "TblMfCustomer", "PrintDateKbnEst"}) Then
            olecmd = New OleDb.OleDbCommand("ALTER TABLE TblMfCustomer ADD COLUMN PrintDateKbnEst INT NULL, PrintDateKbnBill INT NULL, PrintDateKbnDel INT NULL, TextYobi1 CHAR(10) NULL, TextYobi2 CHAR(10) NULL, TextYobi3 CHAR(10) NULL, TextYobi4 CHAR(10) NULL, TextYobi5 CHAR(10) NULL, TextYobiBig CHAR(255) NULL, Date1 Date NULL", PubCnDat)
            olecmd.ExecuteNonQuery()
            End If
            Try
                ' Index restrictions are catalog, schema, index name, type and table name. Here
                ' the index name and the table are fixed, so a match means that index already
                ' exists on TblMfCustomer.
                If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Indexes, New Object() {Nothing, Nothing, "Index_TextYobi1", Nothing, "TblMfCustomer"}) Then
                olecmd = New OleDb.OleDbCommand("CREATE INDEX Index_TextYobi1 ON TblMfCustomer(TextYobi1)", PubCnDat)
                olecmd.ExecuteNonQuery()
                End If
                If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Indexes, New Object() {Nothing, Nothing, "Index_TextYobi2", Nothing, "TblMfCustomer"}) Then
                olecmd = New OleDb.OleDbCommand("CREATE INDEX Index_TextYobi2 ON TblMfCustomer(TextYobi2)", PubCnDat)
                olecmd.ExecuteNonQuery()
                End If
                If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Indexes, New Object() {Nothing, Nothing, "Index_TextYobi3", Nothing, "TblMfCustomer"}) Then
                olecmd = New OleDb.OleDbCommand("CREATE INDEX Index_TextYobi3 ON TblMfCustomer(TextYobi3)", PubCnDat)
                olecmd.ExecuteNonQuery()
                End If
                If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Indexes, New Object() {Nothing, Nothing, "Index_TextYobi4", Nothing, "TblMfCustomer"}) Then
                olecmd = New OleDb.OleDbCommand("CREATE INDEX Index_TextYobi4 ON TblMfCustomer(TextYobi4)", PubCnDat)
                olecmd.ExecuteNonQuery()
                End If
                If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Indexes, New Object() {Nothing, Nothing, "Index_TextYobi5", Nothing, "TblMfCustomer"}) Then
                olecmd = New OleDb.OleDbCommand("CREATE INDEX Index_TextYobi5 ON TblMfCustomer(TextYobi5)", PubCnDat)
                olecmd.ExecuteNonQuery()
                End If
                If Not P_001SchemaUmu(OleDb.OleDbSchemaGuid.Indexes, New Object() {Nothing, Nothing, "Index_Date1", Nothing, "TblMfCustomer"}) Then
                olecmd = New OleDb.OleDbCommand("CREATE INDEX Index_Date1 ON TblMfCustomer(Date1)", PubCnDat)
                olecmd.ExecuteNonQuery()
                End If
                ' Set only when every index check and creation succeeded. An index error jumps to
                ' the empty Catch, skips this line, and the method returns False without any
                ' message.
                blnRtn = True
            Catch ex
            End Try
            ' olecmd is still Nothing when the columns and all six indexes already existed, so no
            ' command was created.
            If olecmd IsNot Nothing Then olecmd.Dispose()
        Catch ex
            ' An error from the column check or the ALTER TABLE statement is printed to the debug
            ' output, and the method returns False.
            Debug.Print(ex.Message.ToString)
        End Try

        If blnCloseDataDBFlg Then
            S_JetMdbCloseDataMdb()
        End If

        ' False from here stops the upgrade chain before the version is written, so the step runs
        ' again next time.
        P_001AddColumn_TblMfCustomer = blnRtn
    End Function

    ''' <summary>
    ''' Returns True when the schema collection given by InGuid has at least one row matching
    ''' InRestrictions.
    ''' </summary>
    Private Function P_001SchemaUmu(ByVal InGuid As Guid, ByVal InRestrictions() As Object) As Boolean
        ' Uses PubCnDat directly without the open check, so the main connection must already be
        ' open; callers in this module open it first.
        Dim OdrDtDt As DataTable = PubCnDat.GetOleDbSchemaTable(InGuid, InRestrictions)
        ' Any row counts as a match, so the restrictions must be specific enough to single out one
        ' column or index.
        P_001SchemaUmu = OdrDtDt.Rows.Count > 0
        OdrDtDt.Dispose()
    End Function

End Module
