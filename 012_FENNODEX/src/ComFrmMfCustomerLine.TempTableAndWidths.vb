' Copies the customers chosen by the form's current query into the TmpMfCustomer table of the
' temporary Jet database, and saves and restores the widths of FpSpread1's columns through the
' application's ini file. P_MakeTmpMfCustomer reads from PubCnDat and writes one row per customer
' through PubCnectTemp1. It opens the temporary database itself only when PubBlnOpenModeTemp1 is
' False, and the close at its end runs only when this call did the opening. The target mode picks
' both the sort order and the row layout: a bare code list, one pre-formatted address-and-name
' text block, or address and name parts in separate columns. S_SetSpreadWidth and P_GetSpreadWidth
' share the key ObjCnStrSpdW_Key and one tab-separated format, so the reader must parse exactly
' what the writer stores.
Imports System.Data.OleDb

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ini key under which S_SetSpreadWidth writes and P_GetSpreadWidth reads the tab-joined
    ''' widths; the two routines see each other's data only while this holds the same value.
    ''' </summary>
    Dim ObjCnStrSpdW_Key As String
    ''' <summary>
    ''' SELECT part of the customer query; for modes 4 to 7 it must supply every column read below
    ''' (CustomerCd, PostNo, CityCd, PrefName, CityName, ChoikiName, Banchi, BuillName, RoomNo,
    ''' KbnCustomer, CutomerName, CustomerGroupName, CustomerStaffName).
    ''' </summary>
    Dim ObjStrSqlNowSel As String
    ''' <summary>
    ''' FROM part of the customer query; both ORDER BY forms qualify columns with TblMfCustomer, so
    ''' that table must appear here.
    ''' </summary>
    Dim ObjStrSqlNowFrm As String

    '一時テーブル作成処理
    Private Function P_MakeTmpMfCustomer(ByVal InintTargetMode As Integer) As Integer
        Dim IntRen As Integer

        Dim objCmd As OleDbCommand
        Dim objDr As OleDbDataReader

        Dim IntRowCnt As Integer

        ' Line-length limit used only by the text-block layout of modes 4 and 5; it stays 0 for
        ' the other modes.
        Dim IntMaxClm As Integer
        ' PageID counter for modes 2 and 3; it starts at 0 and is bumped before each insert, so
        ' PageIDs run 1, 2, 3 and so on.
        Dim IntCutPoint As Integer
        Dim IntColCnt As Integer

        Dim strArg2 As String
        Dim strArg3 As String
        Dim strArg6 As String

        Dim objCmdIns As OleDbCommand

        Dim strInsSql As String
        Dim strValSql As String

        Dim blnOpenFlag As Boolean
        Dim strMsgString As String
        Dim strMsgPara As String
        Dim intMsgKind As Integer
        Dim strMsgTitle As String

        ' Address lines go in strTbl5 and name lines in strTbl6; both are filled from index 1,
        ' leaving element 0 empty, so UBound equals the number of lines.
        Dim strTbl5() As String
        Dim strTbl6() As String
        ' Reused: first holds the postal lookup result, later the joined text block for Adress1.
        Dim strAddress6 As String

        Dim strPrefName As String
        Dim strCityname As String

        Dim strArg1 As String

        ' Remembers whether this call opened the temp database, so only this call's own open is
        ' closed again.
        blnOpenFlag = False

        'TEMP ｵｰﾌﾟﾝ ｴﾗｰ
        P_MakeTmpMfCustomer = 0
        ' The temp database is opened here only when it is not already open; the result of 0 set
        ' just above is what a failed open returns.
        If PubBlnOpenModeTemp1 = False Then
            If P_JetMdbOpenTempMdb1() = False Then
                strMsgString = "TEMP データベース OPEN エラー" & vbCrLf & "処理を継続できません。"
                strMsgPara = "S"
                intMsgKind = 1
                S_MsgBox(strMsgString, strMsgPara, intMsgKind)
                Exit Function
            End If
            blnOpenFlag = True
        End If

        'TEMP.MDB INSERT用 一時テーブル DELETE
        strArg1 = "TmpMfCustomer" 'テーブル名

        ' Runs before the source query, so a failure stops before anything is read; the temp
        ' database is closed only if this call opened it, and the result stays 0.
        If P_JetTempMdb1TableDelete(strArg1) = False Then
            strMsgString = "TEMP TABLE DELETE エラー" & vbCrLf & "処理を継続できません。"
            strMsgPara = "S"
            intMsgKind = 1
            S_MsgBox(strMsgString, strMsgPara, intMsgKind)
            If blnOpenFlag = True Then
                S_JetMdbCloseTempMdb1()
            End If
            Exit Function
        End If

        ' Modes 2, 4 and 6 sort by kana, then name, group, staff and finally CustomerCd as the
        ' tie-breaker; 3, 5 and 7 sort by code alone. Any other mode also gets code order here but
        ' is rejected below.
        Select Case InintTargetMode
            Case 2, 4, 6
                strValSql = " ORDER BY TblMfCustomer.CustomerKana, TblMfCustomer.CutomerName, TblMfCustomer.CustomerGroupName, TblMfCustomer.CustomerStaffName, TblMfCustomer.CustomerCd"
            Case Else
                strValSql = " ORDER BY TblMfCustomer.CustomerCd "
        End Select

        ' The parts are joined with no separator, so each of them must carry its own leading
        ' space; the ORDER BY text already begins with one.
        objCmd = New OleDbCommand(ObjStrSqlNowSel & ObjStrSqlNowFrm & ObjStrSqlNowWhr & strValSql, PubCnDat)
        objDr = objCmd.ExecuteReader()

        ' Counts rows read, including rows whose insert fails, and becomes the return value.
        IntRowCnt = 0
        Try
            IntMaxClm = 0
            IntCutPoint = 0
            strInsSql = ""

            ' Builds the INSERT column list once; each row then appends only its value list.
            Select Case InintTargetMode
                Case 2, 3
                    strInsSql = "INSERT INTO TmpMfCustomer "
                    strInsSql = strInsSql & " (PageID, SortID, CustomerCD, FootNotes) "
                    strInsSql = strInsSql & "values ("
                Case 4, 5
                    ' 20 characters per line, counted as .NET string length, so a full-width
                    ' character counts as one.
                    IntMaxClm = 20
                    IntCutPoint = 23
                    strInsSql = "INSERT INTO TmpMfCustomer "
                    strInsSql = strInsSql & " (PageID, SortID, StartID, CustomerCD, PostNo, Adress1, FootNotes, YobiMemo1) "
                    strInsSql = strInsSql & "values ("
                Case 6, 7
                    strInsSql = "INSERT INTO TmpMfCustomer "
                    strInsSql = strInsSql & " (PageID, SortID, StartID, CustomerCD, PostNo, "
                    strInsSql = strInsSql & "Adress1, Adress2, Adress3, Adress4, Adress5, "
                    strInsSql = strInsSql & "CutomerName1, CutomerName2, CutomerName3, CutomerName4, CutomerName5, "
                    strInsSql = strInsSql & "FootNotes, YobiMemo1) "
                    strInsSql = strInsSql & "values ("
                ' An unknown mode exits from inside the Try, so the Finally still closes the
                ' reader, and the function returns the 0 set at the start.
                Case Else
                    strInsSql = ""
                    strMsgString = "引数エラー ARG=" & InintTargetMode & vbCrLf & "処理を継続できません。"
                    strMsgPara = "S"
                    intMsgKind = 1
                    S_MsgBox(strMsgString, strMsgPara, intMsgKind)
                    Exit Function
            End Select

            ' One insert per source row, in the query's sort order.
            While objDr.Read()
                IntCutPoint = IntCutPoint + 1
                IntRowCnt = IntRowCnt + 1
                Select Case InintTargetMode
                    Case 2, 3
                        ' Modes 2 and 3: PageID, SortID 0, the customer code, and an empty
                        ' FootNotes.
                        strValSql = IntCutPoint & ", 0, "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CustomerCd").ToString()) & "', "
                        strValSql = strValSql & "''"
                        strValSql = strValSql & ") "
                    Case 4, 5
                        ' Modes 4 and 5: PageID is the row count, SortID and StartID are 0, and
                        ' FootNotes later receives the customer code again.
                        strValSql = IntRowCnt & ", 0, 0, "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CustomerCd").ToString()) & "', "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("PostNo").ToString()) & "', "

                        'ADD START 2011.03.16
                        '郵便番号Master内存在する場合は置く換える
                        ReDim strTbl5(0)
                        ' The postal lookup returns a tab-separated prefecture and city name; a
                        ' blank result means no match, and the record's own PrefName and CityName
                        ' are used instead.
                        strAddress6 = MjComTranslator.P_GetTransPostNoPrefCityNm(objDr("PostNo").ToString & "", objDr("CityCd").ToString & "", 6)
                        If Trim(strAddress6 & "") <> "" Then
                            strTbl5 = strAddress6.Split(vbTab)
                            strPrefName = strTbl5(0)
                            strCityname = strTbl5(1)
                        Else
                            strPrefName = objDr("PrefName").ToString()
                            strCityname = objDr("CityName").ToString()
                        End If
                        'ADD END 2011.03.16
                        strArg2 = objDr("ChoikiName").ToString()
                        strArg3 = objDr("Banchi").ToString()
                        ' Building and room are joined by a space and trimmed, so a blank room
                        ' leaves no trailing space and two blanks give an empty string.
                        strArg6 = Trim(objDr("BuillName").ToString() & Space(1) & objDr("RoomNo").ToString() & "")
                        IntColCnt = 0 : ReDim strTbl5(IntColCnt)
                        ' Tries the whole address on one line first. Example: pref 東京都 (3) + city
                        ' 千代田区 (4) + 丸の内 (3) + space + 1-2-3 (5) = 16 characters, which is within
                        ' 20, so one line is kept.
                        If (strPrefName & strCityname & strArg2 & Space(1) & strArg3).Length <= IntMaxClm Then
                            IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = (strPrefName & strCityname & strArg2 & Space(1) & strArg3)
                        Else
                            ' When the full line is too long, prefecture and city share one line
                            ' if they fit; otherwise only the city is kept and the prefecture is
                            ' dropped.
                            If (strPrefName & strCityname).Length <= IntMaxClm Then
                                IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = (strPrefName & strCityname)
                            Else
                                IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = (strCityname)
                            End If
                            ' Town and lot number share a line when they fit within 20 characters,
                            ' else each gets its own line.
                            If (strArg2 & Space(1) & strArg3).Length <= IntMaxClm Then
                                IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = (strArg2 & Space(1) & strArg3)
                            Else
                                IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = strArg2
                                IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = strArg3
                            End If
                        End If
                        ' The building/room line is added only when it is not blank.
                        If Trim(strArg6 & "") <> "" Then
                            IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl5(IntColCnt) : strTbl5(IntColCnt) = strArg6
                        End If

                        IntColCnt = 0 : ReDim strTbl6(IntColCnt)
                        ' KbnCustomer "1" gives a single line of name, three half-width spaces and
                        ' 様; it is indented by four full-width spaces only when it is at most 16
                        ' characters, so the indented line stays within 20.
                        If objDr("KbnCustomer").ToString() = "1" Then
                            IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CutomerName").ToString & Space(3) & "様"
                            If strTbl6(IntColCnt).Length <= IntMaxClm - 4 Then
                                strTbl6(IntColCnt) = StrConv(Space(4), vbWide) & strTbl6(IntColCnt)
                            End If

                        ElseIf Trim(objDr("CutomerName").ToString() & "") <> "" Then
                            If Trim(objDr("CustomerGroupName").ToString() & "") <> "" Then
                                If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CutomerName").ToString & ""
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerGroupName").ToString & ""
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 2 Then
                                        strTbl6(IntColCnt) = StrConv(Space(2), vbWide) & strTbl6(IntColCnt)
                                    End If
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerStaffName").ToString & Space(3) & "様"
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 4 Then
                                        strTbl6(IntColCnt) = StrConv(Space(4), vbWide) & strTbl6(IntColCnt)
                                    End If
                                Else
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CutomerName").ToString & ""
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerGroupName").ToString & Space(3) & "御中"
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 2 Then
                                        strTbl6(IntColCnt) = StrConv(Space(2), vbWide) & strTbl6(IntColCnt)
                                    End If
                                End If
                            Else
                                If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CutomerName").ToString & ""
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerStaffName").ToString & Space(3) & "様"
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 4 Then
                                        strTbl6(IntColCnt) = StrConv(Space(4), vbWide) & strTbl6(IntColCnt)
                                    End If
                                Else
                                    ' Name alone gets 御中 on the same line and no indent.
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CutomerName").ToString & Space(3) & "御中"
                                End If
                            End If
                        Else
                            ' With a blank name, the group or staff line leads. When every name
                            ' field is blank, no name line is added and UBound(strTbl6) stays 0.
                            If Trim(objDr("CustomerGroupName").ToString() & "") <> "" Then
                                If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerGroupName").ToString

                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerStaffName").ToString & Space(3) & "様"
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 4 Then
                                        strTbl6(IntColCnt) = StrConv(Space(4), vbWide) & strTbl6(IntColCnt)
                                    End If
                                Else
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerGroupName").ToString & "御中"
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 4 Then
                                        strTbl6(IntColCnt) = StrConv(Space(4), vbWide) & strTbl6(IntColCnt)
                                    End If
                                End If
                            Else
                                If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                    IntColCnt = IntColCnt + 1 : ReDim Preserve strTbl6(IntColCnt) : strTbl6(IntColCnt) = objDr("CustomerStaffName").ToString & Space(3) & "様"
                                    If strTbl6(IntColCnt).Length <= IntMaxClm - 4 Then
                                        strTbl6(IntColCnt) = StrConv(Space(4), vbWide) & strTbl6(IntColCnt)
                                    End If
                                End If
                            End If
                        End If

                        strAddress6 = ""
                        ' Blocks of at most 10 lines get three leading blank lines and a blank
                        ' line between address and names. Example: 3 address lines + 2 name lines
                        ' = 5, so both are added; 6 + 5 = 11 gets neither.
                        If UBound(strTbl5) + UBound(strTbl6) <= 10 Then
                            strAddress6 = Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
                            For IntRen = 1 To UBound(strTbl5)
                                strAddress6 = strAddress6 & strTbl5(IntRen) & Chr(13) & Chr(10)
                            Next IntRen
                            strAddress6 = strAddress6 & Chr(13) & Chr(10)
                            For IntRen = 1 To UBound(strTbl6)
                                ' The last name line gets no trailing CRLF; with no name lines at
                                ' all, the text ends with the CRLF after the address.
                                If IntRen = UBound(strTbl6) Then
                                    strAddress6 = strAddress6 & strTbl6(IntRen)
                                Else
                                    strAddress6 = strAddress6 & strTbl6(IntRen) & Chr(13) & Chr(10)
                                End If
                            Next IntRen
                        Else
                            For IntRen = 1 To UBound(strTbl5)
                                strAddress6 = strAddress6 & strTbl5(IntRen) & Chr(13) & Chr(10)
                            Next IntRen
                            For IntRen = 1 To UBound(strTbl6)
                                If IntRen = UBound(strTbl6) Then
                                    strAddress6 = strAddress6 & strTbl6(IntRen)
                                Else
                                    strAddress6 = strAddress6 & strTbl6(IntRen) & Chr(13) & Chr(10)
                                End If
                            Next IntRen
                        End If

                        ' Adress1 takes the whole block, FootNotes the customer code, and
                        ' YobiMemo1 stays empty.
                        strValSql = strValSql & "'" & P_GetForDbSetString(strAddress6 & "") & "', "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CustomerCd").ToString()) & "', "
                        strValSql = strValSql & "'') "
                    Case 6, 7
                        ' Modes 6 and 7 store the parts separately: Adress1 to Adress5 hold
                        ' prefecture, city, town, lot number and building/room.
                        strValSql = IntRowCnt & ", 0, 0, "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CustomerCd").ToString()) & "', "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("PostNo").ToString()) & "', "

                        'ADD START 2011.03.16
                        '郵便番号Master内存在する場合は置く換える
                        ReDim strTbl5(0)
                        strAddress6 = MjComTranslator.P_GetTransPostNoPrefCityNm(objDr("PostNo").ToString & "", objDr("CityCd").ToString & "", 6)
                        If Trim(strAddress6 & "") <> "" Then
                            strTbl5 = strAddress6.Split(vbTab)
                            ' Each lookup field is checked on its own, so a result without a tab
                            ' still takes the prefecture from the lookup and the city from the
                            ' record.
                            If UBound(strTbl5) >= 0 Then
                                strValSql = strValSql & "'" & P_GetForDbSetString(strTbl5(0)) & "', "
                            Else
                                strValSql = strValSql & "'" & P_GetForDbSetString(objDr("PrefName").ToString()) & "', "
                            End If
                            If UBound(strTbl5) >= 1 Then
                                strValSql = strValSql & "'" & P_GetForDbSetString(strTbl5(1)) & "', "
                            Else
                                strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CityName").ToString()) & "', "
                            End If
                        Else
                            strValSql = strValSql & "'" & P_GetForDbSetString(objDr("PrefName").ToString()) & "', "
                            strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CityName").ToString()) & "', "
                        End If
                        'ADD END 2011.03.16
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("ChoikiName").ToString()) & "', "
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("Banchi").ToString()) & "', "

                        strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("BuillName").ToString() & Space(1) & objDr("RoomNo").ToString() & "")) & "', "

                        ' CutomerName1 to CutomerName3 receive the non-blank name fields in order,
                        ' CutomerName4 the honorific and CutomerName5 the count of name fields
                        ' used. Example: name and group without a staff name give name, group, '',
                        ' 御中, '2'.
                        Select Case objDr("KbnCustomer").ToString()
                            Case "1"
                                strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CutomerName").ToString() & "")) & "', "
                                strValSql = strValSql & "'', "
                                strValSql = strValSql & "'', "
                                strValSql = strValSql & "'様', "
                                strValSql = strValSql & "'1', "
                            Case Else
                                If Trim(objDr("CutomerName").ToString() & "") <> "" Then
                                    If Trim(objDr("CustomerGroupName").ToString() & "") <> "" Then
                                        If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CutomerName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerGroupName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerStaffName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'様', "
                                            strValSql = strValSql & "'3', "
                                        Else
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CutomerName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerGroupName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'御中', "
                                            strValSql = strValSql & "'2', "
                                        End If
                                    Else
                                        If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CutomerName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerStaffName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'様', "
                                            strValSql = strValSql & "'2', "
                                        Else
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CutomerName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'御中', "
                                            strValSql = strValSql & "'1', "
                                        End If
                                    End If
                                Else
                                    If Trim(objDr("CustomerGroupName").ToString() & "") <> "" Then
                                        If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerGroupName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerStaffName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'様', "
                                            strValSql = strValSql & "'2', "
                                        Else
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerGroupName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'御中', "
                                            strValSql = strValSql & "'1', "
                                        End If
                                    Else
                                        If Trim(objDr("CustomerStaffName").ToString() & "") <> "" Then
                                            strValSql = strValSql & "'" & P_GetForDbSetString(Trim(objDr("CustomerStaffName").ToString() & "")) & "', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'様', "
                                            strValSql = strValSql & "'1', "
                                        Else
                                            ' Every name field blank: all four text columns are
                                            ' empty and the count is '0'.
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'', "
                                            strValSql = strValSql & "'0', "
                                        End If
                                    End If
                                End If
                        End Select

                        ' FootNotes gets the customer code and YobiMemo1 stays empty, matching the
                        ' 17-column list above.
                        strValSql = strValSql & "'" & P_GetForDbSetString(objDr("CustomerCd").ToString()) & "', "
                        strValSql = strValSql & "'') "
                    ' Not reached, because any other mode has already left the function before the
                    ' loop.
                    Case Else
                        strValSql = ""
                End Select

                ' A failed insert shows its message with the full SQL, and the loop moves on to
                ' the next row; that row is still counted in the result.
                Try
                    objCmdIns = New OleDbCommand(strInsSql & strValSql, PubCnectTemp1)
                    objCmdIns.ExecuteNonQuery()
                    objCmdIns.Dispose()

                Catch oExcept As Exception
                    strMsgString = oExcept.Message.ToString() & vbCrLf & "P_MakeTmpMfCustomer Error1" & vbCrLf & strInsSql & strValSql
                    strMsgPara = "S"
                    intMsgKind = 1
                    S_MsgBox(strMsgString, strMsgPara, intMsgKind)

                End Try
            End While

        Catch ex As Exception
            ' Any other error ends the loop, and the count is reset so the caller sees 0 rather
            ' than a partial total.
            S_DebugPrintCommon(ex.Message.ToString() & " P_MakeTmpMfCustomer Error2")
            strMsgString = ex.Message.ToString() & vbCrLf & "P_MakeTmpMfCustomer Error2"
            strMsgPara = "S"
            intMsgKind = 1
            S_MsgBox(strMsgString, strMsgPara, intMsgKind)
            IntRowCnt = 0
        Finally
            ' Runs on every exit from the Try, including the unknown-mode exit.
            objDr.Close()
            objCmd.Dispose()
        End Try
        P_MakeTmpMfCustomer = IntRowCnt

        ' The temp database is closed only when this call opened it, so a connection the caller
        ' opened stays open.
        If blnOpenFlag = True Then
            S_JetMdbCloseTempMdb1()
        End If
    End Function
    ''' <summary>
    ''' Stores the widths of columns 1 to 81 as one value, each followed by a tab, so the stored
    ''' text ends with a tab; column 0 is not saved.
    ''' </summary>
    Private Sub S_SetSpreadWidth()
        Dim tmp As String
        Dim i As Int16
        tmp = ""
        For i = 1 To 81
            tmp = tmp & FpSpread1.ActiveSheet.Columns(i).Width.ToString & vbTab
        Next i
        ' The ini file is named after the application and sits in PubStrCurrentPath; the section
        ' is the application title plus this form's name.
        P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, ObjCnStrSpdW_Key, tmp)
    End Sub
    ''' <summary>
    ''' Fills strTbl so that strTbl(n) holds the saved width of column n, leaving element 0 empty,
    ''' and returns whether usable widths were found.
    ''' </summary>
    Private Function P_GetSpreadWidth(ByRef strTbl() As String) As Boolean
        Dim Row As Integer
        Dim i As Integer
        Dim RtnCD As Boolean
        Dim strTmpBuf As String
        Dim strBuff() As String
        RtnCD = False
        ' "X" marks a missing key, which switches to the per-column keys below.
        strTmpBuf = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, ObjCnStrSpdW_Key, "X")
        If strTmpBuf <> "X" Then
            Row = 0
            ReDim strTbl(Row)
            ReDim strBuff(0)
            ' The writer's trailing tab yields an empty last element, which ends the loop below.
            ' Example: "64<tab>80<tab>" splits into 64, 80 and "", giving strTbl(1)=64,
            ' strTbl(2)=80, UBound 2 and True.
            strBuff = strTmpBuf.Split(vbTab)
            For i = 0 To UBound(strBuff)
                ' Reading stops at the first non-numeric value, and anything after it is ignored.
                If Not IsNumeric(Trim(strBuff(i) & "")) Then Exit For
                RtnCD = True
                Row = Row + 1
                ReDim Preserve strTbl(Row)
                strTbl(Row) = Trim(strBuff(i) & "")
            Next
        Else
            ' Falls back to one key per column, Spread1 to Spread81, read until the first key that
            ' is missing or non-numeric.
            strTmpBuf = ""
            ReDim strTbl(0)
            For i = 1 To 81
                strTmpBuf = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, "Spread" & i, "X")
                If Not IsNumeric(Trim(strTmpBuf & "")) Then Exit For
                ReDim Preserve strTbl(i)
                strTbl(i) = Trim(strTmpBuf)
            Next
            ' True only when the last value read is numeric, which means all 81 keys were found; a
            ' partial set returns False even though strTbl holds the widths read.
            If IsNumeric(Trim(strTmpBuf & "")) Then RtnCD = True
        End If
        Return RtnCD
    End Function
End Class
