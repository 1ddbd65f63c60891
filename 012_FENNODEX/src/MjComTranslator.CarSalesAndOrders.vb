' Read-only lookups against the sales-order, order header, order line and inventory-movement
' tables, returning values as strings, tab-joined rows or string arrays. Each function validates
' its key, opens the read-only data connection only when PubBlnOpenModeDataRo says it is not
' already open, runs one SELECT on PubCnDatRo, and closes the connection again only if it opened
' it. PubIntProductOfKind = 2 switches the order queries from TblDtOrderMain/TblDtOrderMember to
' their Han counterparts. In tab-joined output, tabs inside text values are replaced by spaces so
' callers can split on vbTab. Order keys are concatenated into the SQL text; the inventory lookup
' binds its filters as positional parameters.
Imports ComMjCom01.ComMjVariable
Imports ComMjCom01.ComMjConst
Imports ComMjCom01.ComMjStrProc
Imports ComMjCom01.ComMjDateProc
Imports ComMjCom01.ComMjMsgBox
Imports ComMjCom01.ComMjOLE
Imports ComMjCom01.ComMjListSearch
Imports ComMjCom01.ComMjCommon
Imports PublicFunction.Com

Partial Module MjComTranslator
#Region "<< Ｔｒａｎｓｌａｔｉｏｎ >>"
    ''--------------------------------------------------------------------------------
    ''　機能：車輌№より車輌情報の取得
    ''
    ''  引数：InStrIndex      :(input)キー情報(車輌№)
    ''　　　 InIntGetField    :(input)GET情報フィールド№
    ''　　　 InIntTaxHoho     :(input)税込み方法
    ''  戻値：Ｒｅｔｕｒｎ = "" の場合：Error
    ''      それ以外：データ
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtShahan(ByVal InStrIndex As String, ByVal InIntGetField As Integer, ByVal InIntTaxHoho As Integer) As String
        ' Returns one tab-joined line of 14 fields for a sales order. The fields are car name,
        ' kind, model code and chassis number; the body, accessory and special amounts; the second
        ' spare name and amount; the taxable expense total; the non-taxable expense total; the
        ' trade-in price; the trade-in tax; and the installment principal. Taxable amounts are
        ' adjusted to the tax method the caller asks for. Only InIntGetField = 1 yields data; any
        ' other value, a missing order, a rejected key or a read error gives "".
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim BlnAllClose As Boolean
        ' These Doubles are assigned from column ToString results through implicit
        ' string-to-Double conversion, so a null or blank amount column raises a conversion
        ' exception; the Catch below reports it and the result stays "".
        Dim DblShadi As Double
        Dim DblYobi As Double
        Dim DblTokubetsu As Double
        Dim DblShoHin As Double
        Dim DblYobi2 As Double
        Dim DblZeikujitai As Double


        ' "" is the error value and is set first so every early exit returns it.
        P_GetTransDtShahan = ""
        ' Appending a space before Trim turns a Nothing key into "", which IsNumeric rejects; a
        ' rejected key returns before the connection is touched.
        If IsNumeric(Trim(InStrIndex & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        ' BlnAllClose records whether this call opened the read-only connection; only then is it
        ' closed at the end, so a connection the caller already opened stays open after the call.
        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT "
        StrSQL01 = StrSQL01 & "TblDtShahanSubSaleCar.CarName, "
        StrSQL01 = StrSQL01 & "TblDtShahanSubSaleCar.CarKindNm, "
        StrSQL01 = StrSQL01 & "TblDtShahanSubSaleCar.Katashiki, "
        StrSQL01 = StrSQL01 & "TblDtShahanSubSaleCar.ShadaiBango, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.SharyoHontaiKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.Yobi1Name, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.Yobi1Kin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.SahryoHontaiKazeiTaishoKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.SharyoHontaiTaxKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.FuzokuhinKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.FuzokuhinTaxKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.TokubetsuKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.TokubetsuTaxKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.Yobi2Name, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.Yobi2Kin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.Yobi2TaxKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.ShohiyoKazeiTotalKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.ShohiyoKazeiTaxKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.ShohiyoHiKazeiTotalKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.ShitadoriKakaku, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.KazeiJigyoshaKbn, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.KazeiJigyoshaShitadorishaTaxKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.PayKappuMotoKin, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.TaxRitsuAll, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.TaxHasuShori, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.TaxHoho "

        'FROM文
        StrSQL02 = "FROM TblDtShahanMain "
        ' The LEFT JOIN keeps the order even without a car row; the car columns then come back
        ' null, and ToString turns them into "".
        StrSQL02 = StrSQL02 & "LEFT JOIN TblDtShahanSubSaleCar ON "
        StrSQL02 = StrSQL02 & "TblDtShahanMain.OrderNo = "
        StrSQL02 = StrSQL02 & "TblDtShahanSubSaleCar.OrderNo "

        'WHERE文
        StrSQL03 = "WHERE ("
        ' The key text is pasted in as is, e.g. "125" gives WHERE (TblDtShahanMain.OrderNo=125).
        StrSQL03 = StrSQL03 & "TblDtShahanMain.OrderNo=" & InStrIndex & ""
        StrSQL03 = StrSQL03 & ") "

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()
        ' Only the first row is read; if the join yields several car rows for one order, the
        ' others are ignored.
        Try
            'Get  ?
            recADOGetItem.Read()
            ' HasRows is false for an empty result, so no column is read when the order does not
            ' exist.
            If recADOGetItem.HasRows Then
                Select Case InIntGetField
                    Case 1
                        DblShadi = recADOGetItem("SahryoHontaiKazeiTaishoKin").ToString()
                        DblYobi = recADOGetItem("FuzokuhinKin").ToString()
                        DblTokubetsu = recADOGetItem("TokubetsuKin").ToString()
                        DblYobi2 = recADOGetItem("Yobi2Kin").ToString()
                        DblShoHin = recADOGetItem("ShohiyoKazeiTotalKin").ToString()
                        ' Trade-in tax is used only when the flag is exactly "1"; any other value,
                        ' null included, gives 0.
                        If recADOGetItem("KazeiJigyoshaKbn").ToString() = "1" Then
                            DblZeikujitai = recADOGetItem("KazeiJigyoshaShitadorishaTaxKin").ToString()
                        Else
                            DblZeikujitai = 0
                        End If
                        ' TaxHoho "0" marks stored amounts as tax-exclusive (外税). A caller asking
                        ' for 1 gets each tax column added, e.g. body 1,000,000 plus body tax
                        ' 100,000 returns 1,100,000. Asking for 0 leaves the amounts as stored.
                        If recADOGetItem("TaxHoho").ToString() = "0" Then
                            '外税→内税
                            If InIntTaxHoho = 1 Then
                                DblShadi = DblShadi + recADOGetItem("SharyoHontaiTaxKin").ToString()
                                DblYobi = DblYobi + recADOGetItem("FuzokuhinTaxKin").ToString()
                                DblTokubetsu = DblTokubetsu + recADOGetItem("TokubetsuTaxKin").ToString()
                                DblYobi2 = DblYobi2 + recADOGetItem("Yobi2TaxKin").ToString()
                                DblShoHin = DblShoHin + recADOGetItem("ShohiyoKazeiTaxKin").ToString()
                            End If
                        Else
                            '内税→外税
                            If InIntTaxHoho = 0 Then
                                ' Any stored TaxHoho other than "0" is treated as tax-inclusive,
                                ' and InIntTaxHoho = 0 subtracts each tax, e.g. 1,100,000 less
                                ' 100,000 gives 1,000,000. Other requested values leave the
                                ' amounts unchanged.
                                DblShadi = DblShadi - recADOGetItem("SharyoHontaiTaxKin").ToString()
                                DblYobi = DblYobi - recADOGetItem("FuzokuhinTaxKin").ToString()
                                DblTokubetsu = DblTokubetsu - recADOGetItem("TokubetsuTaxKin").ToString()
                                DblYobi2 = DblYobi2 - recADOGetItem("Yobi2TaxKin").ToString()
                                DblShoHin = DblShoHin - recADOGetItem("ShohiyoKazeiTaxKin").ToString()
                            End If
                        End If

                        StrGet = ""
                        ' Text columns have tabs replaced by spaces so the 14 fields split back
                        ' cleanly on vbTab. The Doubles are written with default string
                        ' conversion, without thousands separators.
                        StrGet = StrGet & recADOGetItem("CarName").ToString().Replace(vbTab, Space(1)) & vbTab
                        StrGet = StrGet & recADOGetItem("CarKindNm").ToString().Replace(vbTab, Space(1)) & vbTab
                        StrGet = StrGet & recADOGetItem("Katashiki").ToString().Replace(vbTab, Space(1)) & vbTab
                        StrGet = StrGet & recADOGetItem("ShadaiBango").ToString().Replace(vbTab, Space(1)) & vbTab
                        StrGet = StrGet & DblShadi & vbTab
                        StrGet = StrGet & DblYobi & vbTab
                        StrGet = StrGet & DblTokubetsu & vbTab
                        StrGet = StrGet & recADOGetItem("Yobi2Name").ToString().Replace(vbTab, Space(1)) & vbTab
                        StrGet = StrGet & DblYobi2 & vbTab
                        StrGet = StrGet & DblShoHin & vbTab
                        ' These three amounts pass through as stored text and are blank when null.
                        StrGet = StrGet & recADOGetItem("ShohiyoHiKazeiTotalKin").ToString() & vbTab
                        StrGet = StrGet & recADOGetItem("ShitadoriKakaku").ToString() & vbTab
                        StrGet = StrGet & DblZeikujitai & vbTab
                        ' The last field has no trailing tab, so splitting gives exactly 14 items.
                        StrGet = StrGet & recADOGetItem("PayKappuMotoKin").ToString() & ""

                        P_GetTransDtShahan = StrGet

                    ' Any field selector other than 1 returns an empty result even when the order
                    ' exists.
                    Case Else
                        P_GetTransDtShahan = ""

                End Select
            End If
        Catch Exception As System.Exception
            'Get  Err
            Call S_MsgBox(Exception.Message.ToString & vbCrLf & "P_GetTransCustomer", "S", 1)
        End Try
        ' The reader and command are released whether or not the Catch ran; the connection is
        ' closed afterwards only when BlnAllClose is set.
        recADOGetItem.Close()
        CmdADOGetItem.Dispose()

        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If


    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：車輌台帳キー→最新発注者№の取得
    ''
    ''  引数：InStrShireSharyoKey     :(Input)車輌台帳キー
    ''  戻値：Ｒｅｔｕｒｎ = "" の場合：Error
    ''      それ以外：最新発注者№
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtShahanFrmShireSharyoKey(ByVal InStrShireSharyoKey As String) As String
        ' Finds the customer code of the most recent dated sales order for the car with the given
        ' ledger key. Rows are read newest DateOrder first, and the first one whose trimmed
        ' CustomerCd is numeric and not "0" wins. Returns "" for a rejected key, a failed open, no
        ' match or a read error.
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim BlnAllClose As Boolean
        Dim StrReturn As String
        StrReturn = ""
        P_GetTransDtShahanFrmShireSharyoKey = StrReturn

        ' Trim of the key plus "" turns Nothing into "", so IsNumeric rejects it before any
        ' database work.
        If Not IsNumeric(Trim(InStrShireSharyoKey & "")) Then
            'キー不正の場合はエラー
            Exit Function
        End If
        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT "
        StrSQL01 = StrSQL01 & "TblDtShahanSubSaleCar.ShireSharyoKey, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.DateOrder, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.CustomerCd, "
        StrSQL01 = StrSQL01 & "TblDtShahanMain.OrderNo "

        'FROM文
        StrSQL02 = "FROM TblDtShahanSubSaleCar "
        ' The join alone keeps car rows that have no order. The WHERE tests on
        ' TblDtShahanMain.DateOrder drop those rows, so only rows with a main order and a
        ' non-null, non-empty date remain.
        StrSQL02 = StrSQL02 & "LEFT JOIN TblDtShahanMain ON "
        StrSQL02 = StrSQL02 & "TblDtShahanSubSaleCar.OrderNo = "
        StrSQL02 = StrSQL02 & "TblDtShahanMain.OrderNo "

        'WHERE 文
        StrSQL03 = "WHERE ("
        StrSQL03 = StrSQL03 & "     (TblDtShahanSubSaleCar.ShireSharyoKey=" & InStrShireSharyoKey & ")"
        StrSQL03 = StrSQL03 & " AND (TblDtShahanMain.DateOrder Is Not Null)"
        StrSQL03 = StrSQL03 & " AND (TblDtShahanMain.DateOrder <>'')"
        StrSQL03 = StrSQL03 & ") "


        ' Newest first lets the loop stop at the first usable code; rows with equal dates come in
        ' whatever order the engine returns.
        StrSQL04 = "ORDER BY TblDtShahanMain.DateOrder DESC;"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
            'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        Try
            ' Example: codes "0", "" and "1042" in date order give "1042", because the first two
            ' fail the numeric-and-nonzero test. HasRows is true whenever Read has just succeeded,
            ' so it does not filter rows here.
            Do While recADOGetItem.Read()
                If recADOGetItem.HasRows = True Then
                    If IsNumeric(Trim(recADOGetItem("CustomerCd").ToString() & "")) _
                    And Not (Trim(recADOGetItem("CustomerCd").ToString() & "") = "0") Then
                        'OKの場合代入
                        StrReturn = Trim(recADOGetItem("CustomerCd").ToString() & "")
                        Exit Do
                    End If
                End If
            Loop
        Catch Exception As System.Exception
            'Get  Err
            Call S_MsgBox(Exception.Message.ToString & vbCrLf & "P_GetTransCustomer", "S", 1)
        End Try
        recADOGetItem.Close()
        CmdADOGetItem.Dispose()
        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        'データは検索していない場合
        P_GetTransDtShahanFrmShireSharyoKey = StrReturn
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：ＤｔＯｒｄｅｒＭａｉｎより取得
    ''
    ''  引数：InIntOrderNo      :(Input)発注№
    ''　　　 InIntTargetField  :(Input)取得フィールドセットする変数
    ''　【InIntTargetField】
    ''　　　　　　商品の種類　0:除外設定  1:通常 
    ''                        2:販売委託  3:消耗品
    ''                        4:センター　5:サービス
    ''                        
    ''　　　 <<ｲﾝﾃﾞｯｸｽ>>   0:OrderNo       
    ''                    36:DateInput      
    ''                   143:DateBase       
    ''  戻値：Ｒｅｔｕｒｎ = "" の場合：該当データなし
    ''      それ以外：取得フィールドデータ値
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtOrderMain(ByVal InIntOrderNo As Integer, _
                                          ByVal InIntTargetField As Integer) As String
        ' Returns one column of the order header row for InIntOrderNo, chosen by the zero-based
        ' ordinal InIntTargetField. The row comes from TblDtOrderHanMain when PubIntProductOfKind
        ' is 2 and from TblDtOrderMain otherwise. With SELECT * the ordinal follows the table's
        ' column order, e.g. 0 for OrderNo per the list above. A null column and a missing row
        ' both return "".
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean

        P_GetTransDtOrderMain = ""
        ' Because the key is an Integer, this check passes for any value, 0 and negatives
        ' included; the query alone decides whether a row exists.
        If IsNumeric(Trim(InIntOrderNo & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        If PubIntProductOfKind = 2 Then
            StrSQL02 = "FROM TblDtOrderHanMain "
        Else
            StrSQL02 = "FROM TblDtOrderMain "
        End If

        'WHERE文
        StrSQL03 = "WHERE (OrderNo = " & InIntOrderNo & ") "

        StrSQL04 = ";"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        ' There is no Try here, so an ordinal past the last column or a database error raises to
        ' the caller.
        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        recADOGetItem.Read()
        If recADOGetItem.HasRows = True Then
            ' Set  start
            StrGet = recADOGetItem(InIntTargetField).ToString & ""
            P_GetTransDtOrderMain = StrGet
        Else
            ' Set データなし
        End If

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()

        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：ＤｔＯｒｄｅｒＭａｉｎより取得
    ''　　　 (OrderNoのみキー指定で、その他のすべてのデータをタブ区切りで取得)
    ''
    ''  引数：InIntOrderNo      :(Input)発注№
    ''　　　 <<ｲﾝﾃﾞｯｸｽ>>   0:OrderNo       
    ''                    36:DateInput      
    ''                   143:DateBase       
    ''  戻値：Ｒｅｔｕｒｎ = "" の場合：該当データなし
    ''      それ以外：取得フィールドデータ値
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtOrderMainAll(ByVal InIntOrderNo As Integer) As String
        ' Returns the whole order header row as 121 tab-separated values, ordinals 0 through 120.
        ' Tabs inside values become spaces, so splitting on vbTab yields exactly 121 items. The
        ' table choice and the empty-result rule are the same as in P_GetTransDtOrderMain. The
        ' table needs at least 121 columns, or reading a missing ordinal throws.
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean

        Dim lngcnt As Integer

        P_GetTransDtOrderMainAll = ""
        If IsNumeric(Trim(InIntOrderNo & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        If PubIntProductOfKind = 2 Then
            StrSQL02 = "FROM TblDtOrderHanMain "
        Else
            StrSQL02 = "FROM TblDtOrderMain "
        End If

        'WHERE文
        StrSQL03 = "WHERE (OrderNo = " & InIntOrderNo & ") "

        StrSQL04 = ";"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        StrGet = ""
        ' A single Read is enough, because OrderNo selects at most the one header row this
        ' function uses.
        recADOGetItem.Read()
        If recADOGetItem.HasRows = True Then
            ' Set  start
            For lngcnt = 0 To 120

                'データ内に“タブ”が含まれている場合があるため、" "に変換する
                If lngcnt = 120 Then
                    ' Ordinal 120 is written without a trailing tab, which keeps the item count at
                    ' 121.
                    StrGet = StrGet & (recADOGetItem(lngcnt).ToString & "").Replace(vbTab, Space(1))
                Else
                    StrGet = StrGet & (recADOGetItem(lngcnt).ToString & "").Replace(vbTab, Space(1)) & vbTab
                End If
            Next
            P_GetTransDtOrderMainAll = StrGet
        Else
            ' Set データなし
        End If

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()

        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：ＤｔＯｒｄｅｒＭｅｍｂｅｒより取得
    ''　　　 (OrderNoのみキー指定で、その他のすべてのデータをタブ区切りで取得)
    ''
    ''  引数：InIntOrderNo      :(Input)発注№
    ''        OutStrTbl         :(OutPut)取得した全行データ格納先文字列型の配列
    ''  戻値：Ｒｅｔｕｒｎ = 0  の場合：該当データなし
    ''      それ以外：取得データ行数
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtOrderMemberAll(ByVal InIntOrderNo As Integer, _
                                               ByRef OutStrTbl() As String) As Integer
        ' Loads every line item of an order, sorted by BlcNo, into OutStrTbl and returns the line
        ' count. Each item is a tab-joined string of 33 values, ordinals 0 to 32. The array is
        ' 1-based: slot 0 stays Nothing and items fill 1..count, so three lines give bounds 0 to 3
        ' and a return of 3. A rejected key or a failed open leaves only the empty slot 0 and
        ' returns 0.
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean

        Dim lngcnt As Integer
        Dim lngRecCount As Integer
        P_GetTransDtOrderMemberAll = 0
        lngRecCount = 0
        ' The array is reset before validation, so even an early exit leaves no data from an
        ' earlier call in the caller's array.
        ReDim OutStrTbl(lngRecCount)

        If IsNumeric(Trim(InIntOrderNo & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        If PubIntProductOfKind = 2 Then
            StrSQL02 = "FROM TblDtOrderHanMember "
        Else
            StrSQL02 = "FROM TblDtOrderMember "
        End If

        'WHERE文
        StrSQL03 = "WHERE (OrderNo = " & InIntOrderNo & ") "

        'ORDER BY文
        StrSQL04 = "Order by BlcNo;"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        StrGet = ""
        ' HasRows is true whenever Read has just succeeded, so every row read is counted.
        Do While recADOGetItem.Read()
            If recADOGetItem.HasRows = True Then
                ' Set  start
                lngRecCount = lngRecCount + 1
                'データ内に“タブ”が含まれている場合があるため、" "に変換する
                ReDim Preserve OutStrTbl(lngRecCount)
                ' Ordinal 32 is the last and gets no trailing tab, so each line splits into 33
                ' items.
                For lngcnt = 0 To 32
                    If lngcnt = 32 Then
                        StrGet = StrGet & (recADOGetItem(lngcnt).ToString & "").Replace(vbTab, Space(1))
                    Else
                        StrGet = StrGet & (recADOGetItem(lngcnt).ToString & "").Replace(vbTab, Space(1)) & vbTab
                    End If
                Next
                OutStrTbl(lngRecCount) = StrGet
                ' The buffer is cleared so the next row starts empty.
                StrGet = ""
            Else
                ' Set データなし
            End If
        Loop

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()
        ' The count equals the highest filled index of OutStrTbl.
        P_GetTransDtOrderMemberAll = lngRecCount
        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：ＤｔＯｒｄｅｒＭｅｍｂｅｒより取得
    ''　　　 (OrderNoのみキー指定で、品名のBlcNoが一番若い行の品名を返す)
    ''
    ''  引数：InIntOrderNo      :(Input)発注№
    ''　　　 <<ｲﾝﾃﾞｯｸｽ>>   2:HINMEI       
    ''  戻値：Ｒｅｔｕｒｎ = "" の場合：該当データなし
    ''      それ以外：取得フィールドデータ値
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtOrderMemberTopOneString(ByVal InIntOrderNo As Integer) As String
        ' Returns the item name (HINMEI) of the lowest-BlcNo line of the order whose name is not
        ' blank after trimming; lines with blank names are skipped. Tabs become spaces and
        ' carriage returns are removed. "" means no line has a name, the key was rejected or the
        ' open failed.
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean

        P_GetTransDtOrderMemberTopOneString = ""
        If IsNumeric(Trim(InIntOrderNo & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        If PubIntProductOfKind = 2 Then
            StrSQL02 = "FROM TblDtOrderHanMember "
        Else
            StrSQL02 = "FROM TblDtOrderMember "
        End If

        'WHERE文
        StrSQL03 = "WHERE (OrderNo = " & InIntOrderNo & ") "

        'ORDER BY文
        StrSQL04 = "Order by BlcNo;"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        StrGet = ""
        Do While recADOGetItem.Read()
            If recADOGetItem.HasRows = True Then
                ' Blankness is judged on the trimmed text, but the returned value keeps its
                ' surrounding spaces; line feeds are not removed.
                If Not (Trim(recADOGetItem("HINMEI").ToString() & "") = "") Then
                    StrGet = (recADOGetItem("HINMEI").ToString() & "").Replace(vbTab, Space(1)).Replace(vbCr, "")
                    Exit Do
                End If
            Else
                ' Set データなし
            End If
        Loop

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()

        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
        ' StrGet is still "" when no line had a name.
        P_GetTransDtOrderMemberTopOneString = StrGet
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：ＤｔＯｒｄｅｒＭｅｍｂｅｒより取得
    ''　　　 (OrderNo、ブランチ№キー指定で、その行のすべてのデータをタブ区切りで取得)
    ''
    ''  引数：InIntOrderNo      :(Input)発注№
    ''        InIntBlcNo        :(Input)ブランチNO
    ''        OutStrTbl   :(Output)全データセット可能な文字列型の配列
    ''  戻値：
    ''      Ｒｅｔｕｒｎ = T：該当データあり
    ''      Ｒｅｔｕｒｎ = F：該当データなし＆キーエラー
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtOrderMemberAllSelBlcNo(ByVal InIntOrderNo As Integer, _
                                                       ByVal InIntBlcNo As Integer, _
                                                       ByRef OutStrTbl() As String) As Boolean
        ' Copies the single order line with the given OrderNo and BlcNo into OutStrTbl and returns
        ' True when that row exists. The array gets 33 raw column strings, indexes 0 to 32
        ' matching the column ordinals, with no tab replacement. On a rejected key or a failed
        ' open the array is left as passed in; when no row matches it becomes one Nothing element
        ' and the result is False.
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean

        Dim lngcnt As Integer
        Dim lngRecCount As Integer

        P_GetTransDtOrderMemberAllSelBlcNo = False
        If IsNumeric(Trim(InIntOrderNo & Space(1))) = False Or _
           IsNumeric(Trim(InIntBlcNo & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        If PubIntProductOfKind = 2 Then
            StrSQL02 = "FROM TblDtOrderHanMember "
        Else
            StrSQL02 = "FROM TblDtOrderMember "
        End If

        'WHERE文
        StrSQL03 = "WHERE"
        StrSQL03 = StrSQL03 & " (OrderNo = " & InIntOrderNo & ") AND"
        StrSQL03 = StrSQL03 & " (BlcNo = " & InIntBlcNo & ") "

        StrSQL04 = ";"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        lngRecCount = 0
        ' The array starts with one slot, and each column except the last adds one more, so after
        ' ordinal 32 the upper bound is 32.
        ReDim OutStrTbl(lngRecCount)
        StrGet = ""
        recADOGetItem.Read()
        If recADOGetItem.HasRows = True Then
            ' Set  start
            For lngcnt = 0 To 32
                OutStrTbl(lngRecCount) = recADOGetItem(lngcnt).ToString & ""
                If lngcnt < 32 Then
                    lngRecCount = lngRecCount + 1
                    ReDim Preserve OutStrTbl(lngRecCount)
                End If
                ' This is set inside the loop, so the result is True as soon as any column has
                ' been copied.
                P_GetTransDtOrderMemberAllSelBlcNo = True
            Next
        Else
            ' Set データなし
        End If

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()

        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：商品内容の先頭文字列 ≠ Blank を取得する
    ''
    ''  引数：InIntOrderNo      :(Input)発注№
    ''  戻値：商品内容の先頭文字列（ただし"Blank"とう文字列だった場合""を返す)
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtOrderMemHeadString(ByVal InIntOrderNo As Integer) As String
        ' Returns the trimmed HINMEI of the first line, in BlcNo order, whose name is not blank,
        ' or "" when there is none. Unlike P_GetTransDtOrderMemberTopOneString, it trims the
        ' result and leaves tabs and line breaks in place.
        Dim blnFlg As Boolean
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean

        P_GetTransDtOrderMemHeadString = ""
        If IsNumeric(Trim(InIntOrderNo & Space(1))) = False Then
            'キー不正の場合はエラー
            Exit Function
        End If

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        If PubIntProductOfKind = 2 Then
            StrSQL02 = "FROM TblDtOrderHanMember "
        Else
            StrSQL02 = "FROM TblDtOrderMember "
        End If

        'WHERE文
        StrSQL03 = "WHERE (OrderNo = " & InIntOrderNo & ") "

        StrSQL04 = "ORDER BY BlcNo;"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        ' blnFlg ends the loop on the first non-blank name or when Read runs out of rows; a row
        ' with a blank name leaves it False, so reading continues.
        blnFlg = False
        'Get  start
        Do While blnFlg = False
            If recADOGetItem.Read() Then
                If Not (Trim(recADOGetItem("HINMEI").ToString() & Space(1)) = "") Then
                    ' The value is trimmed the same way as the test, so a name of spaces is
                    ' skipped and the returned name has no surrounding spaces.
                    P_GetTransDtOrderMemHeadString = Trim(recADOGetItem("HINMEI").ToString() & Space(1))
                    blnFlg = True
                End If
            Else
                blnFlg = True           'データがない場合ループを抜け出す
            End If
        Loop

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()

        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function
    ''--------------------------------------------------------------------------------
    ''　機能：在庫移動より取得
    ''
    ''  引数：
    ''        OutStrTbl         :(OutPut)取得した全行データ格納先文字列型の配列
    ''  戻値：Ｒｅｔｕｒｎ = 0  の場合：該当データなし
    ''      それ以外：取得データ行数
    ''--------------------------------------------------------------------------------
    Public Function P_GetTransDtZaikoIdouAll(ByVal InStrBlanchNo As String, _
                                             ByVal InStrSokoNo As String, _
                                             ByVal InStrNyuShukoDay As String, _
                                             ByVal InStrCategoryId As String, _
                                             ByVal InStrIdkey As String, _
                                             ByVal InStrKubun As String, _
                                             ByVal InStrBlcNo As String, _
                                             ByRef OutStrTbl() As String) As Integer
        ' Loads inventory-movement rows from TblDtZaikoIdou, filtered by any combination of the
        ' seven criteria and sorted by BlcNo, into a 1-based OutStrTbl and returns the row count.
        ' Each item is a tab-joined string of 45 values, ordinals 0 to 44. A blank criterion is
        ' left out of the filter, and when all are blank every row is returned.
        Dim StrGet As String
        Dim recADOGetItem As OleDb.OleDbDataReader
        Dim CmdADOGetItem As OleDb.OleDbCommand
        Dim StrSQL As String
        Dim StrSQL01 As String
        Dim StrSQL02 As String
        Dim StrSQL03 As String
        Dim StrSQL04 As String
        Dim BlnAllClose As Boolean
        ' Parameter values are added in the same order as their ? markers are appended to the
        ' text. OleDb binds ? positionally, so the Add calls and the SQL must stay in step.
        Dim LstParam As New List(Of OleDb.OleDbParameter)

        Dim lngcnt As Integer
        Dim lngRecCount As Integer
        P_GetTransDtZaikoIdouAll = 0
        lngRecCount = 0
        ReDim OutStrTbl(lngRecCount)

        '本データは関連が多かったプロシージャであるため、
        '関数呼び出し時のエラーチェックは行わない

        BlnAllClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnAllClose = True
        End If

        'Query Set
        'SELECT文
        StrSQL01 = "SELECT * "

        'FROM文
        StrSQL02 = "FROM TblDtZaikoIdou "

        'WHERE文

        StrSQL03 = ""

        ' Each numeric criterion goes through CDbl, so a non-blank value that cannot be converted
        ' throws before the query runs, and no Try catches it here.
        If Trim(InStrBlanchNo & Space(1)) <> "" Then
            StrSQL03 = StrSQL03 & "(BlanchNo = ?) "
            LstParam.Add(New OleDb.OleDbParameter("BlanchNo", CDbl(InStrBlanchNo)))
        End If

        If Trim(InStrSokoNo & Space(1)) <> "" Then
            If StrSQL03 <> "" Then
                StrSQL03 = StrSQL03 & "AND "
            End If
            StrSQL03 = StrSQL03 & "(SokoNo = ?) "
            LstParam.Add(New OleDb.OleDbParameter("SokoNo", CDbl(InStrSokoNo)))
        End If

        ' "AND " is added before the date test, so both branches produce the same clause and
        ' differ only in the bound value. A value that P_IsDate accepts is reformatted by
        ' P_DateFormat2 with format code 201; any other text is compared as given.
        If Trim(InStrNyuShukoDay & Space(1)) <> "" Then
            If StrSQL03 <> "" Then
                StrSQL03 = StrSQL03 & "AND "
            End If
            If P_IsDate(InStrNyuShukoDay) Then
                StrSQL03 = StrSQL03 & "(NyuShukoDay = ?) "
                LstParam.Add(New OleDb.OleDbParameter("NyuShukoDay", CStr(P_DateFormat2(InStrNyuShukoDay, 201))))
            Else
                StrSQL03 = StrSQL03 & "(NyuShukoDay = ?) "
                LstParam.Add(New OleDb.OleDbParameter("NyuShukoDay", InStrNyuShukoDay))
            End If
        End If

        If Trim(InStrCategoryId & Space(1)) <> "" Then
            If StrSQL03 <> "" Then
                StrSQL03 = StrSQL03 & "AND "
            End If
            StrSQL03 = StrSQL03 & "(CategoryId = ?) "
            LstParam.Add(New OleDb.OleDbParameter("CategoryId", CDbl(InStrCategoryId)))
        End If

        If Trim(InStrIdkey & Space(1)) <> "" Then
            If StrSQL03 <> "" Then
                StrSQL03 = StrSQL03 & "AND "
            End If
            StrSQL03 = StrSQL03 & "(IdKey = ?) "
            LstParam.Add(New OleDb.OleDbParameter("IdKey", CDbl(InStrIdkey)))
        End If

        If Trim(InStrKubun & Space(1)) <> "" Then
            If StrSQL03 <> "" Then
                StrSQL03 = StrSQL03 & "AND "
            End If
            StrSQL03 = StrSQL03 & "(Kubun = ?) "
            LstParam.Add(New OleDb.OleDbParameter("Kubun", CDbl(InStrKubun)))
        End If

        If Trim(InStrBlcNo & Space(1)) <> "" Then
            If StrSQL03 <> "" Then
                StrSQL03 = StrSQL03 & "AND "
            End If
            StrSQL03 = StrSQL03 & "(BlcNo = ?) "
            LstParam.Add(New OleDb.OleDbParameter("BlcNo", CDbl(InStrBlcNo)))
        End If

        ' Example: BlanchNo "3" and Kubun "1" alone give WHERE((BlanchNo = ?) AND (Kubun = ?) )
        ' with the values 3 and 1.
        If StrSQL03 <> "" Then
            StrSQL03 = "WHERE(" & StrSQL03 & ") "
        End If

        StrSQL04 = "Order by BlcNo;"

        StrSQL = StrSQL01 & StrSQL02 & StrSQL03 & StrSQL04

        CmdADOGetItem = New OleDb.OleDbCommand(StrSQL, PubCnDatRo)
        ' AddRange keeps the list order, which is what matches each value to its marker.
        CmdADOGetItem.Parameters.AddRange(LstParam.ToArray())
        'Record取得 
        recADOGetItem = CmdADOGetItem.ExecuteReader()

        'Get  start
        StrGet = ""
        Do While recADOGetItem.Read()
            If recADOGetItem.HasRows = True Then
                ' Set  start
                lngRecCount = lngRecCount + 1
                ReDim Preserve OutStrTbl(lngRecCount)
                ' Ordinal 44 is the last and gets no trailing tab, so each row splits into 45
                ' items.
                For lngcnt = 0 To 44
                    'データ内に“タブ”が含まれている場合があるため、" "に変換する
                    If lngcnt = 44 Then
                        StrGet = StrGet & (recADOGetItem(lngcnt).ToString & "").Replace(vbTab, Space(1))
                    Else
                        StrGet = StrGet & (recADOGetItem(lngcnt).ToString & "").Replace(vbTab, Space(1)) & vbTab
                    End If
                Next
                OutStrTbl(lngRecCount) = StrGet
                ' The buffer is cleared so the next row starts empty.
                StrGet = ""
            Else
                ' Set データなし
            End If
        Loop

        recADOGetItem.Close()
        CmdADOGetItem.Dispose()
        ' The count equals the highest filled index; slot 0 stays Nothing.
        P_GetTransDtZaikoIdouAll = lngRecCount
        If BlnAllClose = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function
#End Region  '<< Ｔｒａｎｓｌａｔｉｏｎ >>
End Module
