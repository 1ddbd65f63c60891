Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

''' <summary>
''' 顧客マスタ一覧（仕入先・返品先の選択）: 他のピースに無いコントロール宣言・変数、
''' コンストラクタ、Load/ファンクションキー/スプレッド/終了のイベント結び付け。
''' </summary>
Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

#Region "コントロール宣言（ComFrmMfCustomerLine.designer.vb が生成するもの）"
    ''' <summary>
    ''' Container for designer-created components; Dispose frees it only on an explicit dispose, and
    ''' it can be Nothing when the designer added no such components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' All twelve function-key buttons are routed into CmdFkey_Click, but only F1, F3, F5, F7, F8,
    ''' F10 and F12 have a case there, so the other five do nothing even when enabled.
    ''' </summary>
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ChkEtcFlg01 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg02 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg03 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg04 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg05 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg06 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg07 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg08 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg09 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg10 As System.Windows.Forms.CheckBox
    Friend WithEvents GrpAndOr As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Used only by F7: the chosen path is handed to P_PutCsvData, which writes the export.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblBillKubun As System.Windows.Forms.Label
    Friend WithEvents lblDeleteData As System.Windows.Forms.Label
    Friend WithEvents lblSelString1 As System.Windows.Forms.Label
    Friend WithEvents lblSelString2 As System.Windows.Forms.Label
    Friend WithEvents lblSelString3 As System.Windows.Forms.Label
    Friend WithEvents lblSelString4 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
#End Region

#Region "変数定義"
    ''' <summary>
    ''' FormClosed reads these two flags and closes the matching database only when the flag is
    ''' True, so a connection left with the flag False stays open after this form closes.
    ''' </summary>
    Private ObjBlnDbMyOpen As Boolean                   'このフォームで Data.mdb を開いた
    Private ObjblnPostNoMdbMyOpen As Boolean            'このフォームで PostNo.mdb を開いた
    Private ObjIntMinWidth As Integer                   'フォームの最小幅
    Private ObjIntMinHeigt As Integer                   'フォームの最小高さ
    Private ObjCmbSelFldDate(5) As ComboBox             '選択項目・日付 タイトル（0～5）
    Private ObjTxtBoxTab3Date(7) As TextBox             '選択項目・日付 開始日/終了日/範囲開始日/範囲終了日（0～7）
    ''' <summary>
    ''' The array has 38 slots, 0 to 37, one for each remembered key.
    ''' </summary>
    Private ObjStrSelectRec(37) As String               '前回記憶条件（ini のキー 1～38）
    Private ObjInitCustomerCd As Long                   '呼出し元から渡された顧客CD（0:なし）
#End Region

    ''' <summary>
    ''' Load is attached here, after InitializeComponent has created the controls. Adding a Handles
    ''' Me.Load clause to the same method as well would register it twice and run the load logic
    ''' twice.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf ComFrmMfCustomerLine_Load
    End Sub

    ''' <summary>
    ''' Standard designer pattern: MyBase.Dispose sits in Finally so the base form is still released
    ''' if disposing the components throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '----------------------------------------------------------------------------
    '　機能：ファンクションキー（F1:表示 F3:ｸﾘｱ F5:選択 F7:CSV出力 F8:印刷 F10:記憶 F12:戻る）
    '----------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        ' KeyDown and ProcessCmdKey call this handler directly with a button as sender, bypassing
        ' the Enabled check a real click gets, so disabled or blank-caption buttons are filtered
        ' here.
        If CType(sender, Button).Enabled = False Or CType(sender, Button).Text = "" Then Exit Sub

        ' Dispatch compares button names, so renaming a button without updating its case silently
        ' drops that key.
        Select Case CType(sender, Button).Name
            Case CmdFkey1.Name                              'F1 表示
                ' Conditions are validated first, and the message area is cleared so an old
                ' message does not survive a successful search; P_FormSet returning False is
                ' reported as zero rows, otherwise focus moves to the grid for selection.
                If P_DataCheck() = False Then Exit Sub
                lblInfo.Text = ""
                If P_FormSet() = False Then
                    lblInfo.Text = "対象データは0件です。"
                Else
                    FpSpread1.Focus()
                End If

            Case CmdFkey3.Name                              'F3 ｸﾘｱ
                Call S_FormClear()

            Case CmdFkey5.Name                              'F5 選択
                ' An empty grid is ignored; otherwise the active row is selected with mode 1, the
                ' same path as double-click and Enter.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                Call S_Selected(FpSpread1.ActiveSheet.ActiveRowIndex, 1)

            Case CmdFkey7.Name                              'F7 CSV出力
                ' The default name is the screen title plus .txt. OverwritePrompt is off because
                ' P_PutCsvData in mode 0 asks before overwriting, so the user is asked only once;
                ' the row count it returns is not used here.
                SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt|CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
                SaveFileDialog1.FileName = lblTitle.Text & ".txt"
                SaveFileDialog1.OverwritePrompt = False
                If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                Call P_PutCsvData(SaveFileDialog1.FileName, 0)

            Case CmdFkey8.Name                              'F8 印刷
                ' Appending a space before Trim lets a Nothing SQL count as blank. Printing needs
                ' both a query and at least one displayed row, and the SQL reaches the report form
                ' through PubStrArg0, which must be set before ShowDialog.
                If Trim(ObjStrSqlNowView & Space(1)) = "" Or FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Call S_MsgBox("抽出条件等を設定して画面上にデータを表示してから印刷して下さい。", "S", 1)
                    Exit Sub
                End If
                PubStrArg0 = ObjStrSqlNowView
                ComRptAtesakiMfLineForm.ShowDialog()

            Case CmdFkey10.Name                             'F10 記憶
                Call S_PutDefaultSelFiled()
                Call S_MsgBox("抽出条件の選択項目を記憶しました。", "I", 1)

            Case CmdFkey12.Name                             'F12 戻る
                ' Closing raises FormClosed below, which closes databases and saves the form size.
                Me.Close()
        End Select
    End Sub

    Private Sub ComFrmMfCustomerLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any Shift, Ctrl or Alt combination is left alone, so for example Alt+F4 keeps its normal
        ' meaning. Unmapped keys leave through Case Else before Handled is set, so only the listed
        ' keys are consumed.
        If e.Modifiers <> Keys.None Then Exit Sub
        Select Case e.KeyCode
            Case Keys.F1 : Call CmdFkey_Click(CmdFkey1, e)
            Case Keys.F3 : Call CmdFkey_Click(CmdFkey3, e)
            Case Keys.F5 : Call CmdFkey_Click(CmdFkey5, e)
            Case Keys.F7 : Call CmdFkey_Click(CmdFkey7, e)
            Case Keys.F8 : Call CmdFkey_Click(CmdFkey8, e)
            Case Keys.F10 : Call CmdFkey_Click(CmdFkey10, e)
            Case Keys.F12 : Call CmdFkey_Click(CmdFkey12, e)
            Case Else : Exit Sub
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' F10 はメニュー起動キーなので ProcessCmdKey で取る。
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' keyData includes modifier bits, so only a bare F10 matches; Shift+F10 falls through to
        ' the base. Returning True consumes the key, so the menu is not activated and the F10 case
        ' in KeyDown does not fire a second time.
        If keyData = Keys.F10 Then
            Call CmdFkey_Click(CmdFkey10, EventArgs.Empty)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '選択ボタン（列0）で選択、地図ボタンで地図表示
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Only the two button columns react; buttons in any other column are ignored. Mode 1
        ' selects the row, mode 2 shows the map.
        Select Case e.Column
            Case ObjSpd.Sel_Btn
                Call S_Selected(e.Row, 1)
            Case ObjSpd.BtnMap
                Call S_Selected(e.Row, 2)
        End Select
    End Sub

    '行のダブルクリックで選択
    Private Sub FpSpread1_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles FpSpread1.CellDoubleClick
        ' Double-clicks on column or row headers and negative row indexes are ignored, so only
        ' data cells select.
        If e.ColumnHeader Or e.RowHeader Then Exit Sub
        If e.Row < 0 Then Exit Sub
        Call S_Selected(e.Row, 1)
    End Sub

    '終了処理：このフォームで開いたDBを閉じ、大きさを記録
    Private Sub ComFrmMfCustomerLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Each flag is reset after closing so a repeated call cannot close the same database
        ' twice. The size key joins the application title twice with the form name, for example an
        ' app titled App gives App-App-ComFrmMfCustomerLine.
        If ObjBlnDbMyOpen = True Then
            Call S_JetMdbCloseDataMdb()
            ObjBlnDbMyOpen = False
        End If
        If ObjblnPostNoMdbMyOpen = True Then
            Call S_JetMdbClosePostNoMdb()
            ObjblnPostNoMdbMyOpen = False
        End If
        Call P_PutFormSizeData(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)
    End Sub

    '----------------------------------------------------------------------------
    '　機能：Enterキーで次のコントロールへ
    '----------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress, txtSelString4.KeyPress, _
                CmbSelField1.KeyPress, CmbSelField2.KeyPress, CmbSelField3.KeyPress, CmbSelField4.KeyPress, _
                CmbKbnTraide.KeyPress, CmbKbnCustomer.KeyPress, CmbBillKubun.KeyPress, _
                RadioButton1.KeyPress, RadioButton2.KeyPress, RbtnAndOr1And.KeyPress, RbtnAndOr2Or.KeyPress, _
                ChkEtcFlg01.KeyPress, ChkEtcFlg02.KeyPress, ChkEtcFlg03.KeyPress, ChkEtcFlg04.KeyPress, ChkEtcFlg05.KeyPress, _
                ChkEtcFlg06.KeyPress, ChkEtcFlg07.KeyPress, ChkEtcFlg08.KeyPress, ChkEtcFlg09.KeyPress, ChkEtcFlg10.KeyPress, _
                CmbSelFldDate1.KeyPress, CmbSelFldDate2.KeyPress, CmbSelFldDateSE1.KeyPress, CmbSelFldDateSE2.KeyPress, _
                CmbSelFldDateSEType1.KeyPress, CmbSelFldDateSEType2.KeyPress, _
                txtDateSta1.KeyPress, txtDateEnd1.KeyPress, txtDateSta2.KeyPress, txtDateEnd2.KeyPress, _
                txtDateSEsta1.KeyPress, txtDateSEend1.KeyPress, txtDateSEsta2.KeyPress, txtDateSEend2.KeyPress
        ' ChrW(13) is Enter. SelectNextControl moves forward over tab stops, including nested
        ' controls, and wraps from the last control to the first; Handled suppresses the default
        ' Enter handling, such as the beep.
        If e.KeyChar = ChrW(13) Then
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    'テキストボックス入力時に全選択する
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter, txtSelString4.Enter, _
                txtDateSta1.Enter, txtDateEnd1.Enter, txtDateSta2.Enter, txtDateEnd2.Enter, _
                txtDateSEsta1.Enter, txtDateSEend1.Enter, txtDateSEsta2.Enter, txtDateSEend2.Enter
        ' Selecting everything on entry means typing replaces the old value instead of appending
        ' to it.
        CType(sender, System.Windows.Forms.TextBox).SelectAll()
    End Sub

    '入力コントロールのIMEモード：日付は変換なし、抽出文字は選択項目の種別（末尾1文字 D:数字 H:かな K:カナ O:オフ）
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus, txtSelString4.GotFocus, _
                txtDateSta1.GotFocus, txtDateEnd1.GotFocus, txtDateSta2.GotFocus, txtDateEnd2.GotFocus, _
                txtDateSEsta1.GotFocus, txtDateSEend1.GotFocus, txtDateSEsta2.GotFocus, txtDateSEend2.GotFocus
        ' Date boxes are not in the lookup array, so IndexOf returns -1 and their IME is disabled.
        ' A search box uses the combo at the same index, e.g. txtSelString3 reads CmbSelField3,
        ' and a text ending in K gives half-width katakana.
        Dim InCldText As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        Dim IntIdx As Integer = Array.IndexOf(New System.Windows.Forms.TextBox() {txtSelString1, txtSelString2, txtSelString3, txtSelString4}, InCldText)
        If IntIdx < 0 Then
            InCldText.ImeMode = ImeMode.Disable
            Exit Sub
        End If
        Select Case P_GetStringRight(New System.Windows.Forms.ComboBox() {CmbSelField1, CmbSelField2, CmbSelField3, CmbSelField4}(IntIdx).Text, 1)
            Case "D"
                InCldText.ImeMode = ImeMode.Disable
            Case "H"
                InCldText.ImeMode = ImeMode.Hiragana
            Case "K"
                InCldText.ImeMode = ImeMode.KatakanaHalf
            Case Else
                InCldText.ImeMode = ImeMode.Off
        End Select
    End Sub

    '日付は整形する（空白は空に）
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtDateSta1.Leave, txtDateEnd1.Leave, txtDateSta2.Leave, txtDateEnd2.Leave, _
                txtDateSEsta1.Leave, txtDateSEend1.Leave, txtDateSEsta2.Leave, txtDateSEend2.Leave
        Dim objctl As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' A blank or whitespace-only value becomes an empty string and never reaches
        ' P_DateFormat2; anything else is reformatted in mode 0 when the box loses focus.
        If Trim(objctl.Text & Space(1)) = "" Then
            objctl.Text = ""
        Else
            objctl.Text = MjComStringProc.P_DateFormat2(objctl.Text, 0)
        End If
    End Sub

    '選択項目の種別が V（メール配信・宛名の有無）は抽出文字を使わないので隠す
    Private Sub CmbSelField_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CmbSelField1.SelectedIndexChanged, CmbSelField2.SelectedIndexChanged, CmbSelField3.SelectedIndexChanged, CmbSelField4.SelectedIndexChanged
        ' The sender is always one of the four combos, so IntIdx is 0 to 3 and picks the paired
        ' text box and label. A V suffix hides both, and any other suffix shows them again.
        Dim IntIdx As Integer = Array.IndexOf(New System.Windows.Forms.ComboBox() {CmbSelField1, CmbSelField2, CmbSelField3, CmbSelField4}, sender)
        Dim BlnVisible As Boolean = (P_GetStringRight(CType(sender, System.Windows.Forms.ComboBox).Text, 1) <> "V")
        Dim ObjTxt() As System.Windows.Forms.TextBox = {txtSelString1, txtSelString2, txtSelString3, txtSelString4}
        Dim ObjLbl() As System.Windows.Forms.Label = {lblSelString1, lblSelString2, lblSelString3, lblSelString4}
        ObjTxt(IntIdx).Visible = BlnVisible
        ObjLbl(IntIdx).Visible = BlnVisible
    End Sub

    'タブを切り替えたらそのタブの先頭のコントロールへ
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Starting from Nothing with wrap off picks the first tab stop on the newly selected page.
        TabControl1.SelectedTab.SelectNextControl(Nothing, True, True, True, False)
    End Sub

    'データが無いときは抽出条件へ戻す
    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        ' With an empty grid, focus bounces back to the first search box; any error from Focus is
        ' ignored, and error trapping is switched off again afterwards.
        If FpSpread1.ActiveSheet.RowCount <= 0 Then
            On Error Resume Next
            txtSelString1.Focus()
            On Error GoTo 0
        End If
    End Sub

    'Enterでカーソルがある行を選択
    Private Sub FpSpread1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FpSpread1.KeyPress
        ' Only Enter selects, and only when rows exist; Handled is set before selecting so the
        ' grid does not process the keystroke itself.
        If e.KeyChar <> ChrW(13) Then Exit Sub
        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
        e.Handled = True
        Call S_Selected(FpSpread1.ActiveSheet.ActiveRowIndex, 1)
    End Sub

End Class
