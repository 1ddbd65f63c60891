' Handles the button, key, focus and close events of an accessory-line entry form whose rows each
' have code, name, unit price, quantity and cost text boxes held in parallel arrays. A select
' button opens a lookup dialog through shared ComMjVariable fields, copies the returned values
' into its row and recalculates with S_ReCalc; a delete button clears its row after confirmation.
' F5 maps the focused box back to a row and reuses the select handler, F9 cancels and F12 exits.
' Closing validates and saves only when P_CheckChenge reports changes and ObjBlnCheck is still
' True. Option Compare Text makes the control-name comparisons here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class fAccessories
    Inherits System.Windows.Forms.Form

    ''　付属品行入力共通画面用コントロール処理
    ''----------
    Private Sub CmdBtnSel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBtnSel00.Click, CmdBtnSel01.Click, CmdBtnSel02.Click, CmdBtnSel03.Click, CmdBtnSel04.Click, CmdBtnSel05.Click, CmdBtnSel06.Click, CmdBtnSel07.Click, CmdBtnSel08.Click, CmdBtnSel09.Click, CmdBtnSel10.Click, CmdBtnSel11.Click, CmdBtnSel12.Click, CmdBtnSel13.Click, CmdBtnSel14.Click, CmdBtnSel15.Click, CmdBtnSel16.Click, CmdBtnSel17.Click
        ''　処理概要：コントロールクリックイベント
        ''  引数　：なし
        ''　戻値　：なし
        ''----------

        Dim objButton As System.Windows.Forms.Button    'イベント発生オブジェクト格納用
        ' Holds the two-character suffix of the clicked button's name, for example "07" from
        ' CmdBtnSel07, which is used as the row index into every row array.
        Dim strIndex As String                          '配列Indexキャッシュ

        objButton = DirectCast(sender, System.Windows.Forms.Button)
        '未入力でボタンが押下可能な時の対策
        If Not objButton.Enabled Then
            ' F5 also calls this handler directly with a button, so a disabled button blocks both
            ' the mouse and the keyboard route.
            Exit Sub
        End If

        '補修、他請求画面呼び出し
        ComMjVariable.PubIntControl1 = 1        '項目番号
        ' These shared ComMjVariable fields are the only channel to the lookup dialog, so they
        ' must be set before ShowDialog.
        ComMjVariable.PubStrArg0 = "0"

        ComMjVariable.PubIntCtrl001 = 6 'マスタ区分
        ' Blanking PubStrSelectIndex1 first lets the check after the dialog treat a still-empty
        ' value as "nothing selected", so a stale result from an earlier lookup is not applied.
        ComMjVariable.PubStrSelectIndex1 = "" 'マスタ競合調整確認用=空白を設定しておく

        ' ShowDialog is modal, so the code below runs only after the lookup dialog has closed and
        ' filled the PubStrSelectIndex fields.
        My.Forms.ComFrmMfCarEtcLine.ShowDialog()

        'ｺﾝﾎﾞｸﾘｯｸ　値をセット
        My.Forms.ComFrmMsgDummy.ShowDialog()
        ' Activate brings this form back to the front after the two modal dialogs, before focus is
        ' set on a row box.
        Activate()

        'フォーカスセット
        If ComMjVariable.PubStrSelectIndex1 <> "" Then

            ' The row comes from the name suffix, for example CmdBtnSel12 gives "12" and row 12.
            strIndex = MjComStringProc.P_GetStringRight(objButton.Name, 2)
            ' IsNumeric guards against a non-numeric suffix and the upper-bound test keeps CInt
            ' from indexing past the row arrays; if either fails, no row is filled but S_ReCalc
            ' still runs.
            If IsNumeric(strIndex) AndAlso CInt(strIndex) <= UBound(Me.ObjtxtMeisaiCD) Then

                ' The selected code is written both to ObjStrOldMeisaiCD and to the text box, just
                ' as the delete handler sets both to "000", so the two stay paired for each row.
                ObjStrOldMeisaiCD(CInt(strIndex)) = ComMjVariable.PubStrSelectIndex4
                ObjtxtMeisaiCD(CInt(strIndex)).Text = ComMjVariable.PubStrSelectIndex4

                ' The code is reformatted with the pattern "000", the same value the delete
                ' handler treats as an empty code.
                ObjtxtMeisaiCD(CInt(strIndex)).Text = MjComStringProc.P_NumFormatVB(ObjtxtMeisaiCD(CInt(strIndex)).Text, "000")

                ObjtxtMeisaiNm(CInt(strIndex)).Text = ComMjVariable.PubStrSelectIndex1

                If IsNumeric(ComMjVariable.PubStrSelectIndex3) Then
                    ' A numeric price is shown with thousands separators through "#,##0"; anything
                    ' else becomes 0, which Option Strict Off converts to the text "0".
                    ObjtxtMeisaiPrice(CInt(strIndex)).Text = MjComStringProc.P_NumFormatVB(ComMjVariable.PubStrSelectIndex3, "#,##0")
                Else
                    ' A price of "0" here later sends focus to the price box so the user can enter
                    ' it by hand.
                    ObjtxtMeisaiPrice(CInt(strIndex)).Text = 0
                End If

                '数量がない時もあり(BPD2156標準(E512)=0で)なので=1とする
                If IsNumeric(ComMjVariable.PubStrSelectIndex2) Then
                    ' Quantity defaults to 1 when the lookup returns 0 or a non-numeric value, for
                    ' example "0" or "" gives 1 while "3" is kept as "3".
                    If CDbl(ComMjVariable.PubStrSelectIndex2) = 0 Then
                        ObjtxtMeisaiSu(CInt(strIndex)).Text = 1
                    Else
                        ObjtxtMeisaiSu(CInt(strIndex)).Text = ComMjVariable.PubStrSelectIndex2
                    End If
                Else
                    ObjtxtMeisaiSu(CInt(strIndex)).Text = 1
                End If

                ' Rows 0 to 8 use ObjTxtBoxFusokuGenkaUnit at the same index, while rows 9 and
                ' above use ObjTxtBoxFusokuGenkaUnitT at row minus 9, for example row 12 maps to
                ' index 3.
                If CInt(strIndex) <= 8 Then
                    ' Appending "" turns a Nothing field into an empty string before Trim and
                    ' IsNumeric, so a missing cost value falls to 0.
                    If IsNumeric(Trim(ComMjVariable.PubStrSelectIndex5 & "")) Then
                        ObjTxtBoxFusokuGenkaUnit(CInt(strIndex)).Text = MjComStringProc.P_NumFormatVB(ComMjVariable.PubStrSelectIndex5, "#,##0")
                    Else
                        ObjTxtBoxFusokuGenkaUnit(CInt(strIndex)).Text = 0
                    End If
                Else
                    If IsNumeric(Trim(ComMjVariable.PubStrSelectIndex5 & "")) Then
                        ' Same cost formatting as the first block, but written to the second cost
                        ' array at the shifted index.
                        ObjTxtBoxFusokuGenkaUnitT(CInt(strIndex) - 9).Text = MjComStringProc.P_NumFormatVB(ComMjVariable.PubStrSelectIndex5, "#,##0")
                    Else
                        ObjTxtBoxFusokuGenkaUnitT(CInt(strIndex) - 9).Text = 0
                    End If
                End If

                ' Appending a space and trimming turns a Nothing text into "" so the comparison
                ' cannot fail; with no price, focus goes to the price box, otherwise to quantity.
                If Trim(ObjtxtMeisaiPrice(CInt(strIndex)).Text & Space(1)) = "0" Then
                    ObjtxtMeisaiPrice(CInt(strIndex)).Focus()
                Else
                    ObjtxtMeisaiSu(CInt(strIndex)).Focus()
                End If
            End If
            ' Totals are recalculated whenever the lookup returned a selection, after the row
            ' boxes have been updated.
            S_ReCalc()
        End If
    End Sub
    ''' <summary>
    ''' The delete buttons are numbered 1 to 18 while rows are 0 to 17, so the row is found by
    ''' matching the sender's name against ObjCmdBtnDel rather than from a name suffix.
    ''' </summary>
    Private Sub CmdBtnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdBtnDel1.Click, CmdBtnDel2.Click, CmdBtnDel3.Click, CmdBtnDel4.Click, CmdBtnDel5.Click, CmdBtnDel6.Click, CmdBtnDel7.Click, CmdBtnDel8.Click, CmdBtnDel9.Click, CmdBtnDel10.Click, CmdBtnDel11.Click, CmdBtnDel12.Click, CmdBtnDel13.Click, CmdBtnDel14.Click, CmdBtnDel15.Click, CmdBtnDel16.Click, CmdBtnDel17.Click, CmdBtnDel18.Click
        ''　処理概要：コントロールクリックイベント(クリア)
        ''  引数　：なし
        ''　戻値　：なし
        ''----------
        Dim strBuf As String
        Dim btnCd As Integer

        ' Scans every delete button; after a row is cleared, the counter is pushed past
        ' ObjCmdBtnSel's upper bound so the loop ends at once.
        For btnCd = 0 To UBound(ObjCmdBtnDel)
            If CType(sender, System.Windows.Forms.Button).Name = ObjCmdBtnDel(btnCd).Name Then
                'ボタンクリックが、開の項目を呼び出した場合

                '何か入力されているとき
                If (Trim(ObjtxtMeisaiNm(btnCd).Text & Space(1)) <> "") Or _
                   (Trim(ObjtxtMeisaiPrice(btnCd).Text & Space(1)) <> "0") Or _
                   (Trim(ObjtxtMeisaiSu(btnCd).Text & Space(1)) <> "0") Or _
                   (Trim(ObjtxtMeisaiCD(btnCd).Text & Space(1)) <> "000") Then

                    ' A row counts as filled if any box differs from its cleared value (name "",
                    ' price "0", quantity "0", code "000"); an already-empty row is skipped
                    ' without a prompt.
                    strBuf = ObjtxtMeisaiNm(btnCd).Text & vbCrLf & "を削除します。よろしいですか？"

                    ' Answering No leaves the handler before S_ReCalc, so nothing on the form
                    ' changes.
                    If ComMjMsgBox.P_MsgYorN(strBuf, 1, 1) = False Then
                        Exit Sub
                    End If

                    ' The values written here are exactly the cleared values tested above, so a
                    ' cleared row reads as empty on the next click.
                    ObjStrOldMeisaiCD(btnCd) = "000" '元ｺｰﾄﾞ=000

                    ObjtxtMeisaiCD(btnCd).Text = "000"
                    ObjtxtMeisaiNm(btnCd).Text = ""
                    ObjtxtMeisaiPrice(btnCd).Text = "0"
                    ObjtxtMeisaiSu(btnCd).Text = "0"

                    ' Uses the same row split as the select handler: rows 0 to 8 in the first cost
                    ' array, rows 9 and up at row minus 9 in the second.
                    If btnCd <= 8 Then
                        ObjTxtBoxFusokuGenkaUnit(btnCd).Text = "0"
                    Else
                        ObjTxtBoxFusokuGenkaUnitT(btnCd - 9).Text = "0"
                    End If

                    '抜け
                    btnCd = UBound(ObjCmdBtnSel) + 1

                End If

            End If
        Next btnCd

        ' Totals are recalculated after the scan, including when the clicked row was already
        ' empty.
        S_ReCalc()

    End Sub
    ''' <summary>
    ''' Close raises FormClosing with ObjBlnCheck unchanged, so an exit validates and saves any
    ''' changes, unlike cancel.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExit.Click
        ''　処理概要：コントロールイベント
        ''　戻値　：なし
        ''----------

        Me.Close()

    End Sub
    ''' <summary>
    ''' The confirmation is skipped when CmdCancel is hidden, which also makes F9 do nothing then.
    ''' </summary>
    Private Sub CmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        ''　処理概要：コントロールイベント（キャンセルボタン）
        ''　戻値　：なし
        ''----------

        If CmdCancel.Visible = False Then
            Exit Sub
        End If

        '確認ﾒｯｾｰｼﾞの表示
        If ComMjMsgBox.P_MsgYorN("入力値を反映せずに終了しますが、よろしいですか？", 1, 1) = True Then
            'チェック処理を行わないようにする為
            ObjBlnCheck = False

            ' ObjBlnCheck is cleared before Close so FormClosing skips P_DataCheck and P_Update
            ' and the entries are discarded.
            Me.Close()
        End If


    End Sub
    ''' <summary>
    ''' Runs for every close path; the form stays open only when validation fails.
    ''' </summary>
    Private Sub fAccessories_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ''　処理概要：フォームイベント(クエリー閉じる前)
        ''　戻値　：なし
        ''----------

        Dim blnRetCode As Boolean


        '変更がない時はもぅ用事なし。
        '閉じる

        blnRetCode = P_CheckChenge()
        ' With no changes reported by P_CheckChenge the form closes without validation or update.
        If blnRetCode = False Then Exit Sub


        ' ObjBlnCheck is False only after a confirmed cancel, so in every other case changes are
        ' checked and then written.
        If ObjBlnCheck = True Then

            '入力項目がすべて正しい値かチェック
            If P_DataCheck() = False Then
                ' Setting Cancel keeps the form open so the user can correct the invalid entry;
                ' P_Update is not reached.
                e.Cancel = True
                Exit Sub
            End If

            'データベースの更新
            blnRetCode = P_Update()

        End If


    End Sub
    ''' <summary>
    ''' Runs after the close has gone through, whatever path led to it.
    ''' </summary>
    Private Sub fAccessories_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ''　処理概要：フォームイベント（クエリー閉じた後）
        ''　戻値　：なし
        ''----------

        Dim StrCheck As String

        'Tab index
        If Rbtn1TabTrue.Checked = True Then
            ' The radio button state is stored as "1" when Rbtn1TabTrue is checked and "2"
            ' otherwise.
            StrCheck = "1"
        Else
            StrCheck = "2"
        End If

        'iniファイル書き込み
        '初期値ファイルの書込み
        ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & My.Application.Info.Title.ToString & "-" & Me.Name.ToString, Me.Name.ToString, Rbtn1TabTrue.Name.ToString, StrCheck)

        ' The ini file path is the current path plus the application title, "-" and the form name,
        ' with the form name as the section and the radio button's name as the key.
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Only F5, F9 and F12 without modifiers do anything; every other Case branch is empty.
    ''' </summary>
    Private Sub fAccessories_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ''　処理概要：ファンクションキーイベント
        ''            ※但し、イベントが行わない事を選択している時は発生しない
        ''              (フォームのソースでイベント発生を制御している)
        ''　戻値　：なし
        ''----------

        Dim KeyCodeConst As Short = CShort(e.KeyCode)
        ' KeyData keeps modifier flags above the low 16 bits (Shift &H10000, Control &H20000, Alt
        ' &H40000), so the integer division leaves 0 with no modifier and 1 with Shift alone.
        Dim ShiftConst As Short = CShort(CInt(e.KeyData) \ &H10000)
        Dim Index As Short
        Dim strfName As String
        Dim bytflg As Boolean
        Dim strBuf As String

        ' Index is 1 only when Control is the sole modifier; any other combination falls to Index
        ' 0 and is then sorted by ShiftConst.
        If e.Modifiers = Keys.Control Then
            Index = 1
        Else
            Index = 0
        End If

        Select Case Index
            Case 0

                Select Case ShiftConst
                    Case 0

                        Select Case KeyCodeConst

                            Case System.Windows.Forms.Keys.F1

                            Case System.Windows.Forms.Keys.F2

                            Case System.Windows.Forms.Keys.F3

                            Case System.Windows.Forms.Keys.F4

                            Case System.Windows.Forms.Keys.F5

                                ' F5 works only when a control has focus; the focused box's name
                                ' decides which row's lookup opens.
                                If Me.ActiveControl Is Nothing Then Exit Sub
                                bytflg = False

                                '補足費用入力、部品ＣＤ、品名
                                strfName = Me.ActiveControl.Name & Space(15)
                                ' Padding with 15 spaces and then cutting to 15 characters gives a
                                ' fixed-length prefix, for example "txtFuzokuhinUnitPrice_05"
                                ' becomes "txtFuzokuhinUni" and "txtFuzokuhinCD_03" becomes
                                ' "txtFuzokuhinCD_".
                                strfName = MjComStringProc.P_GetStringLeft(strfName, 15)

                                If strfName = "txtFuzokuhinCD_" Or strfName = "txtFuzokuhinUni" Or strfName = "txtFuzokuhinSU_" Or strfName = "txtFuzokuhinNm_" Then
                                    ' For these four row boxes the last two name characters are
                                    ' the row, for example "05" gives row 5, checked against
                                    ' ObjCmdBtnSel's upper bound.
                                    strBuf = MjComStringProc.P_GetStringRight(Me.ActiveControl.Name, 2)
                                    If IsNumeric(strBuf) Then
                                        If CInt(strBuf) <= UBound(ObjCmdBtnSel) Then
                                            bytflg = True
                                        End If
                                    End If
                                Else
                                    strfName = Trim(Me.ActiveControl.Name & "")
                                    ' Cost boxes carry a one-digit suffix starting at 1, so the
                                    ' last character is split off from the base name and turned
                                    ' into a row index below.
                                    strfName = MjComStringProc.P_GetStringLeft(strfName, strfName.Length - 1)
                                    strBuf = MjComStringProc.P_GetStringRight(Trim(Me.ActiveControl.Name & ""), 1)

                                    If strfName = "txtFusokuGenkaUnit" Then
                                        If IsNumeric(strBuf) Then
                                            ' txtFusokuGenkaUnit3 gives 3 - 1 = row 2, covering
                                            ' rows 0 to 8.
                                            strBuf = Int(strBuf) - 1
                                            bytflg = True
                                        End If
                                    ElseIf strfName = "txtFusokuGenkaUnitT" Then
                                        If IsNumeric(strBuf) Then
                                            ' txtFusokuGenkaUnitT3 gives 3 + 8 = row 11, the
                                            ' reverse of the row minus 9 mapping used when filling
                                            ' the second cost array.
                                            strBuf = Int(strBuf) + 8
                                            bytflg = True
                                        End If
                                    End If
                                End If

                                ' Any other focused control, such as the rate boxes, leaves F5
                                ' without effect.
                                If bytflg = False Then Exit Sub
                                ' The select handler receives the row's select button as sender,
                                ' so its Enabled check and lookup apply exactly as for a mouse
                                ' click.
                                CmdBtnSel_Click(ObjCmdBtnSel(CInt(strBuf)), e)

                            Case System.Windows.Forms.Keys.F6

                            Case System.Windows.Forms.Keys.F7

                            Case System.Windows.Forms.Keys.F8

                            Case System.Windows.Forms.Keys.F9

                                ' F9 goes through the cancel handler, so the hidden-button check
                                ' and the confirmation also apply.
                                CmdCancel_Click(CmdCancel, e)

                            Case System.Windows.Forms.Keys.F10

                            Case System.Windows.Forms.Keys.F11

                            Case System.Windows.Forms.Keys.F12

                                ' F12 behaves like the exit button and closes with validation and
                                ' saving.
                                CmdExit_Click(CmdExit, e)

                        End Select

                    ' Shift with a function key has no action.
                    Case 1 'Shift

                        Select Case KeyCodeConst

                            Case System.Windows.Forms.Keys.F1

                            Case System.Windows.Forms.Keys.F2

                            Case System.Windows.Forms.Keys.F3

                            Case System.Windows.Forms.Keys.F4

                            Case System.Windows.Forms.Keys.F5

                            Case System.Windows.Forms.Keys.F6

                            Case System.Windows.Forms.Keys.F7

                            Case System.Windows.Forms.Keys.F8

                            Case System.Windows.Forms.Keys.F9

                            Case System.Windows.Forms.Keys.F10

                            Case System.Windows.Forms.Keys.F11

                            Case System.Windows.Forms.Keys.F12

                        End Select


                End Select

            ' Control with a function key has no action.
            Case 1 'Ctrl

                Select Case ShiftConst

                    Case 0

                        Select Case KeyCodeConst

                            Case System.Windows.Forms.Keys.F1

                            Case System.Windows.Forms.Keys.F2

                            Case System.Windows.Forms.Keys.F3

                            Case System.Windows.Forms.Keys.F4

                            Case System.Windows.Forms.Keys.F5

                            Case System.Windows.Forms.Keys.F6

                            Case System.Windows.Forms.Keys.F7

                            Case System.Windows.Forms.Keys.F8

                            Case System.Windows.Forms.Keys.F9

                            Case System.Windows.Forms.Keys.F10

                            Case System.Windows.Forms.Keys.F11

                            Case System.Windows.Forms.Keys.F12

                        End Select

                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Selecting the whole text on entry lets a typed value replace the previous one in any row box
    ''' or rate box.
    ''' </summary>
    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) _
    Handles txtFuzokuhinCD_00.Enter, txtFuzokuhinCD_01.Enter, txtFuzokuhinCD_02.Enter, txtFuzokuhinCD_03.Enter, _
    txtFuzokuhinCD_04.Enter, txtFuzokuhinCD_05.Enter, txtFuzokuhinCD_06.Enter, txtFuzokuhinCD_07.Enter, _
    txtFuzokuhinCD_08.Enter, txtFuzokuhinCD_09.Enter, txtFuzokuhinCD_10.Enter, txtFuzokuhinCD_11.Enter, _
    txtFuzokuhinCD_12.Enter, txtFuzokuhinCD_13.Enter, txtFuzokuhinCD_14.Enter, txtFuzokuhinCD_15.Enter, _
    txtFuzokuhinCD_16.Enter, txtFuzokuhinCD_17.Enter, txtFuzokuhinUnitPrice_00.Enter, txtFuzokuhinUnitPrice_01.Enter, _
    txtFuzokuhinUnitPrice_02.Enter, txtFuzokuhinUnitPrice_03.Enter, txtFuzokuhinUnitPrice_04.Enter, txtFuzokuhinUnitPrice_05.Enter, _
    txtFuzokuhinUnitPrice_06.Enter, txtFuzokuhinUnitPrice_07.Enter, txtFuzokuhinUnitPrice_08.Enter, txtFuzokuhinUnitPrice_09.Enter, _
    txtFuzokuhinUnitPrice_10.Enter, txtFuzokuhinUnitPrice_11.Enter, txtFuzokuhinUnitPrice_12.Enter, txtFuzokuhinUnitPrice_13.Enter, _
    txtFuzokuhinUnitPrice_14.Enter, txtFuzokuhinUnitPrice_15.Enter, txtFuzokuhinUnitPrice_16.Enter, txtFuzokuhinUnitPrice_17.Enter, _
    txt付属品特別仕様率.Enter, _
    txtFuzokuhinNm_00.Enter, txtFuzokuhinNm_01.Enter, txtFuzokuhinNm_02.Enter, txtFuzokuhinNm_03.Enter, _
    txtFuzokuhinNm_04.Enter, txtFuzokuhinNm_05.Enter, txtFuzokuhinNm_06.Enter, txtFuzokuhinNm_07.Enter, _
    txtFuzokuhinNm_08.Enter, txtFuzokuhinNm_09.Enter, txtFuzokuhinNm_10.Enter, txtFuzokuhinNm_11.Enter, _
    txtFuzokuhinNm_12.Enter, txtFuzokuhinNm_13.Enter, txtFuzokuhinNm_14.Enter, txtFuzokuhinNm_15.Enter, _
    txtFuzokuhinNm_16.Enter, txtFuzokuhinNm_17.Enter, _
    txtFuzokuhinSU_00.Enter, txtFuzokuhinSU_01.Enter, txtFuzokuhinSU_02.Enter, txtFuzokuhinSU_03.Enter, _
    txtFuzokuhinSU_04.Enter, txtFuzokuhinSU_05.Enter, txtFuzokuhinSU_06.Enter, txtFuzokuhinSU_07.Enter, _
    txtFuzokuhinSU_08.Enter, txtFuzokuhinSU_09.Enter, txtFuzokuhinSU_10.Enter, txtFuzokuhinSU_11.Enter, _
    txtFuzokuhinSU_12.Enter, txtFuzokuhinSU_13.Enter, txtFuzokuhinSU_14.Enter, txtFuzokuhinSU_15.Enter, _
    txtFuzokuhinSU_16.Enter, txtFuzokuhinSU_17.Enter, txt特別仕様率.Enter, _
    txtFusokuGenkaUnit1.Enter, txtFusokuGenkaUnit2.Enter, txtFusokuGenkaUnit3.Enter, txtFusokuGenkaUnit4.Enter, _
    txtFusokuGenkaUnit5.Enter, txtFusokuGenkaUnit6.Enter, txtFusokuGenkaUnit7.Enter, txtFusokuGenkaUnit8.Enter, _
    txtFusokuGenkaUnit9.Enter, txtFusokuGenkaUnitT1.Enter, txtFusokuGenkaUnitT2.Enter, txtFusokuGenkaUnitT3.Enter, _
    txtFusokuGenkaUnitT4.Enter, txtFusokuGenkaUnitT5.Enter, txtFusokuGenkaUnitT6.Enter, txtFusokuGenkaUnitT7.Enter, _
    txtFusokuGenkaUnitT8.Enter, txtFusokuGenkaUnitT9.Enter

        'テキストセルを選択状態にする
        DirectCast(eventSender, System.Windows.Forms.TextBox).SelectAll()

    End Sub
    ''' <summary>
    ''' Sets the input method each time one of the form's text boxes gains focus, so the mode does
    ''' not depend on the previously focused box.
    ''' </summary>
    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtFuzokuhinCD_00.GotFocus, txtFuzokuhinCD_01.GotFocus, txtFuzokuhinCD_02.GotFocus, txtFuzokuhinCD_03.GotFocus, _
        txtFuzokuhinCD_04.GotFocus, txtFuzokuhinCD_05.GotFocus, txtFuzokuhinCD_06.GotFocus, txtFuzokuhinCD_07.GotFocus, _
        txtFuzokuhinCD_08.GotFocus, txtFuzokuhinCD_09.GotFocus, txtFuzokuhinCD_10.GotFocus, txtFuzokuhinCD_11.GotFocus, _
        txtFuzokuhinCD_12.GotFocus, txtFuzokuhinCD_13.GotFocus, txtFuzokuhinCD_14.GotFocus, txtFuzokuhinCD_15.GotFocus, _
        txtFuzokuhinCD_16.GotFocus, txtFuzokuhinCD_17.GotFocus, txtFuzokuhinUnitPrice_00.GotFocus, txtFuzokuhinUnitPrice_01.GotFocus, _
        txtFuzokuhinUnitPrice_02.GotFocus, txtFuzokuhinUnitPrice_03.GotFocus, txtFuzokuhinUnitPrice_04.GotFocus, txtFuzokuhinUnitPrice_05.GotFocus, _
        txtFuzokuhinUnitPrice_06.GotFocus, txtFuzokuhinUnitPrice_07.GotFocus, txtFuzokuhinUnitPrice_08.GotFocus, txtFuzokuhinUnitPrice_09.GotFocus, _
        txtFuzokuhinUnitPrice_10.GotFocus, txtFuzokuhinUnitPrice_11.GotFocus, txtFuzokuhinUnitPrice_12.GotFocus, txtFuzokuhinUnitPrice_13.GotFocus, _
        txtFuzokuhinUnitPrice_14.GotFocus, txtFuzokuhinUnitPrice_15.GotFocus, txtFuzokuhinUnitPrice_16.GotFocus, txtFuzokuhinUnitPrice_17.GotFocus, _
        txt付属品特別仕様率.GotFocus, _
        txtFuzokuhinNm_00.GotFocus, txtFuzokuhinNm_01.GotFocus, txtFuzokuhinNm_02.GotFocus, txtFuzokuhinNm_03.GotFocus, _
        txtFuzokuhinNm_04.GotFocus, txtFuzokuhinNm_05.GotFocus, txtFuzokuhinNm_06.GotFocus, txtFuzokuhinNm_07.GotFocus, _
        txtFuzokuhinNm_08.GotFocus, txtFuzokuhinNm_09.GotFocus, txtFuzokuhinNm_10.GotFocus, txtFuzokuhinNm_11.GotFocus, _
        txtFuzokuhinNm_12.GotFocus, txtFuzokuhinNm_13.GotFocus, txtFuzokuhinNm_14.GotFocus, txtFuzokuhinNm_15.GotFocus, _
        txtFuzokuhinNm_16.GotFocus, txtFuzokuhinNm_17.GotFocus, _
        txtFuzokuhinSU_00.GotFocus, txtFuzokuhinSU_01.GotFocus, txtFuzokuhinSU_02.GotFocus, txtFuzokuhinSU_03.GotFocus, _
        txtFuzokuhinSU_04.GotFocus, txtFuzokuhinSU_05.GotFocus, txtFuzokuhinSU_06.GotFocus, txtFuzokuhinSU_07.GotFocus, _
        txtFuzokuhinSU_08.GotFocus, txtFuzokuhinSU_09.GotFocus, txtFuzokuhinSU_10.GotFocus, txtFuzokuhinSU_11.GotFocus, _
        txtFuzokuhinSU_12.GotFocus, txtFuzokuhinSU_13.GotFocus, txtFuzokuhinSU_14.GotFocus, txtFuzokuhinSU_15.GotFocus, _
        txtFuzokuhinSU_16.GotFocus, txtFuzokuhinSU_17.GotFocus, txt特別仕様率.GotFocus, _
        txtFusokuGenkaUnit1.GotFocus, txtFusokuGenkaUnit2.GotFocus, txtFusokuGenkaUnit3.GotFocus, txtFusokuGenkaUnit4.GotFocus, _
        txtFusokuGenkaUnit5.GotFocus, txtFusokuGenkaUnit6.GotFocus, txtFusokuGenkaUnit7.GotFocus, txtFusokuGenkaUnit8.GotFocus, _
        txtFusokuGenkaUnit9.GotFocus, txtFusokuGenkaUnitT1.GotFocus, txtFusokuGenkaUnitT2.GotFocus, txtFusokuGenkaUnitT3.GotFocus, _
        txtFusokuGenkaUnitT4.GotFocus, txtFusokuGenkaUnitT5.GotFocus, txtFusokuGenkaUnitT6.GotFocus, txtFusokuGenkaUnitT7.GotFocus, _
        txtFusokuGenkaUnitT8.GotFocus, txtFusokuGenkaUnitT9.GotFocus
        ''　機能：ＩＭＥコントロール処理
        ''　日付：99/10/13

        'フォーカスを得た時に発生する
        Dim objFocus As System.Windows.Forms.TextBox
        ' The sender's name decides which input method applies to it.
        Dim strName As String

        objFocus = DirectCast(sender, System.Windows.Forms.TextBox)
        strName = DirectCast(sender, System.Windows.Forms.TextBox).Name


        ' Code, price, quantity, rate and cost boxes are numeric fields.
        If strName = txt特別仕様率.Name OrElse strName = txt付属品特別仕様率.Name OrElse _
         strName = txtFuzokuhinCD_00.Name OrElse strName = txtFuzokuhinCD_01.Name OrElse strName = txtFuzokuhinCD_02.Name OrElse strName = txtFuzokuhinCD_03.Name OrElse _
         strName = txtFuzokuhinCD_04.Name OrElse strName = txtFuzokuhinCD_05.Name OrElse strName = txtFuzokuhinCD_06.Name OrElse strName = txtFuzokuhinCD_07.Name OrElse _
         strName = txtFuzokuhinCD_08.Name OrElse strName = txtFuzokuhinCD_09.Name OrElse strName = txtFuzokuhinCD_10.Name OrElse strName = txtFuzokuhinCD_11.Name OrElse _
         strName = txtFuzokuhinCD_12.Name OrElse strName = txtFuzokuhinCD_13.Name OrElse strName = txtFuzokuhinCD_14.Name OrElse strName = txtFuzokuhinCD_15.Name OrElse _
         strName = txtFuzokuhinCD_16.Name OrElse strName = txtFuzokuhinCD_17.Name OrElse strName = txtFuzokuhinUnitPrice_00.Name OrElse strName = txtFuzokuhinUnitPrice_01.Name OrElse _
         strName = txtFuzokuhinUnitPrice_02.Name OrElse strName = txtFuzokuhinUnitPrice_03.Name OrElse strName = txtFuzokuhinUnitPrice_04.Name OrElse strName = txtFuzokuhinUnitPrice_05.Name OrElse _
         strName = txtFuzokuhinUnitPrice_06.Name OrElse strName = txtFuzokuhinUnitPrice_07.Name OrElse strName = txtFuzokuhinUnitPrice_08.Name OrElse strName = txtFuzokuhinUnitPrice_09.Name OrElse _
         strName = txtFuzokuhinUnitPrice_10.Name OrElse strName = txtFuzokuhinUnitPrice_11.Name OrElse strName = txtFuzokuhinUnitPrice_12.Name OrElse strName = txtFuzokuhinUnitPrice_13.Name OrElse _
         strName = txtFuzokuhinUnitPrice_14.Name OrElse strName = txtFuzokuhinUnitPrice_15.Name OrElse strName = txtFuzokuhinUnitPrice_16.Name OrElse strName = txtFuzokuhinUnitPrice_17.Name OrElse _
         strName = txtFuzokuhinSU_00.Name OrElse strName = txtFuzokuhinSU_01.Name OrElse strName = txtFuzokuhinSU_02.Name OrElse strName = txtFuzokuhinSU_03.Name OrElse _
         strName = txtFuzokuhinSU_04.Name OrElse strName = txtFuzokuhinSU_05.Name OrElse strName = txtFuzokuhinSU_06.Name OrElse strName = txtFuzokuhinSU_07.Name OrElse _
         strName = txtFuzokuhinSU_08.Name OrElse strName = txtFuzokuhinSU_09.Name OrElse strName = txtFuzokuhinSU_10.Name OrElse strName = txtFuzokuhinSU_11.Name OrElse _
         strName = txtFuzokuhinSU_12.Name OrElse strName = txtFuzokuhinSU_13.Name OrElse strName = txtFuzokuhinSU_14.Name OrElse strName = txtFuzokuhinSU_15.Name OrElse _
         strName = txtFuzokuhinSU_16.Name OrElse strName = txtFuzokuhinSU_17.Name OrElse _
         strName = txtFusokuGenkaUnit1.Name OrElse strName = txtFusokuGenkaUnit2.Name OrElse strName = txtFusokuGenkaUnit3.Name OrElse strName = txtFusokuGenkaUnit4.Name OrElse _
         strName = txtFusokuGenkaUnit5.Name OrElse strName = txtFusokuGenkaUnit6.Name OrElse strName = txtFusokuGenkaUnit7.Name OrElse strName = txtFusokuGenkaUnit8.Name OrElse _
         strName = txtFusokuGenkaUnit9.Name OrElse strName = txtFusokuGenkaUnitT1.Name OrElse strName = txtFusokuGenkaUnitT2.Name OrElse strName = txtFusokuGenkaUnitT3.Name OrElse _
         strName = txtFusokuGenkaUnitT4.Name OrElse strName = txtFusokuGenkaUnitT5.Name OrElse strName = txtFusokuGenkaUnitT6.Name OrElse strName = txtFusokuGenkaUnitT7.Name OrElse _
         strName = txtFusokuGenkaUnitT8.Name OrElse strName = txtFusokuGenkaUnitT9.Name Then

            ' The input method is disabled on numeric fields so only direct keyboard characters
            ' are entered.
            objFocus.ImeMode = Windows.Forms.ImeMode.Disable

        ElseIf strName = txtFuzokuhinNm_00.Name OrElse strName = txtFuzokuhinNm_01.Name OrElse strName = txtFuzokuhinNm_02.Name OrElse strName = txtFuzokuhinNm_03.Name OrElse _
                strName = txtFuzokuhinNm_04.Name OrElse strName = txtFuzokuhinNm_05.Name OrElse strName = txtFuzokuhinNm_06.Name OrElse strName = txtFuzokuhinNm_07.Name OrElse _
                strName = txtFuzokuhinNm_08.Name OrElse strName = txtFuzokuhinNm_09.Name OrElse strName = txtFuzokuhinNm_10.Name OrElse strName = txtFuzokuhinNm_11.Name OrElse _
                strName = txtFuzokuhinNm_12.Name OrElse strName = txtFuzokuhinNm_13.Name OrElse strName = txtFuzokuhinNm_14.Name OrElse strName = txtFuzokuhinNm_15.Name OrElse _
                strName = txtFuzokuhinNm_16.Name OrElse strName = txtFuzokuhinNm_17.Name Then

            ' Name boxes switch the input method to Hiragana for Japanese text entry; any box
            ' outside both lists keeps its mode.
            objFocus.ImeMode = Windows.Forms.ImeMode.Hiragana

        End If


    End Sub
    ''---------------------------------------------------------------------------
    ''　機能：エンターキーをTabとして処理
    ''　日付：99/10/13
    ''---------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtFuzokuhinCD_00.KeyPress, txtFuzokuhinCD_01.KeyPress, txtFuzokuhinCD_02.KeyPress, txtFuzokuhinCD_03.KeyPress, _
        txtFuzokuhinCD_04.KeyPress, txtFuzokuhinCD_05.KeyPress, txtFuzokuhinCD_06.KeyPress, txtFuzokuhinCD_07.KeyPress, _
        txtFuzokuhinCD_08.KeyPress, txtFuzokuhinCD_09.KeyPress, txtFuzokuhinCD_10.KeyPress, txtFuzokuhinCD_11.KeyPress, _
        txtFuzokuhinCD_12.KeyPress, txtFuzokuhinCD_13.KeyPress, txtFuzokuhinCD_14.KeyPress, txtFuzokuhinCD_15.KeyPress, _
        txtFuzokuhinCD_16.KeyPress, txtFuzokuhinCD_17.KeyPress, txtFuzokuhinUnitPrice_00.KeyPress, txtFuzokuhinUnitPrice_01.KeyPress, _
        txtFuzokuhinUnitPrice_02.KeyPress, txtFuzokuhinUnitPrice_03.KeyPress, txtFuzokuhinUnitPrice_04.KeyPress, txtFuzokuhinUnitPrice_05.KeyPress, _
        txtFuzokuhinUnitPrice_06.KeyPress, txtFuzokuhinUnitPrice_07.KeyPress, txtFuzokuhinUnitPrice_08.KeyPress, txtFuzokuhinUnitPrice_09.KeyPress, _
        txtFuzokuhinUnitPrice_10.KeyPress, txtFuzokuhinUnitPrice_11.KeyPress, txtFuzokuhinUnitPrice_12.KeyPress, txtFuzokuhinUnitPrice_13.KeyPress, _
        txtFuzokuhinUnitPrice_14.KeyPress, txtFuzokuhinUnitPrice_15.KeyPress, txtFuzokuhinUnitPrice_16.KeyPress, txtFuzokuhinUnitPrice_17.KeyPress, _
        txt付属品特別仕様率.KeyPress, _
        txtFuzokuhinNm_00.KeyPress, txtFuzokuhinNm_01.KeyPress, txtFuzokuhinNm_02.KeyPress, txtFuzokuhinNm_03.KeyPress, _
        txtFuzokuhinNm_04.KeyPress, txtFuzokuhinNm_05.KeyPress, txtFuzokuhinNm_06.KeyPress, txtFuzokuhinNm_07.KeyPress, _
        txtFuzokuhinNm_08.KeyPress, txtFuzokuhinNm_09.KeyPress, txtFuzokuhinNm_10.KeyPress, txtFuzokuhinNm_11.KeyPress, _
        txtFuzokuhinNm_12.KeyPress, txtFuzokuhinNm_13.KeyPress, txtFuzokuhinNm_14.KeyPress, txtFuzokuhinNm_15.KeyPress, _
        txtFuzokuhinNm_16.KeyPress, txtFuzokuhinNm_17.KeyPress, _
        txtFuzokuhinSU_00.KeyPress, txtFuzokuhinSU_01.KeyPress, txtFuzokuhinSU_02.KeyPress, txtFuzokuhinSU_03.KeyPress, _
        txtFuzokuhinSU_04.KeyPress, txtFuzokuhinSU_05.KeyPress, txtFuzokuhinSU_06.KeyPress, txtFuzokuhinSU_07.KeyPress, _
        txtFuzokuhinSU_08.KeyPress, txtFuzokuhinSU_09.KeyPress, txtFuzokuhinSU_10.KeyPress, txtFuzokuhinSU_11.KeyPress, _
        txtFuzokuhinSU_12.KeyPress, txtFuzokuhinSU_13.KeyPress, txtFuzokuhinSU_14.KeyPress, txtFuzokuhinSU_15.KeyPress, _
        txtFuzokuhinSU_16.KeyPress, txtFuzokuhinSU_17.KeyPress, txt特別仕様率.KeyPress, _
        txtFusokuGenkaUnit1.KeyPress, txtFusokuGenkaUnit2.KeyPress, txtFusokuGenkaUnit3.KeyPress, txtFusokuGenkaUnit4.KeyPress, _
        txtFusokuGenkaUnit5.KeyPress, txtFusokuGenkaUnit6.KeyPress, txtFusokuGenkaUnit7.KeyPress, txtFusokuGenkaUnit8.KeyPress, _
        txtFusokuGenkaUnit9.KeyPress, txtFusokuGenkaUnitT1.KeyPress, txtFusokuGenkaUnitT2.KeyPress, txtFusokuGenkaUnitT3.KeyPress, _
        txtFusokuGenkaUnitT4.KeyPress, txtFusokuGenkaUnitT5.KeyPress, txtFusokuGenkaUnitT6.KeyPress, txtFusokuGenkaUnitT7.KeyPress, _
        txtFusokuGenkaUnitT8.KeyPress, txtFusokuGenkaUnitT9.KeyPress
        'エンターキーでの移動
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Enter) Then
            'フォーカスを次のコントロールへ移動
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), True, True, True, True)
            ' After SelectNextControl moves forward to the next tab-stop control, wrapping at the
            ' end, marking the key handled stops the Enter character from reaching the text box.
            e.Handled = True
        End If
    End Sub
End Class
