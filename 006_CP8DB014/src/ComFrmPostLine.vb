' Shows a postal-code dictionary lookup. A prefecture list drives a city list, and each city
' choice (or F1) queries the POST_NO and CITY tables into a grid, narrowed further by the
' post-number and town-area text boxes. The mode comes from ComMjVariable.PubStrArg0 at Load: 0
' only browses, 1 lets the user pick a row, and 2 hides the grid and only records a default
' prefecture and city. Results go back to the caller through ComMjVariable, not through the form:
' Load clears the result fields, P_Selected fills them and closes, and FormClosed writes the
' mode-2 defaults to Environ.ini. The database connection is closed on exit only if Load opened
' it.
Option Strict Off
Option Explicit On

Public Class ComFrmPostLine

    ' フォーム最小幅
    Private IntMinWidth As Integer
    ''' <summary>
    ''' Minimum size, set in Load to 800 by 600 scaled by PubDblAdjustFactor; Resize snaps the form
    ''' back up to these values.
    ''' </summary>
    Private IntMinHeigt As Integer
    ''' <summary>
    ''' Reassigned on every prefecture selection change to SelectedIndex + 1, which is the
    ''' prefecture code passed to the city list loader.
    ''' </summary>
    Private IntOldPrefCd As Integer
    ''' <summary>
    ''' City code of the current city item, or 0 when the first item or nothing is selected, meaning
    ''' the whole prefecture.
    ''' </summary>
    Private IntOldCityCd As Integer

    Private ObjBlnMyOpenPostNoMdb As Boolean            ' True:画面でPOST_NO.mdbをオープンした
    Private ObjIntJobMode As Integer                    ' 0:参照のみ,1:選択実行.2:初期都道府県市区町村指定

    '******************************************************************************
    '       機能：フォームがアクティブになるとき発生
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ComFrmPostLine_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Reference mode has no selection action, so focus is left alone there.
        If ObjIntJobMode = 0 Then Exit Sub

        ' Putting focus and the current cell on the first row lets Enter or F5 select it at once.
        If DataGridPostNo.RowCount > 0 Then
            DataGridPostNo.Focus()

            DataGridPostNo.CurrentCell = DataGridPostNo.Item(0, 0)   ' 選択されているセルを変更する
        End If
    End Sub

    '******************************************************************************
    '       機能：フォームが閉じられたときに発生
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ComFrmPostLine_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dim StrSelCd As String
        ' Only mode 2 saves its choice, and an empty prefecture list leaves the saved defaults
        ' untouched.
        If ObjIntJobMode = 2 AndAlso ListBoxPref.Items.Count > 0 Then
            If ListBoxPref.SelectedIndex >= 0 Then
                ' The stored prefecture code is the 1-based list position, so SelectedIndex 12
                ' becomes "13". With no selection it falls back to "1".
                StrSelCd = ListBoxPref.SelectedIndex.ToString
                If Not IsNumeric(StrSelCd & "") Then
                    StrSelCd = "1"
                Else
                    StrSelCd = CStr(CInt(StrSelCd) + 1)
                End If
            Else
                StrSelCd = "1"
            End If
            ' Environ.ini書込【Ｎ０Ｐ５売上応答既定最初表示している都道府県区分】
            ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P5", StrSelCd)
            ' Updating the shared default as well as the ini file lets a later Load in the same
            ' session start from this choice.
            ComMjVariable.PubCnDefaultPrefCd = StrSelCd

            If ListBoxCity.SelectedIndex >= 0 Then
                ' The city code is the first five characters of the selected item's text. Text
                ' that is not numeric is saved as "0", meaning no city.
                StrSelCd = MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5)
                If Not IsNumeric(StrSelCd & "") Then
                    StrSelCd = "0"
                End If
            Else
                StrSelCd = "0"
            End If
            ' Environ.ini書込【Ｎ０Ｐ６売上応答既定最初表示している市区町村コード】
            ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P6", StrSelCd)
            ComMjVariable.PubCnIntDefaultCityCd = CInt(StrSelCd)
        End If

        ' The connection is closed only when this form opened it, so a connection opened by the
        ' caller stays open.
        If ObjBlnMyOpenPostNoMdb Then
            ComMjOLE.S_JetMdbClosePostNoMdb()             ' POST_NO.mdb クローズ
        End If
        ' The form is disposed right after closing, so callers must read results from
        ' ComMjVariable rather than from its controls.
        Dispose()
    End Sub

    '******************************************************************************
    '       機能：キーダウンで発生
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ComFrmPostLine_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Integer division by &H10000 keeps only the modifier bits of KeyData, so the result is
        ' nonzero for Shift (1), Control (2), Alt (4) or any mix. For example, Shift+F5 gives
        ' &H10074 \ &H10000 = 1.
        Dim shift As Integer = e.KeyData \ &H10000 ' SHIFT がおされているかの整数値取得
        ' KeyCode、Shiftともセット
        Dim shiftCtrl As Short
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            shiftCtrl = 1
        Else
            shiftCtrl = 0
        End If

        ' Only unmodified keys are handled; any modifier makes the whole handler skip.
        If (shiftCtrl = 0) And (shift = 0) Then

            Select Case KeyCode

                ' Enter selects a row only outside reference mode, only while the grid itself has
                ' focus, and only on column 0, which outside mode 0 is the inserted select-button
                ' column.
                Case System.Windows.Forms.Keys.Enter

                    If ObjIntJobMode = 0 Then Exit Sub

                    If DataGridPostNo.RowCount <= 0 Then Exit Sub

                    If Me.ActiveControl.Name <> DataGridPostNo.Name Then Exit Sub

                    If DataGridPostNo.CurrentCell.RowIndex < 0 Then Exit Sub

                    If DataGridPostNo.CurrentCell.ColumnIndex <> 0 Then Exit Sub

                    P_Selected(DataGridPostNo.CurrentCell.RowIndex)

                ' Each F-key runs the same handler as clicking its button, but only while the
                ' button is enabled. The click handler also ignores buttons without a caption.
                Case System.Windows.Forms.Keys.F1
                    If Me.CmdFkey1.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If
                Case System.Windows.Forms.Keys.F2
                    If Me.CmdFkey2.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If
                Case System.Windows.Forms.Keys.F3
                    If Me.CmdFkey3.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If
                Case System.Windows.Forms.Keys.F4
                    If Me.CmdFkey4.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If
                Case System.Windows.Forms.Keys.F5
                    If Me.CmdFkey5.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If
                Case System.Windows.Forms.Keys.F6
                    If Me.CmdFkey6.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If
                Case System.Windows.Forms.Keys.F7
                    If Me.CmdFkey7.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If
                Case System.Windows.Forms.Keys.F8
                    If Me.CmdFkey8.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If
                Case System.Windows.Forms.Keys.F9
                    If Me.CmdFkey9.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If
                ' ProcessCmdKey below consumes F10 before KeyDown is raised, so with that override
                ' in place this branch is not reached by F10.
                Case System.Windows.Forms.Keys.F10
                    If Me.CmdFkey10.Enabled = True Then
                        Call S_CmdF10KeyRun()
                    End If
                Case System.Windows.Forms.Keys.F11
                    If Me.CmdFkey11.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If
                Case System.Windows.Forms.Keys.F12
                    If Me.CmdFkey12.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If

            End Select
        End If
    End Sub

    '******************************************************************************
    '       機能：ロード時発生
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ComFrmPostLine_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim lngStartJOB_CODE As Integer
        Dim lngCount As Integer
        Dim intCount As Short
        Dim WwCmdFkey() As Button

        ' KeyPreview sends key presses to the form's KeyDown first, so F-keys and Enter work while
        ' a list, a text box or the grid has focus.
        Me.KeyPreview = True

        Me.StartPosition = FormStartPosition.CenterScreen

        ' フォームへの引数取得「0:参照のみ」「1:実行可能」「2:初期都道府県指定」
        If IsNumeric(Trim(ComMjVariable.PubStrArg0 & Space(1))) Then
            ObjIntJobMode = Int(ComMjVariable.PubStrArg0)
        Else
            ObjIntJobMode = 1
        End If

        ObjBlnMyOpenPostNoMdb = False
        ' The connection is opened here only when it is not already open, and the flag records
        ' ownership for FormClosed.
        If Not ComMjOLE.PubBlnOpenModePostNo Then
            If Not ComMjOLE.P_JetMdbOpenPostNoMDB() Then    ' PostNo.mdbオープン
                ComMjMsgBox.S_MsgBox("POST NO デーベース OPEN エラー" & vbCrLf & "処理を中止します。", "S", 1)
                ' If the open fails, the form closes at once and nothing else in Load runs.
                Me.Close()
                Exit Sub
            End If
            ObjBlnMyOpenPostNoMdb = True
        End If

        ' フォーム最小幅
        IntMinWidth = 800 * ComMjVariable.PubDblAdjustFactor
        IntMinHeigt = 600 * ComMjVariable.PubDblAdjustFactor
        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt

        WwCmdFkey = New Button() _
            {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6 _
            , CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        ' ＣｍｄＦキーのキャプションクリア
        For intCount = 0 To WwCmdFkey.Length - 1
            WwCmdFkey(intCount).Text = ""
            WwCmdFkey(intCount).TabStop = False
        Next

        CmdFkey1.Text = "F1:表示"
        ' F5 gets a caption only outside reference mode, so in mode 0 it does nothing.
        If ObjIntJobMode <> 0 Then CmdFkey5.Text = "F5:選択" ' F5:選択
        CmdFkey12.Text = "F12:戻る"
        ' Mode 2 hides the search fields and the grid and clears the F1 and F5 captions, leaving
        ' only the two lists and F12.
        If ObjIntJobMode = 2 Then
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " 郵便番号辞書 初期都道府県市区町村 指定"
            lblTitle.Text = "初期都道府県" & vbCrLf & "市区町村 指定"
            lblSel_PostNo2.Text = "都道府県だけ指定する場合は市区町村の「指定無し」を選択して下さい。"
            lblSel_PostNo2.Left = 270 * ComMjVariable.PubDblAdjustFactor
            lblSel_PostNo2.Width = 500 * ComMjVariable.PubDblAdjustFactor
            lblSel_PostNo1.Visible = False
            lblSel_PostNo3.Visible = False
            txtSel_PostNo.Visible = False
            txtSel_Choiki.Visible = False
            DataGridPostNo.Visible = False
            CmdFkey1.Text = ""
            CmdFkey5.Text = ""
        Else
            Me.Text = MjComFileCtrl.P_GetVersion(0) & " 郵便番号辞書一覧"
            lblTitle.Text = "郵便番号辞書一覧"
            Me.Text = Me.Text & " (" & MjComTranslator.P_GetTransPostNoVersion(0, ComMjVariable.PubStrPostNoPath & "PostNo.mdb") & "版 場所:" & ComMjVariable.PubStrPostNoPath & ")"
            ' The post number passed in by the caller pre-fills the search box before the shared
            ' field is cleared below.
            txtSel_PostNo.Text = MjComStringProc.P_GetPostNoFormat(ComMjVariable.PubStrPostNo)

            ' The post-number lookup may yield a prefecture code in lngStartJOB_CODE. It stays 0
            ' when nothing sets it, which is always the case in mode 2, where the lookup is
            ' skipped.
            lngCount = MjComTranslator.P_GetTransPostNoPrefCity(txtSel_PostNo.Text, lngStartJOB_CODE)
        End If

        ' Clearing the result fields means a caller that finds them empty after the form closes
        ' knows no row was selected.
        ComMjVariable.PubStrPostNo = ""                 ' 郵便番号
        ComMjVariable.PubStrResultPrefNm = ""           ' 選択した都道府県
        ComMjVariable.PubStrResultCityNm = ""           ' 選択した市区町村
        ComMjVariable.PubStrResultChoiki = ""           ' 選択した町域
        ComMjVariable.PubStrCITY_CD = ""                ' 選択した市区町村コード

        ComMjComboBox.P_SetListBox_Pref_FrmDB(ListBoxPref, 0)    ' 都道府県リストセット
        ' Setting SelectedIndex raises ListBoxPref_SelectedIndexChanged, which loads the cities
        ' and selects the first one; outside mode 2 that also fills the grid. For example, a
        ' default prefecture code of 13 selects index 12.
        If lngStartJOB_CODE = 0 Then
            IntOldPrefCd = ComMjVariable.PubCnDefaultPrefCd - 1
            ListBoxPref.SelectedIndex = ComMjVariable.PubCnDefaultPrefCd - 1
            ' A saved default city of 0 means prefecture only; otherwise the city list is walked
            ' to select that city.
            If ComMjVariable.PubCnIntDefaultCityCd <> 0 Then
                Call P_SearchCityCode(ComMjVariable.PubCnIntDefaultCityCd)
            End If
        Else
            ' A prefecture derived from the pre-filled post number overrides the saved default.
            IntOldPrefCd = lngStartJOB_CODE - 1
            ListBoxPref.SelectedIndex = lngStartJOB_CODE - 1
        End If

    End Sub

    '******************************************************************************
    '       機能：オブジェクト設定
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ComFrmPostLine_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim lngCmdHeight As Integer
        Dim lngPanelTopObaRight As Integer
        Dim lngCmdMargin As Integer
        Dim lngPanel1LeftObaRight As Integer
        Dim lngPanelTopObaBottom As Integer
        Dim lngI As Integer
        Dim lngCmdWidth As Integer
        Dim WwCmdFkey() As Button

        ' All offsets and sizes are design values scaled by PubDblAdjustFactor.
        lngCmdHeight = 20 * ComMjVariable.PubDblAdjustFactor
        lngCmdMargin = 5 * ComMjVariable.PubDblAdjustFactor
        lngPanelTopObaBottom = 33 * ComMjVariable.PubDblAdjustFactor
        lngPanel1LeftObaRight = 2 * ComMjVariable.PubDblAdjustFactor
        lngPanelTopObaRight = 75 * ComMjVariable.PubDblAdjustFactor
        lngCmdWidth = 14 * ComMjVariable.PubDblAdjustFactor

        ' The minimum size from Load is enforced first, so the controls below are laid out from
        ' the final size.
        If Me.Width < IntMinWidth Then
            Me.Width = IntMinWidth
        End If
        If Me.Height < IntMinHeigt Then
            Me.Height = IntMinHeigt
        End If

        ListBoxPref.Top = 70 * ComMjVariable.PubDblAdjustFactor
        ListBoxPref.Left = 5 * ComMjVariable.PubDblAdjustFactor
        ' The lists and the grid share the same top and stretch to the form height minus a fixed
        ' band for the function-key panel.
        ListBoxPref.Height = Me.Height - 150 * ComMjVariable.PubDblAdjustFactor

        ListBoxCity.Top = 70 * ComMjVariable.PubDblAdjustFactor
        ListBoxCity.Left = 100 * ComMjVariable.PubDblAdjustFactor
        ListBoxCity.Height = Me.Height - 150 * ComMjVariable.PubDblAdjustFactor

        DataGridPostNo.Top = 70 * ComMjVariable.PubDblAdjustFactor
        DataGridPostNo.Left = 310 * ComMjVariable.PubDblAdjustFactor
        DataGridPostNo.Width = Me.Width - 325 * ComMjVariable.PubDblAdjustFactor
        DataGridPostNo.Height = Me.Height - 150 * ComMjVariable.PubDblAdjustFactor

        Panel1.Height = lngPanelTopObaBottom
        Panel1.Left = lngPanel1LeftObaRight
        ' Here lngCmdWidth is a width allowance for the panel; it is reused below for the button
        ' width.
        Panel1.Width = (Me.Width - lngCmdWidth)
        Panel1.Top = (Me.Height - lngPanelTopObaRight)

        WwCmdFkey = New Button() _
            {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6 _
            , CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        ' Twelve buttons and thirteen margins (one before each button and one after the last)
        ' share the panel width. With factor 1 and form width 800, the panel is 786 wide and (786
        ' - 65) / 12 = 60.08, truncated to 60.
        lngCmdWidth = Int((Panel1.Width - (13 * lngCmdMargin)) / 12)
        WwCmdFkey(0).Left = lngCmdMargin
        WwCmdFkey(0).Top = lngCmdMargin
        WwCmdFkey(0).Width = lngCmdWidth
        WwCmdFkey(0).Height = lngCmdHeight
        WwCmdFkey(0).TabStop = False

        ' Each following button is placed one margin to the right of the previous one and copies
        ' its size.
        For lngI = 0 To WwCmdFkey.Length - 2
            WwCmdFkey(lngI + 1).Left = WwCmdFkey(lngI).Left + WwCmdFkey(lngI).Width + lngCmdMargin
            WwCmdFkey(lngI + 1).Top = WwCmdFkey(lngI).Top
            WwCmdFkey(lngI + 1).Width = WwCmdFkey(lngI).Width
            WwCmdFkey(lngI + 1).Height = WwCmdFkey(lngI).Height
        Next

    End Sub

    '******************************************************************************
    '       機能：ファンクションキークリック
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub CmdFkey_Click(sender As Object, e As EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click _
                            , CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim strCmdName As String
        Dim lngCityCd As Integer
        Dim lngPrefCd As Integer

        ' A blank, hidden or disabled button does nothing. For F10 an Escape key is sent instead,
        ' and any SendKeys error is suppressed.
        If ((CType(sender, Button).Text = "") Or CType(sender, Button).Visible = False Or CType(sender, Button).Enabled = False) Then
            If CType(sender, Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        Select Case CType(sender, Button).Name

            Case CmdFkey1.Name              ' 表示確認
                Cursor.Current = Cursors.WaitCursor

                ' When the first city item or no city is selected, the search is by prefecture
                ' code, which is the list position plus one. A specific city is searched by its
                ' code alone, since the city already fixes the prefecture.
                If ListBoxCity.SelectedIndex <= 0 Then
                    lngCityCd = 0
                    lngPrefCd = ListBoxPref.SelectedIndex + 1
                Else
                    lngCityCd = CType(MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5), Integer)
                    lngPrefCd = 0
                End If

                ' P_FormSet already reports exceptions itself; this adds a short failure message.
                If Not P_FormSet(lngPrefCd, lngCityCd) Then
                    ComMjMsgBox.S_MsgBox("表示失敗", "S", 1)
                End If

                Cursor.Current = Cursors.Default

            Case CmdFkey5.Name              ' 選択実行
                ' Selects the grid's current row, the same path used by Enter and by the button
                ' column.
                If DataGridPostNo.RowCount > 0 Then
                    If DataGridPostNo.CurrentCell.RowIndex >= 0 Then
                        P_Selected(DataGridPostNo.CurrentCell.RowIndex)
                    End If
                End If

            Case CmdFkey12.Name             ' 終了
                Me.Close()

        End Select

    End Sub

    '********************************************************************************
    '       機能：データグリッドのセルがクリックされた時に発生
    '       返り：なし
    '       備考：
    '********************************************************************************
    Private Sub DataGridPostNo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridPostNo.CellContentClick
        Dim WwWork(4 - 1) As String
        Dim DataGridView1 As System.Windows.Forms.DataGridView
        DataGridView1 = CType(sender, System.Windows.Forms.DataGridView)
        ' Only the select-button column triggers a selection, and that column exists only outside
        ' mode 0. P_Selected ignores a negative row.
        If (DataGridView1.Columns(e.ColumnIndex).Name = "Button") Then
            P_Selected(e.RowIndex)
        End If
    End Sub

    '********************************************************************************
    '       機能：F10:処理実行
    '       返り：なし
    '       備考：なし
    '********************************************************************************
    Private Sub S_CmdF10KeyRun()

        If Not (CmdFkey10.Enabled And CmdFkey10.Visible) Then Exit Sub
        If (Trim(CmdFkey10.Text & "") = "") Then Exit Sub


    End Sub

    '********************************************************************************
    '       機能：PROCESS CMD KEY
    '       返り：なし
    '       備考：なし
    '********************************************************************************
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Returning True marks F10 as processed, so the form's KeyDown never sees it.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    '********************************************************************************
    '       機能：ＴＥＸＴＢＯＸでのＥＮＴＥＲキー押下時に発生
    '       返り：なし
    '       備考：なし
    '********************************************************************************
    Private Sub S_EnterKeyToNextControl(sender As Object, e As KeyPressEventArgs) Handles txtSel_PostNo.KeyPress, txtSel_Choiki.KeyPress      ' ENTER KEYを TAB KEY に置き換え

        ' Enter in the search boxes moves focus forward in tab order, wrapping around, instead of
        ' being typed into the box.
        If e.KeyChar = vbCr Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If

    End Sub

    '********************************************************************************
    '         機能：ＴＥＸＴＢＯＸでの文字ＳＥＴ
    '         戻値：なし
    '       　備考：なし
    '********************************************************************************
    Private Sub S_SelectAllEnter(sender As Object, e As EventArgs) Handles txtSel_PostNo.Enter, txtSel_Choiki.Enter
        Dim WwCTLS As TextBox                   ' TEXT BOX
        WwCTLS = CType(sender, TextBox)
        ' Selecting all on entry makes new typing replace the previous search text.
        WwCTLS.SelectAll()                      ' 全部選択
    End Sub

    '******************************************************************************
    '       機能：選択の変更で発生
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ListBoxPref_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxPref.SelectedIndexChanged
        ' A cleared selection gives 0 and leaves the city list as it is.
        IntOldPrefCd = ListBoxPref.SelectedIndex + 1
        If IntOldPrefCd = 0 Then Exit Sub
        ' Reloading the cities and selecting the first item raises
        ' ListBoxCity_SelectedIndexChanged, which refreshes the grid outside mode 2.
        ComMjComboBox.P_SetListBox_City_FrmDB(ListBoxCity, IntOldPrefCd, 1)   ' 市区町村リストセット
        ListBoxCity.SelectedIndex = 0
    End Sub

    '******************************************************************************
    '       機能：選択の変更で発生
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Sub ListBoxCity_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxCity.SelectedIndexChanged
        Dim lngPrefCd As Integer

        ' Index 0 and no selection both mean the whole prefecture. Otherwise the city code is read
        ' from the first five characters of the item text, so text starting "13101" gives 13101.
        If ListBoxCity.SelectedIndex <= 0 Then
            IntOldCityCd = 0
        Else
            IntOldCityCd = CType(MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5), Integer)
        End If
        If IntOldCityCd = 0 Then
            ' Without a city, the prefecture code comes from the first two characters of the
            ' prefecture item text. With a city, the prefecture filter is dropped because the city
            ' code already fixes it.
            lngPrefCd = CType(MjComStringProc.P_GetStringLeft(ListBoxPref.Text, 2), Integer)
        Else
            lngPrefCd = 0
        End If
        ' Mode 2 only records choices, so no query is run.
        If ObjIntJobMode <> 2 Then
            If Not P_FormSet(lngPrefCd, IntOldCityCd) Then
                ComMjMsgBox.S_MsgBox("表示失敗", "S", 1)
            End If
        End If
    End Sub
    '******************************************************************************
    '       機能：cityコンボボックスで指定のcity_cdを検索する
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Function P_SearchCityCode(ByVal InIntCityCd As Integer) As Boolean
        Dim lngCnt As Integer
        Dim blnCheck As Boolean

        blnCheck = False
        ' Each assignment of SelectedIndex raises ListBoxCity_SelectedIndexChanged, so outside
        ' mode 2 the grid is queried again for every item visited until the match is found.
        For lngCnt = 0 To ListBoxCity.Items.Count - 1
            ListBoxCity.SelectedIndex = lngCnt
            ' Both sides become plain numbers, so zero padding does not matter. For example, 1101
            ' formats to "01101", which CDbl turns back into 1101, matching an item starting
            ' "01101".
            If CDbl(MjComStringProc.P_NumFormatVB(InIntCityCd, "00000")) = CInt(MjComStringProc.P_GetStringLeft(ListBoxCity.Text, 5)) Then
                blnCheck = True
                Exit For
            End If
        Next

        ' If no item matches, the list falls back to the first item (the whole prefecture) and the
        ' function returns False.
        If Not blnCheck Then ListBoxCity.SelectedIndex = 0

        Return blnCheck

    End Function

    '******************************************************************************
    '       機能：POST_NO.mdbのデーター表示
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Function P_FormSet(ByVal InIntPrefCd As Integer, ByVal InIntCityCd As Integer) As Boolean
        Dim dtData As New DataTable
        Dim strSQL As String
        Dim strSQL1 As String
        Dim strSQL2 As String
        Dim strSQL3 As String
        Dim strSQL4 As String
        Dim lstParam As New List(Of String)
        Dim oleDb As System.Data.OleDb.OleDbDataAdapter
        Dim btnColumns As System.Windows.Forms.DataGridViewButtonColumn
        Dim intI As Short

        P_FormSet = False

        ' Removing all columns first stops the inserted select-button column and old widths from
        ' piling up across refreshes.
        DataGridPostNo.Columns.Clear()

        ' データグリッドビューの列の自動作成機能をONにする
        DataGridPostNo.AutoGenerateColumns = True
        ' ユーザによる新しい行の追加を許可しない
        DataGridPostNo.AllowUserToAddRows = False
        ' 複数行選択不可
        DataGridPostNo.MultiSelect = False

        strSQL1 = "SELECT "
        strSQL1 = strSQL1 & "POST_NO.POST_NO, "
        strSQL1 = strSQL1 & "POST_NO.CHOIKI_NM as 町域名, "
        strSQL1 = strSQL1 & "POST_NO.CITY_NM as 郡市区町村, "
        strSQL1 = strSQL1 & "POST_NO.PREF_NM as 都道府県名, "
        strSQL1 = strSQL1 & "POST_NO.CITY_CD, "
        strSQL1 = strSQL1 & "CITY.PREF_CD "
        strSQL2 = "FROM POST_NO "
        strSQL2 = strSQL2 & "LEFT JOIN CITY"
        strSQL2 = strSQL2 & " ON POST_NO.CITY_CD = CITY.CITY_CD "

        ' CITY.PREF_CD<>0 is not true when the LEFT JOIN finds no CITY row, so post numbers
        ' without a matching city are dropped as well.
        strSQL3 = "WHERE (CITY.PREF_CD<>0)"
        ' Prefecture and city codes are Integers appended as numbers; a value of zero or less
        ' means no filter on that column.
        If InIntPrefCd > 0 Then
            strSQL3 = strSQL3 & " AND (CITY.PREF_CD=" & InIntPrefCd & ")"
        End If
        If InIntCityCd > 0 Then
            strSQL3 = strSQL3 & " AND (POST_NO.CITY_CD=" & InIntCityCd & ")"
        End If
        If Trim(txtSel_PostNo.Text & Space(1)) <> "" Then
            ' The post number is normalized and written back to the box, then matched as a prefix.
            ' If normalizing yields an empty string, no post-number filter is added.
            txtSel_PostNo.Text = MjComStringProc.P_GetPostNoString(Trim(txtSel_PostNo.Text & Space(1)) & "")
            If txtSel_PostNo.Text <> "" Then
                strSQL3 = strSQL3 & " AND (POST_NO.POST_NO Like ?)"
                lstParam.Add(txtSel_PostNo.Text & "%")
            End If
        End If
        If Trim(txtSel_Choiki.Text & Space(1)) <> "" Then
            ' The town-area text is matched anywhere in the name after P_GetForDbSetString
            ' processes it.
            strSQL3 = strSQL3 & " AND (POST_NO.CHOIKI_NM Like ?)"
            lstParam.Add("%" & MjComStringProc.P_GetForDbSetString(Trim(txtSel_Choiki.Text & Space(1))) & "%")
        End If
        strSQL4 = " ORDER BY POST_NO.CITY_CD, POST_NO.CHOIKI_NM_KN, POST_NO.CHOIKI_NM, POST_NO.POST_NO"
        strSQL = strSQL1 & strSQL2 & strSQL3 & strSQL4
        ' The final SQL text is also left in ComMjVariable.PubStrCtrl001.
        ComMjVariable.PubStrCtrl001 = strSQL
        oleDb = New System.Data.OleDb.OleDbDataAdapter(strSQL, ComMjOLE.PubCnectPostNo)
        ' OleDb binds ? placeholders by position, so lstParam must be filled in the same order as
        ' the placeholders appear: post number first, then town area.
        For Each strParam As String In lstParam
            oleDb.SelectCommand.Parameters.AddWithValue("?", strParam)
        Next
        Try
            oleDb.Fill(dtData)
            DataGridPostNo.DataSource = dtData

            ' The query returns six columns: post number, town area, city, prefecture, CITY_CD and
            ' PREF_CD. The last two are hidden.
            If ObjIntJobMode = 0 Then
                DataGridPostNo.Columns(0).Width = 60 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(1).Width = 200 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(2).Width = 150 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(3).Width = 100 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(4).Width = 0
                DataGridPostNo.Columns(5).Width = 0

                DataGridPostNo.Columns(4).Visible = False
                DataGridPostNo.Columns(5).Visible = False

                ' 列単位で編集不可を許可する
                For intI = 0 To DataGridPostNo.ColumnCount - 1
                    DataGridPostNo.Columns(intI).ReadOnly = True
                Next
                ' 指定の列中央寄せ
                DataGridPostNo.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Else
                ' Outside mode 0 a button column is inserted at index 0, shifting the query
                ' columns to 1 through 6. P_Selected reads columns 1 through 5 by these positions,
                ' so the SELECT list order and this insertion must stay in step.
                btnColumns = New DataGridViewButtonColumn
                btnColumns.Name = "Button"
                btnColumns.HeaderText = "選択"
                btnColumns.Text = "選択"
                btnColumns.Width = 50 * ComMjVariable.PubDblAdjustFactor
                btnColumns.UseColumnTextForButtonValue = True
                btnColumns.DefaultCellStyle.BackColor = Color.LightGray
                DataGridPostNo.Columns.Insert(0, btnColumns)
                DataGridPostNo.Columns(0).Width = 50 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(1).Width = 60 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(2).Width = 200 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(3).Width = 150 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(4).Width = 100 * ComMjVariable.PubDblAdjustFactor
                DataGridPostNo.Columns(5).Width = 0
                DataGridPostNo.Columns(6).Width = 0
                DataGridPostNo.Columns(5).Visible = False
                DataGridPostNo.Columns(6).Visible = False

                ' 列単位で編集不可を許可する
                For intI = 1 To DataGridPostNo.ColumnCount - 1
                    DataGridPostNo.Columns(intI).ReadOnly = True
                Next
                ' 指定の列中央寄せ
                DataGridPostNo.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End If

            ' フォーカス設定
            If DataGridPostNo.RowCount > 0 Then
                DataGridPostNo.Focus()
                DataGridPostNo.CurrentCell = DataGridPostNo.Item(0, 0)   ' 選択されているセルを変更する
            End If

            DataGridPostNo.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
            DataGridPostNo.ColumnHeadersHeight = 25     'ヘッダーの高さのデフォルト値
            DataGridPostNo.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '文字位置
            ' The width is set, but row headers are then hidden, so the grid starts at its first
            ' data column.
            DataGridPostNo.RowHeadersWidth = 30         '左端列幅 幅をゼロにすると列なしと同じになる
            DataGridPostNo.RowHeadersVisible = False    '左端列幅を表示しない

            P_FormSet = True
        Catch ex As Exception
            ' Any exception, for example from Fill, shows its full text with the function name and
            ' makes the function return False.
            ComMjMsgBox.S_MsgBox(ex.ToString & vbCrLf & "P_FormSet", "S", 1)
            P_FormSet = False
        End Try
    End Function

    '******************************************************************************
    '       機能：POST_NO一覧表のセル選択
    '       返り：なし
    '       備考：
    '******************************************************************************
    Private Function P_Selected(ByVal InRow As Integer) As Boolean
        ' A negative row, such as a header, selects nothing and the form stays open.
        If InRow < 0 Then Exit Function
        ' Reading columns 1 through 5 assumes the button column that P_FormSet inserts outside
        ' mode 0. The values go to ComMjVariable because the form is disposed once closed.
        ComMjVariable.PubStrPostNo = DataGridPostNo.Item(1, InRow).Value.ToString
        ComMjVariable.PubStrResultChoiki = DataGridPostNo.Item(2, InRow).Value.ToString
        ComMjVariable.PubStrResultCityNm = DataGridPostNo.Item(3, InRow).Value.ToString
        ComMjVariable.PubStrResultPrefNm = DataGridPostNo.Item(4, InRow).Value.ToString
        ComMjVariable.PubStrCITY_CD = DataGridPostNo.Item(5, InRow).Value.ToString
        ' A row whose town-area name is this fixed phrase returns an empty town area, leaving only
        ' the prefecture and city.
        If ComMjVariable.PubStrResultChoiki = "以下に掲載がない場合" Then
            ComMjVariable.PubStrResultChoiki = ""
        End If
        ' Closing runs FormClosed, which closes the database if this form opened it and then
        ' disposes the form.
        Me.Close()
    End Function

End Class
