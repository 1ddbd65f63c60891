' Shows a postal-code dictionary window. Picking a prefecture fills the city list, and picking a
' city (or pressing F1) queries the postal-code database into the grid. Choosing a grid row copies
' its values into shared public variables and closes the form. The job mode read from PubStrArg0
' decides the behaviour: mode 0 only browses; any other mode adds a select button column and F5;
' mode 2 hides the grid and search boxes and, on close, saves the chosen prefecture and city as
' defaults in Environ.ini. Load opens the database only if it is not already open, and FormClosed
' closes it only in that case.
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing

Public Class ComFrmPostLine

    ''' <summary>
    ''' Minimum form size, set in Load to 800 x 600 scaled by PubDblAdjustFactor and enforced in
    ''' Resize.
    ''' </summary>
    Dim IntMinWidth As Integer, IntMinHeigt As Integer
    ''' <summary>
    ''' Load sets this to the prefecture code minus one. ListBoxPref_SelectedIndexChanged then
    ''' overwrites it with the selected index plus one, so list position N holds prefecture code
    ''' N+1, and 0 means nothing is selected.
    ''' </summary>
    Dim IntOldPrefCd As Integer                                         '歴ﾑｰﾄﾞ前の都道府県ｺｰﾄﾞ
    ''' <summary>
    ''' Holds the first five characters of the selected city item read as a number, or 0 when the
    ''' first item is selected or nothing is; 0 means the whole prefecture is searched.
    ''' </summary>
    Dim IntOldCityCd As Integer                                         '歴ﾑｰﾄﾞ前の市区町村ｺｰﾄﾞ
    ''' <summary>
    ''' True only when this form opened the postal-code database itself, so FormClosed does not
    ''' close a connection that the caller still uses.
    ''' </summary>
    Dim ObjBlnMyOpenPostNoMdb As Boolean
    ''' <summary>
    ''' 0 = browse only, 1 = select a row, 2 = choose the default prefecture and city; it is read
    ''' once in Load.
    ''' </summary>
    Dim ObjIntJobMode As Integer

    ''' <summary>
    ''' In the selecting modes, focus goes to the grid's first cell each time the form is activated.
    ''' In those modes that cell is in the button column, so Enter can pick the row at once.
    ''' </summary>
    Private Sub ComFrmPostLine_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated   ''2010 02 22
        If ObjIntJobMode = 0 Then Exit Sub
        If DataGridPostNo.RowCount > 0 Then
            DataGridPostNo.Focus()
            DataGridPostNo.CurrentCell = DataGridPostNo(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Only mode 2 with a loaded prefecture list saves defaults; every mode releases a database
    ''' connection that it opened itself, then disposes the form.
    ''' </summary>
    Private Sub ComFrmPostLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim StrKey As String

        If ObjIntJobMode = 2 AndAlso ListBoxPref.Items.Count > 0 Then

            '初期都道府県ｺｰﾄﾞをKeyにINIファイルに保存する
            If ListBoxPref.SelectedIndex >= 0 Then
                ' The saved key is the list position plus one, the same mapping Load reverses with
                ' SelectedIndex = code - 1; for example, index 12 is stored as "13".
                StrKey = ListBoxPref.SelectedIndex.ToString
                If IsNumeric(StrKey & "") Then
                    StrKey = CStr(CInt(StrKey) + 1)
                Else
                    StrKey = "1"
                End If
            Else
                ' With no prefecture selected, prefecture 1 is stored.
                StrKey = "1"
            End If
            ' Also copied into PubCnDefaultPrefCd, so a later open in the same session uses the
            ' new default without reading the INI file again.
            ComMjAPI.P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P5", StrKey)
            PubCnDefaultPrefCd = StrKey

            '初期市区町村ｺｰﾄﾞをKeyにINIファイルに保存する
            If ListBoxCity.SelectedIndex >= 0 Then
                ' The city code is the first five characters of the item text. An item whose
                ' prefix is not numeric stores "0", and Load then skips the city lookup.
                StrKey = MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5)
                If IsNumeric(StrKey & "") = False Then
                    StrKey = "0"
                End If
            Else
                StrKey = "0"
            End If
            ComMjAPI.P_IniWrite(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P6", StrKey)
            PubCnIntDefaultCityCd = StrKey
        End If

        ' Closes the database only if Load opened it here, before the form is disposed.
        If ObjBlnMyOpenPostNoMdb = True Then ComMjOLE.S_JetMdbClosePostNoMdb()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' KeyPreview (set in Load) lets the form see keys before its controls do.
    ''' </summary>
    Private Sub ComFrmPostLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        With e
            Dim shtKeyCode As Short = CShort(.KeyCode)
            ' Modifier bits live above the low 16 bits of KeyData, so this value is non-zero for
            ' any held Shift, Ctrl or Alt. For example, Shift+F1 gives 1 and Ctrl+F1 gives 2, so
            ' function keys act only when pressed alone.
            Dim shtShiftKey As Short = CShort(e.KeyData \ &H10000)
            Dim shtCtrlKey As Short
            If e.Modifiers = Keys.Control Then shtCtrlKey = 1 Else shtCtrlKey = 0

            '//*****************************************
            '//　ファンクションキー処理
            '//*****************************************
            If shtCtrlKey = 0 And shtShiftKey = 0 Then
                Select Case shtKeyCode
                    ' Enter picks a row only in a selecting mode, with rows present, the grid
                    ' focused and the current cell in column 0, which is the button column in
                    ' those modes. Enter in the text boxes is instead turned into a focus move by
                    ' S_EnterKeyToNextControl.
                    Case Keys.Enter
                        If ObjIntJobMode = 0 Then Exit Sub
                        If DataGridPostNo.RowCount <= 0 Then Exit Sub               '2018/11/19 追加
                        If Me.ActiveControl.Name <> DataGridPostNo.Name Then Exit Sub
                        If DataGridPostNo.CurrentCell.RowIndex < 0 Then Exit Sub
                        If DataGridPostNo.CurrentCell.ColumnIndex <> 0 Then Exit Sub
                        Call P_Selected(DataGridPostNo.CurrentCell.RowIndex)        'Enter
                    Case Keys.F1
                        If CmdFkey1.Enabled = True Then Call CmdFkey_Click(CmdFkey1, e)    'F1
                    Case Keys.F2
                        If CmdFkey2.Enabled = True Then Call CmdFkey_Click(CmdFkey2, e)    'F2
                    Case Keys.F3
                        If CmdFkey3.Enabled = True Then Call CmdFkey_Click(CmdFkey3, e)    'F3
                    Case Keys.F4
                        If CmdFkey4.Enabled = True Then Call CmdFkey_Click(CmdFkey4, e)    'F4
                    Case Keys.F5
                        If CmdFkey5.Enabled = True Then Call CmdFkey_Click(CmdFkey5, e)    'F5
                    Case Keys.F6
                        If CmdFkey6.Enabled = True Then Call CmdFkey_Click(CmdFkey6, e)    'F6
                    Case Keys.F7
                        If CmdFkey7.Enabled = True Then Call CmdFkey_Click(CmdFkey7, e)    'F7
                    Case Keys.F8
                        If CmdFkey8.Enabled = True Then Call CmdFkey_Click(CmdFkey8, e)    'F8
                    Case Keys.F9
                        If CmdFkey9.Enabled = True Then Call CmdFkey_Click(CmdFkey9, e)    'F9
                    Case Keys.F10
                        If CmdFkey10.Enabled = True Then Call S_CmdF10KeyRun()    'F10
                    Case Keys.F11
                        If CmdFkey11.Enabled = True Then Call CmdFkey_Click(CmdFkey11, e)  'F11
                    Case Keys.F12
                        If CmdFkey12.Enabled = True Then Call CmdFkey_Click(CmdFkey12, e)  'F12
                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' Load sets the mode, opens the database if needed, lays out the controls and finally selects
    ''' a prefecture. That selection starts the chained list and grid refresh.
    ''' </summary>
    Private Sub ComFrmPostLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CntCtrl As Button() = Nothing
        Dim IntRet As Integer
        Dim IntPref_Cd As Integer
        Dim IntIndex As Short
        Dim StrMsg As String
        Dim StrKbn As String

        '基本設定        
        Me.KeyPreview = True                                                    'KeyPreview設定
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen  '画面中央表示
        ' Appending a space and trimming makes an empty argument an empty string, which is not
        ' numeric, so an empty or text argument gives mode 1. Only a numeric argument such as "0"
        ' or "2" is used, truncated by Int.
        If IsNumeric(Trim(PubStrArg0 & Space(1))) Then
            ObjIntJobMode = Int(PubStrArg0)                                     '0:通常(PubStrArg0="")、1:名称検索抽出なし(PubStrArg0="1")、2:初期都道府県市区町村指定(PubStrArg0="2")
        Else
            ObjIntJobMode = 1                                                   '2017/08/08 追加(PubStrArg0=文字で飛んできた場合故 1)
        End If

        '郵便番号辞書起動
        ObjBlnMyOpenPostNoMdb = False                                           '郵便番号DB Open区分

        ' A failed open shows an error and closes the form before any list is filled.
        If PubBlnOpenModePostNo = False Then
            If ComMjOLE.P_JetMdbOpenPostNoMDB() = False Then
                StrMsg = "POST NO デーベース OPEN エラー" & vbCrLf & "処理を中止します。"
                StrKbn = "S"
                ComMjMsgBox.S_MsgBox(StrMsg, StrKbn, 1)
                Me.Close()
                Exit Sub
            End If
            ObjBlnMyOpenPostNoMdb = True
        End If

        '初期設定
        IntMinWidth = CInt(800 * PubDblAdjustFactor)                            '最小フォーム幅
        IntMinHeigt = CInt(600 * PubDblAdjustFactor)                            '最小フォーム高さ
        Me.Width = IntMinWidth                                                  'フォーム幅設定
        Me.Height = IntMinHeigt                                                 'フォーム高さ設定

        ''コントロール配列へｾｯﾄ
        ReDim CntCtrl(11)
        CntCtrl(0) = CmdFkey1
        CntCtrl(1) = CmdFkey2
        CntCtrl(2) = CmdFkey3
        CntCtrl(3) = CmdFkey4
        CntCtrl(4) = CmdFkey5
        CntCtrl(5) = CmdFkey6
        CntCtrl(6) = CmdFkey7
        CntCtrl(7) = CmdFkey8
        CntCtrl(8) = CmdFkey9
        CntCtrl(9) = CmdFkey10
        CntCtrl(10) = CmdFkey11
        CntCtrl(11) = CmdFkey12
        ' Every caption is cleared first. CmdFkey_Click ignores buttons with empty text, so only
        ' the keys given a caption below do anything.
        For IntIndex = 0 To CntCtrl.Length - 1
            CntCtrl(IntIndex).Text = ""                                         'ボタンテキスト設定
            CntCtrl(IntIndex).TabStop = False                                   'タブストップ設定
        Next

        'FunctionKeyテキスト設定
        CmdFkey1.Text = "F1:表示"                                               'F1
        ' F5 (select) is captioned only in the selecting modes, which keeps P_Selected unreachable
        ' by F5 in mode 0.
        If ObjIntJobMode <> 0 Then CmdFkey5.Text = "F5:選択"                   'F5 2017/08/08        
        CmdFkey12.Text = "F12:戻る"                                             'F12 

        ' Mode 2 hides the grid and the search boxes and blanks F1 and F5, leaving only F12.
        ' ListBoxCity_SelectedIndexChanged also skips the query in this mode.
        If ObjIntJobMode = 2 Then

            Me.Text = MjComFileCtrl.P_GetVersion(0) & " 郵便番号辞書 初期都道府県市区町村 指定"
            lblTitle.Text = "初期都道府県" & vbCrLf & "市区町村 指定"
            lblSel_PostNo2.Text = "都道府県だけ指定する場合は市区町村の「指定無し」を選択して下さい。"

            lblSel_PostNo2.Left = 270 * PubDblAdjustFactor
            lblSel_PostNo2.Width = 500 * PubDblAdjustFactor
            lblSel_PostNo1.Visible = False
            lblSel_PostNo3.Visible = False
            txtSel_PostNo.Visible = False
            txtSel_Choiki.Visible = False
            DataGridPostNo.Visible = False
            CmdFkey1.Text = ""
            CmdFkey5.Text = "" 'F5

        Else

            'Version ﾀｲﾄﾙ表示
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " 郵便番号辞書一覧"

            lblTitle.Text = "郵便番号辞書一覧"
            ' The title shows the dictionary version read from PostNo.mdb and the folder it was
            ' loaded from.
            Me.Text = Me.Text & " (" & MjComTranslator.P_GetTransPostNoVersion(0, PubStrPostNoPath & "PostNo.mdb") & "版 場所:" & PubStrPostNoPath & ")"

            '明細項目初期設定を行う
            txtSel_PostNo.Text = MjComStringProc.P_GetPostNoFormat(PubStrPostNo)            '郵便番号初期設定

            'Get郵便番号の都道府県ｺｰﾄﾞ
            IntRet = MjComTranslator.P_GetTransPostNoPrefCity(txtSel_PostNo.Text, IntPref_Cd)
        End If

        ' These results are cleared after the incoming postal code has been copied into the search
        ' box. A caller that sees the form closed with F12 therefore gets empty values, and only
        ' P_Selected fills them.
        PubStrPostNo = ""
        PubStrResultPrefNm = ""
        PubStrResultCityNm = ""
        PubStrResultChoiki = ""
        PubStrCITY_CD = ""

        'リストボックス初期設定
        ComMjComboBox.P_SetListBox_Pref_FrmDB(ListBoxPref, 0)          '０の時全ての都道府県

        ' IntPref_Cd stays 0 in mode 2 and when the incoming postal code gives no prefecture, so
        ' the saved default is used. Setting SelectedIndex raises
        ' ListBoxPref_SelectedIndexChanged, which fills the cities and can query the grid, and
        ' then P_SearchCityCode selects the default city.
        If IntPref_Cd = 0 Then
            IntOldPrefCd = PubCnDefaultPrefCd - 1
            ListBoxPref.SelectedIndex = PubCnDefaultPrefCd - 1                          '都道府県リストボックス
            If PubCnIntDefaultCityCd <> 0 Then P_SearchCityCode(PubCnIntDefaultCityCd)
        Else
            IntOldPrefCd = IntPref_Cd - 1
            ListBoxPref.SelectedIndex = IntPref_Cd - 1                                      '都道府県リストボックス

        End If

    End Sub

    ''' <summary>
    ''' Lays out the controls from fixed offsets scaled by PubDblAdjustFactor. The twelve function
    ''' buttons share the panel width equally.
    ''' </summary>
    Private Sub ComFrmPostLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim CntCtrl As Button()                                 'CmdFunctionコントロール配列 
        Dim shtWidth As Integer

        'ボタンコントロールの高さ
        Dim shtHeight As Integer = 20 * PubDblAdjustFactor
        'ボタンコントロールの横間隔
        Dim shtLineSpacing As Integer = 5 * PubDblAdjustFactor
        'フレームの高さ
        Dim shtPnlHeight As Integer = 33 * PubDblAdjustFactor
        'フレームの横位置
        Dim shtPnlLeft As Integer = 2 * PubDblAdjustFactor
        'フォーム下端からのフレーム位置
        Dim shtPnlWidth As Integer = 75 * PubDblAdjustFactor

        Dim shtRight As Integer  'Me.Width右余白
        shtRight = 14 * PubDblAdjustFactor

        '最小サイズ制御
        If Me.Width < IntMinWidth Then
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If

        ListBoxPref.Top = 70 * PubDblAdjustFactor
        ListBoxPref.Left = 5 * PubDblAdjustFactor
        ' The lists and the grid keep a 150-unit margin for the title area and button panel; the
        ' grid also stretches to the right edge, leaving 325 units for the two lists.
        ListBoxPref.Height = Me.Height - 150 * PubDblAdjustFactor

        ListBoxCity.Top = 70 * PubDblAdjustFactor
        ListBoxCity.Left = 100 * PubDblAdjustFactor
        ListBoxCity.Height = Me.Height - 150 * PubDblAdjustFactor

        DataGridPostNo.Top = 70 * PubDblAdjustFactor
        DataGridPostNo.Left = 310 * PubDblAdjustFactor
        DataGridPostNo.Width = Me.Width - 325 * PubDblAdjustFactor
        DataGridPostNo.Height = Me.Height - 150 * PubDblAdjustFactor

        '画面下部　End
        '実行ボタン設定
        Panel1.Height = shtPnlHeight
        Panel1.Left = shtPnlLeft
        Panel1.Width = Me.Width - shtRight        '横幅
        ' shtPnlWidth, despite its name, is the panel's distance from the form's bottom edge.
        Panel1.Top = Me.Height - shtPnlWidth     'フレーム位置(縦)


        '基本Button設定
        Dim IntIndex2 As Integer

        'コントロール配列へｾｯﾄ
        ReDim CntCtrl(11)
        CntCtrl(0) = CmdFkey1
        CntCtrl(1) = CmdFkey2
        CntCtrl(2) = CmdFkey3
        CntCtrl(3) = CmdFkey4
        CntCtrl(4) = CmdFkey5
        CntCtrl(5) = CmdFkey6
        CntCtrl(6) = CmdFkey7
        CntCtrl(7) = CmdFkey8
        CntCtrl(8) = CmdFkey9
        CntCtrl(9) = CmdFkey10
        CntCtrl(10) = CmdFkey11
        CntCtrl(11) = CmdFkey12

        ' Thirteen gaps surround twelve buttons. Example at factor 1 and width 800: the panel is
        ' 786 wide, the gap is 5, and Int((786 - 65) / 12) = 60.
        shtWidth = Int((Panel1.Width - 13 * shtLineSpacing) / 12)


        CntCtrl(0).Left = shtLineSpacing
        CntCtrl(0).Top = shtLineSpacing
        CntCtrl(0).Width = shtWidth
        CntCtrl(0).Height = shtHeight
        CntCtrl(0).TabStop = False                               'タブストップ設定

        ' Each button is placed one width plus one gap right of the previous one; with the numbers
        ' above, the lefts are 5, 70, 135 and so on.
        For IntIndex2 = 0 To CntCtrl.Length - 2
            CntCtrl(IntIndex2 + 1).Left = CntCtrl(IntIndex2).Left + CntCtrl(IntIndex2).Width + shtLineSpacing
            CntCtrl(IntIndex2 + 1).Top = CntCtrl(IntIndex2).Top
            CntCtrl(IntIndex2 + 1).Width = CntCtrl(IntIndex2).Width
            CntCtrl(IntIndex2 + 1).Height = CntCtrl(IntIndex2).Height
        Next

    End Sub

    ''' <summary>
    ''' This handler serves both mouse clicks and the KeyDown function keys, which pass the
    ''' KeyEventArgs through as e. Buttons with no caption, hidden or disabled are ignored, except
    ''' F10, which then sends Escape.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, _
                    CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, _
                    CmdFkey11.Click, CmdFkey12.Click

        Dim IntCityCd As Integer
        Dim IntPrefCd As Integer
        Dim StrMsg As String
        Dim StrKbn As String

        With DirectCast(sender, Button)
            If .Text = "" Or .Visible = False Or .Enabled = False Then
                If DirectCast(sender, Button).Name = CmdFkey10.Name Then 'F10
                    On Error Resume Next
                    SendKeys.Send("{ESC}")
                    On Error GoTo 0
                End If
                Exit Sub
            End If

            Select Case DirectCast(sender, Button).Name
                Case CmdFkey1.Name
                    Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    ' With the first city item selected, or none, the query is by prefecture (list
                    ' position plus one, e.g. index 0 gives 1). Otherwise only the city code is
                    ' passed, since it already narrows the result.
                    If ListBoxCity.SelectedIndex <= 0 Then
                        IntCityCd = 0
                        IntPrefCd = ListBoxPref.SelectedIndex + 1
                    Else
                        IntCityCd = MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5)
                        IntPrefCd = 0
                    End If
                    If P_FormSet(IntPrefCd, IntCityCd) = False Then
                        StrMsg = "表示失敗"
                        StrKbn = "S"
                        ComMjMsgBox.S_MsgBox(StrMsg, StrKbn, 1)
                    End If
                    Cursor.Current = System.Windows.Forms.Cursors.Default
                Case CmdFkey5.Name 'F5 2017/08/08
                    ' Selects the current row only when the grid has rows; P_Selected itself
                    ' ignores negative row numbers.
                    If DataGridPostNo.RowCount > 0 Then '2018/11/19 追加
                        If DataGridPostNo.CurrentCell.RowIndex >= 0 Then Me.P_Selected(Me.DataGridPostNo.CurrentCell.RowIndex)   'Enter
                    End If
                Case CmdFkey12.Name : Call Me.Close() : Exit Sub                              'F12
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Only clicks in the column named "Button", which exists only in the selecting modes, pick a
    ''' row.
    ''' </summary>
    Private Sub DataGridPostNo_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPostNo.CellContentClick
        Dim StrW1(3) As String
        With CType(sender, DataGridView)
            If .Columns(e.ColumnIndex).Name = "Button" Then Call P_Selected(e.RowIndex) : Exit Sub
        End With
    End Sub

    Private Sub S_CmdF10KeyRun()

        With CmdFkey10
            If .Enabled = False Or .Visible = False Or Trim(.Text & "") = "" Then Exit Sub

        End With
    End Sub

    '**************************************************
    'Function   : キーコードセット処理
    'Argument   : ByVal msg   As System.Windows.Forms.Message
    '           : ByVal keyData As System.Windows.Forms.Keys
    '**************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                               ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Plain F10 is handled here and True is returned, so the form's default F10 handling does
        ' not run and KeyDown never sees it. Shift+F10 and other combinations have a different
        ' keyData and go to the base class.
        Select Case keyData
            Case Keys.F10

                S_CmdF10KeyRun()             'F10キー押下時処理
                Return True

            Case Else

                Return (MyBase.ProcessCmdKey(msg, keyData))

        End Select
    End Function

    ''' <summary>
    ''' Selecting all the text on entry makes typing replace the previous search value.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSel_PostNo.Enter, txtSel_Choiki.Enter
        Dim ObjSender As System.Windows.Forms.TextBox = DirectCast(sender, TextBox)
        '全ての文字を選択
        ObjSender.SelectAll()
    End Sub

    '**************************************************
    'Function   : Enter→Tab
    '**************************************************
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSel_PostNo.KeyPress, txtSel_Choiki.KeyPress
        ' Enter moves to the next tab-stop control, searching nested controls and wrapping around.
        ' Setting Handled stops the text box from processing the Enter character.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub ListBoxPref_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxPref.SelectedIndexChanged
        Dim IntRet As Integer
        ' A cleared selection (index -1) gives 0 and leaves the city list untouched.
        IntOldPrefCd = ListBoxPref.SelectedIndex + 1
        If IntOldPrefCd = 0 Then Exit Sub
        ' The city list is refilled for the new prefecture, and index 0 is selected. When this
        ' changes the selection, ListBoxCity_SelectedIndexChanged runs and refreshes the grid.
        IntRet = ComMjComboBox.P_SetListBox_City_FrmDB(ListBoxCity, IntOldPrefCd, 1)          '市区町村
        ListBoxCity.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Picks either a city filter or a whole-prefecture filter and refreshes the grid, except in
    ''' mode 2.
    ''' </summary>
    Private Sub ListBoxCity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBoxCity.SelectedIndexChanged
        Dim IntPrefCd As Integer
        Dim StrMsg As String
        Dim StrKbn As String

        '市区町村コードセット
        If ListBoxCity.SelectedIndex <= 0 Then
            IntOldCityCd = 0
        Else
            IntOldCityCd = MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5)
        End If

        '都道府県コードセット
        If IntOldCityCd = 0 Then
            ' This path reads the prefecture code from the first two characters of the item text,
            ' while F1 uses the list position plus one.
            IntPrefCd = MjComStringProc.P_GetStringLeft(ListBoxPref.Text, 2)                        '都道府県ｺｰﾄﾞ
        Else
            IntPrefCd = 0
        End If

        If ObjIntJobMode <> 2 Then

            If P_FormSet(IntPrefCd, IntOldCityCd) = False Then
                StrMsg = "表示失敗"
                StrKbn = "S"
                ComMjMsgBox.S_MsgBox(StrMsg, StrKbn, 1)
            End If
        End If
    End Sub

    '**************************************************
    'Function   : Code検索
    '**************************************************
    Private Function P_SearchCityCode(ByVal InIntCityCd As Integer) As Boolean
        ' Walks the city items by setting SelectedIndex on each one in turn. Each step raises
        ' ListBoxCity_SelectedIndexChanged, which runs a grid query outside mode 2. Example: code
        ' 1101 formats as "01101", which compares equal to CInt("01101") = 1101.
        Dim IntIndex As Integer
        Dim BlnRet As Boolean

        BlnRet = False
        For IntIndex = 0 To ListBoxCity.Items.Count - 1
            ListBoxCity.SelectedIndex = IntIndex
            If MjComStringProc.P_NumFormatVB(InIntCityCd, "00000") = CInt(MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5)) Then
                BlnRet = True
                Exit For
            End If
        Next
        ' With no match, the first item is selected again, so the search covers the whole
        ' prefecture.
        If BlnRet = False Then ListBoxCity.SelectedIndex = 0

        Return BlnRet
    End Function

    '**************************************************
    'Function   : 画面表示処理
    '**************************************************
    Private Function P_FormSet(ByVal InIntPrefCd As Integer, ByVal InIntCityCd As Integer) As Boolean
        Dim OleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim DataTable As System.Data.DataTable
        Dim StrSql As String
        Dim StrSql1 As String
        Dim StrSql2 As String
        Dim StrSql3 As String
        Dim ShtColCnt As Short
        Dim BlnRet As Boolean

        ' Rebuilds the grid from scratch on every call: columns are cleared and regenerated from
        ' the query result.
        BlnRet = False

        'DataGridの設定を行う
        DataGridPostNo.Columns.Clear()
        DataGridPostNo.AutoGenerateColumns = True
        DataGridPostNo.AllowUserToAddRows = False
        DataGridPostNo.MultiSelect = False

        StrSql = "SELECT "
        StrSql += "POST_NO.POST_NO, "
        StrSql += "POST_NO.CHOIKI_NM as 町域名, "
        StrSql += "POST_NO.CITY_NM as 郡市区町村, "
        StrSql += "POST_NO.PREF_NM as 都道府県名, "
        StrSql += "POST_NO.CITY_CD, "
        StrSql += "CITY.PREF_CD "
        StrSql1 = "FROM POST_NO "
        StrSql1 += "LEFT JOIN CITY"
        StrSql1 += " ON POST_NO.CITY_CD = CITY.CITY_CD "

        ' Rows whose joined city has prefecture 0 are excluded. A postal row with no matching city
        ' has a NULL PREF_CD, which also fails this test.
        StrSql2 = "WHERE (CITY.PREF_CD<>0)"
        ' A code of 0 adds no filter; callers pass either a prefecture or a city. Example:
        ' prefecture 13 and city 0 add " AND (CITY.PREF_CD=13)".
        If InIntPrefCd > 0 Then
            StrSql2 = StrSql2 & " AND (CITY.PREF_CD=" & InIntPrefCd & ")"
        End If
        If InIntCityCd > 0 Then
            StrSql2 = StrSql2 & " AND (POST_NO.CITY_CD=" & InIntCityCd & ")"
        End If
        If Trim(txtSel_PostNo.Text & Space(1)) <> "" Then
            txtSel_PostNo.Text = MjComStringProc.P_GetPostNoString(Trim(txtSel_PostNo.Text & Space(1)) & "")
            ' The search box is normalised by P_GetPostNoString and written back, then used as a
            ' prefix match with single quotes doubled. If it yields 100, rows whose POST_NO starts
            ' with 100 match.
            If txtSel_PostNo.Text <> "" Then StrSql2 = StrSql2 & " AND (POST_NO.POST_NO Like '" & Replace(txtSel_PostNo.Text, "'", "''") & "%')"
        End If
        If Trim(txtSel_Choiki.Text & Space(1)) <> "" Then
            ' The town name is a substring match, with the text prepared by P_GetForDbSetString.
            StrSql2 = StrSql2 & " AND (POST_NO.CHOIKI_NM Like '%" & MjComStringProc.P_GetForDbSetString(Trim(txtSel_Choiki.Text & Space(1))) & "%')"
        End If

        StrSql3 = " ORDER BY POST_NO.CITY_CD, POST_NO.CHOIKI_NM_KN, POST_NO.CHOIKI_NM, POST_NO.POST_NO"

        StrSql = StrSql & StrSql1 & StrSql2 & StrSql3
        ' The finished SQL is also kept in PubStrCtrl001.
        PubStrCtrl001 = StrSql

        ' The query runs on the shared connection PubCnectPostNo. Any failure in Fill or column
        ' setup is caught below, shown as a message, and returned as False, after which the
        ' callers show their own failure message.
        OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(StrSql, PubCnectPostNo)
        DataTable = New System.Data.DataTable
        Try
            OleDbDataAdapter.Fill(DataTable)
            DataGridPostNo.DataSource = DataTable

            '2017/08/08 Button追加
            If ObjIntJobMode = 0 Then
                DataGridPostNo.Columns(0).Width = 60 * PubDblAdjustFactor
                DataGridPostNo.Columns(1).Width = 200 * PubDblAdjustFactor
                DataGridPostNo.Columns(2).Width = 150 * PubDblAdjustFactor
                DataGridPostNo.Columns(3).Width = 100 * PubDblAdjustFactor
                DataGridPostNo.Columns(4).Width = DataGridPostNo.Columns(4).MinimumWidth   '0 (.NET raises a width below the minimum to it; Mono throws)
                DataGridPostNo.Columns(5).Width = DataGridPostNo.Columns(5).MinimumWidth   '0 (.NET raises a width below the minimum to it; Mono throws)
                DataGridPostNo.Columns(4).Visible = False
                DataGridPostNo.Columns(5).Visible = False

                For ShtColCnt = 0 To DataGridPostNo.ColumnCount - 1
                    DataGridPostNo.Columns(ShtColCnt).ReadOnly = True
                Next
                DataGridPostNo.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Else

                ' The selecting modes insert a button column at index 0, shifting every data
                ' column right by one. That is why P_Selected reads columns 1 to 5 and Enter
                ' requires column 0.
                Dim cb As New DataGridViewButtonColumn
                cb.Name = "Button"
                cb.HeaderText = "選択"
                cb.Text = "選択"
                cb.Width = 50 * PubDblAdjustFactor
                cb.UseColumnTextForButtonValue = True
                cb.DefaultCellStyle.BackColor = Color.LightGray
                DataGridPostNo.Columns.Insert(0, cb)

                DataGridPostNo.Columns(0).Width = 50 * PubDblAdjustFactor
                DataGridPostNo.Columns(1).Width = 60 * PubDblAdjustFactor
                DataGridPostNo.Columns(2).Width = 200 * PubDblAdjustFactor
                DataGridPostNo.Columns(3).Width = 150 * PubDblAdjustFactor
                DataGridPostNo.Columns(4).Width = 100 * PubDblAdjustFactor
                DataGridPostNo.Columns(5).Width = DataGridPostNo.Columns(5).MinimumWidth   '0 (.NET raises a width below the minimum to it; Mono throws)
                DataGridPostNo.Columns(6).Width = DataGridPostNo.Columns(6).MinimumWidth   '0 (.NET raises a width below the minimum to it; Mono throws)
                DataGridPostNo.Columns(5).Visible = False
                DataGridPostNo.Columns(6).Visible = False


                ' The loop starts at 1, so the button column is not made read-only.
                For ShtColCnt = 1 To DataGridPostNo.ColumnCount - 1
                    DataGridPostNo.Columns(ShtColCnt).ReadOnly = True
                Next

                DataGridPostNo.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

            ' With at least one row, the grid gets focus on its first cell so Enter or F5 can act
            ' immediately.
            If DataGridPostNo.RowCount > 0 Then
                DataGridPostNo.Focus()
                DataGridPostNo.CurrentCell = DataGridPostNo(0, 0)
            End If

            DataGridPostNo.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing    'ヘッダーテキスト表示可能
            DataGridPostNo.ColumnHeadersHeight = 25
            DataGridPostNo.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridPostNo.RowHeadersWidth = 30                         'ヘッダー項目（左の見出し行）の幅
            DataGridPostNo.RowHeadersVisible = False                    'ヘッダー項目（左の見出し行）の表示・非表示

            BlnRet = True

        Catch ex As Exception
            ' The message includes the full exception text and the method name.
            Dim StrMsg As String = ex.ToString & vbCrLf & "P_FormSet"
            ComMjMsgBox.S_MsgBox(StrMsg, "S", 1)
            BlnRet = False
        End Try
        Return BlnRet
    End Function

    ''' <summary>
    ''' Copies the postal code, town, city, prefecture and CITY_CD from columns 1 to 5 of the row
    ''' into the public result variables, then closes the form. Every caller requires a non-zero
    ''' mode, so the button column is always at 0; negative rows do nothing.
    ''' </summary>
    Private Function P_Selected(ByVal InRow As Integer) As Boolean
        If InRow >= 0 Then
            PubStrPostNo = DataGridPostNo.Item(1, InRow).Value.ToString
            PubStrResultChoiki = DataGridPostNo.Item(2, InRow).Value.ToString
            PubStrResultCityNm = DataGridPostNo.Item(3, InRow).Value.ToString
            PubStrResultPrefNm = DataGridPostNo.Item(4, InRow).Value.ToString
            PubStrCITY_CD = DataGridPostNo.Item(5, InRow).Value.ToString
            ' The special town entry 以下に掲載がない場合 is returned as an empty town name.
            If PubStrResultChoiki = "以下に掲載がない場合" Then PubStrResultChoiki = ""
            Me.Close()
        End If
    End Function

End Class
