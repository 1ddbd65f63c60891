' Converts customer, group, stock-movement and premium codes into report text by reading single
' records through OleDb. The sources are the data database, its read-only connection or the first
' temporary database. Each function checks its input, then opens the database it needs only when
' the relevant public open flags show it closed. It records that in a local flag so it closes only
' what it opened itself. Every query reads just the first matching row, and a missing row leaves
' the default result (empty string, False or zero). Errors raised while reading fields are shown
' with S_MsgBox rather than rethrown.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Math

Partial Module MjComTranslator

    '変換関数（宛名印刷用データ）
    '機能　 TblMfCustomerより指定顧客コードに対応した宛名印刷用データを編集して返す
    '戻り値  宛名印刷用データ（改行区切り）
    '機能説明 返されるデータは、異常値等の場合Emptyが返ります
    '引数　1.顧客コード
    '　　　2.1行の最大文字数
    '　　　3.顧客コード出力有無

    Public Function P_GetTransMakeDataForReportCstRpt12(ByVal InIntCustomerCd As Integer _
                                                      , ByVal InIntMaxLength As Integer _
                                                       , ByVal InBlnCodeUmu As Boolean) As String

        ' True only when this call opened the data database itself; it decides whether
        ' S_JetMdbCloseDataMdb runs before returning.
        Dim BlnLocalCnMode As Boolean
        Dim CmdCom As OleDbCommand
        Dim DRCom As OleDbDataReader
        Dim StrSql As String
        Dim StrWhere As String
        Dim StrFrom As String
        Dim IntCnt As Integer
        ' Eleven slots, indexes 0 to 10, one per output line: 0 and 1 stay blank, 2 is the postal
        ' code, 3 to 5 the address, 6 to 9 the addressee and 10 the optional customer code.
        Dim strPrintData(10) As String
        Dim printData As String = ""

        '引数が不正な場合は戻り値=Empty
        If Not IsNumeric(Trim(CStr(InIntCustomerCd) & Space(1))) Then
            ' A rejected argument or a failed open returns the empty string, not eleven blank
            ' lines.
            Return printData
        End If
        ' Every slot starts as an empty string; the branches below fill only the lines they need.
        For IntCnt = 0 To UBound(strPrintData)
            strPrintData(IntCnt) = ""
        Next
        '２　＞ データベース未オープンの場合オープンする
        If PubBlnOpenModeData = True Then
        Else
            '参照モードでない場合
            If PubBlnOpenModeDataRo = False Then
                ' Opens the writable data database only when neither the data flag nor the
                ' read-only flag is set; if only the read-only flag is set, nothing is opened and
                ' the local flag stays False.
                If Not P_JetMdbOpenDataMDB() Then
                    S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    Return printData
                End If
                BlnLocalCnMode = True
            End If
        End If

        ' Of these fields only the address parts, PostNo, CityCd, KbnCustomer, CutomerName,
        ' CustomerGroupName and CustomerStaffName are used below.
        StrSql = "SELECT "
        StrSql = StrSql & "TblMfCustomer.CustomerCd, "
        StrSql = StrSql & "TblMfCustomer.CutomerName, "
        StrSql = StrSql & "TblMfCustomer.CustomerGroupName, "
        StrSql = StrSql & "TblMfCustomer.CustomerStaffName, "
        StrSql = StrSql & "TblMfCustomer.CityCd, "
        StrSql = StrSql & "TblMfCustomer.PostNo, "
        StrSql = StrSql & "TblMfCustomer.PrefName, "
        StrSql = StrSql & "TblMfCustomer.CityName, "
        StrSql = StrSql & "TblMfCustomer.ChoikiName,"
        StrSql = StrSql & "TblMfCustomer.Banchi, "
        StrSql = StrSql & "TblMfCustomer.BuillName, "
        StrSql = StrSql & "TblMfCustomer.RoomNo, "
        StrSql = StrSql & "TblMfCustomer.TelNo, "
        StrSql = StrSql & "TblMfCustomer.Tel_FaxNo, "
        StrSql = StrSql & "TblMfCustomer.Tel_CellNo, "
        StrSql = StrSql & "TblMfCustomer.StaffCd, "
        StrSql = StrSql & PubCnViewViewMfCarEtc5Staff & ".Name1"
        StrSql = StrSql & ", TblMfCustomer.E_MailKbn"
        StrSql = StrSql & ", TblMfCustomer.E_MailCellKbn"
        StrSql = StrSql & ", TblMfCustomer.CustomerKana"
        StrSql = StrSql & ", TblMfCustomer.CustomerBD"
        StrSql = StrSql & ", TblMfCustomer.Tel_InSideNo"
        StrSql = StrSql & ", TblMfCustomer.WorkCompany"
        StrSql = StrSql & ", TblMfCustomer.WorkPlace"
        StrSql = StrSql & ", TblMfCustomer.WorkTel"
        StrSql = StrSql & ", TblMfCustomer.E_Mail1"
        StrSql = StrSql & ", TblMfCustomer.E_Mail2"
        StrSql = StrSql & ", TblMfCustomer.E_MailCell1"
        StrSql = StrSql & ", TblMfCustomer.E_MailCell2"
        StrSql = StrSql & ", TblMfCustomer.Notes"
        StrSql = StrSql & ", TblMfCustomer.NotesSecret"
        StrSql = StrSql & ", " & PubCnViewViewMfCommon15KbnTraide & ".DTL_NM as TorihikiKbnName"
        StrSql = StrSql & ", " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_NM as CustomerKbnName "
        StrSql = StrSql & ", TblMfCustomer.KbnCustomer"
        StrSql = StrSql & ", TblMfCustomer.DeleteFlg "

        ' The nested LEFT JOINs keep the customer row even when the branch, staff, billing
        ' customer or either code view has no match; the two code views are matched on CINT of the
        ' stored kind fields.
        StrFrom = "FROM ((((TblMfCustomer LEFT JOIN TblMfBlanch ON "
        StrFrom = StrFrom & "TblMfCustomer.BlanchNo = TblMfBlanch.BlanchNo)"
        StrFrom = StrFrom & " LEFT JOIN " & PubCnViewViewMfCarEtc5Staff & " ON "
        StrFrom = StrFrom & "TblMfCustomer.StaffCd = " & PubCnViewViewMfCarEtc5Staff & ".DtlKey)"
        StrFrom = StrFrom & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON TblMfCustomer.BillingCd = TblMfCustomer_1.CustomerCd)"
        StrFrom = StrFrom & " LEFT JOIN " & PubCnViewViewMfCommon15KbnTraide & " ON "
        StrFrom = StrFrom & "CINT(TblMfCustomer.KbnTraide) = " & PubCnViewViewMfCommon15KbnTraide & ".DTL_CD)"
        StrFrom = StrFrom & " LEFT JOIN " & PubCnViewViewMfCommon16KbnCustomer & " ON "
        StrFrom = StrFrom & "CINT(TblMfCustomer.KbnCustomer) = " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_CD "

        ' The customer code is an Integer, so it goes into the condition as plain digits without
        ' quotes.
        StrWhere = "WHERE (TblMfCustomer.CustomerCd=" & CStr(InIntCustomerCd) & ") "


        StrSql = StrSql & StrFrom & StrWhere
        'レコードアクセス
        CmdCom = New OleDbCommand(StrSql, PubCnDat)
        ' The reader is created before the Try, so an exception from running the query reaches the
        ' caller instead of the message box.
        DRCom = CmdCom.ExecuteReader

        Try
            ' Only the first row is read. With no row, slots 1 to 9 stay empty and the result is
            ' ten line breaks followed by slot 10.
            DRCom.Read()
            If DRCom.HasRows = True Then

                strPrintData(1) = ""
                ' Slot 2 is the postal mark followed by PostNo as returned by P_GetPostNoFormat.
                strPrintData(2) = "〒" & P_GetPostNoFormat(DRCom("PostNo").ToString() & "")

                ' Prefecture and city text comes from P_GetTransPostNoPrefCityNm for the postal
                ' and city codes; when that is blank, the stored PrefName and CityName are joined
                ' instead.
                Dim strPrefName As String = P_GetTransPostNoPrefCityNm(DRCom("PostNo").ToString() & "", DRCom("CityCd").ToString & "", 1)
                Dim strRowPrefName, strRowChoiki As String

                'PrefName,CityNameを結合
                If Trim(strPrefName & "") <> "" Then
                    strRowPrefName = strPrefName
                Else
                    strRowPrefName = DRCom("PrefName").ToString() & DRCom("CityName").ToString()
                End If

                'ChoikiName,Banchiを結合
                strRowChoiki = DRCom("ChoikiName").ToString() & Space(1) & DRCom("Banchi").ToString()

                'PrefName,CityName,ChoikiName,Banchiの編集データが最大文字数を超える場合、3行に編集しなおす
                If (strRowPrefName & strRowChoiki).Length <= InIntMaxLength Then

                    ' With a maximum of 20, prefecture and city text of 8 characters plus town and
                    ' lot text of 10 makes 18, which fits, so both share slot 3 and the building
                    ' line takes slot 4.
                    strPrintData(3) = strRowPrefName & strRowChoiki
                    ' The building line gets two full-width spaces in front only if its length is
                    ' at most the maximum minus 2; with empty BuillName and RoomNo it still holds
                    ' the joining space.
                    If (DRCom("BuillName").ToString() & Space(1) & DRCom("RoomNo").ToString()).Length <= (InIntMaxLength - 2) Then
                        strPrintData(4) = StrConv(Space(2), vbWide) & DRCom("BuillName").ToString() & Space(1) & DRCom("RoomNo").ToString()
                    Else
                        strPrintData(4) = DRCom("BuillName").ToString() & Space(1) & DRCom("RoomNo").ToString()
                    End If

                Else
                    ' With 14 and 14 characters the total of 28 exceeds 20, so prefecture and city
                    ' take slot 3, town and lot slot 4 and the building slot 5, the last two
                    ' indented when they fit.
                    strPrintData(3) = strRowPrefName
                    strPrintData(4) = strRowChoiki
                    If strPrintData(4).Length <= (InIntMaxLength - 2) Then
                        strPrintData(4) = StrConv(Space(2), vbWide) + strPrintData(4)
                    End If
                    strPrintData(5) = DRCom("BuillName").ToString() & Space(1) & DRCom("RoomNo").ToString()
                    If strPrintData(5).Length <= (InIntMaxLength - 2) Then
                        strPrintData(5) = StrConv(Space(2), vbWide) + strPrintData(5)
                    End If
                End If

                '顧客区分=1 の場合
                If DRCom("KbnCustomer").ToString = "1" Then
                    ' Customer kind 1 gets a single line in slot 7: the customer name, three
                    ' spaces and 様, indented by four full-width spaces when its length is at most
                    ' the maximum minus 4.
                    strPrintData(6) = ""
                    strPrintData(7) = DRCom("CutomerName").ToString() + Space(3) + "様"
                    If strPrintData(7).Length <= (InIntMaxLength - 4) Then
                        strPrintData(7) = StrConv(Space(4), vbWide) & strPrintData(7)
                    End If
                    strPrintData(8) = ""
                    strPrintData(9) = ""
                ElseIf Trim(DRCom("CutomerName").ToString() & "") <> "" Then
                    If Trim(DRCom("CustomerGroupName").ToString() & "") <> "" Then
                        If Trim(DRCom("CustomerStaffName").ToString() & "") <> "" Then
                            ' With name, group and staff all present, the name goes in slot 6
                            ' unindented, the group in slot 7 with a two-space indent, and the
                            ' staff with 様 in slot 8 with a four-space indent.
                            strPrintData(6) = DRCom("CutomerName").ToString() & ""
                            strPrintData(7) = DRCom("CustomerGroupName").ToString() & ""
                            If strPrintData(7).Length <= (InIntMaxLength - 2) Then
                                strPrintData(7) = StrConv(Space(2), vbWide) & strPrintData(7)
                            End If
                            strPrintData(8) = DRCom("CustomerStaffName").ToString() + Space(3) + "様"
                            If strPrintData(8).Length <= (InIntMaxLength - 4) Then
                                strPrintData(8) = StrConv(Space(4), vbWide) & strPrintData(8)
                            End If
                            strPrintData(9) = ""
                        Else
                            ' Without a staff name the group line ends with 御中, the honorific for
                            ' an organisation, and gets the two-space indent rather than four.
                            strPrintData(6) = ""
                            strPrintData(7) = DRCom("CutomerName").ToString()
                            strPrintData(8) = DRCom("CustomerGroupName").ToString() + Space(3) + "御中"
                            If strPrintData(8).Length <= (InIntMaxLength - 2) Then
                                strPrintData(8) = StrConv(Space(2), vbWide) & strPrintData(8)
                            End If
                            strPrintData(9) = ""
                        End If
                    Else
                        If Trim(DRCom("CustomerStaffName").ToString() & "") <> "" Then
                            strPrintData(6) = ""
                            ' With name and staff only, the name sits in slot 7 and the staff line
                            ' with 様 in slot 8.
                            strPrintData(7) = DRCom("CutomerName").ToString()
                            strPrintData(8) = DRCom("CustomerStaffName").ToString() + Space(3) + "様"
                            If strPrintData(8).Length <= (InIntMaxLength - 4) Then
                                strPrintData(8) = StrConv(Space(4), vbWide) & strPrintData(8)
                            End If
                            strPrintData(9) = ""
                        Else
                            strPrintData(6) = ""
                            ' When only the customer name is present, it becomes the 御中 line in
                            ' slot 7.
                            strPrintData(7) = DRCom("CutomerName").ToString() + Space(3) + "御中"
                            If strPrintData(7).Length <= (InIntMaxLength - 4) Then
                                strPrintData(7) = StrConv(Space(4), vbWide) & strPrintData(7)
                            End If
                            strPrintData(8) = ""
                            strPrintData(9) = ""
                        End If
                    End If
                Else
                    ' Without a customer name, the group name, if any, moves up to slot 7 in place
                    ' of the customer name.
                    If Trim(DRCom("CustomerGroupName").ToString() & "") <> "" Then
                        If Trim(DRCom("CustomerStaffName").ToString() & "") <> "" Then
                            strPrintData(6) = ""
                            strPrintData(7) = DRCom("CustomerGroupName").ToString()
                            strPrintData(8) = DRCom("CustomerStaffName").ToString() + Space(3) + "様"
                            If strPrintData(8).Length <= (InIntMaxLength - 4) Then
                                strPrintData(8) = StrConv(Space(4), vbWide) & strPrintData(8)
                            End If
                            strPrintData(9) = ""
                        Else
                            strPrintData(6) = ""
                            strPrintData(7) = DRCom("CustomerGroupName").ToString() + Space(3) + "御中"
                            If strPrintData(7).Length <= (InIntMaxLength - 4) Then
                                strPrintData(7) = StrConv(Space(4), vbWide) & strPrintData(7)
                            End If
                            strPrintData(8) = ""
                            strPrintData(9) = ""
                        End If
                    Else
                        ' With a staff name only, slot 7 stays blank and the 様 line sits in slot
                        ' 8; with none of the three names, slots 6 to 9 are all blank.
                        If Trim(DRCom("CustomerStaffName").ToString() & "") <> "" Then
                            strPrintData(6) = ""
                            strPrintData(7) = ""
                            strPrintData(8) = DRCom("CustomerStaffName").ToString() + Space(3) + "様"
                            If strPrintData(8).Length <= (InIntMaxLength - 4) Then
                                strPrintData(8) = StrConv(Space(4), vbWide) & strPrintData(8)
                            End If
                            strPrintData(9) = ""
                        Else
                            strPrintData(6) = ""
                            strPrintData(7) = ""
                            strPrintData(8) = ""
                            strPrintData(9) = ""
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' Read errors are reported and swallowed; the lines already filled are still joined
            ' and returned.
            S_MsgBox(ex.Message.ToString & vbCrLf & _
                        "P_MakeTmpMfCustomerA4 Error", "S", 1)
        End Try

        ' The reader is closed here, after the Try, whether or not reading failed.
        DRCom.Close()
        CmdCom.Dispose()

        If InBlnCodeUmu = True Then
            ' The code is padded on the left with twice the maximum in spaces, and
            ' P_GetStringRight is asked for twice the maximum minus 1 characters; with a maximum
            ' of 20 and code 123 it receives 40 spaces plus 123 and a width of 39.
            strPrintData(10) = P_GetStringRight(Space(InIntMaxLength * 2) & InIntCustomerCd.ToString & "", (InIntMaxLength * 2) - 1)
        Else

            strPrintData(10) = ""
        End If

        ' Joins slots 0 to 10 with CRLF between them and none after the last, giving exactly
        ' eleven lines.
        For IntCnt = 0 To UBound(strPrintData)

            If UBound(strPrintData) = IntCnt Then
                printData = printData & strPrintData(IntCnt) & ""
            Else
                printData = printData & strPrintData(IntCnt) & vbCrLf
            End If

        Next
        ' Closes only a database this call opened, leaving a caller's open connection in place.
        If BlnLocalCnMode = True Then
            Call S_JetMdbCloseDataMdb()
        End If

        Return printData

    End Function

    '機能　 TblMfZaikoNyuShuKbnより指定コードに対応した入出庫区分名を返す
    '戻り値  入出庫区分名
    '機能説明 1.返される区分名は、異常値等の場合Emptyが返ります
    '　　　　 2.区分名の後に()をつけて備考内容返す
    '引数　1.在庫入出庫区分コード
    '　　　2.取得フィールド制御()
    '           1:入出庫区分名のみ
    '　　　　　 2:備考のみ
    '　　　　　 3:入出庫区分名（備考)
    '備考　1.取得フィールドが3.の場合、備考が空でも()をつけて返します

    Public Function P_GetTransTblMfZaikoNyuShuKbn(ByVal InStrIndex As String _
                                                     , ByVal InIntGetField As Integer) As String

        'データベースオープンモード(True：本関数でオープン)
        Dim BlnLocalCnMode As Boolean
        Dim CmdCom As OleDbCommand
        Dim DRCom As OleDbDataReader
        Dim StrSql As String
        Dim StrWhere As String
        Dim StrFrom As String

        ' Empty is the result for a bad index, a failed open, a missing row, or a field selector
        ' other than 1, 2 or 3.
        P_GetTransTblMfZaikoNyuShuKbn = ""

        '引数が不正な場合は戻り値=Empty
        '２　＞ データベース未オープンの場合オープンする
        '３　＞ AS レコードセットオブジェクト生成
        '　　　 SQL文の組立て　（ＱＵＥＲＹ文字列生成）

        If Not IsNumeric(Trim(InStrIndex & Space(1))) Then
            ' A space is appended before Trim, so a Nothing index becomes an empty string, which
            ' IsNumeric rejects.
            Exit Function
        End If

        BlnLocalCnMode = False

        '２　＞ データベース未オープンの場合オープンする
        If PubBlnOpenModeDataRo = False Then
            ' Opens the read-only data database when it is not already flagged open, and records
            ' that it must be closed at the end.
            If Not P_JetMdbOpenDataMDBRO(True) Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnLocalCnMode = True
        End If

        '３　＞ AS レコードセットオブジェクト生成
        StrFrom = "SELECT TblMfZaikoNyuShuKbn.* "
        ' StrFrom holds the SELECT and StrSql the FROM; they are joined in that order below.
        StrSql = "FROM TblMfZaikoNyuShuKbn "
        StrWhere = "WHERE ("
        ' CInt rounds a decimal index to the nearest integer with halves going to even, so 2.5
        ' looks up IdKey 2 and 3.5 looks up IdKey 4.
        StrWhere = StrWhere & "TblMfZaikoNyuShuKbn.IdKey=" & CInt(InStrIndex.ToString) & ""
        StrWhere = StrWhere & ") "

        StrSql = StrFrom & StrSql & StrWhere
        'レコードアクセス
        CmdCom = New OleDbCommand(StrSql, PubCnDatRo)
        DRCom = CmdCom.ExecuteReader

        Try
            DRCom.Read()
            If DRCom.HasRows = True Then
                Select Case InIntGetField
                    Case 1
                        P_GetTransTblMfZaikoNyuShuKbn = DRCom("NyuShukkoName").ToString()
                    Case 2
                        P_GetTransTblMfZaikoNyuShuKbn = DRCom("Notes").ToString()

                    Case 3
                        ' Selector 3 always adds the brackets, so a row with empty Notes yields
                        ' the name followed by ().
                        P_GetTransTblMfZaikoNyuShuKbn = DRCom("NyuShukkoName").ToString() & "(" & DRCom("Notes").ToString() & ")"
                End Select
            End If
        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & _
                            "P_GetTransTblMfZaikoNyuShuKbn", "S", 1)
        End Try

        DRCom.Close()
        CmdCom.Dispose()

        If BlnLocalCnMode = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '変換関数（String）
    '機能　 TblMfGrp1/TblMfGrp2より指定キーに対応したデータを返す
    '戻り値  グループ名またはグループキー
    '機能説明 返されるデータは、異常値等の場合Emptyが返ります
    '引数　1.グループ種別（1:TblMfGrp1, それ以外:TblMfGrp2）
    '　　　2.出力種別（グループ種別1の場合 2:グループキー, それ以外:グループ名）
    '　　　3.グループキーまたはグループ名
    '
    '条件　１．データベース未オープンの場合は本関数にてオープンする

    Public Function P_GetTransTblMfGrp(ByVal InIntGrpType As Integer _
                                       , ByVal InIntGrp1OutType As Integer _
                                       , ByVal InStrIndex As String) As String


        ' Empty is the result for a blank key, a failed open, no matching row and any exception.
        P_GetTransTblMfGrp = ""

        If Trim(InStrIndex & "") = "" Then
            Exit Function
        End If

        Dim BlnLocalCnMode As Boolean = False

        '２　＞ データベース未オープンの場合オープンする
        If PubBlnOpenModeDataRo = False Then
            If Not P_JetMdbOpenDataMDBRO(True) Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)

                Exit Function
            End If
            BlnLocalCnMode = True
        End If

        Dim StrTable As String
        Dim StrFrom As String
        Dim StrSql As String
        Dim StrWhere As String
        ' Stays Nothing for a lookup by key; a non-Nothing value is what makes the query parameter
        ' get added.
        Dim StrGrpName As String = Nothing
        Dim CmdCom As OleDbCommand
        Dim DRCom As OleDbDataReader

        'SQL文の組み立て
        If InIntGrpType = 1 Then
            ' For the first group table a numeric key is matched on Grp1Key and anything else on
            ' GrpName; for example 5 looks up key 5.
            StrTable = "TblMfGrp1"
            If Not IsNumeric(Trim(InStrIndex & "")) Then
                StrWhere = "WHERE GrpName = ? "
                StrGrpName = InStrIndex
            Else
                StrWhere = "WHERE Grp1Key = " & CInt(Trim(InStrIndex & "")) & " "
            End If
        Else
            StrTable = "TblMfGrp2"
            ' The second group table is always searched by name, even for numeric text.
            StrWhere = "WHERE GrpName = ? "
            StrGrpName = InStrIndex
        End If

        StrFrom = "SELECT " & StrTable & ".* "
        StrSql = "FROM " & StrTable & " "

        StrSql = StrFrom & StrSql & StrWhere

        Try
            'レコードアクセス
            CmdCom = New OleDbCommand(StrSql, PubCnDatRo)
            If StrGrpName IsNot Nothing Then
                ' OleDb binds ? placeholders by position, so the parameter name is not used; the
                ' group name travels as a parameter rather than inside the SQL text.
                CmdCom.Parameters.AddWithValue("?", StrGrpName)
            End If
            DRCom = CmdCom.ExecuteReader

            DRCom.Read()
            If DRCom.HasRows = True Then

                ' Only group type 1 with output type 2 returns the key, so a name passed with
                ' those values converts to its key. Every other combination returns the trimmed
                ' GrpName.
                If InIntGrpType = 1 And InIntGrp1OutType = 2 Then
                    P_GetTransTblMfGrp = Trim(DRCom("Grp1Key").ToString() & "")
                Else
                    P_GetTransTblMfGrp = Trim(DRCom("GrpName").ToString() & "")
                End If
            End If
            DRCom.Close()
            CmdCom.Dispose()

        Catch ex As Exception

            S_MsgBox(ex.Message.ToString & vbCrLf & _
                            "P_GetTransTblMfGrp", "S", 1)

        End Try

        If BlnLocalCnMode = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

    End Function

    '変換関数（String/Variant）
    '機能　 TmpRptDtOrderLineから金額レコードを取得する
    '戻り値  success = True
    '        False = Empty, ""
    '機能説明 引き当て金額情報処理
    '引数　1.出力配列
    '
    '条件　１．データベースのオープンは本関数にて行う
    '　　　２．指定コードに対するチェックを行わない

    Public Function P_GetTransTmp1TmpRptDtOrderLineforRptDtOrderLineC(ByRef OutStrTbl() As String) As Boolean


        Dim BlnLocalCnMode As Boolean           'データベースオープンモード
        Dim BlnFuncSucces As Boolean            '関数戻り値
        Dim StrFrom As String                   'FROM句生成バッファ
        Dim StrWhere As String                  'WHERE句生成バッファ
        Dim StrSql As String                    'SQL生成バッファ
        Dim CmdCom As OleDbCommand              'データレコードセットオブジェクト
        Dim DRCom As OleDbDataReader            'データリーダー

        ' The result stays False unless a matching row was read and formatted without error.
        P_GetTransTmp1TmpRptDtOrderLineforRptDtOrderLineC = False   '戻り値の初期化
        BlnFuncSucces = False                                       'データ取り込み成功フラグの初期化
        BlnLocalCnMode = False                                      'データベースオープンモードの初期化

        '２　＞ データベース未オープンの場合オープンする
        If PubBlnOpenModeTemp1 = False Then
            ' Uses the first temporary database through PubCnectTemp1, opening it here only if its
            ' flag shows it closed.
            If Not P_JetMdbOpenTempMdb1() Then
                S_MsgBox("TEMP1データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnLocalCnMode = True           'データベースのオープンをローカルとする
        End If

        StrFrom = "SELECT * "
        StrSql = "FROM TmpRptDtOrderLine "
        ' Only rows with both YobiMoney5 and SortID equal to 0 qualify, and just the first one
        ' returned is used; no ORDER BY is given.
        StrWhere = "WHERE(TmpRptDtOrderLine.YobiMoney5 = 0) AND (TmpRptDtOrderLine.SortID = 0) "
        StrSql = StrFrom & StrSql & StrWhere

        '３　＞ AS レコードセットオブジェクト生成
        Try
            CmdCom = New OleDbCommand(StrSql, PubCnectTemp1)        'オブジェクト生成
            DRCom = CmdCom.ExecuteReader                            'データ読み込み
            '
            '４　＞ レコードのデータ項目を変数に読み込んでいく
            '
            DRCom.Read()
            If DRCom.HasRows = True Then                                                        'データがある場合
                ' Because the array is ByRef, ReDim replaces the caller's array with six fresh
                ' slots; with no row the caller's array is left untouched.
                ReDim OutStrTbl(5)                                                              '戻り値配列の初期化
                ' Slots run 0 TotalGokeiGaku, 1 TotalZeinukiGaku, 2 TotalGenka, 3 YobiMoney1, 4
                ' ArariTotal, 5 OrderNo. Each numeric value is passed to P_NumFormatVB with the
                ' #,### pattern; otherwise, as with a Null field, the slot stays empty.
                If IsNumeric(Trim(DRCom("TotalGokeiGaku").ToString() & "")) Then                '売上金額合計
                    OutStrTbl(0) = P_NumFormatVB(Trim(DRCom("TotalGokeiGaku").ToString() & ""), "#,###")
                Else
                    OutStrTbl(0) = ""
                End If
                If IsNumeric(Trim(DRCom("TotalZeinukiGaku").ToString() & "")) Then              '売上金額(税抜き)
                    OutStrTbl(1) = P_NumFormatVB(Trim(DRCom("TotalZeinukiGaku").ToString() & ""), "#,###")
                Else
                    OutStrTbl(1) = ""
                End If
                If IsNumeric(Trim(DRCom("TotalGenka").ToString() & "")) Then                    '原価優先金額
                    OutStrTbl(2) = P_NumFormatVB(Trim(DRCom("TotalGenka").ToString() & ""), "#,###")
                Else
                    OutStrTbl(2) = ""
                End If
                If IsNumeric(Trim(DRCom("YobiMoney1").ToString() & "")) Then                    '粗利見込額
                    OutStrTbl(3) = P_NumFormatVB(Trim(DRCom("YobiMoney1").ToString() & ""), "#,###")
                Else
                    OutStrTbl(3) = ""
                End If
                If IsNumeric(Trim(DRCom("ArariTotal").ToString() & "")) Then                    '粗利合計
                    OutStrTbl(4) = P_NumFormatVB(Trim(DRCom("ArariTotal").ToString() & ""), "#,###")
                Else
                    OutStrTbl(4) = ""
                End If
                ' OrderNo goes through the same thousands pattern as the amounts.
                If IsNumeric(Trim(DRCom("OrderNo").ToString() & "")) Then                       '受注番号
                    OutStrTbl(5) = P_NumFormatVB(Trim(DRCom("OrderNo").ToString() & ""), "#,###")
                Else
                    OutStrTbl(5) = ""
                End If
                BlnFuncSucces = True
            End If
            DRCom.Close()
            CmdCom.Dispose()
        Catch ex As Exception
            S_MsgBox(ex.Message.ToString & vbCrLf & _
                            "P_GetTransTmp1TmpRptDtOrderLineforRptDtOrderLineC", "S", 1)
        End Try
        If BlnLocalCnMode = True Then
            Call S_JetMdbCloseTempMdb1()
        End If
        P_GetTransTmp1TmpRptDtOrderLineforRptDtOrderLineC = BlnFuncSucces                   '戻り値の設定
    End Function

    '変換関数（String/Variant）
    '機能　 指定テーブルから車種キー・月数キーに対応した保険料を返す
    '戻り値  success = True
    '        False = Empty, ""
    '機能説明 保険料取得処理
    '引数　1.対象テーブル名
    '　　　2.車種キー
    '　　　3.月数キー
    '　　　4.保険料（出力）
    '
    '条件　１．データベース未オープンの場合は本関数にてオープンする

    Public Function P_GetTransTblMfJibaisekiData(ByVal InStrTaergetTable As String _
                                            , ByVal InStrShashuKey As String _
                                            , ByVal InStrMonthKey As Integer _
                                            , ByRef OutDblHokenryo As Double) As Boolean

        Dim BlnLocalCnMode As Boolean           'データベースオープンモード
        Dim BlnFuncSucces As Boolean            '関数戻り値
        Dim StrFrom As String                   'FROM句生成バッファ
        Dim StrWhere As String                  'WHERE句生成バッファ
        Dim StrSql As String                    'SQL生成バッファ
        Dim CmdCom As OleDbCommand              'データレコードセットオブジェクト
        Dim DRCom As OleDbDataReader            'データリーダー

        ' The premium output is reset to 0 right after this, so every early exit hands the caller
        ' 0 together with False.
        P_GetTransTblMfJibaisekiData = False    '戻り値の初期化
        BlnFuncSucces = False                   'データ取り込み成功フラグの初期化
        OutDblHokenryo = 0                      '保険料初期化

        ' A blank table name, a non-numeric vehicle key or a non-numeric month key ends the call
        ' before any database work.
        If Trim(InStrTaergetTable & "") = "" Then
            Exit Function
        End If

        If Not IsNumeric(Trim(InStrShashuKey & "")) Then
            Exit Function
        End If

        If Not IsNumeric(Trim(CStr(InStrMonthKey) & "")) Then
            Exit Function
        End If


        BlnLocalCnMode = False                  'データベースオープンモードの初期化

        '２　＞ データベース未オープンの場合オープンする
        If PubBlnOpenModeDataRo = False Then
            If Not P_JetMdbOpenDataMDBRO(True) Then
                S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnLocalCnMode = True           'データベースのオープンをローカルとする
        End If

        ' The caller's table name is placed directly in SELECT and FROM, so it must name a table
        ' holding JibasekiShashuKey, MonthKey and Hokenryo.
        StrFrom = "SELECT " & InStrTaergetTable & ".* "
        StrSql = "FROM " & InStrTaergetTable & " "
        ' Both keys go in as trimmed text without quotes; vehicle key 3 and month key 12 give
        ' (JibasekiShashuKey = 3) AND (MonthKey=12).
        StrWhere = "WHERE (JibasekiShashuKey = " & Trim(InStrShashuKey & "") & _
                    ") AND (MonthKey=" & Trim(CStr(InStrMonthKey) & "") & ") "
        StrSql = StrFrom & StrSql & StrWhere

        '３　＞ AS レコードセットオブジェクト生成
        CmdCom = New OleDbCommand(StrSql, PubCnDatRo)            'オブジェクト生成
        DRCom = CmdCom.ExecuteReader                            'データ読み込み
        Try
            '
            '４　＞ レコードのデータ項目を変数に読み込んでいく
            '
            DRCom.Read()
            If DRCom.HasRows = True Then                                                        'データがある場合
                ' A row whose Hokenryo is not numeric still counts as found: the function returns
                ' True with the premium left at 0.
                If IsNumeric(Trim(DRCom("Hokenryo").ToString() & "")) Then                '保険料
                    OutDblHokenryo = CDbl(Trim(DRCom("Hokenryo").ToString() & ""))
                End If
                BlnFuncSucces = True                'データ取り込み成功
            End If
        Catch ex As Exception
            ' The message includes the full SQL text, showing which table and keys were queried.
            S_MsgBox(ex.Message.ToString() & vbCrLf & _
                        "P_GetTransTblMfJibaisekiData strSql=" & StrSql, "S", 1)
        End Try
        DRCom.Close() : CmdCom.Dispose()
        If BlnLocalCnMode = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
        ' True only when a row was found and read without an exception.
        P_GetTransTblMfJibaisekiData = BlnFuncSucces
    End Function

End Module
