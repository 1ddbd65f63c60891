' Runs the billing close or print job started by F10. ProcessCmdKey records key number 10 and
' calls S_CmdF10KeyRun. That method copies the radio-button choices into the form's member-type,
' report-type, page-count and date-mode fields through S_SetPrintJokenToVariable, and validates
' the payment cut-off date through P_DataCheck. It then builds temporary report data through
' ComMjMakeTemp, starts HAN00040.exe with a tab-separated parameter string and waits for it, and
' for key 10 commits the close through P_PrintedAfterUpdateNew. ObjStrJobMode "1" prints and
' closes in one run; any other mode first only counts targets and enables buttons, guarded by
' ObjBlnJobMode2FirstFlg, so that a later call prints and updates.
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    '引数(YYYY)
    '引数(MM)
    '引数(JobMode)
    'JobMode=2で呼ばれた時の初回ＭＳＧ用フラグ
    'JobMode = 2 No1 実行時のレポート出力対象データ件数（請求印刷未実行分）
    'JobMode = 2 No0 実行時の更新対象件数
    ''' <summary>
    ''' 条件項目の値を設定します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_SetPrintJokenToVariable()

        ' Member type is 1 or 2 from the first two buttons, and 3 whenever neither of them is
        ' checked.
        If RbtnMember1Ken.Checked = True Then
            ObjIntMemberType = 1
        ElseIf RbtnMember2All.Checked = True Then
            ObjIntMemberType = 2
        Else
            ObjIntMemberType = 3
        End If

        ' Paper choice becomes an index from 1 to 7, with 7 as the fallthrough, so the Select
        ' below always finds a matching case.
        If RbtnPaper1BillA4_1.Checked = True Then
            ObjIntChecked = 1
        ElseIf RbtnPaper2BillA4_2.Checked = True Then
            ObjIntChecked = 2
        ElseIf RbtnPaper3Estimate.Checked = True Then
            ObjIntChecked = 3
        ElseIf RbtnPaper4Delivery.Checked = True Then
            ObjIntChecked = 4
        ElseIf RbtnPaper5BillU01.Checked = True Then
            ObjIntChecked = 5
        ElseIf RbtnPaper6EstimateU01.Checked = True Then
            ObjIntChecked = 6
        Else
            ObjIntChecked = 7
        End If

        ' Maps the paper index to the report ID and copy count sent to HAN00040.exe. For example,
        ' index 4 gives report 204 with 2 copies and index 2 gives report 202 with 2 copies; every
        ' other index prints 1 copy.
        Select Case ObjIntChecked
            Case 1
                ObjIntReportType = 202
                ObjIntPrintPages = 1
            Case 2
                ObjIntReportType = 202
                ObjIntPrintPages = 2
            Case 3
                ObjIntReportType = 201
                ObjIntPrintPages = 1
            Case 4
                ObjIntReportType = 204
                ObjIntPrintPages = 2
            Case 5
                ObjIntReportType = 222
                ObjIntPrintPages = 1
            Case 6
                ObjIntReportType = 221
                ObjIntPrintPages = 1
            Case 7
                ObjIntReportType = 224
                ObjIntPrintPages = 1
        End Select

        ' Date mode runs from 0 to 3; when no date button is checked the fallback is 1, the same
        ' value as RbtnDay00Sys1.
        If RbtnDay02None0.Checked = True Then
            ObjIntDateMode = 0
        ElseIf RbtnDay00Sys1.Checked = True Then
            ObjIntDateMode = 1
        ElseIf RbtnDay01LastDay3.Checked = True Then
            ObjIntDateMode = 2
        ElseIf RbtnDay03BeforePrintData3.Checked = True Then
            ObjIntDateMode = 3
        Else
            ObjIntDateMode = 1
        End If
    End Sub


    ''' <summary>
    ''' 【概要】日付項目操作時の制御を行います。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function P_DataCheck() As Boolean

        ' Starts as False, so a failed check or a declined confirmation makes S_CmdF10KeyRun stop
        ' before any data is built.
        P_DataCheck = False

        Dim Msg As String
        Dim Msgkind As String
        Dim BtnKind As Integer


        Dim StrCheckDate As String  ' チェック対象日付
        Dim strDateZenjitu As String  '対象日付の前日

        ' The accepted window runs from the last day of the target month
        ' (ObjStrTargetYYYY/ObjStrTargetMM) up to today, both in P_DateFormat2 mode 0 for the
        ' message text.
        StrCheckDate = MjComStringProc.P_GetDayOfNow(0)
        strDateZenjitu = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(ObjStrTargetYYYY & "/" & ObjStrTargetMM & "/01"), 0)

        If RbtnNyukin3Entry.Checked = True Then '「直接入力」の場合
            ' Appending a space before Trim makes blank, whitespace-only or Nothing text compare
            ' equal to an empty string without throwing.
            If Trim(txtDate.Text & Space(1)) = "" Then
                Msg = "入金加算対象が「右記日付」の場合は「" & strDateZenjitu & "～" & StrCheckDate & "」の間の日付を設定して下さい。"
                Msgkind = "S"
                BtnKind = 1
                ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)
                txtDate.Focus()
            ElseIf Not IsDate(Trim(txtDate.Text & Space(1))) Then '日付以外の場合
                Msg = "入金加算対象が「右記日付」の場合は「" & strDateZenjitu & "～" & StrCheckDate & "」の間の日付を設定して下さい。"
                Msgkind = "S"
                BtnKind = 1
                ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)
                txtDate.Focus()
            ElseIf MjComStringProc.P_DateFormat2(Trim(txtDate.Text & Space(1)), 201) < MjComStringProc.P_DateFormat2(strDateZenjitu, 201) Or MjComStringProc.P_DateFormat2(Trim(txtDate.Text & Space(1)), 201) > MjComStringProc.P_DateFormat2(StrCheckDate, 201) Then '検査対象日が「本日,月末日の範囲外」の場合
                Msg = "入金加算対象が「右記日付」の場合は「" & strDateZenjitu & "～" & StrCheckDate & "」の間の日付を設定して下さい。"
                Msgkind = "S"
                BtnKind = 1
                ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)
                txtDate.Focus()
            Else

                P_DataCheck = True

            End If
        Else


            ' For the other two cut-off options a typed date is not used; the user must confirm,
            ' and a No leaves the result False so the whole run stops.
            If Trim(txtDate.Text & Space(1)) <> "" Then '設定対象が「本日」「月末日」でｅ時
                If ComMjMsgBox.P_MsgYorN("入金加算対象が「右記日付」以外の場合は　設定日付は無視されます。" & vbCrLf & "よろしいですか？", 0, 1) = False Then
                    'いいえの場合、処理をとりやめる
                    Exit Function
                    'はいの場合、日付を空文字をセットする
                Else
                    ' Clearing the box keeps an ignored date from lingering on screen after the
                    ' run.
                    txtDate.Text = ""
                End If
            End If

            P_DataCheck = True

        End If

    End Function

    ''' <summary>
    ''' F10キーに対応する処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_CmdF10KeyRun()
        Dim TotalRecCount As Integer
        Dim RecCount1 As Integer '一括用一時ファイルの件数
        Dim RecCount2 As Integer '未入力分一時ファイルの件数
        Dim ExeParam As String 'Exe起動時のパラメータ
        Dim Msg As String
        Dim Msgkind As String
        Dim BtnKind As Integer
        Dim FkeyNo As String   'Ｆキー番号
        Dim ShimeDay As String
        Dim UriageDataName_Temp As String
        ' These arrays are resized to one element before each builder call, and the same arrays
        ' are then handed to P_PrintedAfterUpdateNew.
        Dim SeikyuPrintOff_TorihikisakiID() As String
        Dim SeikyuPrintOff_SeiyakuNo() As String
        Dim SeikyuPrintOff_SeikyusyoNo() As String
        Dim SeikyuPrintOff_TorihikisakiIDNashi() As String
        Dim SeikyuPrintOff_SeikyusyoNoNashi() As String

        ' Must run first, because the report type, page count, date mode and member type read
        ' below all come from the fields it sets.
        Call S_SetPrintJokenToVariable()

        ' Key 10 is the real close: it asks for confirmation and passes FkeyNo "A" to the
        ' builders. Any other key value skips the prompt, passes "5" and never reaches
        ' P_PrintedAfterUpdateNew, so that run only prints.
        Select Case ObjIntFkeyNo
            Case 10
                Msg = "締処理を開始してよろしいですか？" & vbCrLf & "締処理後に入力した売上データ・入金データが対象年月以前の日付でも再計算できなくなります。"
                If ComMjMsgBox.P_MsgYorN(Msg, 1, 0) = False Then
                    Exit Sub
                End If
                FkeyNo = "A"
            Case Else
                FkeyNo = "5"
        End Select

        'データ項目の整合性の検査
        If P_DataCheck() = False Then Exit Sub


        ' ShimeDay is the cut-off date passed to all three builders. It comes from
        ' P_GetDayOfNow(110), from the last day of the target month, or from the already validated
        ' txtDate, the last two in mode 201.
        If RbtnNyukin1.Checked = True Then
            'JOKEN 前月末
            ShimeDay = MjComStringProc.P_GetDayOfNow(110)
        ElseIf RbtnNyukin2.Checked = True Then
            '今月末
            ShimeDay = MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateFinishDay(ObjStrTargetYYYY & "/" & ObjStrTargetMM & "/01"), 201)
        Else
            ShimeDay = MjComStringProc.P_DateFormat2(txtDate.Text, 201)
        End If

        ' From here on, each Exit Sub first restores the cursor and Enabled, so the form is not
        ' left locked.
        Cursor.Current = Cursors.WaitCursor
        Enabled = False

        ' Mode "1" builds the bulk temp data and updates receivables in one pass, then prints and
        ' closes.
        If Me.ObjStrJobMode = "1" Then
            ReDim SeikyuPrintOff_TorihikisakiID(0)
            ReDim SeikyuPrintOff_SeiyakuNo(0)
            ReDim SeikyuPrintOff_SeikyusyoNo(0)

            ' 一括用一時ファイルの作成
            RecCount1 = ComMjMakeTemp.P_MakeTmpRptIkkatusYYYYMMDD_ShimeDay(frm_Pre.PubObjStrTargetMainTable, _
              frm_Pre.PubObjStrTargetYYYYMMDD, _
            Me.ObjIntDateMode, _
            Me.ObjIntReportType, _
            ShimeDay, _
             SeikyuPrintOff_TorihikisakiID, SeikyuPrintOff_SeiyakuNo, _
             SeikyuPrintOff_SeikyusyoNo, Me.ObjIntMemberType, FkeyNo)

            ReDim SeikyuPrintOff_TorihikisakiIDNashi(0)
            ReDim SeikyuPrintOff_SeikyusyoNoNashi(0)

            'パフォーマンス改善対応につき更新対象テーブルの切り替えを実施
            If PubIntProductOfKind = 4 Then
                ' Product kind 4 selects the CP8 receivable table and any other kind selects the
                ' Han table; the same choice is repeated in the other job-mode branch.
                UriageDataName_Temp = "TblDtUrikakeDataCP8"
            Else
                UriageDataName_Temp = "TblDtUrikakeDataHan"
            End If

            ' 売掛データを更新する
            RecCount2 = ComMjMakeTemp.P_MakeTmpRptIkkatusYYYYMMDDSaledNoneShimeDay(UriageDataName_Temp, _
                         frm_Pre.PubObjStrTargetYYYYMMDD, _
                         Me.ObjIntDateMode, _
                         Me.ObjIntReportType, _
                         ShimeDay, _
                          SeikyuPrintOff_TorihikisakiIDNashi, _
                          SeikyuPrintOff_SeikyusyoNoNashi, FkeyNo)

            ' 件数判定
            If RecCount1 + RecCount2 > 0 Then

                ' レコード件数取得
                TotalRecCount = ComMjOLE.P_GetRecCountTemp1("TmpRptHANA4WPMain", "WHERE(IkkatsuSeikyu <> 0) ")

            Else
                ' TotalRecCount is queried only when the builders return rows. It counts
                ' TmpRptHANA4WPMain rows with a nonzero IkkatsuSeikyu, and that count alone
                ' decides whether printing and the update happen.
                TotalRecCount = 0
            End If

            ' 取得レコード数が０でない場合
            If TotalRecCount > 0 Then

                ' Fields are joined by tabs in a fixed order: after the data path come the report
                ' ID, today's date, job key 10, copy count and product kind. The same sequence is
                ' built again in the other branch, so a change must be made in both places.
                ExeParam = PubStr_ProductID & vbTab                  '製品ＩＤ
                ExeParam = ExeParam & PubStr_UserName1 & vbTab       'ユーザー名1
                ExeParam = ExeParam & PubStr_UserName2 & vbTab       'ユーザー名2
                ExeParam = ExeParam & PubStr_PostNo & vbTab          '郵便番号
                ExeParam = ExeParam & PubStr_Pref & vbTab            '県名
                ExeParam = ExeParam & PubStr_City & vbTab            '市名
                ExeParam = ExeParam & PubBlnDemo & vbTab             'デモＦａｌｇ
                ExeParam = ExeParam & PubStrUserId & vbTab           'ユーザーＩＤ
                ExeParam = ExeParam & PubStrDataPath & ""            'データパス
                ExeParam = ExeParam & vbTab & Me.ObjIntReportType & ""  '起動帳票ＩＤ
                ExeParam = ExeParam & vbTab & MjComStringProc.P_GetDayOfNow(0) 'コメントセット日（YYMMDD）
                ExeParam = ExeParam & vbTab & "10" '起動ジョブマスタキー
                ExeParam = ExeParam & vbTab & Me.ObjIntPrintPages '出力部数
                ExeParam = ExeParam & vbTab & PubIntProductOfKind '基幹システム区分ＣＰ８なら１（ない場合０）
                ' ＣＰ８のレポートを印刷
                Call MjComFunc.S_OtherExeStartWait("HAN00040.exe", ExeParam, Me)

                ' Only key 10 commits the close, using frm_Pre's target date and all five arrays
                ' filled during the build.
                Select Case ObjIntFkeyNo
                    Case 10
                        If P_PrintedAfterUpdateNew(frm_Pre.PubObjStrTargetYYYYMMDD, SeikyuPrintOff_TorihikisakiID, SeikyuPrintOff_SeiyakuNo, _
                                  SeikyuPrintOff_SeikyusyoNo, SeikyuPrintOff_TorihikisakiIDNashi, _
                                  SeikyuPrintOff_SeikyusyoNoNashi) = False Then
                            '更新失敗
                            Msg = "請求締処理に失敗しました。"
                            Msgkind = "S"
                            BtnKind = 1
                            Call ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)
                        Else
                            '更新成功時終了
                            frm_Pre.PubObjBlnMeinFormShimeShori = True
                            ' On success, frm_Pre.PubObjBlnMeinFormShimeShori is set before this
                            ' form closes.
                            Msg = "請求締処理を完了しました。" & vbCrLf & _
                                "前画面に戻ります。"
                            Msgkind = "I"
                            BtnKind = 1
                            Call ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)

                            'Add Start 2013/07/22
                            Cursor.Current = Cursors.Default
                            ' Restored here because Exit Sub skips the shared restore at the end
                            ' of the method.
                            Enabled = True
                            'Add End 2013/07/22

                            Me.Close()
                            Exit Sub
                        End If
                End Select
            Else
                ' A zero count skips both printing and the update, and the form stays open.
                Msg = "出力対象件数は０件でした。"
                Msgkind = "I"
                BtnKind = 1
                Call ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)
            End If
        Else


            ' Other job modes take dates from frm_Pre.lblDateBefore and PubObjStrZenkaiShoriDay
            ' instead of PubObjStrTargetYYYYMMDD.
            If PubIntProductOfKind = 4 Then
                UriageDataName_Temp = "TblDtUrikakeDataCP8"
            Else
                UriageDataName_Temp = "TblDtUrikakeDataHan"
            End If

            ' The builder's return value is the print count (bills with a remaining balance), and
            ' RecCount1 is read afterward as the count of rows to update.
            ReDim SeikyuPrintOff_TorihikisakiID(0)
            ReDim SeikyuPrintOff_SeiyakuNo(0)
            ReDim SeikyuPrintOff_SeikyusyoNo(0)
            ReDim SeikyuPrintOff_TorihikisakiIDNashi(0)
            ReDim SeikyuPrintOff_SeikyusyoNoNashi(0)

            ' 一括用一時ファイル作成　or 対象データ件数カウント
            ObjIntNonSalePrintPrintCnt = ComMjMakeTemp.P_MakeTmpRptIkkatusSaledNoneBill(UriageDataName_Temp, _
                        MjComStringProc.P_DateFormat2(Trim(frm_Pre.lblDateBefore.Text & ""), 201), _
                       MjComStringProc.P_DateFormat2(frm_Pre.PubObjStrZenkaiShoriDay, 0), _
                       Me.ObjIntDateMode, _
                       Me.ObjIntReportType, _
                       ShimeDay, _
                        SeikyuPrintOff_TorihikisakiIDNashi, _
                        SeikyuPrintOff_SeikyusyoNoNashi, FkeyNo, RecCount1)

            '戻り値の設定
            ObjIntNonSalePrintUpdateCnt = RecCount1

            ' With nothing to update, the label shows zero and the method stops before any print
            ' or update.
            If ObjIntNonSalePrintUpdateCnt = 0 Then
                Me.lblTargetInfo0.Text = "対象データは０件です。"
                Cursor.Current = Cursors.Default
                Me.Enabled = True
                Exit Sub
            End If
            Me.lblTargetInfo0.Text = "締更新対象データは " & ObjIntNonSalePrintUpdateCnt & " 件で内請求書印刷対象(残額有り)は " & ObjIntNonSalePrintPrintCnt & " 件です。"

            '初回のみ、活性を切り替える
            If ObjBlnJobMode2FirstFlg = True Then
                ' First call only: with RbtnShime0 and bills to print, F5 is enabled; with nothing
                ' to print, RbtnShime1 is selected and F10 is enabled; otherwise F10 is enabled.
                ' The call then returns without printing or updating.
                If RbtnShime0.Checked = True Then
                    If ObjIntNonSalePrintPrintCnt > 0 Then
                        Me.CmdFkey5.Enabled = True
                    Else
                        Me.RbtnShime1.Checked = True
                        Me.CmdFkey10.Enabled = True

                    End If

                Else
                    Me.CmdFkey10.Enabled = True
                End If


                Cursor.Current = Cursors.Default
                Me.Enabled = True

                '次回から初回処理を行わない
                ObjBlnJobMode2FirstFlg = False

                ' Later calls skip this block and go on to print and, for key 10, to update.
                Exit Sub

            End If
            ' ＣＰ８のレポートを印刷
            If ObjIntNonSalePrintPrintCnt > 0 Then
                ' Printing happens only when some bills still have a balance; for key 10 the
                ' update below runs even when printing is skipped.
                ExeParam = PubStr_ProductID & vbTab                  '製品ＩＤ
                ExeParam = ExeParam & PubStr_UserName1 & vbTab       'ユーザー名1
                ExeParam = ExeParam & PubStr_UserName2 & vbTab       'ユーザー名2
                ExeParam = ExeParam & PubStr_PostNo & vbTab          '郵便番号
                ExeParam = ExeParam & PubStr_Pref & vbTab            '県名
                ExeParam = ExeParam & PubStr_City & vbTab            '市名
                ExeParam = ExeParam & PubBlnDemo & vbTab             'デモＦａｌｇ
                ExeParam = ExeParam & PubStrUserId & vbTab           'ユーザーＩＤ
                ExeParam = ExeParam & PubStrDataPath & ""            'データパス
                ExeParam = ExeParam & vbTab & Me.ObjIntReportType & ""  '起動帳票ＩＤ
                ExeParam = ExeParam & vbTab & MjComStringProc.P_GetDayOfNow(0) 'コメントセット日（YYMMDD）
                ExeParam = ExeParam & vbTab & "10" '起動ジョブマスタキー
                ExeParam = ExeParam & vbTab & Me.ObjIntPrintPages '出力部数
                ExeParam = ExeParam & vbTab & PubIntProductOfKind '基幹システム区分ＣＰ８なら１（ない場合０）
                Call MjComFunc.S_OtherExeStartWait("HAN00040.exe", ExeParam, Me)
            End If

            Select Case ObjIntFkeyNo
                Case 10
                    ' The update date is lblDateBefore in mode 201, the same value the builder
                    ' received.
                    If P_PrintedAfterUpdateNew(MjComStringProc.P_DateFormat2(Trim(frm_Pre.lblDateBefore.Text & ""), 201), _
                                  SeikyuPrintOff_TorihikisakiID, SeikyuPrintOff_SeiyakuNo, _
                                  SeikyuPrintOff_SeikyusyoNo, SeikyuPrintOff_TorihikisakiIDNashi, _
                                  SeikyuPrintOff_SeikyusyoNoNashi) = False Then
                        '更新失敗
                        Msg = "請求締処理に失敗しました。"
                        Msgkind = "S"
                        BtnKind = 1
                        Call ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)
                    Else
                        '更新成功時終了
                        frm_Pre.PubObjBlnMeinFormShimeShori = True
                        Msg = "請求締処理を完了しました。" & vbCrLf & _
                            "本ジョブを終了します。"
                        Msgkind = "I"
                        BtnKind = 1
                        Call ComMjMsgBox.S_MsgBox(Msg, Msgkind, BtnKind)

                        'Add Start 2013/07/22
                        Cursor.Current = Cursors.Default
                        Enabled = True
                        'Add End 2013/07/22

                        Me.Close()
                        Exit Sub
                    End If
            End Select

        End If

        ' Shared restore for paths that fall through: a zero count, a failed update, or a run with
        ' a key other than 10.
        Cursor.Current = Cursors.Default
        Enabled = True

    End Sub
    ''' <summary>
    ''' キーの処理
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' ObjIntFkeyNo must be set before S_CmdF10KeyRun, which branches on it; returning True
        ' keeps F10 from reaching the focused control.
        Select Case keyData
            Case Keys.F10
                'Fkeyの値をセット
                ObjIntFkeyNo = 10
                S_CmdF10KeyRun()
                Return True
        End Select

        ' All other keys get the default form handling.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

End Class
