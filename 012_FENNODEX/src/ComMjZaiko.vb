' Keeps stock totals in TblDtZaiko in step with movement records in TblDtZaikoIdou, using global
' OleDb connections to a DATA, a temporary and a log database. Movements become delta rows in
' TmpZaikoKoshin, each with a KasanKubun multiplier and UPD flags naming the columns it changes.
' P_UpdateTblDtZaiko adds them to stock rows inside the caller's transaction, and
' P_MakeZaikoKoshinLog copies them to the log database. A parallel copy in TmpTblDtZaikoIdou
' drives P_UpdateOrderMemberZaiko, which adjusts YobiNum1 on order member rows. Routines open a
' connection only when it is closed and close only what they opened, and records move as arrays or
' tab-joined strings indexed by the field-list constants.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module ComMjZaiko

#Region "定数定義"


    ''' <summary>
    ''' Column order of TblDtZaiko as this module uses it. Indexes 0-3 are the key (CategoryId,
    ''' IdKey, BlanchNo, SokoNo), 4-22 are numeric quantities, 23-29 are text and audit columns, and
    ''' 30 is DeleteFlg. Code elsewhere uses these positions as bare numbers. Readers that run
    ''' SELECT * also assume the table's physical column order is this same order, so adding or
    ''' moving a name here shifts every index.
    ''' </summary>
    Const CnStrDtZaikoFldList As String = "CategoryId,IdKey,BlanchNo,SokoNo," _
                                        & "ZaikoMinAlarmSu,ZaikoMaxAlarmSu," _
                                        & "ZaikoMinAlarmSuYobi1,ZaikoMaxAlarmSuYobi1,ZaikoNow,ZaikoFuryoSu," _
                                        & "ZaikoYoteiInShiire,ZaikoYoteiInIdou,ZaikoYoteiInFuryoIdou," _
                                        & "ZaikoYoteiOut,ZaikoIdochuSu,ZaikoFuryoIdochuSu," _
                                        & "ZaikoYobiSu1,ZaikoYobiSu2,ZaikoYobiSu3,ZaikoYobiSu4," _
                                        & "ZaikoYobiSu5,ZaikoYobiSu6,ZaikoYobiSu7," _
                                        & "YobiText1,YobiText2,YobiText3," _
                                        & "CreateDay,CreateUser," _
                                        & "UpdateDay,UpdateUser," _
                                        & "DeleteFlg"
    ''' <summary>
    ''' Name of the temporary delta table, which P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou clears and
    ''' fills through the temporary connection.
    ''' </summary>
    Const CnStrTmpZaikoKoshinTemp As String = "TmpZaikoKoshin"
    ''' <summary>
    ''' Column order of TmpZaikoKoshin. Index 0 is KasanKubun, 1-26 repeat TblDtZaiko columns 0-25
    ''' shifted up by one, and 27-48 are the UPD01-UPD22 flags. UPDn sits at index 26+n and guards
    ''' the delta column at index n+4, so UPD05 (31) pairs with ZaikoNow (9) and UPD06 (32) pairs
    ''' with ZaikoFuryoSu (10).
    ''' </summary>
    Const CnStrTmpFlds As String = "KasanKubun,CategoryId,IdKey,BlanchNo,SokoNo," _
                                & "ZaikoMinAlarmSu,ZaikoMaxAlarmSu," _
                                & "ZaikoMinAlarmSuYobi1,ZaikoMaxAlarmSuYobi1,ZaikoNow,ZaikoFuryoSu," _
                                & "ZaikoYoteiInShiire,ZaikoYoteiInIdou,ZaikoYoteiInFuryoIdou," _
                                & "ZaikoYoteiOut,ZaikoIdochuSu,ZaikoFuryoIdochuSu," _
                                & "ZaikoYobiSu1,ZaikoYobiSu2,ZaikoYobiSu3,ZaikoYobiSu4," _
                                & "ZaikoYobiSu5,ZaikoYobiSu6,ZaikoYobiSu7," _
                                & "YobiText1,YobiText2,YobiText3," _
                                & "UPD01,UPD02,UPD03,UPD04,UPD05," _
                                & "UPD06,UPD07,UPD08,UPD09,UPD10," _
                                & "UPD11,UPD12,UPD13,UPD14,UPD15," _
                                & "UPD16,UPD17,UPD18,UPD19,UPD20," _
                                & "UPD21,UPD22"
    ''' <summary>
    ''' Upper bound of the CnStrTmpFlds list (49 names, indexes 0-48). It sizes the delta arrays and
    ''' is also the index of the last UPD flag.
    ''' </summary>
    Const CnIntTmpZaikoKoshinMaxTemp As Integer = 48

    ''' <summary>
    ''' Temporary table that receives copies of movement rows, read later by
    ''' P_UpdateOrderMemberZaiko.
    ''' </summary>
    Const CnStrTmpTblDtZaikoIdou As String = "TmpTblDtZaikoIdou"
    ''' <summary>
    ''' Same layout as CnStrDtZaikoIdouFldList for indexes 0-44, but index 45 is DataKubun instead
    ''' of LngPriKeyYobi. DataKubun later decides whether IdouSu is subtracted or added.
    ''' </summary>
    Const CnStrTmpFldIdou As String = "BlanchNo,SokoNo,NyuShukoDay,CategoryId,IdKey,Kubun,BlcNo," _
                                    & "IdouSu,ZaikoYobiSu1,ZaikoYobiSu2,ZaikoYobiSu3,OutBlanchNo,OutSokoNo," _
                                    & "InBlanchNo,InSokoNo,YobiBlanchNo,YobiSokoNo,KanryoYoteiDay," _
                                    & "YobiDay1,YobiDay2,YobiDay3,YobiDay4,YobiDay5,ShiiresakiCd," _
                                    & "ShireTanka,ShireKakaku,OrderNo,OrderBlcNo,ShireNo,ShireBlcNo,HenpinsakiCd," _
                                    & "YobiCode,YobiCodeBlcNo,YobiText1,YobiText2,YobiText3,Notes,CreateDay,CreateUser," _
                                    & "UpdateDay,UpdateUser,DeleteFlg,YobiMemo1,YobiMemo2,YobiMemo3,DataKubun"

    ''' <summary>
    ''' Holds the same table name as CnStrTmpZaikoKoshinTemp. Which database the log rows land in
    ''' depends only on the connection P_MakeZaikoKoshinLog runs the insert on.
    ''' </summary>
    Const CnStrTmpZaikoKoshinLog As String = "TmpZaikoKoshin"
    ''' <summary>
    ''' Log layout: the 49 CnStrTmpFlds columns followed by CreateDay (49) and CreateUser (50).
    ''' P_MakeZaikoKoshinLog stamps those two with the current day and user.
    ''' </summary>
    Const CnStrLogFlds As String = "KasanKubun,CategoryId,IdKey,BlanchNo,SokoNo," _
                                & "ZaikoMinAlarmSu,ZaikoMaxAlarmSu," _
                                & "ZaikoMinAlarmSuYobi1,ZaikoMaxAlarmSuYobi1,ZaikoNow,ZaikoFuryoSu," _
                                & "ZaikoYoteiInShiire,ZaikoYoteiInIdou,ZaikoYoteiInFuryoIdou," _
                                & "ZaikoYoteiOut,ZaikoIdochuSu,ZaikoFuryoIdochuSu," _
                                & "ZaikoYobiSu1,ZaikoYobiSu2,ZaikoYobiSu3,ZaikoYobiSu4," _
                                & "ZaikoYobiSu5,ZaikoYobiSu6,ZaikoYobiSu7," _
                                & "YobiText1,YobiText2,YobiText3," _
                                & "UPD01,UPD02,UPD03,UPD04,UPD05," _
                                & "UPD06,UPD07,UPD08,UPD09,UPD10," _
                                & "UPD11,UPD12,UPD13,UPD14,UPD15," _
                                & "UPD16,UPD17,UPD18,UPD19,UPD20," _
                                & "UPD21,UPD22," _
                                & "CreateDay,CreateUser"

    ''' <summary>
    ''' Upper bound of CnStrLogFlds (51 names, indexes 0-50). It sizes the log row array so that
    ''' indexes 49 and 50 exist.
    ''' </summary>
    Const CnIntTmpZaikoKoshinMaxData As Integer = 50

    ''' <summary>
    ''' Column order of TblDtZaikoIdou, 46 names. Indexes 0-6 identify a movement (BlanchNo, SokoNo,
    ''' NyuShukoDay, CategoryId, IdKey, Kubun, BlcNo), 7 is IdouSu, 26-27 are OrderNo and
    ''' OrderBlcNo, 35 is YobiText3 and 45 is LngPriKeyYobi. The SQL builders decide quoting by
    ''' these positions.
    ''' </summary>
    Const CnStrDtZaikoIdouFldList As String = "BlanchNo,SokoNo,NyuShukoDay,CategoryId,IdKey,Kubun,BlcNo," _
                                            & "IdouSu,ZaikoYobiSu1,ZaikoYobiSu2,ZaikoYobiSu3,OutBlanchNo,OutSokoNo," _
                                            & "InBlanchNo,InSokoNo,YobiBlanchNo,YobiSokoNo,KanryoYoteiDay," _
                                            & "YobiDay1,YobiDay2,YobiDay3,YobiDay4,YobiDay5,ShiiresakiCd," _
                                            & "ShireTanka,ShireKakaku,OrderNo,OrderBlcNo,ShireNo,ShireBlcNo,HenpinsakiCd," _
                                            & "YobiCode,YobiCodeBlcNo,YobiText1,YobiText2,YobiText3,Notes,CreateDay,CreateUser," _
                                            & "UpdateDay,UpdateUser,DeleteFlg,YobiMemo1,YobiMemo2,YobiMemo3,LngPriKeyYobi"


#End Region

#Region "ZAIKO 更新処理"
    '************************************************************************************************
    '* 機能      :   受渡時 在庫更新  Tempの更新データをDataへ更新する
    '* 機能説明  :   TmpZaikoKoshinの更新データを元にTblDtZaikoを更新、又は新規追加する
    '* 戻り値    :   True - 更新成功、False - 更新失敗
    '* 備考      :   
    '************************************************************************************************
    Public Function P_UpdateTblDtZaiko(ByVal InDatTransaction As OleDbTransaction) As Boolean
        ' Applies every TmpZaikoKoshin delta row to TblDtZaiko. For each row it reads the matching
        ' stock row, or builds a zeroed one, and adds KasanKubun times each flagged delta. It then
        ' writes the result back with an UPDATE or INSERT enlisted in InDatTransaction. It never
        ' commits or rolls back; a False return tells the caller that at least one statement
        ' failed or the read stopped early.
        Dim BlnRtn As Boolean = False
        Dim BlnIns As Boolean
        Dim BlnClosePubCnDat As Boolean = False
        Dim BlnClosePubCnTemp1 As Boolean = False
        Dim StrTmpZaikoKoshinTimp() As String
        Dim StrSql As String
        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader
        Dim IntCnt1 As Integer
        Dim IntCnt2 As Integer
        Dim IntTmpZaikoKoshinMaxData As Integer
        Dim IntErr As Integer = 0
        Dim strSqlIns As String
        Dim strSql1 As String
        Dim strSql2 As String
        Dim strSql3 As String
        Dim strSql4 As String
        Dim CtlCmd As OleDbCommand

        'DATAデータベースOPEN状態チェック
        If PubBlnOpenModeData = False Then
            ' DATA is opened here only when its flag shows it closed, and BlnClosePubCnDat records
            ' that so the exit block closes it again. A connection the caller already opened,
            ' together with its transaction, is left open.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("DATA MDB OPEN ERROR CAN NOT DO THIS PROCESS P_UpdateTblDtZaiko", "S", 1)
                GoTo EXIT_P_UpdateTblDtZaiko
            End If
            BlnClosePubCnDat = True
        End If
        'TEMP1データベースOpen状態チェック
        BlnClosePubCnTemp1 = False
        If PubBlnOpenModeTemp1 = False Then
            ' The temporary database gets the same treatment; TmpZaikoKoshin lives there and is
            ' read through PubCnectTemp1.
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("TEMP MDB OPEN ERROR CAN NOT DO THIS PROCESS P_UpdateTblDtZaiko", "S", 1)
                GoTo EXIT_P_UpdateTblDtZaiko
            End If
            BlnClosePubCnTemp1 = True
        End If

        ' The split is used only to learn the TblDtZaiko upper bound (30), which sizes the array
        ' built for a stock row that does not exist yet.
        StrTmpZaikoKoshinTimp = CnStrDtZaikoFldList.Split(CChar(","))
        IntTmpZaikoKoshinMaxData = UBound(StrTmpZaikoKoshinTimp)
        StrSql = "SELECT * "
        StrSql = StrSql & "FROM TmpZaikoKoshin "
        StrSql = StrSql & ""
        ' Sorting by KasanKubun and then IdKey fixes the order in which deltas are applied. Every
        ' row re-reads TblDtZaiko inside the same transaction, so a second delta for the same key
        ' sees the first one's write. The first delta may insert the row and the next one then
        ' updates it.
        StrSql = StrSql & "ORDER BY KasanKubun, IdKey;"
        IntErr = 0

        ' The reader on the temporary connection stays open for the whole loop, while all writes
        ' go through PubCnDat, a different connection.
        CtlCmd = New OleDbCommand(StrSql, PubCnectTemp1)
        'コマンドオブジェクトを作成し、StrSql作成関数の戻り値をセット
        Rs = CtlCmd.ExecuteReader()
        Try
            While Rs.Read()
                If Rs.HasRows = True Then
                    ' Reset before the lookup, which resizes the array to 31 entries whether or
                    ' not a row is found.
                    ReDim StrTmpZaikoKoshinTimp(0)
                    ' False means no stock row matches the four key values, so that branch builds
                    ' a fresh record. On True the array already holds the stored row as strings.
                    If P_GetAllFieldTblDtZaikoOnTransaction(Rs("CategoryId").ToString, Rs("IdKey").ToString, Rs("BlanchNo").ToString, Rs("SokoNo").ToString, StrTmpZaikoKoshinTimp, InDatTransaction) = False Then
                        BlnIns = False
                        ' Default layout of a new stock row, by index: 0-3 take the key from the
                        ' delta row, 4-22 become "0" and 23-25 are empty text. Indexes 26 and 28
                        ' get the current day, 27 and 29 the current user id, and 30 (DeleteFlg)
                        ' gets "0".
                        ReDim StrTmpZaikoKoshinTimp(IntTmpZaikoKoshinMaxData)
                        StrTmpZaikoKoshinTimp(0) = Rs("CategoryId").ToString
                        StrTmpZaikoKoshinTimp(1) = Rs("IdKey").ToString
                        StrTmpZaikoKoshinTimp(2) = Rs("BlanchNo").ToString
                        StrTmpZaikoKoshinTimp(3) = Rs("SokoNo").ToString
                        For IntCnt1 = 4 To UBound(StrTmpZaikoKoshinTimp)
                            Select Case IntCnt1
                                ' Indexes 23 and above are text or audit columns with their own
                                ' defaults. Everything below is a quantity and starts at zero so
                                ' that deltas can be added to it.
                                Case 23 To UBound(StrTmpZaikoKoshinTimp)
                                    Select Case IntCnt1
                                        Case 26, 28
                                            StrTmpZaikoKoshinTimp(IntCnt1) = MjComStringProc.P_GetDayOfNow(1)
                                        Case 27, 29
                                            StrTmpZaikoKoshinTimp(IntCnt1) = Trim(PubStrUserId & Space(1))
                                        Case 30
                                            StrTmpZaikoKoshinTimp(IntCnt1) = CStr(0)
                                        Case Else
                                            StrTmpZaikoKoshinTimp(IntCnt1) = ""
                                    End Select
                                Case Else
                                    StrTmpZaikoKoshinTimp(IntCnt1) = CStr(0)
                            End Select
                        Next
                    Else
                        ' BlnIns is True when the stored row exists. Passed to
                        ' P_MakeSqlForUpdateTblDtZaiko, True selects UPDATE and False selects
                        ' INSERT.
                        BlnIns = True
                    End If
                    ' Walks the UPD01-UPD22 flags (temp columns 27-48); flag column c guards delta
                    ' column c-22 and stock index c-23. Example: UPD05 in column 31 is "1",
                    ' KasanKubun is -1, the ZaikoNow delta in column 9 is 4 and the stored
                    ' ZaikoNow (index 8) is 10. The stored value becomes 10 + (-1 × 4) = 6.
                    ' Columns are read by position, so TmpZaikoKoshin must have the CnStrTmpFlds
                    ' column order.
                    For IntCnt1 = 27 To CnIntTmpZaikoKoshinMaxTemp
                        If Rs(IntCnt1).ToString = "1" Then
                            StrTmpZaikoKoshinTimp(IntCnt1 - 23) = CStr(CDbl(StrTmpZaikoKoshinTimp(IntCnt1 - 23)) + CDbl(Rs("KasanKubun").ToString) * CDbl(Rs(IntCnt1 - 22).ToString))
                        End If
                    Next
                    ' Builds the statement from the adjusted array. For an existing row, every
                    ' column including the key is written back.
                    strSqlIns = P_MakeSqlForUpdateTblDtZaiko(BlnIns, StrTmpZaikoKoshinTimp)
                    Try
                        ' Each write is enlisted in the caller's transaction. While PubCnDat has a
                        ' pending transaction, OleDb refuses to run a command on it that does not
                        ' carry that transaction.
                        Cmd = New OleDbCommand(strSqlIns, PubCnDat)
                        Cmd.Transaction = InDatTransaction
                        Cmd.ExecuteNonQuery()
                        Cmd.Dispose()
                    Catch ex As Exception
                        ' A failing statement is reported with its SQL and counted, and the loop
                        ' moves on to the next delta. Later rows are still written into the same
                        ' transaction.
                        S_MsgBox(ex.Message.ToString & vbNewLine & "P_UpdateTblDtZaiko 2 S=" & strSqlIns, "S", 1)
                        IntErr = IntErr + 1
                    End Try
                End If
            End While
        Catch ex As Exception
            ' A failure while reading TmpZaikoKoshin, or while building a statement, abandons the
            ' remaining rows. The reader is closed and the routine returns False through the exit
            ' block.
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_UpdateTblDtZaiko", "S", 1)
            Rs.Close()
            CtlCmd.Dispose()
            GoTo EXIT_P_UpdateTblDtZaiko
        End Try
        ' クローズ
        Rs.Close()
        CtlCmd.Dispose()

        ' Success requires that no individual write failed. A delta whose flags are all zero still
        ' produces a statement and still counts.
        If IntErr = 0 Then
            BlnRtn = True
        End If

' Shared exit for every path: it closes only the connections this call opened and then returns the
' result.
EXIT_P_UpdateTblDtZaiko:
        '****************************************************************
        '******************  後 処 理　L_END
        '****************************************************************
        ' DataDBオープン状態チェック
        If BlnClosePubCnDat = True Then
            S_JetMdbCloseDataMdb()
        End If

        ' TempDBオープン状態チェック
        If BlnClosePubCnTemp1 = True Then
            S_JetMdbCloseTempMdb1()
        End If

        Return BlnRtn
    End Function

    '************************************************************************************************
    '* 機能      :   
    '*           :    
    '* 機能説明  :   TmpZaikoKoshinからTblDtZaiko更新ストリングを作成する　つまりSQLの作成
    '*           : 
    '* 戻り値    :   更新文字列を返す
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_MakeSqlForUpdateTblDtZaiko(ByVal InBlnUpdateMode As Boolean, ByVal InStrDatTbl() As String) As String
        ' Builds one SQL statement for TblDtZaiko from a 31-entry string array in
        ' CnStrDtZaikoFldList order; it executes nothing. InBlnUpdateMode True yields an UPDATE
        ' keyed on the first four entries, and False yields an INSERT of all columns.
        Dim StrSql As String = ""
        Dim StrFlds() As String
        Dim StrSqlPrc As String
        Dim IntCnt As Integer

        StrFlds = CnStrDtZaikoFldList.Split(CChar(",")) 'フィールド名構造体を作成する
        If InBlnUpdateMode = True Then
            StrSqlPrc = "UPDATE TblDtZaiko "
            StrSqlPrc = StrSqlPrc & "SET "
            ' Covers indexes 0-29, leaving DeleteFlg for the closing assignment, which must not
            ' end in a comma. The bound comes from the array, so a shorter array writes fewer
            ' columns.
            For IntCnt = 0 To UBound(InStrDatTbl) - 1
                StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & "="
                Select Case IntCnt
                    ' Indexes 23-29 are text columns and are quoted through P_GetForDbSetString.
                    ' Other values are written exactly as given, so they must already be numeric
                    ' text.
                    Case 23 To 29
                        StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InStrDatTbl(IntCnt)) & "', "
                    Case Else
                        StrSqlPrc = StrSqlPrc & InStrDatTbl(IntCnt) & ", "
                End Select
            Next
            ' DeleteFlg is the last name in the list and is written quoted, giving for example
            ' DeleteFlg='0'.
            StrSqlPrc = StrSqlPrc & StrFlds(UBound(StrFlds)) & "="
            StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InStrDatTbl(UBound(StrFlds))) & "' "

            StrSqlPrc = StrSqlPrc & "WHERE"
            ' Key values go in unquoted, so the four key entries must be numeric text. Example:
            ' entries 3, 120, 1 and 2 give (TblDtZaiko.CategoryId= 3) AND (TblDtZaiko.IdKey= 120)
            ' AND (TblDtZaiko.BlanchNo= 1) AND (TblDtZaiko.SokoNo= 2).
            StrSqlPrc = StrSqlPrc & "     (TblDtZaiko.CategoryId= " & InStrDatTbl(0) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaiko.IdKey= " & InStrDatTbl(1) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaiko.BlanchNo= " & InStrDatTbl(2) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaiko.SokoNo= " & InStrDatTbl(3) & ") "
        Else
            StrSqlPrc = "INSERT INTO TblDtZaiko"
            StrSqlPrc = StrSqlPrc & " ("
            ' The column list covers all 31 names and closes the parenthesis after DeleteFlg.
            For IntCnt = 0 To UBound(StrFlds)
                If IntCnt = UBound(StrFlds) Then
                    StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & ") "
                Else
                    StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & ", "
                End If
            Next
            StrSqlPrc = StrSqlPrc & "values ("
            For IntCnt = 0 To UBound(StrFlds) - 1
                Select Case IntCnt
                    Case 23 To 29
                        StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InStrDatTbl(IntCnt)) & "', "
                    Case Else
                        ' Unlike the UPDATE branch, numeric values pass through CDbl, so "007" is
                        ' written as 7. Non-numeric text raises an invalid-cast exception, which
                        ' in P_UpdateTblDtZaiko ends the whole read loop.
                        StrSqlPrc = StrSqlPrc & CStr(CDbl(InStrDatTbl(IntCnt))) & ", "
                End Select
            Next
            ' DeleteFlg is appended last, quoted, and closes the values list.
            StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InStrDatTbl(UBound(StrFlds))) & "') "
        End If
        StrSql = StrSqlPrc
        Return StrSql
    End Function

    '************************************************************************************************
    '* 機能      :   ID、直行から単一レコードを取得する
    '*           :   
    '* 機能説明  :   
    '*           :   
    '* 戻り値    :   
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_GetAllFieldTblDtZaikoOnTransaction(ByVal InStrCategoryId As String _
                                               , ByVal InStrIdKey As String _
                                               , ByVal InStrBlanchNo As String _
                                               , ByVal InStrSokoNo As String _
                                               , ByRef OutStrDat() As String _
                                               , ByVal InDatTransaction As OleDbTransaction) As Boolean

        ' Reads one TblDtZaiko row by its four-part key inside the given transaction and returns
        ' True only when a row was found. OutStrDat is always resized to 31 entries. When a row is
        ' found, entry i holds column i of SELECT TblDtZaiko.* as a string, which assumes the
        ' table's column order matches CnStrDtZaikoFldList.
        Dim BlnFind As Boolean = False
        Dim StrSql As String
        Dim StrSqlPrc As String
        Dim StrSqlFld As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        Dim StrSqlGroup As String
        Dim StrSqlWork As String

        Dim StrFlds() As String
        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader

        Dim IntCnt As Integer

        StrFlds = CnStrDtZaikoFldList.Split(CChar(",")) 'フィールド名構造体を作成する
        ' Resized before the query, so on a miss the caller gets 31 unset entries rather than the
        ' array it passed in.
        ReDim OutStrDat(UBound(StrFlds))
        BlnFind = False

        StrSqlFld = "SELECT TblDtZaiko.* "
        StrSqlFrom = "FROM TblDtZaiko "

        StrSqlWhere = "WHERE"
        ' Keys are spliced in unquoted, so callers must pass numeric text. An empty key yields
        ' invalid SQL, and ExecuteReader then throws outside this Try, so the exception reaches
        ' the caller.
        StrSqlWhere = StrSqlWhere & "(CategoryId=" & InStrCategoryId & ") AND "
        StrSqlWhere = StrSqlWhere & "(IdKey=" & InStrIdKey & ") AND "
        StrSqlWhere = StrSqlWhere & "(BlanchNo=" & InStrBlanchNo & ") AND "
        StrSqlWhere = StrSqlWhere & "(SokoNo=" & InStrSokoNo & ") "

        StrSqlOrder = ""

        StrSqlGroup = ""

        StrSqlWork = ";"

        StrSql = StrSqlFld & StrSqlFrom & StrSqlWhere & StrSqlOrder & StrSqlGroup & StrSqlWork '構造体を１つにプット

        Cmd = New OleDbCommand(StrSql, PubCnDat)
        ' PubCnDat may hold a pending transaction opened by the caller, and a command on that
        ' connection must carry it to run.
        Cmd.Transaction = InDatTransaction
        Rs = Cmd.ExecuteReader()
        Try
            ' Only the first matching row is read; the four key columns together are expected to
            ' identify a single row.
            Rs.Read()
            If Rs.HasRows = True Then
                For IntCnt = 0 To UBound(StrFlds)
                    ' NULL columns come back as empty strings through ToString.
                    OutStrDat(IntCnt) = Rs(IntCnt).ToString & ""
                Next
                BlnFind = True
            End If
        Catch ex As Exception
            ' A read failure is shown and the function returns False. P_UpdateTblDtZaiko treats
            ' that the same as a missing row and builds an INSERT.
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_GetAllFieldTblDtZaiko strSql=" & StrSql, "S", 1)
        End Try
        ' クローズ
        Rs.Close()
        Cmd.Dispose()

        Return BlnFind

    End Function


    '************************************************************************************************
    '* 機能      :   
    '*           :   
    '* 機能説明  :   TblDtZaikoIdouのデータからTmpZaikoKoshinへ更新データを追加する
    '*           :   
    '* 戻り値    :   True - 更新成功、False - 更新失敗
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(ByVal InIntGetDataMode As Integer _
                                      , ByVal InStrTblDat() As String _
                                      , ByVal InStrBlanchNo As String _
                                      , ByVal InStrSokoNo As String _
                                      , ByVal InStrNyuShukoDay As String _
                                      , ByVal InStrCategoryId As String _
                                      , ByVal InStrKubun As String _
                                      , ByVal InStrLngPriKeyYobi As String _
                                      , ByVal InIntKasanKubun As Integer _
                                      , ByVal InIntDeleteKubun As Integer _
                                      ) As Boolean
        ' Converts movement records into delta rows in TmpZaikoKoshin. Movements come from a
        ' filtered query on TblDtZaikoIdou (InIntGetDataMode 1) or from InStrTblDat, whose entries
        ' from index 1 are tab-joined rows in CnStrDtZaikoIdouFldList order. InIntKasanKubun is
        ' stored in every row as the multiplier P_UpdateTblDtZaiko later applies. InIntDeleteKubun
        ' 1 empties the table first; otherwise rows are appended to what earlier calls left.
        Dim StrFlds() As String = CnStrDtZaikoIdouFldList.Split(CChar(",")) 'フィールド名構造体を作成する
        Dim BlnRtn As Boolean = False
        Dim BlnClosePubCnDat As Boolean = False
        Dim BlnClosePubCnTemp1 As Boolean = False
        Dim IntCnt1 As Integer
        Dim IntCnt2 As Integer
        Dim IntCnt3 As Integer
        Dim IntCnt4 As Integer
        Dim IntCnt5 As Integer
        Dim IntFldUbound As Integer
        Dim StrFldIdou() As String

        Dim StrSqlWork As String
        Dim StrTempSql() As String
        Dim IntErr As Integer
        Dim Rs As OleDbDataReader

        Dim StrSql As String
        Dim StrQuerySql As String
        Dim StrUpDateSql As String
        Dim StrSqlPrc As String
        Dim StrSqlFld As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        Dim StrSqlGroup As String
        Dim StrSqlWork01 As String

        Dim StrRegistWork() As String
        Dim StrTataiWork() As String
        Dim StrTempTataiPrc() As String
        Dim StrTataiPay() As String
        Dim StrPayWork As String

        Dim Cmd As OleDbCommand

        Dim StrSplit() As String
        Dim StrWork As String
        Dim StrTimpIdou() As String
        Dim StrSplitTemp() As String
        Dim IntCnt11 As Integer
        Dim CtlCmd As OleDbCommand
        Dim i As Integer
        Dim Tran As OleDbTransaction

        ' 45, the last index of a movement row, used both to join the query columns and to read
        ' them back.
        IntFldUbound = UBound(StrFlds)
        ReDim StrTempTataiPrc(0)
        BlnRtn = False
        BlnClosePubCnDat = False
        'DATAデータベースOPEN状態チェック
        If InIntGetDataMode = 1 Then
            ' DATA is needed only when movements are queried; with a passed array, only the
            ' temporary database is opened.
            If PubBlnOpenModeData = False Then
                If P_JetMdbOpenDataMDB() = False Then
                    S_MsgBox("DATA MDB OPEN ERROR CAN NOT DO THIS PROCESS", "S", 1)
                    GoTo EXIT_P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou
                End If
                BlnClosePubCnDat = True
            End If
        End If

        'TEMP1データベースOpen状態チェック
        BlnClosePubCnTemp1 = False
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("TEMP MDB OPEN ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou
            End If
            BlnClosePubCnTemp1 = True
        End If

        ' Clearing is optional, so several calls, for example with different KasanKubun values,
        ' can build up one batch before it is applied.
        If InIntDeleteKubun = 1 Then
            '------------------------------------------------------------------------------
            '   TmpZaikoKoshinクリア
            '------------------------------------------------------------------------------
            If P_JetTempMdb1TableDelete(CnStrTmpZaikoKoshinTemp) = False Then
                ' If clearing fails, nothing is added and the function returns False.
                S_MsgBox("TEMP TABLE DELETE ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou
            End If
        End If


        '----------------------------------------------------------------------------
        '【InIntGetDataMode】1:TblDtZaikoIdouから該当データを検索する
        '----------------------------------------------------------------------------
        If InIntGetDataMode = 1 Then
            ' StrTimpIdou leaves index 0 unused and real rows start at 1, the same convention as
            ' InStrTblDat and the SQL array below.
            IntCnt2 = 0
            ReDim StrTimpIdou(IntCnt2)
            StrSqlFld = "SELECT TblDtZaikoIdou.* "
            StrSqlFrom = "FROM TblDtZaikoIdou "
            StrSqlWhere = ""
            ' Each filter is added only when its argument is numeric, so a blank or non-numeric
            ' argument drops that condition. With no numeric argument the whole table is read. The
            ' first condition opens with WHERE and later ones with AND.
            If IsNumeric(Trim(InStrBlanchNo & "")) Then
                If StrSqlWhere <> "" Then
                    StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.BlanchNo=" & CInt(InStrBlanchNo) & ")"
                Else
                    StrSqlWhere = StrSqlWhere & "WHERE" & " (TblDtZaikoIdou.BlanchNo=" & CInt(InStrBlanchNo) & ")"
                End If
            End If
            If IsNumeric(Trim(InStrSokoNo & "")) Then
                If StrSqlWhere <> "" Then
                    StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.SokoNo=" & CInt(InStrSokoNo) & ")"
                Else
                    StrSqlWhere = StrSqlWhere & "WHERE" & " (TblDtZaikoIdou.SokoNo=" & CInt(InStrSokoNo) & ")"
                End If
            End If
            If IsNumeric(Trim(InStrNyuShukoDay & "")) Then
                If StrSqlWhere <> "" Then
                    ' NyuShukoDay is compared as quoted text but built through CInt, so leading
                    ' zeros vanish: "0501" is matched as '501'.
                    StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.NyuShukoDay=" & "'" & CInt(InStrNyuShukoDay) & "')"
                Else
                    StrSqlWhere = StrSqlWhere & "WHERE" & " (TblDtZaikoIdou.NyuShukoDay=" & "'" & CInt(InStrNyuShukoDay) & "')"
                End If
            End If
            If IsNumeric(Trim(InStrCategoryId & "")) Then
                If StrSqlWhere <> "" Then
                    StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.CategoryId=" & CInt(InStrCategoryId) & ")"
                Else
                    StrSqlWhere = StrSqlWhere & "WHERE" & " (TblDtZaikoIdou.CategoryId=" & CInt(InStrCategoryId) & ")"
                End If
            End If
            If IsNumeric(Trim(InStrKubun & "")) Then
                If StrSqlWhere <> "" Then
                    StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.Kubun=" & CInt(InStrKubun) & ")"
                Else
                    StrSqlWhere = StrSqlWhere & "WHERE" & " (TblDtZaikoIdou.Kubun=" & CInt(InStrKubun) & ")"
                End If
            End If
            If IsNumeric(Trim(InStrLngPriKeyYobi & "")) Then
                If StrSqlWhere <> "" Then
                    ' LngPriKeyYobi goes through CDbl rather than CInt, so values beyond the
                    ' Integer range still produce a filter.
                    StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.LngPriKeyYobi=" & CDbl(InStrLngPriKeyYobi) & ")"
                Else
                    StrSqlWhere = StrSqlWhere & "WHERE" & " (TblDtZaikoIdou.LngPriKeyYobi=" & CDbl(InStrLngPriKeyYobi) & ")"
                End If
            End If
            StrSqlWork01 = ";"
            StrSql = StrSqlFld & StrSqlFrom & StrSqlWhere & StrSqlWork01 '構造体を１つにプット


            Cmd = New OleDbCommand(StrSql, PubCnDat)
            ' This read runs without a transaction; it is the only command in this routine on
            ' PubCnDat.
            Rs = Cmd.ExecuteReader()
            Try
                While Rs.Read()
                    If Rs.HasRows = True Then
                        ' Each row becomes one tab-joined string of columns 0-45. Tabs inside
                        ' values are replaced by spaces, so the later Split on Chr(9) gets exactly
                        ' one item per column.
                        IntCnt2 = IntCnt2 + 1
                        ReDim Preserve StrTimpIdou(IntCnt2)
                        For IntCnt1 = 0 To IntFldUbound
                            If IntCnt1 = 0 Then
                                StrTimpIdou(IntCnt2) = Rs(IntCnt1).ToString.Replace(Chr(9), Space(1))
                            Else
                                StrTimpIdou(IntCnt2) = StrTimpIdou(IntCnt2) & Chr(9) & Rs(IntCnt1).ToString.Replace(Chr(9), Space(1))
                            End If
                        Next
                    End If
                End While

            Catch ex As Exception
                S_MsgBox(ex.Message.ToString & vbNewLine & "S_SetComboBox_TblMfCarEtc", "S", 1)
            End Try
            ' クローズ
            Rs.Close()
            Cmd.Dispose()
        Else
            'TblDtZaikoIdouから該当データ呼び出しではなくデータ配列が渡されている場合
            ReDim StrTimpIdou(0)
            ' An array holding only index 0 means there are no movements, leaving StrTimpIdou with
            ' just its placeholder.
            If UBound(InStrTblDat) > 0 Then
                For IntCnt1 = 1 To UBound(InStrTblDat)
                    ReDim Preserve StrTimpIdou(IntCnt1)
                    StrTimpIdou(IntCnt1) = InStrTblDat(IntCnt1)
                Next
            End If
        End If
        '----------------------------------------------------------------------------
        '【StrTimpIdouから【TmpZaikoKoshin】追加用SQLを作成する
        '----------------------------------------------------------------------------
        IntCnt3 = 0
        ReDim StrTempSql(IntCnt3)
        ' Builds one INSERT per movement. Every delta row starts with all quantities and flags set
        ' to "0" and the text columns 24-26 empty. It then fills only what the movement's Kubun
        ' calls for.
        If UBound(StrTimpIdou) > 0 Then
            For IntCnt1 = 1 To UBound(StrTimpIdou)
                StrSplit = StrTimpIdou(IntCnt1).Split(CChar(Chr(9)))
                ReDim StrTempTataiPrc(CnIntTmpZaikoKoshinMaxTemp)
                For IntCnt2 = 0 To CnIntTmpZaikoKoshinMaxTemp
                    Select Case IntCnt2
                        Case 24 To 26
                            StrTempTataiPrc(IntCnt2) = ""
                        Case Else
                            StrTempTataiPrc(IntCnt2) = "0"
                    End Select
                Next
                ' The same KasanKubun goes into every row of this call.
                StrTempTataiPrc(0) = InIntKasanKubun.ToString()                                     'KasanKubun

                ' Movement positions are remapped to delta positions: CategoryId 3→1, IdKey 4→2,
                ' BlanchNo 0→3, SokoNo 1→4.
                StrTempTataiPrc(1) = StrSplit(3).ToString()                                         'CategoryId
                StrTempTataiPrc(2) = StrSplit(4).ToString()                                         'IdKey
                StrTempTataiPrc(3) = StrSplit(0).ToString()                                         'BlanchNo
                StrTempTataiPrc(4) = StrSplit(1).ToString()                                         'SokoNo
                ' Kubun chooses which delta columns receive IdouSu (movement index 7) and with
                ' what sign, and sets the matching UPD flag so only those columns change. A Kubun
                ' not listed leaves all flags at 0. That row is still inserted and later produces
                ' a write with no change in quantity.
                Select Case StrSplit(5).ToString
                    ' Kubun 1, 3 and 4 put IdouSu into ZaikoNow. Example: IdouSu 5 with KasanKubun
                    ' 1 raises ZaikoNow by 5, and with KasanKubun -1 it falls by 5.
                    Case "1"                                                                        'The Order Of Idou
                        StrTempTataiPrc(9) = StrSplit(7).ToString                                   'ZaikoNow
                        StrTempTataiPrc(31) = CStr(1)                                               'UPD05
                    Case "3"                                                                        'Yotei Nyuka
                        StrTempTataiPrc(9) = StrSplit(7).ToString                                   'ZaikoNow
                        StrTempTataiPrc(31) = CStr(1)
                    Case "4"
                        StrTempTataiPrc(9) = StrSplit(7).ToString                                   'ZaikoNow
                        StrTempTataiPrc(31) = CStr(1)                                               'UPD05
                    ' Kubun 11 moves a quantity between two columns. With IdouSu 5, ZaikoNow gets
                    ' -5 and ZaikoFuryoSu gets +5, both flagged. After KasanKubun 1 is applied,
                    ' the first falls by 5 and the second rises by 5.
                    Case "11"
                        'Idou OR HIkiate
                        If IsNumeric(Trim(StrSplit(7).ToString & "")) Then
                            StrTempTataiPrc(9) = (CDbl(Trim(StrSplit(7).ToString & "")) * (-1)).ToString            'ZaikoNow
                            StrTempTataiPrc(10) = StrSplit(7).ToString                        'ZaikoFuryoSu
                            StrTempTataiPrc(32) = CStr(1)                                           'UPD06
                        Else
                            ' When IdouSu is not numeric, both columns take the text as it is;
                            ' both flags are still set just below.
                            StrTempTataiPrc(9) = StrSplit(7).ToString                               'ZaikoNow
                            StrTempTataiPrc(10) = StrSplit(7).ToString                              'ZaikoFuryoSu
                        End If
                        StrTempTataiPrc(31) = CStr(1)
                        StrTempTataiPrc(32) = CStr(1)
                    Case "12"
                        ' Kubun 12 adds IdouSu to ZaikoFuryoSu only.
                        StrTempTataiPrc(10) = StrSplit(7).ToString                                  'ZaikoFuryoSu
                        StrTempTataiPrc(32) = CStr(1)
                    Case "501"
                        ' Kubun 501, 503 and 504 negate IdouSu into ZaikoNow, the mirror of 1, 3
                        ' and 4. IdouSu 5 with KasanKubun 1 lowers ZaikoNow by 5.
                        StrTempTataiPrc(9) = (CDbl(StrSplit(7).ToString()) * (-1)).ToString         'ZaikoNow
                        StrTempTataiPrc(31) = CStr(1)                                               'UPD05
                    Case "503"
                        StrTempTataiPrc(9) = (CDbl(StrSplit(7).ToString()) * (-1)).ToString         'ZaikoNow
                        StrTempTataiPrc(31) = CStr(1)                                               'UPD05
                    Case "504"
                        StrTempTataiPrc(9) = (CDbl(StrSplit(7).ToString()) * (-1)).ToString         'ZaikoNow
                        StrTempTataiPrc(31) = CStr(1)                                               'UPD05
                    Case "511"
                        ' Kubun 511 and 512 negate IdouSu into ZaikoFuryoSu, the mirror of 12 and
                        ' of the second half of 11.
                        StrTempTataiPrc(10) = (CDbl(StrSplit(7).ToString) * (-1)).ToString          'ZaikoFuryoSu
                        StrTempTataiPrc(32) = CStr(1)                                               'UPD06
                    Case "512"
                        StrTempTataiPrc(10) = (CDbl(StrSplit(7).ToString) * (-1)).ToString          'ZaikoFuryoSu
                        StrTempTataiPrc(32) = CStr(1)
                End Select

                ' YobiText3 (movement index 35) is carried into delta index 26 whatever the Kubun.
                StrTempTataiPrc(26) = StrSplit(35).ToString                                         'YobiText3
                IntCnt3 = IntCnt3 + 1
                ReDim Preserve StrTempSql(IntCnt3)
                ' Mode 1 turns the delta array into an INSERT using the temporary-table column
                ' layout.
                StrTempSql(IntCnt3) = P_MakeSqlForTmpZaikoKoshin(1, StrTempTataiPrc)
            Next
        End If
        '----------------------------------------------------------------------------
        '【TmpZaikoKoshin】Insert 実行
        '----------------------------------------------------------------------------
        IntErr = 0
        If UBound(StrTempSql) > 0 Then
            ' All inserts share one transaction on the temporary connection. Either every delta
            ' row of this call is added or, if any insert fails, none is.
            Tran = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)
            For IntCnt1 = 1 To UBound(StrTempSql)
                Try
                    ' Blank entries are skipped rather than executed.
                    If Trim(StrTempSql(IntCnt1) & Space(1)) = "" Then
                    Else
                        CtlCmd = New OleDbCommand(StrTempSql(IntCnt1), PubCnectTemp1)
                        CtlCmd.Transaction = Tran
                        CtlCmd.ExecuteNonQuery()
                        CtlCmd.Dispose()
                    End If
                Catch ex As Exception
                    S_MsgBox(ex.Message.ToString & vbNewLine & "P_Update Error2" & vbNewLine & StrTempSql(IntCnt1), "S", 1)
                    System.Diagnostics.Debug.Print(ex.Message.ToString & vbNewLine & "P_Update Error2" & vbNewLine & StrTempSql(IntCnt1))
                    ' A failing insert is reported and counted, and the loop continues so every
                    ' error is shown before the rollback.
                    IntErr = IntErr + 1
                End Try
            Next

            If IntErr = 0 Then
                Tran.Commit()
            Else
                Tran.Rollback()
            End If

        End If
        ' With no movements no transaction is opened, and the result is True.
        If IntErr = 0 Then
            BlnRtn = True
        End If

EXIT_P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou:
        '****************************************************************
        '******************  後 処 理　L_END
        '****************************************************************
        ' DataDBオープン状態チェック
        If BlnClosePubCnDat = True Then
            S_JetMdbCloseDataMdb()
        End If
        ' TempDBオープン状態チェック
        If BlnClosePubCnTemp1 = True Then
            S_JetMdbCloseTempMdb1()
        End If
        Return BlnRtn
    End Function


    '************************************************************************************************
    '* 機能      :   受渡時　共用　テンポラリーテーブルへ更新データに埋め込む
    '*           :
    '* 機能説明  :   TmpTblDtZaikoIdouへTblDtZaikoIdouのデータを追加する
    '*           : 
    '* 戻り値    :   True - 更新成功、False - 更新失敗
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_MakeTmpTblDtZaikoIdou(ByVal InStrBlanchNo As String _
                                      , ByVal InStrSokoNo As String _
                                      , ByVal InStrNyuShukoDay As String _
                                      , ByVal InStrCategoryId As String _
                                      , ByVal InStrKubun As String _
                                      , ByVal InStrDataKubun As String _
                                      , ByVal InIntTmpDeleteMode As Integer _
                                     ) As Boolean
        ' Copies the movement rows selected by the filter arguments into TmpTblDtZaikoIdou,
        ' stamping each with DataKubun from InStrDataKubun. Rows come from
        ' MjComTranslator.P_GetTransDtZaikoIdouAll as tab-joined strings starting at index 1, and
        ' two of its arguments are passed empty. InIntTmpDeleteMode 1 clears the table first so
        ' only this call's rows remain; otherwise they are appended.
        Dim StrFlds() As String = CnStrTmpFldIdou.Split(CChar(",")) 'フィールド名構造体を作成する
        Dim BlnRtn As Boolean = False
        Dim BlnClosePubCnDat As Boolean = False
        Dim BlnClosePubCnTemp1 As Boolean = False
        Dim IntCnt1 As Integer
        Dim IntCnt2 As Integer
        Dim IntCnt3 As Integer
        Dim IntCnt4 As Integer
        Dim IntCnt5 As Integer
        Dim StrSqlWork As String
        Dim StrTempSql() As String
        Dim IntErr As Integer
        Dim Rs As OleDbDataReader
        Dim StrSqlPrc As String
        Dim StrSplitTemp() As String
        Dim IntCnt11 As Integer
        Dim CtlCmd As OleDbCommand
        Dim StrDatTataiTblZaikoIdou() As String
        Dim Tran As OleDbTransaction

        BlnClosePubCnDat = False

        'DATAデータベースOPEN状態チェック
        If PubBlnOpenModeData = False Then
            ' Same open-only-if-closed and close-only-what-was-opened handling as the other
            ' routines.
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("DATA MDB OPEN ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeTmpTblDtZaikoIdou
            End If
            BlnClosePubCnDat = True
        End If

        'TEMP1データベースOpen状態チェック
        BlnClosePubCnTemp1 = False
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("TEMP MDB OPEN ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeTmpTblDtZaikoIdou
            End If
            BlnClosePubCnTemp1 = True
        End If

        If InIntTmpDeleteMode = 1 Then
            '------------------------------------------------------------------------------
            '   テンポラリー　TmpTblDtZaikoIdouクリア
            '------------------------------------------------------------------------------
            If P_JetTempMdb1TableDelete(CnStrTmpTblDtZaikoIdou) = False Then
                ' A failed clear stops here with False before anything is copied.
                S_MsgBox("TEMP TABLE DELETE ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeTmpTblDtZaikoIdou
            End If

        End If

        '----------------------------------------------------------------------------
        '【TblDtZaikoIdouから【TmpTblDtZaikoIdou】を作成する
        '----------------------------------------------------------------------------
        ReDim StrDatTataiTblZaikoIdou(0)
        ' When the lookup returns False, nothing is written and the function returns False without
        ' a message.
        If MjComTranslator.P_GetTransDtZaikoIdouAll(InStrBlanchNo, InStrSokoNo, InStrNyuShukoDay, InStrCategoryId, "", InStrKubun, "", StrDatTataiTblZaikoIdou) Then
            IntCnt4 = 0
            ReDim StrTempSql(IntCnt4)
            For IntCnt1 = 1 To UBound(StrDatTataiTblZaikoIdou)
                ReDim StrSplitTemp(0)
                ' Each row is split back into its columns on Chr(9).
                StrSplitTemp = StrDatTataiTblZaikoIdou(IntCnt1).Split(CChar(Chr(9)))
                StrSqlWork = "INSERT INTO TmpTblDtZaikoIdou"
                StrSqlWork = StrSqlWork & " ("
                ' The column list is all 46 CnStrTmpFldIdou names, ending with DataKubun.
                For IntCnt2 = 0 To UBound(StrFlds)
                    If IntCnt2 = UBound(StrFlds) Then
                        StrSqlWork = StrSqlWork & StrFlds(IntCnt2) & ") "
                    Else
                        StrSqlWork = StrSqlWork & StrFlds(IntCnt2) & ", "
                    End If
                Next
                StrSqlWork = StrSqlWork & "values ("
                ' Values follow the row's items in order. The number of items plus the appended
                ' DataKubun has to match the 46 listed columns.
                For IntCnt2 = 0 To UBound(StrSplitTemp)
                    Select Case IntCnt2
                        ' Positions 0, 1, 3-16, 23-32 and 45 are numeric and go through CDbl,
                        ' which turns "05" into 5 and raises an exception on non-numeric text. The
                        ' other positions are quoted through P_GetForDbSetString.
                        Case 0, 1, 3 To 16, 23 To 32, 45
                            StrSqlWork = StrSqlWork & CStr(CDbl(StrSplitTemp(IntCnt2))) & ", "
                        Case Else
                            StrSqlWork = StrSqlWork & "'" & MjComStringProc.P_GetForDbSetString(StrSplitTemp(IntCnt2)) & "', "
                    End Select
                Next
                ' DataKubun closes the row. P_UpdateOrderMemberZaiko later subtracts IdouSu when
                ' DataKubun is 0 and adds it for any other value.
                StrSqlWork = StrSqlWork & CStr(CDbl(MjComStringProc.P_GetNumericData(InStrDataKubun))) & ") "
                IntCnt4 = IntCnt4 + 1
                ReDim Preserve StrTempSql(IntCnt4)
                StrTempSql(IntCnt4) = StrSqlWork
            Next

            IntErr = 0

            If UBound(StrTempSql) > 0 Then
                ' All inserts run in one transaction on the temporary connection and are committed
                ' only if every one succeeds.
                Tran = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)
                For IntCnt1 = 1 To UBound(StrTempSql)
                    Try
                        If Trim(StrTempSql(IntCnt1) & Space(1)) = "" Then
                        Else
                            CtlCmd = New OleDbCommand(StrTempSql(IntCnt1), PubCnectTemp1)
                            CtlCmd.Transaction = Tran
                            CtlCmd.ExecuteNonQuery()
                            CtlCmd.Dispose()
                        End If
                    Catch ex As Exception
                        S_MsgBox(ex.Message.ToString & vbNewLine & "P_MakeTmpTblDtZaikoIdou Error" & vbNewLine & StrTempSql(IntCnt1), "S", 1)
                        System.Diagnostics.Debug.Print(ex.Message.ToString & vbNewLine & "P_MakeTmpTblDtZaikoIdou Error" & vbNewLine & StrTempSql(IntCnt1))
                        IntErr = IntErr + 1
                    End Try
                Next
                If IntErr = 0 Then
                    Tran.Commit()
                Else
                    Tran.Rollback()
                End If

            End If
            ' An empty result from the lookup still returns True, since no statement was built and
            ' none failed.
            If IntErr = 0 Then
                BlnRtn = True
            End If
        End If

EXIT_P_MakeTmpTblDtZaikoIdou:
        '****************************************************************
        '******************  後 処 理　L_END
        '****************************************************************
        ' DataDBオープン状態チェック
        If BlnClosePubCnDat = True Then
            S_JetMdbCloseDataMdb()
        End If
        ' TempDBオープン状態チェック
        If BlnClosePubCnTemp1 = True Then
            S_JetMdbCloseTempMdb1()
        End If
        Return BlnRtn
    End Function

    '************************************************************************************************
    '* 機能      :   
    '*           :   
    '* 機能説明  :   Tempデータベースに格納する保存用ストリングを作成する
    '*           :  
    '* 戻り値    :   更新文字列を返す
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Private Function P_MakeSqlForTmpZaikoKoshin(ByVal InIntTempOrZdat As Integer, ByVal InstrData() As String) As String
        ' Builds the INSERT for one delta row. Mode 1 uses the 49-column CnStrTmpFlds layout, and
        ' any other mode uses the 51-column log layout. Both name the same table, so the target
        ' database is decided by the connection the caller executes on.
        Dim StrSql As String = ""
        Dim StrFlds() As String
        Dim StrSqlPrc As String
        Dim IntCnt As Integer
        Dim StrTblName As String

        If InIntTempOrZdat = 1 Then
            StrFlds = CnStrTmpFlds.Split(CChar(",")) 'フィールド名構造体を作成する
            StrTblName = CnStrTmpZaikoKoshinTemp
        Else
            StrFlds = CnStrLogFlds.Split(CChar(",")) 'フィールド名構造体を作成する
            StrTblName = CnStrTmpZaikoKoshinLog
        End If

        StrSqlPrc = ""
        StrSqlPrc = "INSERT INTO " & StrTblName
        StrSqlPrc = StrSqlPrc & " ("
        ' Column list from the chosen layout; the parenthesis closes after the last name.
        For IntCnt = 0 To UBound(StrFlds)
            If IntCnt = UBound(StrFlds) Then
                StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & ") "
            Else
                StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & ", "
            End If
        Next
        StrSqlPrc = StrSqlPrc & "values ("

        ' Values for every column except the last. Indexes 24-26 (YobiText1-3) and 49 (CreateDay,
        ' present only in the log layout) are quoted. The rest go through P_GetNumericData
        ' unquoted.
        For IntCnt = 0 To UBound(StrFlds) - 1
            Select Case IntCnt
                Case 24 To 26, 49
                    StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InstrData(IntCnt)) & "', "
                Case Else
                    StrSqlPrc = StrSqlPrc & MjComStringProc.P_GetNumericData(InstrData(IntCnt)) & ", "
            End Select
        Next
        If InIntTempOrZdat = 1 Then
            ' After the loop the counter stands one past its end value, so IntCnt equals the last
            ' index (48 in mode 1) and UPD22 is written raw.
            StrSqlPrc = StrSqlPrc & InstrData(IntCnt) & ") "
        Else
            ' In log mode the last column is CreateUser at index 50, written as quoted text.
            StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InstrData(UBound(StrFlds))) & "') "
        End If
        StrSql = StrSqlPrc
        Return StrSql

    End Function

    '************************************************************************************************
    '* 機能      :   
    '*           :   
    '* 機能説明  :   TblDtZaikoIdou保存用ストリングを作成する
    '*           :  
    '* 戻り値    :   更新文字列を返す
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_MakeSqlFroDtZaikoIdou(ByVal InIntUpdateMode As Integer, ByVal InstrData() As String) As String
        ' Builds an INSERT (InIntUpdateMode 1) or an UPDATE for a TblDtZaikoIdou row held as a
        ' 46-entry array in CnStrDtZaikoIdouFldList order. Nothing is executed; such strings can
        ' be passed in an array to P_UpdateTblDtZaikoIdouUpDate.
        Dim StrSql As String = ""
        Dim StrFlds() As String
        Dim StrSqlPrc As String
        Dim IntCnt As Integer

        StrFlds = CnStrDtZaikoIdouFldList.Split(CChar(",")) 'フィールド名構造体を作成する

        StrSqlPrc = ""
        If InIntUpdateMode = 1 Then
            StrSqlPrc = "INSERT INTO TblDtZaikoIdou"
            StrSqlPrc = StrSqlPrc & " ("
            For IntCnt = 0 To UBound(StrFlds)
                If IntCnt = UBound(StrFlds) Then
                    StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & ") "
                Else
                    StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & ", "
                End If
            Next
            StrSqlPrc = StrSqlPrc & "values ("

            For IntCnt = 0 To UBound(StrFlds) - 1
                Select Case IntCnt
                    ' Positions 2, 17-22 and 33-44 are text or day columns and are quoted. Every
                    ' other position goes through P_GetNumericData and then CDbl, so "007" is
                    ' written as 7.
                    Case 2, 17, 18, 19, 20, 21, 22, 33, 34, 35 _
                    , 36, 37, 38, 39, 40, 41, 42, 43, 44
                        StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InstrData(IntCnt)) & "', "
                    Case Else
                        StrSqlPrc = StrSqlPrc & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(IntCnt)))) & ", "
                End Select
            Next
            ' LngPriKeyYobi (45) is numeric and closes the values list.
            StrSqlPrc = StrSqlPrc & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(UBound(StrFlds))))) & ") "
        Else
            ' The UPDATE rewrites every column, key columns included, with the array's values.
            StrSqlPrc = "UPDATE TblDtZaikoIdou "
            StrSqlPrc = StrSqlPrc & "SET "

            For IntCnt = 0 To UBound(StrFlds) - 1
                StrSqlPrc = StrSqlPrc & StrFlds(IntCnt) & "="
                Select Case IntCnt
                    Case 2, 17, 18, 19, 20, 21, 22, 33, 34, 35 _
                    , 36, 37, 38, 39, 40, 41, 42, 43, 44
                        StrSqlPrc = StrSqlPrc & "'" & MjComStringProc.P_GetForDbSetString(InstrData(IntCnt)) & "', "
                    Case Else
                        StrSqlPrc = StrSqlPrc & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(IntCnt)))) & ", "
                End Select
            Next
            ' The final assignment, LngPriKeyYobi, carries no trailing comma.
            StrSqlPrc = StrSqlPrc & StrFlds(UBound(StrFlds)) & "=" & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(UBound(StrFlds))))) & " "

            StrSqlPrc = StrSqlPrc & "WHERE"
            ' The row is located by the seven identifying columns plus LngPriKeyYobi, all taken
            ' from the same array. The array must therefore carry the row's current key values, or
            ' the WHERE clause matches a different row or none.
            StrSqlPrc = StrSqlPrc & "     (TblDtZaikoIdou.BlanchNo= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(0)))) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.SokoNo= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(1)))) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.NyuShukoDay= '" & MjComStringProc.P_GetForDbSetString(InstrData(2)) & "')"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.CategoryId= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(3)))) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.IdKey= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(4)))) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.Kubun= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(5)))) & ")"
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.BlcNo= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(6)))) & ") "
            StrSqlPrc = StrSqlPrc & " AND (TblDtZaikoIdou.LngPriKeyYobi= " & CStr(CDbl(MjComStringProc.P_GetNumericData(InstrData(45)))) & ") "

        End If
        StrSql = StrSqlPrc
        Return StrSql

    End Function

    '************************************************************************************************
    '* 機能      :   在庫更新ログ作成
    '*           :   
    '* 機能説明  :   TmpZaikoKoshinのレコードを在庫ログデータベースへ追加する
    '*           :   
    '*           :   
    '* 戻り値    :   True - 更新成功、False - 更新失敗
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_MakeZaikoKoshinLog() As Boolean
        ' Copies every TmpZaikoKoshin row into the log database's TmpZaikoKoshin table, adding the
        ' current day and user. All rows are read first and turned into INSERT strings. They are
        ' then written in one transaction on PubCnectZdata.
        Dim BlnRtn As Boolean = False
        Dim BlnClosePubCnZdat As Boolean = False
        Dim BlnClosePubCnTemp1 As Boolean = False
        Dim StrTmpZaikoKoshin() As String
        Dim StrTmpZaikoKoshinTemp() As String
        Dim StrTempSql() As String
        Dim StrSql As String
        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader
        Dim IntCnt1 As Integer
        Dim IntCnt2 As Integer
        Dim IntTmpZaikoKoshinMaxData As Integer
        Dim IntErr As Integer = 0
        Dim CtlCmd As OleDbCommand
        Dim Tran As OleDbTransaction

        'ZDATAデータベースOPEN状態チェック
        If PubBlnOpenModeZdata = False Then
            ' The log database follows the same open-only-if-closed rule, tracked by
            ' BlnClosePubCnZdat.
            If P_JetMdbOpenZdata(True) = False Then
                S_MsgBox("ZAIKO LOG MDB OPEN ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeZaikoKoshinLog
            End If
            BlnClosePubCnZdat = True
        End If
        'TEMP1データベースOpen状態チェック
        BlnClosePubCnTemp1 = False
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("TEMP MDB OPEN ERROR CAN NOT DO THIS PROCESS", "S", 1)
                GoTo EXIT_P_MakeZaikoKoshinLog
            End If
            BlnClosePubCnTemp1 = True
        End If

        '------------------------------------------------------------------------------
        '   TmpZaikoKoshin参照
        '------------------------------------------------------------------------------

        IntCnt1 = 0
        ReDim StrTempSql(IntCnt1)
        StrSql = "SELECT TmpZaikoKoshin.* "
        StrSql = StrSql & "FROM TmpZaikoKoshin "
        CtlCmd = New OleDbCommand(StrSql, PubCnectTemp1)
        'コマンドオブジェクトを作成し、StrSql作成関数の戻り値をセット
        Rs = CtlCmd.ExecuteReader()
        Try
            While Rs.Read()
                If Rs.HasRows = True Then
                    ' Sized to the log layout (0-50). Columns 0-48 are copied by position from
                    ' SELECT TmpZaikoKoshin.*, so the temp table's column order must match
                    ' CnStrTmpFlds.
                    ReDim StrTmpZaikoKoshin(CnIntTmpZaikoKoshinMaxData)
                    For IntCnt2 = 0 To CnIntTmpZaikoKoshinMaxTemp
                        StrTmpZaikoKoshin(IntCnt2) = Rs(IntCnt2).ToString & ""
                    Next
                    ' Index 49 gets the current day and index 50 the user id, filling the
                    ' CreateDay and CreateUser columns of the log layout.
                    StrTmpZaikoKoshin(49) = MjComStringProc.P_GetDayOfNow(1)
                    StrTmpZaikoKoshin(CnIntTmpZaikoKoshinMaxData) = Trim(PubStrUserId & Space(1))
                    IntCnt1 = IntCnt1 + 1
                    ReDim Preserve StrTempSql(IntCnt1)
                    ' Mode 2 selects the log column list and quotes CreateDay and CreateUser.
                    StrTempSql(IntCnt1) = P_MakeSqlForTmpZaikoKoshin(2, StrTmpZaikoKoshin)

                End If
            End While
        Catch ex As Exception
            ' A read failure is only reported. Rows collected before it are still inserted, and
            ' IntErr is reset below, so the result reflects only the insert phase.
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_MakeZaikoKoshinLog Error 1", "S", 1)
        End Try
        ' クローズ
        Rs.Close()
        CtlCmd.Dispose()

        'データベースへの更新処理
        IntErr = 0
        If UBound(StrTempSql) > 0 Then
            ' One transaction on the log connection, so all log rows of this batch are committed
            ' together or rolled back together.
            Tran = PubCnectZdata.BeginTransaction(IsolationLevel.ReadCommitted)
            For IntCnt2 = 1 To UBound(StrTempSql)
                Try
                    If Trim(StrTempSql(IntCnt2) & Space(1)) = "" Then
                    Else
                        CtlCmd = New OleDbCommand(StrTempSql(IntCnt2), PubCnectZdata)
                        CtlCmd.Transaction = Tran
                        CtlCmd.ExecuteNonQuery()
                        CtlCmd.Dispose()
                    End If
                Catch ex As Exception
                    S_MsgBox(ex.Message.ToString & vbNewLine & "P_MakeZaikoKoshinLog Error2" & vbNewLine & StrTempSql(IntCnt2), "S", 1)
                    System.Diagnostics.Debug.Print(ex.Message.ToString & vbNewLine & "P_MakeZaikoKoshinLog Error2" & vbNewLine & StrTempSql(IntCnt2))
                    IntErr = IntErr + 1
                End Try
            Next

            If IntErr = 0 Then
                Tran.Commit()
            Else
                Tran.Rollback()
            End If

        End If
        ' With no delta rows nothing is written, and the result is True.
        If IntErr = 0 Then
            BlnRtn = True
        End If

EXIT_P_MakeZaikoKoshinLog:
        '****************************************************************
        '******************  後 処 理　L_END
        '****************************************************************
        ' ZDBオープン状態チェック
        If BlnClosePubCnZdat = True Then
            S_JetMdbCloseZdata()
        End If

        ' TempDBオープン状態チェック
        If BlnClosePubCnTemp1 = True Then
            S_JetMdbCloseTempMdb1()
        End If

        Return BlnRtn
    End Function

    '************************************************************************************************
    '* 機能      :    受渡時　手配メンバーに在庫数を加算する。又はマイナスするは
    '*           :   
    '* 機能説明  :   
    '*           :   
    '*           :   
    '* 戻り値    :   
    '*           : 
    '* 備考      :   
    '************************************************************************************************
    Public Function P_UpdateOrderMemberZaiko() As Boolean
        ' Adjusts YobiNum1 on order member rows by IdouSu, for each TmpTblDtZaikoIdou row with
        ' Kubun 3 and nonzero OrderNo and OrderBlcNo. Member reads and updates run inside one DATA
        ' transaction that this function opens and finishes itself. TmpTblDtZaikoIdou, normally
        ' filled by P_MakeTmpTblDtZaikoIdou, must already hold the rows.
        Dim BlnRtn As Boolean
        Dim BlnClosePubCnDat As Boolean = False
        Dim BlnClosePubCnTemp1 As Boolean = False
        Dim Cmd As OleDbCommand
        Dim Tran As OleDbTransaction
        Dim Rs As OleDbDataReader
        Dim StrRs() As String
        Dim IntCnt1 As Integer
        Dim IntCnt2 As Integer
        Dim IntCnt3 As Integer
        Dim IntCnt4 As Integer
        Dim IntCnt5 As Integer
        Dim IntErr As Integer = 0
        Dim StrSql As String
        Dim StrSqlPrc As String
        Dim StrSqlFld As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        Dim StrSqlWork As String
        Dim CtlCmd As OleDbCommand
        Dim StrMemberTable As String
        BlnRtn = False
        'DATAデータベースOPEN状態チェック
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("DATA MDB OPEN ERROR CAN NOT DO THIS PROCESS P_UpdateOrderMemberZaiko", "S", 1)
                GoTo EXIT_P_UpdateOrderMemberZaiko
            End If
            BlnClosePubCnDat = True
        End If
        'TEMP1データベースOpen状態チェック
        BlnClosePubCnTemp1 = False
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                S_MsgBox("TEMP MDB OPEN ERROR CAN NOT DO THIS PROCESS P_UpdateOrderMemberZaiko", "S", 1)
                GoTo EXIT_P_UpdateOrderMemberZaiko
            End If
            BlnClosePubCnTemp1 = True
        End If
        ' PubIntProductOfKind 2 selects TblDtOrderHanMember, and any other value selects
        ' TblDtOrderMember. P_GetAllFieldDtOrderMemberBlcNoOnTransaction makes the same choice, so
        ' the lookup and the update hit the same table.
        If PubIntProductOfKind = 2 Then
            StrMemberTable = "TblDtOrderHanMember"  '板金
        Else
            StrMemberTable = "TblDtOrderMember"     '鋳造
        End If

        StrSqlFld = "SELECT * "
        StrSqlFrom = "FROM TmpTblDtZaikoIdou "
        ' Only Kubun 3 rows linked to an order line are processed.
        StrSqlWhere = "WHERE ((Kubun=3) AND (OrderNo<>0) AND (OrderBlcNo<>0)) "
        StrSqlOrder = ";"
        StrSql = StrSqlFld & StrSqlFrom & StrSqlWhere & StrSqlOrder
        IntCnt1 = 0
        IntErr = 0
        CtlCmd = New OleDbCommand(StrSql, PubCnectTemp1)
        Rs = CtlCmd.ExecuteReader()
        ' The reader is on the temporary connection, while member reads and writes go through
        ' PubCnDat under this transaction.
        Tran = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)
        Try
        While Rs.Read()
            If Rs.HasRows = True Then
                ' Rows whose order numbers are not numeric are passed over silently.
                If IsNumeric(Rs("OrderNo").ToString()) And IsNumeric(Rs("OrderBlcNo").ToString()) Then
                    ReDim StrRs(0)
                    ' The lookup returns True even when no member row matches, leaving a one-entry
                    ' array. The check for an upper bound below 27 therefore skips both a failed
                    ' lookup and an empty one.
                    If P_GetAllFieldDtOrderMemberBlcNoOnTransaction(CInt(Rs("OrderNo").ToString()), CInt(Rs("OrderBlcNo").ToString()), Tran, StrRs) = False OrElse UBound(StrRs) < 27 Then
                        Continue While
                    End If
                    ' Column 27 of SELECT * is taken to be YobiNum1, the column written back
                    ' below. A blank or non-numeric value counts as 0.
                    If IsNumeric(StrRs(27)) = False Then
                        StrRs(27) = "0"
                    End If
                    'TmpTblDtZaikoIdou項目"DataKubun"="0"の場合は減算 それ以外の場合は加算
                    If Rs("DataKubun").ToString() = "0" Then
                        ' Example: YobiNum1 10 and IdouSu 4 give 6 when DataKubun is 0, and 14 for
                        ' any other DataKubun.
                        StrRs(27) = CStr(CDbl(StrRs(27)) - CDbl(Rs("IdouSu").ToString()))
                    Else
                        StrRs(27) = CStr(CDbl(StrRs(27)) + CDbl(Rs("IdouSu").ToString()))
                    End If
                    ' The member row is updated by OrderNo and BlcNo, using the temp row's
                    ' OrderBlcNo as BlcNo.
                    StrSqlWork = "UPDATE " & StrMemberTable & " "
                    StrSqlWork = StrSqlWork & "SET "
                    StrSqlWork = StrSqlWork & "YobiNum1=" & StrRs(27) & " "
                    StrSqlWork = StrSqlWork & "WHERE"
                    StrSqlWork = StrSqlWork & "     (" & StrMemberTable & ".OrderNo= " & Rs("OrderNo").ToString() & ")"
                    StrSqlWork = StrSqlWork & " AND (" & StrMemberTable & ".BlcNo= " & Rs("OrderBlcNo").ToString() & ") "
                    Cmd = New OleDbCommand(StrSqlWork, PubCnDat)
                    Cmd.Transaction = Tran
                    Cmd.ExecuteNonQuery()
                    Cmd.Dispose()
                    ' Counts successful updates; zero updates means there is nothing to commit.
                    IntCnt1 = IntCnt1 + 1
                End If
            End If
        End While
        Catch ex As Exception
            ' Any exception, whether from the lookup, the arithmetic or an update, stops the loop
            ' and marks the run as failed.
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_UpdateOrderMemberZaiko", "S", 1)
            IntErr = IntErr + 1
        End Try
        Rs.Close()
        CtlCmd.Dispose()

        ' Commits when at least one update ran without error and rolls back after an error. With
        ' no updates, the transaction is disposed without being committed.
        If IntCnt1 > 0 Then
            If IntErr = 0 Then
                'Temp Data更新
                Tran.Commit()
            Else
                'Temp Data更新失敗
                Tran.Rollback()
            End If
        Else
            Tran.Dispose()
        End If
        If IntErr = 0 Then
            BlnRtn = True
        End If

EXIT_P_UpdateOrderMemberZaiko:
        '****************************************************************
        '******************  後 処 理　L_END
        '****************************************************************
        ' DataDBオープン状態チェック
        If BlnClosePubCnDat = True Then
            S_JetMdbCloseDataMdb()
        End If
        ' TempDBオープン状態チェック
        If BlnClosePubCnTemp1 = True Then
            S_JetMdbCloseTempMdb1()
        End If

        Return BlnRtn
    End Function

    '************************************************************************************************
    '* 機能      :   入力された手配番号及びBlcNoから手配メンバーデータを取得する
    '*           :   
    '* 機能説明  :   
    '*           :   
    '* 戻り値    :   True:検索実行,False:引数不正
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_GetAllFieldDtOrderMemberBlcNoOnTransaction(ByVal InIntOrderNo As Integer, _
                                       ByVal InIntBlcNo As Integer, ByVal InDatTransaction As OleDbTransaction, ByRef OutStrTbl() As String) As Boolean
        ' Reads the order member row for one OrderNo and BlcNo inside the caller's transaction and
        ' returns its first 33 columns (0-32) as strings in OutStrTbl. The return value only says
        ' the query ran: True with a one-entry array means no row matched.
        Dim StrSql As String
        Dim StrSqlPrc As String
        Dim StrSqlFld As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        Dim StrSqlWork As String
        Dim StrSelectTable As String

        Dim StrTempTable() As String
        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader
        Dim IntCnt1 As Integer
        Dim IntCnt2 As Integer
        Dim BlnRead As Boolean = False

        P_GetAllFieldDtOrderMemberBlcNoOnTransaction = False
        If Not IsNumeric(Trim(CStr(InIntOrderNo) & Space(1))) Or _
            Not IsNumeric(Trim(CStr(InIntBlcNo) & Space(1))) Then
            Exit Function
        End If

        StrSqlFld = "SELECT * "
        ' Uses the same PubIntProductOfKind switch as P_UpdateOrderMemberZaiko.
        If PubIntProductOfKind = 2 Then     '板金対応
            StrSqlFrom = "FROM TblDtOrderHanMember "
        Else
            StrSqlFrom = "FROM TblDtOrderMember "
        End If

        StrSqlWhere = "WHERE"
        StrSqlWhere = StrSqlWhere & " (OrderNo = " & CStr(InIntOrderNo) & ") AND"
        StrSqlWhere = StrSqlWhere & " (BlcNo = " & CStr(InIntBlcNo) & ") "

        StrSqlOrder = ";"

        StrSql = StrSqlFld & StrSqlFrom & StrSqlWhere & StrSqlOrder

        Cmd = New OleDbCommand(StrSql, PubCnDat)
        ' Enlisted in the caller's transaction, because PubCnDat has one pending and a command
        ' without it would be refused.
        Cmd.Transaction = InDatTransaction
        Rs = Cmd.ExecuteReader()
        IntCnt2 = 0
        ' OutStrTbl starts with one entry and grows by one after each column except the last.
        ' Column 0 fills index 0 and grows the array to 1, and so on until column 32 fills index
        ' 32 without growing. A found row therefore gives an upper bound of 32.
        ReDim OutStrTbl(IntCnt2)
        StrSql = ""
        ' Only the first matching row is used. A query error is not caught here and reaches the
        ' caller.
        Rs.Read()
        If Rs.HasRows = True Then
            ' Reading 33 columns by position requires the member table to have at least that many.
            For IntCnt1 = 0 To 32
                OutStrTbl(IntCnt2) = Rs(IntCnt1).ToString & ""
                If IntCnt1 < 32 Then
                    IntCnt2 = IntCnt2 + 1
                    ReDim Preserve OutStrTbl(IntCnt2)
                End If
            Next
        End If
        Rs.Close()
        Cmd.Dispose()

        P_GetAllFieldDtOrderMemberBlcNoOnTransaction = True

    End Function

#End Region

#Region "ZAIKO 入出庫一覧更新処理"
    '************************************************************************************************
    '* 機能      :   
    '*           :   
    '* 機能説明  :   該当データを削除
    '*           :   
    '* 戻り値    :   True - 削除成功、False - 削除失敗
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_UpdateTblDtZaikoIdouDelete(ByVal InStrWhere As String, _
                                              ByVal InDatTransaction As OleDb.OleDbTransaction _
                                              ) As Boolean
        ' Deletes TblDtZaikoIdou rows matching InStrWhere inside the caller's transaction.
        ' InStrWhere must include the WHERE keyword, and an empty string makes the statement cover
        ' every row. Errors go only to the debug output and give False, leaving the caller to roll
        ' back.
        Dim BlnRtn As Boolean = False
        Dim StrSql As String
        Dim Cmd As OleDbCommand

        StrSql = "DELETE FROM TblDtZaikoIdou " & InStrWhere & ";"
        Try
            Cmd = New OleDbCommand(StrSql, PubCnDat)
            Cmd.Transaction = InDatTransaction
            Cmd.ExecuteNonQuery()
            BlnRtn = True
        Catch ex As Exception
            ' 例外処理
            Call S_DebugPrintCommon(ex.Message.ToString & vbNewLine & "P_UpdateTblDtZaikoIdouDelete ERR")
        End Try

        Return BlnRtn
    End Function

    '************************************************************************************************
    '* 機能      :   
    '*           :   
    '* 機能説明  :   該当データを更新
    '*           :   
    '* 戻り値    :   True - 更新成功、False - 更新失敗
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_UpdateTblDtZaikoIdouUpDate(ByVal InStrTbl() As String, _
                                             ByVal InDatTransaction As OleDb.OleDbTransaction _
                                             ) As Boolean
        ' Runs each non-blank SQL string in InStrTbl on PubCnDat inside the caller's transaction,
        ' for example statements built by P_MakeSqlFroDtZaikoIdou. Unlike the other arrays in this
        ' module, index 0 is executed too.
        Dim BlnRtn As Boolean = False
        Dim IntCnt1 As Integer
        Dim IntCntOk As Integer
        Dim IntCntErr As Integer
        Dim StrOKDel As String = ""
        Dim Cmd As OleDbCommand

        IntCntOk = 0
        IntCntErr = 0
        If UBound(InStrTbl) >= 0 Then
            For IntCnt1 = 0 To UBound(InStrTbl)
                ' Blank entries are skipped and do not count as errors.
                If Trim(InStrTbl(IntCnt1) & "") <> "" Then
                    Try
                        Cmd = New OleDbCommand(InStrTbl(IntCnt1), PubCnDat)
                        Cmd.Transaction = InDatTransaction
                        Cmd.ExecuteNonQuery()
                        IntCntOk = IntCntOk + 1
                    Catch ex As Exception
                        ' A failure is logged to the debug output, and the remaining statements
                        ' still run in the same transaction. Any failure makes the result False so
                        ' the caller can roll back.
                        IntCntErr = IntCntErr + 1
                        Call S_DebugPrintCommon(ex.Message.ToString & vbNewLine & "P_UpdateTblDtZaikoIdouUpDate ERR")
                    End Try
                End If
            Next
        End If
        If IntCntErr = 0 Then
            BlnRtn = True
        End If

        Return BlnRtn
    End Function

    '************************************************************************************************
    '* 機能      :   OrderNo.OrderBlcNoから対象行のデータの有無と対象行の情報を返す
    '*           :   
    '* 機能説明  :   
    '*           :   
    '* 戻り値    :   True - 対象データあり、False - 対象データなし
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_GetZaikoIdouIndexFromOrderNo(ByVal InStrOrderNo As String _
                                               , ByVal InStrOrderBlcNo As String _
                                               , ByRef InStrBlanchNo As String _
                                               , ByRef InStrSokoNo As String _
                                               , ByRef InStrNyuShukoDay As String _
                                               , ByRef InStrCategoryId As String _
                                               , ByRef InStrIdKey As String _
                                               , ByRef InStrKubun As String _
                                               , ByRef InStrBlcNo As String _
                                               , ByRef InStrLngPriKeyYobi As String _
                                               ) As Boolean

        ' Finds a TblDtZaikoIdou row for an order. The ByRef arguments act as optional filters and
        ' as outputs: each numeric one narrows the query, and on a hit they are overwritten with
        ' the found row's values. Returns True only when a row was found; on a miss or an error
        ' they keep what the caller passed.
        Dim BlnRtn As Boolean = False
        Dim BlnClosePubCnDatRO As Boolean
        Dim BlnClosePubCnDat As Boolean
        Dim StrSql As String
        Dim StrSqlPrc As String
        Dim StrSqlFld As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String
        Dim StrSqlGroup As String
        Dim StrSqlWork As String

        Dim Cmd As OleDbCommand
        Dim Rs As OleDbDataReader
        Dim CmdRo As OleDbCommand
        Dim RsRo As OleDbDataReader

        ' OrderNo is required; a blank or non-numeric value returns False before any database is
        ' touched.
        If Not IsNumeric(Trim(InStrOrderNo & "")) Then
            Exit Function
        End If
        BlnClosePubCnDat = False
        If PubBlnOpenModeData = True Then
            ' When DATA is open read/write, the query uses PubCnDat. Otherwise the read-only
            ' connection is used, and it is closed at the end only when this call opened it.
            BlnClosePubCnDatRO = False
        Else
            BlnClosePubCnDatRO = True
            If PubBlnOpenModeDataRo = False Then
                If P_JetMdbOpenDataMDBRO(True) = False Then
                    S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                    GoTo L_END
                End If
                BlnClosePubCnDatRO = True
                BlnClosePubCnDat = True
            End If
        End If
        StrSqlFld = "SELECT TblDtZaikoIdou.* "
        StrSqlFrom = "FROM TblDtZaikoIdou "
        StrSqlWhere = "WHERE "
        ' Conditions are built from the numeric filters. The order number goes through CDbl, so
        ' "0120" and "120" select the same rows.
        StrSqlWhere = StrSqlWhere & "(TblDtZaikoIdou.OrderNo = " & CDbl(InStrOrderNo) & ")"
        If IsNumeric(Trim(InStrOrderBlcNo & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.OrderBlcNo = " & CDbl(InStrOrderBlcNo) & ")"
        End If
        If IsNumeric(Trim(InStrBlanchNo & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.BlanchNo = " & CDbl(InStrBlanchNo) & ")"
        End If
        If IsNumeric(Trim(InStrSokoNo & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.SokoNo = " & CDbl(InStrSokoNo) & ")"
        End If
        If Trim(InStrNyuShukoDay & "") <> "" Then
            ' NyuShukoDay is passed as an OleDb parameter rather than spliced in, and any
            ' non-blank value filters, numeric or not.
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.NyuShukoDay = ?)"
        End If
        If IsNumeric(Trim(InStrCategoryId & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.CategoryId = " & CDbl(InStrCategoryId) & ")"
        End If
        If IsNumeric(Trim(InStrIdKey & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.IdKey = " & CDbl(InStrIdKey) & ")"
        End If
        If IsNumeric(Trim(InStrKubun & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.Kubun = " & CDbl(InStrKubun) & ")"
        End If
        If IsNumeric(Trim(InStrBlcNo & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.BlcNo = " & CDbl(InStrBlcNo) & ")"
        End If
        If IsNumeric(Trim(InStrLngPriKeyYobi & "")) Then
            StrSqlWhere = StrSqlWhere & " AND (TblDtZaikoIdou.LngPriKeyYobi = " & CDbl(InStrLngPriKeyYobi) & ")"
        End If

        StrSql = StrSqlFld & StrSqlFrom & StrSqlWhere

        Try
            If BlnClosePubCnDatRO = True Then
                CmdRo = New OleDbCommand(StrSql, PubCnDatRo)
                If Trim(InStrNyuShukoDay & "") <> "" Then
                    ' OleDb matches ? placeholders by position, so the parameter name is ignored;
                    ' this is the only placeholder in the statement.
                    CmdRo.Parameters.AddWithValue("@NyuShukoDay", InStrNyuShukoDay)
                End If
                RsRo = CmdRo.ExecuteReader()
                RsRo.Read()
                ' The query has no ORDER BY, so with several matches the row returned is whichever
                ' the provider reads first.
                If RsRo.HasRows = True Then
                    BlnRtn = True
                    InStrBlanchNo = Trim(RsRo("BlanchNo").ToString & Space(1))
                    InStrSokoNo = Trim(RsRo("SokoNo").ToString & Space(1))
                    InStrNyuShukoDay = Trim(RsRo("NyuShukoDay").ToString & Space(1))
                    InStrCategoryId = Trim(RsRo("CategoryId").ToString & Space(1))
                    InStrKubun = Trim(RsRo("Kubun").ToString & Space(1))
                    InStrLngPriKeyYobi = Trim(RsRo("LngPriKeyYobi").ToString & Space(1))

                    ' IdKey and BlcNo are returned only when the lookup was narrowed to one order
                    ' line; otherwise they are cleared to empty strings. Example: OrderNo "120"
                    ' with OrderBlcNo "" returns the keys of one movement of order 120, with IdKey
                    ' and BlcNo set to "".
                    If IsNumeric(Trim(InStrOrderBlcNo & "")) Then
                        InStrIdKey = Trim(RsRo("IdKey").ToString & Space(1))
                        InStrBlcNo = Trim(RsRo("BlcNo").ToString & Space(1))
                    Else
                        InStrIdKey = ""
                        InStrBlcNo = ""
                    End If
                End If
                ' クローズ
                RsRo.Close()
                CmdRo.Dispose()
            Else
                ' Same read and output logic, on the read/write connection.
                Cmd = New OleDbCommand(StrSql, PubCnDat)
                If Trim(InStrNyuShukoDay & "") <> "" Then
                    Cmd.Parameters.AddWithValue("@NyuShukoDay", InStrNyuShukoDay)
                End If
                Rs = Cmd.ExecuteReader()
                Rs.Read()
                If Rs.HasRows = True Then
                    BlnRtn = True
                    InStrBlanchNo = Trim(Rs("BlanchNo").ToString & Space(1))
                    InStrSokoNo = Trim(Rs("SokoNo").ToString & Space(1))
                    InStrNyuShukoDay = Trim(Rs("NyuShukoDay").ToString & Space(1))
                    InStrCategoryId = Trim(Rs("CategoryId").ToString & Space(1))
                    InStrKubun = Trim(Rs("Kubun").ToString & Space(1))
                    InStrLngPriKeyYobi = Trim(Rs("LngPriKeyYobi").ToString & Space(1))

                    If IsNumeric(Trim(InStrOrderBlcNo & "")) Then
                        InStrIdKey = Trim(Rs("IdKey").ToString & Space(1))
                        InStrBlcNo = Trim(Rs("BlcNo").ToString & Space(1))
                    Else
                        InStrIdKey = ""
                        InStrBlcNo = ""
                    End If
                End If
                ' クローズ
                Rs.Close()
                Cmd.Dispose()
            End If

        Catch ex As Exception
            ' Errors are only printed to the debug output.
            Debug.Print(ex.Message.ToString & " P_GetZaikoIdouIndexFromOrderNo")
        End Try
L_END:
        '****************************************************************
        '******************  後 処 理　L_END
        '****************************************************************
        ' DataDBオープン状態チェック
        If BlnClosePubCnDat = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        Return BlnRtn

    End Function

    '************************************************************************************************
    '* 機能      :   
    '*           :   
    '* 機能説明  :   TblDtZaikoIdouの該当するデータ群の次のBlcNoを返す
    '*           :   
    '* 戻り値    :   次のBlcNo
    '* 備考      :   
    '*           :  
    '************************************************************************************************
    Public Function P_GetDtZaikoIdou_NextBlcNo(ByVal InIntBlanchNo As Integer _
                                           , ByVal InIntSokoNo As Integer _
                                           , ByVal InStrNyuShukoDay As String _
                                           , ByVal InIntCategoryId As Integer _
                                           , ByVal InIntIdKey As Integer _
                                           , ByVal InIntKubun As Integer _
                                           ) As Integer
        ' Returns the next block number for a movement group: one more than the largest BlcNo that
        ' P_GetMaxValue finds in TblDtZaikoIdou for the given key values.
        Dim StrSqlWhere As String
        Dim LngMaxBlcNo As Long
        Dim IntNextBlcNo As Integer

        StrSqlWhere = "WHERE("
        StrSqlWhere = StrSqlWhere & "BlanchNo=" & InIntBlanchNo & " AND "
        StrSqlWhere = StrSqlWhere & "SokoNo=" & InIntSokoNo & " AND "
        ' NyuShukoDay is matched as quoted text, while the numeric keys are spliced in directly.
        StrSqlWhere = StrSqlWhere & "NyuShukoDay='" & MjComStringProc.P_GetForDbSetString(InStrNyuShukoDay) & "' AND "
        StrSqlWhere = StrSqlWhere & "CategoryId=" & InIntCategoryId & " AND "
        ' IdKey 0 drops the IdKey condition, so numbering then runs across all IdKeys of the
        ' group.
        If InIntIdKey <> 0 Then
            StrSqlWhere = StrSqlWhere & "IdKey=" & InIntIdKey & " AND "
        End If
        StrSqlWhere = StrSqlWhere & "Kubun=" & InIntKubun
        StrSqlWhere = StrSqlWhere & ") "

        LngMaxBlcNo = P_GetMaxValue("TblDtZaikoIdou", "BlcNo", StrSqlWhere)

        ' Example: with a largest BlcNo of 7, the result is 8.
        IntNextBlcNo = CInt(LngMaxBlcNo + 1)

        Return IntNextBlcNo
    End Function

#End Region


End Module
