' Looks up single records in the Jet data database through OleDb and turns them into strings for
' callers: one field, a fixed tab-separated list of fields, or a formatted text. Every function
' follows the same path: check the input, open the read-only data connection only if it is not
' already open, build the SQL text, run a reader, read just the first row, and pick columns from
' it. A flag remembers whether this call opened the connection, so only a connection opened here
' is closed at the end and a connection the caller already holds stays open. Errors raised while
' reading columns are shown in a message box and do not reach the caller; whatever result was
' built up to that point is returned.
Imports System.Data.OleDb
Partial Module MjComTranslator

    '========================================================================================
    '   List Translator
    '           IN  :   型式コード
    '                   類別コード
    '           OUT :   車種情報（タブ区切り）
    '========================================================================================
    Public Function P_GetTransTblMfFrmKatashikiRubetsuCode(ByVal InStrKatashikiCD As String, _
                                                            ByVal InStrRuibetsuCD As String) As String

        ' Finds the active car-kind master row for a katashiki/ruibetsu code pair and returns its
        ' columns as one tab-separated line, or "" when the input is rejected, the database cannot
        ' be opened or no row matches.
        Dim wOleDbCmd As OleDbCommand
        Dim wOleDbRead As OleDbDataReader
        Dim wCnFlg As Boolean = False
        Dim wStrSQL As String
        Dim wStrSQL1 As String
        Dim wStrSQL2 As String
        Dim wStrAns As String
        Dim wStrWork As String

        ' The default result is the empty string, so every early Exit Function below returns "".
        P_GetTransTblMfFrmKatashikiRubetsuCode = ""

        ' Appending a space before Trim makes Nothing and empty input give the same result:
        ' Nothing & " " is " ", and Trim of that is "".
        If (Trim(InStrKatashikiCD & Space(1)) = "") _
        Or (Trim(InStrRuibetsuCD & Space(1)) = "") Then
            Exit Function
        End If

        ' Both codes must be numeric. Each is rewritten with the pattern "000000" before it is
        ' used, so the query and the check below work on the formatted text. A non-numeric code of
        ' either kind ends the call with "".
        If IsNumeric(InStrKatashikiCD) = True Then
            InStrKatashikiCD = MjComStringProc.P_NumFormatVB(InStrKatashikiCD, "000000")
            If IsNumeric(InStrRuibetsuCD) = True Then
                InStrRuibetsuCD = MjComStringProc.P_NumFormatVB(InStrRuibetsuCD, "000000")
                ' This one pair of formatted values is turned away without querying and returns
                ' "".
                If ("000000" = InStrKatashikiCD) And ("999999" = InStrRuibetsuCD) Then
                    Exit Function
                End If
            Else
                Exit Function
            End If
        Else
            Exit Function
        End If

        ' If the read-only connection is already open it is reused and left open. Otherwise it is
        ' opened here, and wCnFlg marks that this call must close it at the end.
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO() = False Then
                ' On an open failure the user is told and the function returns "" without touching
                ' the database.
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                             "処理を中止します。", "S", 1)
                Exit Function
            Else
                wCnFlg = True
            End If
        End If

        wStrSQL1 = "SELECT TblMfCarKind.* "

        wStrSQL2 = "FROM TblMfCarKind "

        wStrWork = "WHERE "

        ' The codes are compared as text, so the formatted values must match the stored text
        ' exactly. Only rows whose DeleteFlg is '0' are found. The values go straight into the SQL
        ' and have passed only the numeric checks above.
        wStrWork = wStrWork & "(KatashikiNo ='" & InStrKatashikiCD & "') "
        wStrWork = wStrWork & "AND (RuibetsuNo = '" & InStrRuibetsuCD & "') "
        wStrWork = wStrWork & "AND (DeleteFlg='0') "
        wStrSQL = wStrSQL1 & wStrSQL2 & wStrWork

        ' ExecuteReader runs before the Try below, so an error in the query itself reaches the
        ' caller instead of the message box.
        wOleDbCmd = New OleDbCommand(wStrSQL, ComMjOLE.PubCnDatRo)
        wOleDbRead = wOleDbCmd.ExecuteReader()

        wStrAns = ""
        Try
            ' Only the first matching row is used. HasRows is true when the query returned any row
            ' at all.
            wOleDbRead.Read()
            ' The column order below is the output contract. Callers read fields by position, and
            ' each value has its tabs replaced by a space so that tab stays a pure delimiter.
            If wOleDbRead.HasRows Then
                'KindOfCarKey
                wStrAns = wStrAns & _
                     wOleDbRead("KindOfCarKey").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("CarName").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("KindOfCar").ToString.Replace(vbTab, Space(1)) & vbTab

                wStrAns = wStrAns & _
                     wOleDbRead("JidoshaShubetsu").ToString.Replace(vbTab, Space(1)) & vbTab

                wStrAns = wStrAns & _
                     wOleDbRead("Grade").ToString.Replace(vbTab, Space(1)) & vbTab

                wStrAns = wStrAns & _
                     wOleDbRead("Youto").ToString.Replace(vbTab, Space(1)) & vbTab

                wStrAns = wStrAns & _
                     wOleDbRead("JikaJigyoKbn").ToString.Replace(vbTab, Space(1)) & vbTab

                '車体形状
                wStrAns = wStrAns & _
                     wOleDbRead("ShataiKeijo").ToString.Replace(vbTab, Space(1)) & vbTab
                '型式
                wStrAns = wStrAns & _
                     wOleDbRead("Katashiki").ToString.Replace(vbTab, Space(1)) & vbTab
                '乗車定員１
                wStrAns = wStrAns & _
                     wOleDbRead("JoshaTeiin1").ToString.Replace(vbTab, Space(1)) & vbTab
                '乗車定員２
                wStrAns = wStrAns & _
                     wOleDbRead("JoshaTeiin2").ToString.Replace(vbTab, Space(1)) & vbTab
                '最大積載量
                wStrAns = wStrAns & _
                     wOleDbRead("SadaiSekisai1").ToString.Replace(vbTab, Space(1)) & vbTab
                ' The second column of each numbered pair comes right after the first, so the
                ' pairs hold neighboring positions in the output.
                wStrAns = wStrAns & _
                     wOleDbRead("SadaiSekisai2").ToString.Replace(vbTab, Space(1)) & vbTab
                '車両重量
                wStrAns = wStrAns & _
                     wOleDbRead("SharyoJuryo").ToString.Replace(vbTab, Space(1)) & vbTab
                '車両総重量
                wStrAns = wStrAns & _
                     wOleDbRead("sharyoSojuryo1").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("sharyoSojuryo2").ToString.Replace(vbTab, Space(1)) & vbTab
                '原動機型式
                wStrAns = wStrAns & _
                     wOleDbRead("GendokiKatashiki").ToString.Replace(vbTab, Space(1)) & vbTab
                 '長さ
                wStrAns = wStrAns & _
                     wOleDbRead("SizeNagasa").ToString.Replace(vbTab, Space(1)) & vbTab
                 '幅
                wStrAns = wStrAns & _
                     wOleDbRead("SizeHaba").ToString.Replace(vbTab, Space(1)) & vbTab
                '高さ
                wStrAns = wStrAns & _
                     wOleDbRead("SizeTakasa").ToString.Replace(vbTab, Space(1)) & vbTab

                '総排気量／定格出力
                wStrAns = wStrAns & _
                     wOleDbRead("SoHaikiryo").ToString.Replace(vbTab, Space(1)) & vbTab

                ' The SoHaikiryo group and the SoHaikiryo2 group below each add three fields in
                ' the same order: value, view text, unit.
                wStrAns = wStrAns & _
                     wOleDbRead("SoHaikiryoView").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("HaikiryoUnit").ToString.Replace(vbTab, Space(1)) & vbTab

                wStrAns = wStrAns & _
                     wOleDbRead("SoHaikiryo2").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("SoHaikiryoView2").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("HaikiryoUnit2").ToString.Replace(vbTab, Space(1)) & vbTab

                wStrAns = wStrAns & _
                     wOleDbRead("NenryoShurui").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("NenryoKbnNo").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("JikuJuMaeMae").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("JikuJuMaeAto").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("JikuJuAtoMae").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("JikuJuAtoAto").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("PriceNewCar").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("ShutokuZei").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("Hensokuki").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("Doors").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("MadeCountry").ToString.Replace(vbTab, Space(1)) & vbTab

                '予備
                wStrAns = wStrAns & _
                     wOleDbRead("YobiStr1").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("YobiStr2").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("YobiStr3").ToString.Replace(vbTab, Space(1)) & vbTab
                wStrAns = wStrAns & _
                     wOleDbRead("YobiStr4").ToString.Replace(vbTab, Space(1)) & vbTab
                ' The last field has no trailing tab, so splitting the result on tab gives 42
                ' parts, with YobiStr5 at index 41.
                wStrAns = wStrAns & _
                     wOleDbRead("YobiStr5").ToString.Replace(vbTab, Space(1))
            End If

        Catch ex As Exception

            ' If a column read throws, the fields added so far stay in wStrAns and that partial
            ' line is returned below.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfCarKindFrmName", "S", 1)

        End Try

        ' The reader must be closed before the connection can be closed below.
        wOleDbRead.Close()
        wOleDbCmd.Dispose()

        ' Assigning the function name sets the return value without leaving, so the connection
        ' cleanup below still runs.
        P_GetTransTblMfFrmKatashikiRubetsuCode = wStrAns

        ' The connection is closed only when this call opened it.
        If wCnFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

    End Function
    '========================================================================================
    '   List Translator
    '           IN  :   StaffIndex
    '                   InIntOutField
    '                       0;UserID
    '                       1;Name1
    '                       2;Name2
    '                       3;NickName
    '                       4;Account
    '                       5;BlanchNo
    '                       10;Name1 + Space + Name2
    '========================================================================================
    Public Function P_GetTransTblMfStaff(ByVal InIntIndex As Integer, _
                                         ByVal InIntOutField As Integer) As String


        ' Reads one staff master row by its numeric StaffIndex and returns the single field chosen
        ' by InIntOutField, or "" when there is no row, the code is unknown, or the open fails.
        Dim wOleDbCmd As OleDbCommand
        Dim wOleDbRead As OleDbDataReader
        Dim wCnFlg As Boolean = False
        Dim wStrSQL As String
        Dim wStrSQL1 As String
        Dim wStrSQL2 As String
        Dim wStrWork As String
        Dim wStrRtn As String = ""


        If IsNumeric(Trim(InIntIndex & Space(1))) = False Then
            Return wStrRtn
        End If

        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                             "処理を中止します。", "S", 1)
                Return wStrRtn
            Else
                wCnFlg = True
            End If
        End If

        wStrSQL1 = "SELECT TblMfStaff.* "

        wStrSQL2 = "FROM TblMfStaff "

        ' The index is joined in as a number, so StaffIndex is compared numerically. For example,
        ' 7 gives "WHERE StaffIndex = 7 ".
        wStrWork = "WHERE StaffIndex = " & InIntIndex & " "
        wStrSQL = wStrSQL1 & wStrSQL2 & wStrWork

        wOleDbCmd = New OleDbCommand(wStrSQL, ComMjOLE.PubCnDatRo)
        wOleDbRead = wOleDbCmd.ExecuteReader()

        Try
            wOleDbRead.Read()
            If wOleDbRead.HasRows Then
                ' Any InIntOutField other than 0 to 5 or 10 matches no Case and returns "" even
                ' when the row exists.
                Select Case InIntOutField
                    Case 0
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("UserID").ToString
                    Case 1   'name1
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("Name1").ToString
                    Case 2   'name2
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("Name2").ToString
                    Case 3   'NickName
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("NickName").ToString
                    Case 4   'Account
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("Account").ToString
                    Case 5   'BlanchNo
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("BlanchNo").ToString
                    ' Nothing is trimmed here. Name1 "A" and Name2 "B" give "A B", and an empty
                    ' Name2 gives "A " with a trailing space.
                    Case 10
                        '--- デリミタ有り ---
                        wStrRtn = wOleDbRead("Name1").ToString & Space(1) & wOleDbRead("Name2").ToString
                End Select

            End If
        Catch ex As Exception

            ' The user sees the error. The caller still gets whatever wStrRtn held, which is ""
            ' unless the read failed after the assignment.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfStaff", "S", 1)

        End Try

        wOleDbRead.Close()
        wOleDbCmd.Dispose()


        ' The connection is closed only when this call opened it.
        If wCnFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return wStrRtn
    End Function
    '========================================================================================
    '   List Translator
    '           IN  :   InStrIndex
    '                   InBlnIndexKey
    '                       True ; DtlKey → Name1
    '                       False; Name1 → DtlKey
    '========================================================================================
    Public Function P_GetTransTblMfCarEtcStaff(ByVal InStrIndex As String, ByVal InBlnIndexKey As Boolean) As String


        ' Translates in both directions over the view named by
        ' ComMjConst.PubCnViewViewMfCarEtc5Staff. With True it maps a numeric DtlKey to its Name1.
        ' With False it maps a Name1 to its DtlKey.
        Dim wOleDbCmd As OleDbCommand
        Dim wOleDbRead As OleDbDataReader
        Dim wCnFlg As Boolean = False
        Dim wStrSQL As String
        Dim wStrSQL1 As String
        Dim wStrSQL2 As String
        Dim wStrWork As String
        Dim wStrRtn As String = ""

        '検索条件
        wStrSQL1 = "SELECT " & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".* "
        wStrSQL2 = "FROM " & ComMjConst.PubCnViewViewMfCarEtc5Staff & " "

        ' The key is checked before the connection is opened, so a rejected input never opens the
        ' database.
        If InBlnIndexKey = True Then
            wStrRtn = ""

            If IsNumeric(Trim(InStrIndex & Space(1))) = False Then
                Return wStrRtn
            End If

            ' Int drops the fraction before the key goes into the SQL. For example, "12.7" becomes
            ' 12, so DtlKey 12 is searched.
            wStrWork = "WHERE (" & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".DtlKey = " & Int(Trim(InStrIndex & Space(1))) & ") "
        Else
            ' The Integer 0 becomes the string "0". In the name-to-key direction, a blank name, a
            ' failed open or no matching row all return "0", not "".
            wStrRtn = 0
            If Trim(InStrIndex & Space(1)) = "" Then
                Return wStrRtn
            End If

            ' The name goes in as a positional ? parameter, so a name with quotes does not change
            ' the SQL text.
            wStrWork = "WHERE (" & ComMjConst.PubCnViewViewMfCarEtc5Staff & ".Name1 = ?) "

        End If

        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                             "処理を中止します。", "S", 1)
                Return wStrRtn
            Else
                wCnFlg = True
            End If
        End If

        wStrSQL = wStrSQL1 & wStrSQL2 & wStrWork

        wOleDbCmd = New OleDbCommand(wStrSQL, ComMjOLE.PubCnDatRo)
        If InBlnIndexKey = False Then
            ' OleDb binds parameters by their position, not by name. The trimmed value is passed,
            ' so leading or trailing spaces in the input do not affect the match.
            wOleDbCmd.Parameters.AddWithValue("@Name1", Trim(InStrIndex & Space(1)))
        End If
        wOleDbRead = wOleDbCmd.ExecuteReader()

        Try
            wOleDbRead.Read()
            ' Only the first row is used when several rows share a Name1 or DtlKey.
            If wOleDbRead.HasRows Then
                If InBlnIndexKey = True Then
                    wStrRtn = wOleDbRead("Name1").ToString
                Else
                    wStrRtn = wOleDbRead("DtlKey").ToString
                End If
            End If
        Catch ex As Exception

            ' On error the default is returned: "" in the key direction, "0" in the name
            ' direction.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfStaff", "S", 1)

        End Try

        wOleDbRead.Close()
        wOleDbCmd.Dispose()


        ' The connection is closed only when this call opened it.
        If wCnFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

        Return wStrRtn
    End Function
    '========================================================================================
    '   List Translator
    '           IN  :   CustCarIdKey
    '                   InIntGetField
    '                       1;All
    '                       2;CustomerCd, OrderNo, DateEstimate, DateOrder, DateSaled
    '           OUT :   タブ区切り
    '========================================================================================
    Public Function P_GetTransMfZaikoCar(ByVal InStrIndex As String, _
                                          ByVal InIntGetField As Integer) As String

        '========================================================================================
        '   INIT_処理
        '========================================================================================
        '1.変数Define
        Dim wOleDbCmd As OleDbCommand
        ' Reads one stock car by CustCarIdKey, joined with its optional sub row. It returns either
        ' the first 123 columns or five order-related columns, tab-joined, or "" when nothing is
        ' found.
        Dim wOleDbRead As OleDbDataReader
        Dim wCnFlg As Boolean = False
        Dim wStrSQL As String
        Dim wStrSQL1 As String
        Dim wStrSQL2 As String
        Dim wStrWork As String
        Dim wCt As Integer
        Dim wStrRtn As String = ""

        ' The result stays "" unless the join at the end of the read completes.
        P_GetTransMfZaikoCar = ""

        '2.引数Check
        '(1)引数=Nullの場合
        If IsNumeric(Trim(InStrIndex & Space(1))) = False Then
            ' Blank, Nothing or non-numeric keys return "" before any database work.
            Exit Function
        End If

        '4.DataOPEN
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                             "処理を中止します。", "S", 1)
                Exit Function
            Else
                wCnFlg = True
            End If
        End If

        '-----------------------------------------------------------------------------
        '   SQL JETによる抽出
        '-----------------------------------------------------------------------------
        '   検索条件生成
        '-----------------------------------------------------------------------------
        '1. 検索項目
        wStrSQL1 = "SELECT "
        ' Selecting both tables' columns puts the main table's columns first in the result, so the
        ' ordinal reads in Case 1 depend on the column layout of both tables.
        wStrSQL1 = wStrSQL1 & "TblDtZaikoCarNew.*, "
        wStrSQL1 = wStrSQL1 & "TblDtZaikoCarNewSub.* "
        '2. FROM
        wStrSQL2 = "FROM TblDtZaikoCarNew "
        ' The LEFT JOIN keeps stock cars that have no sub row. Their sub columns come back as
        ' DBNull, and these become "" in the output.
        wStrSQL2 = wStrSQL2 & "LEFT JOIN TblDtZaikoCarNewSub ON "
        wStrSQL2 = wStrSQL2 & "TblDtZaikoCarNew.CustCarIdKey = TblDtZaikoCarNewSub.CustCarIdKey "
        '3. WHERE
        wStrWork = "WHERE ("

        ' The key is inserted as a numeric literal without quotes or trimming. The numeric check
        ' above is the only guard.
        wStrWork = wStrWork & "TblDtZaikoCarNew.CustCarIdKey=" _
                           & InStrIndex & ""


        wStrWork = wStrWork & ") "

        wStrSQL = wStrSQL1 & wStrSQL2 & wStrWork

        '---   Read OPEN ---
        wOleDbCmd = New OleDbCommand(wStrSQL, ComMjOLE.PubCnDat)
        ' The command runs on ComMjOLE.PubCnDat, not on the read-only PubCnDatRo that the other
        ' lookups use.
        wOleDbRead = wOleDbCmd.ExecuteReader()


        '---   READ ---
        Try

            Dim wStrAnsA() As String
            ' The array starts with one empty element. An InIntGetField that matches no Case
            ' therefore yields "" even when a row is found.
            ReDim wStrAnsA(0)
            Dim wintCt As Integer

            wStrRtn = ""
            wOleDbRead.Read()
            If wOleDbRead.HasRows Then
                Select Case InIntGetField
                    Case 1  'ALL
                        ' Columns 0 to 122 are read by ordinal. If the joined result has fewer
                        ' than 123 columns the read throws, the message box shows, and the result
                        ' stays "".
                        ReDim wStrAnsA(122)
                        For wintCt = 0 To 122
                            ' Appending a space and trimming turns DBNull into "" and strips outer
                            ' spaces. Tabs inside a value become spaces so they do not shift field
                            ' positions.
                            wStrAnsA(wintCt) = Replace(Trim(wOleDbRead(wintCt).ToString & Space(1)), vbTab, Space(1))
                        Next
                    Case 2
                        ReDim wStrAnsA(4)
                        wStrAnsA(0) = Trim(wOleDbRead("CustomerCd").ToString & Space(1))
                        wStrAnsA(1) = Trim(wOleDbRead("OrderNo").ToString & Space(1))
                        wStrAnsA(2) = Trim(wOleDbRead("DateEstimate").ToString & Space(1))
                        wStrAnsA(3) = Trim(wOleDbRead("DateOrder").ToString & Space(1))
                        wStrAnsA(4) = Trim(wOleDbRead("DateSaled").ToString & Space(1))
                End Select
                '出力の形式の設定
                For wCt = 0 To UBound(wStrAnsA)
                    ' Fields are joined with a tab between them and none at the ends. The five
                    ' fields of Case 2 give four tabs.
                    If wCt = 0 Then
                        wStrRtn = wStrAnsA(wCt)
                    Else
                        wStrRtn = wStrRtn & vbTab & wStrAnsA(wCt)
                    End If
                Next wCt

                P_GetTransMfZaikoCar = wStrRtn
            End If
        Catch ex As Exception

            ' If an error happens before the join finishes, the function result is still the ""
            ' set at the start.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransMfZaikoCar", "S", 1)

        End Try

        wOleDbRead.Close()
        wOleDbCmd.Dispose()

        ' The connection is closed only when this call opened it.
        If wCnFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

    End Function

#Region " 自賠責版 "
    '========================================================================================
    '   自賠責保険料の版を取得する
    '           IN  :   InIntMode =
    '                       0: TblMfJibasekiHokenryo
    '                       0以外: TblMfJibasekiHokenryoB
    '                   InIntOutFormatMode =
    '                       0: YYYY年MM月DD日版
    '                       1: YYYY年MM月DD日
    '                       2: Text YYYYMMDD
    '           OUT :   版文字列
    '========================================================================================
    Public Function P_GetTransTblMfJibaisekiVersion(ByVal InIntMode As Integer, _
                                                  ByVal InIntOutFormatMode As Integer) As String

        '========================================================================================
        '   INIT_処理
        '========================================================================================
        '1.変数Define
        Dim wOleDbCmd As OleDbCommand
        ' Builds the version text of the jibaiseki premium table for display. It reads the row
        ' keyed by JibasekiShashuKey 0 and MonthKey 1, or falls back to a fixed eight-character
        ' value, then formats the result by InIntOutFormatMode.
        Dim wOleDbRead As OleDbDataReader
        Dim wCnFlg As Boolean = False
        Dim wStrSQL As String
        Dim wStrSQL1 As String
        Dim wStrSQL2 As String
        Dim wStrAns As String
        Dim wStrWork As String
        Dim wStrRtn As String = ""
        Dim wStrTable As String

        '4.DataOPEN
        If InIntMode = 0 Then
            ' InIntMode 0 selects the first table. Any other value selects the B table.
            wStrTable = "TblMfJibasekiHokenryo"      'altalix Style
        Else
            wStrTable = "TblMfJibasekiHokenryoB"     'pc9801 style
        End If

        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                             "処理を中止します。", "S", 1)
                ' The jump goes straight to the return with "", skipping the query and the close.
                ' Nothing was opened on this path, so nothing needs closing.
                GoTo L9999
            Else
                wCnFlg = True
            End If
        End If

        '-----------------------------------------------------------------------------
        '   SQL JETによる抽出
        '-----------------------------------------------------------------------------
        '   検索条件生成
        '-----------------------------------------------------------------------------

        '1. 検索項目
        wStrSQL1 = "SELECT " & wStrTable & ".* "
        '2. FROM
        wStrSQL2 = "FROM " & wStrTable & " "
        '3. WHERE
        wStrWork = "WHERE JibasekiShashuKey = 0 and MonthKey = 1 "

        ' The key values are fixed, so only the version row is fetched, whatever the input.
        wStrSQL = wStrSQL1 & wStrSQL2 & wStrWork


        '---   Read OPEN ---
        wOleDbCmd = New OleDbCommand(wStrSQL, ComMjOLE.PubCnDatRo)
        wOleDbRead = wOleDbCmd.ExecuteReader()

        '---   READ ---
        wStrAns = ""
        Try
            wOleDbRead.Read()
            If wOleDbRead.HasRows Then
                ' The version comes from the Hokenryo column of that row. It is used only when
                ' numeric, and is rewritten with the pattern "0". A non-numeric value leaves
                ' wStrAns "", so the result is "".
                If IsNumeric(wOleDbRead("Hokenryo").ToString) Then
                    wStrAns = wOleDbRead("Hokenryo").ToString & ""
                    wStrAns = MjComStringProc.P_NumFormatVB(wStrAns, "0")
                End If
            Else
                ' With no version row, table 0 always falls back to the fixed value. The B table
                ' falls back only when ComMjOLE.P_GetRecCount for it returns more than zero,
                ' otherwise the result stays "".
                If InIntMode = 0 Then
                    wStrAns = "20080401"
                ElseIf ComMjOLE.P_GetRecCount(wStrTable, "") > 0 Then
                    wStrAns = "20080401"
                End If
            End If

        Catch ex As Exception

            ' After an error wStrAns keeps its value from before the failure, and that value still
            ' goes through the formatting below.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfStaff", "S", 1)

        End Try

        wOleDbRead.Close()
        wOleDbCmd.Dispose()

        '---- 戻り値の成型 -----------
        If Trim(wStrAns & Space(1)) <> "" _
        And Len(wStrAns) = 8 Then
            ' Only an eight-character value is formatted. Any other length, and any
            ' InIntOutFormatMode other than 0, 1 or 2, returns "".
            Select Case InIntOutFormatMode
                Case 0    '12.08.08
                    ' Mode 0 is the text from P_DateFormatFrmYYYYMMDD with 版 added, mode 1 is that
                    ' text alone, and mode 2 is the raw eight characters.
                    wStrRtn = MjComStringProc.P_DateFormatFrmYYYYMMDD(wStrAns) & "版"
                Case 1    '12.08.08
                    wStrRtn = MjComStringProc.P_DateFormatFrmYYYYMMDD(wStrAns)
                Case 2  'pc9801
                    wStrRtn = wStrAns
            End Select
        End If

        ' The connection is closed only when this call opened it.
        If wCnFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

' This label is reached both by the normal flow and by the jump taken after a failed open.
L9999:
        Return wStrRtn

    End Function
#End Region
#Region "請求先マスタ情報取得"
    '========================================================================================
    '   List Translator
    '           IN  :   請求先コード
    '
    '           OUT :   OUT_0 : BillingName
    '                   OUT_1 : BillingKana
    '                   OUT_2 : BillingCroupName
    '                   OUT_3 : BillingStaffName
    '                   OUT_4 : CityCd
    '                   OUT_5 : PostNo
    '                   OUT_10 : BillingName + Space + BillingCroupName + Space + BillingStaffName
    '========================================================================================
    Public Function xP_GetTransTblMfBilling(ByVal InIntIndex As Integer, _
                                         ByVal InIntOutField As Integer) As String


        ' Reads one billing master row by numeric BillingCd and returns the field chosen by
        ' InIntOutField, or "" when there is no row, the code is unknown, or the open fails.
        Dim wOleDbCmd As OleDbCommand
        Dim wOleDbRead As OleDbDataReader
        Dim wCnFlg As Boolean = False
        Dim wStrSQL As String
        Dim wStrSQL1 As String
        Dim wStrSQL2 As String
        Dim wStrWork As String
        Dim wStrRtn As String = ""

        '2.引数Check
        '(1)引数=Nullの場合
        If IsNumeric(Trim(InIntIndex & Space(1))) = False Then
            ' Jumping to L9999 returns the initial "" and skips the connection handling entirely.
            GoTo L9999
        End If

        '4.DataOPEN
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO() = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & _
                             "処理を中止します。", "S", 1)
                GoTo L9999
            Else
                wCnFlg = True
            End If
        End If
        '3.初期処理
        '-----------------------------------------------------------------------------
        '   SQL JETによる抽出
        '-----------------------------------------------------------------------------
        '   検索条件生成
        '-----------------------------------------------------------------------------

        '1. 検索項目
        wStrSQL1 = "SELECT TblMfBilling.* "
        '2. FROM
        wStrSQL2 = "FROM TblMfBilling "

        '3. WHERE
        wStrWork = "WHERE BillingCd = " & InIntIndex & " "
        ' The code is joined in as a number, so BillingCd is compared numerically. For example,
        ' 120 gives "WHERE BillingCd = 120 ".
        wStrSQL = wStrSQL1 & wStrSQL2 & wStrWork

        '---   Read OPEN ---
        wOleDbCmd = New OleDbCommand(wStrSQL, ComMjOLE.PubCnDatRo)
        wOleDbRead = wOleDbCmd.ExecuteReader()

        '---   READ ---
        Try
            wOleDbRead.Read()
            If wOleDbRead.HasRows Then
                ' Only codes 0 to 5 and 10 produce a value. Any other code returns "" even when
                ' the row exists.
                Select Case InIntOutField
                    Case 0
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("BillingName").ToString
                    Case 1   'BillingKana
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("BillingKana").ToString
                    Case 2   'BillingCroupName
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("BillingCroupName").ToString
                    Case 3   'BillingStaffName
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("BillingStaffName").ToString
                    Case 4   'CityCd
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("CityCd").ToString
                    Case 5   'PostNo
                        '--- デリミタ無し ---
                        wStrRtn = wOleDbRead("PostNo").ToString
                    ' The three names are joined with single spaces and not trimmed, so an empty
                    ' group name leaves two spaces between the billing name and the staff name.
                    Case 10
                        '--- デリミタ有り ---
                        wStrRtn = wOleDbRead("BillingName").ToString & Space(1) & _
                                  wOleDbRead("BillingCroupName").ToString & Space(1) & _
                                  wOleDbRead("BillingStaffName").ToString
                End Select

            End If
        Catch ex As Exception

            ' After a read error the caller receives whatever wStrRtn held, normally "".
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & _
                                "P_GetTransTblMfBilling", "S", 1)

        End Try

        wOleDbRead.Close()
        wOleDbCmd.Dispose()


        ' The connection is closed only when this call opened it.
        If wCnFlg = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdbRO()
        End If

' Both early jumps land here, before any connection was opened by this call, so skipping the close
' above is harmless.
L9999:
        Return wStrRtn

    End Function
#End Region

End Module
