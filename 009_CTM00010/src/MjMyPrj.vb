' Checks customers whose billing category is '3' for a usable billing customer, writes any problem
' rows to a tab-separated report file, and reads values from the application's ini file.
' P_CheckBillKubun3BillingCode opens the data database only if the shared connection is not
' already open. It runs a self-joined query and collects each hit into five parallel arrays, then
' closes what it opened. Only after that does it write the report and optionally show a message.
' Its Boolean result is True only when no row was collected.
Option Strict Off
Option Explicit On
Module MjMyPrj
    Public Const PubCnIniAppKeyInitial As String = "CTM00010INITAIL"
    Public Const PubCnIniDtlKeyfrmSetInitail As String = "frmSetInitail"

    '*************************************************************************************************
    '　プロジェクト名  :
    '　モジュール名  　:  MjMyPrj
    '　関数名　        :  P_CheckBillKubun3BillingCode
    '*　機能　          :  請求先区分3の請求先がある、かつ、その請求先の区分でない場合カウント
    '　返り値          :
    '　機能            :
    '
    '　備考            :  
    '*
    '*  @version         1.00(2008.07.15)
    '*
    '*************************************************************************************************
    Function P_CheckBillKubun3BillingCode(ByVal InBlnMsg As Boolean) As Boolean
        ' Stays False after a failed open and whenever rows were collected; it is set True only in
        ' the no-rows branch.
        Dim BlnCheckKubun As Boolean
        ' Set only when this method opened the database itself, so it closes just that connection
        ' and leaves one opened by the caller untouched.
        Dim BlnOleCloseFlag As Boolean
        Dim StrSQL As String
        Dim StrSQL1 As String
        Dim StrSQL2 As String
        Dim StrSQL3 As String
        Dim StrSQLAll As String
        Dim WTblMfCustomerCd() As String
        Dim WTblMfCustomerName() As String
        Dim WTblMfCustomerBillingCd() As String
        Dim WTblMfCustomerBillingName() As String
        Dim WTblMfCustomerRemark() As String
        Dim CmdDataBaseAccess As system.Data.OleDb.OleDbCommand
        Dim RsDataBaseAccess As System.Data.OleDb.OleDbDataReader
        Dim StrWork As String
        Dim sw As System.IO.StreamWriter
        Dim i As Integer
        Dim strKeyFolder As String
        Dim CountRow As Integer

        BlnOleCloseFlag = False
        BlnCheckKubun = False

        'データベースOPEN
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                S_MsgBox("データベースOPENエラー" & vbNewLine & "処理を中止します。", "S", 1)
                GoTo Exit_P_CheckBillKubun3BillingCode
            End If
            BlnOleCloseFlag = True
        End If

        '***********************
        'SQL文作成
        '500　TBLMF_CUSTOMER|取引先マスタ　（請求区分でない）


        '***** 検索条件 *****
        '請求先区分未設定の取引先テーブル取得
        StrSQL = "SELECT "
        StrSQL = StrSQL & "TblMfCustomer.CustomerCd, "
        StrSQL = StrSQL & "TblMfCustomer.CutomerName, "
        StrSQL = StrSQL & "TblMfCustomer.CustomerGroupName, "
        StrSQL = StrSQL & "TblMfCustomer.CustomerStaffName, "
        StrSQL = StrSQL & "TblMfCustomer.BillKubun, "
        StrSQL = StrSQL & "TblMfCustomer.BillingCd,  "
        StrSQL = StrSQL & "TblMfCustomer_1.CustomerCd as CustomerCdBill, "
        StrSQL = StrSQL & "TblMfCustomer_1.CutomerName as CutomerNameBill, "
        StrSQL = StrSQL & "TblMfCustomer_1.BillKubun as BillKubun2 "

        ' Self left join: TblMfCustomer_1 is the customer whose code equals BillingCd, and its
        ' columns come back Null when no such customer exists.
        StrSQL1 = "FROM  TblMfCustomer "
        StrSQL1 = StrSQL1 & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON TblMfCustomer.BillingCd = TblMfCustomer_1.CustomerCd "


        ' Selects category-'3' customers whose billing customer is missing, has a Null category,
        ' or has a category other than '1' or '2'; AND binds tighter than OR, so every branch
        ' keeps the '3' test.
        StrSQL2 = "WHERE ("
        StrSQL2 = StrSQL2 & "    (TblMfCustomer.BillKubun='3') AND (TblMfCustomer_1.CustomerCd Is Null) "
        StrSQL2 = StrSQL2 & " OR ((TblMfCustomer.BillKubun='3') AND (TblMfCustomer_1.BillKubun<>'1') And (TblMfCustomer_1.BillKubun<>'2')) "
        StrSQL2 = StrSQL2 & " OR  (TblMfCustomer.BillKubun='3') AND (TblMfCustomer_1.BillKubun Is Null) "
        StrSQL2 = StrSQL2 & ") "
        StrSQL3 = " ORDER BY TblMfCustomer.CustomerCd "

        StrSQLAll = StrSQL & StrSQL1 & StrSQL2 & StrSQL3

        CountRow = 0
        ' The arrays use indexes 1 to CountRow; slot 0 stays empty and is never written to the
        ' report.
        ReDim WTblMfCustomerCd(CountRow)
        ReDim WTblMfCustomerName(CountRow)
        ReDim WTblMfCustomerBillingCd(CountRow)
        ReDim WTblMfCustomerBillingName(CountRow)
        ReDim WTblMfCustomerRemark(CountRow)

        Try
            'データベースの読込
            CmdDataBaseAccess = New System.Data.OleDb.OleDbCommand(StrSQLAll, PubCnDat)
            RsDataBaseAccess = CmdDataBaseAccess.ExecuteReader
            ' Loops while Read returns True; each row grows all five arrays together so they
            ' always stay the same length.
            Do Until RsDataBaseAccess.Read <> True
                '配列拡張
                CountRow = CountRow + 1
                ReDim Preserve WTblMfCustomerCd(CountRow)
                ReDim Preserve WTblMfCustomerName(CountRow)
                ReDim Preserve WTblMfCustomerBillingCd(CountRow)
                ReDim Preserve WTblMfCustomerBillingName(CountRow)
                ReDim Preserve WTblMfCustomerRemark(CountRow)

                '得意先CD
                WTblMfCustomerCd(CountRow) = RsDataBaseAccess.Item("CustomerCd").ToString() & ""
                '取引先名　顧客グループ　担当者　
                WTblMfCustomerName(CountRow) = RsDataBaseAccess.Item("CutomerName").ToString() & " " & RsDataBaseAccess.Item("CustomerGroupName").ToString() & " " & RsDataBaseAccess.Item("CustomerStaffName").ToString() & ""
                '請求先CD
                WTblMfCustomerBillingCd(CountRow) = Trim$(RsDataBaseAccess.Item("BillingCd").ToString() & "")
                '請求先名
                WTblMfCustomerBillingName(CountRow) = RsDataBaseAccess.Item("CutomerNameBill").ToString() & ""
                'エラー　未設定ブランク
                WTblMfCustomerRemark(CountRow) = ""

                ' An empty joined code means no customer matches BillingCd. A numeric non-zero
                ' code such as "123" is reported as set but invalid, while "0", blank or
                ' non-numeric text is reported as not set.
                If Trim$(RsDataBaseAccess.Item("CustomerCdBill").ToString() & "") = "" Then
                    If WTblMfCustomerBillingCd(CountRow) <> "0" And IsNumeric(WTblMfCustomerBillingCd(CountRow)) = True Then
                        WTblMfCustomerRemark(CountRow) = "設定済請求先コード無効"
                    Else
                        WTblMfCustomerRemark(CountRow) = "請求先コード未設定"
                    End If
                Else
                    ' The billing customer exists but its category is '3' or some other value
                    ' outside '1'/'2' (blank when Null); the remark records that value for the
                    ' report.
                    Select Case Trim(RsDataBaseAccess.Item("BillKubun2").ToString() & "")
                        Case "3"
                            '請求区分が請求先に従うで設定されたとき
                            WTblMfCustomerRemark(CountRow) = "請求先マスタの請求区分が請求先マスタに従うになっている 設定請求区分:" & Trim(RsDataBaseAccess.Item("BillKubun2").ToString() & "")
                        Case Else
                            WTblMfCustomerRemark(CountRow) = "請求先マスタの請求区分の設定不正　設定請求区分:" & Trim(RsDataBaseAccess.Item("BillKubun2").ToString() & "")
                    End Select
                End If

            Loop
            RsDataBaseAccess.Close()
            RsDataBaseAccess = Nothing
        Catch ex As Exception

            ' The message includes the full SQL text; rows read before the error stay in the
            ' arrays and are still reported below.
            S_MsgBox(ex.Message.ToString & vbNewLine & "P_CheckBillKubun3BillingCode strSql=" & StrSQLAll, "S", 1)

        End Try

        ' The connection is released before the file is written, because the report uses only the
        ' arrays.
        If BlnOleCloseFlag = True Then
            S_JetMdbCloseDataMdb()
        End If

        '抽出データ数判定
        If CountRow > 0 Then
            'エラーリストファイル名
            strKeyFolder = P_GetFoderSpecial(1, True) & "BE" & P_GetDayOfNow(120) & ".csv"
            '出力ファイルOPEN
            sw = New System.IO.StreamWriter(strKeyFolder, False, System.Text.Encoding.GetEncoding("unicode"))
            'ヘッダー部をファイルに書き込み
            StrWork = "顧客CD" & Chr(9) & "顧客名" & Chr(9) & "請求先CD" & Chr(9) & "請求先名" & Chr(9) & "エラー理由"
            ' The writer opened above uses UTF-16 and replaces any existing file of that name; the
            ' header and data columns are separated by tab characters.
            Try
                '書き込み
                sw.WriteLine(StrWork)
            Catch ex As Exception

                S_MsgBox(ex.Message.ToString & vbNewLine & "P_CheckBillKubun3BillingCode 2", "S", 1)
            End Try

            'データ部をファイルに書き込み
            For i = 1 To CountRow
                StrWork = WTblMfCustomerCd(i) & Chr(9) & WTblMfCustomerName(i) & Chr(9) & WTblMfCustomerBillingCd(i) & Chr(9) & WTblMfCustomerBillingName(i) & Chr(9) & WTblMfCustomerRemark(i)
                Try
                    sw.WriteLine(StrWork) '書き込み
                    ' In demo mode each data row is followed by an extra line that starts with its
                    ' row number.
                    If PubBlnDemo = True Then
                        sw.WriteLine(i & "評価版です。") '書き込み
                    End If
                Catch ex As Exception
                    S_MsgBox(ex.Message.ToString & vbNewLine & "P_CheckBillKubun3BillingCode 3", "S", 1)
                End Try
            Next i

            sw.Close()

            ' The caller can suppress the messages and rely on the return value alone.
            If InBlnMsg = True Then
                S_MsgBox("請求先区分のエラーデータが " & CountRow & " 件あります。" & vbNewLine & vbNewLine _
                    & "エラーデータリストを " & vbNewLine & strKeyFolder & vbNewLine & " に出力しました。", "S", 1)
            End If
            ' Problem rows exist, so the check reports failure.
            BlnCheckKubun = False
        Else

            If InBlnMsg = True Then
                S_MsgBox("請求先区分のエラーデータはありません。", "I", 1)
            End If
            ' No category-'3' customer failed the query conditions, so the check passes.
            BlnCheckKubun = True
        End If

' Also reached directly after a failed open, which skips both the query and the report.
Exit_P_CheckBillKubun3BillingCode:
        P_CheckBillKubun3BillingCode = BlnCheckKubun

        Exit Function

    End Function

    '*************************************************************************************************
    '　プロジェクト名  :
    '　モジュール名  　:  MjMyPrj
    '　関数名　        :
    '*　機能　          :  アプリケーションごとのアプリケーション1ファイルの値取得
    '　返り値          :  ファイルの値　
    '　機能            :
    '　備考            :  
    '*
    '*  @version         1.00(2008.07.16)
    '*************************************************************************************************
    Public Function P_GetCTM00010InitialValue(ByVal InStrApKey As String, ByVal InStrGetKey As String) As String
        ' Reads the given section and key from the ini file named after the application title in
        ' PubStrCurrentPath, passing an empty string as the default value.
        P_GetCTM00010InitialValue = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", InStrApKey, InStrGetKey, "")
        Exit Function
    End Function
End Module
