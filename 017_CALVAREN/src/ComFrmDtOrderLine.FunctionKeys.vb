' Lays out the order-line list form and handles its function-key bar, search fields and grid
' events. On resize the grid, the bottom panel and twelve equal-width buttons are sized from the
' form's current size. One click handler routes every function button by its control name, and
' most branches vary by the form mode held in ObjIntMode. Exchanges with ComFrmEtcSelect and the
' report forms go through shared Pub* variables, set before a dialog opens and read after it
' closes. The search fields share handlers for select-all on entry, Enter-to-next-control, IME
' mode on focus and value cleanup on leave, and the F10 key is routed to the same routine as the
' F10 button.
Option Explicit On

Imports FarPoint.Win.Spread

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' フォームサイズ変更処理です。
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub ComFrmDtOrderLine_Resize(ByVal sender As System.Object,
                                         ByVal e As System.EventArgs) Handles Me.Resize

        '最小サイズ以下にはできないようにする
        If Me.Width < ObjIntMinWidth Then
            ' Assigning Width or Height here raises Resize again; that nested pass finds the
            ' minimum met and does the layout, and the outer pass then repeats it with the same
            ' values.
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If

        'スプレッドの位置・大きさ変更
        FpSpread1.Height = Me.Height - 185
        ' The grid keeps fixed margins: 185 pixels of height and 30 of width go to the search area
        ' and the function panel.
        FpSpread1.Width = Me.Width - 30

        'パネルの大きさ，場所変更
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        ' The panel sits 80 pixels above the form's bottom edge, so it moves with every height
        ' change.
        Panel1.Top = Me.Height - 80

        'プログラムファンクションボタン
        Dim ObjBtnFkey() As System.Windows.Forms.Button   'ファンクションボタン
        Dim intIdx As Integer
        Dim intBtnWidth As Integer

        ObjBtnFkey = New System.Windows.Forms.Button() {CmdFkey1, _
                        CmdFkey2, _
                        CmdFkey3, _
                        CmdFkey4, _
                        CmdFkey5, _
                        CmdFkey6, _
                        CmdFkey7, _
                        CmdFkey8, _
                        CmdFkey9, _
                        CmdFkey10, _
                        CmdFkey11, _
                        CmdFkey12}

        ' Twelve buttons share the panel width after 65 pixels of padding and gaps; Int truncates.
        ' Example: form width 1000 gives panel width 986, so Int((986 - 65) / 12) = Int(76.75) =
        ' 76.
        intBtnWidth = CInt(Int((Panel1.Width - 65) / 12))

        ' Only the first button is placed explicitly; each later one is placed from the one before
        ' it, so this fixes the start of the whole row.
        ObjBtnFkey(0).Left = 5
        ObjBtnFkey(0).Top = 5
        ObjBtnFkey(0).Width = intBtnWidth
        ObjBtnFkey(0).Height = 20
        ObjBtnFkey(0).TabStop = False

        For intIdx = 0 To ObjBtnFkey.Length - 2
            ' Each button starts 5 pixels after the previous one ends. With width 76 the lefts run
            ' 5, 86, 167 and so on, and the twelfth is at 5 + 11 * 81 = 896, ending at 972 inside
            ' the 986-wide panel.
            ObjBtnFkey(intIdx + 1).Left = ObjBtnFkey(intIdx).Left + ObjBtnFkey(intIdx).Width + 5
            ObjBtnFkey(intIdx + 1).Top = ObjBtnFkey(intIdx).Top
            ObjBtnFkey(intIdx + 1).Width = ObjBtnFkey(intIdx).Width
            ObjBtnFkey(intIdx + 1).Height = ObjBtnFkey(intIdx).Height
        Next

    End Sub

    ''' <summary>
    ''' HELPボタンを押した場合にHelp表示
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click

        'フォーム毎ヘルプ表示
        Select Case ObjIntMode

            '一覧・照会
            Case 6

                '見積一覧
                If PubIntJobModeHAN00010 = 1 Then
                    ' Help is opened only in mode 6 with PubIntJobModeHAN00010 equal to 1; in
                    ' every other case the button does nothing.
                    S_OpenInterNetURL("cp8dbhelp0001-06b.html")
                End If

        End Select

    End Sub

    ''' <summary>
    ''' プログラムファンクションボタンクリック処理です。
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, _
                CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, _
                CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        Dim intRtn As Integer                         '関数戻り
        Dim StrMsgText As String                      'メッセージ
        Dim StrCtrlName As String                     '対象コントロール名

        ' Branches are chosen by the sender's Name compared with each button's Name, so all twelve
        ' buttons can share this handler.
        StrCtrlName = CType(sender, System.Windows.Forms.Button).Name

        '復帰開始データセット
        Select Case StrCtrlName

            '実行
            Case CmdFkey1.Name
                ' The grid is cleared before validation, so a failed P_DataCheck leaves the grid
                ' empty rather than showing stale rows.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                'スプレッドデータクリア（表示のみ）
                Call S_SpdInit()

                'チェック処理
                If P_DataCheck() = False Then Exit Sub

                'フォーム初期値設定
                intRtn = P_FormSet()
                ' A P_FormSet result of zero is treated as no matching rows; a red notice is shown
                ' and focus stays where it was.
                If intRtn = 0 Then
                    lblInfo.Text = "対象データは０件です。"
                    lblInfo.ForeColor = Color.Red
                Else
                    FpSpread1.Focus()
                End If
                System.Windows.Forms.Cursor.Current = Cursors.Default

                'コードＦ１９（コピー新規登録／前処理）
            Case CmdFkey3.Name
                ' Appending a space before Trim makes a Nothing caption compare as empty; a blank
                ' caption means the button is not in use for this mode.
                If Trim(CmdFkey3.Text & Space(1)) = "" Then
                    Exit Sub
                End If
                ' Modes 24 and 3 build the order prompt, 34 and 5 the sales prompt; 23, 33 and any
                ' other mode leave without a prompt.
                Select Case ObjIntMode
                    '見積
                    Case 24
                        StrMsgText = "既存データを参照して新規受注データを作成しますか？" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[コピー]：既存データを参照して新規に 受注 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[入　力]：既存データを参照せずに新規に 受注 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[選　択]：新規作成せずに 作成済の見積データを選択して受注データを作成します。"

                    Case 23
                        Exit Sub

                    Case 34
                        StrMsgText = "既存データを参照して新規売上データを作成しますか？" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[コピー]：既存データを参照して新規に 売上 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[入　力]：既存データを参照せずに新規に 売上 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[選　択]：新規作成せずに 作成済の受注データを選択して受注データを作成します。"

                    Case 33
                        Exit Sub

                        '受注（中古・特定）
                    Case 3
                        StrMsgText = "既存データを参照して新規受注データを作成しますか？" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[コピー]：既存データを参照して新規に 受注 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[入　力]：既存データを参照せずに新規に 受注 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[選　択]：新規作成せずに 作成済の見積データを選択して受注データを作成します。"

                        '売上（中古・特定）
                    Case 5
                        StrMsgText = "既存データを参照して新規売上データを作成しますか？" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[コピー]：既存データを参照して新規に 売上 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[入　力]：既存データを参照せずに新規に 売上 データ作成します。" & vbCrLf & vbCrLf
                        StrMsgText = StrMsgText & "[選　択]：新規作成せずに 作成済の受注データを選択して受注データを作成します。"
                    Case Else
                        Exit Sub

                End Select
                'コード入力
                intRtn = P_MsgYorN_ARG(StrMsgText, "コピー", "入　力", "選　択", 3, 1)

                'ボタン入力チェック
                Select Case intRtn
                    'コピー／入力
                    Case 1, 2
                        ' Mode 3 writes "10" and the other prompting modes write "11". The same
                        ' value goes into both shared variables so other code reading either one
                        ' sees it.
                        If ObjIntMode = 3 Then
                            PubStrCtrl001 = "10"
                        Else
                            PubStrCtrl001 = "11"
                        End If
                        PubStrSelectIndex2 = PubStrCtrl001

                        ' Copy (1) re-runs this form's Load handler with the shared values already
                        ' set; Input (2) closes the form, leaving them set.
                        If intRtn = 1 Then
                            Call ComFrmDtOrderLine_Load(sender, e)
                        Else
                            Me.Close()
                        End If

                    Case 3
                        Exit Sub
                End Select

                '印刷（所在住所）
            Case CmdFkey5.Name

                ' With no rows there is nothing to print or select, so the key is ignored.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If

                ' Combined modes run two print passes in turn: 105/115 print 102 then 104, 125/135
                ' print 122 then 124, and 106/116 print 103 then 104. Modes 401/411 call
                ' S_DeletePrintedSeikyuDay instead of printing.
                Select Case ObjIntMode
                    Case 101, 102, 103, 104, 121, 122, 124, _
                         111, 112, 113, 114, 131, 132, 134

                        Call S_PrintingBillZuiji(ObjIntMode, ObjintDateMode, ObjintModeAtena)

                    Case 105, 115
                        Call S_PrintingBillZuiji(102, ObjintDateMode, ObjintModeAtena)
                        Call S_PrintingBillZuiji(104, ObjintDateMode, ObjintModeAtena)

                    Case 125, 135
                        Call S_PrintingBillZuiji(122, ObjintDateMode, ObjintModeAtena)
                        Call S_PrintingBillZuiji(124, ObjintDateMode, ObjintModeAtena)

                    Case 106, 116
                        Call S_PrintingBillZuiji(103, ObjintDateMode, ObjintModeAtena)
                        Call S_PrintingBillZuiji(104, ObjintDateMode, ObjintModeAtena)

                    Case 401, 411
                        Call S_DeletePrintedSeikyuDay()

                    ' Any other mode treats F5 as picking the active row and returns without
                    ' reloading the grid; a negative row index means no row is active.
                    Case Else
                        'スプレッドの選択チェック
                        If FpSpread1.ActiveSheet.ActiveRow.Index < 0 Then Exit Sub
                        'スプレッドの選択行のコードと品名を返す
                        Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                        Exit Sub
                End Select

                ' Every print or delete branch falls through to here, so the grid is cleared and
                ' reloaded from P_FormSet afterwards.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                'スプレッドデータクリア（表示のみ）
                Call S_SpdInit()

                'フォーム初期値設定
                intRtn = P_FormSet()
                If intRtn <> 0 Then
                    FpSpread1.Focus()
                End If

                System.Windows.Forms.Cursor.Current = Cursors.Default

                'A-5（現在行をExcel出力／請求例外処理）
            Case CmdFkey8.Name
                If FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If

                ' Clearing PubStrCtrl001 first means a dialog closed without a choice leaves an
                ' empty string, which matches none of the cases below.
                PubStrCtrl001 = ""
                ' The value 4 is passed to ComFrmEtcSelect through PubIntCtrl001; F9 passes values
                ' above 1000 instead.
                PubIntCtrl001 = 4
                ComFrmEtcSelect.ShowInTaskbar = False
                Call ComFrmEtcSelect.ShowDialog()

                ' After the dialog, PubStrCtrl001 holds the chosen option and PubStrCtrl002 the
                ' output folder for option 1.
                Select Case PubStrCtrl001
                    Case 1   'ブランク
                        If PubStrCtrl002 = "" Then
                            ' An empty folder falls back to the C: drive root before the text
                            ' export runs.
                            PubStrCtrl002 = "C:\"
                        End If
                        If P_PutTextData(PubStrCtrl002) = False Then
                        End If
                    Case 2, 3

                        ' The choice is converted to a number and passed to P_MakeTmpDtOrderLine;
                        ' a result of zero or less means nothing was prepared, so no report form
                        ' is opened.
                        intRtn = P_MakeTmpDtOrderLine(Int(PubStrCtrl001))

                        If intRtn <= 0 Then
                            '出力データなし
                            Call S_MsgBox("出力対象データは０件です。", "I", 1)
                            Exit Sub
                        Else
                            ' Option 2 opens ComRptDtOrderLineForm and option 3 opens
                            ' ComRptDtOrderLineBForm, both modal.
                            Select Case PubStrCtrl001
                                Case 2
                                    ComRptDtOrderLineForm.ShowInTaskbar = False
                                    ComRptDtOrderLineForm.ShowDialog()

                                Case 3
                                    ComRptDtOrderLineBForm.ShowInTaskbar = False
                                    ComRptDtOrderLineBForm.ShowDialog()
                            End Select
                        End If
                End Select

                'A-6（現在行を指定フォーマットExcel出力）
            Case CmdFkey9.Name
                ' The mode is offset by 1000 so ComFrmEtcSelect receives a different value from
                ' F8's 4. Example: mode 24 sends 1024.
                PubIntCtrl001 = 1000 + ObjIntMode
                PubIntCtrl002 = ObjIntNowStaDayMode
                '表示形式を指定する
                PubStrCtrl001 = PubStrCurrentPath & "FormSize.ini"             ' 設置ファイル名

                ' The key is built as application title, hyphen, title again, hyphen, form name,
                ' giving a per-form section for the settings file.
                PubStrCtrl002 = My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name 'サブヘッダー選択部検索時に利用

                '入荷予定日開始日
                PubStrCtrl003 = "INIDATESTA-" & CStr(ObjIntMode)
                ComFrmEtcSelect.ShowDialog()

                'A-10（現在行を詳細表示）
            Case CmdFkey10.Name
                '   見積一覧
                If CmdFkey10.Enabled Then
                    ' The button and the F10 key both run S_CmdF10KeyRun, so behaviour added there
                    ' applies to both.
                    Call S_CmdF10KeyRun()
                End If

                'A-12（終了）
            Case CmdFkey12.Name

                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' テキストボックスEnter処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtSelIndex.Enter, txtSelStringName.Enter, _
                txtSelString2.Enter, txtSelString1.Enter, txtDateEnd1.Enter, txtDateSta1.Enter, _
                txtSelString4.Enter, txtNumPlate4N.Enter, txtNumPlateR.Enter, txtSelCustCd.Enter

        Dim objTextBox As System.Windows.Forms.TextBox                      'ﾃｷｽﾄﾎﾞｯｸｽ

        ' DirectCast needs a TextBox; every sender in the Handles list is one, and adding a
        ' ComboBox there would throw InvalidCastException.
        objTextBox = DirectCast(sender, System.Windows.Forms.TextBox)

        ' Selecting all on entry lets the next keystroke replace the whole value.
        objTextBox.SelectAll()

    End Sub

    ''' <summary>
    ''' テキストボックエンターキー処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtSelIndex.KeyPress, txtSelStringName.KeyPress, _
                txtSelString2.KeyPress, txtSelString1.KeyPress, txtDateEnd1.KeyPress, txtDateSta1.KeyPress, _
                CmbSelDateType.KeyPress, txtSelString4.KeyPress, txtNumPlate4N.KeyPress, txtNumPlateR.KeyPress, txtSelCustCd.KeyPress, CmbSelTxtFld.KeyPress

        ' Chr(13) is the Enter key. SelectNextControl moves forward through tab stops, including
        ' nested controls, and wraps from the last to the first.
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(DirectCast(sender, System.Windows.Forms.Control), _
                        True, True, True, True)
            ' Marking the key handled keeps the Enter character from reaching the control, so it
            ' is neither inserted nor beeped.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' 入力制御処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub txtImeControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtSelIndex.GotFocus, txtSelStringName.GotFocus, _
                txtSelString2.GotFocus, txtSelString1.GotFocus, txtDateEnd1.GotFocus, txtDateSta1.GotFocus, _
                CmbSelDateType.GotFocus, txtSelString4.GotFocus, txtNumPlate4N.GotFocus, txtNumPlateR.GotFocus, txtSelCustCd.GotFocus, CmbSelTxtFld.GotFocus

        Dim ctlPrntObj As String
        Dim objCombo As System.Windows.Forms.ComboBox
        Dim objtext As System.Windows.Forms.TextBox

        ' The exact runtime type name is compared, so a control of a class derived from TextBox or
        ' ComboBox would fall into neither branch.
        ctlPrntObj = sender.GetType.Name
        Select Case ctlPrntObj
            Case "ComboBox"
                objCombo = DirectCast(sender, System.Windows.Forms.ComboBox)
                Select Case CType(sender, System.Windows.Forms.ComboBox).Name
                    Case CmbSelDateType.Name
                        'イメージモード
                        objCombo.ImeMode = System.Windows.Forms.ImeMode.Disable
                    Case CmbSelTxtFld.Name
                        'イメージモード
                        objCombo.ImeMode = System.Windows.Forms.ImeMode.Off
                    Case Else

                End Select

            Case "TextBox"
                objtext = DirectCast(sender, System.Windows.Forms.TextBox)

                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    ' Dates and numeric codes get Disable so the IME cannot be turned on;
                    ' txtSelString1 and CmbSelTxtFld get Off, which the user may switch; the name
                    ' fields get Hiragana for Japanese entry.
                    Case txtDateSta1.Name, txtDateEnd1.Name, txtSelIndex.Name, txtNumPlate4N.Name, txtSelCustCd.Name

                        'イメージモード
                        objtext.ImeMode = System.Windows.Forms.ImeMode.Disable

                    Case txtSelString1.Name
                        'イメージモード
                        objtext.ImeMode = System.Windows.Forms.ImeMode.Off

                    Case txtSelString2.Name, txtSelStringName.Name, txtSelString4.Name, txtNumPlateR.Name
                        'イメージモード
                        objtext.ImeMode = System.Windows.Forms.ImeMode.Hiragana

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' 検索項目のLeave時の処理制御
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtDateSta1.Leave, _
                txtDateEnd1.Leave, _
                txtSelString2.Leave, txtSelString1.Leave, _
                txtSelIndex.Leave, _
                txtSelStringName.Leave, CmbSelDateType.Leave, txtSelString4.Leave, _
                txtNumPlate4N.Leave, txtNumPlateR.Leave, txtSelCustCd.Leave, CmbSelTxtFld.Leave

        Dim ctlPrntObj As String
        Dim objCombo As System.Windows.Forms.ComboBox
        Dim objtext As System.Windows.Forms.TextBox

        ctlPrntObj = sender.GetType.Name
        Select Case ctlPrntObj
            Case "ComboBox"
                objCombo = DirectCast(sender, System.Windows.Forms.ComboBox)
                Select Case CType(sender, System.Windows.Forms.ComboBox).Name
                    Case CmbSelDateType.Name

                End Select

            Case "TextBox"
                objtext = DirectCast(sender, System.Windows.Forms.TextBox)

                Select Case CType(sender, System.Windows.Forms.TextBox).Name
                    Case txtDateSta1.Name, txtDateEnd1.Name
                        '日付変換
                        objtext.Text = P_DateFormat2(objtext.Text, 0)

                    Case txtSelIndex.Name, txtSelCustCd.Name
                        ' Text that is not numeric is cleared, and IsNumeric returns False for
                        ' blank text, so an empty field stays empty. Appending the space keeps
                        ' Trim from receiving Nothing.
                        If IsNumeric(Trim(objtext.Text & Space(1))) = False Then
                            objtext.Text = ""
                        End If

                    Case txtSelString1.Name
                    Case txtSelString2.Name, txtSelStringName.Name

                    Case txtSelString4.Name

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' ボタンクリック処理
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) _
        Handles FpSpread1.ButtonClicked

        ' Only buttons in column 0 select a row; the row check keeps negative indexes from
        ' reaching S_Selected.
        If e.Column = 0 AndAlso e.Row >= 0 Then
            Call S_Selected(e.Row)
        End If

    End Sub

    ''' <summary>
    ''' スプレッドにフォーカス変更
    ''' </summary>
    ''' <param name="sender">イベントを発生させたオブジェクト。</param>
    ''' <param name="e">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <remarks></remarks>
    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles FpSpread1.GotFocus

        ' An empty grid sends focus back to the start-date field, so the user cannot rest on a
        ' grid with no rows.
        If FpSpread1.ActiveSheet.RowCount <= 0 Then
            ' On Error Resume Next drops any exception from Focus, and On Error GoTo 0 restores
            ' normal error handling right after.
            On Error Resume Next
            txtDateSta1.Focus()
            On Error GoTo 0
        End If

    End Sub

    ''' <summary>
    ''' F10ボタン処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_CmdF10KeyRun()

        ' Returns early when the F10 button is disabled, hidden or has a blank caption. This guard
        ' matters because the F10 key reaches this routine directly without checking the button.
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' フレーム全体のファンクションキー処理
    ''' </summary>
    ''' <param name="msg">イベントを発生させたオブジェクト。</param>
    ''' <param name="keyData">イベントが発生した時の情報を持つオブジェクト。</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' keyData includes modifier keys, so Shift+F10 or Ctrl+F10 do not match and fall through
        ' to the base handling.
        Select Case keyData

            Case System.Windows.Forms.Keys.F10

                S_CmdF10KeyRun()

                ' ProcessCmdKey runs before the focused control sees the key. Returning True marks
                ' F10 as handled, so neither that control nor the default F10 menu activation
                ' receives it.
                Return True

        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)  '上記以外はもとの処理へ

    End Function

End Class
