' Validates the form's spreadsheet detail rows and copies them into shared public arrays.
' P_DataCheckMemberEntry and P_DataCheck paint failing cells red and return False, and P_DataCheck
' also writes trimmed values back into the cells and moves the active cell to a failing one.
' P_Update then clears the detail work through MjMyPrj and rebuilds it from every row up to the
' last non-blank one. Neither check writes the Pub arrays; only P_Update does, and it reads the
' cells as the checks left them.
Partial Public Class frm_SubMember
    Inherits System.Windows.Forms.Form

    ' 明細行高さ
    Private Const ObjCnIntSpdRowHeight As Integer = 27

#Region "─────────────────────────────────　Functionエンターデータチェック(Private) "

    '    機能      : エンターデータチェック(Private)
    '               　手入力することを考慮しない。
    '
    '    返り値    : TRUE = 正常, False = 異常
    '
    '-----------------------------------------------------------------------------------------------
    Private Function P_DataCheckMemberEntry() As Boolean

        ' Walks every row of the active sheet; a row whose column 38 holds "1" gets its column 2
        ' cell painted red, and any such row makes the check fail.
        Dim intSpdRowPos As Integer = Nothing           ' スプレッド行ポジション
        Dim lngItemIDCheck As Integer = 0

        ' Counts flagged rows rather than stopping at the first one, so every flagged row is
        ' painted before the result is returned.
        lngItemIDCheck = 0
        For intSpdRowPos = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' Resets the colour first so a row fixed since the last check no longer shows red.
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).BackColor = System.Drawing.Color.White
            ' Appending a space before Trim turns an empty cell into "", so an empty column 38
            ' never matches "1".
            If Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 38).Value & Space(1)) = "1" Then
                FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).BackColor = System.Drawing.Color.Red
                lngItemIDCheck = lngItemIDCheck + 1
            End If
        Next
        ' With no rows, or no row flagged, the count stays 0 and the result is True.
        If lngItemIDCheck > 0 Then
            P_DataCheckMemberEntry = False
            Exit Function
        End If
        P_DataCheckMemberEntry = True
        Exit Function
    End Function
#End Region

#Region "─────────────────────────────────　Functionデータチェック(Private) "

    '########################################################################
    '##  参   照 : 入力チェック
    '##
    '##  機能説明: 入力チェックを行う。
    '########################################################################

    Private Function P_DataCheck() As Boolean

        Dim intSpdRowPos As Integer = Nothing               ' スプレッド行ポジション
        ' Index 0 collects the final text; indices 1 to 9 each hold one message, set only on its
        ' first occurrence, so a fault on many rows is reported once.
        Dim strErrMsg(9) As String                          ' 表示用エラーメッセージ
        Dim intRtn As Integer = Nothing                     ' スプレッド行ポジション
        P_DataCheck = False                                 ' 関数名はエラー

        For intRtn = 0 To UBound(strErrMsg)
            strErrMsg(intRtn) = ""
        Next

        ' Each cell is normalised and written back before testing, so the cleaned values stay in
        ' the sheet for P_Update.
        For intSpdRowPos = 0 To FpSpread1.ActiveSheet.RowCount - 1
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).Value = RTrim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).Value)
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).BackColor = System.Drawing.Color.White
            ' Only trailing spaces are stripped, so line breaks inside the text count toward the
            ' 255-character limit the message states.
            If FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).Value.ToString.Length > 255 Then
                FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).BackColor = System.Drawing.Color.Red
                If strErrMsg(1) = "" Then strErrMsg(1) = "品名は２５５文字以内（改行コードも含みます）で入力して下さい。"
                ' The active cell follows each failure, so after the loop it rests on the last
                ' failing cell in row and column order.
                FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                FpSpread1.ActiveSheet.ActiveColumnIndex = 6
            End If

            ' Trimming and writing back turns an empty unit price into "", which IsNumeric
            ' rejects, so a blank cell fails the numeric check.
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value = Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value & Space(1))
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).BackColor = System.Drawing.Color.White
            If IsNumeric(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value) = False Then
                FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).BackColor = System.Drawing.Color.Red
                If strErrMsg(2) = "" Then strErrMsg(2) = "単価は数値を設定して下さい。"
                FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                FpSpread1.ActiveSheet.ActiveColumnIndex = 7
            End If

            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).Value = Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).Value & Space(1))
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).BackColor = System.Drawing.Color.White
            If IsNumeric(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).Value) = False Then
                FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).BackColor = System.Drawing.Color.Red
                ' The cost message uses slot 9, so it is listed after all the discount messages in
                ' the combined text.
                If strErrMsg(9) = "" Then strErrMsg(9) = "原価は数値を設定して下さい。"
                FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                FpSpread1.ActiveSheet.ActiveColumnIndex = 8
            End If

            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value = Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value & Space(1))
            FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).BackColor = System.Drawing.Color.White
            If IsNumeric(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value) = False Then
                FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).BackColor = System.Drawing.Color.Red
                If strErrMsg(3) = "" Then strErrMsg(3) = "数量は数値を設定して下さい。"
                FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                FpSpread1.ActiveSheet.ActiveColumnIndex = 9
            End If

            '値引の場合に品目ID以外は０
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).Value & Space(1))) And _
               IsNumeric(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value) And _
               IsNumeric(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).Value) And _
               IsNumeric(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value) Then
                ' Runs only when columns 2, 7, 8 and 9 are all numeric, so CDbl below cannot fail;
                ' a row whose column 2 equals 2000000000 must have a negative unit price, a
                ' quantity of exactly 1 and a cost of 0.
                If Int(Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).Value & Space(1))) = 2000000000 Then
                    '単価 = 0 設定時
                    If CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value) = 0 Then
                        ' Example: unit price 0 gives message 4, and unit price 500 gives message
                        ' 5; -500 passes.
                        FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).BackColor = System.Drawing.Color.Red
                        If strErrMsg(4) = "" Then strErrMsg(4) = "値引の場合に０円を設定する場合は値引の明細を削除してください。"                      ' <-------
                        FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                        FpSpread1.ActiveSheet.ActiveColumnIndex = 7
                    ElseIf CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value) > 0 Then
                        FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).BackColor = System.Drawing.Color.Red
                        If strErrMsg(5) = "" Then strErrMsg(5) = "値引の場合の単価はマイナス数値を設定して下さい。"                                 ' <-------
                        FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                        FpSpread1.ActiveSheet.ActiveColumnIndex = 7
                    End If
                    '数量 = 0 設定時
                    If CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value) = 0 Then
                        ' A quantity of 0 gives message 6, and any other value but 1, such as 2,
                        ' gives message 7.
                        FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).BackColor = System.Drawing.Color.Red
                        If strErrMsg(6) = "" Then strErrMsg(6) = "値引の場合に数量０を設定する場合は値引の明細を削除してください。"
                        FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                        FpSpread1.ActiveSheet.ActiveColumnIndex = 9
                    ElseIf CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value) <> 1 Then
                        FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).BackColor = System.Drawing.Color.Red
                        If strErrMsg(7) = "" Then strErrMsg(7) = "値引の場合の数量は1を設定して下さい。"
                        FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                        FpSpread1.ActiveSheet.ActiveColumnIndex = 9
                    End If
                    '原価 <> 0
                    If CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).Value) <> 0 Then
                        ' Any non-zero cost, positive or negative, fails on such a row.
                        FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).BackColor = System.Drawing.Color.Red
                        If strErrMsg(8) = "" Then strErrMsg(8) = "値引の場合に原価に０円を設定してください。"                              ' <-------
                        FpSpread1.ActiveSheet.ActiveRowIndex = intSpdRowPos
                        FpSpread1.ActiveSheet.ActiveColumnIndex = 8
                    End If
                End If
            End If
        Next

        ' Joins the set messages in index order with CRLF, not in the order found; e.g. a bad
        ' quantity (3) and a bad unit price (2) show the unit price line first.
        For intRtn = 1 To UBound(strErrMsg)
            If strErrMsg(intRtn) <> "" Then
                If strErrMsg(0) = "" Then
                    strErrMsg(0) = strErrMsg(intRtn)
                Else
                    strErrMsg(0) = strErrMsg(0) & vbCrLf & strErrMsg(intRtn)
                End If
            End If
        Next

        ' Any message means the function returns the False set at its start, after showing all
        ' faults in one box.
        If strErrMsg(0) <> "" Then
            Call ComMjMsgBox.S_MsgBox(strErrMsg(0), "S", 1)
            Exit Function
        End If

        P_DataCheck = True
    End Function

#End Region

#Region "─────────────────────────────────　Functionデータ更新(Private) "

    Private Function P_Update() As Boolean

        Dim intSpdRowPos As Integer = Nothing       ' スプレッド行ポジション
        Dim intRtn As Integer = Nothing             ' スプレッド行ポジション
        Dim intRowC As Integer = 0                  ' スプレッド行ポジションカウント

        ' Starts as False so an exception part-way leaves no True result.
        P_Update = False                            ' 関数名はエラー

        intRowC = 0

        ' Scans upward for the last row that is not blank (column 2 equal to 0 with empty text in
        ' column 6); setting the loop variable to 0 makes Next step it to -1 and end the loop,
        ' leaving intRowC at that row.
        For intSpdRowPos = FpSpread1.ActiveSheet.RowCount - 1 To 0 Step -1
            ' If every row is blank the scan runs to the top and intRowC ends at 0.
            intRowC = intSpdRowPos
            If CInt(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).Value) = 0 And Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).Value & Space(1)) = "" Then
            Else
                intSpdRowPos = 0
            End If
        Next

        intRtn = 0

        ' Counts the non-blank rows; the count only decides whether any row is copied.
        For intSpdRowPos = 0 To FpSpread1.ActiveSheet.RowCount - 1
            If CInt(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).Value) = 0 And Trim(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).Value & Space(1)) = "" Then
            Else
                intRtn = intRtn + 1
            End If
        Next

        ' The work is cleared even when no row qualifies, so an all-blank sheet leaves it empty.
        Call MjMyPrj.S_ClearMeisaiWork(False)

        If intRtn > 0 Then
            ' Copies rows 0 to intRowC, blank rows in between included; e.g. with rows 1, 3 and 4
            ' of five blank, intRowC is 2 and rows 0, 1 and 2 are copied.
            For intSpdRowPos = 0 To intRowC

                Call MjMyPrj.S_AppendMeisaiWork(False)    '20081121

                ' Every field is stored at index PubIntMemberMax as it stands after the preceding
                ' append call.
                PubIntMfShohinIdKey(PubIntMemberMax) = CInt(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 2).Value)                                                   'ヘッダ
                PubStrGrp1(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 4).Value & ""
                PubStrGrp2(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 5).Value & ""
                PubStrHINMEI(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 6).Value & ""
                ' Unit price and quantity go through CDbl, while the other numeric columns are
                ' assigned straight from the cell values.
                PubDblPRICE(PubIntMemberMax) = CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 7).Value) & ""
                PubDblGENKA(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 8).Value
                PubDblSuryo(PubIntMemberMax) = CDbl(FpSpread1.ActiveSheet.Cells(intSpdRowPos, 9).Value) & ""
                PubDblTotalPRICE(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 11).Value
                PubStrUNIT_NM(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 10).Value & ""
                PubDblMIN_UNIT(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 12).Value
                PubIntMAX_SHOSU(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 13).Value
                PubDblYobiNum1(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 15).Value
                PubDblYobiNum2(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 16).Value
                PubDblYobiNum3(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 17).Value
                PubStrYobiText1(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 18).Value & ""
                PubStrYobiText2(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 19).Value & ""
                PubStrYobiText3(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 20).Value & ""
                PubStrHINMEI_KANA(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 21).Value & ""
                PubStrHINMEI_HIDE(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 22).Value & ""
                PubStrHINMEI_NOTE(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 23).Value & ""
                PubMyPrjIntKazeiKbn(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 24).Value
                PubMyPrjIntTaxHoho(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 25).Value
                PubMyPrjDblTaxRitsu(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 26).Value
                ' The constant holding 27 serves here as the column index.
                PubIntZaikoKanriKbn(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, ObjCnIntSpdRowHeight).Value
                PubDblTotalSP_PRICE1(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 28).Value
                PubDblTotalSP_PRICE2(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 29).Value
                PubDblTotalGENKA(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 30).Value
                PubDblSP_PRICE1(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 31).Value
                PubDblSP_PRICE2(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 32).Value
                PubStrGrp3(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 35).Value & ""
                PubStrGrp4(PubIntMemberMax) = FpSpread1.ActiveSheet.Cells(intSpdRowPos, 36).Value & ""
            Next intSpdRowPos

        End If
        ' Reached whether or not any row was copied.
        P_Update = True
    End Function
#End Region


End Class
