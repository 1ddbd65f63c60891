' Drives a customer-import form: lifecycle, layout and function keys. Load opens the postal-code
' database unless it is already open, labels the twelve function-key buttons, sets the tab order
' and title, and hides the grid and the duplicate-handling panels. Resize lays them out. Keys and
' button clicks are routed into CmdFkey_Click and S_CmdF10KeyRun. F1 reads a chosen text file into
' the spread, colours duplicate codes and shows the option groups that apply; F10 runs the update
' and closes the form on success. ObjShtEntryMode blocks closing while it is 2 or 3, and
' ObjblnPostNoMdbMyOpen records whether this form opened the postal database, so that only then is
' it closed here.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class frm_InportCust
    Inherits System.Windows.Forms.Form

    'ふりがな入力を可能にする
    Private WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana

    ''' <summary>
    ''' Cleanup after the form has closed: it releases the postal database only if this form opened
    ''' it, then deletes the application-named INI file and disposes the form.
    ''' </summary>
    Private Sub frm_InportCust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        '処理中カーソル
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        '区分マスタクローズ
        If ObjblnPostNoMdbMyOpen Then
            ' ObjblnPostNoMdbMyOpen is set True in Load only when this form did the open, so a
            ' database that was already open elsewhere is left open.
            ComMjOLE.S_JetMdbClosePostNoMdb()
        End If

        '処理中カーソル解除
        System.Windows.Forms.Cursor.Current = Cursors.Default

        'INIファイル削除
        Try
            ' Dir returns an empty string when the file is absent. The Try discards any failure,
            ' for example a locked file, so closing still completes.
            If Dir(My.Application.Info.Title & ".ini") <> "" Then
                Kill(My.Application.Info.Title & ".ini")
            End If
        Catch ex As Exception
        End Try

        ' メモリ開放
        Me.Dispose()

    End Sub

    Private Sub frm_InportCust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Every close request is cancelled while the mode is 2 or 3, whether it comes from F12,
        ' Me.Close or the title bar. Load sets the mode to 0, so closing is allowed by default.
        If ObjShtEntryMode = 2 Or ObjShtEntryMode = 3 Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub frm_InportCust_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        'Shift, Ctrl, Alt の状態
        Dim KeyCodeControl As Short = e.KeyData \ &H10000
        Dim Ctrl As Short
        ' Ctrl becomes 1 only when Control is the sole modifier; Ctrl+Shift leaves it 0, but
        ' KeyCodeControl is then 3, so that combination still falls into Case Else.
        If e.Modifiers = Keys.Control Then
            Ctrl = 1
        Else
            Ctrl = 0
        End If

        If Ctrl = 0 Then
            ' KeyCodeControl holds the modifier bits shifted down: Shift=1, Ctrl=2, Alt=4.
            ' Example: Shift+F5 has KeyData F5 + &H10000, and dividing by &H10000 gives 1, so it
            ' lands in Case Else, whose branches are all empty. Only unmodified function keys act
            ' here.
            Select Case KeyCodeControl
                Case 0
                    Select Case KeyCode
                        Case Windows.Forms.Keys.F1      '選択
                            ' Each key is forwarded only if its button is enabled, and the button
                            ' itself is passed as sender, because CmdFkey_Click chooses its action
                            ' by the sender's Name.
                            If CmdFkey1.Enabled Then     '選択 がEnabledであること
                                CmdFkey_Click(CmdFkey1, e)
                            End If

                        Case Windows.Forms.Keys.F2
                            If CmdFkey2.Enabled Then
                                CmdFkey_Click(CmdFkey2, e)
                            End If
                        Case Windows.Forms.Keys.F3
                            If CmdFkey3.Enabled Then
                                CmdFkey_Click(CmdFkey3, e)
                            End If
                        Case Windows.Forms.Keys.F4
                            If CmdFkey4.Enabled Then
                                CmdFkey_Click(CmdFkey4, e)
                            End If
                        Case Windows.Forms.Keys.F5
                            If CmdFkey5.Enabled Then
                                CmdFkey_Click(CmdFkey5, e)
                            End If
                        Case Windows.Forms.Keys.F6
                            If CmdFkey6.Enabled Then
                                CmdFkey_Click(CmdFkey6, e)
                            End If
                        Case Windows.Forms.Keys.F7
                            If CmdFkey7.Enabled Then
                                CmdFkey_Click(CmdFkey7, e)
                            End If
                        Case Windows.Forms.Keys.F8
                            If CmdFkey8.Enabled Then
                                CmdFkey_Click(CmdFkey8, e)
                            End If
                        Case Windows.Forms.Keys.F9
                            If CmdFkey9.Enabled Then
                                CmdFkey_Click(CmdFkey9, e)
                            End If

                        Case Windows.Forms.Keys.F10     '開始
                            If CmdFkey10.Enabled Then
                                S_CmdF10KeyRun()
                            End If
                        Case Windows.Forms.Keys.F11
                            If CmdFkey11.Enabled Then
                                CmdFkey_Click(CmdFkey11, e)
                            End If
                        Case Windows.Forms.Keys.F12     '終了
                            If CmdFkey12.Enabled Then
                                CmdFkey_Click(CmdFkey12, e)  '終了
                            End If

                    End Select
                Case Else
                    Select Case KeyCode
                        Case Windows.Forms.Keys.F7
                        Case Windows.Forms.Keys.F8
                        Case Windows.Forms.Keys.F9
                        Case Windows.Forms.Keys.F1
                        Case Windows.Forms.Keys.F2
                        Case Windows.Forms.Keys.F3
                        Case Windows.Forms.Keys.F4
                        Case Windows.Forms.Keys.F5
                        Case Windows.Forms.Keys.F6
                    End Select
            End Select
        End If

    End Sub

    Private Sub frm_InportCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フレームボタン設定
        Dim CntCtl As Short
        Dim CntCellTabIndex As Integer
        Dim ArrFkey() As Button

        ' KeyPreview lets this form's KeyDown see the function keys even when the grid or a radio
        ' button has the focus.
        KeyPreview = True

        ObjblnPostNoMdbMyOpen = False
        '郵便番号マスタオープン
        If PubBlnOpenModePostNo = False Then  '郵便番号マスタオープン状態
            If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                Exit Sub
            End If
            ObjblnPostNoMdbMyOpen = True
        End If

        ' The minimum size is scaled by the adjust factor; with a factor of 1.25 it becomes 1000
        ' by 750. Resize enforces this minimum.
        ObjIntMinWidth = 800 * PubDblAdjustFactor
        ObjIntMinHeigt = 600 * PubDblAdjustFactor

        '初期値=最小値
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        '全てのボタンを一括処理するための配列
        Dim ArrCmdButton(11) As Button
        ArrCmdButton(0) = CmdFkey1
        ArrCmdButton(1) = CmdFkey2
        ArrCmdButton(2) = CmdFkey3
        ArrCmdButton(3) = CmdFkey4
        ArrCmdButton(4) = CmdFkey5
        ArrCmdButton(5) = CmdFkey6
        ArrCmdButton(6) = CmdFkey7
        ArrCmdButton(7) = CmdFkey8
        ArrCmdButton(8) = CmdFkey9
        ArrCmdButton(9) = CmdFkey10
        ArrCmdButton(10) = CmdFkey11
        ArrCmdButton(11) = CmdFkey12
        ArrFkey = ArrCmdButton

        ' The loop runs with index 0 to 10 and clears buttons 2 to 12, leaving F1. F10 and F12 are
        ' relabelled just below. A blank label matters because CmdFkey_Click and S_CmdF10KeyRun
        ' treat a blank button as inactive.
        For CntCtl = 0 To ArrFkey.Length - 2  '先頭のF1を除く
            ArrFkey(CntCtl + 1).Text = ""
            ArrFkey(CntCtl + 1).TabStop = False
        Next CntCtl


        '左下ボタンは処理中に応じて再設定
        CmdFkey1.Text = "F1:" & "選択"
        ToolTip1.SetToolTip(CmdFkey1, "F1:" & "選択　" & "取込ファイルを選択します。（ＴＡＢ区切りのテキストファイル）")

        CmdFkey10.Text = "F10:" & "開始"
        ToolTip1.SetToolTip(CmdFkey10, "F10:" & "開始　" & "取込を開始します。")

        CmdFkey12.Text = "F12:" & "終了"
        ToolTip1.SetToolTip(CmdFkey12, "F12:" & "終了　" & "終了します。")

        ' Mode 0 keeps FormClosing from cancelling a close.
        ObjShtEntryMode = 0

        ' Each group box is followed by its own radio buttons, so the tab order runs 0 to 6
        ' through both groups.
        CntCellTabIndex = 0
        GroupBox1.TabIndex = CntCellTabIndex
        CntCellTabIndex = CntCellTabIndex + 1
        Rbtn1Skip.TabIndex = CntCellTabIndex
        CntCellTabIndex = CntCellTabIndex + 1
        Rbtn2NewCd.TabIndex = CntCellTabIndex
        CntCellTabIndex = CntCellTabIndex + 1
        Rbtn3OW.TabIndex = CntCellTabIndex
        CntCellTabIndex = CntCellTabIndex + 1

        GroupBox2.TabIndex = CntCellTabIndex
        CntCellTabIndex = CntCellTabIndex + 1
        RbtnDbl2_1Skip.TabIndex = CntCellTabIndex
        CntCellTabIndex = CntCellTabIndex + 1
        RbtnDbl2_2NewCd.TabIndex = CntCellTabIndex

        ' The result panel and both option groups stay hidden until a file has been read
        ' successfully in CmdFkey_Click.
        PnlCustCdResult.Visible = False
        GroupBox1.Visible = False
        GroupBox2.Visible = False

        ToolTip1.SetToolTip(lblCode1Ok, "取込んだ顧客コードで追加します。")
        ToolTip1.SetToolTip(lblCode2Out, "取込んだ顧客コードは仕様範囲外なので" & vbCrLf & "新規にコードを採番して追加します。")
        ToolTip1.SetToolTip(lblCode3DblMf, "取込んだ顧客コードは追加先に既に存在しているので処理方法を" & vbCrLf & GroupBox1.Text & " から指定して下さい。")
        ToolTip1.SetToolTip(lblCode4DblImpData, "取込んだ顧客コードは取込データ内に複数存在しているので処理方法を" & vbCrLf & GroupBox2.Text & " から指定して下さい。")

        ' Only product kinds 2 and 4 get a descriptive title. Any other kind gets only the version
        ' string, and the title label is left empty.
        Select Case PubIntProductOfKind    '=1:DAINOUBUTU / =2:CLI-SYUKKIN　/ ＝3:KUMI4ZAI / ＝4:CP8DB
            Case 2  'CLI
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " " & "外部データ取込　顧客マスタ HHK"
                lblTitle.Text = "外部データ取込　顧客マスタ HHK"
            Case 4  'CP8DB
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " " & "外部データ取込　顧客マスタ CP8DB"
                lblTitle.Text = "外部データ取込　顧客マスタ CP8DB"
            Case Else
                Me.Text = MjComFileCtrl.P_GetVersion(0) & " "
                lblTitle.Text = ""
        End Select

        strFrmTitla = Me.Text

        lblInfo.Text = "F1:選択 で取込むテキストファイルを選択して下さい。"
        lblFile.Text = "対象データベース=" & PubStrDataPath & "AllData.mdb"

        lblInfoSpd.Text = ""

        ' The grid starts empty and hidden; the F1 handler fills it and shows it.
        FpSpread1.ActiveSheet.RowCount = 0
        FpSpread1.Visible = False

    End Sub

    ''' <summary>
    ''' Keeps the form at or above its minimum size, stretches the grid, places the progress bar
    ''' under it and the button panel near the bottom, then splits the panel width across twelve
    ''' equal buttons.
    ''' </summary>
    Private Sub frm_InportCust_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim CmdH As Integer = 20 * PubDblAdjustFactor
        Dim CmdSp As Integer = 5 * PubDblAdjustFactor
        Dim PnlH As Integer = 33 * PubDblAdjustFactor
        Dim PnlSp As Integer = 2 * PubDblAdjustFactor
        Dim PnlMLeft As Integer = 80 * PubDblAdjustFactor
        Dim PnlMRight As Integer = 14 * PubDblAdjustFactor

        'サイズ取得
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        ' After the clamp, the layout below always works from at least the minimum size.
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt

        'サイズ調整（Spread）
        FpSpread1.Height = Me.Height - 215 * PubDblAdjustFactor    'プログレスバー分を除く
        FpSpread1.Width = Me.Width - 30 * PubDblAdjustFactor

        ProgressBar1.Top = FpSpread1.Top + FpSpread1.Height + 5 * PubDblAdjustFactor
        ProgressBar1.Left = FpSpread1.Left
        ProgressBar1.Width = FpSpread1.Width

        Panel1.Height = PnlH
        Panel1.Left = PnlSp
        Panel1.Width = Me.Width - PnlMRight
        ' The panel's top is the form height minus the scaled value held in PnlMLeft (80 at factor
        ' 1).
        Panel1.Top = Me.Height - PnlMLeft

        '全てのボタンを一括処理するための配列
        Dim CntCtl As Integer
        Dim ArrCmdButton(11) As Button
        ArrCmdButton(0) = CmdFkey1
        ArrCmdButton(1) = CmdFkey2
        ArrCmdButton(2) = CmdFkey3
        ArrCmdButton(3) = CmdFkey4
        ArrCmdButton(4) = CmdFkey5
        ArrCmdButton(5) = CmdFkey6
        ArrCmdButton(6) = CmdFkey7
        ArrCmdButton(7) = CmdFkey8
        ArrCmdButton(8) = CmdFkey9
        ArrCmdButton(9) = CmdFkey10
        ArrCmdButton(10) = CmdFkey11
        ArrCmdButton(11) = CmdFkey12

        'ボタンサイズ設定
        Dim BtnW As Integer
        ' Twelve buttons need thirteen gaps. Example at factor 1 and width 800: the panel is 786
        ' wide, so (786 - 65) / 12 = 60.08, and Int gives 60.
        BtnW = Int((Panel1.Width - 13 * CmdSp) / 12)

        '先頭ボタンの座標設定
        ArrCmdButton(0).Left = CmdSp
        ArrCmdButton(0).Top = CmdSp
        ArrCmdButton(0).Width = BtnW
        ArrCmdButton(0).Height = CmdH
        ArrCmdButton(0).TabStop = False

        'ボタンの座標設定
        For CntCtl = 0 To ArrCmdButton.Length - 2
            ' Each button is placed from the one before it, so button i starts at 5 + i * 65 in
            ' the example above.
            ArrCmdButton(CntCtl + 1).Left = ArrCmdButton(CntCtl).Left + ArrCmdButton(CntCtl).Width + CmdSp
            ArrCmdButton(CntCtl + 1).Top = ArrCmdButton(CntCtl).Top
            ArrCmdButton(CntCtl + 1).Width = ArrCmdButton(CntCtl).Width
            ArrCmdButton(CntCtl + 1).Height = ArrCmdButton(CntCtl).Height
        Next CntCtl

    End Sub

    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click, CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click
        Dim WkRecCnt As Integer

        lblInfo.Text = ""

        'ボタンごとの動き

        If Trim(CType(sender, Button).Text & Space(1)) = "" Or CType(sender, Button).Enabled = False Then
            ' This branch is reached for a blank or disabled button. Only F10 reacts, and it only
            ' sends an Esc keystroke before the handler exits.
            Select Case CType(sender, Button).Name
                Case CmdFkey10.Name
                    SendKeys.Send("{ESC}")
            End Select
            Exit Sub
        End If

        Select Case CType(sender, Button).Name

            Case CmdFkey1.Name      '選択
                If P_GetFileName(4) = False Then  'また、戻り値としてObjStrFileNameに、選択ファイルのフルパスを返す
                    Exit Sub
                End If
                lblFile.Text = "読込対象ファイル=" & ObjStrFileName
                lblInfo.Text = "対象データベース=" & PubStrDataPath & "AllData.mdb"

                ' The progress range is three steps per record plus 10; a file of 100 records
                ' gives a maximum of 310.
                WkRecCnt = MjComFileCtrl.P_GetRecordCntFrmTextFile(ObjStrFileName)
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = WkRecCnt * 3 + 10
                ProgressBar1.Value = 0


                If ComMjMsgBox.P_MsgYorN(ObjStrFileName & vbCrLf & "を読込みますか？", 0, 1) = False Then
                    Exit Sub
                End If

                lblInfoSpd.Text = "読込中です。"
                Application.DoEvents()

                ' Disabling the form stops keys and clicks from starting a second read. It is
                ' enabled again below whatever the read returns.
                Me.Enabled = False

                FpSpread1.Visible = False
                PnlCustCdResult.Visible = False
                GroupBox1.Visible = False
                GroupBox2.Visible = False

                ' Only a positive count from P_ReadFile shows the grid and panels; otherwise they
                ' stay hidden, and the row count is still reported.
                If P_ReadFile(ObjStrFileName) > 0 Then

                    S_SetDblCodeOnSpread()  'Spread上の同じデータを色替え

                    FpSpread1.Visible = True
                    PnlCustCdResult.Visible = True
                    ' Each option group is shown only when its duplicate count is non-zero, and
                    ' each is reset to its skip option, so a fresh file never inherits an earlier
                    ' choice.
                    If ObjIntDblIndexCnt > 0 Then
                        GroupBox1.Visible = True
                        Rbtn1Skip.Checked = True
                    End If
                    If ObjIntDblIndexCntImpData > 0 Then
                        GroupBox2.Visible = True
                        RbtnDbl2_1Skip.Checked = True
                    End If

                    S_ReSetSpreadData()
                    ProgressBar1.Value = ProgressBar1.Maximum
                End If

                Me.Enabled = True

                lblInfoSpd.Text = FpSpread1.ActiveSheet.RowCount & " 件表示中"
                ' The bar is filled on success and then reset after the count is shown, so it is
                ' empty while the form is idle.
                ProgressBar1.Value = 0

            Case CmdFkey2.Name      '
            Case CmdFkey3.Name      '
            Case CmdFkey5.Name      '
            Case CmdFkey7.Name      '
            Case CmdFkey9.Name      '
            Case CmdFkey10.Name      '開始
                If CmdFkey10.Enabled Then
                    S_CmdF10KeyRun()
                End If
            Case CmdFkey11.Name      '

            Case CmdFkey12.Name      '終了アイコン
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Starts the import. It can be reached from ProcessCmdKey regardless of button state, so it
    ''' first checks that F10 is enabled, visible and labelled.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()

        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub
        ObjIntMaxRec = 0
        ' The record-limit check runs only in demo mode; a False result aborts before the
        ' confirmation prompt.
        If PubBlnDemo Then
            If P_RecordAddNewDemoLimitCheck("TblMfCustomer", "", True, False, ObjIntMaxRec) = False Then Exit Sub
        End If

        If ComMjMsgBox.P_MsgYorN("取込を開始します。" & vbCrLf & "よろしいですか？", 0, 1) = False Then
            Exit Sub
        End If
        lblInfoSpd.Text = "取込中です。"
        Application.DoEvents()

        Me.Enabled = False

        ' The message is cleared so that the success or error text shown afterwards comes only
        ' from this call to P_Update.
        ObjStrUpdMsg = ""
        If P_Update() = False Then
            '更新エラー
            ComMjMsgBox.S_MsgBox("取込エラーが発生しました。" & vbCrLf & ObjStrUpdMsg, "S", 1)
        Else
            '正常登録
            ComMjMsgBox.S_MsgBox(ObjStrUpdMsg & vbCrLf & vbCrLf & "終了します。", "I", 1)

            Select Case PubIntProductOfKind   '=1:DAINOUBUTU / =2:CLI-SYUKKIN　/ ＝3:KUMI4ZAI / ＝4:CP8DB
                Case 2, 4
                    ' The billing check runs only after a successful update, and only for product
                    ' kinds 2 and 4.
                    Call P_CheckBillKubun3BillingCode(True)
            End Select
            ' After success the form closes; after an error it stays open and is enabled again
            ' below. It is enabled before Close: a disabled form is not closed (Mono).
            Me.Enabled = True
            Me.Close()
        End If

        ' After an error the form is enabled again so the user can change the options and retry.
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Unmodified F10 is caught here, before it reaches any control, and returning True consumes
    ''' it. Shift+F10 or Ctrl+F10 include modifier bits in keyData, so they do not match and go to
    ''' the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData
            Case Keys.F10   ' 開始
                S_CmdF10KeyRun()
                Return True

        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
End Class
