' Looks up one customer vehicle row by its numeric key in TblMfCustomerCarNew and returns chosen
' columns joined into one tab-separated string. The field-set number picks which columns appear
' and in what order, so callers split the result by tab and read values by position. The read-only
' data connection is opened here only when it is not already open, and closed at the end only in
' that case, so a connection the caller holds stays open. Database errors are shown through
' S_MsgBox, and every failure path returns an empty string.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator
    ''**********************************************************************************
    ''*　関数名　　: P_GetTransCustomerCar
    ''*　機能　　　: 得意先車輛情報取得
    ''*　戻り値　　: 対象得意先車輛情報
    ''*　引数　　　: arg1 - IN  - 得意先車輛IDx
    ''*　　　　　　 arg2 - IN  - 取得フィールド
    ''**********************************************************************************
    ''*
    Public Function P_GetTransCustomerCar(ByVal InStrIndex As String, ByVal InIntGetField As Integer) As String
        Dim ErrMsg As String
        Dim RtnStr As String
        Dim WkSql As String
        ' Stays Nothing if ExecuteReader throws; the cleanup after the Try checks for that before
        ' closing.
        Dim PllCnRs As OleDbDataReader
        Dim SelectCommand As OleDbCommand
        Dim SelectString As String
        Dim FromString As String
        Dim WhereString As String
        Dim StrTransWork1 As String
        Dim StrTransWork2 As String
        Dim StrTransWork3 As String
        ' Set to True only when this call opened the read-only connection itself. The final
        ' cleanup reads it to decide whether to close that connection, so it must not be set
        ' anywhere else.
        Dim BlnPubOpenModeDataRoOpen As Boolean
        Dim StrMsgText As String
        Dim IntMsgBtn As Integer


        ' Empty string is the default result. The early exits, a missing row, an unknown field-set
        ' number and any caught exception all leave it unchanged.
        P_GetTransCustomerCar = ""

        '数値でない場合
        If IsNumeric(Trim$(InStrIndex & Space(1))) = False Then
            ' Appending a space and trimming turns a Nothing argument into "" before IsNumeric
            ' sees it, and IsNumeric("") is False, so an empty key returns "" without touching the
            ' database. The key text is pasted straight into the WHERE clause below, so only text
            ' IsNumeric accepts reaches the SQL.
            Exit Function
        End If

        '最初はfalse
        BlnPubOpenModeDataRoOpen = False

        ' Opens the read-only connection only when the shared flag says it is closed. The local
        ' flag set afterwards records that this call owns the connection and must close it.
        If PubBlnOpenModeDataRo = False Then
            ' If the open fails, the user sees a message and the function exits with "" before any
            ' command exists. The cleanup at the end is skipped on this path, which is fine
            ' because nothing was created.
            If P_JetMdbOpenDataMDBRO(True) = False Then
                StrMsgText = "データベースOPENエラー" & vbNewLine & _
                             "処理を中止します。"
                IntMsgBtn = 1
                S_MsgBox(StrMsgText, "S", IntMsgBtn)
                Exit Function
            End If
            BlnPubOpenModeDataRoOpen = True
        End If

        ' With key "42" the pieces build "SELECT TblMfCustomerCarNew.* FROM TblMfCustomerCarNew
        ' WHERE (TblMfCustomerCarNew.CustCarIdKey=42) ". The key is compared as a number with no
        ' quotes around it.
        SelectString = "SELECT TblMfCustomerCarNew.* "
        FromString = "FROM TblMfCustomerCarNew "
        WhereString = "WHERE ("
        WhereString = WhereString & "TblMfCustomerCarNew.CustCarIdKey=" & InStrIndex & ""
        WhereString = WhereString & ") "
        WkSql = SelectString & FromString & WhereString

        ' Runs on PubCnDatRo, the read-only connection opened above or already open before the
        ' call.
        SelectCommand = New OleDbCommand(WkSql, PubCnDatRo)

        ' The reader and every column lookup sit inside the Try. A bad column name, a conversion
        ' error or a failing helper call all end in the Catch, and control then continues to the
        ' cleanup.
        Try
            '取得レコードの読み込み
            PllCnRs = SelectCommand.ExecuteReader
            '読み込みは無し、1件のみ
            PllCnRs.Read()
            ' Read is called once, so only the first matching row is used. When no row matches,
            ' HasRows is False and the result stays "".
            If PllCnRs.HasRows = True Then
                '得意先車輛情報取得
                Select Case InIntGetField
                    ' Field set 1 gives 17 values: KatashikiNo, RuibetsuNo, RikuunKyoku, the three
                    ' plate parts, DateToroku, the three Shonen parts, CarName, CarKindNm,
                    ' ShadaiBango, Katashiki, GendokiKatashiki, DateShaken and SokoKyori. That
                    ' makes 16 tab separators.
                    Case 1
                        ' Each value is cleaned the same way. ToString plus a space turns DBNull
                        ' into " ", Trim then removes it along with any outer spaces, and inner
                        ' tabs become spaces so a value cannot shift later positions. For example,
                        ' " AB<tab>C " becomes "AB C".
                        StrTransWork1 = Trim(PllCnRs("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork2 = Trim(PllCnRs("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork3 = Trim(PllCnRs("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1))
                        RtnStr = StrTransWork1 & vbTab & _
                                 StrTransWork2 & vbTab & _
                                 StrTransWork3 & vbTab & _
                                 Trim(PllCnRs("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1))
                        P_GetTransCustomerCar = RtnStr
                    ' Field set 2 is field set 1 with CustomerCd added as an 18th value. Positions
                    ' 1 to 17 match set 1, so callers of either set can read them the same way.
                    Case 2
                        StrTransWork1 = Trim(PllCnRs("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork2 = Trim(PllCnRs("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork3 = Trim(PllCnRs("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1))
                        RtnStr = StrTransWork1 & vbTab & _
                                 StrTransWork2 & vbTab & _
                                 StrTransWork3 & vbTab & _
                                 Trim(PllCnRs("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CustomerCd").ToString & Space(1)).Replace(vbTab, Space(1))
                        P_GetTransCustomerCar = RtnStr
                    ' Field set 3 is a separate layout of 53 values. It starts with CustCarIdKey
                    ' and CustomerCd, then covers classification, size, axle, displacement, owner,
                    ' operator, notes and BodyColor. It does not reuse the StrTransWork variables.
                    Case 3
                        ' The trailing & "" at the end of this expression adds nothing, so
                        ' BodyColor is the last value and has no tab after it.
                        RtnStr = Trim(PllCnRs("CustCarIdKey").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CustomerCd").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JidoshaShubetsu").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Youto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JikaJigyoKbn").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShataiKeijo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("GradeType").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JoshaTeiin1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JoshaTeiin2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SaidaiSekisai1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SaidaiSekisai2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SharyoJuryo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("sharyoSojuryo1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("sharyoSojuryo2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SizeNagasa").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SizeHaba").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SizeTakasa").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JikuJuMaeMae").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JikuJuMaeAto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JikuJuAtoMae").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JikuJuAtoAto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SoHaikiryoView1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("HaikiryoUnit1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SoHaikiryoView2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("HaikiryoUnit2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Hensokuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NenryoShurui").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("OwnerName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("OwnerAddress").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("OperaterName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("OperaterAddress").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SiyoHonkyoti").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Notes").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Sobihin").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SecretNotes").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("BodyColor").ToString & Space(1)).Replace(vbTab, Space(1)) & _
                                 ""
                        P_GetTransCustomerCar = RtnStr
                    ' Field set 4 gives the same 17 values as set 1, then OwnerName, OwnerAddress,
                    ' OperaterName and OperaterAddress, for 21 in all.
                    Case 4
                        StrTransWork1 = Trim(PllCnRs("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork2 = Trim(PllCnRs("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork3 = Trim(PllCnRs("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1))
                        ' From DateShaken onward, inner tabs are removed instead of being turned
                        ' into spaces. So "A<tab>B" gives "AB" in those six values, but "A B" in
                        ' the earlier ones.
                        RtnStr = StrTransWork1 & vbTab & _
                                 StrTransWork2 & vbTab & _
                                 StrTransWork3 & vbTab & _
                                 Trim(PllCnRs("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateShaken").ToString & Space(1)).Replace(vbTab, "") & vbTab & _
                                 Trim(PllCnRs("SokoKyori").ToString & Space(1)).Replace(vbTab, "") & vbTab & _
                                 Trim(PllCnRs("OwnerName").ToString & Space(1)).Replace(vbTab, "") & vbTab & _
                                 Trim(PllCnRs("OwnerAddress").ToString & Space(1)).Replace(vbTab, "") & vbTab & _
                                 Trim(PllCnRs("OperaterName").ToString & Space(1)).Replace(vbTab, "") & vbTab & _
                                 Trim(PllCnRs("OperaterAddress").ToString & Space(1)).Replace(vbTab, "")
                        P_GetTransCustomerCar = RtnStr
                    ' Field set 5 gives 23 values: the 17 of set 1, then CustomerCd, JikaJigyoKbn,
                    ' JidoshaShubetsu, Youto, the raw ShataiKeijo, and last the text looked up
                    ' from it.
                    Case 5
                        '車輌形状 → Replace処理追加 2016/05/01
                        If IsNumeric(Trim(PllCnRs("ShataiKeijo").ToString & "")) = True Then
                            ' A numeric ShataiKeijo is converted with CInt and passed to
                            ' P_GetTransTblMfCarEtc with the fixed arguments 3100 and 0, and the
                            ' result becomes the last value. A numeric string outside the Integer
                            ' range makes CInt throw, which ends in the Catch with "" returned.
                            StrTransWork3 = CStr(P_GetTransTblMfCarEtc(3100, CInt(Trim(PllCnRs("ShataiKeijo").ToString & "")), 0))
                        Else
                            ' An empty or non-numeric ShataiKeijo gives an empty last value. The
                            ' tab before it is still written, so the value count stays at 23.
                            StrTransWork3 = ""
                        End If
                        StrTransWork1 = Trim(PllCnRs("KatashikiNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        StrTransWork2 = Trim(PllCnRs("RuibetsuNo").ToString & Space(1)).Replace(vbTab, Space(1))
                        ' The looked-up text gets the same tab-to-space replacement as the row
                        ' values, but it is not trimmed.
                        RtnStr = StrTransWork1 & vbTab & _
                                 StrTransWork2 & vbTab & _
                                 Trim(PllCnRs("RikuunKyoku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum1").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateKigo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("NumPlateNum2").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateToroku").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenGengo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenNen").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShonenTuki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarName").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CarKindNm").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShadaiBango").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Katashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("GendokiKatashiki").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("DateShaken").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("SokoKyori").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("CustomerCd").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JikaJigyoKbn").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("JidoshaShubetsu").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("Youto").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 Trim(PllCnRs("ShataiKeijo").ToString & Space(1)).Replace(vbTab, Space(1)) & vbTab & _
                                 StrTransWork3.Replace(vbTab, Space(1))
                        P_GetTransCustomerCar = RtnStr
                    ' Any other number, such as 0 or 6, returns "" even though the query already
                    ' ran. The reader and connection are still released below.
                    Case Else
                        P_GetTransCustomerCar = ""
                End Select
            End If
        Catch ex As Exception
            ' Each case assigns the function result as its last statement, so an exception partway
            ' through a case leaves the result as "". The message adds the function name on a
            ' second line.
            ErrMsg = ex.Message.ToString & vbNewLine & "P_GetTransCustomerCar"
            StrMsgText = ErrMsg
            IntMsgBtn = 1
            S_MsgBox(StrMsgText, "S", IntMsgBtn)
        End Try

        ' Runs after both the success path and the Catch. The reader is closed before the
        ' connection is released, and the Nothing check covers an ExecuteReader that threw.
        If PllCnRs IsNot Nothing Then PllCnRs.Close()
        ' The command always exists at this point, because the only exit before its creation
        ' returns early.
        SelectCommand.Dispose()

        ' Closes the read-only connection only when this call opened it. A connection that was
        ' already open, for example one kept open across several lookups by a caller, stays open.
        If BlnPubOpenModeDataRoOpen = True Then
            S_JetMdbCloseDataMdbRO()
        End If

    End Function
End Module
