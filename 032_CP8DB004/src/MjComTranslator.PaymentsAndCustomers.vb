' Reads payment (入金) rows and customer master rows from the read-only data database through OleDb,
' and returns sums, key lists, field arrays or tab-separated strings. Every function shares one
' pattern. If PubBlnOpenModeDataRo is False it opens the database itself with
' P_JetMdbOpenDataMDBRO and notes this in KeyBlnOpenDB. At the end it closes only what it opened,
' so a caller that already holds PubCnDatRo open keeps it open. The payment functions read the Han
' table when PubIntProductOfKind is 2 and the CP8 table otherwise. Option Strict Off lets the code
' compare and add field strings as numbers without explicit conversion.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator


    '------------------------------------------------------------------------------------
    '   機能        :   請求入金[OUTINDEX] を指定条件で求める
    '   返り値      :
    '   機能説明    :
    '   備考        :
    '                                                         
    '------------------------------------------------------------------------------------
    Function P_GetTransDtUrikakeNyukinSumOutIndex(ByVal InStrCustomerCd As String, ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String, ByVal InStrNyukinPreviousYYYYMMDD As String, ByRef OutStrNyukinDay() As String, ByRef OutIntBlcNo() As Integer, ByRef OutStrNyukinDayDel() As String, ByRef OutIntBlcNoDel() As Integer) As Double

        ' Sums TotalKin for one customer's non-deleted payments and returns it. It also reports
        ' through ByRef arrays the NyukinDay/BlcNo keys of every row it counted, and in the Del
        ' arrays the keys of added rows it left out because they fall after the cut-off day.
        Dim RtnDbl As Double
        Dim IntNyukinCnt As Integer
        Dim IntNyukinDelCnt As Integer
        Dim StrNyukinPreviousYYYYMMDD As String

        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc1 As String
        Dim SqlSrc2 As String
        Dim SqlSrc3 As String
        Dim SqlSrc4 As String
        Dim SqlSrc5 As String
        Dim KeyCmd As OleDbCommand
        Dim KeyRd As OleDbDataReader

        Dim BlnOK As Boolean

        Dim DbZandaka As Double

        RtnDbl = 0
        IntNyukinCnt = 0
        ' The output arrays are used from index 1, and the count doubles as the upper bound. With
        ' no matching rows each array holds only an empty slot 0, so callers can read UBound as
        ' the number of keys.
        ReDim OutStrNyukinDay(IntNyukinCnt)
        ReDim OutIntBlcNo(IntNyukinCnt)

        IntNyukinDelCnt = 0
        ReDim OutStrNyukinDayDel(IntNyukinDelCnt)
        ReDim OutIntBlcNoDel(IntNyukinDelCnt)


        ' Appending a space before Trim turns a Nothing code into "", which IsNumeric rejects. A
        ' non-numeric code returns 0 with the arrays empty and the database untouched.
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            GoTo ExitProc1
        End If

        StrNyukinPreviousYYYYMMDD = InStrNyukinPreviousYYYYMMDD


        '   Openチェック
        KeyBlnOpenDB = False

        ' The database is opened here only when no caller has it open already. On open failure the
        ' function leaves before any query and returns 0.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        SqlSrc3 = "SELECT * "

        If PubIntProductOfKind = 2 Then
            SqlSrc1 = "FROM TblDtUrikakeNyukinHan" & Space(1)
        Else
            SqlSrc1 = "FROM TblDtUrikakeNyukinCP8" & Space(1)
        End If


        ' CInt raises an overflow for numeric codes beyond the Integer range. This call sits
        ' outside the Try, so such a code escapes to the caller.
        SqlSrc5 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ")" & " AND (DeleteFlg ='0')"

        SqlSrc5 = SqlSrc5 & " AND ("
        SqlSrc5 = SqlSrc5 & "("

        '入金日と入金計上年月日が同じか
        SqlSrc5 = SqlSrc5 & "(KasanFlg ='0')"

        ' NyukinDay is compared as text, so the cut-off string must use the same fixed-width date
        ' layout as the stored column for the order to match the calendar order.
        SqlSrc5 = SqlSrc5 & " AND (NyukinDay <='" & Replace(StrNyukinPreviousYYYYMMDD & "", "'", "''") & "')"

        SqlSrc5 = SqlSrc5 & ")"
        SqlSrc5 = SqlSrc5 & " OR"

        ' The second branch takes added rows (KasanFlg '1') booked to the target billing year and
        ' month whatever their NyukinDay. The loop below then splits these by date.
        SqlSrc5 = SqlSrc5 & " ("
        SqlSrc5 = SqlSrc5 & "(KasanFlg ='1')"
        SqlSrc5 = SqlSrc5 & " AND (KasanBillYYYY ='" & Replace(InStrTargetYYYY & "", "'", "''") & "')"
        SqlSrc5 = SqlSrc5 & " AND (KasanBillMM ='" & Replace(InStrTargetMM & "", "'", "''") & "')"
        SqlSrc5 = SqlSrc5 & ")"
        SqlSrc5 = SqlSrc5 & ")"

        '入金日が前月末日以前

        SqlSrc2 = " ORDER BY NyukinDay,BlcNo "

        SqlSrc4 = SqlSrc3 _
                & SqlSrc1 _
                & SqlSrc5 _
                & SqlSrc2

        KeyCmd = New OleDbCommand(SqlSrc4, PubCnDatRo)
        KeyRd = KeyCmd.ExecuteReader

        DbZandaka = 0

        Try
            Do Until KeyRd.Read = False
                ' Rows whose TotalKin is empty or non-numeric are skipped. The comparison with 0
                ' relies on implicit string-to-number conversion, so rows with a zero amount are
                ' skipped too.
                If IsNumeric(Trim(KeyRd("TotalKin").ToString & Space(1))) = True Then
                    If Trim(KeyRd("TotalKin").ToString & Space(1)) <> 0 Then
                        If KeyRd("KasanFlg").ToString = "0" Then
                            BlnOK = True
                        Else
                            ' Only added rows reach this test, because the SQL already limited
                            ' unadded rows to the cut-off. For example, an added row dated one day
                            ' after the cut-off goes to the Del arrays and is not summed.
                            If KeyRd("NyukinDay").ToString <= StrNyukinPreviousYYYYMMDD Then
                                BlnOK = True
                            Else
                                BlnOK = False
                                IntNyukinDelCnt = IntNyukinDelCnt + 1
                                ReDim Preserve OutStrNyukinDayDel(IntNyukinDelCnt)
                                ReDim Preserve OutIntBlcNoDel(IntNyukinDelCnt)
                                OutStrNyukinDayDel(IntNyukinDelCnt) = KeyRd("NyukinDay").ToString
                                OutIntBlcNoDel(IntNyukinDelCnt) = CInt(KeyRd("BlcNo").ToString)
                            End If
                        End If
                        If BlnOK = True Then
                            ' TotalKin arrives as a string and is converted implicitly to Double
                            ' for the addition.
                            DbZandaka = DbZandaka + Trim(KeyRd("TotalKin").ToString & Space(1))
                            IntNyukinCnt = IntNyukinCnt + 1
                            ReDim Preserve OutStrNyukinDay(IntNyukinCnt)
                            ReDim Preserve OutIntBlcNo(IntNyukinCnt)
                            OutStrNyukinDay(IntNyukinCnt) = KeyRd("NyukinDay").ToString
                            OutIntBlcNo(IntNyukinCnt) = CInt(KeyRd("BlcNo").ToString)
                        End If

                    End If
                End If
            Loop
        Catch MyEx As Exception

            Call S_MsgBox(MyEx.Message.ToString & vbCrLf & _
                          "P_GetTransDtUrikakeNyukinSumOutIndexERR", _
                          "S", 1)
        End Try


        ' The reader and command are released after the Try, so this runs whether or not reading
        ' failed.
        KeyRd.Close()
        KeyCmd.Dispose()

        '   OPEN Record Setのとき CloseDbを行う
        If KeyBlnOpenDB = True Then
            S_JetMdbClosePostNoMdb()
        End If

        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        RtnDbl = DbZandaka

' The early exits jump here and skip the close steps; in those paths nothing was opened by this
' function.
ExitProc1:
        Return (RtnDbl)

    End Function
    '------------------------------------------------------------------------------------
    '   機能        :   請求入金 を指定条件でSumを求める
    '   返り値      :
    '   機能説明    :
    '   備考        :   ※Null データがあるとRecCountが正確でないため、Sum関数利用
    '                                                         
    '------------------------------------------------------------------------------------
    Function P_GetTransDtUrikakeNyukinSum(ByVal InStrCustomerCd As String, ByVal InStrTargetYYYY As String, ByVal InStrTargetMM As String) As Double

        ' Returns the customer's unadded payment total up to the last day of the target month,
        ' plus the added payments booked to that billing month. Both parts are summed by
        ' P_GetSumValue, and 0 is returned for a non-numeric code or an open failure.
        Dim RtnDbl As Double
        Dim DbChuseiMaxKanzanDate As String
        Dim DbSum As Double
        Dim DbSumKasan As Double
        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc1 As String
        Dim SqlSrc2 As String
        Dim SqlSrc3 As String

        RtnDbl = 0
        DbSum = 0
        DbSumKasan = 0


        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            GoTo ExitProc1
        End If

        ' Builds the first-of-month string from year and month, takes that month's last day
        ' through P_GetDateFinishDay, and formats it with layout 201. This is the same layout
        ' P_GetTransDtUrikakeNyukinAll uses for NyukinDay.
        DbChuseiMaxKanzanDate = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/01"), 201)

        '   Openチェック
        KeyBlnOpenDB = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        '入金日が年月の最終日付より前

        SqlSrc2 = "SELECT Sum([TotalKin]) AS Result1 "

        If PubIntProductOfKind = 2 Then
            SqlSrc1 = "TblDtUrikakeNyukinHan"
        Else
            SqlSrc1 = "TblDtUrikakeNyukinCP8"
        End If
        ' The first query counts only unadded rows (KasanFlg '0') on or before the month-end day.
        SqlSrc3 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") AND (DeleteFlg ='0')"
        SqlSrc3 = SqlSrc3 & " AND (KasanFlg ='0')"


        '入金日が年月の最終日付より前

        SqlSrc3 = SqlSrc3 & " AND (NyukinDay <='" & DbChuseiMaxKanzanDate & "')"

        DbSum = P_GetSumValue(SqlSrc1, "TotalKin", SqlSrc3)

        '入金に加算された入金日が当月  入金は当月より前か

        SqlSrc3 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") AND (DeleteFlg ='0')"
        SqlSrc3 = SqlSrc3 & " AND (KasanFlg ='1')"

        SqlSrc3 = SqlSrc3 & " AND (KasanBillYYYY ='" & Replace(InStrTargetYYYY & "", "'", "''") & "')"
        SqlSrc3 = SqlSrc3 & " AND (KasanBillMM ='" & Replace(InStrTargetMM & "", "'", "''") & "')"

        DbSumKasan = P_GetSumValue(SqlSrc1, "TotalKin", SqlSrc3)

        '   OPEN Record Setのとき CloseDbを行う
        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        ' The two partial sums are added. If either query finds nothing, its part contributes
        ' whatever P_GetSumValue returns for that case.
        RtnDbl = DbSum + DbSumKasan

ExitProc1:

        Return (RtnDbl)


    End Function

    '------------------------------------------------------------------------------------
    '   機能        :   請求入金 を指定条件でSumを求める
    '   返り値      :
    '   機能説明    :
    '   備考        :   ※Null データがあるとRecCountが正確でないため、Sum関数利用
    '               :   KasanflgByyomikomiが１の場合の請求入金ＳＵＭ
    '                                                         
    '------------------------------------------------------------------------------------
    Function P_GetTransDtUrikakeNyukinMikasanSum(ByVal InStrCustomerCd As String) As Double

        ' Returns the total TotalKin of every non-deleted unadded payment (KasanFlg '0') for the
        ' customer, with no date or billing-month limit. It returns 0 for a non-numeric code or an
        ' open failure.
        Dim RtnDbl As Double

        Dim DbSum As Double

        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc1 As String
        Dim SqlSrc2 As String
        Dim SqlSrc3 As String

        RtnDbl = 0

        DbSum = 0


        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            GoTo ExitProc1
        End If



        '   Openチェック
        KeyBlnOpenDB = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        '入金日が年月の最終日付より前

        SqlSrc2 = "SELECT Sum([TotalKin]) AS Result1 "

        If PubIntProductOfKind = 2 Then
            SqlSrc1 = "TblDtUrikakeNyukinHan"
        Else
            SqlSrc1 = "TblDtUrikakeNyukinCP8"
        End If

        ' The customer code passes through CInt, so it is inserted as a plain number in the where
        ' clause.
        SqlSrc3 = "WHERE" _
                & " (CustomerCd = " & CInt(InStrCustomerCd) & ") AND" _
                & " (DeleteFlg ='0') AND" _
                & " (KasanFlg ='0')"

        DbSum = P_GetSumValue(SqlSrc1, "TotalKin", SqlSrc3)


        '   OPEN Record Setのとき CloseDbを行う
        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        RtnDbl = DbSum

ExitProc1:

        Return (RtnDbl)

    End Function
    '------------------------------------------------------------------------------------
    '   機能        :   請求入金のＭａｘデータ 入金データを取得する
    '   返り値      :
    '   機能説明    :   True False
    '   備考        :   
    '                   
    '------------------------------------------------------------------------------------
    Function P_GetTransDtUrikakeNyukinAll(ByVal InStrCustomerCd As String, ByVal InStrNyukinDay As String, ByVal InStrBlcNo As String, ByRef OutStrTbl() As String) As Boolean


        ' The array is sized to 26 slots before any check, so callers always receive indexes 0 to
        ' 25, empty when no row is read.
        ReDim OutStrTbl(25)

        ' The result is set through the function name. ExitProc1 has no Return, so False stands
        ' unless a row is copied.
        P_GetTransDtUrikakeNyukinAll = False

        Dim OutIntMax As Integer

        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc1 As String
        Dim SqlSrc2 As String
        Dim SqlSrc3 As String
        Dim SqlSrc4 As String
        Dim SqlSrc5 As String

        Dim KeyCmd As OleDbCommand
        Dim KeyRd As OleDbDataReader


        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            GoTo ExitProc1
        End If

        '   Openチェック
        KeyBlnOpenDB = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        If PubIntProductOfKind = 2 Then
            SqlSrc1 = "TblDtUrikakeNyukinHan"
        Else
            SqlSrc1 = "TblDtUrikakeNyukinCP8"
        End If

        SqlSrc2 = "SELECT * "

        SqlSrc3 = "FROM " & SqlSrc1 & " "

        ' The customer code is inserted as given, relying on the numeric check above. NyukinDay is
        ' normalised to layout 201, and Val turns a non-numeric BlcNo into 0.
        SqlSrc4 = "WHERE (CustomerCd=" & InStrCustomerCd & ")"
        SqlSrc4 = SqlSrc4 & " AND (NyukinDay= '" & MjComStringProc.P_DateFormat2(InStrNyukinDay, 201) & "')"
        SqlSrc4 = SqlSrc4 & " AND (BlcNo= " & Val(InStrBlcNo & "") & ") "

        SqlSrc5 = SqlSrc2 _
                 & SqlSrc3 _
                 & SqlSrc4

        KeyCmd = New OleDbCommand(SqlSrc5, PubCnDatRo)
        KeyRd = KeyCmd.ExecuteReader
        Try
            ' Only the first row is read. HasRows tells whether the query matched anything at all.
            KeyRd.Read()

            '   Data あり
            '   Max Count & String Num()

            If KeyRd.HasRows = True Then

                ' Columns are copied by position 0 to 25, so the slot meanings follow the table's
                ' column order. If the table has fewer columns, the error is caught and shown, and
                ' the function returns False with the earlier slots already filled.
                For OutIntMax = 0 To 25
                    OutStrTbl(OutIntMax) = KeyRd(OutIntMax).ToString & ""
                Next

                P_GetTransDtUrikakeNyukinAll = True

            Else

            End If



        Catch MyEx As Exception

            Call S_MsgBox(MyEx.Message.ToString & vbCrLf & _
                          "P_GetTransDtUrikakeNyukinAll ERR", _
                          "S", 1)
        End Try


        ' The reader and command are closed after the Try, so they are released even when copying
        ' failed.
        KeyRd.Close()
        KeyCmd.Dispose()

        '   OPEN Record Setのとき CloseDbを行う

        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If

ExitProc1:

    End Function

    '------------------------------------------------------------------------------------
    '   機能        :  顧客取引を指定のインデックスデータのみを取り出す
    '   返り値      :   String
    '   機能説明    :
    '   備考        :   
    '------------------------------------------------------------------------------------
    Function P_GetTransCustomer(ByVal InStrIndex As String, ByVal InIntGetField As Integer) As String


        ' Looks up one customer master row by numeric code and returns a view of it chosen by
        ' InIntGetField. The result is "" when the code is not numeric, the database cannot be
        ' opened, no row matches, or the field selector is unknown.
        Dim RtnStrTransCustomer As String

        Dim StrPostNo As String

        Dim StrAllAdd() As String


        Dim DbWkAllAdd As String

        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc1 As String
        Dim SqlSrc2 As String
        Dim SqlSrc3 As String
        Dim SqlSrc4 As String

        Dim KeyCmd As OleDbCommand
        Dim KeyRd As OleDbDataReader

        RtnStrTransCustomer = ""


        If IsNumeric(Trim(InStrIndex & Space(1))) = False Then
            GoTo ExitProc1
        End If


        '   Openチェック
        KeyBlnOpenDB = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        SqlSrc2 = "SELECT TblMfCustomer.* "
        SqlSrc1 = "FROM TblMfCustomer "

        SqlSrc3 = "WHERE ("

        ' The code is inserted unquoted as a number; the IsNumeric check above is what keeps the
        ' clause well formed.
        SqlSrc3 = SqlSrc3 & "TblMfCustomer.CustomerCd=" & InStrIndex & ""

        SqlSrc3 = SqlSrc3 & ") "

        SqlSrc4 = SqlSrc2 _
                 & SqlSrc1 _
                 & SqlSrc3

        KeyCmd = New OleDbCommand(SqlSrc4, PubCnDatRo)
        KeyRd = KeyCmd.ExecuteReader
        Try
            KeyRd.Read()

            '   Data あり
            '   Max Count & String Num()

            If KeyRd.HasRows = True Then

                ' The postal code is normalised once by P_GetPostNoString. That normalised value
                ' is what cases 1, 2 and 5 place in their output strings.
                StrPostNo = MjComStringProc.P_GetPostNoString(KeyRd("PostNo").ToString & "")

                Select Case InIntGetField
                    Case 0
                        ' Case 0 only signals that the customer exists, returning "1".
                        RtnStrTransCustomer = "1" '(顧客名が存在)

                    Case 1
                        '   Get All  PostNo
                        DbWkAllAdd = P_GetTransPostNoPrefCityNm(StrPostNo, KeyRd("CityCd").ToString, 6)

                        ' Split on a string always yields at least one element, so the UBound >= 0
                        ' branch below is always taken. The second part may be missing, in which
                        ' case nothing is appended.
                        StrAllAdd = DbWkAllAdd.Split(vbTab)

                        ' Sixteen master fields each end with a tab. Adding the two address parts
                        ' gives eighteen tab-separated fields, in the order callers must index.
                        DbWkAllAdd = KeyRd("CutomerName").ToString & vbTab _
                                   & KeyRd("CustomerKana").ToString & vbTab _
                                   & KeyRd("CustomerGroupName").ToString & vbTab _
                                   & KeyRd("CustomerStaffName").ToString & vbTab _
                                   & KeyRd("CustomerBD").ToString & vbTab _
                                   & KeyRd("CityCd").ToString & vbTab _
                                   & StrPostNo & vbTab _
                                   & KeyRd("ChoikiName").ToString & vbTab _
                                   & KeyRd("Banchi").ToString & vbTab _
                                   & KeyRd("BuillName").ToString & vbTab _
                                   & KeyRd("RoomNo").ToString & vbTab _
                                   & KeyRd("TelNo").ToString & vbTab _
                                   & KeyRd("Tel_InSideNo").ToString & vbTab _
                                   & KeyRd("Tel_CellNo").ToString & vbTab _
                                   & KeyRd("Tel_FaxNo").ToString & vbTab _
                                   & KeyRd("StaffCd").ToString & vbTab


                        If UBound(StrAllAdd) >= 0 Then
                            DbWkAllAdd = DbWkAllAdd & StrAllAdd(0) & vbTab
                        Else
                            DbWkAllAdd = DbWkAllAdd & vbTab
                        End If
                        If UBound(StrAllAdd) >= 1 Then
                            DbWkAllAdd = DbWkAllAdd & StrAllAdd(1) & ""
                        Else
                            DbWkAllAdd = DbWkAllAdd & ""
                        End If


                        RtnStrTransCustomer = DbWkAllAdd

                    Case 2
                        '   Get All  PostNo
                        DbWkAllAdd = P_GetTransPostNoPrefCityNm(KeyRd("PostNo").ToString, KeyRd("CityCd").ToString, 6)

                        StrAllAdd = DbWkAllAdd.Split(vbTab)

                        DbWkAllAdd = KeyRd("CutomerName").ToString & vbTab _
                                   & KeyRd("CustomerKana").ToString & vbTab _
                                   & KeyRd("CustomerGroupName").ToString & vbTab _
                                   & KeyRd("CustomerStaffName").ToString & vbTab _
                                   & KeyRd("CustomerBD").ToString & vbTab _
                                   & KeyRd("CityCd").ToString & vbTab _
                                   & StrPostNo & vbTab _
                                   & KeyRd("ChoikiName").ToString & vbTab _
                                   & KeyRd("Banchi").ToString & vbTab _
                                   & KeyRd("BuillName").ToString & vbTab _
                                   & KeyRd("RoomNo").ToString & vbTab _
                                   & KeyRd("TelNo").ToString & vbTab _
                                   & KeyRd("Tel_InSideNo").ToString & vbTab _
                                   & KeyRd("Tel_CellNo").ToString & vbTab _
                                   & KeyRd("Tel_FaxNo").ToString & vbTab _
                                   & KeyRd("StaffCd").ToString & vbTab

                        If UBound(StrAllAdd) >= 0 Then
                            DbWkAllAdd = DbWkAllAdd & StrAllAdd(0) & vbTab
                        Else
                            DbWkAllAdd = DbWkAllAdd & vbTab
                        End If
                        If UBound(StrAllAdd) >= 1 Then
                            DbWkAllAdd = DbWkAllAdd & StrAllAdd(1) & ""
                        Else
                            DbWkAllAdd = DbWkAllAdd & ""
                        End If


                        ' Case 2 extends the eighteen case 1 fields with customer kind, billing
                        ' division and billing code, giving twenty-one fields.
                        DbWkAllAdd = DbWkAllAdd & vbTab & KeyRd("KbnCustomer").ToString
                        DbWkAllAdd = DbWkAllAdd & vbTab & KeyRd("BillKubun").ToString
                        DbWkAllAdd = DbWkAllAdd & vbTab & KeyRd("BillingCd").ToString

                        RtnStrTransCustomer = DbWkAllAdd

                    Case 3
                        '   Get 名前
                        RtnStrTransCustomer = KeyRd("CutomerName").ToString
                    Case 4
                        ' Case 4 returns billing division and billing code joined by a tab.
                        RtnStrTransCustomer = KeyRd("BillKubun").ToString & vbTab & KeyRd("BillingCd").ToString & ""

                    Case 5
                        '   Get Address
                        '   Get All  PostNo
                        DbWkAllAdd = P_GetTransPostNoPrefCityNm(KeyRd("PostNo").ToString, KeyRd("CityCd").ToString, 6)

                        StrAllAdd = DbWkAllAdd.Split(vbTab)

                        ' Case 5 joins the three name fields with single spaces, then a tab. After
                        ' that come the two address parts and the street fields with no separator,
                        ' forming one printable address line.
                        DbWkAllAdd = KeyRd("CutomerName").ToString & Space(1) _
                                   & KeyRd("CustomerGroupName").ToString & Space(1) _
                                   & KeyRd("CustomerStaffName").ToString & vbTab


                        If UBound(StrAllAdd) >= 0 Then
                            DbWkAllAdd = DbWkAllAdd & StrAllAdd(0) & ""
                        Else
                            DbWkAllAdd = DbWkAllAdd & ""
                        End If
                        If UBound(StrAllAdd) >= 1 Then
                            DbWkAllAdd = DbWkAllAdd & StrAllAdd(1) & ""
                        Else
                            DbWkAllAdd = DbWkAllAdd & ""
                        End If


                        DbWkAllAdd = DbWkAllAdd _
                                   & KeyRd("ChoikiName").ToString & "" _
                                   & KeyRd("Banchi").ToString & "" _
                                   & KeyRd("BuillName").ToString & "" _
                                   & KeyRd("RoomNo").ToString & ""


                        RtnStrTransCustomer = DbWkAllAdd

                    Case 6
                        '   Get 請求区分
                        RtnStrTransCustomer = KeyRd("BillKubun").ToString

                    ' An unknown selector still opens and reads the row but returns "".
                    Case Else
                        RtnStrTransCustomer = ""

                End Select
            Else

            End If



        Catch MyEx As Exception

            Call S_MsgBox(MyEx.Message.ToString & vbCrLf & _
                          "P_GetTransCustomer", _
                          "S", 1)
        End Try


        KeyRd.Close()
        KeyCmd.Dispose()


        '   OPEN Record Setのとき CloseDbを行う
        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If


ExitProc1:

        Return (RtnStrTransCustomer)

    End Function


    '--------------------------------------------
    '   機能    MEMOによる 顧客取引を指定のインデックスデータのみを取り出す
    '           
    '   返り価： Long

    '   機能説明:
    '   備考    :
    '           
    '---------------------------------------------
    Function P_GetTransCustomerFrmConvertMemo(ByVal InStrIndex As String, ByVal InIntWildCard As Integer) As Integer

        ' Finds a customer by the ConvertMemo text and returns that row's CustomerCd. It returns
        ' -1 when the text is blank, the database cannot be opened, nothing matches, or the code
        ' cannot be converted.
        Dim RtnIntIndex As Integer

        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc1 As String
        Dim SqlSrc2 As String
        Dim SqlSrc3 As String
        Dim SqlSrc4 As String

        Dim KeyCmd As OleDbCommand
        Dim KeyRd As OleDbDataReader

        RtnIntIndex = -1

        If Trim(InStrIndex & "") = "" Then
            GoTo ExitProc1
        End If


        '   Openチェック
        KeyBlnOpenDB = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        SqlSrc2 = "SELECT TblMfCustomer.* "
        SqlSrc1 = "FROM TblMfCustomer "

        SqlSrc3 = "WHERE ("

        ' InIntWildCard 0 asks for an exact match, 1 for a prefix, 2 for a suffix, and any other
        ' value for a substring. For example, "ABC" with mode 1 becomes Like 'ABC%'. The text is
        ' prepared for the SQL literal by P_GetForDbSetString.
        Select Case InIntWildCard
            Case 0
                '   完全 MATCH
                '　　Ｒゲット時   ConvertMemoがあり、 一致
                SqlSrc3 = SqlSrc3 & "TblMfCustomer.ConvertMemo='" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "')"

            Case 1
                '   Front  MATCH
                SqlSrc3 = SqlSrc3 & "TblMfCustomer.ConvertMemo Like '" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "%')"
            Case 2
                '   Back  MATCH
                SqlSrc3 = SqlSrc3 & "TblMfCustomer.ConvertMemo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "')"
            Case Else
                '   INCLUDE MATCH
                SqlSrc3 = SqlSrc3 & "TblMfCustomer.ConvertMemo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "%')"
        End Select

        SqlSrc4 = SqlSrc2 _
                 & SqlSrc1 _
                 & SqlSrc3

        KeyCmd = New OleDbCommand(SqlSrc4, PubCnDatRo)
        KeyRd = KeyCmd.ExecuteReader

        Try
            ' With several matches, only the first row read is used. There is no ORDER BY, so
            ' which customer wins is not fixed.
            KeyRd.Read()

            '   Data あり
            '   Max Count & String Num()

            If KeyRd.HasRows = True Then

                ' Int drops any fraction before CInt. A non-numeric CustomerCd throws, is caught
                ' and shown, and -1 is returned.
                RtnIntIndex = CInt(Int(Trim(KeyRd("CustomerCd").ToString & "")))

            Else

            End If


        Catch MyEx As Exception

            Call S_MsgBox(MyEx.Message.ToString & vbCrLf & _
                          "P_GetTransCustomerFrmConvertMemo", _
                          "S", 1)
        End Try


        KeyRd.Close()
        KeyCmd.Dispose()

        '   OPEN Record Setのとき CloseDbを行う

        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If

ExitProc1:

        Return (RtnIntIndex)

    End Function

    '------------------------------------------------------------------------------------
    '   機能        :  TblMfCarEtc GrpCd = 2をLimit
    '   返り値      :   String
    '   機能説明    :
    '   備考        :   
    '         2006/2/28
    '------------------------------------------------------------------------------------
    Function P_GetTransNiniHokenShurui(ByVal InStrIndex As String, ByVal InIntType As Integer) As String

        ' Turns a TblMfCarEtc value of group InIntType into its display text. A non-zero numeric
        ' input that does not already appear as a Name1 in that group is treated as a code and
        ' looked up with P_GetTransTblMfCarEtc. Any other input is returned as given, except "0",
        ' which becomes "".
        Dim RtnStrHoken As String


        Dim StrTransCarEtc As String

        Dim KeyBlnOpenDB As Boolean
        Dim SqlSrc3 As String

        ' Defaulting to the input means a non-numeric value, an open failure or an unmatched code
        ' all come back unchanged.
        RtnStrHoken = InStrIndex

        If IsNumeric(Trim(InStrIndex & Space(1))) = False Then
            GoTo ExitProc1
        End If

        ' A code of 0 is treated as "nothing chosen" and returns an empty string without touching
        ' the database.
        If Trim(InStrIndex & Space(1)) = "0" Then
            RtnStrHoken = ""
            GoTo ExitProc1
        End If


        '   Openチェック
        KeyBlnOpenDB = False

        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbNewLine _
                            & "処理を中止します。", "S", 1)
                GoTo ExitProc1
            End If
            KeyBlnOpenDB = True
        End If

        '   保険は 2
        SqlSrc3 = "WHERE (GrpCd = " & InIntType & ") and (Name1 ='" & InStrIndex & "') "

        ' A count above zero means the input is already a name, so it is kept as is. Only when no
        ' row matches is the input looked up as a code.
        If P_GetRecCount("TblMfCarEtc", SqlSrc3) <= 0 Then

            ' Int truncates before CInt, so "3.7" is looked up as code 3. An empty lookup result
            ' leaves the original input in place.
            StrTransCarEtc = P_GetTransTblMfCarEtc(InIntType, CInt(Int(InStrIndex)), 0)
            If StrTransCarEtc = "" Then
                ' The jump only skips the assignment; the database close below still runs.
                GoTo DisConnect1
            Else
                RtnStrHoken = StrTransCarEtc
            End If

        End If

DisConnect1:

        '   OPEN Record Setのとき CloseDbを行う
        If KeyBlnOpenDB = True Then
            S_JetMdbCloseDataMdbRO()
        End If

' The early exits arrive here, before any database was opened by this call, and return the current
' value.
ExitProc1:

        Return (RtnStrHoken)

    End Function
End Module
