' Shows a filterable list of bulk-billing receivable records joined to customer master data in a
' FarPoint spread, and lets the user pick a customer, open the related payment list, export the
' grid to a file or print it. Load opens the data database when it is not already open, fills the
' four field/value filter pairs and lays out the grid. F1 then runs P_FormSet, which builds one
' SQL query from those pairs and the radio buttons and fills the grid row by row. The grid is the
' source for later steps: S_Selected, P_PutCsvData and P_MakeTmpRptUrikakeLine read its cells
' rather than querying again. The mode copied from PubIntCtrl001 at load decides whether selecting
' is possible, and a selection is handed back through PubStrSelectIndex1 before the form closes.
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports CP8GETE2

''' <summary>
''' Function keys reach the form in two ways: through KeyPreview into KeyDown, and through the
''' spread's InputMap, which releases them from the grid. The form closes itself after a selection,
''' and its FormClosed handler saves the filter inputs and disposes the form.
''' </summary>
Public Class ComFrmDtUrikakeLine

#Region "Definition"
    ''' <summary>
    ''' Column indexes of the spread, in display order. P_PutCsvData exports columns 1 through 14 by
    ''' position, and its header text follows this order, so reordering or inserting members shifts
    ''' the exported columns. The last five members are zero-width columns that carry the address
    ''' and name parts kept apart for printing.
    ''' </summary>
    Enum ObjSpd As Integer
        Sel_Btn = 0
        CustomerCd
        CutomerName
        KonkaiBillDay
        KonkaiSeikyuKin
        GenzaiNyukinGaku
        GenzaiZanGaku
        CutomerAdrs
        TelNo
        Tel_CellNo
        KonkaiMaeSeikyuKin
        KonkaiNukinKin
        KonkaiKurikoshiKin
        KonkaiOkaiageKin
        KonkaiSeikyuKin2
        CutomerAdrsHide1
        CutomerAdrsHide2
        CutomerNameOnly
        CutomerNameGrp
        CutomerNameStaff
    End Enum

    'スプレッド列定数
    Const ObjSpdColMax As Integer = 20 '最大列数

    ''' <summary>
    ''' Gradient renderers and borders created in S_SpdInit for the column header, the row header
    ''' and the sheet corner. They are held in fields so they exist for as long as the form does.
    ''' </summary>
    Dim gc1 As GradientHeaderRenderer
    Dim gc2 As GradientHeaderRenderer
    Dim gc3 As GradientHeaderRenderer

    Dim lBorder1 As LineBorder
    Dim lBorder2 As LineBorder
    Dim lBorder3 As LineBorder

    Dim ObjIntMinWidth As Integer  'フォームサイズ変更時の横幅
    Dim ObjIntMinHeigt As Integer  'フォームサイズ変更時の高さ
    Dim ObjIntMode As Integer 'フォーム呼出モード  0:一括請求売掛データ一覧 1:一括請求売掛データ一覧照会

    Dim ObjblnMyDbOpen As Boolean '自分でOpenしたならTRUE
    Dim ObjNowSqlString As String
    Dim ObjStrTargetDataMain As String
    Dim ObjStrTargetDataMember As String
    Dim ObjStrTargetDataNyukin As String

#End Region

    ''' <summary>
    ''' Minimum form size, set to 800 by 600 in Load. The Resize handler pushes the form back up to
    ''' these values whenever it is made smaller.
    ''' </summary>
    Dim IntMinWidth As Integer
    Dim IntMinHeigt As Integer
    ''' <summary>
    ''' Set in Load and read in FormClosed, so the data database is closed on exit only when this
    ''' form opened it. A connection opened by the caller is left as it was.
    ''' </summary>
    Dim ObjBlnDbMyOpen As Boolean '自分でOpenしたならTRUE
    ''' <summary>
    ''' Parallel arrays filled in Load. The combo at index i picks the field, and the text box at
    ''' the same index holds its search value. P_FormSet and S_FormClear walk both arrays by index,
    ''' so the two arrays must stay the same length.
    ''' </summary>
    Dim ObjCmbSel() As System.Windows.Forms.ComboBox
    Dim ObjTxtSel() As System.Windows.Forms.TextBox
    ''' <summary>
    ''' SQL of the last query that P_FormSet ran. P_PutCsvData treats an empty value as meaning
    ''' nothing has been displayed yet.
    ''' </summary>
    Dim ObjStrSqlNowView As String
    ''' <summary>
    ''' Filter field names in combo order, where index 0 means no filter. txtImeControlGotFosuc maps
    ''' these indexes to IME modes, S_FormClear preselects indexes 1 to 4, and P_FormSet matches the
    ''' combo text against these exact strings. Renaming or reordering an entry therefore has to be
    ''' carried into all three places.
    ''' </summary>
    Const CnObjStrBasicSelFieldsJ As String = "抽出無,顧客CD,顧客名,顧客カナ,所在地,電話番号,携帯番号,請求金額"
    Dim ObjStrSelFld() As String

    ''' <summary>
    ''' Saves the four selected combo indexes under keys 1 to 4 and the four search texts under keys
    ''' 5 to 8. They go into an ini file named after the application title in PubStrCurrentPath, in
    ''' the section made of the title, a hyphen and the form name.
    ''' </summary>
    Private Sub ComFrmDtUrikakeLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim ObjCmb() As System.Windows.Forms.ComboBox
        Dim ObjTxt() As System.Windows.Forms.TextBox
        Dim i As Short
        Dim j As Short

        ObjCmb = New System.Windows.Forms.ComboBox() {CmbSelField1, CmbSelField2, CmbSelField3, CmbSelField4}
        For i = 0 To ObjCmb.Length - 1 Step 1
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, CStr(i + 1), CStr(ObjCmb(i).SelectedIndex))
        Next

        ObjTxt = New System.Windows.Forms.TextBox() {txtSelString1, txtSelString2, txtSelString3, txtSelString4}
        For j = 0 To ObjTxt.Length - 1 Step 1
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, CStr(j + 5), ObjTxt(j).Text)
        Next

        ' Closing the data database depends on ObjBlnDbMyOpen, which stays False when the database
        ' was already open before Load ran.
        If ObjBlnDbMyOpen = True Then Call S_JetMdbCloseDataMdb()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Runs before the focused control sees the key, because Load sets KeyPreview.
    ''' </summary>
    Private Sub ComFrmDtUrikakeLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim CtrlFlg As Short
        Dim KeyCode As Short = e.KeyCode
        ' KeyData carries the modifier flags above the low 16 bits, so dividing by &H10000 leaves
        ' only those flags: Shift gives 1, Ctrl 2 and Alt 4. The test below requires both values
        ' to be zero, which means no modifier is held. For example, Shift+F1 or Ctrl+Enter does
        ' nothing here.
        Dim Shift As Short = e.KeyData \ &H10000

        If (e.Modifiers = System.Windows.Forms.Keys.Control) Then
            CtrlFlg = 1
        Else
            CtrlFlg = 0
        End If

        If CtrlFlg = 0 AndAlso Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter 'Enter Key
                    ' Enter selects only when the spread itself has focus and the cursor sits on
                    ' column 0, the select-button column. With no rows, the method leaves before
                    ' the active row is read.
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                    If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub
                    If FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                        End If
                    End If

                ' Each function key is ignored while its button is disabled, so the buttons
                ' enabled in Load, which depend on the mode, decide which keys act. The key is
                ' forwarded to the same click handler as a mouse click on the button.
                Case System.Windows.Forms.Keys.F1 'F1 Key
                    If CmdFkey1.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If
                Case System.Windows.Forms.Keys.F2 'F2 Key
                    If CmdFkey2.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If
                Case System.Windows.Forms.Keys.F3 'F3 Key
                    If CmdFkey3.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If
                Case System.Windows.Forms.Keys.F4 'F4 Key
                    If CmdFkey4.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If
                Case System.Windows.Forms.Keys.F5 'F5 Key
                    If CmdFkey5.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If
                Case System.Windows.Forms.Keys.F6 'F6 Key
                    If CmdFkey6.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If
                Case System.Windows.Forms.Keys.F7 'F7 Key
                    If CmdFkey7.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If
                Case System.Windows.Forms.Keys.F8 'F8 Key
                    If CmdFkey8.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If
                Case System.Windows.Forms.Keys.F9 'F9 Key
                    If CmdFkey9.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If
                ' ProcessCmdKey also receives F10 and returns True for it, which stops the key
                ' from being dispatched as a normal key event. F10 handling therefore goes through
                ' that override.
                Case System.Windows.Forms.Keys.F10 'F10 Key
                    If CmdFkey10.Enabled = True Then
                        Call S_CmdF10KeyRun()
                    End If
                Case System.Windows.Forms.Keys.F11 'F11 Key
                    If CmdFkey11.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If
                Case System.Windows.Forms.Keys.F12 'F12 Key
                    If CmdFkey12.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If

            End Select

        End If
    End Sub

    Private Sub ComFrmDtUrikakeLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ObjButton() As System.Windows.Forms.Button
        Dim i As Short
        Dim InputMap As FarPoint.Win.Spread.InputMap
        Dim Key As FarPoint.Win.Spread.Keystroke
        Dim j As Short

        ' The order of steps matters here. The database check comes first, so a failed open closes
        ' the form before any control is set up. ObjIntMode is set before the button, title and
        ' S_SpdInit mode switches read it. S_FormClear runs only after ObjCmbSel and ObjTxtSel are
        ' filled.
        Me.KeyPreview = True
        'スクリーンの真ん中にする
        Me.StartPosition = FormStartPosition.CenterScreen
        ObjBlnDbMyOpen = False
        ' PubBlnOpenModeData being False means the data database is not open yet, so the form
        ' opens it itself and records that in ObjBlnDbMyOpen.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Dim StrMsg As String = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                Call S_MsgBox(StrMsg, "S", 1)
                Me.Close()
                ' Leaving right after Close keeps the rest of Load from setting up controls on a
                ' form that is already closing.
                Exit Sub
            Else
                ObjBlnDbMyOpen = True
            End If
        End If

        ReDim ObjCmbSel(3)
        ObjCmbSel(0) = CmbSelField1
        ObjCmbSel(1) = CmbSelField2
        ObjCmbSel(2) = CmbSelField3
        ObjCmbSel(3) = CmbSelField4

        ReDim ObjTxtSel(3)
        ObjTxtSel(0) = txtSelString1
        ObjTxtSel(1) = txtSelString2
        ObjTxtSel(2) = txtSelString3
        ObjTxtSel(3) = txtSelString4

        IntMinWidth = 800
        IntMinHeigt = 600
        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt
        ' The caller passes the mode through the shared PubIntCtrl001 before showing the form. It
        ' is copied here because the F2 branch later sets the shared value to 0 before opening the
        ' payment list.
        ObjIntMode = PubIntCtrl001

        'ファンクションキーボタンをリセットする
        ObjButton = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' Every button starts with blank text, out of the tab order and disabled. Only the buttons
        ' set below become active, and KeyDown checks Enabled, so a key without a button here does
        ' nothing.
        For i = 0 To ObjButton.Length - 1 Step 1
            ObjButton(i).Text = ""
            ObjButton(i).TabStop = False
            ObjButton(i).Enabled = False
        Next

        CmdFkey1.Text = "F1:表示"
        CmdFkey1.Enabled = True
        ToolTip1.SetToolTip(CmdFkey1, "F1:表示　抽出条件で画面にデータを表示します。")
        CmdFkey2.Text = "F2:入金DT"
        CmdFkey2.Enabled = True
        ToolTip1.SetToolTip(CmdFkey2, "F2:入金DT　入金データ一覧画面でデータを選択します。")

        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey3.Enabled = True
        ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ　抽出条件を全てクリアして初期化します。")
        ' Only mode 0 gets the F5 select button. In mode 1, F5 stays disabled, in line with
        ' S_Selected returning without selecting in that mode.
        Select Case ObjIntMode
            Case 0
                CmdFkey5.Text = "F5:選択"
                CmdFkey5.Enabled = True
                ToolTip1.SetToolTip(CmdFkey5, "F5:選択　カーソルがある行のデータを選択します。")
            Case 1

        End Select

        CmdFkey7.Text = "F7:CSV出力"
        CmdFkey7.Enabled = True
        ToolTip1.SetToolTip(CmdFkey7, "F7:CSV出力　表示しているデータをテキストファイル(CSV形式)で出力します。")

        CmdFkey8.Text = "F8:印刷"
        CmdFkey8.Enabled = True
        ToolTip1.SetToolTip(CmdFkey8, "F8:印刷　表示しているデータを印刷します。")

        CmdFkey12.Text = "F12:戻る"
        CmdFkey12.Enabled = True

        ' S_FormClear runs later in this method and checks RbrnGenZanZeroIgaiAll.
        RbtnZeroIgai.Checked = True
        ' Tab and Enter (Enter through S_EnterKeyToNextControl) move field, value, field, value,
        ' and so on down the four pairs, then on to the radio buttons.
        CmbSelField1.TabIndex = 0
        txtSelString1.TabIndex = 1
        CmbSelField2.TabIndex = 2
        txtSelString2.TabIndex = 3
        CmbSelField3.TabIndex = 4
        txtSelString3.TabIndex = 5
        CmbSelField4.TabIndex = 6
        txtSelString4.TabIndex = 7

        RbtnZeroIgai.TabIndex = 8
        RbrnGenZanZeroOmitt.TabIndex = 9
        RbrnAll.TabIndex = 10


        ' The same split list fills all four combos, so every combo has identical items and index
        ' i means the same field in each. DropDownList prevents typing a field name that is not in
        ' the list.
        ObjStrSelFld = CnObjStrBasicSelFieldsJ.Split(","c)
        For j = 0 To ObjCmbSel.Length - 1 Step 1
            ObjCmbSel(j).DropDownStyle = ComboBoxStyle.DropDownList
            ObjCmbSel(j).Items.Clear()
            For i = 0 To ObjStrSelFld.Length - 1 Step 1
                ObjCmbSel(j).Items.Add(ObjStrSelFld(i))
            Next
        Next

        ' Default pairing: the four combos show customer code, customer name, kana and address.
        ' S_FormClear sets the same choices again with SelectedIndex = i + 1.
        ObjCmbSel(0).SelectedIndex = 1
        ObjCmbSel(1).SelectedIndex = 2
        ObjCmbSel(2).SelectedIndex = 3
        ObjCmbSel(3).SelectedIndex = 4


        'タイトル表示
        Select Case ObjIntMode
            Case 0
                Me.Text = P_GetVersion(0) & " 一括請求売掛データ一覧"
                lblTitle.Text = "一括請求売掛データ一覧"

            Case 1
                Me.Text = P_GetVersion(0) & " 一括請求売掛データ一覧照会"
                lblTitle.Text = "一括請求売掛データ一覧照会"

        End Select

        'フォームのクリア
        Call S_FormClear()
        'スプレッドの初期化
        Call S_SpdInit()

        ' Mapping the function keys to no action in the spread's ancestor-of-focused input map
        ' stops the grid from consuming them, so they still reach the form's KeyDown while the
        ' grid has focus. F5 is not in this list.
        InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        Key = New FarPoint.Win.Spread.Keystroke(Keys.F1, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F2, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F3, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F4, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F6, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F7, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F8, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F9, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F10, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F11, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)
        Key = New Keystroke(Keys.F12, Keys.None)
        InputMap.Put(Key, FarPoint.Win.Spread.SpreadActions.None)


    End Sub

    '------------------------------------------------------------------------------------
    ' フォームサイズ変更処理
    '
    ' 引き数： sender   : イベントの発生源
    '          e        : イベントデータ
    '
    ' 戻り値： なし
    '------------------------------------------------------------------------------------
    Private Sub ComFrmDtUrikakeLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Enforces the minimum size, sizes the spread to the form with fixed margins, and spaces
        ' the twelve function buttons evenly inside Panel1 near the bottom edge.
        Dim ObjButton() As System.Windows.Forms.Button
        Dim I As Integer
        Dim IntBtnWidth As Integer

        If Me.Width < IntMinWidth Then
            Me.Width = IntMinWidth
        End If

        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt

        End If


        'ツールボタンの設定
        FpSpread1.Height = Me.Height - 200
        FpSpread1.Width = Me.Width - 30

        'ボタン
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        Panel1.Top = Me.Height - 80
        ObjButton = New System.Windows.Forms.Button() {Me.CmdFkey1, Me.CmdFkey2, Me.CmdFkey3, Me.CmdFkey4, Me.CmdFkey5, Me.CmdFkey6, Me.CmdFkey7, Me.CmdFkey8, Me.CmdFkey9, Me.CmdFkey10, Me.CmdFkey11, Me.CmdFkey12}
        ' The width for each button is the panel width, less 65 for the 5-pixel gaps and the
        ' margin, split twelve ways. At the 800-pixel minimum, Panel1 is 786 wide, so Int(721 /
        ' 12) = 60. The buttons then start at 5, 70, 135 and so on, and the twelfth starts at 720
        ' and ends at 780.
        IntBtnWidth = Int((Panel1.Width - 65) / 12)
        ObjButton(0).Left = 5
        ObjButton(0).Top = 5
        ObjButton(0).Width = IntBtnWidth
        ' The button height comes from the ObjSpdColMax constant, which is 20, so changing the
        ' grid column count also changes the button height.
        ObjButton(0).Height = ObjSpdColMax
        ObjButton(0).TabStop = False

        ' Each following button copies the previous button's top, width and height and sits 5
        ' pixels to its right.
        For I = 0 To ObjButton.Length - 2
            ObjButton(I + 1).Left = ObjButton(I).Left + ObjButton(I).Width + 5
            ObjButton(I + 1).Top = ObjButton(I).Top
            ObjButton(I + 1).Width = ObjButton(I).Width
            ObjButton(I + 1).Height = ObjButton(I).Height
        Next

    End Sub

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        ' Shared handler for all twelve buttons and for the keys forwarded from KeyDown. The
        ' sender's Name picks the action, so F4, F6, F9, F10 and F11 have no branch here and do
        ' nothing when clicked.
        Dim Index As String = CType(sender, System.Windows.Forms.Button).Name
        Dim ObjResult As DialogResult
        Dim FileName As String

        If Index = CmdFkey1.Name Then                       '表示ボタンクリック
            ' P_DataCheck returns True on every call, so display always goes on to P_FormSet.
            If P_DataCheck() = False Then Exit Sub
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' A False result means the open, the query or the read failed. When the user cancels
            ' at the 500-row question, P_FormSet returns True and shows its own message instead.
            If P_FormSet() = False Then
                Call S_MsgBox("表示失敗", "S", 1)
            End If
            If FpSpread1.ActiveSheet.RowCount > 0 Then
                FpSpread1.Focus()
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Default

            'F2
        ElseIf Index = CmdFkey2.Name Then
            ' PubStrSelectIndex2 is reset to "0", so any other value afterwards is read as a
            ' selection made in the dialogs shown below. PubIntCtrl001 is set to 0 for the child
            ' form, while this form keeps the mode it already copied into ObjIntMode.
            PubStrSelectIndex2 = "0"
            PubIntCtrl001 = 0
            If ObjIntMode = 0 Then
                'F2で選択に遷移できる
                PubBlnCtrl001 = True
            Else
                '照会モード時はF2で選択に遷移できない
                PubBlnCtrl001 = False
            End If
            '一括請求入金データ一覧画面を呼び出す
            ComFrmDtUrikakeNrkLine.ShowInTaskbar = False
            '子画面 Show
            ComFrmDtUrikakeNrkLine.ShowDialog()

            ' A second modal dialog is shown right after the payment list closes, and Activate
            ' then brings this form back to the front.
            ComFrmMsgDummy.ShowDialog()
            Me.Activate()

            ' In mode 0, a selection from the payment list becomes this form's own result in
            ' PubStrSelectIndex1, and the form closes. In mode 1, the returned value is not used.
            If PubStrSelectIndex2 <> "0" Then
                Select Case ObjIntMode
                    Case 0
                        'この場合は画面選択・帽子返送する
                        PubStrSelectIndex1 = PubStrSelectIndex2
                        Me.Close()
                End Select
            End If
        ElseIf Index = CmdFkey3.Name Then
            ' F3 resets only the filter inputs and the info label. Rows already on the grid stay.
            Call S_FormClear()

        ElseIf Index = CmdFkey5.Name Then
            ' F5 uses the active row, the same route as Enter on the button column and as a button
            ' click.
            If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
            If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
            End If

            'F7
        ElseIf Index = CmdFkey7.Name Then
            ' Export needs at least one row on the grid. The suggested name is Urikake, followed
            ' by P_GetDayOfNow(100) and .csv, in the user's documents folder.
            If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
            With SaveFileDialog1
                .Title = "名前を付けてテキストファイル保存"
                .CheckPathExists = False
                .CheckFileExists = False
                .AddExtension = True
                .Filter = "テキストファイル(*.CSV)|*.CSV"
                .FileName = "Urikake" & P_GetDayOfNow(100) & ".csv"
                .InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            End With
            ObjResult = SaveFileDialog1.ShowDialog()
            If ObjResult = DialogResult.OK Then
                FileName = SaveFileDialog1.FileName
                ' Mode 1 skips P_PutCsvData's own overwrite question. Appending a space and
                ' trimming turns a Nothing name into an empty string. A result of 0 leads to the
                ' zero-count message.
                If P_PutCsvData(Trim(FileName & Space(1)), 1) = 0 Then
                    Call S_MsgBox("０件出力しました。", "I", 1)
                End If
            End If
            'F8
        ElseIf Index = CmdFkey8.Name Then
            ' Printing rebuilds TmpMfCustomer from the grid. The preview form opens only when that
            ' table was filled and committed.
            If FpSpread1.ActiveSheet.RowCount > 0 Then
                If P_MakeTmpRptUrikakeLine() = True Then
                    '印刷プレビュー
                    ComRptUrikakeDataLineForm.ShowInTaskbar = False
                    ComRptUrikakeDataLineForm.ShowDialog()
                End If
            End If

        ElseIf Index = CmdFkey12.Name Then
            Me.Close()

        End If

    End Sub

    '------------------------------------------------------------------------------------
    '   Name            : txtImeControlGotFosuc
    '   Parameter       : sender : イベントの発生源
    '                   : e      : イベントデータ
    '   Returns         : なし
    '   Contents        : テキストボックスフォーカスセット時
    '------------------------------------------------------------------------------------
    Private Sub txtImeControlGotFosuc(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus, txtSelString4.GotFocus
        ' Sets the text box's IME mode from the field chosen in its paired combo: the combo text
        ' is turned into its index in ObjStrSelFld, and that index is then mapped. For example,
        ' the kana field gives index 3 and katakana input, and the phone field gives 5 and IME
        ' off.
        Dim I As Integer
        Dim InStrText As String
        Dim InCldText As System.Windows.Forms.TextBox
        Dim Index As String = CType(sender, System.Windows.Forms.TextBox).Name
        If Index = txtSelString1.Name Then
            InStrText = Trim(CmbSelField1.Text & "")
        ElseIf Index = txtSelString2.Name Then
            InStrText = Trim(CmbSelField2.Text & "")
        ElseIf Index = txtSelString3.Name Then
            InStrText = Trim(CmbSelField3.Text & "")
        ElseIf Index = txtSelString4.Name Then
            InStrText = Trim(CmbSelField4.Text & "")
        Else
            InStrText = ""
        End If
        For I = 0 To UBound(ObjStrSelFld)
            If ObjStrSelFld(I) = InStrText Then
                InStrText = CStr(I)
                I = UBound(ObjStrSelFld)
            End If
        Next
        InCldText = CType(sender, System.Windows.Forms.TextBox)
        Select Case InStrText
            Case "0", "1", "7"
                InCldText.ImeMode = ImeMode.Disable
            Case "2", "4"
                InCldText.ImeMode = ImeMode.Hiragana
            Case "3"
                InCldText.ImeMode = ImeMode.Katakana
            Case Else
                InCldText.ImeMode = ImeMode.Off
        End Select
    End Sub

    '------------------------------------------------------------------------------------
    '   Name            : S_EnterKeyToNextControl
    '   Parameter       : sender : イベントの発生源
    '                   : e      : イベントデータ
    '   Returns         : なし
    '   Contents        : Enterキー受信時にタブオーダー移動
    '------------------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                Handles txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress, txtSelString4.KeyPress, _
                    CmbSelField1.KeyPress, CmbSelField2.KeyPress, CmbSelField3.KeyPress, CmbSelField4.KeyPress, _
                    RbtnZeroIgai.KeyPress, RbrnGenZanZeroOmitt.KeyPress, RbrnGenZanZeroIgaiAll.KeyPress
        'タブオーダー移動
        If e.KeyChar = ChrW(13) Then
            ' SelectNextControl moves forward in tab order, wrapping at the end and entering
            ' nested controls. Setting Handled keeps the Enter character out of the control.
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    '------------------------------------------------------------------------------------
    '   Name            : S_SelectAllEnter
    '   Parameter       : sender : イベントの発生源
    '                   : e      : イベントデータ
    '   Returns         : なし
    '   Contents        : テキストボックス入力時に全選択する
    '------------------------------------------------------------------------------------
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                                 Handles txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter, txtSelString4.Enter
        Dim InCldText As System.Windows.Forms.TextBox
        InCldText = CType(sender, System.Windows.Forms.TextBox)
        ' Selecting the whole text on entry lets the next typing replace the previous search
        ' value.
        InCldText.SelectAll()
    End Sub

    '--------------------------------------------------------------------------------
    '   選択ボタンがクリックされた時の動作
    '
    '   引き数  ：sender   : クリックイベント発生オブジェクト
    '           ：e        : イベントオブジェクト
    '   戻り値  ：なし
    '--------------------------------------------------------------------------------
    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Only clicks on the select-button column lead to S_Selected. In mode 1, that column has
        ' zero width, and S_Selected returns at once anyway.
        If e.Column = ObjSpd.Sel_Btn Then
            If e.Row >= 0 Then
                Call S_Selected(e.Row)
            End If
        End If
    End Sub

    '------------------------------------------------------------------------------------
    ' F10キーをクリックした時の動作
    '
    ' 引き数： なし
    '
    ' 戻り値： なし
    '------------------------------------------------------------------------------------
    Private Sub S_CmdF10KeyRun()

        ' Returns early when CmdFkey10 is disabled, hidden or has blank text. Load leaves it
        ' disabled with blank text.
        Dim CmdBtn As Button = Me.CmdFkey10
        If CmdBtn.Enabled = False Or CmdBtn.Visible = False Then Exit Sub
        If Trim(CmdFkey10.Text & "") = "" Then Exit Sub

    End Sub

    '------------------------------------------------------------------------------------
    ' F10キー独自処理
    '
    ' 引き数  : msg     : イベントハンドラ
    '           keyData
    '
    ' 戻り値  : なし
    '------------------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        'F10の場合
        If keyData = Keys.F10 Then
            ' keyData includes the modifier flags, so only a plain F10 matches here. Shift+F10 or
            ' Alt+F10 goes on to the base handling. Returning True marks the key as handled.
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '------------------------------------------------------------------------------------
    ' スプレッドシート初期化処理
    '
    ' 引き数  : なし
    '
    ' 戻り値  : なし
    '------------------------------------------------------------------------------------
    Private Sub S_SpdInit()
        ' Builds the grid layout once from the ObjSpd indexes: column count, widths, headers, cell
        ' types, alignment and header look. Setting the row count to 0 means the grid starts empty
        ' until P_FormSet fills it.
        Dim StySpd As New StyleInfo
        Dim SpdBtnCell As ButtonCellType
        Dim SpdText As TextCellType
        Dim SpdInt As NumberCellType
        Dim SpdHKana As NumberCellType
        Dim i As Integer        '

        'スプレッドシートの列数を設定
        With FpSpread1.ActiveSheet
            ' ObjSpdColMax has to equal the member count of ObjSpd, which is 20 with indexes 0 to
            ' 19, so that every enum index names a real column.
            .ColumnCount = ObjSpdColMax
            'データの数を設定
            .RowCount = 0


            '列幅の設定
            Select Case ObjIntMode
                ' In mode 1, the select column gets width 0 but stays in the sheet, so column
                ' indexes are the same in both modes.
                Case 0
                    .SetColumnWidth(ObjSpd.Sel_Btn, 50)

                Case 1
                    .SetColumnWidth(ObjSpd.Sel_Btn, 0)
            End Select

            .SetColumnWidth(ObjSpd.CustomerCd, 60)              'CODE
            .SetColumnWidth(ObjSpd.CutomerName, 250)            '名前
            .SetColumnWidth(ObjSpd.KonkaiBillDay, 80)           '請求日
            .SetColumnWidth(ObjSpd.KonkaiSeikyuKin, 90)         '現在請求額
            .SetColumnWidth(ObjSpd.GenzaiNyukinGaku, 90)        '現在入金額
            .SetColumnWidth(ObjSpd.GenzaiZanGaku, 90)           '現在残高
            .SetColumnWidth(ObjSpd.CutomerAdrs, 250)            '住所
            .SetColumnWidth(ObjSpd.TelNo, 80)                   'TEL
            .SetColumnWidth(ObjSpd.Tel_CellNo, 80)              '携帯TEL
            .SetColumnWidth(ObjSpd.KonkaiMaeSeikyuKin, 80)      '前回請求額
            .SetColumnWidth(ObjSpd.KonkaiNukinKin, 80)          '入金額
            .SetColumnWidth(ObjSpd.KonkaiKurikoshiKin, 80)      '繰越額
            .SetColumnWidth(ObjSpd.KonkaiOkaiageKin, 80)        'お買上額
            .SetColumnWidth(ObjSpd.KonkaiSeikyuKin2, 80)        '今回請求額

            ' Zero width hides these five columns. They still hold the name parts that
            ' P_MakeTmpRptUrikakeLine reads, plus two address parts.
            .SetColumnWidth(ObjSpd.CutomerAdrsHide1, 0)         '住所１
            .SetColumnWidth(ObjSpd.CutomerAdrsHide2, 0)         '住所２
            .SetColumnWidth(ObjSpd.CutomerNameOnly, 0)          '顧客名のみ
            .SetColumnWidth(ObjSpd.CutomerNameGrp, 0)           '顧客名グループ
            .SetColumnWidth(ObjSpd.CutomerNameStaff, 0)         '顧客名スタッフ

            .AlternatingRows(0).BackColor = Color.LightCyan

            .ColumnHeader.AutoText = HeaderAutoText.Blank

            .ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
            .ColumnHeader.Cells(0, ObjSpd.CustomerCd).Text = "CODE"
            .ColumnHeader.Cells(0, ObjSpd.CutomerName).Text = "顧客名"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiBillDay).Text = "請求日"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiSeikyuKin).Text = "現在請求額"
            .ColumnHeader.Cells(0, ObjSpd.GenzaiNyukinGaku).Text = "現在入金額"
            .ColumnHeader.Cells(0, ObjSpd.GenzaiZanGaku).Text = "現在残高"
            .ColumnHeader.Cells(0, ObjSpd.CutomerAdrs).Text = "所在地"
            .ColumnHeader.Cells(0, ObjSpd.TelNo).Text = "電話"
            .ColumnHeader.Cells(0, ObjSpd.Tel_CellNo).Text = "携帯TEL"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiMaeSeikyuKin).Text = "前回請求額"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiNukinKin).Text = "入金額"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiKurikoshiKin).Text = "繰越額"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiOkaiageKin).Text = "買上額"
            .ColumnHeader.Cells(0, ObjSpd.KonkaiSeikyuKin2).Text = "現在請求額"

            .ColumnHeader.Cells(0, ObjSpd.CutomerAdrsHide1).Text = ""
            .ColumnHeader.Cells(0, ObjSpd.CutomerAdrsHide2).Text = ""
            .ColumnHeader.Cells(0, ObjSpd.CutomerNameGrp).Text = ""
            .ColumnHeader.Cells(0, ObjSpd.CutomerNameStaff).Text = ""

            'スプレッドシート共通のフォント設定
            Dim ns As NamedStyle = New NamedStyle("StyleData")
            ns.Font = New Font("ＭＳ Ｐゴシック", 9)
            ns.Parent = "DataAreaDefault"
            .DefaultStyle.Parent = "StyleData"
            Me.FpSpread1.NamedStyles.Add(ns)

            '列ヘッダーフォント設定　太さ
            StySpd = .GetStyleInfo(-1, 0)
            StySpd.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            .SetStyleInfo(-1, 0, StySpd)

            '行ヘッダー非表示
            .RowHeader.Visible = False

            ' ボタンセル 
            SpdBtnCell = New ButtonCellType
            ' Column 0 is left out of the loop below, so this button type is its only cell type.
            SpdBtnCell.Text = "選択"
            SpdBtnCell.TextDown = "選択!"
            .Columns(ObjSpd.Sel_Btn).CellType = SpdBtnCell

            'テキストセル
            SpdText = New TextCellType()
            SpdText.Multiline = False
            SpdText.WordWrap = False
            SpdText.ReadOnly = True

            '数字セル
            SpdInt = New NumberCellType
            ' Amount cells show whole numbers with thousands separators and negatives in red. For
            ' example, -12345 appears as -12,345 in red.
            SpdInt.Static = True    '背景色＝固定表示用編集不可
            SpdInt.WordWrap = False '改行表示／非表示
            SpdInt.ReadOnly = True
            SpdInt.DecimalPlaces = 0    '少数点以下指定
            SpdInt.NegativeRed = True    'マイナス表示
            SpdInt.Separator = ","  '3桁区切り記号
            SpdInt.ShowSeparator = True '3桁区切り表示

            ' The same read-only number cell but without separators, used for the customer code,
            ' so code 1234 shows as 1234 and not as 1,234.
            SpdHKana = New NumberCellType
            SpdHKana.Static = True    '背景色＝固定表示用編集不可
            SpdHKana.WordWrap = False '改行表示／非表示
            SpdHKana.ReadOnly = True
            SpdHKana.DecimalPlaces = 0    '少数点以下指定
            SpdHKana.NegativeRed = True    'マイナス表示
            SpdHKana.ShowSeparator = False '3桁区切り非表示


            ' Column 0 is skipped. Each other column gets its cell type, alignment, visibility and
            ' header sorting here. Codes and amounts align right, the bill date is centred, and
            ' all text columns align left.
            For i = 1 To ObjSpdColMax - 1
                Select Case i
                    Case ObjSpd.CustomerCd
                        .Columns(i).CellType = SpdHKana
                    Case ObjSpd.KonkaiSeikyuKin, ObjSpd.GenzaiNyukinGaku, ObjSpd.GenzaiZanGaku, ObjSpd.KonkaiMaeSeikyuKin, ObjSpd.KonkaiNukinKin, ObjSpd.KonkaiKurikoshiKin, ObjSpd.KonkaiOkaiageKin, ObjSpd.KonkaiSeikyuKin2
                        .Columns(i).CellType = SpdInt
                    Case Else
                        .Columns(i).CellType = SpdText
                End Select
                Select Case i
                    Case ObjSpd.CustomerCd, ObjSpd.KonkaiSeikyuKin, ObjSpd.GenzaiNyukinGaku, ObjSpd.GenzaiZanGaku, ObjSpd.KonkaiMaeSeikyuKin, ObjSpd.KonkaiNukinKin, ObjSpd.KonkaiKurikoshiKin, ObjSpd.KonkaiOkaiageKin, ObjSpd.KonkaiSeikyuKin2
                        .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Right
                    Case ObjSpd.KonkaiBillDay
                        .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Center
                    Case Else
                        .Columns(i).HorizontalAlignment = CellHorizontalAlignment.Left
                End Select

                ' Hides every zero-width column from index 1 on, which here means the five hidden
                ' data columns.
                If .Columns(i).Width = 0 Then
                    .Columns(i).Visible = False
                End If

                ' フィルター
                .Columns(i).AllowAutoSort = True

            Next

            ' The column header, row header and sheet corner get the same orange gradient over
            ' system colours, each with a thin silver border on its inner edges.
            gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, _
            SystemColors.ControlLightLight, _
            Color.FromArgb(255, 80, 0), _
            Color.FromArgb(255, 200, 0), _
            LinearGradientMode.Vertical)

            .ColumnHeader.Rows(0).Renderer = gc1
            lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
            .ColumnHeader.Rows(0).Border = lBorder1

            gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, _
            SystemColors.ControlLightLight, _
            Color.FromArgb(255, 80, 0), _
            Color.FromArgb(255, 200, 0), _
            LinearGradientMode.Horizontal)
            .RowHeader.Columns(0).Renderer = gc2
            lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
            .RowHeader.Columns(0).Border = lBorder2

            gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, _
            SystemColors.ControlLightLight, _
            Color.FromArgb(255, 80, 0), _
            Color.FromArgb(255, 200, 0), _
            LinearGradientMode.Horizontal)
            .SheetCornerStyle.Renderer = gc3
            lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
            .SheetCornerStyle.Border = lBorder3


            '列ヘッダー行ラベル文字色変更
            '背景色は上のコードでセット済 ※「カラーリングの設定とプロパティウィンドウで設定
            .ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
            '行ヘッダー行ラベル文字色変更
            .RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue
            .SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
            .SheetCornerVerticalGridLine = New GridLine(GridLineType.None)

            '固定列の設定
            .FrozenColumnCount = 3
        End With

        'スプレッドシートの枠を指定
        FpSpread1.BorderStyle = BorderStyle.Fixed3D

        '列のリサイズを許可する
        DirectCast(FpSpread1.ActiveSheet.Columns.Default, Column).Resizable = True
        'データ行のリサイズは不許可
        DirectCast(FpSpread1.ActiveSheet.Rows.Default, Row).Resizable = False
    End Sub

    '------------------------------------------------------------------------------------
    ' フォームクリア処理
    '
    ' 引き数  : なし
    '
    ' 戻り値  : なし
    '------------------------------------------------------------------------------------
    Private Sub S_FormClear()
        Dim i As Integer

        ' Resets each combo to index i + 1 (customer code, name, kana, address), empties the
        ' search texts and the info label, and checks RbrnGenZanZeroIgaiAll. Grid rows are left as
        ' they are.
        For i = 0 To UBound(ObjCmbSel)
            ObjCmbSel(i).SelectedIndex = i + 1
        Next

        For i = 0 To UBound(ObjTxtSel)
            ObjTxtSel(i).Text = ""
        Next

        lblInfo.Text = ""
        RbrnGenZanZeroIgaiAll.Checked = True

    End Sub

    '------------------------------------------------------------------------------------
    ' データチェック処理
    '
    ' 引き数  : なし
    '
    ' 戻り値  : なし
    '------------------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean
        ' No input is checked, and the result is True on every call.
        Dim ObjBlnCheck As Boolean = False
        '今回は条件指定無し
        ObjBlnCheck = True
        P_DataCheck = ObjBlnCheck
    End Function

    '------------------------------------------------------------------------------------
    ' フォームセット処理
    '
    ' 引き数  : なし
    '
    ' 戻り値  : Function Value
    '           True    : 読込成功
    '           False   : 読込失敗
    '------------------------------------------------------------------------------------
    Private Function P_FormSet() As Boolean
        ' Rebuilds the grid in several steps. It opens the read-only data database when needed,
        ' composes one SELECT from the filter pairs and radio buttons, and asks before showing
        ' more than 500 matches. It then reads each record, derives the paid and remaining amounts
        ' per customer, and writes one row per kept record. Running totals feed the summary in
        ' lblInfo. Returns True on success and when the user cancels, and False when the open, the
        ' query or the read fails.
        Dim ObjEndFlg As Boolean = False

        ' Despite its name, InCurKonkaiMaeSeikyuKin holds the paid amount for each record. The
        ' previous-bill column is copied straight from the record instead.
        Dim InCurKonkaiMaeSeikyuKin As Double
        Dim InCurKonkaiKurikoshiKin As Double
        Dim InCurKonkaiSeikyuKin As Double
        Dim InCurGenzaiZanGaku As Double

        ' By what they accumulate, InCurKonkaiMaeSeikyuKinSum totals paid amounts,
        ' InCurKonkaiNukinkinSum totals remaining balances, and InCurGenzaiZanGakuSum totals
        ' billed amounts. The summary labels at the end use them in that sense.
        Dim InCurKonkaiMaeSeikyuKinSum As Double
        Dim InCurKonkaiNukinkinSum As Double
        Dim InCurGenzaiZanGakuSum As Double
        Dim InRecCnt As Integer

        Dim StrSql As String
        Dim StrSqlAll As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlEnd As String
        Dim StrSqlOrder As String

        Dim i As Short
        Dim ObjFld As String
        Dim ObjDbMyOpen As Boolean

        Dim StrTargetKeyMain As String '一括請求親テーブル

        ' PubIntProductOfKind 2 reads TblDtUrikakeDataHan, and any other value reads
        ' TblDtUrikakeDataCP8. The rest of the SQL and the reader use the same column names for
        ' either table.
        If PubIntProductOfKind = 2 Then
            StrTargetKeyMain = "TblDtUrikakeDataHan"
        Else
            StrTargetKeyMain = "TblDtUrikakeDataCP8"
        End If


        lblInfo.Text = ""
        ObjDbMyOpen = False

        ' Opens a read-only connection only if none is open, and closes it at the end only when it
        ' was opened here.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                lblInfo.Text = "データベースOPENエラー 処理を中止します。"
                lblInfo.ForeColor = Color.Red
                Exit Function
            End If
            ObjDbMyOpen = True
        End If

        ' Selects every column of the receivable table plus the customer master fields shown on
        ' the grid. The LEFT JOIN keeps receivable records whose code has no master row, and their
        ' customer fields then read as empty strings.
        StrSqlFrom = "SELECT " & StrTargetKeyMain & ".*, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.KbnTraide, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.KbnCustomer, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.BillKubun, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.CutomerName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.CustomerGroupName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.CustomerStaffName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.CityCd, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.PostNo, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.PrefName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.CityName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.ChoikiName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.Banchi, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.BuillName, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.RoomNo, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.TelNo, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.Tel_InSideNo, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.Tel_CellNo, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.Tel_FaxNo, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.Notes, "
        StrSqlFrom = StrSqlFrom & "TblMfCustomer.NotesSecret "

        StrSql = StrTargetKeyMain & " LEFT JOIN TblMfCustomer ON "
        StrSql = StrSql & StrTargetKeyMain & ".CustomerCd = TblMfCustomer.CustomerCd "

        StrSqlEnd = ";"

        ' Only records with DeleteFlg '0' are listed. PubStrArg0 is rebuilt here as a
        ' tab-separated, readable list of the active conditions, kept in a shared variable.
        StrSqlWhere = "WHERE (" & StrTargetKeyMain & ".DeleteFlg= '0') "
        PubStrArg0 = ""
        For i = 0 To ObjCmbSel.Length - 1 Step 1
            ' A pair counts only when its combo is not on the no-filter entry (index 0) and its
            ' text is not blank. Appending Space(1) before Trim turns a Nothing text into an empty
            ' string.
            If (ObjCmbSel(i).SelectedIndex <> 0) And (Trim(ObjTxtSel(i).Text & Space(1)) <> "") Then
                ObjFld = ObjCmbSel(i).Text
                Select Case ObjFld
                    Case "顧客CD"
                        ' A non-numeric code is left out of the query, and its text box is
                        ' cleared. A non-numeric amount further down is also left out, but its
                        ' text stays in the box.
                        If IsNumeric(Trim(ObjTxtSel(i).Text & Space(1))) = True Then
                            StrSqlWhere = StrSqlWhere & " and (TblMfCustomer.CustomerCd=" & P_GetForDbSetString(Trim(ObjTxtSel(i).Text & Space(1))) & ")"
                            PubStrArg0 = PubStrArg0 & "顧客CD=" & Trim(ObjTxtSel(i).Text & "") & vbTab
                        Else
                            ObjTxtSel(i).Text = ""
                        End If
                    Case "顧客名"
                        ' Name, group name and staff name are joined and matched as a
                        ' contains-pattern, so a search text that runs across two parts also
                        ' matches. For example, parts Yamada and Shoten join to YamadaShoten,
                        ' which matches daSho.
                        StrSqlWhere = StrSqlWhere & " AND (TblMfCustomer.CutomerName & TblMfCustomer.CustomerGroupName & TblMfCustomer.CustomerStaffName Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(i).Text & Space(1))) & "%')"
                        PubStrArg0 = PubStrArg0 & "顧客名：" & Trim(ObjTxtSel(i).Text & "") & vbTab
                    Case "顧客カナ"
                        StrSqlWhere = StrSqlWhere & " AND (TblMfCustomer.CustomerKana Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(i).Text & Space(1))) & "%')"
                        PubStrArg0 = PubStrArg0 & "顧客カナ：" & Trim(ObjTxtSel(i).Text & "") & vbTab
                    Case "所在地"
                        ' The postal code and all address parts are joined without spaces before
                        ' matching, so a search text can run across a part boundary.
                        StrSqlWhere = StrSqlWhere & " AND (TblMfCustomer.PostNo & TblMfCustomer.PrefName & TblMfCustomer.CityName & TblMfCustomer.ChoikiName & TblMfCustomer.Banchi & TblMfCustomer.BuillName & TblMfCustomer.RoomNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(i).Text & Space(1))) & "%')"
                        PubStrArg0 = PubStrArg0 & "所在地：" & Trim(ObjTxtSel(i).Text & "") & vbTab
                    Case "電話番号"
                        StrSqlWhere = StrSqlWhere & " AND (TblMfCustomer.TelNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(i).Text & Space(1))) & "%')"
                        PubStrArg0 = PubStrArg0 & "電話番号：" & Trim(ObjTxtSel(i).Text & "") & vbTab
                    Case "携帯番号"
                        StrSqlWhere = StrSqlWhere & " AND (TblMfCustomer.Tel_CellNo Like '%" & P_GetForDbSetString(Trim(ObjTxtSel(i).Text & Space(1))) & "%')"
                        PubStrArg0 = PubStrArg0 & "携帯番号：" & Trim(ObjTxtSel(i).Text & "") & vbTab
                    Case "請求金額"
                        If IsNumeric(Trim(ObjTxtSel(i).Text & Space(1))) = True Then
                            ' The amount is put into the SQL as a number after CDbl and must equal
                            ' KonkaiSeikyuKin exactly. For example, 12000 matches only bills of
                            ' 12,000.
                            StrSqlWhere = StrSqlWhere & " AND (" & StrTargetKeyMain & ".KonkaiSeikyuKin = " & CDbl(Trim(ObjTxtSel(i).Text & Space(1))) & ")"
                            PubStrArg0 = PubStrArg0 & "請求金額=" & P_NumFormatVB(Trim(ObjTxtSel(i).Text & ""), "#,##0") & vbTab
                        End If
                End Select
            End If
        Next

        ' Two radio filters act in different places. RbtnZeroIgai and RbrnGenZanZeroOmitt drop
        ' zero bills in the SQL. RbrnGenZanZeroOmitt and RbrnGenZanZeroIgaiAll drop zero balances
        ' inside the read loop, where the balance is computed from the per-customer paid amount.
        If RbtnZeroIgai.Checked = True Or RbrnGenZanZeroOmitt.Checked = True Then
            StrSqlWhere = StrSqlWhere & " AND (" & StrTargetKeyMain & ".KonkaiSeikyuKin <> 0)"
        End If

        If RbtnZeroIgai.Checked = True Then
            PubStrArg0 = PubStrArg0 & "請求額０円以外だけ" & vbTab
        ElseIf RbrnGenZanZeroOmitt.Checked = True Then
            PubStrArg0 = PubStrArg0 & "請求額が０円以外で且つ現在残額０円以外だけ" & vbTab
        ElseIf RbrnGenZanZeroIgaiAll.Checked = True Then
            PubStrArg0 = PubStrArg0 & "現在残額０円以外だけ" & vbTab
        End If

        StrSqlOrder = " ORDER BY TblMfCustomer.CustomerCd"

        StrSqlAll = StrSqlFrom & "FROM " & StrSql & StrSqlWhere & StrSqlOrder
        ' P_GetRecCount receives the FROM part and the WHERE part. The count covers records
        ' matching the SQL, before the balance filter in the loop, so the grid can end up with
        ' fewer rows than the number the user was asked about.
        InRecCnt = P_GetRecCount(StrSql, StrSqlWhere)

        ' Cancelling returns True, so CmdFkey_Click shows no failure message, and the grid keeps
        ' whatever it showed before.
        If InRecCnt > 500 Then
            If P_MsgYorN("表示候補件数が " & InRecCnt & " 件あります。" & vbCrLf & "表示しますか？", 1, 1) = False Then
                Call S_MsgBox("中止しました。", "I", 1)
                ObjEndFlg = True
                lblInfo.Text = "表示候補件数が " & InRecCnt & " 件 表示中止しました。"
                lblInfo.ForeColor = Color.Red
                P_FormSet = ObjEndFlg
                Exit Function
            End If
        End If


        ' Stored before reading, so P_PutCsvData sees a query as soon as this point is reached.
        ObjStrSqlNowView = StrSqlAll
        InCurKonkaiMaeSeikyuKinSum = 0
        InCurKonkaiNukinkinSum = 0
        InCurGenzaiZanGakuSum = 0
        Try
            Dim Db_Reader As OleDb.OleDbDataReader
            Dim Db_Com As OleDb.OleDbCommand

            Db_Com = New OleDb.OleDbCommand(StrSqlAll, PubCnDatRo)
            Db_Reader = Db_Com.ExecuteReader
            InRecCnt = 0
            ' The grid is emptied before reading. From here on, InRecCnt counts kept rows, not
            ' matching records.
            FpSpread1.ActiveSheet.RowCount = InRecCnt
            While (Db_Reader.Read()) '1行ずつ取り込む
                ' The paid amount for the record's customer comes from
                ' P_GetTransDtUrikakeNyukinMikasanSum, called once per record read.
                InCurKonkaiMaeSeikyuKin = MjComTranslator.P_GetTransDtUrikakeNyukinMikasanSum(Db_Reader.Item("CustomerCd").ToString)

                ' The current balance is the bill minus that paid amount, with a non-numeric bill
                ' read as 0. For example, a bill of 30,000 with 12,000 paid gives 18,000. A fully
                ' paid bill of 12,000 gives 0 and is skipped under RbrnGenZanZeroOmitt or
                ' RbrnGenZanZeroIgaiAll, but kept under RbtnZeroIgai.
                InCurGenzaiZanGaku = If(IsNumeric(Trim(Db_Reader.Item("KonkaiSeikyuKin").ToString & "")), CDbl(Trim(Db_Reader.Item("KonkaiSeikyuKin").ToString & "")), 0) - InCurKonkaiMaeSeikyuKin

                ' The empty Then branch is the skip. Every other record adds one row at index
                ' InRecCnt - 1.
                If (RbrnGenZanZeroOmitt.Checked = True Or RbrnGenZanZeroIgaiAll.Checked = True) And InCurGenzaiZanGaku = 0 Then
                Else
                    InRecCnt = InRecCnt + 1
                    FpSpread1.Sheets(0).RowCount = InRecCnt
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CustomerCd).Value = Db_Reader.Item("CustomerCd").ToString & ""
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiBillDay).Value = Db_Reader.Item("KonkaiBillDay").ToString & ""
                    If IsNumeric(Trim(Db_Reader.Item("KonkaiSeikyuKin").ToString & "")) = True Then
                        InCurKonkaiSeikyuKin = CDbl(Trim(Db_Reader.Item("KonkaiSeikyuKin").ToString & ""))
                    Else
                        InCurKonkaiSeikyuKin = 0
                    End If
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiSeikyuKin).Value = InCurKonkaiSeikyuKin
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.GenzaiNyukinGaku).Value = InCurKonkaiMaeSeikyuKin
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.GenzaiZanGaku).Value = InCurGenzaiZanGaku


                    ' The visible name joins name, group and staff with single spaces. The three
                    ' hidden columns below keep the parts apart for the print table.
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerName).Value = Db_Reader.Item("CutomerName").ToString & "" & Space(1) & Db_Reader.Item("CustomerGroupName").ToString & "" & Space(1) & Db_Reader.Item("CustomerStaffName").ToString & ""

                    ' The address is the postal code formatted by P_GetPostNoFormat, followed by
                    ' the prefecture, city, area, block, building and room, joined without
                    ' separators.
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerAdrs).Value = P_GetPostNoFormat(Db_Reader.Item("PostNo").ToString & "") & Db_Reader.Item("PrefName").ToString & "" & Db_Reader.Item("CityName").ToString & "" & Db_Reader.Item("ChoikiName").ToString & "" & Db_Reader.Item("Banchi").ToString & "" & Db_Reader.Item("BuillName").ToString & "" & Db_Reader.Item("RoomNo").ToString & ""
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerNameOnly).Value = Db_Reader.Item("CutomerName").ToString & ""
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerNameGrp).Value = Db_Reader.Item("CustomerGroupName").ToString & ""
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerNameStaff).Value = Db_Reader.Item("CustomerStaffName").ToString & ""
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerAdrsHide1).Value = Db_Reader.Item("CityName").ToString & Db_Reader.Item("ChoikiName").ToString
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.CutomerAdrsHide2).Value = Db_Reader.Item("Banchi").ToString & Db_Reader.Item("BuillName").ToString & Db_Reader.Item("RoomNo").ToString & ""


                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.TelNo).Value = Db_Reader.Item("TelNo").ToString & ""


                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.Tel_CellNo).Value = Db_Reader.Item("Tel_CellNo").ToString & ""

                    If IsNumeric(Trim(Db_Reader.Item("KonkaiMaeSeikyuKin").ToString & "")) = True Then
                        FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiMaeSeikyuKin).Value = CDbl(Trim(Db_Reader.Item("KonkaiMaeSeikyuKin").ToString & ""))
                    Else
                        FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiMaeSeikyuKin).Value = 0
                    End If

                    If IsNumeric(Trim(Db_Reader.Item("KonkaiNukinKin").ToString & "")) = True Then
                        FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiNukinKin).Value = CDbl(Trim(Db_Reader.Item("KonkaiNukinKin").ToString & ""))
                    Else
                        FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiNukinKin).Value = 0
                    End If

                    If IsNumeric(Trim(Db_Reader.Item("KonkaiKurikoshiKin").ToString & "") & "") = True Then
                        InCurKonkaiKurikoshiKin = CDbl(Trim(Db_Reader.Item("KonkaiKurikoshiKin").ToString & "") & "")
                    Else
                        InCurKonkaiKurikoshiKin = 0
                    End If
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiKurikoshiKin).Value = InCurKonkaiKurikoshiKin

                    ' The purchase amount is the bill less the carried-over amount. For example,
                    ' 30,000 billed with 10,000 carried over shows 20,000.
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiOkaiageKin).Value = InCurKonkaiSeikyuKin - InCurKonkaiKurikoshiKin

                    ' KonkaiSeikyuKin2 repeats the bill amount already placed in KonkaiSeikyuKin.
                    FpSpread1.ActiveSheet.Cells(InRecCnt - 1, ObjSpd.KonkaiSeikyuKin2).Value = InCurKonkaiSeikyuKin
                    InCurKonkaiMaeSeikyuKinSum = InCurKonkaiMaeSeikyuKinSum + InCurKonkaiMaeSeikyuKin
                    InCurKonkaiNukinkinSum = InCurKonkaiNukinkinSum + InCurGenzaiZanGaku
                    InCurGenzaiZanGakuSum = InCurGenzaiZanGakuSum + InCurKonkaiSeikyuKin
                End If

            End While
            Db_Reader.Close()
            Db_Reader = Nothing
        Catch Ex As Exception
            ' A failed database open or a caught query or read error returns False. After an
            ' error, the rows added so far remain on the spread.
            Call S_MsgBox(Ex.Message.ToString & vbCrLf & "P_FormSet strSql=" & StrSqlAll, "S", 1)
            lblInfo.Text = "表示エラー発生 " & Ex.Message.ToString
            lblInfo.ForeColor = Color.Red
            ' Closes the read-only connection only if this call opened it.
            If ObjDbMyOpen = True Then Call S_JetMdbCloseDataMdbRO()
            Exit Function
        End Try

        If ObjDbMyOpen = True Then Call S_JetMdbCloseDataMdbRO()
        ' The summary shows the grid row count and three totals: billed, paid and remaining.
        lblInfo.Text = "表示件数=" & FpSpread1.ActiveSheet.RowCount & " 件 請求計=" & P_NumFormatVB(InCurGenzaiZanGakuSum, "#,##0") & " 入金計=" & P_NumFormatVB(InCurKonkaiMaeSeikyuKinSum, "#,##0") & " 残額計=" & P_NumFormatVB(InCurKonkaiNukinkinSum, "#,##0")
        lblInfo.ForeColor = Color.Blue
        ObjEndFlg = True
        P_FormSet = ObjEndFlg
    End Function

    '------------------------------------------------------------------------------------
    ' 選択行サブ処理
    '
    ' 引き数  : InIntRow   : 対象行
    '
    ' 戻り値  : なし
    '------------------------------------------------------------------------------------
    Private Sub S_Selected(ByVal InIntRow As Integer)

        ' Mode 1 is view-only and returns without selecting. In mode 0, the chosen row's customer
        ' code goes into the shared PubStrSelectIndex1, and the form closes, which also runs
        ' FormClosed.
        Select Case ObjIntMode
            Case 0
            Case 1
                Exit Sub
        End Select

        If InIntRow >= 0 Then
            PubStrSelectIndex1 = CStr(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CustomerCd).Value)
            Me.Close()
        End If
    End Sub


    '--------------------------------------------------------------------------------
    '   CSVファイルに出力
    '   引数    StrPutFileName  :   出力ファイル
    '--------------------------------------------------------------------------------
    Private Function P_PutCsvData(ByVal InStrPutFileName As String, ByVal InIntMode As Integer) As Integer
        ' Writes the grid, not the database, to a UTF-16 text file: one header line plus one line
        ' per grid row, with fields separated by tabs and each one passed through
        ' P_GetForCsvSetStringTabSeparate. Mode 0 asks before overwriting an existing file, and
        ' mode 1 does not. Returns the number of data lines written, and 0 when none were written,
        ' the user declined or an error occurred.
        Dim row, InIntColno As Integer
        Dim wstr As String
        Dim Fields() As String
        Dim StrLine As String
        Dim CSVFILE As System.IO.StreamWriter
        Dim CsvCount As Integer

        ' The message warns when nothing has been displayed yet. ObjStrSqlNowView is set only by
        ' P_FormSet.
        If Trim(ObjStrSqlNowView & Space(1)) = "" Or _
            FpSpread1.ActiveSheet.RowCount <= 0 Then
            Call S_MsgBox("現在表示しているデータをテキストデータに出力します。" & vbCrLf & "抽出条件等を設定して画面上にデータを表示してから" & vbCrLf & "テキストファイル出力を実施して下さい。", "S", 1)
        End If

        ' Fourteen header names in the same order as ObjSpd members 1 to 14, so header and data
        ' columns line up.
        wstr = "顧客CD,顧客名,請求日付,請求額,現在入金額,現在残額,顧客住所,顧客TEL,顧客携帯TEL,前回請求額,入金額,繰越額,今回お買上額,今回請求額"
        Fields = wstr.Split(","c)
        P_PutCsvData = 0
        CsvCount = 0
        If InIntMode = 0 Then
            If Dir(InStrPutFileName) <> "" Then
                ' Any non-zero answer from P_MsgYorN stops the export before the file is touched.
                If P_MsgYorN(InStrPutFileName & " は既に存在しています。" & vbCrLf & "上書きしてよろしいですか？", 0, 1) <> 0 Then

                    Call S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If
        Try
            ' The encoding named unicode is UTF-16 little-endian, and False replaces an existing
            ' file instead of appending to it.
            CSVFILE = New System.IO.StreamWriter(InStrPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))

            StrLine = ""
            For InIntColno = 0 To UBound(Fields)
                If StrLine = "" Then
                    StrLine = P_GetForCsvSetStringTabSeparate(Fields(InIntColno) & "")
                Else
                    StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(Fields(InIntColno) & "")
                End If
            Next

            CSVFILE.WriteLine(StrLine)
            CsvCount = 0

            For row = 0 To FpSpread1.ActiveSheet.RowCount - 1
                StrLine = ""
                ' Columns 1 to 14 leave out the button column and the five hidden columns. Amount
                ' cells hold Doubles, so they are written without separators, for example 12000
                ' rather than 12,000.
                For InIntColno = 1 To 14
                    If StrLine = "" Then
                        StrLine = P_GetForCsvSetStringTabSeparate(FpSpread1.ActiveSheet.Cells(row, InIntColno).Value & "")
                    Else
                        StrLine = StrLine & vbTab & P_GetForCsvSetStringTabSeparate(FpSpread1.ActiveSheet.Cells(row, InIntColno).Value & "")
                    End If
                Next

                CSVFILE.WriteLine(StrLine)
                CsvCount = CsvCount + 1
            Next
            CSVFILE.Close()

        Catch e As Exception
            Call S_MsgBox(e.Message.ToString & vbCrLf & "P_PutCsvData 1 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
            Exit Function
        End Try

        ' The count is returned only when it is above zero. Otherwise the result stays at the 0
        ' set earlier.
        If CsvCount > 0 Then
            Call S_MsgBox(InStrPutFileName & vbCrLf & "に " & CsvCount & " 件データを出力しました。", "I", 1)
            P_PutCsvData = CsvCount
        End If


    End Function

    ''' <summary>
    ''' Fills TmpMfCustomer in temp database 1 from the grid for the print preview: one row per grid
    ''' row plus one totals row, all inserted in a single transaction. Returns True only when every
    ''' insert succeeded and the transaction was committed.
    ''' </summary>
    Private Function P_MakeTmpRptUrikakeLine() As Boolean
        Dim InBlnDBMyOpen As Boolean
        Dim ObjStrSql As String
        Dim StrSqlIns() As String
        Dim ObjTmpStr As String
        Dim Db_Com As OleDb.OleDbCommand
        Dim Db_Tran As OleDb.OleDbTransaction
        Dim InRecCnt As Integer
        Dim i As Integer
        Dim InCnt As Integer
        Dim InTorikeshiCnt As Integer
        Dim TotalSeikyuKin As Double
        Dim TotalNkKin As Double
        Dim TotalZanKin As Double


        P_MakeTmpRptUrikakeLine = False

        ' Opens the temp database only if none is open, and closes it at the end only in that
        ' case.
        If PubBlnOpenModeTemp1 = False Then
            InBlnDBMyOpen = True
            If P_JetMdbOpenTempMdb1() = False Then
                Call S_MsgBox("データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1, "S", 1)
                Exit Function
            End If
        End If

        ' The table is emptied before inserting, and if emptying fails, nothing is inserted.
        If P_JetTempMdb1TableDelete("TmpMfCustomer") = False Then
            Call S_MsgBox("TmpMfCustomer DELETE 失敗 処理を中止します。", "S", 1)
            If InBlnDBMyOpen = True Then
                Call S_JetMdbCloseTempMdb1()
            End If
            Exit Function
        End If

        ' Column list shared by every INSERT. The grid data is stored in these columns: Adress1
        ' holds the bill date, Adress2 the bill, Adress3 the paid amount and Adress4 the balance;
        ' CutomerName1 to 3 hold the name parts, and the rest stay empty.
        ObjStrSql = "INSERT INTO TmpMfCustomer"
        ObjStrSql = ObjStrSql & " ("
        ObjStrSql = ObjStrSql & "PageID, "
        ObjStrSql = ObjStrSql & "SortID, "
        ObjStrSql = ObjStrSql & "StartID, "
        ObjStrSql = ObjStrSql & "CustomerCD, "
        ObjStrSql = ObjStrSql & "PostNo, "
        ObjStrSql = ObjStrSql & "Adress1, "
        ObjStrSql = ObjStrSql & "Adress2, "
        ObjStrSql = ObjStrSql & "Adress3, "
        ObjStrSql = ObjStrSql & "Adress4, "
        ObjStrSql = ObjStrSql & "Adress5, "
        ObjStrSql = ObjStrSql & "CutomerName1, "
        ObjStrSql = ObjStrSql & "CutomerName2, "
        ObjStrSql = ObjStrSql & "CutomerName3, "
        ObjStrSql = ObjStrSql & "CutomerName4, "
        ObjStrSql = ObjStrSql & "CutomerName5) "
        ObjStrSql = ObjStrSql & "values ("

        TotalSeikyuKin = 0
        TotalNkKin = 0
        TotalZanKin = 0

        InRecCnt = 0
        ' Index 0 of StrSqlIns stays unused. Statements start at index 1, and the send loop also
        ' starts at 1. With 3 grid rows, indexes 1 to 3 hold the rows and index 4 the totals row.
        ReDim StrSqlIns(InRecCnt)
        For InCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ObjTmpStr = ""

            ' PageID and SortID both get the 1-based grid row number, and StartID gets 0.
            ObjTmpStr = ObjTmpStr & CStr(InCnt + 1) & ", "
            ObjTmpStr = ObjTmpStr & CStr(InCnt + 1) & ", "
            ObjTmpStr = ObjTmpStr & "0, "

            ObjTmpStr = ObjTmpStr & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.CustomerCd).Value & "")) & "', "
            ObjTmpStr = ObjTmpStr & "'', "

            ' A cell that parses as a date is reformatted by P_DateFormat2; any other content is
            ' stored as an empty string.
            If IsDate(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.KonkaiBillDay).Value & "")) = True Then
                ObjTmpStr = ObjTmpStr & "'" & P_DateFormat2(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.KonkaiBillDay).Value & ""), 1) & "', "
            Else
                ObjTmpStr = ObjTmpStr & "'', "
            End If

            ' Amounts are formatted with #,### and stored as text. A non-numeric cell gives an
            ' empty string and adds nothing to the totals.
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.KonkaiSeikyuKin).Value & "")) = True Then
                ObjTmpStr = ObjTmpStr & "'" & P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.KonkaiSeikyuKin).Value & ""), "#,###") & "', "
                TotalSeikyuKin = TotalSeikyuKin + CDbl(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.KonkaiSeikyuKin).Value & ""))

            Else
                ObjTmpStr = ObjTmpStr & "'', "
            End If

            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.GenzaiNyukinGaku).Value & "")) = True Then
                ObjTmpStr = ObjTmpStr & "'" & P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.GenzaiNyukinGaku).Value & ""), "#,###") & "', "
                TotalNkKin = TotalNkKin + CDbl(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.GenzaiNyukinGaku).Value & ""))
            Else
                ObjTmpStr = ObjTmpStr & "'', "
            End If

            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.GenzaiZanGaku).Value & "")) = True Then
                ObjTmpStr = ObjTmpStr & "'" & P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.GenzaiZanGaku).Value & ""), "#,###") & "', "
                TotalZanKin = TotalZanKin + CDbl(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.GenzaiZanGaku).Value & ""))
            Else
                ObjTmpStr = ObjTmpStr & "'', "
            End If

            ObjTmpStr = ObjTmpStr & "'', "


            ObjTmpStr = ObjTmpStr & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.CutomerNameOnly).Value & "")) & "', "
            ObjTmpStr = ObjTmpStr & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.CutomerNameGrp).Value & "")) & "', "
            ObjTmpStr = ObjTmpStr & "'" & P_GetForDbSetString(Trim(FpSpread1.ActiveSheet.Cells(InCnt, ObjSpd.CutomerNameStaff).Value & "")) & "', "

            ObjTmpStr = ObjTmpStr & "'', "

            ObjTmpStr = ObjTmpStr & "'') "

            InRecCnt = InRecCnt + 1
            ReDim Preserve StrSqlIns(InRecCnt)
            StrSqlIns(InRecCnt) = ObjStrSql & ObjTmpStr

        Next
        ' The totals row uses 0 for the three ids, and empty values for code, postal code and
        ' date. The three sums go in the amount columns, giving fifteen values, the same count as
        ' the data rows.
        ObjTmpStr = "0, "
        ObjTmpStr = ObjTmpStr & "0, "
        ObjTmpStr = ObjTmpStr & "0, "

        ObjTmpStr = ObjTmpStr & "'', "
        ObjTmpStr = ObjTmpStr & "'', "
        ObjTmpStr = ObjTmpStr & "'', "


        ObjTmpStr = ObjTmpStr & "'" & P_NumFormatVB(TotalSeikyuKin.ToString, "#,###") & "', "
        ObjTmpStr = ObjTmpStr & "'" & P_NumFormatVB(TotalNkKin.ToString, "#,###") & "', "
        ObjTmpStr = ObjTmpStr & "'" & P_NumFormatVB(TotalZanKin.ToString, "#,###") & "', "
        ObjTmpStr = ObjTmpStr & "'', "
        ObjTmpStr = ObjTmpStr & "'', "
        ObjTmpStr = ObjTmpStr & "'', "
        ObjTmpStr = ObjTmpStr & "'', "
        ObjTmpStr = ObjTmpStr & "'', "

        ObjTmpStr = ObjTmpStr & "'') "

        InRecCnt = InRecCnt + 1
        ReDim Preserve StrSqlIns(InRecCnt)
        StrSqlIns(InRecCnt) = ObjStrSql & ObjTmpStr


        ' One ReadCommitted transaction covers all inserts. A failing statement is counted and the
        ' loop continues, so a failure anywhere rolls back every row.
        Db_Tran = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)
        InTorikeshiCnt = 0
        InCnt = 0
        For i = 1 To UBound(StrSqlIns)
            ' Blank entries are skipped, although each index from 1 up holds a built statement.
            If Trim(StrSqlIns(i) & Space(1)) <> "" Then
                Try
                    Db_Com = New OleDb.OleDbCommand(StrSqlIns(i), PubCnectTemp1)
                    Db_Com.Transaction = Db_Tran

                    Db_Com.ExecuteNonQuery()
                    Db_Com.Dispose()
                    InCnt = InCnt + 1
                Catch ex As Exception
                    Db_Com.Dispose()
                    InTorikeshiCnt = InTorikeshiCnt + 1
                End Try
            End If

        Next
        ' Any failure rolls back. Otherwise the transaction commits when at least one insert ran.
        ' The totals row is always built, so a run with no failures has an InCnt of at least 1.
        If InTorikeshiCnt > 0 Then
            Db_Tran.Rollback()
            Call S_MsgBox("TmpMfCustomer INSERT 失敗 処理を中止します。", "S", 1)
        ElseIf InCnt > 0 Then
            Db_Tran.Commit()
            P_MakeTmpRptUrikakeLine = True
        End If


        If InBlnDBMyOpen = True Then
            Call S_JetMdbCloseTempMdb1()
        End If

    End Function
End Class
