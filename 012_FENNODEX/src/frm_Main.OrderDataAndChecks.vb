' Fills the order-entry grid from tab-separated order-master entries and checks the header fields
' and grid rows before an update. S_SelectedGridAfterSetOrderData splits each entry of
' ComMjVariable.PubStrTblArg001 from index 1 upward into parallel arrays. It overwrites the first
' grid row whose columns 17 and 18 match the entry, then writes unmatched entries starting at the
' row passed in, adding rows below it. P_DataCheckHeader validates the date text box and the kind
' combo box. P_DataCheckMember marks each row's column 28 red or yellow with messages, and
' ObjintNyuShukoKbn decides which per-row checks apply.
Option Strict Off
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '入出庫区分

    Private Sub S_SelectedGridAfterSetOrderData(ByVal InIntCurrentRow As Int32)
        '機能：入力チェック－発注データ束縛後処理
        Dim intTblCnt As Int32
        ' Loop index over grid rows; it is also forced to RowCount to stop the scan after the
        ' first match.
        Dim intCurrentRow As Int32
        Dim intRet As Int32
        Dim intTblArgCntMax As Integer
        ' Becomes True once an entry matches the row passed in and is never reset, so later
        ' matches on other rows stop clearing that row.
        Dim blnCurRowSet As Boolean

        '引数セット用配列を再宣言
        intTblArgCntMax = UBound(ComMjVariable.PubStrTblArg001)

        ' One parallel array per tab field, so index intTblCnt refers to the same order-master
        ' entry in every array.
        Dim strSyohin(intTblArgCntMax) As String
        Dim strSeihin(intTblArgCntMax) As String
        Dim strSiire(intTblArgCntMax) As String
        Dim strName(intTblArgCntMax) As String
        Dim strKikaku(intTblArgCntMax) As String
        Dim strHinCls(intTblArgCntMax) As String
        Dim strHnbnCls(intTblArgCntMax) As String
        Dim strBuCls(intTblArgCntMax) As String
        Dim strIRisu(intTblArgCntMax) As String
        Dim strSColor(intTblArgCntMax) As String
        Dim strSSize(intTblArgCntMax) As String
        Dim FlgSetData(intTblArgCntMax) As Boolean
        Dim strTblArg() As String

        '配列をセット
        For intTblCnt = 1 To intTblArgCntMax
            ' Each entry must hold at least 12 tab fields (indexes 0 to 11), or the reads below
            ' raise an index error; field 6 is never read.
            strTblArg = ComMjVariable.PubStrTblArg001(intTblCnt).Split(vbTab)

            strSyohin(intTblCnt) = strTblArg(0)
            strSeihin(intTblCnt) = strTblArg(1)
            strSiire(intTblCnt) = strTblArg(2)
            strName(intTblCnt) = strTblArg(3)
            strKikaku(intTblCnt) = strTblArg(4)
            strHinCls(intTblCnt) = strTblArg(5)
            ' Field 7 goes to grid column 11, which P_DataCheckMember treats as the quantity.
            strHnbnCls(intTblCnt) = strTblArg(7)
            strBuCls(intTblCnt) = strTblArg(8)
            strIRisu(intTblCnt) = strTblArg(9)
            strSColor(intTblCnt) = strTblArg(10)
            strSSize(intTblCnt) = strTblArg(11)
            ' Stays False until the entry is written somewhere; the add-row loop below writes only
            ' entries still False.
            FlgSetData(intTblCnt) = False

        Next

        ' Each entry fills at most one existing row: the first row whose columns 17 and 18 match
        ' fields 0 and 1.
        For intTblCnt = 1 To intTblArgCntMax

            '発注マスタのデーター数分繰り返し
            For intCurrentRow = 0 To FpSpread1.ActiveSheet.RowCount - 1
                ' Appending "" turns a Nothing cell into a string before Trim; only the cell side
                ' is trimmed, so entry fields with padding never match.
                If strSyohin(intTblCnt) = Trim(FpSpread1.ActiveSheet.Cells(intCurrentRow, 17).Value & "") _
                        And strSeihin(intTblCnt) = Trim(FpSpread1.ActiveSheet.Cells(intCurrentRow, 18).Value & "") Then
                    'データーセット
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 3).Value = strSiire(intTblCnt) & ""
                    ' Locking column 3 keeps the user from editing a code that came from the order
                    ' master.
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 3).Locked = True
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 6).Value = strSiire(intTblCnt) & ""
                    ' The name column falls back to field 4 when field 3 is blank or only spaces.
                    If Trim(strName(intTblCnt) & "") <> "" Then
                        FpSpread1.ActiveSheet.Cells(intCurrentRow, 7).Value = strName(intTblCnt) & ""
                    Else
                        FpSpread1.ActiveSheet.Cells(intCurrentRow, 7).Value = strKikaku(intTblCnt) & ""
                    End If
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 11).Value = strHnbnCls(intTblCnt)
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 17).Value = strSyohin(intTblCnt)
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 18).Value = strSeihin(intTblCnt)
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 24).Value = strSColor(intTblCnt)
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 30).Value = strSSize(intTblCnt)
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 33).Value = strHinCls(intTblCnt)
                    ' With Option Strict Off the two string fields are converted to numbers before
                    ' subtracting, e.g. "10" and "4" give 6; a non-numeric field raises a
                    ' conversion error here.
                    FpSpread1.ActiveSheet.Cells(intCurrentRow, 32).Value = strHinCls(intTblCnt) - strHnbnCls(intTblCnt)

                    '2014/04/12 追加 ココカラ ---------------------------------------------------->>>>
                    If InIntCurrentRow <> intCurrentRow And Not blnCurRowSet Then
                        '現在行のクリア(行追加の為)
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 3).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 3).Locked = False
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 6).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 7).Value = ""
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 11).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 17).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 18).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 24).Value = ""
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 30).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 33).Value = "0"
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 32).Value = "0"
                        ' Column 31 is reset here even though the match branch never writes it.
                        FpSpread1.ActiveSheet.Cells(InIntCurrentRow, 31).Value = "0"
                    ElseIf InIntCurrentRow = intCurrentRow Then
                        ' Marks that the row passed in now holds order data, so no later match may
                        ' clear it.
                        blnCurRowSet = True
                    End If
                    '2014/04/12 追加 ここまで <<----------------------------------------------------
                    'データをセットした場合
                    FlgSetData(intTblCnt) = True

                    ' Setting the index to RowCount makes the Next step go past RowCount - 1,
                    ' which ends the inner For after this match.
                    intCurrentRow = FpSpread1.ActiveSheet.RowCount

                End If
            Next

        Next

        ' Starts one row above the current row. Unless an order entry already filled the current
        ' row, the first unmatched entry reuses it without adding a row, and each later one gets a
        ' new row below it.
        intRet = InIntCurrentRow - 1
        If blnCurRowSet Then intRet = InIntCurrentRow
        '新規に追加する場合
        For intTblCnt = 1 To intTblArgCntMax
            If FlgSetData(intTblCnt) = False Then
                ' Example with current row 5: if blnCurRowSet is False, intRet starts at 4, the
                ' first unmatched entry lands on row 5 with no row added, and the second gets 6,
                ' which is added. If it is True, the first unmatched entry already gets 6.
                intRet = intRet + 1
                '右側の行数が左側の行数と異なる場合
                If intRet > InIntCurrentRow Then
                    '行を追加
                    Call S_SpdAddRow(intRet)
                End If
                'データーセット
                FpSpread1.ActiveSheet.Cells(intRet, 3).Value = strSiire(intTblCnt) & ""
                ' Same column layout as the match branch, plus column 31 set to "0".
                FpSpread1.ActiveSheet.Cells(intRet, 3).Locked = True
                FpSpread1.ActiveSheet.Cells(intRet, 6).Value = strSiire(intTblCnt) & ""
                If Trim(strName(intTblCnt) & "") <> "" Then
                    FpSpread1.ActiveSheet.Cells(intRet, 7).Value = strName(intTblCnt) & ""
                Else
                    FpSpread1.ActiveSheet.Cells(intRet, 7).Value = strKikaku(intTblCnt) & ""
                End If
                FpSpread1.ActiveSheet.Cells(intRet, 11).Value = strHnbnCls(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 17).Value = strSyohin(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 18).Value = strSeihin(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 24).Value = strSColor(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 30).Value = strSSize(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 33).Value = strHinCls(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 32).Value = strHinCls(intTblCnt) - strHnbnCls(intTblCnt)
                FpSpread1.ActiveSheet.Cells(intRet, 31).Value = "0"
                FlgSetData(intTblCnt) = True 'データをセットした場合
            End If
        Next
        ' Called once, after every entry has been written to the grid.
        Call S_SetYohakuLine()
    End Sub

    Private Function P_DataCheckHeader() As Boolean
        '機能　呼出し元の入力画面の前にエラーチェックを行う
        Dim objNyuShukoDay As Object

        ' Starts False so every early Exit Function reports failure to the caller.
        P_DataCheckHeader = False

        ' Holding the text box as Object makes .text and .focus late-bound calls, resolved at run
        ' time under Option Strict Off.
        objNyuShukoDay = txtNyuShukoDay

        '2014/05/12 追加 ココカラ ------------------------------------------------------->>>>
        '入出庫日
        objNyuShukoDay.text = Trim(objNyuShukoDay.text & Space(1))
        '入出庫日の必須入力チェック
        If (Trim(objNyuShukoDay.text & Space(1)) = "") Then
            ' After the message, focus moves to the date box so the user can correct it.
            Call ComMjMsgBox.S_MsgBox("入出庫日は必須入力です。", "S", 1)
            Call objNyuShukoDay.focus()
            Exit Function
        End If

        '範囲チェック
        If (MjComStringProc.P_CheckDateRangeExt(objNyuShukoDay.text, 0, 24, "入出庫日") = False) Then
            Call objNyuShukoDay.focus()
            Exit Function
        End If
        '必須入力チェック
        If (Me.CmbKubun.SelectedIndex < 0) Then
            '入出庫区分
            Call ComMjMsgBox.S_MsgBox("入出庫区分は必須入力です。", "S", 1)
            CmbKubun.Focus()
            Exit Function
        End If
        'NULL or 0チェック
        If Trim(ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text & "") & "") = "0" Or Trim(ComMjComboBox.P_GetCodeFrmComboBox9(CmbKubun.Text & "") & "") = "" Then
            '入出庫区分
            Call ComMjMsgBox.S_MsgBox("入出庫区分は必須入力です。", "S", 1)
            CmbKubun.Focus()
            Exit Function
        End If
        '2014/05/12 追加 ここまで <<----------------------------------------------------------

        P_DataCheckHeader = True
    End Function

    Private Function P_DataCheckMember() As Boolean
        Dim blnPrevData As Boolean
        Dim blnShinkiData As Boolean
        Dim blnSiireFlg As Boolean
        Dim blnHenpinFlg As Boolean
        Dim blnMeisai As Boolean
        Dim blnYuko As Boolean
        Dim dblSuryo As Double
        Dim dblHachuSuryo As Double
        Dim dblHachuZan As Double
        Dim dblNyukoSuryo As Double
        Dim intGyo As Int32
        Dim intErCnt As Int32
        Dim intWarnCnt As Int32
        Dim intDataCnt As Int32

        ' An empty grid passes without any message or check.
        If FpSpread1.ActiveSheet.RowCount <= 0 Then
            P_DataCheckMember = True
            Exit Function
        End If

        ' Every Exit Function below returns this False; only the final line returns True.
        P_DataCheckMember = False

        intErCnt = 0
        intWarnCnt = 0
        intDataCnt = 0

        blnShinkiData = False
        blnMeisai = False
        blnSiireFlg = False
        blnHenpinFlg = False
        blnPrevData = False
        ' Each pass first restores column 28 to column 1's colour and clears its text, so marks
        ' from an earlier check do not persist.
        For intGyo = 0 To FpSpread1.ActiveSheet.RowCount - 1
            blnYuko = False
            FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = FpSpread1.ActiveSheet.Cells(intGyo, 1).BackColor
            FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = ""
            ' A column 3 value other than "0" or blank means the row carries a code; rows without
            ' one go to the ElseIf branch below.
            If (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 3).Value & "")) <> "0" And (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 3).Value & "")) <> "" Then
                ' A code with a blank name column means the code did not resolve, and the row
                ' counts as an error.
                If (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 7).Value & Space(1)) = "") Then
                    FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                    FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "入力された 販売品CDは無効です。:"
                    blnYuko = True
                Else
                    '数量のチェック
                    If Not IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1))) Then
                        FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                        FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "数量 は数値を設定して下さい。:"
                        dblSuryo = 0
                        blnYuko = True
                    ElseIf Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1)) = "0" Then
                        If FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red Then
                            FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Yellow
                        End If
                        FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "有効な販売品CDに数量０が設定されています。:"
                        blnMeisai = True
                    Else
                        ' Column 35 must read "1". Otherwise the row is marked red but sets
                        ' blnPrevData, which counts as a warning, not blnYuko.
                        If Trim(FpSpread1.ActiveSheet.Cells(intGyo, 35).Value & Space(1)) <> "1" Then
                            If FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red Then
                                FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                            End If
                            FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "在庫対象外の販売品が設定されています。:"
                            blnPrevData = True
                        Else
                            ' The quantity is parsed only on this path; a non-numeric column 29
                            ' counts as 0.
                            dblSuryo = CDbl(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1)))
                            '2014/05/13 ココカラ
                            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 29).Value & Space(1))) = False Then
                                dblHachuSuryo = 0
                            Else
                                dblHachuSuryo = CDbl(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 29).Value & Space(1)))
                            End If
                            ' Only kinds 1, 3, 501 and 511 get extra checks; any other value skips
                            ' them.
                            Select Case ObjintNyuShukoKbn
                                Case 1
                                    ' Checked only when column 24 is blank: a code in column 16
                                    ' then means an invalid supplier (error), and no code means a
                                    ' missing supplier (warning).
                                    If (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 24).Value & Space(1)) = "") Then
                                        If (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 16).Value & Space(1)) <> "0" _
                                            And Trim(FpSpread1.ActiveSheet.Cells(intGyo, 16).Value & Space(1)) <> "") Then
                                            If FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red Then
                                                FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                                            End If
                                            FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "入力された 仕入先CDは無効です。:"
                                            blnYuko = True
                                        Else
                                            If FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red Then
                                                FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Yellow
                                            End If
                                            FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "仕入先が未設定です。:"
                                            blnSiireFlg = True
                                        End If
                                    End If
                                Case 3
                                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 32).Value & Space(1))) = False Then
                                        dblHachuZan = 0
                                    Else
                                        dblHachuZan = CDbl(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 32).Value & Space(1)))
                                    End If
                                    If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 33).Value & Space(1))) = False Then
                                        dblNyukoSuryo = 0
                                    Else
                                        dblNyukoSuryo = CDbl(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 33).Value & Space(1)))
                                    End If
                                    ' Limit = column 33 - (column 32 - column 29). Example: 10 -
                                    ' (6 - 2) = 6, so a quantity of 7 is an error and 6 passes;
                                    ' the message shows the same computed limit.
                                    If (dblSuryo > dblNyukoSuryo - (dblHachuZan - dblHachuSuryo)) Then
                                        FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                                        FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "数量 は販売数量(" & dblNyukoSuryo - (dblHachuZan - dblHachuSuryo) & ")以下で設定して下さい。:"
                                        blnYuko = True
                                    End If
                                Case 501, 511
                                    '返品時  数量チェック不要
                                    If (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 24).Value & Space(1)) = "") Then
                                        If (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 21).Value & Space(1)) <> "0" _
                                            And Trim(FpSpread1.ActiveSheet.Cells(intGyo, 21).Value & Space(1)) <> "") Then
                                            If FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red Then
                                                FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                                            End If
                                            FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "入力された 返品先CDは無効です。:"
                                            blnYuko = True
                                        Else
                                            If FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red Then
                                                FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Yellow
                                            End If
                                            FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "返品先が未設定です。:"
                                            blnHenpinFlg = True
                                        End If
                                    End If
                            End Select
                        End If
                    End If
                End If
            ElseIf (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1)) <> "0") And (Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1)) <> "") Then
                '数量のチェック
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1))) Then
                    If CDbl(Trim(FpSpread1.ActiveSheet.Cells(intGyo, 11).Value & Space(1))) <> 0 Then
                        If (FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor <> Color.Red) Then
                            FpSpread1.ActiveSheet.Cells(intGyo, 28).BackColor = Color.Red
                        End If
                        FpSpread1.ActiveSheet.Cells(intGyo, 28).Value = FpSpread1.ActiveSheet.Cells(intGyo, 28).Value & "無効な販売品CDに数量設定があります。:"
                        blnYuko = True
                    End If
                End If
            End If
            ' Error rows add to intErCnt and all other rows, blank ones included, add to
            ' intDataCnt. The warning flags are never reset inside the loop, so once one is set,
            ' every later non-error row also adds to intWarnCnt.
            If blnYuko Then
                intErCnt = intErCnt + 1
            Else
                intDataCnt = intDataCnt + 1   '正常データの時のみカウント
                If blnShinkiData Or blnMeisai Or blnSiireFlg Or blnHenpinFlg Or blnPrevData Then
                    intWarnCnt = intWarnCnt + 1
                End If
            End If
        Next

        '入力エラーがない時
        If intErCnt = 0 Then
            If intDataCnt > 0 Then
                If intWarnCnt > 0 Then
                    '警告行がある時
                    Dim strWarnMsg As String
                    ' The confirmation text gets one line for each warning flag that was raised.
                    strWarnMsg = "警告エラーが発生しています。" & vbCrLf _
                                & "このまま更新してよろしいですか？" & vbCrLf _
                                & vbCrLf
                    If blnShinkiData Then
                        strWarnMsg = strWarnMsg & "数量入力がありますが、販売品CDが無効です。" & vbCrLf _
                                    & vbCrLf
                    End If
                    If blnMeisai Then
                        strWarnMsg = strWarnMsg & "販売品CDが有効ですが数量が０のデータは登録されません。" & vbCrLf _
                                    & vbCrLf
                    End If
                    If blnSiireFlg Then
                        strWarnMsg = strWarnMsg & "仕入先が未設定です。" & vbCrLf & vbCrLf
                    End If

                    If blnHenpinFlg Then
                        strWarnMsg = strWarnMsg & "返品先が未設定です。" & vbCrLf
                    End If
                    ' When P_MsgYorN returns False the method returns False and nothing is
                    ' updated.
                    If Not ComMjMsgBox.P_MsgYorN(strWarnMsg, 0, 1) Then
                        Exit Function
                    End If
                End If
            Else
                Call ComMjMsgBox.S_MsgBox("更新対象データは０件です。", "S", 1)
                Exit Function
            End If
        Else
            '入力エラー行がある場合は入力エラー
            Call ComMjMsgBox.S_MsgBox("入力エラー箇所があります。" & ChrW(12288) & _
                         "右端列のメッセージを確認して下さい。", "S", 1)
            Exit Function
        End If

        ' Reached only with no error rows, at least one counted row, and any warnings confirmed.
        P_DataCheckMember = True
    End Function
End Class
