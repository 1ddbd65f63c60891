' Keeps one shared OleDb connection and one open-flag for each Jet Access database the program
' uses: the main data file in read/write and read-only modes, the print data file, the postal-code
' file, three temporary files and the log file. Each database has a routine that builds its
' connection string, an open routine that sets its flag only after Open succeeds, and a close
' routine that clears the flag and disposes the connection. The helper queries (record count, MAX,
' SUM, DELETE) check the flag first. If the connection is not open, they open it, run one
' statement and close it again, so a caller's connection that is already open is left open. A
' compaction routine rebuilds a closed database file through JRO and copies the result over the
' original.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Module members are shared by the whole program, so any form can test a flag and reuse the open
''' connection instead of opening its own.
''' </summary>
Module ComMjOLE

#Region "メンバー変数"
    '各データベースオープンモード
    Public PubBlnOpenModeData As Boolean
    ''' <summary>
    ''' Each flag is set True only after its connection's Open returns, and set False only after
    ''' Close returns. The query helpers read these flags to decide whether they must open and close
    ''' the connection themselves.
    ''' </summary>
    Public PubBlnOpenModeDataRo As Boolean
    Public PubBlnOpenModeDataPrtData As Boolean
    Public PubBlnOpenModePostNo As Boolean
    Public PubBlnOpenModeTemp1 As Boolean
    Public PubBlnOpenModeTemp2 As Boolean
    Public PubBlnOpenModeTemp3 As Boolean
    Public PubBlnOpenModeZdata As Boolean

    '各コネクション
    Public PubCnDat As New OleDbConnection
    ''' <summary>
    ''' The connections are created once when the module loads. Every open routine assigns
    ''' ConnectionString before calling Open, so the same instance is configured again on each open.
    ''' </summary>
    Public PubCnDatRo As New OleDbConnection
    Public PubCnDatPrtData As New OleDbConnection
    Public PubCnectPostNo As New OleDbConnection
    Public PubCnectTemp1 As New OleDbConnection
    Public PubCnectTemp2 As New OleDbConnection
    Public PubCnectTemp3 As New OleDbConnection
    Public PubCnectZdata As New OleDbConnection

#End Region

#Region "メソッド"

#Region "MsAccess一般処理"

    ''' <summary>
    ''' Has no Try, so a failed Open raises to the caller instead of returning False. In practice it
    ''' either returns True or throws. It does not touch any of the module's open-flags.
    ''' </summary>
    Public Function P_JetMdbOpenAllArgument(ByVal InStrConnect As String, _
                                            ByRef OleConect As OleDbConnection) As Boolean

        P_JetMdbOpenAllArgument = False

        OleConect.ConnectionString = InStrConnect
        OleConect.Open()

        P_JetMdbOpenAllArgument = True
    End Function

    ''' <summary>
    ''' Closes and disposes the caller's connection. A failure is only shown in a message box and is
    ''' not passed back to the caller.
    ''' </summary>
    Public Sub S_JetMdbCloseAllArgument(ByRef OleConect As OleDbConnection)

        Try
            OleConect.Close()
            OleConect.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub

#End Region

#Region "各MsAccessメソッド"

#Region "DATA-Mdb"
    ''' <summary>
    ''' Mode=3 is the OLE DB read/write mode. Compare the read-only string below, which differs only
    ''' by Mode=1. Assumes PubStrDataPath ends with a path separator, because the file name is
    ''' appended directly.
    ''' </summary>
    Public Function P_JetMdbGetConnectString() As String
        P_JetMdbGetConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & PubStrDataPath & "AllData.mdb" & _
                                    ";Jet OLEDB:Database Password=" & MjComUnicode.P_StringDecode("<ALLDATA_PASSWORD_CODES>") & _
                                    ";Mode=3;"
    End Function
    ''' <summary>
    ''' Returns False and shows the error text when Open fails. In that case PubBlnOpenModeData
    ''' stays False, so the helpers below treat the database as unavailable.
    ''' </summary>
    Public Function P_JetMdbOpenDataMDB() As Boolean

        P_JetMdbOpenDataMDB = False

        Dim strConnect As String
        strConnect = P_JetMdbGetConnectString()

        PubCnDat.ConnectionString = strConnect

        Try
            PubCnDat.Open()
            PubBlnOpenModeData = True
            P_JetMdbOpenDataMDB = True
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try

    End Function

    ''' <summary>
    ''' The flag is cleared only after Close succeeds. If Close throws, the flag stays True and the
    ''' error is shown.
    ''' </summary>
    Public Sub S_JetMdbCloseDataMdb()

        Try
            PubCnDat.Close()
            PubBlnOpenModeData = False
            PubCnDat.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub
#End Region

#Region "Data(Read Only)"
    ''' <summary>
    ''' Same file and password as the read/write string, but Mode=1 opens it read-only.
    ''' </summary>
    Public Function P_JetMdbGetConnectStringRO() As String
        P_JetMdbGetConnectStringRO = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & PubStrDataPath & "AllData.mdb" & _
                                    ";Jet OLEDB:Database Password=" & MjComUnicode.P_StringDecode("<ALLDATA_PASSWORD_CODES>") & _
                                    ";Mode=1;"
    End Function

    ''' <summary>
    ''' Pass False for IniBlnAlarm to fail silently, for example when a missing file is an expected
    ''' case. The return value still reports the failure.
    ''' </summary>
    Public Function P_JetMdbOpenDataMDBRO(Optional ByVal IniBlnAlarm As Boolean = True) As Boolean

        P_JetMdbOpenDataMDBRO = False

        Dim strConnect As String
        strConnect = P_JetMdbGetConnectStringRO()

        PubCnDatRo.ConnectionString = strConnect

        Try
            PubCnDatRo.Open()
            PubBlnOpenModeDataRo = True
            P_JetMdbOpenDataMDBRO = True
        Catch myException As Exception
            If IniBlnAlarm Then MessageBox.Show(myException.Message, "エラー")
        End Try

    End Function

    ''' <summary>
    ''' Same close pattern as the read/write connection, applied to PubCnDatRo.
    ''' </summary>
    Public Sub S_JetMdbCloseDataMdbRO()

        Try
            PubCnDatRo.Close()
            PubBlnOpenModeDataRo = False
            PubCnDatRo.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub
#End Region

#Region "PrtData-Mdb"
    ''' <summary>
    ''' Uses PrtData.mdb in the same data folder, with its own password, in read/write mode.
    ''' </summary>
    Public Function P_JetMdbGetConnectStringPrtData() As String
        P_JetMdbGetConnectStringPrtData = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & PubStrDataPath & "PrtData.mdb" & _
                                    ";Jet OLEDB:Database Password=" & MjComUnicode.P_StringDecode("<PRTDATA_PASSWORD_CODES>") & _
                                    ";Mode=3;"
    End Function

    ''' <summary>
    ''' Like the read-only open, IniBlnAlarm = False suppresses the message box on failure.
    ''' </summary>
    Public Function P_JetMdbOpenDataMDBPrtData(Optional ByVal IniBlnAlarm As Boolean = True) As Boolean

        P_JetMdbOpenDataMDBPrtData = False

        Dim strConnect As String
        strConnect = P_JetMdbGetConnectStringPrtData()

        PubCnDatPrtData.ConnectionString = strConnect

        Try
            PubCnDatPrtData.Open()
            PubBlnOpenModeDataPrtData = True
            P_JetMdbOpenDataMDBPrtData = True
        Catch myException As Exception
            If IniBlnAlarm Then MessageBox.Show(myException.Message, "エラー")
        End Try

    End Function

    ''' <summary>
    ''' Clears PubBlnOpenModeDataPrtData only when Close succeeds.
    ''' </summary>
    Public Sub S_JetMdbCloseDataMdbPrtData()

        Try
            PubCnDatPrtData.Close()
            PubBlnOpenModeDataPrtData = False
            PubCnDatPrtData.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub
#End Region

#Region "郵便番号db"
    ''' <summary>
    ''' Uses its own folder, PubStrPostNoPath, but the same password source as AllData.mdb. It has
    ''' no Mode setting, so the provider's default mode applies.
    ''' </summary>
    Public Function P_JetMdbPostNoGetConnectString() As String
        P_JetMdbPostNoGetConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & PubStrPostNoPath & "PostNo.mdb" & _
                                    ";Jet OLEDB:Database Password=" & MjComUnicode.P_StringDecode("<ALLDATA_PASSWORD_CODES>") & _
                                    ";"
    End Function
    ''' <summary>
    ''' Shows the error and returns False when the postal-code file cannot be opened.
    ''' </summary>
    Public Function P_JetMdbOpenPostNoMDB() As Boolean

        P_JetMdbOpenPostNoMDB = False

        Dim strConnect As String
        strConnect = P_JetMdbPostNoGetConnectString()

        PubCnectPostNo.ConnectionString = strConnect

        Try
            PubCnectPostNo.Open()
            PubBlnOpenModePostNo = True
            P_JetMdbOpenPostNoMDB = True
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try

    End Function

    ''' <summary>
    ''' Closes the postal-code connection and clears its flag.
    ''' </summary>
    Public Sub S_JetMdbClosePostNoMdb()

        Try
            PubCnectPostNo.Close()
            PubBlnOpenModePostNo = False
            PubCnectPostNo.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub
#End Region

#Region "Temp1"
    ''' <summary>
    ''' PubStrTmpFullName1 is a full file path, not a folder, and the database password is left
    ''' empty.
    ''' </summary>
    Public Function P_JetMdbTempMdb1GetConnectString() As String
        P_JetMdbTempMdb1GetConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                        "Data Source=" & PubStrTmpFullName1 & _
                                        ";Jet OLEDB:Database Password=" & _
                                        ";"
    End Function
    ''' <summary>
    ''' The ConnectionString assignment is inside the Try, so a bad path or connection string is
    ''' reported in the message box like an Open failure.
    ''' </summary>
    Public Function P_JetMdbOpenTempMdb1() As Boolean
        P_JetMdbOpenTempMdb1 = False
        Try
            PubCnectTemp1.ConnectionString = P_JetMdbTempMdb1GetConnectString()
            PubCnectTemp1.Open()
            PubBlnOpenModeTemp1 = True
            P_JetMdbOpenTempMdb1 = True

        Catch myException As Exception
            MessageBox.Show(myException.Message, "P_JetMdbOpenTempMdb1 エラー")
        End Try

    End Function

    ''' <summary>
    ''' Closes Temp1 and clears its flag. The Temp1 helpers below call this only when they opened
    ''' the file themselves.
    ''' </summary>
    Public Sub S_JetMdbCloseTempMdb1()

        Try
            PubCnectTemp1.Close()
            PubBlnOpenModeTemp1 = False
            PubCnectTemp1.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub
#End Region

#Region "Temp2/Temp3"
    'テンポラリ2・3（PubStrTmpFullName2/3）: Temp1 と同じ開き方
    Public Function P_JetMdbOpenTempMdb2() As Boolean
        ' Unlike Temp1, any failure here is swallowed without a message. Only the False return
        ' value shows it.
        P_JetMdbOpenTempMdb2 = False
        Try
            PubCnectTemp2.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName2 & ";Jet OLEDB:Database Password=;"
            PubCnectTemp2.Open()
            PubBlnOpenModeTemp2 = True
            P_JetMdbOpenTempMdb2 = True
        Catch myException As Exception
        End Try
    End Function

    ''' <summary>
    ''' Errors on close are ignored silently. If Close throws, PubBlnOpenModeTemp2 stays True.
    ''' </summary>
    Public Sub S_JetMdbCloseTempMdb2()
        Try
            PubCnectTemp2.Close()
            PubBlnOpenModeTemp2 = False
            PubCnectTemp2.Dispose()
        Catch myException As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as Temp2, using PubStrTmpFullName3. Failure returns False with no message.
    ''' </summary>
    Public Function P_JetMdbOpenTempMdb3() As Boolean
        P_JetMdbOpenTempMdb3 = False
        Try
            PubCnectTemp3.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PubStrTmpFullName3 & ";Jet OLEDB:Database Password=;"
            PubCnectTemp3.Open()
            PubBlnOpenModeTemp3 = True
            P_JetMdbOpenTempMdb3 = True
        Catch myException As Exception
        End Try
    End Function

    ''' <summary>
    ''' Silent close for Temp3. The flag is cleared only if Close succeeds.
    ''' </summary>
    Public Sub S_JetMdbCloseTempMdb3()
        Try
            PubCnectTemp3.Close()
            PubBlnOpenModeTemp3 = False
            PubCnectTemp3.Dispose()
        Catch myException As Exception
        End Try
    End Sub
#End Region

#Region "Zdata"
    ''' <summary>
    ''' ZdataLog.mdb sits in the data folder and has an empty password. P_MdbCompress also reuses
    ''' this string for any file that is not AllData.mdb or PrtData.mdb.
    ''' </summary>
    Public Function P_JetMdbZdataGetConnectString() As String
        P_JetMdbZdataGetConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                    "Data Source=" & PubStrDataPath & "ZdataLog.mdb" & _
                                    ";Jet OLEDB:Database Password=" & _
                                    ";"
    End Function
    ''' <summary>
    ''' IniBlnAlarm = False suppresses the message box. The False return value remains the only sign
    ''' of failure.
    ''' </summary>
    Public Function P_JetMdbOpenZdata(Optional ByVal IniBlnAlarm As Boolean = True) As Boolean
        P_JetMdbOpenZdata = False

        Dim strConnect As String

        strConnect = P_JetMdbZdataGetConnectString()
        PubCnectZdata.ConnectionString = strConnect

        Try
            PubCnectZdata.Open()

            PubBlnOpenModeZdata = True

            P_JetMdbOpenZdata = True
        Catch myException As Exception
            If IniBlnAlarm Then MessageBox.Show(myException.Message, "P_JetMdbOpenZdata エラー")

        End Try
    End Function

    ''' <summary>
    ''' Closes the log connection and clears PubBlnOpenModeZdata.
    ''' </summary>
    Public Sub S_JetMdbCloseZdata()

        Try
            PubCnectZdata.Close()
            PubBlnOpenModeZdata = False
            PubCnectZdata.Dispose()
        Catch myException As Exception
            MessageBox.Show(myException.Message, "エラー")
        End Try
    End Sub
#End Region

#End Region

#Region "Jet MsAccess その他"

    ''' <summary>
    ''' InStrWhr is appended verbatim after the table name, so it must contain its own WHERE keyword
    ''' or be empty. Example: ("T_A", "WHERE K = 1") gives "SELECT COUNT(*) as Result1 FROM T_A
    ''' WHERE K = 1". If the database cannot be opened, the function exits after the message and
    ''' returns the Long default, 0.
    ''' </summary>
    Public Function P_GetRecCount(ByVal InStrTbl As String, ByVal InStrWhr As String) As Long

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String

        If Not PubBlnOpenModeData Then
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            ' Records that this call opened the connection, so that only this call closes it at
            ' the end.
            blnOpenG = True
        End If

        StrSQL = "SELECT COUNT(*) as Result1 "
        StrSQL = StrSQL & "FROM " & InStrTbl & " "
        StrSQL = StrSQL & InStrWhr

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDat)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            ' COUNT(*) yields one row even for an empty table, so this normally takes the first
            ' branch. An empty table gives 0 from the column itself.
            If RecSet.HasRows Then
                P_GetRecCount = CLng(RecSet.Item("Result1"))
            Else
                P_GetRecCount = 0
            End If
        Catch Ex As Exception
            ' The SQL text is included in the message so that a malformed table name or WHERE
            ' clause can be seen.
            MessageBox.Show(Ex.Message.ToString & vbCrLf & "レコード数取得 Error" & vbCrLf & StrSQL, "通知")
            P_GetRecCount = 0
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()


        Cmd.Dispose()

        ' Closes only a connection opened above. A connection the caller already had open stays
        ' open, and its flag stays True.
        If blnOpenG Then
            Call S_JetMdbCloseDataMdb()
        End If

    End Function

    ''' <summary>
    ''' Same as P_GetRecCount, but counts on the PrtData.mdb connection and closes it only if this
    ''' call opened it.
    ''' </summary>
    Public Function P_GetRecCountPrdData(ByVal InStrTbl As String, ByVal InStrWhr As String) As Long

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String

        If Not PubBlnOpenModeDataPrtData Then
            If Not P_JetMdbOpenDataMDBPrtData() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnOpenG = True
        End If

        StrSQL = "SELECT COUNT(*) as Result1 "
        StrSQL = StrSQL & "FROM " & InStrTbl & " "
        StrSQL = StrSQL & InStrWhr

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDatPrtData)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                P_GetRecCountPrdData = CLng(RecSet.Item("Result1"))
            Else
                P_GetRecCountPrdData = 0
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message.ToString & vbCrLf & "レコード数取得 Error" & vbCrLf & StrSQL, "通知")
            P_GetRecCountPrdData = 0
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenG Then
            Call S_JetMdbCloseDataMdbPrtData()
        End If

    End Function

    ''' <summary>
    ''' Counts through the read-only connection and returns Integer. CInt therefore raises, and the
    ''' Catch returns 0, if the count exceeds the Integer range.
    ''' </summary>
    Public Function P_GetRecCountRO(ByVal InStrTbl As String, ByVal InStrWhr As String) As Integer

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String

        If Not PubBlnOpenModeDataRo Then
            If Not P_JetMdbOpenDataMDBRO() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnOpenG = True
        End If

        StrSQL = "SELECT COUNT(*) as Result1 "
        StrSQL = StrSQL & "FROM " & InStrTbl & " "
        StrSQL = StrSQL & InStrWhr

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDatRo)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                P_GetRecCountRO = CInt(RecSet.Item("Result1"))
            Else
                P_GetRecCountRO = 0
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message.ToString & vbCrLf & "レコード数取得 Error" & vbCrLf & StrSQL, "通知")
            P_GetRecCountRO = 0
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenG Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function


    ''' <summary>
    ''' Unlike the other count helpers, blnOpenTempG is set before the open attempt. On failure the
    ''' function exits before any close, returning 0.
    ''' </summary>
    Public Function P_GetRecCountTemp1(ByVal InStrTbl As String, ByVal InStrWhr As String) As Integer

        Dim blnOpenTempG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String

        If Not PubBlnOpenModeTemp1 Then
            blnOpenTempG = True
            If Not P_JetMdbOpenTempMdb1() Then
                S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        StrSQL = "SELECT COUNT(*) as Result1 "
        StrSQL = StrSQL & "FROM " & InStrTbl & " "
        StrSQL = StrSQL & InStrWhr

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnectTemp1)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                P_GetRecCountTemp1 = CInt(RecSet.Item("Result1"))
            Else
                P_GetRecCountTemp1 = 0
            End If
        Catch Ex As Exception
            MessageBox.Show(Ex.Message.ToString & vbCrLf & "レコード数取得 Error" & vbCrLf & StrSQL, "通知")
            P_GetRecCountTemp1 = 0
        End Try
        ' The reader is closed outside the Try, so it is released whether or not the count was
        ' read.
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenTempG Then
            Call S_JetMdbCloseTempMdb1()
        End If

    End Function

    ''' <summary>
    ''' Builds "SELECT MAX(field) as Result1 FROM table " followed by InWhr, which must include
    ''' WHERE itself. Returns 0 when the open fails, the query fails, or no row matches.
    ''' </summary>
    Public Function P_GetMaxValue(ByVal InTargetTable As String, ByVal InTargetField As String, ByVal InWhr As String) As Long

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String
        Dim StrFromSQL As String
        Dim StrSelectSQL As String
        Dim StrWhereSQL As String

        If Not PubBlnOpenModeData Then
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnOpenG = True
        End If

        StrSelectSQL = "SELECT MAX(" & InTargetField & ") as Result1 "
        StrFromSQL = "FROM " & InTargetTable & " "
        StrWhereSQL = InWhr

        StrSQL = StrSelectSQL & StrFromSQL & StrWhereSQL

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDat)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                ' MAX over no matching rows returns Null, and DBNull.ToString is "". Appending a
                ' space and trimming gives "", which IsNumeric rejects, so 0 is returned. A value
                ' such as 42 gives "42", which passes and becomes 42.
                If IsNumeric(Trim(RecSet.Item("Result1").ToString & Space(1))) Then
                    P_GetMaxValue = CLng(RecSet.Item("Result1"))
                Else
                    P_GetMaxValue = 0
                End If
            Else
                P_GetMaxValue = 0
            End If
        Catch Ex As Exception
            ' Errors go through S_MsgBox with the SQL text, not MessageBox as in the count
            ' helpers.
            S_MsgBox(Ex.Message.ToString & vbCrLf & "P_GetMaxValue Error" & vbCrLf & StrSQL, "S", 1)
            P_GetMaxValue = 0
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenG Then
            Call S_JetMdbCloseDataMdb()
        End If

    End Function

    ''' <summary>
    ''' Same MAX logic as P_GetMaxValue, run on the PrtData.mdb connection. A Null or non-numeric
    ''' result gives 0.
    ''' </summary>
    Public Function P_GetMaxValuePrtData(ByVal InTargetTable As String, ByVal InTargetField As String, ByVal InWhr As String) As Long

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String
        Dim StrFromSQL As String
        Dim StrSelectSQL As String
        Dim StrWhereSQL As String

        If Not PubBlnOpenModeDataPrtData Then
            If Not P_JetMdbOpenDataMDBPrtData() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnOpenG = True
        End If

        StrSelectSQL = "SELECT MAX(" & InTargetField & ") as Result1 "
        StrFromSQL = "FROM " & InTargetTable & " "
        StrWhereSQL = InWhr

        StrSQL = StrSelectSQL & StrFromSQL & StrWhereSQL

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDatPrtData)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                If IsNumeric(Trim(RecSet.Item("Result1").ToString & Space(1))) Then
                    P_GetMaxValuePrtData = CLng(RecSet.Item("Result1"))
                Else
                    P_GetMaxValuePrtData = 0
                End If
            Else
                P_GetMaxValuePrtData = 0
            End If
        Catch Ex As Exception
            S_MsgBox(Ex.Message.ToString & vbCrLf & "P_GetMaxValue Error" & vbCrLf & StrSQL, "S", 1)
            P_GetMaxValuePrtData = 0
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenG Then
            Call S_JetMdbCloseDataMdbPrtData()
        End If

    End Function

    ''' <summary>
    ''' Returns MAX as text with no numeric check, so it also works for text or date columns. A Null
    ''' result gives "" through DBNull.ToString. "" is also returned when the open or query fails.
    ''' </summary>
    Public Function P_GetMaxString(ByVal InTargetTable As String, ByVal InTargetField As String, ByVal InWhr As String) As String

        P_GetMaxString = ""

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String
        Dim StrFromSQL As String
        Dim StrSelectSQL As String
        Dim StrWhereSQL As String

        If Not PubBlnOpenModeData Then
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnOpenG = True
        End If

        StrSelectSQL = "SELECT MAX(" & InTargetField & ") as Result1 "
        StrFromSQL = "FROM " & InTargetTable & " "
        StrWhereSQL = InWhr

        StrSQL = StrSelectSQL & StrFromSQL & StrWhereSQL

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDat)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                P_GetMaxString = RecSet.Item("Result1").ToString
            End If
        Catch Ex As Exception
            S_MsgBox(Ex.Message.ToString & vbCrLf & "P_GetMaxValue Error" & vbCrLf & StrSQL, "S", 1)
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenG Then
            Call S_JetMdbCloseDataMdb()
        End If

    End Function

    ''' <summary>
    ''' The field name is wrapped in square brackets, so names with spaces work, but the table name
    ''' is inserted bare. The result is returned as a string. Example: values 1.5 and 2 sum to 3.5,
    ''' which is returned as CStr(3.5).
    ''' </summary>
    Public Function P_GetSumValue(ByVal InTargetTable As String, ByVal InTargetField As String, ByVal InWhr As String) As String

        P_GetSumValue = CStr(0)

        Dim blnOpenG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim RecSet As OleDbDataReader
        Dim StrSQL As String
        Dim StrFromSQL As String
        Dim StrSelectSQL As String
        Dim StrWhereSQL As String

        If Not PubBlnOpenModeData Then
            If Not P_JetMdbOpenDataMDB() Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            blnOpenG = True
        End If

        StrSelectSQL = "SELECT Sum([" & InTargetField & "]) AS Result1 "
        StrFromSQL = "FROM " & InTargetTable & " "
        StrWhereSQL = InWhr

        StrSQL = StrSelectSQL & StrFromSQL & StrWhereSQL

        Try
            Cmd = New OleDbCommand(StrSQL, PubCnDat)
            RecSet = Cmd.ExecuteReader()
            RecSet.Read()
            If RecSet.HasRows Then
                ' SUM over no rows is Null, which gives "" after the trim, fails IsNumeric and so
                ' returns "0". The same space-and-trim check as in P_GetMaxValue is used here.
                If IsNumeric(Trim(RecSet.Item("Result1").ToString & Space(1))) Then
                    P_GetSumValue = CStr(CDbl(RecSet.Item("Result1")))
                Else
                    P_GetSumValue = CStr(0)
                End If
            Else
                P_GetSumValue = CStr(0)
            End If
        Catch Ex As Exception
            S_MsgBox(Ex.Message.ToString & vbCrLf & "P_GetSumValue Error" & vbCrLf & StrSQL, "S", 1)
            P_GetSumValue = CStr(0)
        End Try
        If RecSet IsNot Nothing Then RecSet.Close()

        Cmd.Dispose()

        If blnOpenG Then
            Call S_JetMdbCloseDataMdb()
        End If

    End Function

    ''' <summary>
    ''' Deletes every row of the given Temp1 table, and InStrTargetTable is only read despite ByRef.
    ''' Returns False only when Temp1 cannot be opened. A failed DELETE is written to the debug
    ''' output only, and the function still returns True.
    ''' </summary>
    Public Function P_JetTempMdb1TableDelete(ByRef InStrTargetTable As String) As Boolean

        Dim blnOpenTempG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim StrSQL As String

        If Not PubBlnOpenModeTemp1 Then
            blnOpenTempG = True
            If Not P_JetMdbOpenTempMdb1() Then
                S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        Try
            StrSQL = "DELETE FROM " & InStrTargetTable & ";"
            Cmd = New OleDbCommand(StrSQL, PubCnectTemp1)
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & " P_JetTempMdb1TableDelete ERR")
        End Try

        '閉じている場合はClose 
        If blnOpenTempG Then

            Call S_JetMdbCloseTempMdb1()

        End If

        P_JetTempMdb1TableDelete = True


    End Function

    ''' <summary>
    ''' Like P_JetTempMdb1TableDelete, but InStrWhere is appended after the table name and must
    ''' supply its own WHERE keyword. Example: ("W_T", "WHERE ID &gt; 10") gives "DELETE FROM W_T
    ''' WHERE ID &gt; 10;".
    ''' </summary>
    Public Function P_JetTempMdb1TableDeleteWithWhere(ByRef InStrTargetTable As String, ByVal InStrWhere As String) As Boolean

        Dim blnOpenTempG As Boolean = False

        Dim Cmd As OleDbCommand
        Dim StrSQL As String

        If Not PubBlnOpenModeTemp1 Then
            blnOpenTempG = True
            If Not P_JetMdbOpenTempMdb1() Then
                S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        Try
            StrSQL = "DELETE FROM " & InStrTargetTable & " " & InStrWhere & ";"
            Cmd = New OleDbCommand(StrSQL, PubCnectTemp1)
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed DELETE is only printed for debugging, and True is still returned below.
            MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & " P_JetTempMdb1TableDelete ERR")
        End Try

        '閉じている場合はClose 
        If blnOpenTempG Then

            Call S_JetMdbCloseTempMdb1()

        End If

        P_JetTempMdb1TableDeleteWithWhere = True


    End Function

#End Region

#Region "MDBの圧縮"

    ''' <summary>
    ''' Builds a Jet connection string for an arbitrary file and password, ending in ";" so that
    ''' more keywords can be appended.
    ''' </summary>
    Public Function P_JetMdbGetConnectStringNeedArg(ByVal InStrDataBase As String, ByVal InStrPassWord As String) As String
        P_JetMdbGetConnectStringNeedArg = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                "Data Source=" & InStrDataBase & ";" & _
                                "Jet OLEDB:Database Password=" & InStrPassWord & ";"
    End Function

    ''' <summary>
    ''' Compacts a Jet database with JRO: it writes the compacted copy to a temporary file, copies
    ''' that over the original, then deletes the temporary file. Jet compaction needs the file
    ''' closed, so the matching connection here should be closed before this call.
    ''' </summary>
    Public Function P_MdbCompress(ByVal InStrTargetMdb As String) As Boolean

        Dim jettool As New JRO.JetEngineClass
        Dim strConnectionString As String

        Dim strSourceDB As String
        Dim strTargetDB As String
        Dim strConnectionStringNew As String

        strConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;"

        'ターゲットとなるデータベース
        strSourceDB = InStrTargetMdb
        'そのデータベースのTempNameを取得してやり、そちらにcompress後のmdbデータを作成してやる
        strTargetDB = System.IO.Path.GetTempFileName()

        P_MdbCompress = False

        '取得してきたTempファイル名には拡張子が付与されていず、0バイトのtempファイルがからになってしまっているので
        'その時点で削除をしている
        System.IO.File.Delete(strTargetDB)

        ' The bare file name is compared in upper case, so "alldata.MDB" and "AllData.mdb" both
        ' select the AllData password.
        Dim strFileName As String = StrConv(P_GetFileName(InStrTargetMdb), vbUpperCase)
        If strFileName = StrConv("AllData.mdb", vbUpperCase) Then
            strConnectionStringNew = P_JetMdbGetConnectStringNeedArg(InStrTargetMdb, MjComUnicode.P_StringDecode("<ALLDATA_PASSWORD_CODES>"))
        ElseIf strFileName = StrConv("PrtData.mdb", vbUpperCase) Then
            strConnectionStringNew = P_JetMdbGetConnectStringNeedArg(InStrTargetMdb, MjComUnicode.P_StringDecode("<PRTDATA_PASSWORD_CODES>"))
        Else
            strConnectionStringNew = P_JetMdbZdataGetConnectString()
        End If

        Try
            ' Both arguments start with the chosen connection string and then have a Data Source
            ' for the source file and for the temporary target appended.
            jettool.CompactDatabase(strConnectionStringNew & "Data Source=" & strSourceDB, strConnectionStringNew & "Data Source=" & strTargetDB)
            'ビルドでできたターゲットとなるmdbを、sourceのmdbにコピーしてやる
            System.IO.File.Copy(strTargetDB, strSourceDB, True)

            ' The result is set True before the temporary file is deleted. A failure in that final
            ' delete is caught below, and True is still returned.
            P_MdbCompress = True
            System.IO.File.Delete(strTargetDB)
        Catch ex As Exception
            ' After a failure the temporary file may or may not exist, depending on how far
            ' compaction got, so it is removed only if present.
            If System.IO.File.Exists(strTargetDB) Then
                'エラーが発生するとtempファイルが削除されずに残ってしまう
                System.IO.File.Delete(strTargetDB)
            End If

            ' The failure is only printed for debugging. In that case the caller sees False and
            ' the original file has not been replaced.
            MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & " P_MdbCompress ERR")
        End Try

    End Function

#End Region

#End Region


End Module
