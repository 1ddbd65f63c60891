' Looks up one row of TblMfCustomerCarNew by its numeric CustCarIdKey and returns chosen columns
' as a single tab-separated line, with the column set picked by a pattern number from 1 to 4. It
' uses the shared read-only connection PubCnDatRo. If that connection is not already open, the
' function opens it and closes it again before returning. The result is an empty string when the
' key is not numeric, the database cannot be opened, no row matches, the pattern is unknown, or
' reading the row fails. Errors from running the query itself are passed on to the caller.
Option Strict Off
Option Explicit On

Partial Module MjComTranslator

#Region "車両マスタの順テーブル"
    ''' <summary>
    ''' 車両マスタの順テーブル
    ''' </summary>
    ''' <param name="InStrIndex">CustCarIdKey</param>
    ''' <param name="InIntGetField">1-4:Tab文字区切り文字列の項目パターン</param>
    ''' <returns>車両マスタの順テーブル</returns>
    Public Function P_GetTransCustomerCar(ByVal InStrIndex As String,
                                          ByVal InIntGetField As Integer) As String

        Dim SQLstr As String
        Dim SQLstr1 As String
        Dim SQLstr2 As String
        ' SQLstr3 holds the assembled tab-separated result row, not SQL text.
        Dim SQLstr3 As String
        Dim SQLstr5 As String
        Dim CmdSQL As OleDb.OleDbCommand
        Dim DrTableName As OleDb.OleDbDataReader
        ' BlnOpenDB records whether this call opened the connection, so that only a connection it
        ' opened is closed on the way out.
        Dim BlnOpenDB As Boolean

        ' Every early exit and failure path leaves this empty default in place, so callers see ""
        ' rather than a partial row.
        P_GetTransCustomerCar = ""

        '顧客コードが未入力の場合、スキップ
        If Not IsNumeric(Trim(InStrIndex & Space(1))) Then GoTo P_GetTransCustomerCarExit

        ' When PubBlnOpenModeDataRo is already set, the caller's open connection is reused as is,
        ' and this function must not close it.
        BlnOpenDB = False
        If Not PubBlnOpenModeDataRo Then
            'データベースのOPEN処理
            If Not P_JetMdbOpenDataMDBRO() Then
                ' After the open fails, the function jumps to the exit label and returns ""
                ' without any close call, because nothing was opened.
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetTransCustomerCarExit
            End If
            BlnOpenDB = True
        End If

        ' *** テーブル対コード対名前の検索 ***
        ' SQL文の編集
        SQLstr2 = "SELECT TblMfCustomerCarNew.* "
        SQLstr1 = "FROM TblMfCustomerCarNew "
        SQLstr5 = "WHERE ("
        ' The key is placed into the SQL unquoted, so the earlier IsNumeric check is what keeps
        ' the text a number. For example, "123" gives "SELECT TblMfCustomerCarNew.* FROM
        ' TblMfCustomerCarNew WHERE (TblMfCustomerCarNew.CustCarIdKey=123) ".
        SQLstr5 = SQLstr5 & "TblMfCustomerCarNew.CustCarIdKey=" & InStrIndex & ""
        SQLstr5 = SQLstr5 & ") "
        ' The command runs on the shared PubCnDatRo connection, whether that was already open or
        ' was opened just above.
        SQLstr = SQLstr2 & SQLstr1 _
               & SQLstr5
        ' テーブル対コード対名前クエリーの作成
        CmdSQL = New OleDb.OleDbCommand(SQLstr, PubCnDatRo)
        ' テーブル対コード対名前リーダーの作成

        Try
            ' This call sits in its own Try so that a query failure can be cleaned up and
            ' rethrown, instead of being shown by the message-box handler further down.
            DrTableName = CmdSQL.ExecuteReader
        Catch
            CmdSQL.Dispose()
            If BlnOpenDB Then
                Call S_JetMdbCloseDataMdbRO()
            End If
            ' A bare Throw rethrows the original exception with its stack trace, after the command
            ' and any connection opened by this call have been released.
            Throw
        End Try

        ' Only errors raised while reading and formatting the row are caught here. An error from
        ' ExecuteReader above still goes to the caller, after the command and the connection this
        ' call opened are closed.
        Try
            ' Only the first row is used. Any further rows with the same key are ignored.
            DrTableName.Read()
            ' HasRows reports whether the result set had any row at all, regardless of what Read
            ' returned. With no match, control skips all formatting and goes straight to cleanup
            ' with "" still as the result.
            If Not DrTableName.HasRows Then
                GoTo P_GetTransCustomerCar2
            End If
            ' Every field goes through the same steps. ToString turns DBNull into "". The added
            ' space plus Trim strips leading and trailing spaces. Each tab inside a value then
            ' becomes a space, so the tabs between fields stay the only separators. Because the
            ' replacement runs after Trim, a value "X" followed by a tab comes out as "X" plus a
            ' trailing space.
            Select Case InIntGetField
                ' Pattern 1 yields 17 fields, from KatashikiNo through SokoKyori. Fields are
                ' joined with tabs and there is no tab after the last one, so the line splits into
                ' exactly 17 parts.
                Case 1
                    SQLstr3 = "" _
                           & Trim(DrTableName.Item("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1))
                    ' The result is assigned only after the whole line is built, so a failure
                    ' partway through, such as a missing column name, leaves the return value at
                    ' "".
                    P_GetTransCustomerCar = SQLstr3
                ' Pattern 2 is pattern 1 with CustomerCd added as an 18th field at the end.
                ' Callers that read fields by position can share the first 17 indexes with pattern
                ' 1.
                Case 2
                    SQLstr3 = "" _
                           & Trim(DrTableName.Item("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CustomerCd").ToString & Space(1)).Replace(vbTab, Space(1))
                    P_GetTransCustomerCar = SQLstr3
                ' Pattern 3 yields 53 fields and starts with CustCarIdKey and CustomerCd. Its
                ' column order differs from the other patterns, so KatashikiNo, for example, is
                ' field 39 here rather than field 1.
                Case 3
                    SQLstr3 = "" _
                           & Trim(DrTableName.Item("CustCarIdKey").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CustomerCd").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("JidoshaShubetsu").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("Youto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("JikaJigyoKbn").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShataiKeijo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("GradeType").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("JoshaTeiin1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("JoshaTeiin2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SaidaiSekisai1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SaidaiSekisai2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SharyoJuryo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("sharyoSojuryo1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("sharyoSojuryo2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SizeNagasa").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SizeHaba").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SizeTakasa").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("JikuJuMaeMae").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("JikuJuMaeAto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("JikuJuAtoMae").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("JikuJuAtoAto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SoHaikiryoView1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("HaikiryoUnit1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SoHaikiryoView2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("HaikiryoUnit2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("Hensokuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("NenryoShurui").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("OwnerName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("OwnerAddress").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("OperaterName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("OperaterAddress").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SiyoHonkyoti").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("Notes").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("Sobihin").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("SecretNotes").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
           & Trim(DrTableName.Item("BodyColor").ToString & Space(1)).Replace(vbTab, Space(1)) _
           & ""
                    P_GetTransCustomerCar = SQLstr3
                ' Pattern 4 is pattern 1's 17 fields followed by OwnerName, OwnerAddress,
                ' OperaterName and OperaterAddress, 21 fields in all.
                Case 4
                    SQLstr3 = "" _
                           & Trim(DrTableName.Item("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab _
                           & Trim(DrTableName.Item("DateShaken").ToString & Space(1)).Replace(vbTab, "") & vbTab _
                           & Trim(DrTableName.Item("SokoKyori").ToString & Space(1)).Replace(vbTab, "") & vbTab _
                           & Trim(DrTableName.Item("OwnerName").ToString & Space(1)).Replace(vbTab, "") & vbTab _
                           & Trim(DrTableName.Item("OwnerAddress").ToString & Space(1)).Replace(vbTab, "") & vbTab _
                           & Trim(DrTableName.Item("OperaterName").ToString & Space(1)).Replace(vbTab, "") & vbTab _
                           & Trim(DrTableName.Item("OperaterAddress").ToString & Space(1)).Replace(vbTab, "")
                    ' In this pattern the last six fields, from DateShaken on, delete tabs instead
                    ' of turning them into spaces. So a value "A", tab, "B" becomes "AB" here, but
                    ' "A B" in the earlier fields.
                    P_GetTransCustomerCar = SQLstr3
                Case Else
                    ' Any pattern other than 1 to 4 returns the same "" as a missing row, so
                    ' callers cannot tell the two cases apart.
                    P_GetTransCustomerCar = ""
            End Select

' This label sits inside the Try so that the no-row jump reaches the same reader and connection
' cleanup as a normal read.
P_GetTransCustomerCar2:

        Catch ex As Exception
            ' The error is only shown, not rethrown. The call then returns "" and falls through to
            ' the cleanup below, so the reader and connection are still closed.
            S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransCustomerCar", "S", 1)
        End Try

        'データリーダーのクローズ
        DrTableName.Close()
        ' データコマンドのクローズ
        CmdSQL.Dispose()

        ' This closes the connection only when this call opened it at the start. A connection the
        ' caller already had open stays open for the caller's later work.
        If BlnOpenDB Then
            ' データベースのクローズ処理
            Call S_JetMdbCloseDataMdbRO()
        End If

' This label is reached from a non-numeric key or a failed open, where there is no reader or
' command to close. It is also reached by normal flow after cleanup.
P_GetTransCustomerCarExit:

    End Function
#End Region

End Module
