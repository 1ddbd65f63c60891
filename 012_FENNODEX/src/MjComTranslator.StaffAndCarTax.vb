' Looks up single records in the TblMfCarKind, TblMfStaff, TblDtZaikoCarNew,
' TblMfJibasekiHokenryo, TblMfJidoshaZei and TblMfBilling tables through OleDb and returns them as
' a plain string, a tab-joined string or a string array. Each function first checks
' PubBlnOpenModeDataRo. If the read-only database is not already open, the function opens it with
' ComMjOLE.P_JetMdbOpenDataMDBRO and notes that in BlnPreOpen, so that S_JetMdbCloseDataMdbRO at
' the end closes only a connection the function opened itself. Each function builds its SQL as
' text, reads only the first row returned, and on an exception shows ComMjMsgBox.S_MsgBox and
' keeps the default value set at the start. The return value alone therefore does not separate a
' missing row from an error.
Option Strict Off
Option Explicit On 

Imports JRO
Imports System.Math

Partial Module MjComTranslator

    '''*****************************************************************************************
    ''' <summary>
    ''' 概要　　Ｍ車両データ用取得
    ''' </summary>
    ''' <param name="InStrKatashikiCD">IN 型式コード</param>
    ''' <param name="InStrRuibetsuCD">IN 類別番号</param>
    ''' <returns>
    ''' 戻り値  Am車両データ用一覧配列
    '''         該当なしの場合 ""
    ''' </returns>
    ''' <remarks>
    ''' メモ　　
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function P_GetTransTblMfFrmKatashikiRubetsuCode( _
         ByVal InStrKatashikiCD As String, _
         ByVal InStrRuibetsuCD As String _
    ) As String

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String

        P_GetTransTblMfFrmKatashikiRubetsuCode = ""

        ' Appending a space before Trim turns a Nothing argument into an empty string instead of
        ' failing, so a missing code of either kind returns "" without touching the database.
        If Trim(InStrKatashikiCD & Space(1)) = "" Or Trim(InStrRuibetsuCD & Space(1)) = "" Then Exit Function

        If Not IsNumeric(InStrKatashikiCD) Then
            Exit Function
        End If

        ' Each code is masked with P_NumFormatVB and "000000" only after its IsNumeric check
        ' passes, because the sentinel test below and the quoted text comparisons in the WHERE
        ' clause both work on the masked form.
        InStrKatashikiCD = MjComStringProc.P_NumFormatVB(InStrKatashikiCD, "000000")

        If Not IsNumeric(InStrRuibetsuCD) Then
            Exit Function
        End If

        InStrRuibetsuCD = MjComStringProc.P_NumFormatVB(InStrRuibetsuCD, "000000")

        '型式と類別0000/9999始まりは、集計の0名義のみ存在する共通集計値
        If "000000" = InStrKatashikiCD And "999999" = InStrRuibetsuCD Then
            Exit Function
        End If

        ' BlnPreOpen stays False when another caller already holds the read-only database open, so
        ' the close at the end undoes only an open made here.
        BlnPreOpen = False

        ' If the open fails, the user is told and "" is returned; nothing is closed because
        ' nothing was opened.
        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        StrSqlFrm = "SELECT TblMfCarKind.* "
        StrSql = "FROM TblMfCarKind "

        ' KatashikiNo and RuibetsuNo are compared as quoted text, and only rows with DeleteFlg '0'
        ' qualify, so a logically deleted row yields "".
        StrSqlWhere = "WHERE "
        StrSqlWhere = StrSqlWhere & "(KatashikiNo ='" & InStrKatashikiCD & "') "
        StrSqlWhere = StrSqlWhere & "AND (RuibetsuNo = '" & InStrRuibetsuCD & "') "
        StrSqlWhere = StrSqlWhere & "AND (DeleteFlg='0') "

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        RdDataRo = CmdDataRo.ExecuteReader()

        P_GetTransTblMfFrmKatashikiRubetsuCode = ""

        Try
            ' Only the first matching row is used; HasRows is checked after Read, so an empty
            ' result leaves the return at "".
            RdDataRo.Read()
            If RdDataRo.HasRows = True Then
                ' The result is 42 fields in a fixed order, KindOfCarKey at index 0 through
                ' YobiStr5 at index 41, joined by 41 tabs. Callers split on vbTab and read by
                ' position, so inserting, removing or reordering a line here shifts every later
                ' index. Tabs inside values are replaced by spaces so that the split yields
                ' exactly 42 parts.
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("KindOfCarKey").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("CarName").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("KindOfCar").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JidoshaShubetsu").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("Grade").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("Youto").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JikaJigyoKbn").ToString.Replace(vbTab, Space(1)) & vbTab

                ' ShataiKeijo is index 7 and the run continues to GendokiKatashiki at index 16.
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("ShataiKeijo").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("Katashiki").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JoshaTeiin1").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JoshaTeiin2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SadaiSekisai1").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SadaiSekisai2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SharyoJuryo").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("sharyoSojuryo1").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("sharyoSojuryo2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("GendokiKatashiki").ToString.Replace(vbTab, Space(1)) & vbTab

                ' SizeNagasa is index 17; the last field, YobiStr5, is appended without a trailing
                ' tab.
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SizeNagasa").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SizeHaba").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SizeTakasa").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SoHaikiryo").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SoHaikiryoView").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("HaikiryoUnit").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SoHaikiryo2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("SoHaikiryoView2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("HaikiryoUnit2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("NenryoShurui").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("NenryoKbnNo").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JikuJuMaeMae").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JikuJuMaeAto").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JikuJuAtoMae").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("JikuJuAtoAto").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("PriceNewCar").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("ShutokuZei").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("Hensokuki").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("Doors").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("MadeCountry").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("YobiStr1").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("YobiStr2").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("YobiStr3").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("YobiStr4").ToString.Replace(vbTab, Space(1)) & vbTab
                P_GetTransTblMfFrmKatashikiRubetsuCode = _
                    P_GetTransTblMfFrmKatashikiRubetsuCode & RdDataRo.Item("YobiStr5").ToString.Replace(vbTab, Space(1))
            End If
        Catch ex As Exception
            ' An exception part-way through leaves the return holding whatever fields were
            ' appended before it.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfCarKindFrmName", "S", 1)
        End Try

        ' The reader is closed before the database may be closed, because an open reader keeps its
        ' connection busy.
        RdDataRo.Close()
        CmdDataRo.Dispose()

        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

    '''*****************************************************************************************
    ''' <summary>
    ''' 概要　　Ｍ職員データセット
    ''' </summary>
    ''' <param name="InIntIndex">IN　職員コード</param>
    ''' <param name="InIntOutField">IN 　取得データ区分(0：ユーザーID, 1：姓, 2：名, 3：ニックネーム, 4：アカウント, 5：支店番号, 10：姓名)</param>
    ''' <returns>取得データ文字列</returns>
    ''' <remarks>
    ''' メモ　　
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function P_GetTransTblMfStaff( _
         ByVal InIntIndex As Integer, _
         ByVal InIntOutField As Integer _
    ) As String

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String

        P_GetTransTblMfStaff = ""

        If IsNumeric(Trim(InIntIndex & Space(1))) = False Then Exit Function

        ' Same open bookkeeping as the vehicle lookup: only an open made here is closed at the
        ' end.
        BlnPreOpen = False

        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                          "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        StrSqlFrm = "SELECT TblMfStaff.* "
        StrSql = "FROM TblMfStaff "

        ' StaffIndex is matched as an unquoted number.
        StrSqlWhere = "WHERE StaffIndex = " & InIntIndex & " "

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        RdDataRo = CmdDataRo.ExecuteReader()

        Try
            RdDataRo.Read()
            If RdDataRo.HasRows = True Then
                ' InIntOutField picks one column. Any value other than 0 to 5 or 10 leaves the
                ' return at "" even when the staff row exists.
                Select Case InIntOutField
                    Case 0
                        P_GetTransTblMfStaff = RdDataRo.Item("UserID").ToString
                    Case 1
                        P_GetTransTblMfStaff = RdDataRo.Item("Name1").ToString
                    Case 2
                        P_GetTransTblMfStaff = RdDataRo.Item("Name2").ToString
                    Case 3
                        P_GetTransTblMfStaff = RdDataRo.Item("NickName").ToString
                    Case 4
                        P_GetTransTblMfStaff = RdDataRo.Item("Account").ToString
                    Case 5
                        P_GetTransTblMfStaff = RdDataRo.Item("BlanchNo").ToString
                    ' Case 10 joins Name1 and Name2 with one space, e.g. Name1 "AA" and Name2 "BB"
                    ' give "AA BB"; an empty Name2 leaves a trailing space.
                    Case 10
                        P_GetTransTblMfStaff = RdDataRo.Item("Name1").ToString & Space(1) & _
                                               RdDataRo.Item("Name2").ToString
                End Select
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfStaff", "S", 1)
        End Try

        RdDataRo.Close()
        CmdDataRo.Dispose()

        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

    '''*****************************************************************************************
    ''' <summary>
    ''' 概要　　Ｍ車載レコードより担当者を取得します
    ''' </summary>
    ''' <param name="InStrIndex">IN 担当者の社員番号または名</param>
    ''' <param name="InBlnIndexKey">IN 検索区分( True:社員番号で検索し名を返す, False:名で検索し社員番号を返す)</param>
    ''' <returns>文字列データ ""：該当なし(False時は"0")</returns>
    ''' <remarks>
    ''' メモ　　
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function P_GetTransTblMfCarEtcStaff( _
        ByVal InStrIndex As String, _
        ByVal InBlnIndexKey As Boolean _
    ) As String

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String
        Dim StrSortKey As String

        ' Both the column list and the FROM clause use the view name held in
        ' PubCnViewViewMfCarEtc5Staff, so the lookup follows whatever object that constant names.
        StrSqlFrm = "SELECT " & PubCnViewViewMfCarEtc5Staff & ".* "
        StrSql = "FROM " & PubCnViewViewMfCarEtc5Staff & " "

        P_GetTransTblMfCarEtcStaff = ""

        ' InBlnIndexKey picks the direction. True searches DtlKey and returns Name1, with "" as
        ' the not-found value. False searches Name1 and returns DtlKey, with "0" as the not-found
        ' value.
        If InBlnIndexKey = True Then
            StrSortKey = ""
            If IsNumeric(Trim(InStrIndex & Space(1))) = False Then Exit Function
            ' Int truncates a fractional numeric string, so "12.7" searches DtlKey = 12.
            StrSqlWhere = "WHERE (" & PubCnViewViewMfCarEtc5Staff & ".DtlKey = " & Int(Trim(InStrIndex & Space(1))) & ") "
        Else
            ' Assigning 0 to the String gives "0", which is also written to the return at once, so
            ' a blank name or a failed database open on this path both return "0".
            StrSortKey = 0
            P_GetTransTblMfCarEtcStaff = StrSortKey
            If Trim(InStrIndex & Space(1)) = "" Then Exit Function
            ' The name goes through a positional "?" placeholder rather than being pasted into the
            ' SQL, so a quote inside a name does not change the statement.
            StrSqlWhere = "WHERE (" & PubCnViewViewMfCarEtc5Staff & ".Name1 = ?) "
        End If

        BlnPreOpen = False

        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        If InBlnIndexKey = False Then
            ' OleDb binds parameters by position, not by the "@Name1" label. This single parameter
            ' fills the single "?" and is added only on the name path, because the DtlKey query
            ' has no placeholder. The value is trimmed the same way as for the blank check.
            CmdDataRo.Parameters.AddWithValue("@Name1", Trim(InStrIndex & Space(1)))
        End If
        RdDataRo = CmdDataRo.ExecuteReader()

        Try
            RdDataRo.Read()
            ' When several rows share a name or key, only the first row read is used.
            If RdDataRo.HasRows = True Then
                If InBlnIndexKey = True Then
                    StrSortKey = RdDataRo.Item("Name1").ToString
                Else
                    StrSortKey = RdDataRo.Item("DtlKey").ToString
                End If
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfStaff", "S", 1)
        End Try

        RdDataRo.Close()
        CmdDataRo.Dispose()

        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        ' StrSortKey carries the answer, so this final assignment replaces the "0" preset on the
        ' name path; when nothing matched, it still holds "" or "0" respectively.
        P_GetTransTblMfCarEtcStaff = StrSortKey
    End Function

    '''*****************************************************************************************
    ''' <summary>
    ''' 概要　　Ｍ車載(新）退避データ取得
    ''' </summary>
    ''' <param name="InStrIndex">IN 車両IDキー</param>
    ''' <param name="InIntGetField">IN 取得列( 1：全項目, 2：顧客コード・発注伝票番号・日付) </param>
    ''' <returns>
    ''' 戻り値  取得データ配列(区切り文字:vbTab)
    ''' </returns>
    ''' <remarks>
    ''' メモ　　
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function P_GetTransMfZaikoCar( _
         ByVal InStrIndex As String, _
         ByVal InIntGetField As Integer _
    ) As String

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String
        Dim IntLoop As Integer
        Dim StrDtlTbl() As String
        Dim StrDtlRec As String

        P_GetTransMfZaikoCar = ""

        ' A non-numeric key exits before any open; a numeric key is pasted unquoted into the WHERE
        ' clause.
        If Not IsNumeric(Trim(InStrIndex & Space(1))) Then Exit Function
        BlnPreOpen = False

        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                          "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        ' Selecting TblDtZaikoCarNew.* before TblDtZaikoCarNewSub.* puts the main table's columns
        ' first and the sub table's after them, which is the ordinal order that mode 1 reads.
        StrSqlFrm = "SELECT "
        StrSqlFrm = StrSqlFrm & "TblDtZaikoCarNew.*, "
        '統合整備で追加
        StrSqlFrm = StrSqlFrm & "TblDtZaikoCarNewSub.* "
        StrSql = "FROM TblDtZaikoCarNew "

        '統合整備で追加
        StrSql = StrSql & "LEFT JOIN TblDtZaikoCarNewSub ON "
        ' The LEFT JOIN keeps the main row even when no sub row exists; the sub columns then come
        ' back as DBNull, which ToString turns into "".
        StrSql = StrSql & "TblDtZaikoCarNew.CustCarIdKey = TblDtZaikoCarNewSub.CustCarIdKey "

        StrSqlWhere = "WHERE "
        StrSqlWhere = StrSqlWhere & "(TblDtZaikoCarNew.CustCarIdKey=" & InStrIndex & "" & ") "

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        ' Unlike the other lookups in this module, this command is bound to PubCnDat rather than
        ' PubCnDatRo.
        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
        RdDataRo = CmdDataRo.ExecuteReader()

        Try
            ' StrDtlTbl starts as a single unset slot, so an InIntGetField other than 1 or 2
            ' leaves no fields to join.
            ReDim StrDtlTbl(0)
            StrDtlRec = ""

            RdDataRo.Read()
            If RdDataRo.HasRows = True Then
                Select Case InIntGetField
                    Case 1
                        ' Mode 1 copies columns by ordinal 0 through 122, which is 123 values,
                        ' each trimmed and with tabs turned into spaces. If the joined row has
                        ' fewer columns, Item throws, the message box shows and "" is returned. A
                        ' column added to TblDtZaikoCarNew shifts every later ordinal.
                        ReDim StrDtlTbl(122)
                        For IntLoop = 0 To 122
                            StrDtlTbl(IntLoop) = _
                                Replace(Trim(RdDataRo.Item(IntLoop).ToString & Space(1)), vbTab, Space(1))
                        Next
                    Case 2

                        ' Mode 2 returns five named fields in this order: customer code, order
                        ' slip number, then the estimate, order and sales dates.
                        ReDim StrDtlTbl(4)
                        ' 顧客コード
                        StrDtlTbl(0) = Trim(RdDataRo.Item("CustomerCd").ToString & Space(1))
                        ' 発注伝票番号
                        StrDtlTbl(1) = Trim(RdDataRo.Item("OrderNo").ToString & Space(1))
                        ' 見積日
                        StrDtlTbl(2) = Trim(RdDataRo.Item("DateEstimate").ToString & Space(1))
                        ' 受注日
                        StrDtlTbl(3) = Trim(RdDataRo.Item("DateOrder").ToString & Space(1))
                        ' 売上日
                        StrDtlTbl(4) = Trim(RdDataRo.Item("DateSaled").ToString & Space(1))

                End Select
                ' A tab goes only between elements, so mode 2 with values C1, N5, D1, D2, D3
                ' becomes C1, tab, N5, tab, D1, tab, D2, tab, D3 with no leading or trailing tab.
                ' Mode 1 gives 123 fields and 122 tabs.
                For IntLoop = 0 To UBound(StrDtlTbl)
                    If IntLoop = 0 Then
                        StrDtlRec = StrDtlTbl(IntLoop)
                    Else
                        StrDtlRec = StrDtlRec & vbTab & StrDtlTbl(IntLoop)
                    End If
                Next
                P_GetTransMfZaikoCar = StrDtlRec
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransMfZaikoCar", "S", 1)
        End Try

        RdDataRo.Close()
        CmdDataRo.Dispose()

        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

    '''*****************************************************************************************
    ''' <summary>
    ''' 概要　　Ｍ自賠責保険料バージョンデータの内容を取得します
    ''' </summary>
    ''' <param name="InIntMode">取得モード(0:通常モード,1:設定変更支払基本設定用)</param>
    ''' <param name="InIntOutFormatMode">出力形式モード(0：yyyy年mm月dd日版　1:yymmdd　2:yyyymmdd)</param>
    ''' <returns>
    ''' 戻り値　バージョン
    '''   該当なしの場合　""
    ''' </returns>
    ''' <remarks>
    ''' メモ　該当がない場合は、""リターンで設定あり
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function P_GetTransTblMfJibaisekiVersion( _
        ByVal InIntMode As Integer, _
        ByVal InIntOutFormatMode As Integer _
    ) As String

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String
        Dim strRtn As String
        Dim strTable As String
        Dim strWork As String

        P_GetTransTblMfJibaisekiVersion = ""

        ' InIntMode 0 reads TblMfJibasekiHokenryo; any other value reads TblMfJibasekiHokenryoB.
        If InIntMode = 0 Then
            strTable = "TblMfJibasekiHokenryo"
        Else
            strTable = "TblMfJibasekiHokenryoB"
        End If

        '*** データベースOPEN ***
        BlnPreOpen = False

        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                          "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        StrSqlFrm = "SELECT " & strTable & ".* "
        StrSql = "FROM " & strTable & " "

        ' The version is kept in the Hokenryo column of the row with JibasekiShashuKey 0 and
        ' MonthKey 1, not in a column of its own.
        StrSqlWhere = "WHERE JibasekiShashuKey = 0 and MonthKey = 1 "

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        RdDataRo = CmdDataRo.ExecuteReader()

        strRtn = ""

        Try
            RdDataRo.Read()
            If RdDataRo.HasRows = True Then
                ' A non-numeric Hokenryo leaves strRtn empty, so the function returns "". A
                ' numeric one is masked with P_NumFormatVB and "0" before the length check below.
                If IsNumeric(RdDataRo.Item("Hokenryo").ToString) Then
                    strWork = RdDataRo.Item("Hokenryo").ToString & ""
                    strRtn = MjComStringProc.P_NumFormatVB(strWork, "0")
                End If
            Else
                ' With no such row, mode 0 falls back to the fixed eight-character string. The
                ' other mode does so only when P_GetRecCount reports rows in the table, so an
                ' empty B table yields "".
                If InIntMode = 0 Then
                    strRtn = "20080401"
                Else
                    If P_GetRecCount(strTable, "") > 0 Then
                        strRtn = "20080401"
                    End If
                End If
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfStaff", "S", 1)
        End Try

        RdDataRo.Close()
        CmdDataRo.Dispose()

        ' Only an eight-character strRtn is formatted. A stored Hokenryo of 5000 gives "5000" and
        ' the function returns "", while 12345678 passes and format mode 2 returns it unchanged.
        ' Mode 0 appends "版" to the P_DateFormatFrmYYYYMMDD result, mode 1 returns that result
        ' alone, and any other format mode returns "".
        If Trim(strRtn & Space(1)) <> "" And Len(strRtn) = 8 Then
            If InIntOutFormatMode = 0 Then
                P_GetTransTblMfJibaisekiVersion = MjComStringProc.P_DateFormatFrmYYYYMMDD(strRtn) & "版"
            ElseIf InIntOutFormatMode = 1 Then
                P_GetTransTblMfJibaisekiVersion = MjComStringProc.P_DateFormatFrmYYYYMMDD(strRtn)
            ElseIf InIntOutFormatMode = 2 Then
                P_GetTransTblMfJibaisekiVersion = strRtn
            End If

        End If

        ' The read-only database is closed only after formatting, and only if this call opened it.
        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

    '''*****************************************************************************************
    ''' <summary>
    '''     概要　　Ｍ自動車税データの内容を取得します
    ''' </summary>
    ''' <param name="InStrKey">IN 車種キー</param>
    ''' <param name="OutStrTbl">OUT 月配列</param>
    ''' <returns>
    ''' 戻り値  True：該当あり,False:該当なし
    ''' 　該当がない場合は、OutStrTblには、""が設定されている
    ''' </returns>
    ''' <remarks>
    ''' メモ　該当がない場合は、空の配列をリターンにて設定
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function P_GetTransTblMfJidoshaZei( _
         ByVal InStrKey As String, _
         ByRef OutStrTbl() As String _
    ) As Boolean

        ' strMonthTBL holds the Toroku column suffixes. After Split it has 13 entries, so output
        ' index 0 is Toroku00, indexes 1 to 9 are Toroku04 to Toroku12, and indexes 10 to 12 are
        ' Toroku01 to Toroku03.
        Dim strMonthTBL As String = _
                "00," & _
                "04,05,06,07,08,09,10,11,12," & _
                "01,02,03"

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String
        Dim strMonth() As String
        Dim IntLoop As Integer

        strMonth = strMonthTBL.Split(New Char() {","c})

        P_GetTransTblMfJidoshaZei = False

        ' OutStrTbl is reset to one element before validation, so a bad key, a failed open or a
        ' missing row each hand back a fresh one-element array with False.
        ReDim OutStrTbl(0)

        If Not IsNumeric(Trim(InStrKey & "")) Then Exit Function
        BlnPreOpen = False

        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                          "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        StrSqlFrm = "SELECT TblMfJidoshaZei.* "
        StrSql = "FROM TblMfJidoshaZei "

        ' The trimmed key is pasted unquoted, which the IsNumeric check above allows.
        StrSqlWhere = "WHERE (ShashuKey = " & Trim(InStrKey & "") & ") "

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        RdDataRo = CmdDataRo.ExecuteReader()

        Try
            RdDataRo.Read()
            If RdDataRo.HasRows = True Then
                ' True is set before the array is filled, so a row that exists but fails part-way
                ' still reports True.
                P_GetTransTblMfJidoshaZei = True
                ' The array is resized to match strMonth, indexes 0 to 12.
                ReDim OutStrTbl(UBound(strMonth))
                For IntLoop = 0 To UBound(strMonth)
                    ' A null or non-numeric month value becomes "0", so callers can convert each
                    ' element without checking; e.g. a null Toroku04 puts "0" at index 1.
                    If IsNumeric(RdDataRo.Item("Toroku" & strMonth(IntLoop)).ToString) Then
                        OutStrTbl(IntLoop) = RdDataRo.Item("Toroku" & strMonth(IntLoop)).ToString
                    Else
                        OutStrTbl(IntLoop) = "0"
                    End If
                Next
            End If
        Catch ex As Exception
            ' The message includes the SQL text, which shows the key that was searched.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                "P_GetTransTblMfJidoshaZei strSql=" & StrSql, "S", 1)
        End Try

        RdDataRo.Close()
        CmdDataRo.Dispose()

        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '''*****************************************************************************************
    ''' <summary>
    ''' 概要　　Ｍ請求先データセット
    ''' </summary>
    ''' <param name="InIntIndex">IN　請求先コード</param>
    ''' <param name="InIntOutField">IN 　データ取得区分</param>
    ''' <returns>文字列データ ""：該当なし</returns>
    ''' <remarks>
    ''' メモ　　
    '''	・新規作成
    ''' </remarks>
    '''*****************************************************************************************
    Public Function xP_GetTransTblMfBilling( _
         ByVal InIntIndex As Integer, _
         ByVal InIntOutField As Integer _
    ) As String

        Dim BlnPreOpen As Boolean
        Dim CmdDataRo As System.Data.OleDb.OleDbCommand
        Dim RdDataRo As System.Data.OleDb.OleDbDataReader
        Dim StrSql As String
        Dim StrSqlFrm As String
        Dim StrSqlWhere As String

        xP_GetTransTblMfBilling = ""

        If IsNumeric(Trim(InIntIndex & Space(1))) = False Then Exit Function

        BlnPreOpen = False

        If PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                          "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnPreOpen = True
        End If

        StrSqlFrm = "SELECT TblMfBilling.* "
        StrSql = "FROM TblMfBilling "

        ' BillingCd is matched as an unquoted number.
        StrSqlWhere = "WHERE BillingCd = " & InIntIndex & " "

        StrSql = StrSqlFrm & StrSql & StrSqlWhere

        CmdDataRo = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        RdDataRo = CmdDataRo.ExecuteReader()

        Try
            RdDataRo.Read()
            If RdDataRo.HasRows = True Then
                ' As with the staff lookup, a field value other than 0 to 5 or 10 returns "" even
                ' when the billing row exists.
                Select Case InIntOutField
                    Case 0
                        xP_GetTransTblMfBilling = RdDataRo.Item("BillingName").ToString
                    Case 1
                        xP_GetTransTblMfBilling = RdDataRo.Item("BillingKana").ToString
                    Case 2
                        xP_GetTransTblMfBilling = RdDataRo.Item("BillingCroupName").ToString
                    Case 3
                        xP_GetTransTblMfBilling = RdDataRo.Item("BillingStaffName").ToString
                    Case 4
                        xP_GetTransTblMfBilling = RdDataRo.Item("CityCd").ToString
                    Case 5
                        xP_GetTransTblMfBilling = RdDataRo.Item("PostNo").ToString
                    ' Case 10 joins BillingName, BillingCroupName and BillingStaffName with single
                    ' spaces and no trimming, so values "A", "" and "C" give "A  C" with two
                    ' spaces.
                    Case 10
                        xP_GetTransTblMfBilling = _
                            RdDataRo.Item("BillingName").ToString & Space(1) & _
                            RdDataRo.Item("BillingCroupName").ToString & Space(1) & _
                            RdDataRo.Item("BillingStaffName").ToString
                End Select
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfBilling", "S", 1)
        End Try

        ' The reader is closed before any database close for the same connection reason as in the
        ' other lookups.
        RdDataRo.Close()
        CmdDataRo.Dispose()

        If BlnPreOpen = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

End Module
