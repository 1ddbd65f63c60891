' Saves the grid of a stock-movement entry screen for one BlanchNo, SokoNo, day, CategoryId and
' Kubun, and switches the screen between header entry and grid editing. P_Update builds temporary
' data first, then opens a transaction on PubCnDat in which it deletes the existing TblDtZaikoIdou
' rows for that key, inserts one row per qualifying grid line, rebuilds the temporary data and
' calls P_UpdateTblDtZaiko; only then does it commit and write the log. S_FormClear resets the
' header and grid, and S_FormEnabled locks or unlocks controls, grid cells and function keys. All
' three share ObjintNyuShukoKbn, ObjIntJobMode and FpSpread1.
Imports System.Data.OleDb

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Method - P_Update _ 更新処理 "
    ''' <summary>
    ''' Returns True only after the commit, and OutIntTorokuCnt receives the inserted row count only
    ''' then; on every failure path the method exits with False and a count of 0.
    ''' </summary>
    Private Function P_Update(ByRef OutIntTorokuCnt As Integer) As Boolean

        P_Update = False
        OutIntTorokuCnt = 0

        ' Concatenating with an empty string turns a Nothing value into an empty string before
        ' Trim.
        Dim StrBlanchNo As String = Trim(txtBlanchNo.Text & "")
        Dim StrSokoNo As String = Trim(txtSokoNo.Text & "")
        Dim StrCatId As String = Trim(txtCategoryId.Text & "")
        ' StrDay is reused in the WHERE clause, in field 2 of every row and in field 35, so one
        ' format applies to all three.
        Dim StrDay As String = MjComStringProc.P_DateFormat2(txtNyuShukoDay.Text, 201)
        Dim StrKubun As String
        Dim blnIkkatsuInsert As Boolean
        Dim cmd As OleDbCommand
        Dim tran As OleDbTransaction
        Dim strSqls() As String
        Dim strSq As String
        Dim strRecords() As String
        Dim strRecord As String
        Dim strRecord1() As String
        Dim intCnt As Integer
        Dim intfor As Integer
        Dim intfor2 As Integer
        Dim ex As Exception
        Dim lngCheck As Long
        Dim blnNumOk As Boolean

        '作表データ取得
        Dim str As String = CmbKubun.Text & ""
        ' The Kubun code is written unquoted into the WHERE clause, so it must parse as a number
        ' or the check further down aborts the update.
        StrKubun = ComMjComboBox.P_GetCodeFrmComboBox9(str)

        If ObjIntJobMode = 4 Then
            blnIkkatsuInsert = False
        ElseIf ObjIntJobMode = C_JOBUPD Then
            blnIkkatsuInsert = False
        Else
            blnIkkatsuInsert = True
        End If

        ReDim strRecords(0)
        ' Runs before the transaction opens, so a failure here exits without changing the
        ' database.
        If ComMjZaiko.P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(1, strRecords _
                                                , StrBlanchNo _
                                                , StrSokoNo _
                                                , StrDay _
                                                , StrCatId _
                                                , StrKubun _
                                                , "" _
                                                , -1 _
                                                , 1 _
                                                ) = False Then
            str = "一時データ作成失敗" & vbCrLf & "処理を中止します。"
            S_MsgBox(str, "S", 1)
            Exit Function
        End If
        strRecord = "TmpTblDtZaikoIdou"
        ' A failed delete of the temp table only shows a message; processing continues.
        If ComMjOLE.P_JetTempMdb1TableDelete(strRecord) = False Then
            str = "TEMP TABLE(TmpTblDtZaikoIdou)DELETE ERROR " & Me.Name.ToString & " P_Update"
            S_MsgBox(str, "S", 1)
        End If
        ' Runs outside the transaction and its return value is ignored.
        If ObjIntJobMode = C_JOBUPD Then
            '一覧クリア前の一覧を取得　在庫移動ログファイル用
            Call ComMjZaiko.P_MakeTmpTblDtZaikoIdou(txtBlanchNo.Text, txtSokoNo.Text, txtNyuShukoDay.Text, txtCategoryId.Text, ObjintNyuShukoKbn, "0", 1)
        End If


        '更新
        tran = (PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted))
        '既存行データ削除
        strSq = "WHERE"
        ' BlanchNo, SokoNo, CategoryId and Kubun go in unquoted; only the day is quoted, with
        ' embedded quotes doubled.
        strSq = strSq & "     (TblDtZaikoIdou.BlanchNo= " & StrBlanchNo & ")"
        strSq = strSq & " AND (TblDtZaikoIdou.SokoNo= " & StrSokoNo & ")"
        strSq = strSq & " AND (TblDtZaikoIdou.NyuShukoDay= '" & StrDay.Replace("'", "''") & "')"
        strSq = strSq & " AND (TblDtZaikoIdou.CategoryId= " & StrCatId & ")"
        strSq = strSq & " AND (TblDtZaikoIdou.Kubun= " & StrKubun & ")"
        ' Execution of the delete requires all four unquoted values to parse as Long. For example,
        ' an empty CategoryId fails TryParse, the transaction is rolled back and nothing is
        ' deleted.
        blnNumOk = Long.TryParse(StrBlanchNo, lngCheck) AndAlso Long.TryParse(StrSokoNo, lngCheck) AndAlso Long.TryParse(StrCatId, lngCheck) AndAlso Long.TryParse(StrKubun, lngCheck)
        If blnNumOk = False OrElse ComMjZaiko.P_UpdateTblDtZaikoIdouDelete(strSq, tran) = False Then
            tran.Rollback()
            str = "データ更新失敗　処理を中止します。(1)" & vbCrLf & Me.Name.ToString & " P_Update ERR strWhr=" & strSq
            S_MsgBox(str, "S", 1)
            Exit Function
        End If

        ' Index 0 of both arrays is never filled; rows start at index 1, so a UBound above 0 later
        ' means at least one row was collected.
        intCnt = 0
        ReDim strSqls(intCnt)
        ReDim strRecords(intCnt)
        For intfor = 0 To FpSpread1.ActiveSheet.RowCount - 1

            ' A grid row is saved only when both column 11 and column 3 are non-empty and not "0".
            ' Appending a space before Trim turns an empty cell value into an empty string. A
            ' skipped row uses up no sequence number.
            If Trim(FpSpread1.ActiveSheet.Cells(intfor, 11).Value & Space(1)) <> "0" And Trim(FpSpread1.ActiveSheet.Cells(intfor, 11).Value & Space(1)) <> "" And (Trim(FpSpread1.ActiveSheet.Cells(intfor, 3).Value & Space(1)) <> "0" And Trim(FpSpread1.ActiveSheet.Cells(intfor, 3).Value & Space(1)) <> "") Then

                intCnt = intCnt + 1
                ' Each record has 46 fields (0 to 45). The same array is passed to
                ' P_MakeSqlFroDtZaikoIdou and joined into strRecords, so both uses see the same
                ' field order.
                ReDim strRecord1(45)
                strRecord1(0) = StrBlanchNo
                strRecord1(1) = StrSokoNo
                strRecord1(2) = StrDay
                strRecord1(3) = StrCatId
                strRecord1(4) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 3).Value & Space(1))

                strRecord1(5) = StrKubun
                ' The sequence counts qualifying rows only. If grid rows 0 and 2 qualify and row 1
                ' does not, they get 1 and 2.
                strRecord1(6) = intCnt.ToString
                strRecord1(7) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 11).Value & Space(1))
                strRecord1(8) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 33).Value & Space(1))
                strRecord1(9) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 32).Value & Space(1))
                strRecord1(10) = "0"
                strRecord1(11) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 8).Value & Space(1))
                strRecord1(12) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 9).Value & Space(1))
                strRecord1(13) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 12).Value & Space(1))
                strRecord1(14) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 13).Value & Space(1))
                strRecord1(15) = "0"
                strRecord1(16) = "0"
                strRecord1(17) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 14).Value & Space(1))
                strRecord1(18) = ""
                strRecord1(19) = ""
                strRecord1(20) = ""
                strRecord1(21) = ""
                strRecord1(22) = ""
                strRecord1(23) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 16).Value & Space(1))
                strRecord1(24) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 25).Value & Space(1))
                strRecord1(25) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 26).Value & Space(1))
                strRecord1(26) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 17).Value & Space(1))
                strRecord1(27) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 18).Value & Space(1))
                strRecord1(28) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 19).Value & Space(1))
                strRecord1(29) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 20).Value & Space(1))
                strRecord1(30) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 21).Value & Space(1))
                strRecord1(31) = "0"
                strRecord1(32) = "0"
                strRecord1(33) = ""
                strRecord1(34) = ""
                ' Field 35 joins Kubun, the application title and the day with colons, for example
                ' "2:" & title & ":" & StrDay.
                strRecord1(35) = StrKubun & ":" & My.Application.Info.Title.ToString & ":" & StrDay
                strRecord1(36) = Trim(FpSpread1.ActiveSheet.Cells(intfor, 27).Value & Space(1))
                strRecord1(37) = MjComStringProc.P_GetDayOfNow(1)
                strRecord1(38) = Trim(PubStrUserId & Space(1))
                strRecord1(39) = MjComStringProc.P_GetDayOfNow(1)
                strRecord1(40) = Trim(PubStrUserId & Space(1))
                strRecord1(41) = "0"
                strRecord1(42) = ""
                strRecord1(43) = ""
                strRecord1(44) = ""
                strRecord1(45) = "0"
                ' Both arrays grow by one slot per qualifying row, keeping strSqls(n) and
                ' strRecords(n) for the same grid row.
                ReDim Preserve strSqls(intCnt)
                strSqls(intCnt) = ComMjZaiko.P_MakeSqlFroDtZaikoIdou(1, strRecord1)
                ReDim Preserve strRecords(intCnt)
                ' Joins the fields with tabs. Tabs inside a value become spaces so the separator
                ' count stays fixed: a value "a<TAB>b" is stored as "a b".
                For intfor2 = 0 To UBound(strRecord1)
                    If intfor2 = 0 Then
                        strRecords(intCnt) = strRecord1(intfor2).ToString.Replace(vbTab, Space(1))
                    Else
                        strRecords(intCnt) = strRecords(intCnt) & vbTab & strRecord1(intfor2).ToString.Replace(vbTab, Space(1))
                    End If
                Next
            End If
        Next
        ' Every insert runs inside the same transaction as the delete. Any exception rolls back
        ' both, so the old rows are restored and the method returns False.
        If UBound(strSqls) > 0 Then
            For intfor = 1 To UBound(strSqls)

                strSq = strSqls(intfor)
                Try
                    cmd = New OleDbCommand(strSq, PubCnDat)
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                Catch ex
                    tran.Rollback()
                    S_DebugPrintCommon(ex.Message.ToString & vbCrLf & Me.Name.ToString & " P_Update 2 ERR") 'debug
                    S_MsgBox("データ更新失敗　処理を中止します。(2)" & vbCrLf & ex.Message.ToString & vbCrLf & Me.Name.ToString & " P_Update ERR strSql=" & strSq, "S", 1)
                    Exit Function
                End Try

            Next
        End If

        ' Mode 2 receives the tab-joined records. When no grid row qualified, this step is
        ' skipped, but the committed result still has the old rows deleted.
        If UBound(strRecords) > 0 Then
            If ComMjZaiko.P_MakeTmpZaikoKoshinFrmTblDtZaikoIdou(2, strRecords _
                                                    , StrBlanchNo _
                                                    , StrSokoNo _
                                                    , StrDay _
                                                    , StrCatId _
                                                    , StrKubun _
                                                    , "" _
                                                    , 1 _
                                                    , 0 _
                                            ) = False Then
                tran.Rollback()
                str = "一時データ作成失敗" & vbCrLf & "処理を中止します。"
                S_MsgBox(str, "S", 1)
                Exit Function
            End If
        End If
        ' Runs in the same transaction, so a failure here also undoes the delete and the inserts.
        If ComMjZaiko.P_UpdateTblDtZaiko(tran) = False Then
            tran.Rollback()

            S_DebugPrintCommon(Me.Name.ToString & " P_Update ERR 2")
            S_MsgBox("データ更新失敗　処理を中止します。(3)" & vbCrLf & Me.Name.ToString & " P_Update ERR", "S", 1)
            Exit Function
        End If

        ' The log is written after the commit. A log failure only shows a message; the saved data
        ' stays committed and the method still returns True.
        tran.Commit()
        If ComMjZaiko.P_MakeZaikoKoshinLog() = False Then

            S_MsgBox("在庫移動ログファイルの作成に失敗しました。", "S", 1)
        End If
        P_Update = True
        OutIntTorokuCnt = intCnt
        ' Only for ObjintNyuShukoKbn 3. These calls run after the commit, outside any transaction,
        ' and their results are ignored.
        Select Case ObjintNyuShukoKbn
            Case 3
                '在庫移動データの伝票NO以外抽出し一時データに書き込む
                Call ComMjZaiko.P_MakeTmpTblDtZaikoIdou(txtBlanchNo.Text, txtSokoNo.Text, txtNyuShukoDay.Text, txtCategoryId.Text, ObjintNyuShukoKbn, "1", 0)
                Call ComMjZaiko.P_UpdateOrderMemberZaiko()
        End Select
    End Function
#End Region

#Region "Method - S_FormClear _ フォームの初期化処理"
    ''' <summary>
    ''' Only ClearMode_0_All resets the header fields; every mode reinitialises the grid through
    ''' S_SpdInit.
    ''' </summary>
    Private Sub S_FormClear(ByVal InIntClearMode As Integer)

        If InIntClearMode = ClearMode.ClearMode_0_All Then
            txtCategoryId.Text = PubIntProductOfKind
            txtBlanchNo.Text = "1"
            txtSokoNo.Text = "1"
            txtNyuShukoDay.Text = MjComStringProc.P_GetDayOfNow(0)
            CmbKubun.SelectedIndex = -1
        End If

        Call S_SpdInit()

    End Sub
#End Region

#Region "Methodd - S_FormEnabled _ Function Fkey FormEnabled cntl"

    ''' <summary>
    ''' InBlnEnabled True is the grid-editing phase: header inputs are disabled and the grid is
    ''' editable. blnFormEnabled holds the opposite value and is used directly as the cell Locked
    ''' flag.
    ''' </summary>
    Private Sub S_FormEnabled(ByVal InBlnEnabled As Boolean)
        Dim blnFormEnabled As Boolean
        Dim intRCount As Integer
        Dim intCCount As Integer
        ' F8 is blanked first and only some modes give it a caption. The end of this method
        ' enables F8 only when the caption is non-empty.
        CmdFkey8.Text = ""
        ToolTip1.SetToolTip(CmdFkey8, "")
        Select Case ObjintNyuShukoKbn

            Case ProcMode.ProcMode_1_Shiire
                CmdFkey8.Text = "F8:" & "仕入"
                ToolTip1.SetToolTip(CmdFkey8, "F8:" & "仕入" & "　" & "仕入先先選択画面を表示します。")
            ' These modes, the Konpo modes and modes 512 and 520 leave F8 blank, so it stays
            ' disabled.
            Case ProcMode.ProcMode_2_Shiire, ProcMode.ProcMode_3_Shiire, ProcMode.ProcMode_4_Shiire, ProcMode.ProcMode_10_Shiire, ProcMode.ProcMode_11_Shiire, ProcMode.ProcMode_12_Shiire, ProcMode.ProcMode_20_Shiire, ProcMode.ProcMode_21_Shiire, ProcMode.ProcMode_40_Shiire
            Case ProcMode.ProcMode_501_Henpin 'ﾌｧﾝｸｼｮﾝｷｰ
                CmdFkey8.Text = "F8:" & "返品"
                ToolTip1.SetToolTip(CmdFkey8, "F8:" & "返品" & "　" & "返品先選択画面を表示します。")
            Case ProcMode.ProcMode_502_Konpo, ProcMode.ProcMode_503_Konpo, ProcMode.ProcMode_504_Konpo
            Case ProcMode.ProcMode_511_Uriage 'ﾌｧﾝｸｼｮﾝｷｰ
                CmdFkey8.Text = "F8:" & "返品"
                ToolTip1.SetToolTip(CmdFkey8, "F8:" & "返品" & "　" & "返品先選択画面を表示します。")
            Case ProcMode.ProcMode_512_Uriage
            Case ProcMode.ProcMode_520_Uriage
        End Select

        If InBlnEnabled = True Then
            '編集不可
            txtNyuShukoDay.Enabled = False
            CmbKubun.Enabled = False
            BtnF5.Enabled = False
            GrpEntryCode.Enabled = False
            blnFormEnabled = False

            ' Both branches map Enter to no action; only the edit-mode flags differ between them.
            FpSpread1.EditModePermanent = True
            FpSpread1.EditMode = True
            Dim InputMap As New FarPoint.Win.Spread.InputMap
            InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            InputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), _
                FarPoint.Win.Spread.SpreadActions.None)
        Else
            '編集可
            txtNyuShukoDay.Enabled = True
            CmbKubun.Enabled = True
            BtnF5.Enabled = True
            GrpEntryCode.Enabled = True
            blnFormEnabled = True


            FpSpread1.EditModePermanent = False
            FpSpread1.EditMode = False
            Dim InputMap As New FarPoint.Win.Spread.InputMap
            InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
            InputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), _
            FarPoint.Win.Spread.SpreadActions.None)

        End If

        If FpSpread1.ActiveSheet.RowCount > 0 Then
            For intRCount = 0 To FpSpread1.ActiveSheet.RowCount - 1
                ' Only visible columns 0 to 28 are touched, so columns 32 and 33 read by P_Update
                ' are never locked or unlocked here. Columns not listed keep their current Locked
                ' state.
                For intCCount = 0 To 28
                    If FpSpread1.ActiveSheet.Columns(intCCount).Visible Then
                        Select Case intCCount
                            Case 0, 2, 8, 9, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 25
                                FpSpread1.ActiveSheet.Cells(intRCount, intCCount).Locked = blnFormEnabled
                            Case 3
                                If blnFormEnabled = False Then
                                    ' In the editing phase, column 3 stays locked when column 17
                                    ' holds a non-empty, non-zero value. For example, column 17 =
                                    ' "5" locks column 3, while "0" or empty leaves it editable.
                                    If Trim(FpSpread1.ActiveSheet.Cells(intRCount, 17).Value & "") <> "" And Trim(FpSpread1.ActiveSheet.Cells(intRCount, 17).Value & "") <> "0" Then
                                        FpSpread1.ActiveSheet.Cells(intRCount, intCCount).Locked = True
                                    Else
                                        FpSpread1.ActiveSheet.Cells(intRCount, intCCount).Locked = blnFormEnabled
                                    End If
                                Else
                                    FpSpread1.ActiveSheet.Cells(intRCount, intCCount).Locked = blnFormEnabled
                                End If
                            Case Else
                        End Select
                    End If
                Next intCCount
            Next intRCount
        End If
        ' The two branches set F1 to F6 and F8 to F12 to opposite states; F7 is not changed.
        If InBlnEnabled = False Then
            CmdFkey1.Enabled = True
            CmdFkey2.Enabled = True
            CmdFkey3.Enabled = False
            CmdFkey5.Enabled = True
            CmdFkey9.Enabled = False
            CmdFkey10.Enabled = False
            CmdFkey11.Enabled = False
            CmdFkey12.Enabled = True
            CmdFkey4.Enabled = False
            CmdFkey6.Enabled = False
            CmdFkey8.Enabled = False
        Else
            CmdFkey1.Enabled = False
            CmdFkey2.Enabled = False
            CmdFkey3.Enabled = True
            CmdFkey5.Enabled = False
            CmdFkey9.Enabled = True
            CmdFkey10.Enabled = True
            CmdFkey11.Enabled = True
            CmdFkey12.Enabled = False
            CmdFkey4.Enabled = True
            CmdFkey6.Enabled = True
            If Trim(CmdFkey8.Text & "") <> "" Then
                CmdFkey8.Enabled = True
            Else
                CmdFkey8.Enabled = False
            End If
        End If
    End Sub
#End Region

End Class
