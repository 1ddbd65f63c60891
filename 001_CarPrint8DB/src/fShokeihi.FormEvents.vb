Option Compare Text

Imports CarPrint8DB.ComMjMenuCtrl
Imports CarPrint8DB.ComMjMsgBox

Partial Friend Class fShokeihi
    Inherits System.Windows.Forms.Form

#Region "イベントプロシージャー"

    'UPGRADE_WARNING: イベント Cmd.Click はデリゲート Sub Cmd_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs) に拡張されるよう更新されました Click イベントは、WithEvents 変数を介してのみ呼び出しが可能です。
    Private Sub Cmd_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles CmdJibaList.Click, CmdTeikeiSet_Ta.Click, CmdTeikeiSet_KoNirin.Click, CmdTeikeiSet_KeiNirin.Click, CmdTeikeiSet_Kei.Click, CmdTeikeiSet_Gentuki.Click, CmdTeikeiSet_Futu.Click, CmdNiniHoken.Click, CmdJuryoZei.Click, CmdJidoshaZei.Click
        ' One handler serves ten buttons and branches on the sender's Name. fShokeihi_KeyDown also
        ' calls it directly, passing the button as Sender and a KeyEventArgs as e, so the sender
        ' is always a Button.
        Dim strIndex As String
        Dim strMsg As String

        '   使用不可ボタンの場合
        If CType(Sender, Button).Enabled = False Then
            ' A direct call from a function key does not check Enabled, so this early exit stops a
            ' shortcut key from running a disabled button's action.
            Exit Sub
        End If

        '   ActiveControlのName取得
        strIndex = CType(Sender, Button).Name

        ' Each Case compares against the control's Name property, so renaming a button in the
        ' designer keeps the branches working without any string edits.
        Select Case strIndex

            ' Automobile tax lookup. The mode flag PubStrCtrl001 = "1" and the vehicle text in
            ' PubStrCtrl010 are the dialog's inputs.
            Case CmdJidoshaZei.Name
                '-------------------------------------------------------
                '   自動車税額

                '   引数１
                PubStrCtrl001 = "1"

                ' Both result slots are cleared first. If the dialog closes without writing them,
                ' IsNumeric("") is False, so the text boxes below stay unchanged instead of
                ' picking up a value from an earlier lookup.
                PubStrSelectIndex1 = ""
                PubStrSelectIndex2 = ""

                '   車名か車種に値がある場合
                If Trim(faMain.txtCarShamei.Text & Space(1)) <> "" Or _
                    Trim(faMain.txtCarShashu.Text & Space(1)) <> "" Then
                    '-------------------------------------------

                    '   車質及び装備文字列
                    Dim strSharyoSoubi As String

                    ' The displacement text uses slot 1 of the shared arrays. The display string
                    ' wins over the number; for example, an empty view with PubDblSoHaikiryo1(1) =
                    ' 1500 gives "1500 " plus the unit string. Appending "" or Space(1) before
                    ' Trim turns a Nothing value into an empty string, so the emptiness tests do
                    ' not fail on unset entries.
                    strSharyoSoubi = ""
                    If Trim(PubStrSoHaikiryoView1(1) & "") <> "" Then
                        strSharyoSoubi = PubStrSoHaikiryoView1(1) & " " & PubStrHaikiryoUnit1(1)
                    ElseIf PubDblSoHaikiryo1(1) <> 0 Then
                        strSharyoSoubi = PubDblSoHaikiryo1(1) & " " & PubStrHaikiryoUnit1(1)
                    End If

                    '   車質及び装備文字列が存在する場合にスペースを挿入
                    If strSharyoSoubi <> "" Then
                        ' The two-space separator is added only after a non-empty first part. When
                        ' only the second part exists, the result has no leading blanks.
                        strSharyoSoubi = strSharyoSoubi & Space(2)
                    End If

                    ' The second displacement part follows the same rule as the first: the view
                    ' string if it is non-blank, otherwise the number if it is non-zero, otherwise
                    ' nothing.
                    If Trim(PubStrSoHaikiryoView2(1) & "") <> "" Then
                        strSharyoSoubi = strSharyoSoubi & PubStrSoHaikiryoView2(1) & " " & PubStrHaikiryoUnit2(1)
                    ElseIf PubDblSoHaikiryo2(1) <> 0 Then
                        strSharyoSoubi = strSharyoSoubi & PubDblSoHaikiryo2(1) & " " & PubStrHaikiryoUnit2(1)
                    End If

                    '   引数５
                    PubStrCtrl010 = "販売車両：" & _
                                    Trim(faMain.txtCarShamei.Text & Space(1)) & _
                                    Space(1) & _
                                     Trim(faMain.txtCarShashu.Text & Space(1)) & _
                                     Space(1) & _
                                     strSharyoSoubi

                    '   2013/04/22 履歴参照情報をPubStrArg5にセット
                    S_SetTargetCarInfoToPubStrArg5()
                    '-------------------------------------------
                Else
                    '   クリア
                    PubStrCtrl010 = ""
                    ' S_SetTargetCarInfoToPubStrArg5 is not called on this path, so PubStrArg5 is
                    ' emptied to keep earlier vehicle details from reaching the dialog.
                    PubStrArg5 = ""
                End If

                '   フォーム呼出し
                ComFrmJidoshaZei.ShowInTaskbar = False
                ' ShowDialog blocks until the tax dialog closes. By then the dialog has placed the
                ' tax amount in PubStrSelectIndex1 and the start month in PubStrSelectIndex2, or
                ' has left them empty.
                ComFrmJidoshaZei.ShowDialog()

                ComFrmMsgDummy.ShowDialog() '   ダミー

                ' Focus goes back to this form after the two modal dialogs close, before the text
                ' boxes are updated.
                Me.Activate()

                ' Only a numeric result is accepted. It is formatted with the pattern #,##0, so
                ' "39500" becomes "39,500", and S_Recalc runs only when the amount actually
                ' changed.
                If IsNumeric(Trim(PubStrSelectIndex1 & Space(1))) Then
                    '   自動車税額のセット
                    txtJidoshaZeigaku.Text = P_NumFormatVB(Trim(PubStrSelectIndex1 & Space(1)), ("#,##0"))
                    Call S_Recalc()
                End If

                ' The start month is checked separately and copied without formatting. It can
                ' therefore be set even when no numeric tax amount came back.
                If IsNumeric(Trim(PubStrSelectIndex2 & Space(1))) Then
                    '   初度登録時
                    txtJidoshaZeiStaMM.Text = Trim(PubStrSelectIndex2 & Space(1))
                End If


            ' Weight tax lookup. Unlike the automobile tax branch, the vehicle text goes to
            ' PubStrArg0, the mode "1" goes to PubStrArg1, and three result slots are read back.
            Case CmdJuryoZei.Name
                '-------------------------------------------------------
                '   重量税額

                '   車名か車種に値がある場合
                If Trim(faMain.txtCarShamei.Text & Space(1)) <> "" Or _
                    Trim(faMain.txtCarShashu.Text & Space(1)) <> "" Then
                    '-------------------------------------------

                    '   車質及び装備文字列
                    Dim strSharyoSoubi As String

                    ' This builds the same displacement text as in the automobile tax branch. Any
                    ' change to the format has to be made in both copies.
                    strSharyoSoubi = ""
                    If Trim(PubStrSoHaikiryoView1(1) & "") <> "" Then
                        strSharyoSoubi = PubStrSoHaikiryoView1(1) & " " & PubStrHaikiryoUnit1(1)
                    ElseIf PubDblSoHaikiryo1(1) <> 0 Then
                        strSharyoSoubi = PubDblSoHaikiryo1(1) & " " & PubStrHaikiryoUnit1(1)
                    End If

                    '   車質及び装備文字列が存在する場合にスペースを挿入
                    If strSharyoSoubi <> "" Then
                        strSharyoSoubi = strSharyoSoubi & Space(2)
                    End If

                    If Trim(PubStrSoHaikiryoView2(1) & "") <> "" Then
                        strSharyoSoubi = strSharyoSoubi & PubStrSoHaikiryoView2(1) & " " & PubStrHaikiryoUnit2(1)
                    ElseIf PubDblSoHaikiryo2(1) <> 0 Then
                        strSharyoSoubi = strSharyoSoubi & PubDblSoHaikiryo2(1) & " " & PubStrHaikiryoUnit2(1)
                    End If

                    '   引数１
                    PubStrArg0 = "販売車両：" & _
                                    Trim(faMain.txtCarShamei.Text & Space(1)) & _
                                    Space(1) & _
                                     Trim(faMain.txtCarShashu.Text & Space(1)) & _
                                     Space(1) & _
                                     strSharyoSoubi

                    '   2013/04/22 履歴参照情報をPubStrArg5にセット
                    S_SetTargetCarInfoToPubStrArg5()
                    '-------------------------------------------
                Else
                    '   クリア
                    PubStrArg0 = ""
                    ' This clears the history information as well, because
                    ' S_SetTargetCarInfoToPubStrArg5 was skipped on this path.
                    PubStrArg5 = ""
                End If

                '   引数２
                PubStrArg1 = "1"

                ' All three result slots are cleared, so an empty PubStrSelectIndex1 at the check
                ' below means the dialog returned nothing.
                PubStrSelectIndex1 = ""
                PubStrSelectIndex2 = ""
                PubStrSelectIndex3 = ""

                ComFrmJuryoZei.ShowInTaskbar = False
                ' The dialog returns the amount in slot 1 and two descriptive parts in slots 2 and
                ' 3, which are used only in the confirmation text.
                ComFrmJuryoZei.ShowDialog()

                ComFrmMsgDummy.ShowDialog() '　　ダミー  

                Me.Activate()

                ' Before anything changes, the user confirms a message built as "slot2 slot3 の /
                ' 重量税額=slot1". Answering no leaves the form untouched.
                If PubStrSelectIndex1 <> "" Then
                    strMsg = PubStrSelectIndex2 & Space(1) & PubStrSelectIndex3 & " の" & vbCrLf & vbCrLf & "重量税額=" & PubStrSelectIndex1 & vbCrLf & vbCrLf & "を設定してよろしいですか？"
                    If P_MsgYorN(strMsg, 0, 1) = False Then
                        Exit Sub
                    End If
                    ' A confirmed but non-numeric amount leaves the text box unchanged, but
                    ' S_Recalc below still runs.
                    If IsNumeric(Trim(PubStrSelectIndex1 & Space(1))) Then
                        '   重量代のセット
                        txtJidoshaJuryoZeiGaku.Text = P_NumFormatVB(Trim(PubStrSelectIndex1 & Space(1)), ("#,##0"))
                    End If
                    Call S_Recalc()
                End If


            ' Compulsory insurance list. The empty Then branch makes a disabled button do nothing.
            ' Otherwise the mode flags PubStrCtrl001 = "1" and PubIntCtrl001 = 2 are set before
            ' the dialog opens.
            Case CmdJibaList.Name
                '-------------------------------------------------------
                '   自賠責リスト

                '判定
                If CmdJibaList.Enabled = False Then
                Else
                    ' The result slots are cleared so that the non-blank test below reflects only
                    ' this dialog's output.
                    PubStrSelectIndex1 = ""
                    PubStrSelectIndex2 = ""
                    PubStrCtrl001 = "1"
                    PubIntCtrl001 = 2
                    ComFrmJibasekiHokenryo.ShowInTaskbar = False
                    ComFrmJibasekiHokenryo.ShowDialog()

                    ComFrmMsgDummy.ShowDialog() '　　ダミー   

                    Me.Activate()


                    'セット０処理
                    If Trim(PubStrSelectIndex1 & Space(1)) <> "" Then    '２００３／１／２１
                        ' Here the amount is formatted without an IsNumeric check, and the month
                        ' count in slot 2 is copied as returned.
                        txtJidoshaJibaisekiHokenKin.Text = P_NumFormatVB(PubStrSelectIndex1, ("#,##0"))

                        '   月数のセット
                        txtJibaisekiHokenMonths.Text = PubStrSelectIndex2
                    End If
                    ' S_Recalc runs whether or not the dialog returned a value.
                    Call S_Recalc()

                End If

            ' The optional insurance dialog is shown without setting or reading any shared slots
            ' here, and S_Recalc follows once it closes.
            Case CmdNiniHoken.Name
                fNiniHoken.ShowInTaskbar = False
                fNiniHoken.ShowDialog()
                Call S_Recalc()

            ' The six preset buttons share one confirmation. The second Select Case then maps each
            ' button to its category code.
            Case CmdTeikeiSet_Futu.Name, CmdTeikeiSet_Kei.Name, CmdTeikeiSet_KeiNirin.Name, CmdTeikeiSet_KoNirin.Name, CmdTeikeiSet_Ta.Name, CmdTeikeiSet_Gentuki.Name
                '-------------------------------------------------------
                '   諸経費ボタンが押された場合

                Dim strQuestion As String

                ' The message tells the user which fields will be overwritten. Defaults of 0 yen
                ' do not replace amounts, and blank default names do not replace spare-item names.
                strQuestion = "諸経費既定値をセットしますか？" & vbCrLf & vbCrLf
                strQuestion = strQuestion & "諸経費既定値をセットすると" & vbCrLf & vbCrLf
                strQuestion = strQuestion & "課税項目の全項目と" & vbCrLf
                strQuestion = strQuestion & "非課税項目の検査登録費用、車庫証明、下取車、ＪＡＦ加入料、予備欄の" & vbCrLf & vbCrLf
                strQuestion = strQuestion & "項目が既定値に置き換わります。" & vbCrLf & vbCrLf
                strQuestion = strQuestion & "但し既定値金額が０円の場合の金額と" & _
                                             "予備名が空値の場合の予備名称は置き換わりません。" & vbCrLf & vbCrLf
                strQuestion = strQuestion & "諸経費既定値をセットしてよろしいですか？" & vbCrLf


                ' The presets run only when P_MsgYorN2 returns 0. Any other return value cancels.
                If P_MsgYorN2(strQuestion, 0, 1, 1) <> 0 Then
                    Exit Sub
                End If

                ' Category codes passed to S_KiteiSet: Futu 11, Kei 12, Ta 13, KoNirin 14,
                ' KeiNirin 15, Gentuki 16.
                Select Case CType(Sender, Button).Name

                    Case CmdTeikeiSet_Futu.Name
                        '------------------------------------------
                        '   普通車

                        S_KiteiSet(11)

                        '-------------------------------------
                    Case CmdTeikeiSet_Kei.Name
                        '-------------------------------------
                        '   軽自動車

                        S_KiteiSet(12)

                        '-------------------------------------
                    Case CmdTeikeiSet_Ta.Name
                        '-------------------------------------
                        '   その他

                        S_KiteiSet(13)

                        '-------------------------------------
                    Case CmdTeikeiSet_KoNirin.Name
                        '-------------------------------------
                        '   小型二輪車

                        S_KiteiSet(14)

                        '-------------------------------------
                    Case CmdTeikeiSet_KeiNirin.Name
                        '-------------------------------------
                        '   軽二輪車

                        S_KiteiSet(15)

                        '-------------------------------------
                    Case CmdTeikeiSet_Gentuki.Name
                        '-------------------------------------
                        '   原付

                        S_KiteiSet(16)

                        '-------------------------------------
                End Select

        End Select


    End Sub
#End Region

    '**************************************************************************
    '   Form Load
    '
    '   Form Load処理
    '
    '**************************************************************************

    'UPGRADE_WARNING: イベント Shokeihi.Load はデリゲート Sub Shokeihi_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) に拡張されるよう更新されました Load イベントは、WithEvents 変数を介してのみ呼び出しが可能です。
    Private Sub fShokeihi_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' KeyPreview lets fShokeihi_KeyDown see the function keys before the focused text box
        ' receives them.
        Me.Text = "諸経費設定"
        Me.KeyPreview = True
        ' i is the running TabIndex value used in the assignments below.
        Dim i As Integer     '   ループカウント用（ＴａｂＩｎｄｅｘプロパティ用）


        '------------------------------------------------------------
        '   初期処理
        i = 0
        ' Tab order is assigned in sequence from 0: the taxable items, then the tax rate, then the
        ' non-taxable items. The 34 controls get 0 to 33, ending with txtHikazeiYobiKin4. To
        ' insert a control, add a line at the desired position.
        txtKensaDaikoHiyo.TabIndex = i : i = i + 1
        txtShakoShomeiDaikoHiyo.TabIndex = i : i = i + 1
        txtNoshaHiyo.TabIndex = i : i = i + 1
        txtShitadoriCarTetudukiHiyo.TabIndex = i : i = i + 1
        txtShitadoriCarSateiRyo.TabIndex = i : i = i + 1
        txtKazeiYobiNm1.TabIndex = i : i = i + 1
        txtKazeiYobiKn1.TabIndex = i : i = i + 1
        txtKazeiYobiNm2.TabIndex = i : i = i + 1
        txtKazeiYobiKn2.TabIndex = i : i = i + 1
        txtKazeiYobiNm3.TabIndex = i : i = i + 1
        txtKazeiYobiKn3.TabIndex = i : i = i + 1
        txtKazeiYobiNm4.TabIndex = i : i = i + 1
        txtKazeiYobiKn4.TabIndex = i : i = i + 1
        txtShohiyoTaxRitsu.TabIndex = i : i = i + 1
        txtKensaTorokuHiyou.TabIndex = i : i = i + 1
        txtShakoShomeiRyo.TabIndex = i : i = i + 1
        txtShitadoriCarAzukariHoteiHiyo.TabIndex = i : i = i + 1
        txtJidoshaZeiStaMM.TabIndex = i : i = i + 1
        txtJidoshaZeigaku.TabIndex = i : i = i + 1
        txtJidoshaShutokuZeiGaku.TabIndex = i : i = i + 1
        txtJidoshaJuryoZeiGaku.TabIndex = i : i = i + 1
        txtShitadoriCarMinouJidoushaZeiGaku.TabIndex = i : i = i + 1
        txtJAF_Kanyuryo.TabIndex = i : i = i + 1
        txtJibaisekiHokenMonths.TabIndex = i : i = i + 1
        txtJidoshaJibaisekiHokenKin.TabIndex = i : i = i + 1
        txtNiniHokenKin.TabIndex = i : i = i + 1
        txtHikazeiYobiNm1.TabIndex = i : i = i + 1
        txtHikazeiYobiKin1.TabIndex = i : i = i + 1
        txtHikazeiYobiNm2.TabIndex = i : i = i + 1
        txtHikazeiYobiKin2.TabIndex = i : i = i + 1
        txtHikazeiYobiNm3.TabIndex = i : i = i + 1
        txtHikazeiYobiKin3.TabIndex = i : i = i + 1
        txtHikazeiYobiNm4.TabIndex = i : i = i + 1
        txtHikazeiYobiKin4.TabIndex = i

        '-------------------------------------------------------------------------
        '   オブジェクトの生成
        '   課税項目オブジェクト生成
        ObjTextBoxKazeiMoeny(1) = txtKensaDaikoHiyo
        ' The arrays are filled from index 1. Taxable spare amount n sits at
        ' ObjTextBoxKazeiMoeny(5 + n) and pairs with ObjTextBoxKazeiYobiNm(n); for example, spare
        ' 2 uses Moeny(7) and YobiNm(2).
        ObjTextBoxKazeiMoeny(1) = txtKensaDaikoHiyo
        ObjTextBoxKazeiMoeny(2) = txtShakoShomeiDaikoHiyo
        ObjTextBoxKazeiMoeny(3) = txtNoshaHiyo
        ObjTextBoxKazeiMoeny(4) = txtShitadoriCarTetudukiHiyo
        ObjTextBoxKazeiMoeny(5) = txtShitadoriCarSateiRyo
        ObjTextBoxKazeiMoeny(6) = txtKazeiYobiKn1
        ObjTextBoxKazeiMoeny(7) = txtKazeiYobiKn2
        ObjTextBoxKazeiMoeny(8) = txtKazeiYobiKn3
        ObjTextBoxKazeiMoeny(9) = txtKazeiYobiKn4

        ObjTextBoxKazeiYobiNm(1) = txtKazeiYobiNm1
        ObjTextBoxKazeiYobiNm(2) = txtKazeiYobiNm2
        ObjTextBoxKazeiYobiNm(3) = txtKazeiYobiNm3
        ObjTextBoxKazeiYobiNm(4) = txtKazeiYobiNm4

        '   非課税項目オブジェクト生成
        ObjTextBoxHiKazeiMoeny(1) = txtKensaTorokuHiyou
        ' For the non-taxable items, spare amount n sits at ObjTextBoxHiKazeiMoeny(4 + n); for
        ' example, spare 4 is slot 8, next to name slot 4 in ObjTextBoxHiKazeiYobiNm.
        ObjTextBoxHiKazeiMoeny(2) = txtShakoShomeiRyo
        ObjTextBoxHiKazeiMoeny(3) = txtShitadoriCarAzukariHoteiHiyo
        ObjTextBoxHiKazeiMoeny(4) = txtJAF_Kanyuryo
        ObjTextBoxHiKazeiMoeny(5) = txtHikazeiYobiKin1
        ObjTextBoxHiKazeiMoeny(6) = txtHikazeiYobiKin2
        ObjTextBoxHiKazeiMoeny(7) = txtHikazeiYobiKin3
        ObjTextBoxHiKazeiMoeny(8) = txtHikazeiYobiKin4

        ' The non-taxable spare-name boxes fill slots 1 to 4, matching amount slots 5 to 8 of
        ' ObjTextBoxHiKazeiMoeny.
        ObjTextBoxHiKazeiYobiNm(1) = txtHikazeiYobiNm1
        ObjTextBoxHiKazeiYobiNm(2) = txtHikazeiYobiNm2
        ObjTextBoxHiKazeiYobiNm(3) = txtHikazeiYobiNm3
        ObjTextBoxHiKazeiYobiNm(4) = txtHikazeiYobiNm4

        '--------------------------------------------------------------------------
        '   Form初期設定関数
        If P_FormSet() = False Then
            '   失敗した場合（Functionの中で内容判断・失敗しても処理は続行させる）
            Call S_MsgBox("P_FormSetError", "S", 1)
        End If


        '------------------------------------------------------------
        '   新規モードの場合、入力コントロールは使用可
        '------------------------------------------------------------
        If PubIntJobMode = 2 Or _
            PubIntJobMode = 3 Then
            ' In job modes 2 and 3 the inputs are enabled and ObjBlnCheck is True, which makes
            ' FormClosing validate and save. In any other mode the inputs are disabled and closing
            ' skips both steps.
            Call S_SetEnabled(True)
            ObjBlnCheck = True
        Else
            Call S_SetEnabled(False)
            ObjBlnCheck = False
        End If


        '------------------------------------------------------------
        '   2013/04/02 
        '   リサイクルの説明
        '------------------------------------------------------------
        lblHikazeiYobi4Info.Text = ""
        ' The label text is built from five lines, joined by line breaks, that explain the
        ' automatic recycling-deposit setting of non-taxable spare 4.
        lblHikazeiYobi4Info.Text = lblHikazeiYobi4Info.Text & "販売対象車両に仕入車両から選択設定した時に、　　" & vbCrLf
        lblHikazeiYobi4Info.Text = lblHikazeiYobi4Info.Text & "選択車両にリサイクル預託金が設定されている場合、" & vbCrLf
        lblHikazeiYobi4Info.Text = lblHikazeiYobi4Info.Text & "リサイクル預託金は非課税予備４に自動設定されます" & vbCrLf
        lblHikazeiYobi4Info.Text = lblHikazeiYobi4Info.Text & "本機能を利用する場合は非課税の予備４はリサイクル" & vbCrLf
        lblHikazeiYobi4Info.Text = lblHikazeiYobi4Info.Text & "預託金専用にして下さい。　　　　　　　　　　　　"

    End Sub

    '**************************************************************************
    '   Form Closed
    '
    '   Form Closed処理
    '
    '**************************************************************************
    'UPGRADE_WARNING: イベント Shokeihi.FormClosed はデリゲート Sub Shokeihi_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) に拡張されるよう更新されました FormClosed イベントは、WithEvents 変数を介してのみ呼び出しが可能です。
    Private Sub fShokeihi_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here once
        ' closing has finished.
        Me.Dispose()
    End Sub

    '******************************************************************************
    '   Formのイベント
    '
    '******************************************************************************
    Private Sub fShokeihi_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '------------------------------------------------------------
        '   記録変更チェック
        '------------------------------------------------------------
        If P_CheckChenge() = False Then
            ' When P_CheckChenge returns False, the handler exits without setting e.Cancel, so the
            ' form closes with no validation and no update.
            Exit Sub
        End If

        '------------------------------------------------------------
        '   終了時にデータチェックを行うか否か
        '------------------------------------------------------------
        If (ObjBlnCheck = True) Then

            '------------------------------------------------------------
            '   データチェック
            '------------------------------------------------------------
            If P_DataCheck() = False Then
                ' A failed data check sets e.Cancel, which keeps the form open for correction.
                ' P_Update is reached only after the check passes.
                e.Cancel = True   '   キャンセルON
                Exit Sub
            End If


            '------------------------------------------------------------
            '   データベース更新
            '------------------------------------------------------------
            Call P_Update()
        End If

    End Sub

    ''' <summary>
    ''' Function keys are mapped to the same actions as the buttons, mostly by calling Cmd_Click
    ''' with the matching button as the sender.
    ''' </summary>
    Private Sub fShokeihi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'KeyDownイベント

        Dim intKeyCode As Short   'キーコード
        ' intShift holds the modifier bits (1 Shift, 2 Ctrl, 4 Alt); they can be combined.
        Dim intShift As Short     'シフト   1:shift 2 ctrl  4 alt 
        Dim intShiftCtrlAlt As Short

        intKeyCode = e.KeyCode
        ' Modifier flags occupy the high word of KeyData (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division by &H10000 yields 1, 2 or 4. For example, Shift+F1
        ' (&H10070) gives 1.
        intShift = e.KeyData \ &H10000

        ' The test requires Ctrl and nothing else. Ctrl+Shift therefore falls to the branch below
        ' with intShift = 3 and reaches the unmodified-keys section, where no action is taken.
        If e.Modifiers = Keys.Control Then
            intShiftCtrlAlt = 1
        Else
            intShiftCtrlAlt = 0
        End If

        '-------------------------------------------------------------------
        '    Ctrl = 0
        '-------------------------------------------------------------------
        If intShiftCtrlAlt = 0 Then

            ' With no modifiers: F1 to F3 run the presets, F5 to F8 open the lookup dialogs, F9
            ' cancels and F12 exits. F4, F10 and F11 do nothing.
            If intShift = 0 Then

                Select Case intKeyCode

                    Case (System.Windows.Forms.Keys.F1)
                        '------------------------------------------
                        '   F1

                        Call Cmd_Click(CmdTeikeiSet_Futu, e)

                    Case (System.Windows.Forms.Keys.F2)
                        '------------------------------------------
                        '   F2

                        Call Cmd_Click(CmdTeikeiSet_Kei, e)

                    Case (System.Windows.Forms.Keys.F3)
                        '------------------------------------------
                        '   F3

                        Call Cmd_Click(CmdTeikeiSet_Ta, e)

                    Case (System.Windows.Forms.Keys.F4)
                        '------------------------------------------
                        '   F4

                    Case (System.Windows.Forms.Keys.F5)
                        '------------------------------------------
                        '   F5

                        Call Cmd_Click(CmdJidoshaZei, e)

                    Case (System.Windows.Forms.Keys.F6)
                        '------------------------------------------
                        '   F6

                        Call Cmd_Click(CmdJuryoZei, e)

                    Case (System.Windows.Forms.Keys.F7)
                        '------------------------------------------
                        '   F7

                        Call Cmd_Click(CmdJibaList, e)

                    Case (System.Windows.Forms.Keys.F8)
                        '------------------------------------------
                        '   F8

                        Call Cmd_Click(CmdNiniHoken, e)

                    ' The KeyEventArgs is passed on as the EventArgs argument of the cancel and
                    ' exit handlers.
                    Case (System.Windows.Forms.Keys.F9)
                        '------------------------------------------
                        '   F9

                        Call CmdCancel_Click(CmdCancel, e)

                    Case (System.Windows.Forms.Keys.F10)
                        '------------------------------------------
                        '   F10

                    Case (System.Windows.Forms.Keys.F11)
                        '------------------------------------------
                        '   F11

                    Case (System.Windows.Forms.Keys.F12)
                        '------------------------------------------
                        '   F12

                        Call CmdExit_Click(CmdExit, e)

                End Select

                '-------------------------------------------------------------------
                '    Ctrl = 0   Shift = 0
                '-------------------------------------------------------------------
            Else

                ' With Shift, Alt or a combination held, every case here is empty, so no function
                ' key has an action.
                Select Case intKeyCode

                    Case (System.Windows.Forms.Keys.F1)
                        '------------------------------------------
                        '   F1


                    Case (System.Windows.Forms.Keys.F2)
                        '------------------------------------------
                        '   F2


                    Case (System.Windows.Forms.Keys.F3)
                        '------------------------------------------
                        '   F3


                    Case (System.Windows.Forms.Keys.F4)
                        '------------------------------------------
                        '   F4


                    Case (System.Windows.Forms.Keys.F5)
                        '------------------------------------------
                        '   F5


                    Case (System.Windows.Forms.Keys.F6)
                        '------------------------------------------
                        '   F6


                End Select

                '-------------------------------------------------------------------
                '    Ctrl = 0   Shift <> 0
                '-------------------------------------------------------------------
            End If
            '-------------------------------------------------------------------
            '    Ctrl = 1 
            '-------------------------------------------------------------------
        Else

            ' With Ctrl alone, F1 to F3 run the two-wheeler and moped presets. Every other
            ' function key does nothing.
            Select Case intKeyCode

                Case (System.Windows.Forms.Keys.F11)
                    '------------------------------------------
                    '   F11

                Case (System.Windows.Forms.Keys.F12)
                    '------------------------------------------
                    '   F12

                Case (System.Windows.Forms.Keys.F1)
                    '------------------------------------------
                    '   Ctrl + F1
                    Call Cmd_Click(CmdTeikeiSet_KoNirin, e)


                Case (System.Windows.Forms.Keys.F2)
                    '------------------------------------------
                    '   Ctrl + F2
                    Call Cmd_Click(CmdTeikeiSet_KeiNirin, e)


                Case (System.Windows.Forms.Keys.F3)
                    '------------------------------------------
                    '   Ctrl + F3
                    Call Cmd_Click(CmdTeikeiSet_Gentuki, e)


                Case (System.Windows.Forms.Keys.F4)
                    '------------------------------------------
                    '   Ctrl + F4


                Case (System.Windows.Forms.Keys.F5)
                    '------------------------------------------
                    '   Ctrl + F5


                Case (System.Windows.Forms.Keys.F6)
                    '------------------------------------------
                    '   Ctrl + F6


                Case (System.Windows.Forms.Keys.F7)
                    '------------------------------------------
                    '   Ctrl + F7


                Case (System.Windows.Forms.Keys.F8)
                    '------------------------------------------
                    '   Ctrl + F8


                Case (System.Windows.Forms.Keys.F9)
                    '------------------------------------------
                    '   Ctrl + F9


                Case (System.Windows.Forms.Keys.F10)
                    '------------------------------------------
                    '   Ctrl + F10

            End Select

        End If

    End Sub
    '******************************************************************************
    '   メニュー関連のイベント
    '
    '******************************************************************************
    Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSetEtc.DropDownOpening
        '2008/10/31 半角英数に入力モードを制限

        On Error Resume Next
        ' When the menu opens, IME input is disabled on a focused plain TextBox. On Error Resume
        ' Next means a failure here never stops the menu from opening.
        If Me.ActiveControl Is Nothing Then
        Else
            ' The check compares the exact type name, so controls of classes derived from TextBox
            ' are not matched.
            If Me.ActiveControl.GetType().Name = "TextBox" Then
                Me.ActiveControl().ImeMode = Windows.Forms.ImeMode.Disable
            End If
        End If
        On Error GoTo 0
    End Sub

    '2013/04/22 ツールバーからのイベントコール
    Private Sub MenuToolBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        mSetEtcLoan.Click, _
        mSetEtcStaff.Click, _
        mSetEtcFuzoku.Click, _
        mSetEtcShokeihi.Click, _
        mSetEtcJibaiSet.Click, _
        mSetEtcSetRikuunkyoku.Click, _
        mSetEtcSetHensokuki.Click, _
        mSetEtcSetNiniShurui.Click, _
        mSetEtcSetNiniNenrei.Click, _
        mSetEtcSetSobihin.Click, _
        mSetEtcSetHaikiryoUnit.Click, _
        mSetEtcSetCarName.Click, _
        mSetEtcJidoshaZeigaku.Click

        Select Case CType(sender, ToolStripMenuItem).Name
            Case _
                mSetEtcLoan.Name, _
                mSetEtcStaff.Name, _
                mSetEtcFuzoku.Name, _
                mSetEtcShokeihi.Name, _
                mSetEtcSetRikuunkyoku.Name, _
                mSetEtcSetHensokuki.Name, _
                mSetEtcSetNiniShurui.Name, _
                mSetEtcSetNiniNenrei.Name, _
                mSetEtcSetSobihin.Name, _
                mSetEtcSetHaikiryoUnit.Name, _
                mSetEtcSetCarName.Name, _
                mSetEtcJidoshaZeigaku.Name, _
                mSetEtcJibaiSet.Name

                ' Every menu item handled above is listed in this Case. The item name is read
                ' late-bound from sender and passed with this form to P_GlobalMenuControlStart.
                P_GlobalMenuControlStart(sender.name.ToString, Me)
        End Select
    End Sub

End Class
