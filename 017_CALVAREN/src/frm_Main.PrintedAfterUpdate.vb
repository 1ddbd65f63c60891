' Copies the results held in the TEMP1 report tables into the data database and the printed-copy
' database for one target year and month. xP_PrintedAfterUpdate first turns the tab-separated
' Nyukin index lists into parallel arrays. It then builds and runs, in a fixed order on one
' transaction over PubCnDat, the DtUrikake statements for each temp order, the order header
' billing stamps, and the Nyukin flag set and clear updates. Next it empties the printed-copy
' tables for that month and refills them from TmpRptHANA4WPMain and TmpRptHANA4WPSub on a second
' transaction over PubCnDatPrtData. Each stage runs only if no statement before it failed, and one
' failure counter decides at the end whether both transactions roll back, or commit and bump the
' common sequence number.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports jp.co.alrelin.CP8GETSQL
Imports jp.co.alrelin.CP8GETE2
Imports jp.co.alrelin.CP8GETNTP
Imports MDISJIS
Imports jp.co.alrelin.COMMON.Printing

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "■■■■■■■■■プリント後更新処理■■■■■■■■■"

    ''' <summary>
    ''' Returns True only on the path where both transactions commit and the common sequence number
    ''' is updated; every failure or no-work path returns False. Each index array is read from
    ''' element 1 upward, so element 0 is ignored and an array whose upper bound is 0 adds nothing.
    ''' None of the arrays may be Nothing, since UBound is called on each. InStrTargetYYYY and
    ''' InStrTargetMM must be numeric text because they go through CInt for the order header update.
    ''' </summary>
    Private Function xP_PrintedAfterUpdate(ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String, _
                                            ByVal InStrOrderTableIndex() As String, _
                                            ByVal InStrNyukinAddTableIndex() As String, _
                                            ByVal InStrNyukinDelTableIndex() As String, _
                                            ByVal InStrNyukinAddTableIndex2() As String, _
                                            ByVal InStrNyukinDelTableIndex2() As String) As Boolean

        ' Only element 0 of each SQL buffer is used: the select, from, where and order-by parts
        ' are joined into StrSql(0).
        Dim StrSql(1) As String         'SQL文
        Dim StrSql2(1) As String        'SQL組立用（SELECT句）
        Dim StrSql3(1) As String        'SQL組立用（FROM句）
        Dim StrSql4(1) As String        'SQL組立用（WHERE句）
        Dim StrSql5(1) As String        'SQL組立用（ORDER BY句）

        ' CmdTbl1 and DrTbl1 read the temp main table in the first pass; CmdTbl11 and CmdTbl12 run
        ' the printed-copy statements; CmdTbl13 runs the Nyukin flag updates.
        Dim CmdTbl1 As OleDb.OleDbCommand       'コマンドオブジェクト
        Dim DrTbl1 As OleDb.OleDbDataReader     'データーリーダーオブジェクト
        Dim CmdTbl11 As OleDb.OleDbCommand      'コマンドオブジェクト
        Dim CmdTbl12 As OleDb.OleDbCommand      'コマンドオブジェクト
        Dim CmdTbl13 As OleDb.OleDbCommand      'コマンドオブジェクト

        Dim IntCounter As Integer 'カウンタ用
        ' IntResultUpdate counts failed statements across all stages; any non-zero value skips
        ' every later stage and forces rollback at the end.
        Dim IntResultUpdate As Integer
        Dim IntRecordCnt As Integer

        ' IntTableMaxRows first sizes the index arrays. After the last index loop it holds the
        ' count of Nyukin deletion entries, then grows by one for every statement executed, so it
        ' is non-zero at the end whenever any work was done; commit needs it above 0.
        Dim IntTableMaxRows As Integer

        ' Parallel arrays for the Nyukin entries to be marked (customer code, Nyukin day, block
        ' number), filled from both add lists and read in step by the set-flag update.
        Dim IntUpdTableIndex() As Integer           'Index値(Tab区切り)
        Dim IntUpdKasan() As String                 'Index値(Tab区切り)
        ' Parallel arrays for the Nyukin entries to be cleared, filled from both deletion lists in
        ' the same field order; the Integer arrays take their values by implicit conversion under
        ' Option Strict Off, so those fields must be numeric text.
        Dim IntUpdKasan1() As Integer               'Index値(Tab区切り)
        Dim StrUpdKaisyuDay() As String             'Index値(Tab区切り)
        Dim StrUpdKaisyuDay2() As String            'Index値(Tab区切り)
        Dim IntRecordIndex() As Integer             'Index値(Tab区切り)

        ' StrArray is reused in turn as the split buffer for the index lists, the record array for
        ' one order, the main-table column names, the sub-table column names and finally the split
        ' common value.
        Dim StrArray() As String = Nothing

        ' IntArrayCnt22 and IntArrayMaxCnt22 bound the column loops from 0 to the last name index,
        ' and StrArray22 buffers one sub-table row until the next read flushes it.
        Dim IntArrayCnt22 As Integer
        Dim IntArrayMaxCnt22 As Integer
        Dim StrArray22() As String = Nothing

        Dim StrCompanyProfit As String

        Dim StrRecsTwo() As String = Nothing    'レコード取出文字列配列
        ' True when a stored record was found for the order, which selects mode 2 rather than mode
        ' 1 when P_MakeSqlStringDtUrikakeData builds the statement.
        Dim BlnSaveStrUrikake As Boolean

        ' Each flag is set only when this call opened the database itself, so the function closes
        ' only what it opened and leaves an already-open connection for its owner.
        Dim BlnDbOpen1 As Boolean
        Dim BlnDbOpen2 As Boolean

        ' Return value; set to True only after the commit and sequence update.
        Dim BlnTranCancel As Boolean

        Dim CmdDel As OleDb.OleDbCommand  'コマンドオブジェクト
        Dim TrnDatCopy As OleDb.OleDbTransaction
        Dim TrnPrtDataCopy As OleDb.OleDbTransaction

        BlnTranCancel = False

        'Index初期化---------------------------------------------
        IntTableMaxRows = 0
        ' Slot 0 of each array stays unused so that the entries occupy indexes 1 to
        ' IntTableMaxRows, matching the 1-based loops that build the updates.
        ReDim IntUpdTableIndex(IntTableMaxRows)
        ReDim IntUpdKasan(IntTableMaxRows)
        ReDim StrUpdKaisyuDay(IntTableMaxRows)

        ' Skipped when the array holds only slot 0.
        If UBound(InStrNyukinAddTableIndex) > 0 Then
            For IntCounter = 1 To UBound(InStrNyukinAddTableIndex)
                ' Each entry holds three tab-separated fields: customer code, payment day and
                ' block number, matched in that order in the UPDATE's WHERE clause. The customer
                ' code and block number are converted to numbers on the way in, so they must be
                ' numeric text. The payment day is kept as text.
                StrArray = InStrNyukinAddTableIndex(IntCounter).Split(ControlChars.Tab)

                ' Each array grows by one with Preserve so earlier entries survive; the three
                ' arrays share the same upper bound throughout.
                IntTableMaxRows = IntTableMaxRows + 1
                ReDim Preserve IntUpdTableIndex(IntTableMaxRows)
                ReDim Preserve IntUpdKasan(IntTableMaxRows)
                ReDim Preserve StrUpdKaisyuDay(IntTableMaxRows)
                IntUpdTableIndex(IntTableMaxRows) = StrArray(0)
                IntUpdKasan(IntTableMaxRows) = StrArray(1)
                StrUpdKaisyuDay(IntTableMaxRows) = CInt(StrArray(2))
            Next
        End If

        ' The second add list is appended after the first on the same counter; with two entries
        ' from the first list and one here, this entry lands at index 3.
        If UBound(InStrNyukinAddTableIndex2) > 0 Then
            For IntCounter = 1 To UBound(InStrNyukinAddTableIndex2)
                StrArray = InStrNyukinAddTableIndex2(IntCounter).Split(ControlChars.Tab)

                IntTableMaxRows = IntTableMaxRows + 1
                ReDim Preserve IntUpdTableIndex(IntTableMaxRows)
                ReDim Preserve IntUpdKasan(IntTableMaxRows)
                ReDim Preserve StrUpdKaisyuDay(IntTableMaxRows)
                IntUpdTableIndex(IntTableMaxRows) = StrArray(0)
                IntUpdKasan(IntTableMaxRows) = StrArray(1)
                StrUpdKaisyuDay(IntTableMaxRows) = CInt(StrArray(2))
            Next
        End If
        '--------------------------------------------------------

        'Index初期化---------------------------------------------
        IntTableMaxRows = 0
        ReDim IntUpdKasan1(IntTableMaxRows)
        ReDim StrUpdKaisyuDay2(IntTableMaxRows)
        ReDim IntRecordIndex(IntTableMaxRows)

        ' Deletion entries use the same field order as the add entries: customer code, Nyukin day,
        ' block number.
        If UBound(InStrNyukinDelTableIndex) > 0 Then
            For IntCounter = 1 To UBound(InStrNyukinDelTableIndex)
                StrArray = InStrNyukinDelTableIndex(IntCounter).Split(ControlChars.Tab)

                IntTableMaxRows = IntTableMaxRows + 1
                ReDim Preserve IntUpdKasan1(IntTableMaxRows)
                ReDim Preserve StrUpdKaisyuDay2(IntTableMaxRows)
                ReDim Preserve IntRecordIndex(IntTableMaxRows)
                IntUpdKasan1(IntTableMaxRows) = StrArray(0)
                StrUpdKaisyuDay2(IntTableMaxRows) = StrArray(1)
                IntRecordIndex(IntTableMaxRows) = StrArray(2)
            Next
        End If

        ' The second deletion list is appended after the first, as with the add lists.
        If UBound(InStrNyukinDelTableIndex2) > 0 Then
            For IntCounter = 1 To UBound(InStrNyukinDelTableIndex2)
                StrArray = InStrNyukinDelTableIndex2(IntCounter).Split(ControlChars.Tab)

                IntTableMaxRows = IntTableMaxRows + 1
                ReDim Preserve IntUpdKasan1(IntTableMaxRows)
                ReDim Preserve StrUpdKaisyuDay2(IntTableMaxRows)
                ReDim Preserve IntRecordIndex(IntTableMaxRows)
                IntUpdKasan1(IntTableMaxRows) = StrArray(0)
                StrUpdKaisyuDay2(IntTableMaxRows) = StrArray(1)
                IntRecordIndex(IntTableMaxRows) = StrArray(2)
            Next
        End If
        '--------------------------------------------------------

        BlnDbOpen1 = False

        '既にデータベース[TEMP1]がオープン済みか調べる
        If PubBlnOpenModeTemp1 = False Then
            ' From here this call owns the TEMP1 connection and closes it before returning; if
            ' TEMP1 was already open, PubCnectTemp1 is used as is and left open.
            BlnDbOpen1 = True
            ' On open failure the function returns False before any transaction exists, so nothing
            ' needs undoing.
            If P_JetMdbOpenTempMdb1() = False Then
                'データベースのオープン失敗時
                'エラーメッセージ表示後退館
                S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                GoTo Exit_Sub
            End If
        End If

        'データ取得
        StrSql2(0) = "SELECT *"
        StrSql3(0) = "FROM TmpRptHANA4WPMain "
        StrSql4(0) = ""
        StrSql5(0) = ";"

        ' Reads every row of TmpRptHANA4WPMain with no set order; each row yields one DtUrikake
        ' statement.
        StrSql(0) = StrSql2(0) & StrSql3(0) & StrSql4(0) & StrSql5(0)

        IntRecordCnt = 0  '追加レコード数（動的テーブル）

        ' Slot 0 of StrRecsTwo stays empty; statements start at index 1.
        ReDim StrRecsTwo(IntRecordCnt)

        CmdTbl1 = New OleDb.OleDbCommand(StrSql(0), PubCnectTemp1)
        DrTbl1 = CmdTbl1.ExecuteReader

        While DrTbl1.Read

            If DrTbl1.HasRows Then
                'StrArray()にレコードデータを渡す
                ReDim StrArray(0)

                ' When P_GetTransDtUrikakeDataALL returns True, StrArray holds the stored record
                ' for this OrderNo, and its elements 1 and 2 are compared with the target year and
                ' month below.
                If P_GetTransDtUrikakeDataALL(DrTbl1.Item("OrderNo").ToString, StrArray) = True Then

                    BlnSaveStrUrikake = True

                    ' Only a stored record belonging to another year or month goes through
                    ' P_MakeStringDtUrikakeDataIdou before elements 1 onward are overwritten; a
                    ' record already for the target month keeps its other elements as read.
                    If InStrTargetYYYY = StrArray(1) And InStrTargetMM = StrArray(2) Then
                        '消さない
                    Else
                        '一旦消す
                        P_MakeStringDtUrikakeDataIdou(StrArray)
                    End If

                Else
                    ' With no stored record, P_MakeStringDtUrikakeDataInit must leave StrArray
                    ' with at least 52 elements, because indexes up to 51 are written below;
                    ' elements 48 and 49 are set only in this case.
                    BlnSaveStrUrikake = False
                    P_MakeStringDtUrikakeDataInit(StrArray)
                    StrArray(0) = DrTbl1.Item("OrderNo").ToString
                    StrArray(48) = P_GetDayOfNow(1)
                    StrArray(49) = Trim(PubStrUserId & Space(1))

                End If
                ' Elements 1 to 12 are overwritten in both cases: target year and month, nine
                ' amount and tax fields from the temp row, and today from P_GetDayOfNow(0).
                StrArray(1) = InStrTargetYYYY
                StrArray(2) = InStrTargetMM
                StrArray(3) = DrTbl1.Item("IkkatsuZenkai").ToString
                StrArray(4) = DrTbl1.Item("IkkatsuNyukin").ToString
                StrArray(5) = DrTbl1.Item("IkkatsuZan").ToString
                StrArray(6) = DrTbl1.Item("IkkatsuUri").ToString
                StrArray(7) = DrTbl1.Item("ShohizeiMoney").ToString
                StrArray(8) = DrTbl1.Item("IkkatsuSeikyu").ToString
                StrArray(9) = DrTbl1.Item("TaxRitsu").ToString
                StrArray(10) = DrTbl1.Item("TaxKbn").ToString
                StrArray(11) = DrTbl1.Item("TaxHasuShori").ToString
                StrArray(12) = P_GetDayOfNow(0)

                ' Elements 50 and 51 are stamped for both new and stored records with
                ' P_GetDayOfNow(1) and the current user.
                StrArray(50) = P_GetDayOfNow(1)
                StrArray(51) = Trim(PubStrUserId & Space(1))

                ' Every temp row adds exactly one statement, so after the loop IntRecordCnt equals
                ' the number of rows read; that value carries into the next stages.
                IntRecordCnt = IntRecordCnt + 1
                ReDim Preserve StrRecsTwo(IntRecordCnt)

                If BlnSaveStrUrikake = True Then
                    StrRecsTwo(IntRecordCnt) = P_MakeSqlStringDtUrikakeData(2, StrArray)
                Else
                    StrRecsTwo(IntRecordCnt) = P_MakeSqlStringDtUrikakeData(1, StrArray)
                End If

            End If
        End While

        ' The reader and command are released before the data transaction starts; TEMP1 itself
        ' stays open for the later reads.
        DrTbl1.Close()
        CmdTbl1.Dispose()

        IntResultUpdate = 0

        'マスタの更新へ
        TrnDatCopy = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

        ' All statements from here until the printed-copy stage run on TrnDatCopy, so the
        ' DtUrikake rows, the order header stamps and the Nyukin flag changes commit or roll back
        ' together.
        If UBound(StrRecsTwo) > 0 Then

            For IntCounter = 1 To UBound(StrRecsTwo)

                Try
                    ' Only non-blank slots run; slot 0 and any padding slots are blank and are
                    ' skipped.
                    If Trim(StrRecsTwo(IntCounter) & Space(1)) <> "" Then

                        CmdDel = New OleDb.OleDbCommand(StrRecsTwo(IntCounter), PubCnDat)
                        CmdDel.Transaction = TrnDatCopy
                        CmdDel.ExecuteNonQuery()
                        CmdDel.Dispose()
                        ' Counts the executed statement toward the commit condition.
                        IntTableMaxRows = IntTableMaxRows + 1

                    End If
                Catch ex As Exception
                    ' The failure is recorded by setting PubStrCtrl001 to "ER" and PubStrLogMemo
                    ' to version, form name, exception message, stage tag and the failing SQL,
                    ' then calling P_GlobalMenuControlStart with "CP8DB_LOG"; each later stage
                    ' repeats this with its own tag.
                    PubStrCtrl001 = "ER"
                    PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                                    "P_PrintedAfterUpdate Error1 " & "SQL=" & StrRecsTwo(IntCounter)
                    P_GlobalMenuControlStart("CP8DB_LOG", Me)

                    ' Setting the counter to the upper bound makes Next end the loop, so no
                    ' statement after the failing one in this batch is tried.
                    IntCounter = UBound(StrRecsTwo)
                    IntResultUpdate = IntResultUpdate + 1

                End Try

            Next

        End If

        ' Order header stage; it runs only when the DtUrikake stage had no failure.
        If IntResultUpdate = 0 Then

            ' IntRecordCnt is not reset, so the new array starts with that many blank slots; with
            ' 3 temp rows, slots 0 to 3 are blank and the first order statement goes to slot 4.
            ' The blank-slot test in the run loop skips the padding.
            ReDim StrRecsTwo(IntRecordCnt)

            If UBound(InStrOrderTableIndex) > 0 Then

                For IntCounter = 1 To UBound(InStrOrderTableIndex)

                    '追加　SQL作成
                    IntRecordCnt = IntRecordCnt + 1

                    ReDim Preserve StrRecsTwo(IntRecordCnt)

                    ' PubIntProductOfKind 2 targets the Han table and every other value targets
                    ' TblDtOrderMain; the Nyukin stages below use the same switch.
                    If PubIntProductOfKind = 2 Then
                        StrRecsTwo(IntRecordCnt) = "UPDATE TblDtOrderHanMain "
                    Else
                        StrRecsTwo(IntRecordCnt) = "UPDATE TblDtOrderMain "
                    End If

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "SET "
                    ' Values placed inside quotes pass through P_GetForDbSetString; the numeric
                    ' year, month and OrderNo are written unquoted.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "DatePrintSeikyusho ='" & P_GetForDbSetString(P_GetDayOfNow(0)) & "', "

                    ' CInt then CStr drops leading zeros, so a month of "07" is written as 7,
                    ' while BillYyyyMm joins the year and month formatted with the patterns 0000
                    ' and 00.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillYear =" & CStr(CInt(InStrTargetYYYY)) & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillMonth =" & CStr(CInt(InStrTargetMM)) & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillYyyyMm ='" & P_NumFormatVB(InStrTargetYYYY, "0000") & P_NumFormatVB(InStrTargetMM, "00") & "', "

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "UpdateDay ='" & P_GetForDbSetString(P_GetDayOfNow(1)) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "UpdateUser ='" & P_GetForDbSetString(PubStrUserId) & "' "

                    ' The order number is pasted unquoted into the WHERE clause, so each entry of
                    ' InStrOrderTableIndex must be numeric text.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "WHERE (OrderNo=" & InStrOrderTableIndex(IntCounter) & ") "

                Next

                ' Runs the order updates in TrnDatCopy under tag Error2; the first failure stops
                ' the batch as in the first stage.
                If UBound(StrRecsTwo) > 0 Then
                    For IntCounter = 1 To UBound(StrRecsTwo)

                        Try
                            If Trim(StrRecsTwo(IntCounter) & Space(1)) <> "" Then
                                CmdDel = New OleDb.OleDbCommand(StrRecsTwo(IntCounter), PubCnDat)
                                CmdDel.Transaction = TrnDatCopy
                                CmdDel.ExecuteNonQuery()
                                CmdDel.Dispose()
                                IntTableMaxRows = IntTableMaxRows + 1
                            End If

                        Catch ex As Exception
                            PubStrCtrl001 = "ER"
                            PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                            "P_PrintedAfterUpdate Error2 " & "SQL=" & StrRecsTwo(IntCounter)
                            P_GlobalMenuControlStart("CP8DB_LOG", Me)

                            IntCounter = UBound(StrRecsTwo)
                            IntResultUpdate = IntResultUpdate + 1

                        End Try

                    Next
                End If

            End If

        End If


        ' Nyukin set stage; runs only when the earlier stages had no failure.
        If IntResultUpdate = 0 Then

            ' Same padding as the order stage: IntRecordCnt has kept growing, so the blank leading
            ' slots are longer again and are skipped when running.
            ReDim StrRecsTwo(IntRecordCnt)

            If UBound(IntUpdTableIndex) > 0 Then

                For IntCounter = 1 To UBound(IntUpdTableIndex)

                    '追加　SQL作成
                    IntRecordCnt = IntRecordCnt + 1

                    ReDim Preserve StrRecsTwo(IntRecordCnt)

                    If PubIntProductOfKind = 2 Then
                        StrRecsTwo(IntRecordCnt) = "UPDATE TblDtUrikakeNyukinHan "
                    Else
                        StrRecsTwo(IntRecordCnt) = "UPDATE TblDtUrikakeNyukinCP8 "
                    End If

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "SET "
                    ' Each add entry is marked with flag '1', the target year and month as text in
                    ' the 0000 and 00 patterns, and today from P_GetDayOfNow(0) as KonkaiBillDay.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KasanFlg ='1', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KasanBillYYYY ='" & P_NumFormatVB(InStrTargetYYYY, "0000") & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KasanBillMM ='" & P_NumFormatVB(InStrTargetMM, "00") & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KonkaiBillDay ='" & P_GetForDbSetString(P_GetDayOfNow(0)) & "', "

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "UpdateDay ='" & P_GetForDbSetString(P_GetDayOfNow(1)) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "UpdateUser ='" & P_GetForDbSetString(PubStrUserId) & "' "

                    ' Customer code and block number go in unquoted and the Nyukin day quoted,
                    ' matching how the add arrays stored them.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "WHERE (CustomerCd=" & IntUpdTableIndex(IntCounter) & ") AND (NyukinDay='" & IntUpdKasan(IntCounter) & "') AND (BlcNo=" & StrUpdKaisyuDay(IntCounter) & ") "
                Next

                ' Executed in TrnDatCopy under tag Error3.
                If UBound(StrRecsTwo) > 0 Then
                    For IntCounter = 1 To UBound(StrRecsTwo)

                        Try
                            If Trim(StrRecsTwo(IntCounter) & Space(1)) <> "" Then
                                CmdTbl13 = New OleDb.OleDbCommand(StrRecsTwo(IntCounter), PubCnDat)
                                CmdTbl13.Transaction = TrnDatCopy
                                CmdTbl13.ExecuteNonQuery()
                                CmdTbl13.Dispose()
                                IntTableMaxRows = IntTableMaxRows + 1
                            End If

                        Catch ex As Exception
                            PubStrCtrl001 = "ER"
                            PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                            "P_PrintedAfterUpdate Error3 " & "SQL=" & StrRecsTwo(IntCounter)
                            P_GlobalMenuControlStart("CP8DB_LOG", Me)

                            IntCounter = UBound(StrRecsTwo)
                            IntResultUpdate = IntResultUpdate + 1

                        End Try

                    Next
                End If

            End If

        End If

        ' The clear stage runs after the set stage, so an entry present in both an add list and a
        ' deletion list ends with flag '0' and blank year, month and day.
        If IntResultUpdate = 0 Then

            ReDim StrRecsTwo(IntRecordCnt)

            If UBound(IntUpdKasan1) > 0 Then

                For IntCounter = 1 To UBound(IntUpdKasan1)

                    '追加　SQL作成
                    IntRecordCnt = IntRecordCnt + 1

                    ReDim Preserve StrRecsTwo(IntRecordCnt)

                    If PubIntProductOfKind = 2 Then
                        StrRecsTwo(IntRecordCnt) = "UPDATE TblDtUrikakeNyukinHan "
                    Else
                        StrRecsTwo(IntRecordCnt) = "UPDATE TblDtUrikakeNyukinCP8 "
                    End If

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "SET "
                    ' Clearing writes '0' and empty strings into the same billing columns the set
                    ' stage fills.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KasanFlg ='0', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KasanBillYYYY ='', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KasanBillMM ='', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "KonkaiBillDay ='', "

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "UpdateDay ='" & P_GetForDbSetString(P_GetDayOfNow(1)) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "UpdateUser ='" & P_GetForDbSetString(PubStrUserId) & "' "

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "WHERE (CustomerCd=" & IntUpdKasan1(IntCounter) & ") AND (NyukinDay='" & StrUpdKaisyuDay2(IntCounter) & "') AND (BlcNo=" & IntRecordIndex(IntCounter) & ") "
                Next

                ' Executed in TrnDatCopy under tag Error4.
                If UBound(StrRecsTwo) > 0 Then
                    For IntCounter = 1 To UBound(StrRecsTwo)

                        Try
                            If Trim(StrRecsTwo(IntCounter) & Space(1)) <> "" Then
                                CmdTbl13 = New OleDb.OleDbCommand(StrRecsTwo(IntCounter), PubCnDat)
                                CmdTbl13.Transaction = TrnDatCopy
                                CmdTbl13.ExecuteNonQuery()
                                CmdTbl13.Dispose()
                                IntTableMaxRows = IntTableMaxRows + 1
                            End If

                        Catch ex As Exception
                            PubStrCtrl001 = "ER"
                            PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                            "P_PrintedAfterUpdate Error4 " & "SQL=" & StrRecsTwo(IntCounter)
                            P_GlobalMenuControlStart("CP8DB_LOG", Me)

                            IntCounter = UBound(StrRecsTwo)
                            IntResultUpdate = IntResultUpdate + 1

                        End Try

                    Next
                End If

            End If

        End If

        'もし対象年月の月次売掛データがある場合
        'そのレコードを削除

        'データベース[PRTDATA]がオープン済みか調べる
        BlnDbOpen2 = False
        ' Same ownership rule as TEMP1: only a connection opened here is closed at the end.
        If PubBlnOpenModeDataPrtData = False Then
            BlnDbOpen2 = True

            If P_JetMdbOpenDataMDBPrtData(False) = False Then
                'データベースのオープン失敗時
                'エラーメッセージ表示後退館
                S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                ' On open failure the data transaction is rolled back and a TEMP1 connection this
                ' call opened is closed before returning False; no printed-copy transaction exists
                ' yet.
                TrnDatCopy.Rollback()
                If BlnDbOpen1 = True Then
                    S_JetMdbCloseTempMdb1()
                End If
                GoTo Exit_Sub
            End If
        End If

        ' The printed-copy transaction is begun even when an earlier stage failed, so the final
        ' rollback has both transactions to undo.
        TrnPrtDataCopy = PubCnDatPrtData.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

        ' Printed-copy stage; skipped entirely when any data stage failed.
        If IntResultUpdate = 0 Then

            ReDim StrRecsTwo(0)

            ' Both printed tables are first emptied for the target year and month, so the inserts
            ' below replace, rather than add to, an earlier copy of the same month.
            StrRecsTwo(0) = "DELETE * "

            If PubIntProductOfKind = 2 Then
                StrRecsTwo(0) = StrRecsTwo(0) & "FROM DtPrintedUrikakeHanMain "
            Else
                StrRecsTwo(0) = StrRecsTwo(0) & "FROM DtPrintedUrikakeHanMain "
            End If

            StrRecsTwo(0) = StrRecsTwo(0) & "WHERE (BillYYYY='" & P_NumFormatVB(InStrTargetYYYY, "0000") & "') AND (BillMM='" & P_NumFormatVB(InStrTargetMM, "00") & "');"

            ' A failure in either delete raises IntResultUpdate, but the inserts below still run;
            ' the raised count then rolls both transactions back at the end.
            Try
                CmdTbl11 = New OleDb.OleDbCommand(StrRecsTwo(0), PubCnDatPrtData)
                CmdTbl11.Transaction = TrnPrtDataCopy
                CmdTbl11.ExecuteNonQuery()
                CmdTbl11.Dispose()

                StrRecsTwo(0) = "DELETE * "

                StrRecsTwo(0) = StrRecsTwo(0) & "FROM DtPrintedUrikakeHanSub "

                StrRecsTwo(0) = StrRecsTwo(0) & "WHERE (BillYYYY='" & P_NumFormatVB(InStrTargetYYYY, "0000") & "') AND (BillMM='" & P_NumFormatVB(InStrTargetMM, "00") & "');"

                CmdTbl12 = New OleDb.OleDbCommand(StrRecsTwo(0), PubCnDatPrtData)
                CmdTbl12.Transaction = TrnPrtDataCopy

                CmdTbl12.ExecuteNonQuery()
                CmdTbl12.Dispose()

            Catch ex As Exception
                PubStrCtrl001 = "ER"
                PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                "P_PrintedAfterUpdate Error5 " & "SQL=" & StrRecsTwo(0)
                P_GlobalMenuControlStart("CP8DB_LOG", Me)

                IntResultUpdate = IntResultUpdate + 1

            End Try


            'データ取得
            StrSql2(0) = "SELECT *"
            StrSql3(0) = "FROM TmpRptHANA4WPMain "
            StrSql4(0) = ""
            ' Rows are read in OrderNo order, one insert per row.
            StrSql5(0) = "ORDER BY OrderNo;"

            StrSql(0) = StrSql2(0) & StrSql3(0) & StrSql4(0) & StrSql5(0)

            Dim CmdTblTempMainSend As OleDb.OleDbCommand       'コマンドオブジェクト
            Dim DrTblTempMainSend As OleDb.OleDbDataReader     'データーリーダーオブジェクト

            CmdTblTempMainSend = New OleDb.OleDbCommand(StrSql(0), PubCnectTemp1)
            DrTblTempMainSend = CmdTblTempMainSend.ExecuteReader

            ' The statement list restarts here with IntRecordCnt back at 0, so there is no leading
            ' padding in this batch.
            IntRecordCnt = 0  '追加レコード数（動的テーブル）

            ReDim StrRecsTwo(IntRecordCnt)

            While DrTblTempMainSend.Read

                If DrTblTempMainSend.HasRows Then

                    '取出項目順にデータ(csv)を比較用のカンマで区切る
                    Dim varws As String = "OrderNo,TopRight1,TopRight2,CarNameCarKindNm,GradeType,Katashiki,TorokuNo,ShadaiBango,SokoKyori,KatashikiRuibetsuNo,ShonenTorokuGEEMM,DateShaken,GendokiKatashiki,DateToroku,CustomerCd,CutomerName,CustomerKana,CustomerGroupName,CustomerStaffName,CutomerCityCd,CutomerPostNo,CutomerAddress1,CutomerAddress2,CutomerAddress3,CutomerTelNoView,CodeView,CustomerCarId,Notes,StaffName,StaffCd,BuhinMoneyTotal,GijutsuMoneyTotal,ShohiyoMoneyTotal,TaxInfo,KazeiTotal,HikazeiTotal,ShohizeiMoney,TotalMoney,Furikomi1,Furikomi2,Furikomi3,Furikomi4,Furikomi5,JishaNm1,JishaNm2,JishaPostNo,JishaAdress1,JishaAdress2,JishaAdress3,JishaTelFax,UserNmTopInfo,HanbaiKbnNm,BillingCd,YobiMemo0,YobiMemo1,YobiMemo2,YobiMemo3,YobiMemo4,YobiMemo5,YobiMemo6,YobiMemo7,YobiMemo8,YobiMemo9,IkkatsuZenkai,IkkatsuNyukin,IkkatsuZan,IkkatsuUri,IkkatsuSeikyu,TaxRitsu,TaxKbn,TaxHasuShori"
                    StrArray = varws.Split(","c)

                    IntRecordCnt = IntRecordCnt + 1
                    ReDim Preserve StrRecsTwo(IntRecordCnt)

                    StrRecsTwo(IntRecordCnt) = "INSERT INTO DtPrintedUrikakeHanMain"
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & " ("

                    ' Column names run from index 0 to the last split element, each followed by a
                    ' comma, and the four fixed columns close the list.
                    IntArrayCnt22 = 0
                    IntArrayMaxCnt22 = UBound(StrArray)
                    For IntCounter = IntArrayCnt22 To IntArrayMaxCnt22
                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & StrArray(IntCounter) & ", "
                    Next

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "PrintedDay, "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "PrintedUser, "

                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillYYYY, "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillMM) "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "values ("

                    ' OrderNo, CustomerCd, CutomerCityCd, CustomerCarId, StaffCd, BillingCd and
                    ' the five Ikkatsu totals are written unquoted, so the temp table must hold
                    ' numeric text there; every other column is quoted after P_GetForDbSetString.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("OrderNo").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TopRight1").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TopRight2").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CarNameCarKindNm").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("GradeType").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Katashiki").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TorokuNo").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("ShadaiBango").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("SokoKyori").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("KatashikiRuibetsuNo").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("ShonenTorokuGEEMM").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("DateShaken").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("GendokiKatashiki").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("DateToroku").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("CustomerCd").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CutomerName").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CustomerKana").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CustomerGroupName").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CustomerStaffName").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("CutomerCityCd").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CutomerPostNo").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CutomerAddress1").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CutomerAddress2").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CutomerAddress3").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CutomerTelNoView").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("CodeView").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("CustomerCarId").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Notes").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("StaffName").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("StaffCd").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("BuhinMoneyTotal").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("GijutsuMoneyTotal").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("ShohiyoMoneyTotal").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TaxInfo").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("KazeiTotal").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("HikazeiTotal").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("ShohizeiMoney").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TotalMoney").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Furikomi1").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Furikomi2").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Furikomi3").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Furikomi4").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("Furikomi5").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaNm1").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaNm2").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaPostNo").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaAdress1").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaAdress2").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaAdress3").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("JishaTelFax").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("UserNmTopInfo").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("HanbaiKbnNm").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("BillingCd").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo0").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo1").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo2").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo3").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo4").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo5").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo6").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo7").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo8").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("YobiMemo9").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("IkkatsuZenkai").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("IkkatsuNyukin").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("IkkatsuZan").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("IkkatsuUri").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & DrTblTempMainSend.Item("IkkatsuSeikyu").ToString & ", "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TaxRitsu").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TaxKbn").ToString) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(DrTblTempMainSend.Item("TaxHasuShori").ToString) & "', "
                    ' The printed day, user, and target year and month fill the four fixed columns
                    ' in the order they were named.
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetDayOfNow(0) & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(PubStrUserId) & "', "


                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_NumFormatVB(InStrTargetYYYY, "0000") & "', "
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_NumFormatVB(InStrTargetMM, "00") & "') "


                End If

            End While

            DrTblTempMainSend.Close()
            CmdTblTempMainSend.Dispose()

            ' Main inserts run in TrnPrtDataCopy and log under tag Error5, the same tag as the
            ' delete step, so the SQL text in the memo tells the two apart.
            If UBound(StrRecsTwo) > 0 Then

                For IntCounter = 1 To UBound(StrRecsTwo)

                    Try

                        If Trim(StrRecsTwo(IntCounter) & Space(1)) <> "" Then
                            CmdTbl12 = New OleDb.OleDbCommand(StrRecsTwo(IntCounter), PubCnDatPrtData)
                            CmdTbl12.Transaction = TrnPrtDataCopy

                            CmdTbl12.ExecuteNonQuery()
                            CmdTbl12.Dispose()
                            IntTableMaxRows = IntTableMaxRows + 1
                        End If

                    Catch ex As Exception
                        PubStrCtrl001 = "ER"
                        PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                        "P_PrintedAfterUpdate Error5 " & "SQL=" & StrRecsTwo(IntCounter)
                        P_GlobalMenuControlStart("CP8DB_LOG", Me)

                        IntCounter = UBound(StrRecsTwo)
                        IntResultUpdate = IntResultUpdate + 1

                    End Try

                Next

            End If


            StrSql2(0) = "SELECT *"
            StrSql3(0) = "FROM TmpRptHANA4WPSub "
            ' Only rows with a non-empty HINMEI are read, ordered by order, page, block and
            ' sub-block, so sub rows are inserted in that order.
            StrSql4(0) = "WHERE(HINMEI<>'') "
            StrSql5(0) = "Order by OrderNo, Pages, BlcNo, BlcNoSub;"

            StrSql(0) = StrSql2(0) & StrSql3(0) & StrSql4(0) & StrSql5(0)

            Dim CmdTblTempMainSend2 As OleDb.OleDbCommand       'コマンドオブジェクト
            Dim DrTblTempMainSend2 As OleDb.OleDbDataReader     'データーリーダーオブジェクト

            CmdTblTempMainSend2 = New OleDb.OleDbCommand(StrSql(0), PubCnectTemp1)
            DrTblTempMainSend2 = CmdTblTempMainSend2.ExecuteReader

            ' The statement list restarts for the sub rows, so only the sub inserts run in the
            ' next batch.
            IntRecordCnt = 0  '追加レコード数（動的テーブル）

            ReDim StrRecsTwo(IntRecordCnt)

            BlnSaveStrUrikake = False

            ' These names are also matched by position: the loader below reads reader columns 0 to
            ' 26 by ordinal, so the first 27 columns of TmpRptHANA4WPSub must be in this order.
            Dim varwp2 As String = "OrderNo,BlcNo,BlcNoSub,MfShohinIdKey,Grp1,Grp2,Grp3,Grp4,HINMEI,PRICE,Suryo,Unit,BuhinMoney,GijutsuMoney,ShohiyoMoney,Tax,Pages,MaxPages,IkkatsuKazeiMoney,IkkatsuNebiki,IkkatsuHiKazeiMoney,IkkatsuKazeiTax,IkkatsuTaxKbn,IkkatsuTaxRitsu,IkkatsuSeikyuMem,IkkatsuNyukinMem,DateSaled"
            StrArray = varwp2.Split(","c)
            ' StrArray22 holds one buffered row sized to the 27 names; a freshly sized buffer has
            ' Nothing at index 8, which the blank test treats as empty.
            ReDim StrArray22(UBound(StrArray))

            IntArrayCnt22 = 0
            IntArrayMaxCnt22 = UBound(StrArray)

            'StrArray22()にレコードデータを渡す
            While DrTblTempMainSend2.Read

                ' Each read first writes out the row buffered on the previous read, then buffers
                ' the current one. For three rows, read one buffers row 1, read two writes row 1,
                ' read three writes row 2, and the block after the loop writes row 3.
                If DrTblTempMainSend2.HasRows Then

                    '一つ前のデータを書き込む
                    If Trim(StrArray22(8) & Space(1)) <> "" Then

                        ' HINMEI at index 8 doubles as the filled flag: it is blank only before
                        ' the first read, so the first pass writes nothing. A buffered row whose
                        ' HINMEI is only spaces is never written.
                        IntRecordCnt = IntRecordCnt + 1
                        ReDim Preserve StrRecsTwo(IntRecordCnt)

                        StrRecsTwo(IntRecordCnt) = "INSERT INTO DtPrintedUrikakeHanSub"
                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & " ("

                        For IntCounter = IntArrayCnt22 To IntArrayMaxCnt22
                            StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & StrArray(IntCounter) & ", "
                        Next

                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillYYYY, "
                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillMM) "

                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "values ("

                        For IntCounter = IntArrayCnt22 To IntArrayMaxCnt22

                            Select Case IntCounter

                                ' Indexes 0 to 3, 16 to 21 and 23 to 25 are written unquoted, so
                                ' those columns must hold numeric text; index 22 and the rest are
                                ' quoted after P_GetForDbSetString.
                                Case 0, 1, 2, 3, 16, 17, 18, 19, 20, 21, 23, 24, 25
                                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & StrArray22(IntCounter) & ", "

                                Case Else
                                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(StrArray22(IntCounter)) & "', "

                            End Select

                        Next

                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_NumFormatVB(InStrTargetYYYY, "0000") & "', "
                        StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_NumFormatVB(InStrTargetMM, "00") & "') "

                        ' Clearing the buffer resets index 8 to Nothing before the current row is
                        ' loaded into it.
                        ReDim StrArray22(UBound(StrArray))
                        '次の繰り返し
                    End If

                    ' Loads the current row by column position 0 to 26, not by name.
                    For IntCounter = IntArrayCnt22 To IntArrayMaxCnt22
                        StrArray22(IntCounter) = DrTblTempMainSend2.Item(IntCounter).ToString
                    Next

                End If

            End While

            '最後の１回を処理
            If Trim(StrArray22(8) & Space(1)) <> "" Then

                ' The last buffered row has no following read to flush it, so it is written here
                ' with the same statement shape.
                IntRecordCnt = IntRecordCnt + 1

                ReDim Preserve StrRecsTwo(IntRecordCnt)

                StrRecsTwo(IntRecordCnt) = "INSERT INTO DtPrintedUrikakeHanSub"
                StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & " ("

                For IntCounter = IntArrayCnt22 To IntArrayMaxCnt22
                    StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & StrArray(IntCounter) & ", "
                Next

                StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillYYYY, "
                StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "BillMM) "

                StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "values ("

                For IntCounter = IntArrayCnt22 To IntArrayMaxCnt22

                    Select Case IntCounter

                        Case 0, 1, 2, 3, 16, 17, 18, 19, 20, 21, 23, 24, 25
                            StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & StrArray22(IntCounter) & ", "

                        Case Else
                            StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_GetForDbSetString(StrArray22(IntCounter)) & "', "

                    End Select

                Next

                StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_NumFormatVB(InStrTargetYYYY, "0000") & "', "
                StrRecsTwo(IntRecordCnt) = StrRecsTwo(IntRecordCnt) & "'" & P_NumFormatVB(InStrTargetMM, "00") & "') "

                ReDim StrArray22(UBound(StrArray))

            End If


            DrTblTempMainSend2.Close()

            CmdTblTempMainSend2.Dispose()


            ' Sub inserts run in TrnPrtDataCopy and log under tag Error6.
            If UBound(StrRecsTwo) > 0 Then

                For IntCounter = 1 To UBound(StrRecsTwo)

                    Try
                        If Trim(StrRecsTwo(IntCounter) & Space(1)) <> "" Then
                            CmdTbl12 = New OleDb.OleDbCommand(StrRecsTwo(IntCounter), PubCnDatPrtData)
                            CmdTbl12.Transaction = TrnPrtDataCopy

                            CmdTbl12.ExecuteNonQuery()
                            CmdTbl12.Dispose()
                            IntTableMaxRows = IntTableMaxRows + 1
                        End If

                    Catch ex As Exception
                        PubStrCtrl001 = "ER"
                        PubStrLogMemo = P_GetVersion(0) & " " & Me.Name.ToString & " " & ex.Message.ToString & " " & _
                        "P_PrintedAfterUpdate Error6 " & "SQL=" & StrRecsTwo(IntCounter)
                        P_GlobalMenuControlStart("CP8DB_LOG", Me)

                        IntCounter = UBound(StrRecsTwo)
                        IntResultUpdate = IntResultUpdate + 1

                    End Try

                Next

            End If

        End If '印刷へのコピー終わり

        ' Any failure rolls back both transactions; with no failure, commit needs IntTableMaxRows
        ' above 0. The data transaction commits first and the printed-copy one second, as two
        ' separate commits.
        If IntResultUpdate > 0 Then
            TrnDatCopy.Rollback()
            TrnPrtDataCopy.Rollback()
        ElseIf IntTableMaxRows > 0 Then
            TrnDatCopy.Commit()
            TrnPrtDataCopy.Commit()

            '更新シーケンスNoを更新（ロックは外す）
            StrCompanyProfit = P_GetTransCommon(frm_Pre.PubObjIntTblMfCommonGrpKey.ToString, "0", 0)

            StrArray = StrCompanyProfit.Split(ControlChars.Tab)

            ' A numeric first field is incremented, so "41" becomes "42"; a blank or non-numeric
            ' field restarts the number at "1". Any other fields are not used.
            If IsNumeric(Trim(StrArray(0) & Space(1))) Then
                StrArray(0) = CStr(CInt(StrArray(0)) + 1)
            Else
                StrArray(0) = "1"
            End If

            ' Writes the new number back, passing 10 as the third argument and a value made of
            ' P_GetDayOfNow(1), a tab, then the year formatted with 0000 followed by the month
            ' formatted with 00.
            Call P_UpdateMfCommon(frm_Pre.PubObjIntTblMfCommonGrpKey.ToString, _
                                   StrArray(0), 10, P_GetDayOfNow(1) & ControlChars.Tab & P_NumFormatVB(InStrTargetYYYY, "0000") & P_NumFormatVB(InStrTargetMM, "00"))

            ' Only this path sets the return value to True.
            BlnTranCancel = True

        End If

        'データベース[TEMP1]を使用中の場合は閉じる
        If BlnDbOpen1 = True Then
            S_JetMdbCloseTempMdb1()
        End If

        ' PrtData is likewise closed only when opened by this call; it stays open otherwise,
        ' including after a rollback or a no-work finish.
        If BlnDbOpen2 = True Then
            S_JetMdbCloseDataMdbPrtData()
        End If


' Reached directly when a database cannot be opened, in which case any needed rollback and
' close are done before the jump.
Exit_Sub:

        ' A jump here after an open failure leaves BlnTranCancel at False.
        xP_PrintedAfterUpdate = BlnTranCancel

    End Function

#End Region


End Class
