' Reads a tab-separated, Shift-JIS customer import file into FpSpread1 as one 91-column grid row
' per data line. Codes are normalized along the way, address fields are filled from the
' postal-code database, and the customer-code cell is coloured to record its status. P_ReadFile
' builds ObjIntTblID, which maps each grid column to a file column, from the header line, or
' position by position for the older header-less layout. S_SetDblCodeOnSpread reads the colours
' P_ReadFile left in column 0, marks repeated codes and counts them, and continues ProgressBar1
' from where P_ReadFile left it. P_GetFileName lets the user pick a file and stores its path in
' ObjStrFileName.
Imports System.IO
Partial Public Class frm_InportCust
    Inherits System.Windows.Forms.Form

    '/*==========================================================================
    ' * 顧客CSV読込ﾌｫｰﾑデータ領域
    ' *=========================================================================*/

    '/*==========================================================================
    ' * 顧客CSV列構成をリードして郵便番号に該当するデータの存在を調べる
    ' * 戻り値：ファイルの行数
    ' *         0 インポートデータ０件読込時
    ' *=========================================================================*/
    ''' <summary>
    ''' 顧客CSV列構成をリードして郵便番号に該当するデータの存在を調べる
    ''' </summary>
    ''' <returns>
    ''' 読込行数
    ''' </returns>
    Private Function P_ReadFile(ByVal InStrFileName As String) As Integer

        Dim objStrRec() As String         'データ読込用
        Dim IntColCount As Integer
        Dim IntTblID As Integer
        Dim IntMaxUBnd As Integer
        ' The result stays 0 if the postal database cannot be opened or required columns are
        ' missing; otherwise it becomes the number of grid rows written.
        P_ReadFile = 0

        ' Every exit path shown closes and disposes this reader before leaving.
        Dim SrImportFile As StreamReader = New StreamReader(InStrFileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim strKensaku As String

        ' The first line is read before the loop and each later one at the bottom of the loop;
        ' ReadLine returns Nothing at end of file, which ends the loop.
        strKensaku = SrImportFile.ReadLine
        ' Both arrays get one slot per known header name in ObjstrTblHD; -1 in ObjIntTblID means
        ' "no file column supplies this grid column". The column loop reads slots up to 83, so
        ' ObjstrTblHD must have at least 84 entries.
        ReDim ObjIntTblID(UBound(ObjstrTblHD))
        ReDim ObjBlnYukoCol(UBound(ObjstrTblHD))

        For IntColCount = 0 To UBound(ObjIntTblID)
            ObjBlnYukoCol(IntColCount) = False
            ObjIntTblID(IntColCount) = -1
        Next

        Dim strCheckData As String
        Dim BlnOpenFlg As Boolean
        Dim IntLineCnt As Integer

        Dim StrTempPostNo As String
        Dim StrTempStaffCd As String
        Dim StrTempCityMei As String
        Dim StrTempChouNm As String
        Dim StrTempCityCd As Integer
        Dim astrPostNoData() As String
        Dim astrAdressData() As String
        Dim XStrDelEndWord As String
        Dim strAdress As String
        Dim StrTrimData As String

        BlnOpenFlg = False
        ' The postal database is opened only when it is not already open. BlnOpenFlg records that
        ' this call opened it, so only then is it closed after the loop.
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                strCheckData = "データベースOPENエラー" & vbCrLf & _
                               "処理を中止します。"
                S_MsgBox(strCheckData, "S", 1)
                SrImportFile.Close()
                SrImportFile.Dispose()
                Exit Function
            Else
                BlnOpenFlg = True
            End If
        End If

        IntLineCnt = 0
        Dim BlnReadTblHdFlg As Boolean
        BlnReadTblHdFlg = True

        Do Until IsNothing(strKensaku)

            ObjStrRec = New String(0) {}
            strAdress = strKensaku.ToString
            'CSVを返す
            ObjStrRec = strAdress.Split(vbTab)
            IntMaxUBnd = UBound(ObjStrRec)
            Dim BlnDataReadFlg As Boolean
            BlnDataReadFlg = False

            ' Lines with fewer than four fields are skipped entirely, both before and after the
            ' header; they still refresh the progress bar but add no row.
            If IntMaxUBnd >= 3 Then
                'IntRowCount>3 列数４以上

                If BlnReadTblHdFlg = True Then

                    ' The first line with four or more fields counts as a header only when its
                    ' first four trimmed fields equal the first four names in ObjstrTblHD.
                    If Trim(ObjStrRec(0) & "") = ObjstrTblHD(0) And _
                        Trim(ObjStrRec(1) & "") = ObjstrTblHD(1) And _
                        Trim(ObjStrRec(2) & "") = ObjstrTblHD(2) And _
                        Trim(ObjStrRec(3) & "") = ObjstrTblHD(3) Then

                        ' Each file column is matched against the header names, and the first
                        ' equal name claims that column. If a name appears twice in the file, the
                        ' later column wins because it overwrites the slot. Unknown names are
                        ' ignored.
                        For IntColCount = 0 To UBound(ObjStrRec)
                            For IntTblID = 0 To UBound(ObjstrTblHD)
                                If Trim(ObjStrRec(IntColCount) & "") = ObjstrTblHD(IntTblID) Then
                                    ObjBlnYukoCol(IntTblID) = True
                                    ObjIntTblID(IntTblID) = IntColCount
                                    Exit For
                                End If
                            Next
                        Next
                    Else
                        ''旧データインポート用　追加　１列目が顧客コードx,取引区分、顧客区分、顧客名・・・・

                        For IntColCount = 0 To Math.Min(UBound(ObjStrRec), UBound(ObjIntTblID))
                            ' Header-less layout: file column i feeds grid column i, up to the
                            ' shorter of the two lengths. The line itself is data, so
                            ' BlnDataReadFlg makes it the first imported row.
                            ObjBlnYukoCol(IntColCount) = True
                            ObjIntTblID(IntColCount) = IntColCount
                        Next

                        BlnDataReadFlg = True
                    End If
                    ' Customer code, trade class, customer class, name and postal code (slots 0,
                    ' 1, 2, 3 and 9) are required. If any is unmapped, the user is told which
                    ' ones, and the loop ends before any row is added or the grid is initialized,
                    ' so the function returns 0.
                    If ObjIntTblID(0) = -1 Or ObjIntTblID(1) = -1 Or ObjIntTblID(2) = -1 Or ObjIntTblID(3) = -1 Or ObjIntTblID(9) = -1 Then
                        strCheckData = "下記の必須項目がありません。" & vbCrLf & _
                                        "処理を継続できません。" & vbCrLf & vbCrLf
                        If ObjIntTblID(0) = -1 Then
                            strCheckData = strCheckData & "　顧客コード(C001)" & vbCrLf
                        End If
                        If ObjIntTblID(1) = -1 Then
                            strCheckData = strCheckData & "　取引区分(C002)" & vbCrLf
                        End If
                        If ObjIntTblID(2) = -1 Then
                            strCheckData = strCheckData & "　顧客区分(C003)" & vbCrLf
                        End If
                        If ObjIntTblID(3) = -1 Then
                            strCheckData = strCheckData & "　顧客名(C004)" & vbCrLf
                        End If
                        If ObjIntTblID(9) = -1 Then
                            strCheckData = strCheckData & "　郵便番号(C010)" & vbCrLf
                        End If

                        S_MsgBox(strCheckData, "S", 1)
                        Exit Do
                    End If

                    ' The grid is reset once, right after the column map is accepted and before
                    ' the first data row is written.
                    S_SpdInit()
                    BlnReadTblHdFlg = False
                Else
                    BlnDataReadFlg = True
                End If

                If BlnDataReadFlg = True Then
                    ' The sheet grows by one row per data line, so the current row index is always
                    ' IntLineCnt - 1.
                    IntLineCnt = IntLineCnt + 1
                    FpSpread1.ActiveSheet.RowCount = IntLineCnt
                    StrTempPostNo = ""
                    StrTempCityCd = 0
                    StrTempCityMei = ""
                    StrTempStaffCd = ""
                    XStrDelEndWord = ""
                    StrTempChouNm = ""

                    ' The ObjIntTblID(9) <= UBound check protects against data lines shorter than
                    ' the header. The postal code is normalized first, and then its city code and
                    ' a tab-joined lookup result are fetched. The lookup result supplies the city
                    ' name, the address-1 text (kept in StrTempStaffCd) and the word that
                    ' P_GetAdressChoikiNmDel strips from address 2.
                    If ObjIntTblID(Int(9)) <= UBound(ObjStrRec) Then
                        If ObjIntTblID(Int(9)) <> -1 Then
                            StrTempPostNo = P_GetPostNoString(ObjStrRec(ObjIntTblID(Int(9))) & "")     '半角変換
                            StrTempCityCd = P_GetTransPostNoPrefCityCd(StrTempPostNo)
                            strCheckData = P_GetTransPostNoPrefCityNm(StrTempPostNo, CStr(StrTempCityCd), 6)
                            If strCheckData <> "" Then
                                astrPostNoData = strCheckData.Split(vbTab)
                                If UBound(astrPostNoData) >= 2 Then
                                    StrTempCityMei = astrPostNoData(0)
                                    StrTempStaffCd = astrPostNoData(1)
                                    XStrDelEndWord = astrPostNoData(2)
                                End If
                            End If
                        End If
                    End If

                    Dim StrTemp As String
                    Dim StrTemp1 As String

                    StrTemp = ""
                    StrTemp1 = "0"

                    ' Grid columns 33 and 34 are filled as a pair. If column 33's value gives a
                    ' non-empty lookup with True, StrTemp holds the lookup and StrTemp1 the raw
                    ' value. Otherwise column 34 is looked up with False, and a result other than
                    ' "0" becomes StrTemp1 with the raw column-34 value in StrTemp. Example:
                    ' column 33 gives no lookup, and column 34 value "X" gives "5", so cell 33
                    ' gets "5" and cell 34 gets "X".
                    If ObjIntTblID(Int(33)) <= UBound(ObjStrRec) Then
                        If ObjIntTblID(Int(33)) <> -1 Then
                            StrTemp = P_GetTransTblMfCarEtcStaff(ObjStrRec(ObjIntTblID(Int(33))) & "", True)
                            If StrTemp <> "" Then
                                StrTemp1 = ObjStrRec(ObjIntTblID(Int(33)))
                            End If
                        End If
                    End If

                    If StrTemp1 = "0" Then
                        If ObjIntTblID(34) <= UBound(ObjStrRec) Then
                            If ObjIntTblID(34) <> -1 Then
                                StrTemp1 = P_GetTransTblMfCarEtcStaff(ObjStrRec(ObjIntTblID(34)) & "", False)
                                If StrTemp1 <> "0" Then
                                    StrTemp = ObjStrRec(ObjIntTblID(34))
                                End If
                            End If
                        End If
                    End If

                    ' Grid columns 0 to 83 come from the mapped file columns, trimmed; unmapped or
                    ' out-of-range columns give "". Columns 84 to 90 are computed. Columns run in
                    ' ascending order because column 8 may fill the city name used by 10 to 12,
                    ' and column 12 sets StrTempChouNm, which column 13 reads.
                    For IntColCount = 0 To 90

                        If IntColCount <= 83 Then
                            If ObjIntTblID(IntColCount) <> -1 And ObjIntTblID(IntColCount) <= UBound(ObjStrRec) Then
                                StrTrimData = Trim(ObjStrRec(ObjIntTblID(IntColCount)) & "")
                            Else
                                StrTrimData = ""
                            End If
                        Else
                            StrTrimData = ""
                        End If

                        Select Case IntColCount
                            ' The background colour of the code cell encodes the row's status. It
                            ' starts as OK and is changed to Out for a value that is not numeric,
                            ' lies outside 1 to 999999999, or has a fraction. It is changed to
                            ' DblMf when P_GetTransCustomer already finds the code.
                            ' S_SetDblCodeOnSpread relies on these colours.
                            Case 0
                                '顧客cd
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).BackColor = lblCode1Ok.BackColor
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value))) = False Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).BackColor = lblCode2Out.BackColor
                                Else
                                    ' The fraction test compares the number with its CLng
                                    ' rounding. Example: "12.5" rounds to 12, and 12 differs from
                                    ' 12.5, so the cell is marked Out; "12" passes.
                                    If CDbl(StrTrimData) < 1 Or CDbl(StrTrimData) > 999999999 Then
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).BackColor = lblCode2Out.BackColor
                                    ElseIf CDbl(StrTrimData) <> CDbl(CLng(StrTrimData)) Then
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).BackColor = lblCode2Out.BackColor
                                    Else
                                        If P_GetTransCustomer(StrTrimData, 0) <> "" Then
                                            FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).BackColor = lblCode3DblMf.BackColor
                                        End If
                                    End If
                                End If

                            Case 1
                                ''取引区分Cd
                                Select Case StrTrimData
                                    ' Trade class: "0" and "1" become "1", "2" and "T" become "2",
                                    ' and anything else, including an empty value, becomes "3".
                                    Case "0", "1"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"      '掛率0.0%(通常)
                                    Case "2", "T"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2"      '掛率0.5%
                                    Case "3"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "3"      '掛率1.2%
                                    Case Else
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "3"      '掛率1.2%
                                End Select

                            Case 2
                                '顧客区分Cd
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = ""
                                ' Customer class: "1" stays "1", "2" stays "2", and "3" is stored
                                ' as "4". For any other value, a non-empty file column 5 gives
                                ' "2". Otherwise the default is "1", unless file column 6 is
                                ' non-empty, which also gives "2".
                                Select Case StrTrimData
                                    Case "1"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"      '取次
                                    Case "2"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2"      '系列外
                                    Case "3"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "4"      '特約
                                    Case Else
                                        '未入力......1:取次 2:系列外 3/特約の場合
                                        If ObjIntTblID(5) <= UBound(ObjStrRec) Then
                                            If ObjIntTblID(5) <> -1 Then
                                                If Trim(ObjStrRec(ObjIntTblID(5)) & "") <> "" Then
                                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2"      '系列外
                                                End If
                                            End If
                                        End If
                                        If FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "" Then
                                            FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"      '取次
                                            If ObjIntTblID(6) <= UBound(ObjStrRec) Then
                                                If ObjIntTblID(6) <> -1 Then
                                                    If Trim(ObjStrRec(ObjIntTblID(6)) & "") <> "" Then
                                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2"      '系列外
                                                    End If
                                                End If
                                            End If
                                        End If
                                End Select

                            ' The last delivery date is kept as typed only when P_IsDate accepts
                            ' it; otherwise the cell is left empty.
                            Case 7
                                '最終納品日
                                If P_IsDate(StrTrimData) Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = ""
                                End If
                            Case 8
                                '住所(地区cd)
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = 0
                                ' A city code found from the postal code takes priority. Otherwise
                                ' a numeric file value is kept only if P_GetTransCity returns at
                                ' least two tab fields; it then also fills the city name and
                                ' address 1 where the postal lookup left them empty. In every
                                ' other case the cell stays 0.
                                If StrTempCityCd = 0 Then
                                    If ObjIntTblID(8) <= UBound(ObjStrRec) Then
                                        If ObjIntTblID(8) <> -1 Then
                                            If IsNumeric(Trim(ObjStrRec(ObjIntTblID(8)) & "")) Then
                                                strCheckData = P_GetTransCity(Trim(ObjStrRec(ObjIntTblID(8)) & ""), 1)
                                                If Trim(strCheckData & "") <> "" Then
                                                    astrPostNoData = strCheckData.Split(vbTab)
                                                    If UBound(astrPostNoData) >= 1 Then
                                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = Trim(ObjStrRec(ObjIntTblID(8)) & "")
                                                        If StrTempCityMei = "" Then
                                                            StrTempCityMei = astrPostNoData(0)
                                                        End If
                                                        If StrTempStaffCd = "" Then
                                                            StrTempStaffCd = astrPostNoData(1)
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTempCityCd
                                End If

                            ' This column holds the normalized postal code, not the raw file text.
                            Case 9
                                '郵便番号
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTempPostNo

                            ' Looked-up city name first, raw file value as fallback.
                            Case 10
                                '住所（市名）
                                If StrTempCityMei <> "" Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTempCityMei
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                End If

                            ' The address-1 text from the lookup is used whenever a city name is
                            ' known, which keeps the two consistent; otherwise the raw value is
                            ' used.
                            Case 11
                                '住所１
                                If StrTempCityMei <> "" Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTempStaffCd
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                End If
                            Case 12
                                '住所２
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = ""
                                ' The raw address 2 is first reduced with the city name and
                                ' address 1, then passed with XStrDelEndWord to
                                ' P_GetAdressChoikiNmDel. If that second step changes nothing, the
                                ' reduced text is stored. Otherwise the cell gets XStrDelEndWord,
                                ' and the stripped remainder is kept in StrTempChouNm.
                                astrAdressData = New String(1) {}
                                astrAdressData(0) = P_GetAdressChoikiNm(StrTrimData, StrTempCityMei, StrTempStaffCd)
                                astrAdressData(1) = P_GetAdressChoikiNmDel(astrAdressData(0), XStrDelEndWord)
                                If astrAdressData(0) = astrAdressData(1) Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = astrAdressData(0)
                                    StrTempChouNm = ""
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = XStrDelEndWord
                                    StrTempChouNm = astrAdressData(1)
                                End If

                            ' An empty value here is filled with the remainder that column 12 left
                            ' in StrTempChouNm.
                            Case 13
                                '電話番号１
                                If StrTrimData <> "" Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTempChouNm
                                End If

                            Case 14
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                            Case 15
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                            Case 25, 26
                                ' "1" and "-1" become "1", "2" stays "2", and anything else,
                                ' including an empty value, becomes "0".
                                Select Case StrTrimData
                                    Case "1", "-1"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"      '元帳必要
                                    Case "2"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2"      '元帳出力不要
                                    Case Else
                                        '未入力.........”0"　出力不要
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"      '出力不要
                                End Select
                            Case 27, 28, 29, 30
                                ' Only "1" counts as needed; every other value, including an empty
                                ' one, is stored as "2".
                                Select Case StrTrimData
                                    Case "1"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"      '必要
                                    Case Else
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2"      '不要
                                End Select
                            Case 33
                                '摘要
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTemp1
                            Case 34
                                ' 運賃管理先数値3行 半角
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTemp

                            Case 35, 36, 37, 38, 39, 50, 51, 52, 53, 54, 55, 56, 57, 58, _
                                59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69
                                ' Valid dates are reformatted through P_DateFormat2 with mode 0;
                                ' invalid or empty dates become "".
                                If P_IsDate(StrTrimData) Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = P_DateFormat2(StrTrimData, 0)     'YYYYMM　VERへのアップデート移行
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = ""
                                End If
                            Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49
                                ' Only "1" marks the column as a billing target; anything else
                                ' becomes "2".
                                Select Case StrTrimData
                                    Case "1"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1" '請求先
                                    Case Else
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "2" '請求先でない
                                End Select
                            Case 70
                                '謝恩区分
                                '(旧)未入力「０」特約D「１」特約1　「２」 特約2　「３」
                                '(新)未入力「１」特約1　「２」 特約2　「３」

                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"
                                ' The default is "1", so empty, "0" and any other unknown value
                                ' all become "1"; only "1", "2" and "3" are kept as typed.
                                Select Case StrTrimData
                                    Case "1", "2"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData  '特約
                                    Case "3"
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData  '特約
                                End Select
                            Case 71
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData             '謝恩金額
                            ' The amount is copied only when the raw file value of column 70 is
                            ' exactly "3"; otherwise the cell is "0". The raw value is compared,
                            ' not the normalized cell.
                            Case 72
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                                If ObjIntTblID(Int(70)) <= UBound(ObjStrRec) Then
                                    If ObjIntTblID(Int(70)) <> -1 Then
                                        If Trim(ObjStrRec(ObjIntTblID(Int(70))) & "") = "3" Then
                                            FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData             '謝恩金額
                                        End If
                                    End If
                                End If

                            ' Only "2" is kept; everything else becomes "1".
                            Case 80, 81, 82
                                '標準日付
                                If StrTrimData = "2" Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "1"
                                End If
                            ' Any value that IsNumeric accepts is kept as typed; anything else
                            ' becomes "0".
                            Case 83
                                '管理区分
                                If IsNumeric(StrTrimData) Then
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                                End If
                            Case 85
                                '登録日付
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = P_GetDayOfNow(1)
                            Case 86
                                '作成者cd
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = Trim(PubStrUserId & Space(1))
                            Case 87
                                '更新日付
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = P_GetDayOfNow(1)
                            Case 88
                                '更新者cd
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = Trim(PubStrUserId & Space(1))
                            Case 89
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                            ' This column stores the first field of the line, a tab, and
                            ' P_GetDayOfNow(0). It uses file field 0 directly rather than the
                            ' mapped column.
                            Case 84
                                'DB取込データ格納
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = ObjStrRec(0) & vbTab & _
                                                                                                P_GetDayOfNow(0)
                            ' This column holds the raw first field of the line, and
                            ' S_SetDblCodeOnSpread compares it to find repeated rows.
                            Case 90
                                'CSV全データ格納
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = ObjStrRec(0)
                            ' The day value is used only when the raw column 70 is "2". In that
                            ' case a number from 1 to 31 is kept, and anything else becomes "31".
                            ' For all other column-70 values, or when column 70 is unmapped, the
                            ' cell is "0".
                            Case 73
                                If ObjIntTblID(Int(70)) >= 0 And ObjIntTblID(Int(70)) <= UBound(ObjStrRec) Then
                                    If Trim(ObjStrRec(ObjIntTblID(Int(70))) & "") = "2" Then   '条件特約２の場合、３１日作成処理日にする
                                        If IsNumeric(StrTrimData) Then
                                            If Int(StrTrimData) >= 1 And Int(StrTrimData) <= 31 Then
                                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                            Else
                                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "31"
                                            End If
                                        Else
                                            FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "31"
                                        End If
                                    Else
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                                    End If
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                                End If
                            ' Numeric values whose integer part is from 0 to 5 are kept;
                            ' everything else becomes "0".
                            Case 74
                                If IsNumeric(StrTrimData) Then
                                    If Int(StrTrimData) >= 0 And Int(StrTrimData) <= 5 Then
                                        '内掛率-3-6まで有り　0-5までにする
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData
                                    Else
                                        FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                                    End If
                                Else
                                    FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = "0"
                                End If
                            ' Columns without special handling, such as 3 to 6, 16 to 24, 31, 32
                            ' and 75 to 79, take the trimmed file value as is.
                            Case Else
                                FpSpread1.ActiveSheet.Cells(IntLineCnt - 1, IntColCount).Value = StrTrimData

                        End Select

                    Next

                End If
            End If
            ' The progress bar shows data rows added so far, so ProgressBar1.Maximum must be at
            ' least the final row count.
            ProgressBar1.Value = IntLineCnt
            strKensaku = SrImportFile.ReadLine
        Loop
        ' The reader is closed after normal end of file and after the early exit for missing
        ' required columns.
        SrImportFile.Close()
        SrImportFile.Dispose()

        ' The postal database is closed only if this call opened it, so a connection opened
        ' elsewhere stays open.
        If BlnOpenFlg = True Then
            S_JetMdbClosePostNoMdb()
        End If

        ' The returned count equals the sheet's row count, or 0 if the loop stopped at the
        ' required-column check.
        P_ReadFile = IntLineCnt

    End Function

    ''' <summary>
    ''' ファイル名を取得する
    ''' </summary>
    Private Function P_GetFileName(ByVal InIntExtMode As Integer) As Boolean

        ' The mode argument chooses the file-type filters. The function returns True and sets
        ' ObjStrFileName only when the user confirms; on cancel it returns False and leaves
        ' ObjStrFileName unchanged.
        Dim objOpOpenFindFile As New OpenFileDialog
        P_GetFileName = False
        With objOpOpenFindFile
            Try
                ' The default folder is used only when Dir finds it as a directory. Both that
                ' check and any exception fall back to the root of drive C.
                If Dir(P_GetPathNameChange(ObjStrDefaultDir, 0), FileAttribute.Directory) <> "" Then
                    .InitialDirectory = P_GetPathNameChange(ObjStrDefaultDir, 1)
                Else
                    .InitialDirectory = "c:\"
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
                .InitialDirectory = "c:\"
            End Try

            ' Mode 2 allows only PostNo.mdb. Modes 1, 3 and 4 order csv, txt and all files
            ' differently, and any other value also offers mdb files.
            Select Case InIntExtMode
                Case 1
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case 2
                    .Filter = "郵便番号辞書更新ファイル (PostNo.mdb)|PostNo.mdb"
                Case 3
                    .Filter = "All files (*.*)|*.*|csv files (*.csv)|*.csv|txt files (*.txt)|*.txt"
                Case 4
                    .Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
                Case Else
                    .Filter = "csv files (*.csv)|*.csv|txt files (*.txt)|*.txt|mdb files (*.mdb)|*.mdb|All files (*.*)|*.*"

            End Select

            ' FilterIndex is 1-based, so the first filter of the chosen list is preselected.
            .FilterIndex = 1

            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            .RestoreDirectory = True

            If objOpOpenFindFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ObjStrFileName = objOpOpenFindFile.FileName
                P_GetFileName = True
            End If
        End With

    End Function


    ''' <summary>
    ''' Scans the grid after P_ReadFile. For each row still coloured OK, every later OK row with the
    ''' same column-90 value is recoloured DblImpData and counted in ObjIntDblIndexCntImpData. Rows
    ''' coloured DblMf are counted in ObjIntDblIndexCnt. Because recoloured rows are no longer OK,
    ''' each group is scanned only once: three equal rows leave the first OK and add 2 to the count.
    ''' The loop variable IntColCount walks rows.
    ''' </summary>
    Private Sub S_SetDblCodeOnSpread()

        Dim intSetProgressMax As Integer
        ' Progress continues from the value P_ReadFile left, so this pass appears as a second
        ' stretch of the same bar.
        intSetProgressMax = ProgressBar1.Value
        ObjIntDblIndexCnt = 0
        ObjIntDblIndexCntImpData = 0

        Dim IntColCount As Integer
        Dim IntColNoforTorihiki As Integer

        ' Each row is compared with every later row, so the work grows with the square of the row
        ' count.
        For IntColCount = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If FpSpread1.ActiveSheet.Cells(IntColCount, 0).BackColor = lblCode1Ok.BackColor Then
                If IntColCount < FpSpread1.ActiveSheet.RowCount - 1 Then
                    For IntColNoforTorihiki = IntColCount + 1 To FpSpread1.ActiveSheet.RowCount - 1
                        ' The outer row keeps its OK colour; only later matches are recoloured, so
                        ' the first occurrence of a value remains importable.
                        If FpSpread1.ActiveSheet.Cells(IntColCount, 90).Value = FpSpread1.ActiveSheet.Cells(IntColNoforTorihiki, 90).Value And _
                             FpSpread1.ActiveSheet.Cells(IntColNoforTorihiki, 0).BackColor = lblCode1Ok.BackColor Then
                            FpSpread1.ActiveSheet.Cells(IntColNoforTorihiki, 0).BackColor = lblCode4DblImpData.BackColor
                            ObjIntDblIndexCntImpData = ObjIntDblIndexCntImpData + 1
                        End If
                    Next
                End If

            Else
                ' Rows coloured Out or DblImpData fall through here and are not counted.
                If FpSpread1.ActiveSheet.Cells(IntColCount, 0).BackColor = lblCode3DblMf.BackColor Then
                    ObjIntDblIndexCnt = ObjIntDblIndexCnt + 1

                End If

            End If
            ' The bar is advanced only while the new value fits within Maximum, because setting
            ' Value above Maximum would throw.
            If ProgressBar1.Maximum >= intSetProgressMax + IntColCount Then
                ProgressBar1.Value = intSetProgressMax + IntColCount
            End If
        Next

    End Sub

End Class
