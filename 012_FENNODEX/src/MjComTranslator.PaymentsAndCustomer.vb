' Reads the TblDtUrikakeNyukin tables and TblMfCustomer through the shared read-only OleDb
' connection PubCnDatRo, and returns payment totals, row keys, one full row, or tab-joined
' customer fields. Each function checks the customer code first. It opens the data connection only
' when PubBlnOpenModeDataRo shows it is closed, and closes it afterwards only if it did the
' opening, so these calls can nest inside a caller's open session. PubIntProductOfKind picks the
' Han or CP8 payment table. The two index functions sum rows in a loop and set aside rows past the
' cutoff, while the sum functions pass WHERE text to P_GetSumValue.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Module MjComTranslator

    '売掛入金情報
    Public Function P_GetTransDtUrikakeNyukinSumOutIndex(ByVal InStrCustomerCd As String _
                                            , ByVal InStrTargetYYYY As String _
                                            , ByVal InStrTargetMM As String _
                                            , ByVal InStrNyukinPreviousYYYYMMDD As String _
                                            , ByRef OutStrNyukinDay() As String _
                                            , ByRef OutIntBlcNo() As Integer _
                                            , ByRef OutStrNyukinDayDel() As String _
                                            , ByRef OutIntBlcNoDel() As Integer) As Double
        ' Sums TotalKin for one customer and reports each summed row's key. The WHERE clause picks
        ' non-deleted rows that are either KasanFlg '0' with NyukinDay on or before the cutoff, or
        ' KasanFlg '1' billed to the target year and month. The loop then moves KasanFlg '1' rows
        ' dated after the cutoff into the Del arrays instead of the sum. Keys are NyukinDay plus
        ' BlcNo, filled from index 1, so the UBound of each array equals its entry count.
        Dim W_blnCloseFlg As Boolean
        Dim W_cmt As OleDbCommand
        Dim W_dr As OleDbDataReader
        Dim W_intIdx As Integer
        Dim W_intIdxDel As Integer
        Dim W_strNyukinPreviousYYYYMMDD As String
        Dim W_blnFlg As Boolean
        Dim W_strSQL As String
        Dim W_strSQL30 As String
        Dim W_strOrder As String
        Dim W_strFROM_TABLE As String
        Dim W_strIN_SQL As String
        Dim W_dblTotalKin As Double
        Dim W_dblTotalKinSUM As Double

        ' Zero is the result for an invalid code, a failed open, or no qualifying rows.
        P_GetTransDtUrikakeNyukinSumOutIndex = 0

        W_intIdx = 0
        ' Index 0 of every output array is never filled. With no matching rows, each array has
        ' exactly one element and UBound 0.
        ReDim OutStrNyukinDay(W_intIdx)
        ReDim OutIntBlcNo(W_intIdx)

        W_intIdxDel = 0
        ReDim OutStrNyukinDayDel(W_intIdxDel)
        ReDim OutIntBlcNoDel(W_intIdxDel)

        ' Appending a space before trimming turns Nothing into an empty string, which IsNumeric
        ' rejects. A missing code therefore returns 0 with the arrays already reset.
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Exit Function
        End If

        '締め前入金日付
        W_strNyukinPreviousYYYYMMDD = InStrNyukinPreviousYYYYMMDD

        'Set Database Open
        W_blnCloseFlg = False
        ' Opening only when no read-only session is active lets this run inside a caller that
        ' already holds PubCnDatRo open. W_blnCloseFlg records that this call owns the session and
        ' must close it.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                ' On open failure the result stays 0, and no command or reader is created.
                GoTo P_GetTransTblDtUrikakeNyukinSumIndexEND
            End If
            W_blnCloseFlg = True
        End If

        W_strIN_SQL = "SELECT * "
        'チェック用売掛入金Dt読込み
        If PubIntProductOfKind = 2 Then
            ' PubIntProductOfKind 2 reads the Han table and any other value reads the CP8 table;
            ' the same column names are queried in both.
            W_strFROM_TABLE = "FROM TblDtUrikakeNyukinHan" & Space(1)
        Else
            W_strFROM_TABLE = "FROM TblDtUrikakeNyukinCP8" & Space(1)
        End If
        ' CInt rounds a code with a fraction, so "12.6" is compared as customer 13.
        W_strSQL30 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") AND (DeleteFlg ='0')"
        W_strSQL30 = W_strSQL30 & " AND ("
        W_strSQL30 = W_strSQL30 & "("
        W_strSQL30 = W_strSQL30 & "(KasanFlg ='0')"
        ' Text values are quoted with single quotes doubled, so an apostrophe in the input stays
        ' inside the literal. NyukinDay is compared as text, so the cutoff must use the same
        ' fixed-width form as the stored column for the ordering to hold.
        W_strSQL30 = W_strSQL30 & " AND (NyukinDay <='" & Replace(W_strNyukinPreviousYYYYMMDD, "'", "''") & "')"
        W_strSQL30 = W_strSQL30 & ")"
        W_strSQL30 = W_strSQL30 & " OR"
        W_strSQL30 = W_strSQL30 & " ("
        W_strSQL30 = W_strSQL30 & "(KasanFlg ='1')"
        ' KasanFlg '1' rows are chosen here by billing year and month only, whatever their
        ' NyukinDay; the loop applies the date test to them.
        W_strSQL30 = W_strSQL30 & " AND (KasanBillYYYY ='" & Replace(InStrTargetYYYY, "'", "''") & "')"
        W_strSQL30 = W_strSQL30 & " AND (KasanBillMM ='" & Replace(InStrTargetMM, "'", "''") & "')"
        W_strSQL30 = W_strSQL30 & ")"
        W_strSQL30 = W_strSQL30 & ")"

        ' Ordering by NyukinDay then BlcNo makes both output arrays come out in date and block
        ' order.
        W_strOrder = " ORDER BY NyukinDay,BlcNo "
        W_strSQL = W_strIN_SQL & W_strFROM_TABLE & W_strSQL30 & W_strOrder
        W_cmt = New OleDbCommand(W_strSQL, PubCnDatRo)
        ' The reader is opened before the Try, so an error from the query itself is not caught
        ' here.
        W_dr = W_cmt.ExecuteReader()
        W_dblTotalKinSUM = 0
        Try
            '売掛入金Dtの存在チェック
            Do Until W_dr.Read = False
                ' Rows whose TotalKin is empty, non-numeric or zero are skipped and go to neither
                ' list. With Option Strict Off the trimmed text is compared with 0 as a number, so
                ' "0.00" also counts as zero.
                If IsNumeric(Trim(W_dr("TotalKin").ToString & Space(1))) = True AndAlso _
                   Not Trim(W_dr("TotalKin").ToString & Space(1)) = 0 Then
                    '20120219万が一、価格が入っていない場合考慮
                    '金額抽出
                    If W_dr("KasanFlg").ToString = "0" Then
                        '売-現金のため入金日の日付にかかわらず集計対象とする
                        W_blnFlg = True
                    ElseIf W_dr("NyukinDay").ToString <= W_strNyukinPreviousYYYYMMDD Then
                        ' Reaching this branch means KasanFlg is not '0', so by the WHERE clause
                        ' the row is KasanFlg '1' for the target month. It is summed only if its
                        ' NyukinDay sorts on or before the cutoff.
                        W_blnFlg = True
                    Else
                        W_blnFlg = False

                        '削除処理の必要な明細があるかどうか
                        '（明細が存在する場合、締め前入金日付以降の入金日は
                        '　締めごとに全削除して、加算した上で再作成するため）
                        W_intIdxDel = W_intIdxDel + 1
                        ' Both Del arrays grow together by one slot, so the date and BlcNo at the
                        ' same index belong to the same row.
                        ReDim Preserve OutStrNyukinDayDel(W_intIdxDel), OutIntBlcNoDel(W_intIdxDel)
                        OutStrNyukinDayDel(W_intIdxDel) = W_dr("NyukinDay").ToString
                        OutIntBlcNoDel(W_intIdxDel) = CInt(W_dr("BlcNo").ToString)

                    End If

                    '抽出対象の場合（条件にてすでに絞り込んでいるので他に必要なし）
                    If W_blnFlg = True Then
                        '集計
                        W_dblTotalKin = Trim(W_dr("TotalKin").ToString & Space(1))
                        ' Option Strict Off converts the trimmed text to Double. Example: two
                        ' KasanFlg '1' rows of 1500 and 2000 for the month, the second dated after
                        ' the cutoff, give a sum of 1500, with one entry in the main arrays and
                        ' one in the Del arrays.
                        W_dblTotalKinSUM = W_dblTotalKinSUM + W_dblTotalKin

                        '存在していれば配列に入れる
                        W_intIdx = W_intIdx + 1
                        ' ReDim Preserve keeps earlier entries while adding one slot to each array
                        ' in step.
                        ReDim Preserve OutStrNyukinDay(W_intIdx), OutIntBlcNo(W_intIdx)
                        OutStrNyukinDay(W_intIdx) = W_dr("NyukinDay").ToString
                        OutIntBlcNo(W_intIdx) = CInt(W_dr("BlcNo").ToString)

                    End If
                End If
            Loop

        Catch ex As Exception
            ' Any error while reading, such as CInt on an empty BlcNo, shows a message and ends
            ' the loop. The function still closes and returns the partial sum and the arrays
            ' filled up to that row.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeNyukinSumOutIndexERR", "S", 1)
            Exit Try
        End Try

        W_dr.Close()
        W_cmt.Dispose()

        ' Both close calls run only when this call opened the session, leaving a caller's open
        ' connection untouched.
        If W_blnCloseFlg = True Then
            Call S_JetMdbClosePostNoMdb()
        End If

        'データClose
        If W_blnCloseFlg = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        P_GetTransDtUrikakeNyukinSumOutIndex = W_dblTotalKinSUM

' The failed-open jump lands here and skips the reader cleanup, because no reader exists yet.
P_GetTransTblDtUrikakeNyukinSumIndexEND:
    End Function

    '売掛入金情報20150624
    Public Function P_GetTransDtUrikakeNyukinSumOutIndexShimeDay(ByVal InStrCustomerCd As String _
                                            , ByVal InStrTargetYYYY As String _
                                            , ByVal InStrTargetMM As String _
                                            , ByVal InStrTargetDD As String _
                                            , ByVal InStrNyukinPreviousYYYYMMDD As String _
                                            , ByRef OutStrNyukinDay() As String _
                                            , ByRef OutIntBlcNo() As Integer _
                                            , ByRef OutStrNyukinDayDel() As String _
                                            , ByRef OutIntBlcNoDel() As Integer) As Double
        ' Works like P_GetTransDtUrikakeNyukinSumOutIndex, with one extra condition on the
        ' KasanFlg '1' branch: YobiDbl2 must equal the target day or be Null. The loop, the output
        ' arrays, the cutoff test and the cleanup are the same as there.
        Dim W_blnCloseFlg As Boolean
        Dim W_cmt As OleDbCommand
        Dim W_dr As OleDbDataReader
        Dim W_intIdx As Integer
        Dim W_intIdxDel As Integer
        Dim W_strNyukinPreviousYYYYMMDD As String
        Dim W_blnFlg As Boolean
        Dim W_strSQL As String
        Dim W_strSQL30 As String
        Dim W_strOrder As String
        Dim W_strFROM_TABLE As String
        Dim W_strIN_SQL As String
        Dim W_dblTotalKin As Double
        Dim W_dblTotalKinSUM As Double

        P_GetTransDtUrikakeNyukinSumOutIndexShimeDay = 0

        W_intIdx = 0
        ReDim OutStrNyukinDay(W_intIdx)
        ReDim OutIntBlcNo(W_intIdx)

        W_intIdxDel = 0
        ReDim OutStrNyukinDayDel(W_intIdxDel)
        ReDim OutIntBlcNoDel(W_intIdxDel)

        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Exit Function
        End If

        '締め前入金日付
        W_strNyukinPreviousYYYYMMDD = InStrNyukinPreviousYYYYMMDD

        'Set Database Open
        W_blnCloseFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetTransTblDtUrikakeNyukinSumIndexEND
            End If
            W_blnCloseFlg = True
        End If

        W_strIN_SQL = "SELECT * "
        'チェック用売掛入金Dt読込み
        If PubIntProductOfKind = 2 Then
            W_strFROM_TABLE = "FROM TblDtUrikakeNyukinHan" & Space(1)
        Else
            W_strFROM_TABLE = "FROM TblDtUrikakeNyukinCP8" & Space(1)
        End If
        W_strSQL30 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") AND (DeleteFlg ='0')"
        W_strSQL30 = W_strSQL30 & " AND ("
        W_strSQL30 = W_strSQL30 & "("
        W_strSQL30 = W_strSQL30 & "(KasanFlg ='0')"
        W_strSQL30 = W_strSQL30 & " AND (NyukinDay <='" & Replace(W_strNyukinPreviousYYYYMMDD, "'", "''") & "')"
        W_strSQL30 = W_strSQL30 & ")"
        W_strSQL30 = W_strSQL30 & " OR"
        W_strSQL30 = W_strSQL30 & " ("
        W_strSQL30 = W_strSQL30 & "(KasanFlg ='1')"
        W_strSQL30 = W_strSQL30 & " AND (KasanBillYYYY ='" & Replace(InStrTargetYYYY, "'", "''") & "')"
        W_strSQL30 = W_strSQL30 & " AND (KasanBillMM ='" & Replace(InStrTargetMM, "'", "''") & "')"
        ' Example: InStrTargetDD "20" adds AND ((YobiDbl2 =20) OR (YobiDbl2 Is Null)). A blank or
        ' non-numeric day matches YobiDbl2 = 0 instead, and a Null YobiDbl2 matches any day.
        If IsNumeric(InStrTargetDD) Then
            W_strSQL30 = W_strSQL30 & " AND ((YobiDbl2 =" & CDbl(InStrTargetDD) & ")"
        Else
            W_strSQL30 = W_strSQL30 & " AND ((YobiDbl2 = 0)"
        End If
        W_strSQL30 = W_strSQL30 & " OR (YobiDbl2 Is Null))"

        ' The first parenthesis closes the KasanFlg '1' group and the second closes the OR group
        ' opened after DeleteFlg; the YobiDbl2 pair is already balanced above.
        W_strSQL30 = W_strSQL30 & ")"
        W_strSQL30 = W_strSQL30 & ")"

        W_strOrder = " ORDER BY NyukinDay,BlcNo "
        W_strSQL = W_strIN_SQL & W_strFROM_TABLE & W_strSQL30 & W_strOrder
        W_cmt = New OleDbCommand(W_strSQL, PubCnDatRo)
        W_dr = W_cmt.ExecuteReader()
        W_dblTotalKinSUM = 0
        Try
            '売掛入金Dtの存在チェック
            Do Until W_dr.Read = False
                If IsNumeric(Trim(W_dr("TotalKin").ToString & Space(1))) = True AndAlso _
                   Not Trim(W_dr("TotalKin").ToString & Space(1)) = 0 Then
                    '20120219万が一、価格が入っていない場合考慮
                    '金額抽出
                    If W_dr("KasanFlg").ToString = "0" Then
                        '売-現金のため入金日の日付にかかわらず集計対象とする
                        W_blnFlg = True
                    ElseIf W_dr("NyukinDay").ToString <= W_strNyukinPreviousYYYYMMDD Then
                        W_blnFlg = True
                    Else
                        W_blnFlg = False

                        '削除処理の必要な明細があるかどうか
                        '（明細が存在する場合、締め前入金日付以降の入金日は
                        '　締めごとに全削除して、加算した上で再作成するため）
                        W_intIdxDel = W_intIdxDel + 1
                        ReDim Preserve OutStrNyukinDayDel(W_intIdxDel), OutIntBlcNoDel(W_intIdxDel)
                        OutStrNyukinDayDel(W_intIdxDel) = W_dr("NyukinDay").ToString
                        OutIntBlcNoDel(W_intIdxDel) = CInt(W_dr("BlcNo").ToString)

                    End If

                    '抽出対象の場合（条件にてすでに絞り込んでいるので他に必要なし）
                    If W_blnFlg = True Then
                        '集計
                        W_dblTotalKin = Trim(W_dr("TotalKin").ToString & Space(1))
                        W_dblTotalKinSUM = W_dblTotalKinSUM + W_dblTotalKin

                        '存在していれば配列に入れる
                        W_intIdx = W_intIdx + 1
                        ReDim Preserve OutStrNyukinDay(W_intIdx), OutIntBlcNo(W_intIdx)
                        OutStrNyukinDay(W_intIdx) = W_dr("NyukinDay").ToString
                        OutIntBlcNo(W_intIdx) = CInt(W_dr("BlcNo").ToString)

                    End If
                End If
            Loop

        Catch ex As Exception
            ' The message names the base function, so a failure here is reported under that name.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeNyukinSumOutIndexERR", "S", 1)
            Exit Try
        End Try

        W_dr.Close()
        W_cmt.Dispose()

        If W_blnCloseFlg = True Then
            Call S_JetMdbClosePostNoMdb()
        End If

        'データClose
        If W_blnCloseFlg = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        P_GetTransDtUrikakeNyukinSumOutIndexShimeDay = W_dblTotalKinSUM

P_GetTransTblDtUrikakeNyukinSumIndexEND:
    End Function


    '売掛入金情報集計
    Public Function P_GetTransDtUrikakeNyukinSum(ByVal InStrCustomerCd As String _
                                            , ByVal InStrTargetYYYY As String _
                                            , ByVal InStrTargetMM As String) As Double
        ' Returns one total for a customer and billing month as the sum of two P_GetSumValue
        ' calls. One covers KasanFlg '0' rows dated up to the month's last day, the other KasanFlg
        ' '1' rows billed to that year and month whatever their NyukinDay. Unlike the index
        ' functions, it has no past-cutoff split and returns no row keys.
        Dim W_strFROM_TABLE As String
        Dim W_strSQL As String
        Dim W_strDATE_SQL30 As String
        Dim W_dblTotalKin As Double
        Dim W_dblTotalKin2 As Double
        Dim W_blnCloseFlg As Boolean
        Dim W_strDay As String


        ' Zero is returned for a blank or non-numeric code and for a failed open.
        P_GetTransDtUrikakeNyukinSum = 0
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Exit Function
        End If

        ' The first day of the month is built as year/month/01, passed to P_GetDateFinishDay, and
        ' the result is formatted with code 201. That text is the NyukinDay cutoff for the
        ' KasanFlg '0' rows.
        W_strDay = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(InStrTargetYYYY & "/" & InStrTargetMM & "/" & "01"), 201)

        'Set Database Open
        W_blnCloseFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetTransTblDtUrikakeNyukinSumMikasanEND
            End If
            W_blnCloseFlg = True
        End If

        W_strSQL = "SELECT Sum([TotalKin]) AS Result1 "

        If PubIntProductOfKind = 2 Then
            W_strFROM_TABLE = "TblDtUrikakeNyukinHan"
        Else
            W_strFROM_TABLE = "TblDtUrikakeNyukinCP8"
        End If

        W_strDATE_SQL30 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") AND (DeleteFlg ='0')"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " AND (KasanFlg ='0')"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " AND (NyukinDay <='" & W_strDay & "')"
        ' The table name, the summed field and the WHERE text go to P_GetSumValue separately, and
        ' its return is kept as a Double.
        W_dblTotalKin2 = P_GetSumValue(W_strFROM_TABLE, "TotalKin", W_strDATE_SQL30)

        W_strDATE_SQL30 = "WHERE (CustomerCd = " & CInt(InStrCustomerCd) & ") AND (DeleteFlg ='0')"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " AND (KasanFlg ='1')"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " AND (KasanBillYYYY ='" & Replace(InStrTargetYYYY, "'", "''") & "')"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " AND (KasanBillMM ='" & Replace(InStrTargetMM, "'", "''") & "')"
        ' The same WHERE variable is rebuilt from scratch for the second sum, so nothing from the
        ' date condition carries over.
        W_dblTotalKin = P_GetSumValue(W_strFROM_TABLE, "TotalKin", W_strDATE_SQL30)

        'データClose
        If W_blnCloseFlg = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        ' Example: KasanFlg '0' rows totalling 30000 and KasanFlg '1' rows totalling 5000 give
        ' 35000.
        P_GetTransDtUrikakeNyukinSum = W_dblTotalKin2 + W_dblTotalKin
' A failed open jumps here with the result still 0.
P_GetTransTblDtUrikakeNyukinSumMikasanEND:
    End Function

    '売掛入金(未完査）集計
    '第一引数：請求先コード
    Public Function P_GetTransDtUrikakeNyukinMikasanSum(ByVal InStrCustomerCd As String) As Double
        ' Totals TotalKin over every non-deleted KasanFlg '0' row of the customer, with no date or
        ' billing-month limit. It can therefore include more rows than the KasanFlg '0' part of
        ' P_GetTransDtUrikakeNyukinSum.
        Dim W_strFROM_TABLE As String
        Dim W_strSQL As String
        Dim W_strDATE_SQL30 As String
        Dim W_blnCloseFlg As Boolean
        Dim W_dblTotalKin As Double


        P_GetTransDtUrikakeNyukinMikasanSum = 0
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Exit Function
        End If

        '----------------------------------------------------------------------------------
        'Set Database Open
        W_blnCloseFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetTransTblDtUrikakeNyukinMikasanSumEND
            End If
            W_blnCloseFlg = True
        End If

        W_strSQL = "SELECT Sum([TotalKin]) AS Result1 "

        If PubIntProductOfKind = 2 Then
            W_strFROM_TABLE = "TblDtUrikakeNyukinHan"
        Else
            W_strFROM_TABLE = "TblDtUrikakeNyukinCP8"
        End If

        ' No date or month condition is added, so all KasanFlg '0' rows count regardless of
        ' NyukinDay.
        W_strDATE_SQL30 = "WHERE"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " (CustomerCd = " & CInt(InStrCustomerCd) & ") AND"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " (DeleteFlg ='0') AND"
        W_strDATE_SQL30 = W_strDATE_SQL30 & " (KasanFlg ='0')"
        W_dblTotalKin = P_GetSumValue(W_strFROM_TABLE, "TotalKin", W_strDATE_SQL30)

        'データClose
        If W_blnCloseFlg = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        P_GetTransDtUrikakeNyukinMikasanSum = W_dblTotalKin
' A failed open or an invalid code leaves the result at 0.
P_GetTransTblDtUrikakeNyukinMikasanSumEND:
    End Function

    '売掛入金明細取得
    '第一引数：請求先コード
    '第二引数：入金日
    '第三引数：ブロックNo
    '返り値  :False・・該当なし
    '         True・・該当あり
    Public Function P_GetTransDtUrikakeNyukinAll(ByVal InStrCustomerCd As String _
                                       , ByVal InStrNyukinDay As String _
                                       , ByVal InStrBlcNo As String _
                                        , ByRef OutStrTbl() As String) As Boolean

        ' Fetches one row by customer, NyukinDay and BlcNo and copies its first 26 columns into
        ' OutStrTbl as text, by position. The result therefore depends on the table's column
        ' order. It returns True only when a row was found and all 26 columns were copied.
        Dim W_Int_Idx As Integer
        Dim W_blnCloseFlg As Boolean
        Dim W_strIN_SQL As String
        Dim W_strSQL10 As String
        Dim W_strFROM As String
        Dim W_strFROM_TABLE As String
        Dim W_strSQL30 As String
        Dim W_cmt As OleDbCommand
        Dim W_dr As OleDbDataReader


        ' The array is sized to indexes 0 to 25 before any check, so callers always get 26 slots,
        ' even on a False result.
        ReDim OutStrTbl(25)
        P_GetTransDtUrikakeNyukinAll = False
        If IsNumeric(Trim(InStrCustomerCd & Space(1))) = False Then
            Exit Function
        End If

        'データオープン
        W_blnCloseFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetTransDtUrikakeNyukinAllEND
            End If
            W_blnCloseFlg = True
        End If

        '売掛入金Dt読込み
        If PubIntProductOfKind = 2 Then
            W_strFROM_TABLE = "TblDtUrikakeNyukinHan"
        Else
            W_strFROM_TABLE = "TblDtUrikakeNyukinCP8"
        End If
        W_strIN_SQL = "SELECT * "
        W_strFROM = "FROM " & W_strFROM_TABLE & " "
        ' No DeleteFlg condition is applied, so a row matches whatever its DeleteFlg value.
        W_strSQL30 = "WHERE (" & "CustomerCd=" & InStrCustomerCd & ")"
        ' The input day is reformatted with the same code 201 used for the month-end cutoff before
        ' it is compared as text.
        W_strSQL30 = W_strSQL30 & " AND (" & "NyukinDay= '" & Replace(MjComStringProc.P_DateFormat2(InStrNyukinDay, 201), "'", "''") & "')"
        ' Val reads the leading number of BlcNo: "3" and "3x" both give 3, and a blank gives 0.
        W_strSQL30 = W_strSQL30 & " AND (" & "BlcNo= " & Val(InStrBlcNo) & ") "

        W_strSQL10 = W_strIN_SQL & W_strFROM & W_strSQL30
        W_cmt = New OleDbCommand(W_strSQL10, PubCnDatRo)
        W_dr = W_cmt.ExecuteReader()
        Try
            ' Only the first matching row is read; HasRows then tells found from not found.
            W_dr.Read()
            If W_dr.HasRows Then
                For W_Int_Idx = 0 To 25
                    ' ToString turns DBNull into an empty string. A row with fewer than 26 columns
                    ' raises an error that the Catch reports, and the result stays False.
                    OutStrTbl(W_Int_Idx) = W_dr(W_Int_Idx).ToString & ""
                Next
                P_GetTransDtUrikakeNyukinAll = True
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransDtUrikakeNyukinAll ERR", "S", 1)
            Exit Try
        End Try
        W_dr.Close()
        W_cmt.Dispose()
        'データClose
        If W_blnCloseFlg = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
P_GetTransDtUrikakeNyukinAllEND:

    End Function


    '請求先情報読込み
    '第一引数:請求先コード
    '第二引数:抽出フィールドNo
    Public Function P_GetTransCustomer(ByVal InStrIndex As String _
                                     , ByVal InIntGetField As Integer) As String
        ' Looks up one TblMfCustomer row by CustomerCd and returns a string shaped by
        ' InIntGetField. Most shapes are tab-separated, and callers split them by position, so
        ' adding or moving a field shifts every later index.
        Dim W_WHERE_STR As String
        Dim W_FIELD_STR As String
        Dim W_FIELD_STR10 As String
        Dim W_FIELD_STR20 As String
        Dim W_WORK_STR As String
        Dim W_blnCloseFlg As Boolean
        Dim W_Cmd As OleDbCommand
        Dim W_Dr As OleDbDataReader
        Dim W_PostNo As String
        Dim W_PrefCityNm() As String
        P_GetTransCustomer = ""

        ' A blank or non-numeric code returns an empty string, the same as a code with no row.
        If IsNumeric(Trim(InStrIndex & Space(1))) = False Then 'ADD 2018/10/17 請求先コード未入力を除外
            Exit Function
        End If

        'データオープン中でない場合
        W_blnCloseFlg = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                GoTo P_GetTransCustomerEND
            End If
            W_blnCloseFlg = True
        End If

        W_FIELD_STR20 = "SELECT TblMfCustomer.* "

        W_FIELD_STR10 = "FROM TblMfCustomer "

        W_WHERE_STR = "WHERE ("
        W_WHERE_STR = W_WHERE_STR & "TblMfCustomer.CustomerCd=" & InStrIndex & ""
        W_WHERE_STR = W_WHERE_STR & ") "

        W_FIELD_STR = W_FIELD_STR20 & W_FIELD_STR10 & W_WHERE_STR
        W_Cmd = New OleDbCommand(W_FIELD_STR, PubCnDatRo)
        ' W_Dr is set to Nothing before the Try so the cleanup can tell whether ExecuteReader
        ' produced a reader before closing it.
        W_Dr = Nothing

        Try
            W_Dr = W_Cmd.ExecuteReader()
            W_Dr.Read()

            If W_Dr.HasRows Then
                ' W_PostNo holds PostNo as returned by P_GetPostNoString, and it is the value
                ' written into the output. Case 1 passes it to P_GetTransPostNoPrefCityNm, while
                ' cases 2, 5 and 7 pass the raw PostNo to that lookup.
                W_PostNo = MjComStringProc.P_GetPostNoString(W_Dr("PostNo").ToString & "")

                Select Case InIntGetField
                    Case 0  '判断用抽出
                        ' Case 0 only reports existence: "1" if the row was found, otherwise the
                        ' empty default.
                        P_GetTransCustomer = "1"
                    Case 1  '英大体用
                        W_WORK_STR = P_GetTransPostNoPrefCityNm(W_PostNo, W_Dr("CityCd").ToString, 6)
                        W_PrefCityNm = W_WORK_STR.Split(vbTab)

                        ' Sixteen fields, each followed by a tab, plus the two lookup parts make
                        ' 18 fields at indexes 0 to 17, with W_PostNo at index 6.
                        W_WORK_STR = W_Dr("CutomerName").ToString & vbTab & W_Dr("CustomerKana").ToString & vbTab _
                                   & W_Dr("CustomerGroupName").ToString & vbTab & W_Dr("CustomerStaffName").ToString & vbTab _
                                   & W_Dr("CustomerBD").ToString & vbTab _
                                   & W_Dr("CityCd").ToString & vbTab & W_PostNo & vbTab _
                                   & W_Dr("ChoikiName").ToString & vbTab & W_Dr("Banchi").ToString & vbTab _
                                   & W_Dr("BuillName").ToString & vbTab & W_Dr("RoomNo").ToString & vbTab _
                                   & W_Dr("TelNo").ToString & vbTab & W_Dr("Tel_InSideNo").ToString & vbTab _
                                   & W_Dr("Tel_CellNo").ToString & vbTab & W_Dr("Tel_FaxNo").ToString & vbTab _
                                   & W_Dr("StaffCd").ToString & vbTab
                        ' Split on a non-null string yields at least one part, so the first part
                        ' is present; the second may be missing, which the next check covers.
                        If UBound(W_PrefCityNm) >= 0 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(0) & vbTab
                        Else
                            W_WORK_STR = W_WORK_STR & vbTab
                        End If
                        ' With no second part the string ends on a tab, so a caller still sees an
                        ' empty last field and the count stays 18.
                        If UBound(W_PrefCityNm) >= 1 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(1) & ""
                        Else
                            W_WORK_STR = W_WORK_STR & ""
                        End If
                        P_GetTransCustomer = W_WORK_STR
                    Case 2  '新郵便番号
                        W_WORK_STR = P_GetTransPostNoPrefCityNm(W_Dr("PostNo").ToString, W_Dr("CityCd").ToString, 6)
                        W_PrefCityNm = W_WORK_STR.Split(vbTab)

                        W_WORK_STR = W_Dr("CutomerName").ToString & vbTab & W_Dr("CustomerKana").ToString & vbTab _
                                   & W_Dr("CustomerGroupName").ToString & vbTab & W_Dr("CustomerStaffName").ToString & vbTab _
                                   & W_Dr("CustomerBD").ToString & vbTab _
                                   & W_Dr("CityCd").ToString & vbTab & W_PostNo & vbTab _
                                   & W_Dr("ChoikiName").ToString & vbTab & W_Dr("Banchi").ToString & vbTab _
                                   & W_Dr("BuillName").ToString & vbTab & W_Dr("RoomNo").ToString & vbTab _
                                   & W_Dr("TelNo").ToString & vbTab & W_Dr("Tel_InSideNo").ToString & vbTab _
                                   & W_Dr("Tel_CellNo").ToString & vbTab & W_Dr("Tel_FaxNo").ToString & vbTab _
                                   & W_Dr("StaffCd").ToString & vbTab
                        If UBound(W_PrefCityNm) >= 0 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(0) & vbTab
                        Else
                            W_WORK_STR = W_WORK_STR & vbTab
                        End If
                        If UBound(W_PrefCityNm) >= 1 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(1) & ""
                        Else
                            W_WORK_STR = W_WORK_STR & ""
                        End If
                        ' Case 2 appends KbnCustomer, BillKubun and BillingCd as indexes 18 to 20.
                        W_WORK_STR = W_WORK_STR & vbTab & W_Dr("KbnCustomer").ToString
                        W_WORK_STR = W_WORK_STR & vbTab & W_Dr("BillKubun").ToString
                        'ADD START 2020/02/20 請求先コード追加
                        W_WORK_STR = W_WORK_STR & vbTab & W_Dr("BillingCd").ToString
                        'ADD E N D 2020/02/20 請求先コード追加
                        P_GetTransCustomer = W_WORK_STR
                    Case 3  '得意先名のみ
                        P_GetTransCustomer = W_Dr("CutomerName").ToString
                    Case 4  '請求区分,請求書まとめフラグのみ
                        ' Case 4 returns BillKubun and BillingCd separated by one tab.
                        P_GetTransCustomer = W_Dr("BillKubun").ToString & vbTab & W_Dr("BillingCd").ToString & ""
                    Case 5  '売上伝票テーブル書込み用
                        W_WORK_STR = P_GetTransPostNoPrefCityNm(W_Dr("PostNo").ToString, W_Dr("CityCd").ToString, 6)
                        W_PrefCityNm = W_WORK_STR.Split(vbTab)

                        ' Case 5 gives two tab-separated fields. The first is the three name
                        ' fields joined by single spaces; the second is the lookup parts and the
                        ' address fields run together with no separator.
                        W_WORK_STR = W_Dr("CutomerName").ToString & Space(1) & W_Dr("CustomerGroupName").ToString & Space(1) & W_Dr("CustomerStaffName").ToString & vbTab
                        If UBound(W_PrefCityNm) >= 0 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(0) & ""
                        Else
                            W_WORK_STR = W_WORK_STR & ""
                        End If
                        If UBound(W_PrefCityNm) >= 1 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(1) & ""
                        Else
                            W_WORK_STR = W_WORK_STR & ""
                        End If
                        W_WORK_STR = W_WORK_STR & W_Dr("ChoikiName").ToString & _
                                              "" & W_Dr("Banchi").ToString & _
                                              "" & W_Dr("BuillName").ToString & _
                                              "" & W_Dr("RoomNo").ToString & _
                                              ""
                        P_GetTransCustomer = W_WORK_STR
                    Case 6  '請求区分
                        P_GetTransCustomer = W_Dr("BillKubun").ToString
                        'ADD START 2012/03/13 物販締め対応
                    Case 7
                        W_WORK_STR = P_GetTransPostNoPrefCityNm(W_Dr("PostNo").ToString, W_Dr("CityCd").ToString, 6)
                        W_PrefCityNm = W_WORK_STR.Split(vbTab)

                        W_WORK_STR = W_Dr("CutomerName").ToString & vbTab & W_Dr("CustomerKana").ToString & vbTab _
                                   & W_Dr("CustomerGroupName").ToString & vbTab & W_Dr("CustomerStaffName").ToString & vbTab _
                                   & W_Dr("CustomerBD").ToString & vbTab _
                                   & W_Dr("CityCd").ToString & vbTab & W_PostNo & vbTab _
                                   & W_Dr("ChoikiName").ToString & vbTab & W_Dr("Banchi").ToString & vbTab _
                                   & W_Dr("BuillName").ToString & vbTab & W_Dr("RoomNo").ToString & vbTab _
                                   & W_Dr("TelNo").ToString & vbTab & W_Dr("Tel_InSideNo").ToString & vbTab _
                                   & W_Dr("Tel_CellNo").ToString & vbTab & W_Dr("Tel_FaxNo").ToString & vbTab _
                                   & W_Dr("StaffCd").ToString & vbTab
                        If UBound(W_PrefCityNm) >= 0 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(0) & vbTab
                        Else
                            W_WORK_STR = W_WORK_STR & vbTab
                        End If
                        If UBound(W_PrefCityNm) >= 1 Then
                            W_WORK_STR = W_WORK_STR & W_PrefCityNm(1) & ""
                        Else
                            W_WORK_STR = W_WORK_STR & ""
                        End If
                        W_WORK_STR = W_WORK_STR & vbTab & W_Dr("KbnCustomer").ToString
                        W_WORK_STR = W_WORK_STR & vbTab & W_Dr("BillKubun").ToString
                        'ADD START 2020/02/20 請求先コード追加
                        W_WORK_STR = W_WORK_STR & vbTab & W_Dr("BillingCd").ToString
                        'ADD E N D 2020/02/20 請求先コード追加
                        If IsNumeric(Trim(W_Dr("BillShimeDay").ToString & "")) Then
                            W_WORK_STR = W_WORK_STR & vbTab & W_Dr("BillShimeDay").ToString
                        Else
                            W_WORK_STR = W_WORK_STR & vbTab & "0"
                        End If
                        If IsNumeric(Trim(W_Dr("TextYobi1").ToString & "")) Then
                            W_WORK_STR = W_WORK_STR & vbTab & Trim(W_Dr("TextYobi1").ToString & "")
                        Else
                            W_WORK_STR = W_WORK_STR & vbTab & "0"
                        End If
                        P_GetTransCustomer = W_WORK_STR
                    Case 8  '請求区分,請求日
                        ' Unlike case 7, case 8 returns BillShimeDay as stored, even when it is
                        ' blank.
                        P_GetTransCustomer = W_Dr("BillKubun").ToString & vbTab & W_Dr("BillShimeDay").ToString
                        'ADD E N D 2012/03/13 物販締め対応
                    Case Else
                        P_GetTransCustomer = ""  'ナシ
                End Select
            End If
        Catch ex As Exception
            ' A read error shows a message and returns the value assigned before the failure,
            ' which is the empty default unless a case had already finished.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransCustomer", "S", 1)
            Exit Try
        End Try
        ' The reader is closed only if ExecuteReader produced one, and the command is always
        ' disposed.
        If W_Dr IsNot Nothing Then
            W_Dr.Close()
        End If
        W_Cmd.Dispose()
        'データClose
        If W_blnCloseFlg = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
P_GetTransCustomerEND:
    End Function


End Module
