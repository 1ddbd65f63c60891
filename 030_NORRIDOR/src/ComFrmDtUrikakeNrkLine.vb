' Lists bulk-billing payment records joined to the customer master in a FarPoint Spread grid, and
' lets the user export the list, print it or pick one customer code. Load opens the data database
' when needed, fills three field/keyword condition pairs, restores their last state from an ini
' file and prepares the grid through S_SpdInit; FormClosed saves that state again. F1 runs
' P_DataCheck and then P_FormSet, which builds a parameterised query and fills the grid and
' totals. F7 (P_PutCsvData) and F8 (P_MakeTmpRptUrikakeLine) read only the grid, so they reflect
' the last search. Row selection ends in S_Selected, which stores the code in a shared variable
' and closes the form.
Imports System.IO
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

''' <summary>
''' ObjIntMode and ObjBlnSelectBtnView are copied from shared public variables during Load, and
''' together they decide the title, whether the select column and F5 exist, and what S_Selected
''' hands back.
''' </summary>
Public Class ComFrmDtUrikakeNrkLine
    Private ObjIntMinWidth As Integer                       '画面最小幅
    Private ObjIntMinHeigt As Integer                       '画面最小高さ
    ''' <summary>
    ''' Only value 0 shows the condition group box and the list title, and makes S_Selected store
    ''' the chosen customer code; any other value leaves the title blank.
    ''' </summary>
    Private ObjIntMode As Integer                           '印刷指示（0=一覧表、1=文字指定）

    ''' <summary>
    ''' When False, the select column gets zero width, F5 keeps no caption and stays disabled, and
    ''' S_Selected ignores every request.
    ''' </summary>
    Private ObjBlnSelectBtnView As Boolean                  '選択ボタンを表示(True)

    Private ObjblnMyDbOpen As Boolean                       'データベースオープン中(False=close中)
    Private ObjNowSqlString As String
    Private ObjStrTargetDataMain As String                  '一括請求入金データ
    Private ObjStrTargetDataMember As String                '顧客マスタテーブル名
    Private ObjStrTargetDataNyukin As String                '一括請求入金テーブル名
    ''' <summary>
    ''' Grid column indexes in display order, 0 to 16. P_PutCsvData exports columns 1 to 12 by
    ''' number, NyukinDay through Tel_CellNo, so inserting or reordering members changes what the
    ''' CSV contains.
    ''' </summary>
    Enum ObjSpd
        Sel_Btn                                             '選択ボタン
        NyukinDay                                           '入金日
        BlcNo                                               '枝番
        NyukinGaku                                          '入金額
        NyukinKbnV                                          '入金区分(名称)
        JishaFutanKin                                       '自社負担額
        JishaFutanKbnV                                      '自社負担事由(名称)
        TotalKin                                            '合計額
        CustomerCd                                          '顧客コード
        CutomerName                                         '顧客名
        CustoemrAddress                                     '顧客住所
        TelNo                                               '電話番号
        Tel_CellNo                                          '携帯番号
        KasanFlg                                            '加算済フラグ
        CutomerNameOnly                                     '顧客単独名
        CutomerNameGrp                                      '顧客B扱い
        CutomerNameStaff                                    '顧客B扱い
    End Enum
    ''' <summary>
    ''' Must equal the number of ObjSpd members (17, indexes 0 to 16), because S_SpdInit sets the
    ''' column count from it and then addresses every member as a column.
    ''' </summary>
    Private Const ObjSpdColMax As Integer = 17              'スプレッド項目数
    Private gc1 As GradientHeaderRenderer
    Private gc2 As GradientHeaderRenderer
    Private gc3 As GradientHeaderRenderer
    Private lBorder1 As LineBorder
    Private lBorder2 As LineBorder
    Private lBorder3 As LineBorder
    ''' <summary>
    ''' Minimum form size enforced by the Resize handler; Load sets it to 800 by 600 and applies it
    ''' before the first layout.
    ''' </summary>
    Private IntMinWidth As Integer                          '画面最小幅
    Private IntMinHeigt As Integer                          '画面最小高さ
    ''' <summary>
    ''' True only when this form opened the data database itself in Load. FormClosed then closes it,
    ''' and it leaves alone a connection that was already open when the form started.
    ''' </summary>
    Private ObjBlnDbMyOpen As Boolean

    ''' <summary>
    ''' Index 0 to 2 pairs each field combo with the keyword box beside it. P_DataCheck, P_FormSet,
    ''' the visibility and IME handlers and the ini save/restore all rely on the same index meaning
    ''' the same pair.
    ''' </summary>
    Private ObjCmbSel() As ComboBox                         '条件・項目コンボボックス配列
    Private ObjTxtSel() As TextBox                          '条件・キーワードテキストボックス配列
    ''' <summary>
    ''' Index 0 means no condition, and the order fixes the defaults: SelectedIndex 1 to 3 in Load
    ''' and S_FormClear give customer code, name and kana. The names are compared literally in
    ''' P_DataCheck and P_FormSet, so renaming an entry needs matching changes there.
    ''' </summary>
    Private Const CnObjStrBasicSelFieldsNm As String = "抽出無,顧客CD,顧客名,顧客カナ,所在地,電話番号,携帯番号,入金額,調整額,合計額"
    ''' <summary>
    ''' One IME letter per entry of the list above, in the same order and with the same count (ten).
    ''' D disables the IME, H selects hiragana, K katakana, and O switches it off; see
    ''' txtImeControlGotFosuc.
    ''' </summary>
    Private Const CnObjStrBasicSelFieldIme As String = "O,D,H,K,H,O,O,D,D,D"
    ''' <summary>
    ''' Combo entries after Load has padded each name and added a suffix; the last character of each
    ''' entry is its IME letter.
    ''' </summary>
    Private ObjStrSelFld() As String

    '**************************************************************************
    '// 機能   : FormClosedイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：フォームクローズイベント。
    '**************************************************************************
    Private Sub ComFrmDtUrikakeNrkLine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim I As Short
        If ObjCmbSel Is Nothing Then Exit Sub                   ' Load stopped before the form was set up (database not opened)
        For I = 0 To ObjCmbSel.Length - 1
            ' Combo indexes are saved under keys 1 to 3 and keyword texts under keys 5 to 7, in
            ' the section named from the application title and the form name. Load reads back the
            ' same keys, so a change to either side must be made in both.
            Call P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, I + 1, ObjCmbSel(I).SelectedIndex)
        Next
        For I = 0 To ObjTxtSel.Length - 1
            Call P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, I + 5, ObjTxtSel(I).Text)
        Next

        If ObjBlnDbMyOpen = True Then S_JetMdbCloseDataMdb()
        Me.Dispose()
    End Sub

    '**************************************************************************
    '// 機能   : KeyDownイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：各KeyDownイベント。
    '**************************************************************************
    Private Sub ComFrmDtUrikakeNrkLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCodeAlt As Short
        Dim KeyCode As Short = e.KeyCode
        ' KeyData keeps the modifier flags above the low 16 bits; after the division Shift gives
        ' 1, Control 2 and Alt 4. ShiftCode is therefore zero only when no modifier is held, so
        ' Ctrl+F1 gives 2 and is ignored.
        Dim ShiftCode As Short = e.KeyData \ &H10000

        If (e.Modifiers = Keys.Control) Then                 '[Ctrl] 0:OFF 1:ON
            KeyCodeAlt = 1
        Else
            KeyCodeAlt = 0
        End If

        ' Enter and the function keys act only when no modifier is held; any combination with
        ' Shift, Ctrl or Alt falls through untouched.
        If KeyCodeAlt = 0 AndAlso ShiftCode = 0 Then
            Select Case KeyCode
                Case Keys.Enter                             'ｴﾝﾀｰｷｰ
                    ' Enter selects only while the grid has focus and the active cell is in the
                    ' select-button column. In any other control, Enter is left to
                    ' S_EnterKeyToNextControl.
                    If (FpSpread1.ActiveSheet.RowCount <= 0) Then Exit Sub
                    If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub
                    If FpSpread1.ActiveSheet.ActiveColumn.Index = ObjSpd.Sel_Btn Then
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                        End If
                    End If
                ' Each key fires the matching button's click handler only while that button is
                ' enabled. Keys whose buttons got no caption in Load stay disabled and do nothing.
                Case Keys.F1
                    If CmdFkey1.Enabled = True Then CmdFkey_Click(CmdFkey1, e)
                Case Keys.F2
                    If CmdFkey2.Enabled = True Then CmdFkey_Click(CmdFkey2, e)
                Case Keys.F3
                    If CmdFkey3.Enabled = True Then CmdFkey_Click(CmdFkey3, e)
                Case Keys.F4
                    If CmdFkey4.Enabled = True Then CmdFkey_Click(CmdFkey4, e)
                Case Keys.F5
                    If CmdFkey5.Enabled = True Then CmdFkey_Click(CmdFkey5, e)
                Case Keys.F6
                    If CmdFkey6.Enabled = True Then CmdFkey_Click(CmdFkey6, e)
                Case Keys.F7
                    If CmdFkey7.Enabled = True Then CmdFkey_Click(CmdFkey7, e)
                Case Keys.F8
                    If CmdFkey8.Enabled = True Then CmdFkey_Click(CmdFkey8, e)
                Case Keys.F9
                    If CmdFkey9.Enabled = True Then CmdFkey_Click(CmdFkey9, e)
                ' With no modifier, ProcessCmdKey consumes F10 before a KeyDown is raised, so this
                ' branch is reached only if that override changes.
                Case Keys.F10
                    If CmdFkey10.Enabled = True Then Call S_CmdF10KeyRun()
                Case Keys.F11
                    If CmdFkey11.Enabled = True Then CmdFkey_Click(CmdFkey11, e)
                Case Keys.F12
                    If CmdFkey12.Enabled = True Then CmdFkey_Click(CmdFkey12, e)
            End Select
        End If
    End Sub

    '**************************************************************************
    '// 機能   : Loadイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '// ：フォームロードイベント。フォームを画面中央に表示
    '**************************************************************************
    Private Sub ComFrmDtUrikakeNrkLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Ctl As Button()
        Dim I As Integer
        Dim Key As Short
        Dim KeyReset As FarPoint.Win.Spread.InputMap
        Dim Ret As String

        ' KeyPreview lets the form's KeyDown see each key before the focused control, so the
        ' function keys work from every input control and from the grid.
        Me.KeyPreview = True

        'フォームを画面中央に表示
        Me.StartPosition = FormStartPosition.CenterScreen

        '不具合対応 2010/02/15
        ObjBlnDbMyOpen = False
        ' The data database is opened here only when it is not already open. If opening fails, the
        ' form closes at once and none of the setup below runs.
        If PubBlnOpenModeData = False Then
            If P_JetMdbOpenDataMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Me.Close()
                Exit Sub
            End If
            ObjBlnDbMyOpen = True
        End If

        '条件エリアオブジェクト配列設定
        ReDim ObjCmbSel(2)
        ObjCmbSel(0) = CmbSelField1
        ObjCmbSel(1) = CmbSelField2
        ObjCmbSel(2) = CmbSelField3

        ReDim ObjTxtSel(2)
        ObjTxtSel(0) = txtSelString1
        ObjTxtSel(1) = txtSelString2
        ObjTxtSel(2) = txtSelString3

        '画面サイズの制限値保持
        IntMinWidth = 800
        IntMinHeigt = 600
        ' Starting at the minimum size means the first Resize lays out the grid and buttons at 800
        ' by 600.
        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt

        ' Both settings are copied into fields once. Later changes to the shared variables do not
        ' affect a form that is already open.
        ObjIntMode = PubIntCtrl001                              '実行モード設定
        ObjBlnSelectBtnView = PubBlnCtrl001                     '選択ボタン表示指示

        Ctl = New Button() {CmdFkey1, CmdFkey2, CmdFkey3, _
                            CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, _
                            CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' All twelve buttons start blank, disabled and outside the tab order. Only those captioned
        ' below become usable, and that also gates the keyboard shortcuts in KeyDown.
        For I = 0 To Ctl.Length - 1                             'Funct Buttons 1..12
            Ctl(I).Text = ""                                    'set the caption to blanks
            Ctl(I).TabStop = False                              'does not receive focus
            Ctl(I).Enabled = False                              'pevent processing events
        Next

        'ファンクションキーの設定
        CmdFkey1.Text = "F1:表示"                               'assign the first caption
        CmdFkey1.Enabled = True
        Call ToolTip1.SetToolTip(CmdFkey1, "F1:表示　抽出条件で画面にデータを表示します。")

        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey3.Enabled = True
        Call ToolTip1.SetToolTip(CmdFkey3, "F3:ｸﾘｱ　抽出条件を全てクリアして初期化します。")

        ' F5 is offered only when the form was opened for selection; otherwise it stays blank and
        ' disabled like the unused keys.
        If ObjBlnSelectBtnView = True Then
            CmdFkey5.Text = "F5:選択"
            CmdFkey5.Enabled = True
            Call ToolTip1.SetToolTip(CmdFkey5, "F5:選択　カーソルがある行のデータを選択します。")
        End If
        CmdFkey7.Text = "F7:CSV出力"
        CmdFkey7.Enabled = True
        Call ToolTip1.SetToolTip(CmdFkey7, "F7:CSV出力　表示しているデータをテキストファイル(CSV形式)で出力します。")

        CmdFkey8.Text = "F8:印刷"
        CmdFkey8.Enabled = True

        Call ToolTip1.SetToolTip(CmdFkey8, "F8:印刷　表示しているデータを印刷します。")

        CmdFkey12.Text = "F12:戻る"
        CmdFkey12.Enabled = True

        '条件エリアコントロール初期設定

        Rbtn1MikasanOnly.Checked = True

        'タブインデックス設定
        CmbSelField1.TabIndex = 0
        txtSelString1.TabIndex = 1
        CmbSelField2.TabIndex = 2
        txtSelString2.TabIndex = 3
        CmbSelField3.TabIndex = 4
        txtSelString3.TabIndex = 5
        txtDateSta.TabIndex = 6
        txtDateEnd.TabIndex = 7
        Rbtn1MikasanOnly.TabIndex = 8
        Rbtn2KasanOnly.TabIndex = 9
        Rbtn3ALL.TabIndex = 10

        'タイトル文字列設定
        Select Case ObjIntMode
            ' Mode 0 shows the condition group box and the list title after the version text;
            ' other modes leave the title empty.
            Case 0
                GroupBox1.Visible = True

                Me.Text = MjComFileCtrl.P_GetVersion(0) & "　一括請求入金データ一覧"
                lblTitle.Text = "一括請求入金データ一覧"

            Case Else
                Me.Text = MjComFileCtrl.P_GetVersion(0) & ""
                lblTitle.Text = ""
        End Select


        '抽出項目一覧を設定する
        '----------------------------------------
        ObjStrSelFld = CnObjStrBasicSelFieldsNm.Split(",")                  '一覧データ設定
        Dim ObjStrSelFldime() As String = CnObjStrBasicSelFieldIme.Split(",")   'IME ﾓｰﾄﾞ指定
        For I = 0 To UBound(ObjStrSelFld, 1)
            ' Example: 顧客カナ becomes that name, 100 spaces, nine zeros and K. The IME letter is
            ' therefore always the last character, which is what the IME and visibility handlers
            ' read with P_GetStringRight.
            ObjStrSelFld(I) = ObjStrSelFld(I) & Space(100) & Format(0, "000000000") & ObjStrSelFldime(I)
        Next

        For I = 0 To ObjCmbSel.Length - 1
            ObjCmbSel(I).DropDownStyle = ComboBoxStyle.DropDownList              '右の矢印をクリックしないと選択リストを表示しない
            ObjCmbSel(I).Items.Clear()
            For Key = 0 To UBound(ObjStrSelFld, 1)
                ObjCmbSel(I).Items.Add(ObjStrSelFld(Key))
            Next
        Next

        ' The clear runs after the items are loaded because it sets SelectedIndex values up to 3,
        ' which would be out of range on an empty combo.
        Call S_FormClear()                                                  '項目クリア

        '一覧表スプレッド初期設定
        Call S_SpdInit()                                                    '一覧表の初期化

        '----------------------------------------
        ObjCmbSel(0).SelectedIndex = 1
        ObjCmbSel(1).SelectedIndex = 2
        ObjCmbSel(2).SelectedIndex = 3

        ' The default range is the month up to today: the end is today and the start is one month
        ' earlier.
        txtDateEnd.Text = P_GetDayOfNow(0)
        txtDateSta.Text = P_GetDateAddMonth(-1, txtDateEnd.Text)

        '項目の状態復旧
        '--------------
        For I = 0 To UBound(ObjCmbSel, 1)
            Ret = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, I + 1, "")
            ' Appending a space before Trim turns a missing or Nothing result into an empty
            ' string, so an absent key simply keeps the default.
            If Trim(Ret & Space(1)) <> "" Then
                If IsNumeric(Ret) = True Then
                    ' A saved index is used only when it is numeric and within the current list.
                    ' For example, a stored 12 with 10 items is ignored and the default stays.
                    If ObjCmbSel(I).Items.Count - 1 >= CInt(Ret) Then
                        ObjCmbSel(I).SelectedIndex = CInt(Ret)
                    End If
                End If
            End If
        Next
        For I = 0 To UBound(ObjTxtSel, 1)
            Ret = P_IniRead(PubStrCurrentPath & My.Application.Info.Title & ".ini", My.Application.Info.Title & "-" & Me.Name, I + 5, "")
            If Trim(Ret & Space(1)) <> "" Then
                ObjTxtSel(I).Text = Ret
            End If
        Next
        '--------------

        'ファンクションキーは使えない設定にする
        KeyReset = FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        KeyReset.Put(New Keystroke(Keys.F1, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F2, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F3, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F4, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F5, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F6, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F7, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F8, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F9, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F10, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F11, Keys.None), SpreadActions.None)
        KeyReset.Put(New Keystroke(Keys.F12, Keys.None), SpreadActions.None)
    End Sub

    '**************************************************************************
    '// 機能   : Resizeイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '// ：サイズ変更が発生した時の処理を行います。変更されたサイズに合わせ
    '//   て表示オブジェクトの位置、大きさを制御
    '**************************************************************************
    Private Sub ComFrmDtUrikakeNrkLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Ctl() As Button
        Dim I As Integer
        Dim CtlWidth As Integer

        '$$ 画面サイズチェック
        If Me.Width < IntMinWidth Then Me.Width = IntMinWidth
        If Me.Height < IntMinHeigt Then Me.Height = IntMinHeigt

        '$$ リストテーブルコントロール
        FpSpread1.Height = Me.Height - 200
        FpSpread1.Width = Me.Width - 30

        '画面下部
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        ' The button panel is pinned 80 pixels above the form's bottom edge, so at height 600 its
        ' top is 520.
        Panel1.Top = Me.Height - 80

        Ctl = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        ' Calculate width of each control
        CtlWidth = Int((Panel1.Width - 65) / 12)

        ' Set x position and size of left-most control
        Ctl(0).Left = 5
        Ctl(0).Top = 5
        Ctl(0).Width = CtlWidth
        Ctl(0).Height = 20
        Ctl(0).TabStop = False

        ' Set positions and sizes of other controls
        For I = 0 To Ctl.Length - 2
            Ctl(I + 1).Left = Ctl(I).Left + Ctl(I).Width + 5
            Ctl(I + 1).Top = Ctl(I).Top
            Ctl(I + 1).Width = Ctl(I).Width
            Ctl(I + 1).Height = Ctl(I).Height
        Next I

    End Sub

    'フォームイベント一覧
    '**************************************************************************
    '// 機能   : Clickイベント(CmdFkey)
    '// 
    '// 引数   : sender As System.Object        : 発生元のオブジェクト
    '//       : e As System.EventArgs          : イベント引数
    '// 返り値 : なし
    '// 機能説明
    '//   : 処理を行うコマンドボタンクリックイベント(CmdFkey1..n)
    '**************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
            CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        Dim SelectButtonString As String                'SelectButtonNameは予約後

        ' Buttons are told apart by control name. KeyDown passes the button itself as sender, so a
        ' shortcut takes the same branch as a mouse click.
        SelectButtonString = (CType(sender, System.Windows.Forms.Button)).Name

        If SelectButtonString = CmdFkey1.Name Then
            '検索条件作成＆チェック
            If P_DataCheck() = False Then Exit Sub

            'SpreadSheet,ExcelSheetﾃﾞｰﾀｾｯﾄ
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If P_FormSet() = False Then
                Call S_MsgBox("表示失敗", "S", 1)
            End If
            ' Focus moves to the grid only when rows came back, so the user can press Enter on a
            ' select button straight away.
            If FpSpread1.ActiveSheet.RowCount > 0 Then FpSpread1.Focus()

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ElseIf SelectButtonString = CmdFkey3.Name Then
            Call S_FormClear()
        ElseIf SelectButtonString = CmdFkey5.Name Then

            ' F5 uses the grid's active row; with no rows there is nothing to select.
            If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
            If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
            End If
        ElseIf SelectButtonString = CmdFkey7.Name Then          'CSV出力

            If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub

            'テキスト出力
            With SaveFileDialog1                                                'ダイアログを開く
                .Title = "名前を付けてテキストファイル保存"                     'タイトル
                .CheckPathExists = False                                        'パス文字列のチェックしない
                .CheckFileExists = False                                        'ファイル存在チェックをしない
                .AddExtension = True
                .Filter = "テキストファイル(*.CSV)|*.CSV"
                .FileName = ""
                ' The suggested name is a fixed prefix plus a value from P_GetDayOfNow(100), and
                ' the dialog starts in the user's Documents folder.
                .FileName = "UrNuKn" & P_GetDayOfNow(100) & ".csv"             '初期値ファイル名設定
                'パーソナルフォルダ取得 
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                'ダイアログを表示
            End With
            Dim iRetSaveFileDialog As DialogResult = SaveFileDialog1.ShowDialog

            If iRetSaveFileDialog = DialogResult.OK Then
                Dim strW_FileName As String = SaveFileDialog1.FileName              '出力ファイル名

                ' Mode 1 skips P_PutCsvData's own overwrite question. A return of 0 written rows
                ' produces the zero-count message.
                If P_PutCsvData(Trim(strW_FileName & Space(1)), 1) = 0 Then
                    Call S_MsgBox("０件出力しました。", "I", 1)
                End If
            End If


        ElseIf SelectButtonString = CmdFkey8.Name Then          '印刷
            ' The report reads a temporary table that is refilled from the grid each time, so it
            ' prints exactly the rows currently shown; the report form is opened modally.
            If FpSpread1.ActiveSheet.RowCount > 0 Then
                If P_MakeTmpRptUrikakeLine() Then
                    ComRptUrikakeNyukinDataForm.ShowInTaskbar = False
                    ComRptUrikakeNyukinDataForm.ShowDialog()
                End If
            End If

        ElseIf SelectButtonString = CmdFkey12.Name Then
            Me.Close()
        End If
    End Sub

    '**************************************************************************
    '// 機能   : SelectedIndexChangedイベント(CmbSelField1..n)
    '// 
    '// 引数   : sender As System.Object        : 発生元のオブジェクト
    '//       : e As System.EventArgs          : イベント引数
    '// 返り値 : なし
    '// 機能説明
    '//   : 選択項目に合わせて抽出文字の表示を切り替える
    '**************************************************************************
    Private Sub CmbSelField1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSelField1.SelectedIndexChanged, CmbSelField2.SelectedIndexChanged, CmbSelField3.SelectedIndexChanged
        Dim CmbF As System.Windows.Forms.ComboBox
        Dim I As Integer
        Dim lblText As Label()
        Dim txtText As TextBox
        Dim txtIndex As Integer

        CmbF = CType(sender, System.Windows.Forms.ComboBox)

        'テキストコントロールのキーロック制御

        lblText = New Label() {lblSelString1, lblSelString2, lblSelString3}
        txtText = ObjTxtSel(0)
        txtIndex = 0
        For I = 0 To UBound(ObjCmbSel, 1)
            If CmbF.Name = ObjCmbSel(I).Name Then
                txtText = ObjTxtSel(I)
                txtIndex = I
                I = UBound(ObjCmbSel, 1)
            End If
        Next
        ' An entry ending in V hides its keyword box and label. No entry built in Load ends in V,
        ' so with the current list the boxes stay visible.
        If P_GetStringRight(CmbF.Text, 1) = "V" Then            '2014/03/16 "*" > "V"
            txtText.Visible = False
            lblText(txtIndex).Visible = False
        Else
            txtText.Visible = True
            lblText(txtIndex).Visible = True
        End If

    End Sub

    '**************************************************************************
    '// 機能   : GotFocusイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：入力項目に合わせてIMEモードを設定する
    '**************************************************************************
    Private Sub txtImeControlGotFosuc(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus, txtDateSta.GotFocus, txtDateEnd.GotFocus

        Dim udtInputImeMode As String       '入力項目のIMEﾓｰﾄﾞ
        Dim cTextBox As TextBox

        ' The IME letter comes from the end of the combo entry paired with the box, and both date
        ' boxes always disable the IME. For example, with 顧客名 selected the box switches to
        ' hiragana, and with 入金額 the IME is disabled.
        Select Case CType(sender, TextBox).Name
            Case txtSelString1.Name
                udtInputImeMode = P_GetStringRight(CmbSelField1.Text, 1)
            Case txtSelString2.Name
                udtInputImeMode = P_GetStringRight(CmbSelField2.Text, 1)
            Case txtSelString3.Name
                udtInputImeMode = P_GetStringRight(CmbSelField3.Text, 1)
            Case txtDateSta.Name, txtDateEnd.Name
                udtInputImeMode = "D"

            Case Else
                udtInputImeMode = ""
        End Select

        cTextBox = CType(sender, TextBox)

        Select Case udtInputImeMode
            Case "D"
                cTextBox.ImeMode = ImeMode.Disable
            Case "H"
                cTextBox.ImeMode = ImeMode.Hiragana
            Case "K"
                cTextBox.ImeMode = ImeMode.Katakana
            Case Else
                cTextBox.ImeMode = ImeMode.Off
        End Select

    End Sub

    '**************************************************************************
    '// 機能   : KeyPressイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：テキストの入力においてEnterキーを押された時に次のコントロールへ移動する
    '**************************************************************************
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            CmbSelField1.KeyPress, CmbSelField2.KeyPress, CmbSelField3.KeyPress, _
            txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress, _
            txtDateSta.KeyPress, txtDateEnd.KeyPress, _
            Rbtn1MikasanOnly.KeyPress, Rbtn2KasanOnly.KeyPress, Rbtn3ALL.KeyPress

        'Enterキーが押されたときは次のコントロールへフォーカスを移動する
        If e.KeyChar = Chr(13) Then
            ' The arguments mean: move forward, stop only at tab stops, include nested controls,
            ' and wrap round after the last control.
            Call Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True    'イベントをキャンセルするためTrueを設定
        End If
    End Sub

    '**************************************************************************
    '// 機能   : Enterイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：対象のテキストを選択
    '**************************************************************************
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            txtDateSta.Enter, txtDateEnd.Enter, txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter

        ' Selecting all the text on entry lets typing replace the old value instead of appending
        ' to it.
        Call DirectCast(sender, System.Windows.Forms.TextBox).SelectAll()
    End Sub

    '**************************************************************************
    '// 機能   : Leaveイベント
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：日付型のテキストから標準日付へ返還する
    '**************************************************************************
    Private Sub S_ControlLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            txtDateSta.Leave, txtDateEnd.Leave, txtSelString1.Leave, txtSelString2.Leave, txtSelString3.Leave

        Dim cntText As TextBox
        cntText = DirectCast(sender, TextBox)
        Select Case CType(sender, TextBox).Name
            ' Only the two date boxes are normalised on leave, through P_DateFormat2 with mode 0;
            ' keyword boxes keep exactly what was typed.
            Case txtDateSta.Name, txtDateEnd.Name
                cntText.Text = P_DateFormat2(cntText.Text, 0)
        End Select
    End Sub

    '**************************************************************************
    '// 機能   : SpreadのイベントButtonClicked
    '// 
    '// 
    '// 返り値 : なし
    '// 機能説明
    '//   ：選択ボタンクリック
    '**************************************************************************
    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Clicks outside the select column, and negative row indexes, are ignored; only a real
        ' row's select button triggers selection.
        If e.Column = ObjSpd.Sel_Btn AndAlso e.Row >= 0 Then
            Call S_Selected(e.Row)
        End If
    End Sub

    Private Sub S_CmdF10KeyRun()
        ' Returns at once unless F10 is enabled, visible and captioned; Load leaves it disabled
        ' and blank.
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub

    End Sub

    '**************************************************************************
    ' 機能：ファンクションキーF1～F12キーをオーバーライド定義
    ' 引数：msg     -  Windows のメッセージを表すパラメータ。（参照渡し）
    '       keyData -  処理するキーを表す値。
    ' 戻値：True:指定のコマンド処理をする。  False:指定のコマンド処理をしない。
    ' 機能説明：ファンクションキーF1..F12を処理する場合、［以下の１行］を追加。
    '           （下記の　case Keys.F12:  は例です。F1～F12を定義してください）
    '           ※この１行の追加で、プレビュー（明細）クリックの時、その画面を閉じる等(((エスケープ)))ができます。
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Handling F10 here and returning True stops it before KeyDown and before the default
        ' system handling of F10. Every other key goes to the base class unchanged.
        Select Case keyData
            Case Keys.F10
                Call S_CmdF10KeyRun()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    '**************************************************************************
    ' 機能：スプレッドの表示制御
    ' 引数：無し
    ' 戻値：無し
    ' 機能説明：スプレッドの初期設定。
    '**************************************************************************
    Private Sub S_SpdInit()
        Dim btncell As ButtonCellType
        Dim styleCost As New StyleInfo

        ' The column count comes from ObjSpdColMax, so every ObjSpd index is a valid column, and
        ' RowCount 0 empties the grid before any search.
        FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax ' ColumnMax
        FpSpread1.ActiveSheet.RowCount = 0

        ' Width 0 hides the select column without removing it, so all later column indexes keep
        ' their meaning.
        If ObjBlnSelectBtnView = True Then
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, 50)         '(選択ボタン)
        Else
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, 0)         '(選択ボタン)
        End If

        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinDay, 80)          '入金日
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlcNo, 30)              '枝
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinGaku, 75)         '入金額
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NyukinKbnV, 75)         '入金区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.JishaFutanKin, 75)      '調整額
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.JishaFutanKbnV, 75)     '調整額事由
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalKin, 75)           '合計額

        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustomerCd, 50)         '客CD
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerName, 150)       '顧客名
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustoemrAddress, 250)   '所在地
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TelNo, 80)              '電話
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Tel_CellNo, 80)         '携帯TEL
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KasanFlg, 50)           '加算

        ' The three name parts are kept in zero-width columns so that P_MakeTmpRptUrikakeLine can
        ' read them separately from the combined name shown.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerNameOnly, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerNameGrp, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerNameStaff, 0)

        ' 代替色の指定
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        ' ColumnHeader AutoTextをユーザー設定に
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank

        'ヘッダー項目名設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyukinDay).Text = "入金日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BlcNo).Text = "枝"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyukinGaku).Text = "入金額"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NyukinKbnV).Text = "入金区分"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.JishaFutanKin).Text = "調整額"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.JishaFutanKbnV).Text = "調整事由"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TotalKin).Text = "合計額"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CustomerCd).Text = "客CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerName).Text = "顧客名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CustoemrAddress).Text = "所在地"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TelNo).Text = "電話"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Tel_CellNo).Text = "携帯TEL"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KasanFlg).Text = "加算"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerNameOnly).Text = ""
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerNameGrp).Text = ""
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerNameStaff).Text = ""

        Dim i As Integer
        '.Cellのプロパティ設定

        Dim nsTextS As New NamedStyle("StyleData")      '使用するスタイルもデフォルトは普通と同じだが
        nsTextS.Font = New Font("ＭＳ Ｐゴシック", 9)   '　デフォルトフォントサイズを小さくする
        nsTextS.Parent = "DataAreaDefault"              'Excelと同じ
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(nsTextS)
        styleCost = FpSpread1.ActiveSheet.GetStyleInfo(-1, ObjSpd.Sel_Btn)
        styleCost.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, ObjSpd.Sel_Btn, styleCost)

        'フォームの行のヘッダーの表示をオフにします
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' ボタンの設定()
        btncell = New ButtonCellType
        ' TextDown is the caption shown while the button is held down.
        btncell.Text = "選択"
        btncell.TextDown = "選択!"

        '最初の列のセルタイプをボタンにする
        FpSpread1.ActiveSheet.Columns(ObjSpd.Sel_Btn).CellType = btncell

        'テキストセルタイプを作成
        Dim textCT1 As New TextCellType
        '複数行テキストのＯンオフ指定
        textCT1.Multiline = False
        'ワードラップのＯンオフ指定
        textCT1.WordWrap = False
        '読み込み専用セルのＯンオフ指定
        textCT1.ReadOnly = True

        'ソートのありなしのフラグ設定不要 初期値でソート有り
        '数値セルタイプを作成
        Dim numCt3 As New NumberCellType             '金額
        '静的テキストにする
        numCt3.Static = True
        'ワードラップのＯフ指定
        numCt3.WordWrap = False
        '読み込み専用セルの指定
        numCt3.ReadOnly = True
        '表示桁数
        numCt3.DecimalPlaces = 0
        '負の場合に文字色を変わる
        numCt3.NegativeRed = True
        'セパレータ文字列の設定
        numCt3.Separator = ","
        'セパレータで区切るための記号
        numCt3.ShowSeparator = True

        '静的テキストにする
        Dim numCt4 As New NumberCellType             '客CD
        ' Used by the branch number and customer code: the same static, read-only number display
        ' but without separators, so a code such as 12345 is not shown as 12,345.
        numCt4.Static = True
        'ワードラップのＯフ指定
        numCt4.WordWrap = False
        '読み込み専用セルの指定
        numCt4.ReadOnly = True
        '表示桁数
        numCt4.DecimalPlaces = 0
        '負の場合に文字色を変わる
        numCt4.NegativeRed = True
        'セパレータで区切るための記号
        numCt4.ShowSeparator = False


        ' The cell type and alignment are set for every column except the select column, which
        ' keeps the button type assigned above.
        For i = ObjSpd.NyukinDay To ObjSpd.CutomerNameStaff
            Select Case i
                Case ObjSpd.BlcNo, ObjSpd.CustomerCd
                    FpSpread1.ActiveSheet.Columns(i).CellType = numCt4
                Case ObjSpd.NyukinGaku, ObjSpd.JishaFutanKin, ObjSpd.TotalKin
                    FpSpread1.ActiveSheet.Columns(i).CellType = numCt3
                Case Else
                    FpSpread1.ActiveSheet.Columns(i).CellType = textCT1
            End Select

            Select Case i
                Case ObjSpd.BlcNo, ObjSpd.NyukinGaku, ObjSpd.JishaFutanKin, ObjSpd.TotalKin, ObjSpd.CustomerCd
                    ' 列のテキストの配置を設定します。
                    FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Right
                Case ObjSpd.NyukinDay, ObjSpd.NyukinKbnV, ObjSpd.JishaFutanKbnV, ObjSpd.KasanFlg
                    FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(i).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select

            '幅０の項目は表示しない
            If FpSpread1.ActiveSheet.Columns(i).Width = 0 Then
                FpSpread1.ActiveSheet.Columns(i).Visible = False
            End If

            '並べ替えリセット
            FpSpread1.ActiveSheet.Columns(i).AllowAutoSort = True
        Next

        ' The renderers and borders are kept in fields. The column header gets a vertical
        ' gradient, while the row header and the sheet corner get horizontal gradients.
        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New GridLine(GridLineType.None)

        ' The first three columns (select, payment date and branch number) stay in place while the
        ' grid scrolls sideways.
        FpSpread1.ActiveSheet.FrozenColumnCount = 3

        ' スプレッドシートの表示制御
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        ' すべての列伸縮を許可
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        ' すべての行伸縮を禁止
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False

    End Sub

    '**************************************************************************
    ' 機能：画面クリア
    ' 引数：無し
    ' 戻値：無し
    ' 機能説明：項目のクリアを行います。
    '**************************************************************************
    Private Sub S_FormClear()
        ' Resets each combo to entries 1 to 3 and empties the keywords. The start date becomes
        ' today and the end date one month earlier; P_DataCheck swaps that reversed range before
        ' the next search, so F1 right after a clear searches the past month.
        Dim KeyCd As Integer

        '条件エリアコントロール初期設定

        For KeyCd = 0 To UBound(ObjCmbSel, 1)
            ObjCmbSel(KeyCd).SelectedIndex = KeyCd + 1
        Next

        For KeyCd = 0 To UBound(ObjTxtSel, 1)
            ObjTxtSel(KeyCd).Text = ""
        Next

        ObjCmbSel(0).SelectedIndex = 1
        ObjCmbSel(1).SelectedIndex = 2
        ObjCmbSel(2).SelectedIndex = 3

        txtDateSta.Text = P_GetDayOfNow(0)
        txtDateEnd.Text = P_GetDateAddMonth(-1, txtDateSta.Text)

        ' Only the info line with count and totals is blanked here; the grid keeps its rows until
        ' the next search.
        lblInfo.Text = ""
    End Sub

    '**************************************************************************
    ' 機能：データチェック
    ' 引数：無し
    ' 戻値：True:チェックOK  False:チェックNG
    ' 機能説明：データのチェック処理を行います。
    '**************************************************************************
    Private Function P_DataCheck() As Boolean
        Dim I As Integer
        Dim SwkDate As String
        Dim rtn As Boolean

        rtn = False

        For I = 0 To ObjCmbSel.Length - 1
            If ObjCmbSel(I).SelectedIndex <> 0 And Trim(ObjTxtSel(I).Text & Space(1)) <> "" Then   'キーワードが空の欄は条件にならない（P_FormSet と同じ）
                ' Only the numeric fields are checked; the text fields accept any keyword. Values
                ' are tested after Trim, so " 123 " passes as customer code 123.
                Select Case P_GetTextFrmComboBox(ObjCmbSel(I).Text & "")
                    Case "顧客CD"
                        If IsNumeric(Trim(ObjTxtSel(I).Text & Space(1))) = False Then
                            Call S_MsgBox("顧客コード で抽出する場合は 半角数値 を設定して下さい。", "S", 1)
                            ObjTxtSel(I).Focus()
                            Exit Function
                        End If
                    Case "顧客名"
                    Case "顧客カナ"
                    Case "所在地"
                    Case "電話番号"
                    Case "携帯番号"
                    Case "入金額"
                        If IsNumeric(Trim(ObjTxtSel(I).Text & Space(1))) = False Then
                            Call S_MsgBox("入金額 で抽出する場合は 半角数値 を設定して下さい。", "S", 1)
                            ObjTxtSel(I).Focus()
                            Exit Function
                        End If
                    Case "調整額"
                        If IsNumeric(Trim(ObjTxtSel(I).Text & Space(1))) = False Then
                            Call S_MsgBox("調整額 で抽出する場合は 半角数値 を設定して下さい。", "S", 1)
                            ObjTxtSel(I).Focus()
                            Exit Function
                        End If
                    Case "合計額"
                        If IsNumeric(Trim(ObjTxtSel(I).Text & Space(1))) = False Then
                            Call S_MsgBox("合計額 で抽出する場合は 半角数値 を設定して下さい。", "S", 1)
                            ObjTxtSel(I).Focus()
                            Exit Function
                        End If
                End Select

            End If
        Next

        ' An empty date is allowed and leaves that end of the range open; a non-empty value must
        ' parse as a date.
        If Trim(txtDateSta.Text & "") <> "" Then
            If IsDate(Trim(txtDateSta.Text & "")) = False Then
                Call S_MsgBox("日付を設定して下さい。", "S", 1)
                txtDateSta.Focus()
                Exit Function
            End If
        End If

        If Trim(txtDateEnd.Text & "") <> "" Then
            If IsDate(Trim(txtDateEnd.Text & "")) = False Then
                Call S_MsgBox("日付を設定して下さい。", "S", 1)
                txtDateEnd.Focus()
                Exit Function
            End If
        End If

        If Trim(txtDateSta.Text & "") <> "" And Trim(txtDateEnd.Text & "") <> "" Then
            ' The two dates are compared in their P_DateFormat2 mode 201 form. A reversed range is
            ' swapped in the boxes instead of being rejected, so the search always runs from the
            ' earlier date to the later one.
            If P_DateFormat2(Trim(txtDateSta.Text & ""), 201) > P_DateFormat2(Trim(txtDateEnd.Text & ""), 201) Then
                SwkDate = Trim(txtDateSta.Text & "")
                txtDateSta.Text = Trim(txtDateEnd.Text & "")
                txtDateEnd.Text = SwkDate

            End If

        End If

        rtn = True

        Return rtn

    End Function

    '**************************************************************************
    ' 機能：Spreadテーブルデータセット
    ' 引数：無し
    ' 戻値：True:テーブルセットＯＫ  False:テーブルセットＮＧ
    ' 機能説明：テーブルへデータの取り込みを行う。
    '　連結テキスト　PubStrArg0に設定済み条件文を作成する、表示出力時条件出力のため
    '**************************************************************************
    Private Function P_FormSet() As Boolean
        Dim Runsql As String
        Dim SelectSql As String
        Dim FromSql As String
        Dim WhereSql As String
        Dim OrderSql As String
        Dim MyCommand As OleDbCommand
        Dim MyReader As OleDbDataReader
        Dim ReCnt As Integer
        Dim MaxCnt As Integer
        Dim NyukinGokei As Double
        Dim JishaFutanKinGokei As Double
        Dim TotalKinGokei As Double
        Dim KeyCd As Integer
        Dim CmbText As String
        Dim StrWork As String
        Dim TargetDataNyukin As String
        Dim SqlParams As New List(Of Object)

        P_FormSet = False

        lblInfo.Text = ""

        '一括請求入金テーブルの選択
        '-----------
        If PubIntProductOfKind = 2 Then                                     ' 18/04/10
            TargetDataNyukin = "TblDtUrikakeNyukinHan"
        Else
            TargetDataNyukin = "TblDtUrikakeNyukinCP8"
        End If
        '-----------
        SelectSql = "SELECT "

        SelectSql = SelectSql & TargetDataNyukin & ".*, "

        SelectSql = SelectSql & "TblMfCustomer.CutomerName, "
        SelectSql = SelectSql & "TblMfCustomer.CustomerGroupName, "
        SelectSql = SelectSql & "TblMfCustomer.CustomerStaffName, "
        SelectSql = SelectSql & "TblMfCustomer.CityCd, "
        SelectSql = SelectSql & "TblMfCustomer.PostNo, "
        SelectSql = SelectSql & "TblMfCustomer.ChoikiName,"
        SelectSql = SelectSql & "TblMfCustomer.Banchi, "
        SelectSql = SelectSql & "TblMfCustomer.BuillName, "
        SelectSql = SelectSql & "TblMfCustomer.RoomNo, "
        SelectSql = SelectSql & "TblMfCustomer.TelNo, "
        SelectSql = SelectSql & "TblMfCustomer.Tel_FaxNo, "
        SelectSql = SelectSql & "TblMfCustomer.Tel_CellNo "

        ' The LEFT JOIN keeps payment rows that have no matching customer. Their customer columns
        ' come back empty, so a keyword condition on a customer column cannot match them.
        FromSql = " " & TargetDataNyukin & " LEFT JOIN TblMfCustomer"
        FromSql = FromSql & " ON " & TargetDataNyukin & ".CustomerCd = TblMfCustomer.CustomerCd "


        ' Rows whose DeleteFlg is not '0' are never listed, and every later condition is appended
        ' with AND.
        WhereSql = "WHERE (" & TargetDataNyukin & ".DeleteFlg='0')"

        ' PubStrArg0 is rebuilt on each search as a tab-separated, readable list of the active
        ' conditions.
        PubStrArg0 = ""

        For KeyCd = 0 To ObjCmbSel.Length - 1
            ' Index 0 and empty keywords add no condition. The numeric fields also add no SQL when
            ' the keyword is not numeric.
            If ObjCmbSel(KeyCd).SelectedIndex <> 0 Then
                StrWork = ObjCmbSel(KeyCd).Text
                CmbText = P_GetTextFrmComboBox(StrWork)
                ObjCmbSel(KeyCd).Text = StrWork
                If Trim(ObjTxtSel(KeyCd).Text & Space(1)) <> "" Then
                    Select Case CmbText
                        Case "顧客CD"
                            If IsNumeric(Trim(ObjTxtSel(KeyCd).Text & Space(1))) = True Then
                                ' Values go in as positional ? parameters, so SqlParams must
                                ' receive them in the same order as the placeholders in WhereSql;
                                ' the count query reuses both lists unchanged.
                                WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".CustomerCd=?)"
                                SqlParams.Add(CDbl(Trim(ObjTxtSel(KeyCd).Text & Space(1))))
                                PubStrArg0 = PubStrArg0 & "顧客CD=" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                            End If

                        Case "顧客名"
                            ' The three name columns are joined with & before matching, so the
                            ' keyword may fall in any part or across the boundary of two parts.
                            WhereSql = WhereSql & " AND (TblMfCustomer.CutomerName & TblMfCustomer.CustomerGroupName & TblMfCustomer.CustomerStaffName Like ?)"  ' V6.21
                            ' The keyword is wrapped in % wildcards; 山 becomes %山% and matches
                            ' anywhere in the joined name.
                            SqlParams.Add("%" & Trim(ObjTxtSel(KeyCd).Text & Space(1)) & "%")
                            PubStrArg0 = PubStrArg0 & "顧客名：" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                        Case "顧客カナ"
                            WhereSql = WhereSql & " AND (TblMfCustomer.CustomerKana Like ?)"
                            SqlParams.Add("%" & Trim(ObjTxtSel(KeyCd).Text & Space(1)) & "%")
                            PubStrArg0 = PubStrArg0 & "顧客カナ：" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                        Case "所在地"
                            ' 2010/06/23 所在地に部屋番号を追加
                            WhereSql = WhereSql & " AND (TblMfCustomer.PostNo & TblMfCustomer.PrefName & TblMfCustomer.CityName & TblMfCustomer.ChoikiName & TblMfCustomer.Banchi & TblMfCustomer.BuillName" & _
                                                       " & TblMfCustomer.RoomNo" & _
                                                       " Like ?)"
                            SqlParams.Add("%" & Trim(ObjTxtSel(KeyCd).Text & Space(1)) & "%")
                            PubStrArg0 = PubStrArg0 & "所在地：" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                        Case "電話番号"
                            WhereSql = WhereSql & " AND (TblMfCustomer.TelNo Like ?)"
                            SqlParams.Add("%" & Trim(ObjTxtSel(KeyCd).Text & Space(1)) & "%")
                            PubStrArg0 = PubStrArg0 & "電話番号：" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                        Case "携帯番号"
                            WhereSql = WhereSql & " AND (TblMfCustomer.Tel_CellNo Like ?)"
                            SqlParams.Add("%" & Trim(ObjTxtSel(KeyCd).Text & Space(1)) & "%")
                            PubStrArg0 = PubStrArg0 & "携帯番号：" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                        Case "入金額"
                            If IsNumeric(Trim(ObjTxtSel(KeyCd).Text & Space(1))) = True Then
                                WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".NyukinGaku=?)"
                                SqlParams.Add(CDbl(Trim(ObjTxtSel(KeyCd).Text & Space(1))))
                                PubStrArg0 = PubStrArg0 & "入金額=" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                            End If
                        Case "調整額"
                            If IsNumeric(Trim(ObjTxtSel(KeyCd).Text & Space(1))) = True Then
                                WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".JishaFutanKin=?)"
                                SqlParams.Add(CDbl(Trim(ObjTxtSel(KeyCd).Text & Space(1))))
                            End If
                            PubStrArg0 = PubStrArg0 & "調整額=" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)
                        Case "合計額"
                            If IsNumeric(Trim(ObjTxtSel(KeyCd).Text & Space(1))) = True Then
                                WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".TotalKin=?)"
                                SqlParams.Add(CDbl(Trim(ObjTxtSel(KeyCd).Text & Space(1))))
                            End If
                            PubStrArg0 = PubStrArg0 & "合計額=" & Trim(ObjTxtSel(KeyCd).Text & "") & Chr(9)

                    End Select

                End If

            End If
        Next

        ' Rbtn3ALL adds no flag condition, so with it checked rows are listed whatever their
        ' KasanFlg.
        If Rbtn1MikasanOnly.Checked = True Then                 'Key.KasanFlg='0'
            WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".KasanFlg='0')"
            PubStrArg0 = PubStrArg0 & "未加算データだけ" & Chr(9)

        End If
        If Rbtn2KasanOnly.Checked = True Then                   'Key.KasanFlg='1'
            WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".KasanFlg='1')"
            PubStrArg0 = PubStrArg0 & "加算データだけ" & Chr(9)

        End If

        ' Both bounds are inclusive. The parameter uses the P_DateFormat2 mode 201 form, while the
        ' condition text uses mode 1.
        If Trim(txtDateSta.Text & "") <> "" Then
            WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".NyukinDay>=?)"
            SqlParams.Add(P_DateFormat2(Trim(txtDateSta.Text & ""), 201))
            PubStrArg0 = PubStrArg0 & "入金日自：" & P_DateFormat2(Trim(txtDateSta.Text & ""), 1) & Chr(9)
        End If
        If Trim(txtDateEnd.Text & "") <> "" Then
            WhereSql = WhereSql & " AND (" & TargetDataNyukin & ".NyukinDay<=?)"
            SqlParams.Add(P_DateFormat2(Trim(txtDateEnd.Text & ""), 201))
            PubStrArg0 = PubStrArg0 & "入金日至：" & P_DateFormat2(Trim(txtDateEnd.Text & ""), 1) & Chr(9)
        End If

        ' Newest payments come first, then rows are ordered by customer code within the same day.
        OrderSql = " ORDER BY " & TargetDataNyukin & ".NyukinDay DESC, TblMfCustomer.CustomerCd"

        Runsql = SelectSql & "FROM " & FromSql & WhereSql & OrderSql
        'レコード数を調べる
        '------------------
        MaxCnt = P_GetRecCountWithParams(FromSql, WhereSql, SqlParams)

        ' More than 500 rows asks first. Declining leaves the grid as it was and shows the count
        ' in lblInfo.
        If MaxCnt > 500 Then
            If P_MsgYorN("表示件数が " & MaxCnt & " 件あります。" & vbCrLf & "表示しますか？", 1, 1) = False Then
                lblInfo.Text = "表示件数=" & MaxCnt & "件" & " 表示中止しました"
                P_FormSet = True
                Exit Function
            End If
        End If
        NyukinGokei = 0
        JishaFutanKinGokei = 0
        TotalKinGokei = 0

        Try
            '処理を行う SqlCmd 作成
            MyCommand = New System.Data.OleDb.OleDbCommand(Runsql, PubCnDat)
            Call S_AddSqlParams(MyCommand, SqlParams)

            'データを取得して DataReader の MyReader を作成する
            MyReader = MyCommand.ExecuteReader()

            ReCnt = 0
            ' The grid is emptied and then grown by one row per record, so its row count always
            ' equals the number of records read.
            FpSpread1.ActiveSheet.RowCount = ReCnt

            While MyReader.Read()
                ReCnt = ReCnt + 1
                FpSpread1.Sheets(0).RowCount = ReCnt
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.NyukinDay).Value = P_DateFormatFrmYYYYMMDD(String.Concat(MyReader.Item("NyukinDay").ToString, ""))
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.BlcNo).Value = String.Concat(MyReader.Item("BlcNo").ToString, "")
                ' A null or non-numeric amount is written as 0. The totals below skip it, which
                ' gives the same sum.
                If IsNumeric(Trim(String.Concat(MyReader.Item("NyukinGaku").ToString, ""))) = True Then
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.NyukinGaku).Value = CDbl(Trim(String.Concat(MyReader.Item("NyukinGaku").ToString, "")))
                Else
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.NyukinGaku).Value = 0
                End If
                ' The payment-type name is derived from the YobiTxt2 column through
                ' P_TransComboConst_NyukinKbnOnlyN.
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.NyukinKbnV).Value = P_TransComboConst_NyukinKbnOnlyN(Trim(MyReader.Item("YobiTxt2").ToString & Space(1)))
                If IsNumeric(Trim(String.Concat(MyReader.Item("JishaFutanKin").ToString, ""))) = True Then
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.JishaFutanKin).Value = CDbl(Trim(String.Concat(MyReader.Item("JishaFutanKin").ToString, "")))
                Else
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.JishaFutanKin).Value = 0
                End If
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.JishaFutanKbnV).Value = P_TransComboConst_SonkinKbn(Trim(MyReader.Item("JishaFutanKbn").ToString & Space(1)))
                If IsNumeric(Trim(String.Concat(MyReader.Item("TotalKin").ToString, ""))) = True Then
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.TotalKin).Value = CDbl(Trim(String.Concat(MyReader.Item("TotalKin").ToString, "")))
                Else
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.TotalKin).Value = 0
                End If
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.CustomerCd).Value = String.Concat(MyReader.Item("CustomerCd").ToString, "")
                ' The visible name joins the customer, group and staff names; the separate parts
                ' go to the hidden columns further down.
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.CutomerName).Value = String.Concat(MyReader.Item("CutomerName").ToString, "", MyReader.Item("CustomerGroupName").ToString, "", MyReader.Item("CustomerStaffName").ToString, "")

                ' 2010/06/23 所在地に部屋番号を追加
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.CustoemrAddress).Value = String.Concat( _
                                                        P_GetPostNoFormat(String.Concat(MyReader.Item("PostNo").ToString, "")), _
                                                        P_GetTransCity(MyReader.Item("CityCd").ToString, 0), _
                                                        MyReader.Item("ChoikiName").ToString, _
                                                        MyReader.Item("Banchi").ToString, _
                                                        MyReader.Item("BuillName").ToString, _
                                                        MyReader.Item("RoomNo").ToString)

                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.TelNo).Value = String.Concat(MyReader.Item("TelNo").ToString, "")
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.Tel_CellNo).Value = String.Concat(MyReader.Item("Tel_CellNo").ToString, "")
                '加算済みフラグ
                If Trim(String.Concat(MyReader.Item("KasanFlg").ToString, "")) = "1" Then
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.KasanFlg).Value = "済"
                Else
                    FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.KasanFlg).Value = ""
                End If

                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.CutomerNameOnly).Value = String.Concat(MyReader.Item("CutomerName").ToString, "")
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.CutomerNameGrp).Value = String.Concat(MyReader.Item("CustomerGroupName").ToString, "")
                FpSpread1.ActiveSheet.Cells(ReCnt - 1, ObjSpd.CutomerNameStaff).Value = String.Concat(MyReader.Item("CustomerStaffName").ToString, "")

                If IsNumeric(Trim(String.Concat(MyReader.Item("NyukinGaku").ToString, ""))) = True Then
                    NyukinGokei = NyukinGokei + CDbl(Trim(String.Concat(MyReader.Item("NyukinGaku").ToString, "")))
                End If
                If IsNumeric(Trim(String.Concat(MyReader.Item("JishaFutanKin").ToString, ""))) = True Then
                    JishaFutanKinGokei = JishaFutanKinGokei + CDbl(Trim(String.Concat(MyReader.Item("JishaFutanKin").ToString, "")))
                End If
                If IsNumeric(Trim(String.Concat(MyReader.Item("TotalKin").ToString, ""))) = True Then
                    TotalKinGokei = TotalKinGokei + CDbl(Trim(String.Concat(MyReader.Item("TotalKin").ToString, "")))
                End If

            End While

            MyReader.Close()
            MyReader = Nothing

            ' Example: two rows with payments of 1,000 and 2,500 show 件数=2 and 入金計=3,500.
            lblInfo.Text = "件数=" & FpSpread1.ActiveSheet.RowCount & vbCrLf & _
                                "入金計=" & P_NumFormatVB(NyukinGokei.ToString, "#,##0") & Space(1) & _
                                "調整計=" & P_NumFormatVB(JishaFutanKinGokei.ToString, "#,##0") & Space(1) & _
                                "合計=" & P_NumFormatVB(TotalKinGokei.ToString, "#,##0")

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_FormSet strSql=" & Runsql, "S", 1)
            lblInfo.Text = ex.Message.ToString
        End Try

        P_FormSet = True
    End Function

    Private Function P_GetRecCountWithParams(ByVal InStrFrom As String, ByVal InStrWhere As String, ByVal InParams As IEnumerable(Of Object)) As Integer
        ' Counts with the same FROM and WHERE text as the list query. Any error returns 0, which
        ' the caller treats as a small result, so the size question is skipped.
        Dim cmdCnt As New OleDbCommand("SELECT COUNT(*) FROM " & InStrFrom & InStrWhere, PubCnDat)
        Try
            Call S_AddSqlParams(cmdCnt, InParams)
            Return CInt(cmdCnt.ExecuteScalar())
        Catch ex As Exception
            Return 0
        Finally
            cmdCnt.Dispose()
        End Try
    End Function

    Private Sub S_AddSqlParams(ByVal InCmd As OleDbCommand, ByVal InParams As IEnumerable(Of Object))
        For Each v As Object In InParams
            ' OleDb binds parameters by position, so the name ? does not matter and only the order
            ' of InParams does. Each value keeps its .NET type, so numeric conditions arrive as
            ' Double.
            InCmd.Parameters.AddWithValue("?", v)
        Next
    End Sub

    Private Sub S_Selected(ByVal InIntRow As Integer)
        ' Works only when selection is enabled. In mode 0 the row's customer code goes into
        ' PubStrSelectIndex2 before the form closes; other modes close without storing anything.
        If ObjBlnSelectBtnView = True AndAlso InIntRow >= 0 Then
            Select Case ObjIntMode
                Case 0
                    PubStrSelectIndex2 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CustomerCd).Value
            End Select

            Me.Close()
        End If
    End Sub

    '/**************************************************************************
    '// 機能   :CSV形式データ書式編集。テキストデータ出力
    '// 
    '// 引数   : InStrPutFileName As String     :出力ファイル名
    '// 　　　　 InIntMode as Integer　　　　　：0=既存ファイルの上書き確認あり
    '// 返り値 : Integer   　出力件数
    '// 機能説明
    '// 
    Private Function P_PutCsvData(ByVal InStrPutFileName As String, ByVal InIntMode As Integer) As Integer
        Dim rtn As Integer
        Dim RowW As Integer
        Dim ColW As Integer
        Dim Put_Line As String
        Dim objFileWriter As StreamWriter
        ' Twelve titles matching grid columns 1 to 12 (payment date to mobile number); the added
        ' flag and the hidden name columns are not exported.
        Dim strshishotitle As String = "入金日,枝番,入金額,入金区分,調整額,調整事由,合計額,顧客CD,顧客名,住所,電話番号,携帯電話"
        Dim PayTitle() As String
        Dim ki As Integer

        PayTitle = strshishotitle.Split(",")

        P_PutCsvData = 0
        rtn = 0
        ' Mode 0 asks before overwriting an existing file and returns 0 if declined; the F7 caller
        ' uses mode 1, which skips the question.
        If InIntMode = 0 Then
            If Dir(InStrPutFileName) <> "" Then             ' ファイルが存在したときの処理を記述します。
                If P_MsgYorN(InStrPutFileName & " は既に存在しています。" & vbCrLf & "上書きしてよろしいですか？", 0, 1) = False Then
                    Call S_MsgBox("処理を中止しました。", "I", 1)
                    Exit Function
                End If
            End If
        End If

        rtn = 0

        Try
            ' The file is rewritten, not appended, in the Unicode (UTF-16) encoding, and fields
            ' are separated by tab characters.
            objFileWriter = New StreamWriter(InStrPutFileName, False, System.Text.Encoding.GetEncoding("unicode"))

            Put_Line = ""

            '項目行出力
            '**********
            For ki = 0 To UBound(PayTitle, 1)
                If Put_Line = "" Then
                    Put_Line = P_GetForCsvSetStringTabSeparate(PayTitle(ki) & "")
                Else
                    Put_Line = Put_Line & Chr(9) & P_GetForCsvSetStringTabSeparate(PayTitle(ki) & "")
                End If
            Next
            objFileWriter.WriteLine(Put_Line)

            rtn = 0
            For RowW = 0 To FpSpread1.ActiveSheet.RowCount - 1
                Put_Line = ""
                ' Columns 1 to 12 are read by index, and each cell value passes through
                ' P_GetForCsvSetStringTabSeparate, the same as the titles.
                For ColW = 1 To 12
                    If Put_Line = "" Then
                        Put_Line = P_GetForCsvSetStringTabSeparate(FpSpread1.ActiveSheet.Cells(RowW, ColW).Value & "")
                    Else
                        Put_Line = Put_Line & Chr(9) & P_GetForCsvSetStringTabSeparate(FpSpread1.ActiveSheet.Cells(RowW, ColW).Value & "")
                    End If
                Next

                objFileWriter.WriteLine(Put_Line)
                ' rtn counts data rows only, not the title line; it becomes the return value and
                ' the count in the success message.
                rtn = rtn + 1

            Next

            objFileWriter.Close()

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_PutCsvData 1 " & My.Application.Info.AssemblyName & " " & Me.Name, "S", 1)
            Exit Function

        End Try
        If rtn > 0 Then Call S_MsgBox(InStrPutFileName & vbCrLf & "に " & rtn & " 件データを出力しました。", "I", 1)

        P_PutCsvData = rtn
    End Function

    '**************************************************************************
    '// 機能   : 一括請求入金テンポラリテーブル作成
    '// 
    '// 
    '// 返り値 : TRUE:作成成功  False:作成に失敗
    '// 備考   ：消費税対応 2014/03/10
    '**************************************************************************
    Private Function P_MakeTmpRptUrikakeLine() As Boolean
        Dim NyukinGokei As Double
        Dim JishaFutanKinGokei As Double
        Dim TotalKinGokei As Double
        Dim Cnt As Integer
        Dim rl As Integer
        Dim Index As Integer
        Dim BtnName As List(Of Object)
        Dim rtn As Boolean
        Dim strSql As New List(Of Object())
        Dim strInsert As String
        Dim UpdateTrans As System.Data.OleDb.OleDbTransaction
        Dim cmdUpd As OleDbCommand
        Dim ReTempNothingFlg As Boolean
        Dim StrErrWork As String
        Dim UpdCount As Integer
        Dim UpdateRecCount As Integer
        Dim Ret As String

        rtn = False
        ' If the TEMP1 database is not open, it is opened here, and ReTempNothingFlg records that
        ' it must be closed again after the inserts.
        If PubBlnOpenModeTemp1 = False Then
            ReTempNothingFlg = True
            If P_JetMdbOpenTempMdb1() = False Then
                StrErrWork = "データベースオープンエラー TEMP1" & vbCrLf & PubStrTmpFullName1
                Call S_MsgBox(StrErrWork, "S", 1)
                GoTo P_MakeTmpRptUrikakeLine_Exit
            End If

        End If
        Ret = "TmpMfCustomer"
        ' The table is emptied first, so the report shows only the current grid.
        If P_JetTempMdb1TableDelete(Ret) = False Then           'テーブルクリア
            Call S_MsgBox("TmpMfCustomer DELETE 失敗 処理を中止します。", "S", 1)
            GoTo P_MakeTmpRptUrikakeLine_Exit
        End If
        strInsert = "INSERT INTO TmpMfCustomer"                 'TmpMfCustomer
        strInsert = strInsert & " ("
        strInsert = strInsert & "PageID, "                      '21 PageID  番号
        strInsert = strInsert & "SortID, "                      '21 SortID  番号
        strInsert = strInsert & "StartID, "                     '21 StartID  番号
        strInsert = strInsert & "CustomerCD, "                  '21 CustomerCD  番号
        strInsert = strInsert & "PostNo, "                      '21 郵便番号  番号
        strInsert = strInsert & "Adress1, "                     '21 住所（上段）  文字列
        strInsert = strInsert & "Adress2, "                     '21 住所（中段）  文字列
        strInsert = strInsert & "Adress3, "                     '21 住所（下段）  文字列
        strInsert = strInsert & "Adress4, "                     '21 Adress4  文字列
        strInsert = strInsert & "Adress5, "                     '21 Adress5  文字列
        strInsert = strInsert & "CutomerName1, "                '21 顧客名1  文字列
        strInsert = strInsert & "CutomerName2, "                '21 顧客名2  文字列
        strInsert = strInsert & "CutomerName3, "                '21 顧客名3  文字列
        strInsert = strInsert & "CutomerName4, "                '21 CutomerName4  文字列
        strInsert = strInsert & "CutomerName5, "                '21 CutomerName5  文字列
        strInsert = strInsert & "FootNotes) "                   '21 備考  文字列
        ' There are 16 placeholders, and each row array built below must hold exactly 16 values in
        ' this column order.
        strInsert = strInsert & "values (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

        'データセット
        '------------------
        NyukinGokei = 0
        JishaFutanKinGokei = 0
        TotalKinGokei = 0
        UpdCount = 0

        ' For each grid row, PageID and SortID are the 1-based row number and StartID is the
        ' branch number. After the customer code, the payment date goes in PostNo, and the amounts
        ' and reasons go in Adress1 to Adress5.
        For rl = 0 To FpSpread1.ActiveSheet.RowCount - 1
            BtnName = New List(Of Object)
            BtnName.Add(rl + 1)                                 '1 添え字
            BtnName.Add(rl + 1)
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.BlcNo).Value & "")))
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.CustomerCd).Value & "")))

            ' A payment date that does not parse is stored as empty text instead of failing the
            ' insert.
            If IsDate(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.NyukinDay).Value & ""))) = True Then
                BtnName.Add(P_DateFormat2(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.NyukinDay).Value & "")), 1))
            Else
                BtnName.Add("")
            End If

            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.NyukinGaku).Value & ""))) = True Then
                ' Amounts are stored as text formatted with #,###, and the numeric value is added
                ' to the report totals at the same time.
                BtnName.Add(P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.NyukinGaku).Value & "")), "#,###"))
                NyukinGokei = NyukinGokei + CDbl(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.NyukinGaku).Value & "")))
            Else
                BtnName.Add("")
            End If
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.NyukinKbnV).Value & "")))
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.JishaFutanKin).Value & ""))) = True Then
                BtnName.Add(P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.JishaFutanKin).Value & "")), "#,###"))
                JishaFutanKinGokei = JishaFutanKinGokei + CDbl(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.JishaFutanKin).Value & "")))
            Else
                BtnName.Add("")
            End If
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.JishaFutanKbnV).Value & "")))
            If IsNumeric(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.TotalKin).Value & ""))) = True Then
                BtnName.Add(P_NumFormatVB(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.TotalKin).Value & "")), "#,###"))
                TotalKinGokei = TotalKinGokei + CDbl(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.TotalKin).Value & "")))
            Else
                BtnName.Add("")
            End If
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.CutomerNameOnly).Value & "")))
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.CutomerNameGrp).Value & "")))
            BtnName.Add(Trim(CStr(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.CutomerNameStaff).Value & "")))
            BtnName.Add("")
            BtnName.Add("")
            '加算済フラク
            If Trim(FpSpread1.ActiveSheet.Cells(rl, ObjSpd.KasanFlg).Value & "") = "" Then
                BtnName.Add("")
            Else
                BtnName.Add("*")
            End If

            UpdCount = UpdCount + 1
            strSql.Add(BtnName.ToArray())
        Next

        '合計行
        BtnName = New List(Of Object)
        BtnName.Add(0)
        BtnName.Add(0)
        BtnName.Add(0)
        BtnName.Add("")
        BtnName.Add("")
        BtnName.Add(P_NumFormatVB(NyukinGokei.ToString, "#,###"))          '入金計
        BtnName.Add("")
        BtnName.Add(P_NumFormatVB(JishaFutanKinGokei.ToString, "#,###"))   '調整計
        BtnName.Add("")
        BtnName.Add(P_NumFormatVB(TotalKinGokei.ToString, "#,###"))        '合計
        BtnName.Add("")
        BtnName.Add("")
        BtnName.Add("")
        BtnName.Add("")
        BtnName.Add("")
        BtnName.Add("")

        UpdCount = UpdCount + 1
        strSql.Add(BtnName.ToArray())

        ' All inserts run in one transaction on the TEMP1 connection, so after the earlier delete
        ' the table ends up either fully filled or empty.
        UpdateTrans = PubCnectTemp1.BeginTransaction(IsolationLevel.ReadCommitted)

        Cnt = 0
        UpdateRecCount = 0

        For Index = 0 To strSql.Count - 1
            ' A failing row is counted instead of stopping the loop, so every row is attempted
            ' before the decision below.
            Try
                ' Execute the INSERT.
                cmdUpd = New OleDbCommand(strInsert, PubCnectTemp1)
                cmdUpd.Transaction = UpdateTrans
                Call S_AddSqlParams(cmdUpd, strSql(Index))
                cmdUpd.ExecuteNonQuery()        '実行
                cmdUpd.Dispose()
                UpdateRecCount = UpdateRecCount + 1
            Catch ex As Exception
                cmdUpd.Dispose()
                Cnt = Cnt + 1
            End Try
        Next

        ' Any failed insert rolls back every row. Otherwise the transaction commits when at least
        ' one row went in, which the totals row ensures, and only then does the function return
        ' True.
        If Cnt > 0 Then
            UpdateTrans.Rollback()
            Call S_MsgBox("TmpMfCustomer INSERT 失敗 処理を中止します。", "S", 1)
        ElseIf UpdateRecCount > 0 Then
            UpdateTrans.Commit()
            rtn = True
        End If

        If ReTempNothingFlg = True Then S_JetMdbCloseTempMdb1()

P_MakeTmpRptUrikakeLine_Exit:

        Return rtn
    End Function

End Class
