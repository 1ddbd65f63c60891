' Edits one group of records in the TblMfCarEtc table. The group is chosen by a numeric job mode
' passed on the command line. Load reads the arguments, opens the shared OLE DB connection and
' copies a temporary file. It then picks the window size, column widths, name length and title for
' the mode, builds the grid columns and fills them from the table. Every editable grid column has
' a hidden twin column that keeps the value as loaded. When the user presses refresh, F1, F12 or
' closes the window, a check pass and then an update pass compare each row with its twin. Together
' they insert, update, soft-delete or skip each row inside one transaction. Mode 6 uses a wider
' layout, so nearly every handler branches between the ObjDataGridViewEx2 and ObjDataGridViewEx1
' column indices.
Imports System
Imports System.Data.OleDb
Imports System.Data

Public Class frm_Main
    ''' <summary>
    ''' Per-column widths chosen by job mode in Load and read by S_GridInit1 and S_GridInit2. A
    ''' width of exactly 2 is the signal for the grid builders to hide that column. Any other value
    ''' becomes both the starting width and the minimum width of the column.
    ''' </summary>
    Private ObjGridWidthSel1 As Integer
    Private ObjGridWidthSel2 As Integer
    Private ObjGridWidthSel3 As Integer
    Private ObjGridWidthSel4 As Integer
    Private ObjGridWidthSel5 As Integer
    Private ObjGridWidthSel6 As Integer
    Private ObjGridWidthSel7 As Integer
    Private Const ObjCnIntGridWidthMin As Integer = 2
    ''' <summary>
    ''' Group code used in every query, key lookup, insert, update and soft-delete against
    ''' TblMfCarEtc, and in the IME choice for the name column. Load copies it straight from
    ''' ObjIntJobMode, so mode 9 edits the rows with GrpCd=9.
    ''' </summary>
    Private ObjIntGrpCd As Integer
    ''' <summary>
    ''' Index of the column whose editing control was last shown. It is set in
    ''' DataGridView1_EditingControlShowing before any key reaches TextEditCtrl_KeyPress, which uses
    ''' it to decide whether to filter keys to digits.
    ''' </summary>
    Private colNo As Integer
    Private rowNo As Integer
    ''' <summary>
    ''' The text box the grid shows while a text cell is being edited. The grid reuses one such
    ''' control across cells, which is why the KeyPress handler is detached before it is attached
    ''' again.
    ''' </summary>
    Private TextEditCtrl As DataGridViewTextBoxEditingControl
    ''' <summary>
    ''' Maximum number of characters for the name column, set per mode in Load. It becomes
    ''' MaxInputLength of the visible and hidden name columns and the number quoted in the name
    ''' column tooltip.
    ''' </summary>
    Private ObjIntMaxLength As Integer
    ''' <summary>
    ''' Smallest form size for the current mode. Load sets it, the Shown handler scales it by the
    ''' font ratio, and the Resize handler pushes the form back up to it whenever the user makes the
    ''' window smaller.
    ''' </summary>
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer
    Private IntMinWidth As Integer
    Private IntMinHeigt As Integer
    Private ObjShtEntryMode As Short
    Private ObjintUpdAddNewAcc As Integer
    ''' <summary>
    ''' Job mode parsed from the second command-line value. Mode 6 switches the form to the
    ''' S_GridInit2, P_FormSetGridEx2, P_DataCheckGenka and P_Update2Genka path with the
    ''' ObjDataGridViewEx2 indices. Every other accepted mode uses the Ex1 counterparts.
    ''' </summary>
    Private ObjIntJobMode As Integer
    Private ObjStrJobTitle As String
    ''' <summary>
    ''' True from the start of Load until the grid has been filled. FormClosing returns at once
    ''' while it is set, so a Me.Close() issued from a failed Load never validates or saves a grid
    ''' that was never built.
    ''' </summary>
    Private ObjFirstFlg As Boolean
    ''' <summary>
    ''' Column positions for the standard layout. S_GridInit1 inserts the columns at these indices
    ''' in ascending order, so each grid column index equals its enum value and the values must stay
    ''' 0..9 with no gaps. Indices 6 to 9 are hidden copies of columns 1 to 4 as loaded, used only
    ''' for change detection in P_Update.
    ''' </summary>
    Enum ObjDataGridViewEx1 As Integer
        SEL_BTN = 0
        TXT_NAME = 1
        NUM_SURYO = 2
        NUM_MONEY = 3
        NUM_SORT = 4
        ID_NO = 5
        TXT_NAME_OLD = 6
        NUM_SURYO_OLD = 7
        NUM_MONEY_OLD = 8
        NUM_SORT_OLD = 9
    End Enum
    ''' <summary>
    ''' Column positions for mode 6. NUM_YOBI_DBL sits at 4 and shifts NUM_SORT and every later
    ''' column up by one, and its hidden copy is added at the end as 11. The same grid index
    ''' therefore means different data under the two enums, so each mode-6 branch must use only this
    ''' enum.
    ''' </summary>
    Enum ObjDataGridViewEx2 As Integer
        SEL_BTN = 0
        TXT_NAME = 1
        NUM_SURYO = 2
        NUM_MONEY = 3
        NUM_YOBI_DBL = 4
        NUM_SORT = 5
        ID_NO = 6
        TXT_NAME_OLD = 7
        NUM_SURYO_OLD = 8
        NUM_MONEY_OLD = 9
        NUM_SORT_OLD = 10
        NUM_YOBI_DBL_OLD = 11
    End Enum
    ''' <summary>
    ''' Closes the shared data connection that Load opened with P_JetMdbOpenDataMDB. This runs after
    ''' FormClosing has already written the grid back, and also after Load closes the form early.
    ''' </summary>
    Private Sub f_SetRikuun_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Call ComMjOLE.S_JetMdbCloseDataMdb()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Saves the grid on every kind of close: the exit button, F12 and the window's own close box.
    ''' A failed value check sets e.Cancel so the form stays open with the offending cells painted
    ''' red. A failed update only shows a message and lets the close go ahead.
    ''' </summary>
    Private Sub f_SetHensokuki_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim strMsg, strMode As String
        Dim IntBtn As Integer
        ' Load calls Me.Close() on argument, database or temporary-file errors before ObjFirstFlg
        ' is cleared, and this early exit keeps those closes from touching the half-initialised
        ' grid.
        If ObjFirstFlg = True Then
            Exit Sub
        End If
        If ObjIntJobMode = 6 Then
            ' CD=6 付属品設定
            If P_DataCheckGenka() = False Then
                e.Cancel = True
                Exit Sub

            End If
        Else
            If P_DataCheck() = False Then
                e.Cancel = True
                Exit Sub

            End If
        End If
        If ObjIntJobMode = 6 Then
            ' CD=6 付属品設定
            If P_Update2Genka() = False Then
                strMsg = "設定値の更新に失敗しました。"
                strMode = "S"
                IntBtn = 1
                Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
            End If
        Else
            If P_Update() = False Then
                strMsg = "設定値の更新に失敗しました。"
                strMode = "S"
                IntBtn = 1
                Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
            End If
        End If
    End Sub
    ''' <summary>
    ''' KeyPreview is turned on in Load, so this runs before the focused control sees the key. Plain
    ''' F1 is routed to the refresh button and plain F12 to the exit button. Every other listed
    ''' combination is matched but deliberately does nothing.
    ''' </summary>
    Private Sub f_SetHensokuki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode)
        ' The modifier flags sit above the low 16 bits of KeyData, so integer division by &H10000
        ' leaves them as small numbers. For example, Shift+F1 has KeyData &H10070, which gives 1,
        ' and Alt would give 4. A result of 0 means no modifier key was held.
        Dim KeyModifiers As Short = CShort(e.KeyData \ &H10000)
        Dim CtrlMask As Short
        ' CtrlMask is set only when Control is the sole modifier. Ctrl+Shift gives Modifiers equal
        ' to Control Or Shift, so it takes the non-zero KeyModifiers branch instead of the Ctrl
        ' branch.
        If e.Modifiers = Keys.Control Then
            CtrlMask = 1
        Else
            CtrlMask = 0
        End If
        If CtrlMask = 0 Then
            If KeyModifiers = 0 Then
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                        ' The button is passed as the sender because CmdExit_Click chooses its
                        ' action from the sender's Name. Passing CmdBtn1 runs the save-and-reload
                        ' path, and passing CmdExit closes the form.
                        Call CmdExit_Click(CmdBtn1, e)
                        Exit Select
                    Case System.Windows.Forms.Keys.F12
                        Call CmdExit_Click(CmdExit, e)
                        Exit Select
                End Select
            Else
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.F6
                End Select
            End If
        Else
            'ctrl+key
            Select Case KeyCode
                Case System.Windows.Forms.Keys.F11, System.Windows.Forms.Keys.F12
                Case System.Windows.Forms.Keys.F1, System.Windows.Forms.Keys.F2, System.Windows.Forms.Keys.F3, System.Windows.Forms.Keys.F4, System.Windows.Forms.Keys.F5, System.Windows.Forms.Keys.F6, System.Windows.Forms.Keys.F7, System.Windows.Forms.Keys.F8, System.Windows.Forms.Keys.F9, System.Windows.Forms.Keys.F10
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Startup order matters here. Arguments come first because they decide the mode, then the
    ''' database and the temporary file, then the per-mode layout, then the grid columns and data.
    ''' Only after all of that is ObjFirstFlg cleared so that closing saves.
    ''' </summary>
    Private Sub f_SetRikuun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim IntRtn As Integer
        Dim ObjCmd As OleDbCommand
        Dim ObjDr As OleDbDataReader
        Dim SqlSelect As String
        Dim SqlWhere As String
        Dim strErr, strTitle As String
        Dim strMsg, strMode As String, StrArray(9) As Object
        Dim IntBtn As Integer
        Dim i As Integer
        Dim Number As Double
        ObjFirstFlg = True
        Me.KeyPreview = True
        ObjShtEntryMode = 0
        'パラメータ設定
        For i = 0 To 9
            StrArray(i) = ""
        Next i
        ' P_GetCommandLineSplit returns 0 when the command line cannot be split, and the form
        ' closes at once. Its other results are not examined here. The split values are read back
        ' through ComMjVariable.PubStrCtrl001 and PubStrCtrl002.
        IntRtn = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine())
        If IntRtn = 0 Then
            Me.Close()
            strMsg = "引数エラー 1"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
            Exit Sub
        End If
        ' Appending a space before Trim makes a Nothing value and an all-blank string both end up
        ' as "". This idiom is used throughout the form to test cells and arguments for emptiness
        ' without a null check.
        If Trim(ComMjVariable.PubStrCtrl001 & Space(1)) = "" Then
            strMsg = "引数エラー 2"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
        Else
            ' Only the exact text "1" gives 1 here. Any other non-blank value, such as "2" or
            ' "01", gives 0.
            If ComMjVariable.PubStrCtrl001 = "1" Then
                ObjintUpdAddNewAcc = 1
            Else
                ObjintUpdAddNewAcc = 0
            End If
        End If
        If Trim(ComMjVariable.PubStrCtrl002 & Space(1)) = "" Then
            strMsg = "引数エラー 3"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
        Else
            ' CInt runs only after IsNumeric. On errors 2, 3 and 3b a message is shown and loading
            ' continues; a missing or unlisted mode then closes the form at the per-mode layout.
            If IsNumeric(ComMjVariable.PubStrCtrl002) = True Then
                ObjIntJobMode = CInt(ComMjVariable.PubStrCtrl002)
            Else
                strMsg = "引数エラー 3b"
                strMode = "S"
                IntBtn = 1
                Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
            End If
        End If
        ' This runs before the database open and the temporary-file copy below, which both work
        ' from values held in ComMjVariable and ComMjOLE.
        Call ComMjVariable.S_InitializeGlobalGetOtherPath()
        If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
            strMsg = "データベースOPENエラー"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
            Me.Close()
            Exit Sub
        End If
        ' The copy goes from PubStrTmpSourceName to PubStrTmpFullName1. A failure closes the form
        ' even though the database is already open, and FormClosed then closes that connection.
        If MjComFileCtrl.P_FileCopy(ComMjVariable.PubStrTmpSourceName, ComMjVariable.PubStrTmpFullName1, False) = False Then
            strMsg = "テンポラリファイル作成エラー"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
            Me.Close()
            Exit Sub
        End If
        ObjIntMinWidth = 0
        ObjIntMinHeight = 0
        lblInfo.Text = "削除：名称を空白にする"
        ' The tooltip is recreated with the form's components container, so it is disposed
        ' together with the form. The delays are in milliseconds: 2 seconds before showing and 10
        ' seconds before hiding.
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        ToolTip1.InitialDelay = 2000
        ToolTip1.ReshowDelay = 1000
        ToolTip1.AutoPopDelay = 10000
        ToolTip1.ShowAlways = True
        ToolTip1.SetToolTip(CmdBtn1, "再表示します。")
        ToolTip1.SetToolTip(CmdExit, "終了します。")
        ' The job mode number doubles as the GrpCd value, so adding a new mode means adding a Case
        ' below and having rows with that GrpCd in TblMfCarEtc.
        ObjIntGrpCd = ObjIntJobMode
        ' Per-mode layout. A width of exactly 2 makes S_GridInit1 and S_GridInit2 hide that
        ' column, and ObjIntMaxLength limits the typed name. A mode not listed here closes the
        ' form.
        Select Case ObjIntJobMode
            ' Modes 1 to 5 and 7 to 9 share one shape. Only the name column (Sel2) and the sort
            ' column (Sel5) are visible; the button, quantity, amount and CD columns are set to 2
            ' and so hidden. They differ only in name width, name length and title.
            Case 1
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 150
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjIntMaxLength = 20
                ObjStrJobTitle = "排気量単位設定"
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 2
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 100
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjStrJobTitle = "変速器種類設定"
                ObjIntMaxLength = 10
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 3
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 100
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjStrJobTitle = "任意保険種類設定"
                ObjIntMaxLength = 10
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 4
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 200
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjStrJobTitle = "保険限定種類設定"
                ObjIntMaxLength = 20
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 5
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 100
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjStrJobTitle = "担当者設定"
                ObjIntMaxLength = 10
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            ' Mode 6 is the only layout with visible quantity, amount and extra-value columns.
            ' S_GridInit2 uses Sel5 for the extra-value column and Sel6 for the sort column, and
            ' it fixes the CD column at a hidden width of 2. The visible widths add up to 540
            ' (250+80+80+80+50), which is why this mode needs a minimum form width of 630.
            Case 6
                ObjIntMinWidth = 630
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 250
                ObjGridWidthSel3 = 80
                ObjGridWidthSel4 = 80
                ObjGridWidthSel5 = 80
                ObjGridWidthSel6 = 50
                ObjGridWidthSel7 = 2
                ObjStrJobTitle = "付属品設定"
                ObjIntMaxLength = 28
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 7
                ObjIntMinWidth = 371
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 200
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjStrJobTitle = "装備品設定"
                ObjIntMaxLength = 20
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 8
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 100
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 65
                ObjGridWidthSel6 = 2
                ObjStrJobTitle = "陸運局設定"
                ObjIntMaxLength = 4
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            Case 9
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 150
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjIntMaxLength = 5
                ObjStrJobTitle = "単位設定"
                lblInfo.Text = "削除：名称を空白にする  追加：最下行の空白行に入力"
            ' Modes 20 to 22 set Sel6 to 50, so the CD column is shown. That lets the user see
            ' which rows carry the fixed codes the label mentions, and P_FormSetGridEx1 makes the
            ' names of those rows read-only.
            Case 20
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 100
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 50
                ObjStrJobTitle = "古物台帳受入区分 設定"
                ObjIntMaxLength = 10
                lblInfo.Text = "削除：名称を空白にする(CD=1～5は変更削除できません)"
            Case 21
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 100
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 50
                ObjStrJobTitle = "古物台帳払出区分 設定"
                ObjIntMaxLength = 10
                lblInfo.Text = "削除：名称を空白にする(CD=1～4は変更削除できません)"
            Case 22
                ObjIntMinWidth = 550
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 400
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 50
                ObjStrJobTitle = "古物台帳確認方法 設定"
                ObjIntMaxLength = 30
                lblInfo.Text = "削除：名称を空白にする(CD=1～5は変更削除できません)"
            ' Modes 200 and 201 do not change lblInfo, so the shorter text assigned before this
            ' Select Case stays on screen.
            Case 200
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 150
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjIntMaxLength = 10
                ObjStrJobTitle = "販売管理用分類１"
            Case 201
                ObjIntMinWidth = 360
                ObjIntMinHeight = 500
                ObjGridWidthSel1 = 2
                ObjGridWidthSel2 = 150
                ObjGridWidthSel3 = 2
                ObjGridWidthSel4 = 2
                ObjGridWidthSel5 = 50
                ObjGridWidthSel6 = 2
                ObjIntMaxLength = 10
                ObjStrJobTitle = "販売管理用分類２"
            ' An unknown mode closes the form. The 3b message is shown here only for numeric
            ' input, because non-numeric input already produced 3b above. A blank argument left
            ' ObjIntJobMode at 0 and already produced error 3, and IsNumeric on a blank value is
            ' False, so no second message follows.
            Case Else
                If IsNumeric(ComMjVariable.PubStrCtrl002) = True Then
                    strMsg = "引数エラー 3b"
                    strMode = "S"
                    IntBtn = 1
                    Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
                End If
                Me.Close()
                Exit Sub
        End Select
        'Grid 書式の設定
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight
        ' The window title is the per-mode title followed by the version string that
        ' P_GetVersion(0) returns.
        Me.Text = ObjStrJobTitle & Space(1) & MjComFileCtrl.P_GetVersion(0)
        Me.KeyPreview = True
        ' The column layout must be built before the fill, because P_FormSetGridEx1 and
        ' P_FormSetGridEx2 write into cells by enum index and S_GridInit1 and S_GridInit2 clear
        ' the rows.
        If ObjIntJobMode = 6 Then
            Call S_GridInit2()
            If P_FormSetGridEx2() = False Then
            End If
        Else
            Call S_GridInit1()
            Call P_FormSetGridEx1()
        End If
        ' From this point on, any close runs the check and save in FormClosing.
        ObjFirstFlg = False
        Me.txtSelString.TabIndex = 0
        Me.txtSelString.Text = ""
    End Sub
    '=====================================================================================
    '   Enabled    : 
    '   Function   : 画面リサイズ
    '   Parameters : 
    '   Returns    : 
    '=====================================================================================
    Private Sub f_SetHensokuki_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Errors raised while adjusting sizes are ignored so that a resize can never stop the
        ' form. On Error GoTo 0 at the end switches normal error handling back on.
        On Error Resume Next
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If
        ' The grid keeps fixed margins inside the form. For example, a 360 by 500 form gives a
        ' grid 330 wide and 395 high. The remaining height leaves room for the controls above and
        ' below the grid.
        DataGridViewEx1.Width = Me.Width - 30
        DataGridViewEx1.Height = Me.Height - 105
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Mono は Load の後でフォント比率の自動スケールを子コントロールに掛けるため、Load で決めた最小の幅と高さでは
    ''' F12 ボタンがフォームの外へはみ出る。表示後に最小値を同じ比率（設計時の AutoScaleDimensions 6×12 に対する今の値）で広げ、
    ''' もう一度同じ配置をする（.NET では比率 1 で変わらない）。
    ''' </summary>
    Private Sub f_SetHensokuki_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The division is done in Double and the result is rounded when stored back into the
        ' Integer field. For example, with a current scale of 7 by 14, a width of 360 becomes 420
        ' and a height of 500 becomes 583.33, stored as 583. Because Shown normally runs once, the
        ' scaling is applied only once.
        ObjIntMinWidth = ObjIntMinWidth * CurrentAutoScaleDimensions.Width / 6
        ObjIntMinHeight = ObjIntMinHeight * CurrentAutoScaleDimensions.Height / 12
        Call f_SetHensokuki_Resize(sender, e)
    End Sub
    ''' <summary>
    ''' The search box selects all of its text when entered, so typing replaces the previous filter
    ''' instead of appending to it.
    ''' </summary>
    Private Sub S_TextBoxSelectAll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles txtSelString.Enter
        Dim TempTextBox As TextBox
        TempTextBox = CType(eventSender, TextBox)
        TempTextBox.SelectAll()
    End Sub
    ''' <summary>
    ''' The handler is attached only to txtSelString, so the search box gets Hiragana input. The Off
    ''' branch covers any other TextBox that might later share this handler.
    ''' </summary>
    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelString.GotFocus
        Dim TempObj As TextBox
        Dim TempName As String
        TempObj = CType(sender, TextBox)
        TempName = CType(sender, TextBox).Name
        Select Case TempName
            Case txtSelString.Name
                TempObj.ImeMode = System.Windows.Forms.ImeMode.Hiragana
            Case Else
                TempObj.ImeMode = System.Windows.Forms.ImeMode.Off
        End Select
    End Sub
    ''' <summary>
    ''' Enter in the search box moves focus to the next control in tab order, and Handled stops the
    ''' carriage return from being processed further by the text box.
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelString.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelString.Leave
        Dim TempObj As TextBox
        Dim TempName As String
        Dim IntRtn As Integer
        TempName = sender.GetType.Name
        If TempName = "TextBox" Then
            TempObj = CType(sender, TextBox)
            TempName = CType(sender, TextBox).Name
            Select Case TempName
                Case txtSelString.Name
                Case Else
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Each time the current cell changes, the grid's IME mode is set for the column just entered.
    ''' Only the name column allows Japanese input; number columns disable the IME. Entering the
    ''' read-only ID_NO column sends a Tab, so keyboard navigation skips past it.
    ''' </summary>
    Private Sub DataGridViewEx1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewEx1.CellEnter
        Dim IntColumnIndex As Integer
        If ObjIntJobMode = 6 Then
            ' CD=6 付属品設定
            IntColumnIndex = e.ColumnIndex
            Select Case IntColumnIndex
                Case ObjDataGridViewEx2.TXT_NAME
                    DataGridViewEx1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                Case Else
                    DataGridViewEx1.ImeMode = System.Windows.Forms.ImeMode.Disable
            End Select
            Select Case IntColumnIndex
                Case ObjDataGridViewEx2.ID_NO
                    SendKeys.Send("{TAB}")
            End Select
        Else
            IntColumnIndex = e.ColumnIndex
            ' In the standard layout, groups 1 and 2 take names with the IME off. The other listed
            ' groups take Hiragana. Any unlisted group leaves the previous IME mode unchanged.
            Select Case IntColumnIndex
                Case ObjDataGridViewEx1.TXT_NAME
                    'ime mode 設定
                    Select Case ObjIntGrpCd
                        Case 1, 2
                            DataGridViewEx1.ImeMode = System.Windows.Forms.ImeMode.Off
                        Case 3, 4, 5, 6, 7, 8, 9, 20, 21, 22, 200, 201
                            DataGridViewEx1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                    End Select
                Case Else
                    DataGridViewEx1.ImeMode = System.Windows.Forms.ImeMode.Disable
            End Select
            Select Case IntColumnIndex
                Case ObjDataGridViewEx1.ID_NO
                    SendKeys.Send("{TAB}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The cast assumes the cell being edited is a text box column. The button column does not
    ''' create an editing text box in normal use.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridViewEx1.EditingControlShowing
        TextEditCtrl = CType(e.Control, DataGridViewTextBoxEditingControl)
        colNo = DataGridViewEx1.CurrentCell.ColumnIndex
        ' The grid reuses one editing control for many cells, so removing the handler first keeps
        ' it attached exactly once. Without this, each edit would add another copy and every key
        ' would be filtered several times.
        RemoveHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        AddHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
    End Sub
    ''' <summary>
    ''' Only the sort column is filtered. It accepts Backspace and the digits 0 to 9, and every
    ''' other character is swallowed through e.Handled. With MaxInputLength 5, typed sort values
    ''' therefore range from 0 to 99999, with no sign or decimal point. Other columns accept any key
    ''' and rely on P_DataCheck or P_DataCheckGenka instead.
    ''' </summary>
    Private Sub TextEditCtrl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyChar As Char = e.KeyChar
        If ObjIntJobMode = 6 Then
            ' CD=6 付属品設定
            Select Case colNo
                Case ObjDataGridViewEx2.NUM_SORT
                    Select Case KeyChar
                        Case ChrW(Keys.Back)
                        ' Keys.D0 to Keys.D9 have the codes 48 to 57, which are the same as the
                        ' characters '0' to '9', so ChrW turns this range into a digit-character
                        ' range.
                        Case ChrW(Keys.D0) To ChrW(Keys.D9)
                        Case Else
                            e.Handled = True
                    End Select
            End Select
        Else
            Select Case colNo
                Case ObjDataGridViewEx1.NUM_SORT
                    Select Case KeyChar
                        Case ChrW(Keys.Back)
                        Case ChrW(Keys.D0) To ChrW(Keys.D9)
                        Case Else
                            e.Handled = True
                    End Select
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Fills the blank row the grid offers for additions, which is available after the fill turns
    ''' AllowUserToAddRows on. ID_NO is left empty, and that is what makes P_Update and
    ''' P_Update2Genka treat a named row as an insert.
    ''' </summary>
    Private Sub DataGridView1_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DataGridViewEx1.DefaultValuesNeeded
        If ObjIntJobMode = 6 Then
            ' CD=6 付属品設定
            e.Row.Cells(ObjDataGridViewEx2.TXT_NAME).Value = ""
            ' A default sort value of 99999 is the highest value the sort column can hold. A new
            ' row that keeps it is therefore ordered after the existing rows by the SORT_ID
            ' ordering on the next reload.
            e.Row.Cells(ObjDataGridViewEx2.NUM_SORT).Value = "99999"
            e.Row.Cells(ObjDataGridViewEx2.NUM_SORT_OLD).Value = "99999"
            e.Row.Cells(ObjDataGridViewEx2.NUM_MONEY).Value = "0"
            e.Row.Cells(ObjDataGridViewEx2.NUM_MONEY_OLD).Value = "0"
            e.Row.Cells(ObjDataGridViewEx2.NUM_SURYO).Value = "0"
            e.Row.Cells(ObjDataGridViewEx2.NUM_SURYO_OLD).Value = "0"
        Else
            e.Row.Cells(ObjDataGridViewEx1.TXT_NAME).Value = ""
            e.Row.Cells(ObjDataGridViewEx1.NUM_SORT).Value = "99999"
            e.Row.Cells(ObjDataGridViewEx1.NUM_SORT_OLD).Value = "99999"
            e.Row.Cells(ObjDataGridViewEx1.NUM_MONEY).Value = "0"
            e.Row.Cells(ObjDataGridViewEx1.NUM_MONEY_OLD).Value = "0"
            e.Row.Cells(ObjDataGridViewEx1.NUM_SURYO).Value = "0"
            e.Row.Cells(ObjDataGridViewEx1.NUM_SURYO_OLD).Value = "0"
        End If
    End Sub
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridViewEx1.CellValidating
    End Sub
    ''' <summary>
    ''' After a numeric cell is edited, its value is replaced with the text P_NumFormatVB returns
    ''' for the column's pattern, using the same patterns the fill uses. A non-numeric value is left
    ''' untouched, so P_DataCheck or P_DataCheckGenka can paint it red later.
    ''' </summary>
    Private Sub DataGridViewEx1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewEx1.CellValidated
        Dim TempObj As DataGridViewCell
        Dim strNumData, strNumFormat, strResult As String
        If ObjIntJobMode = 6 Then
            ' CD=6 付属品設定
            If e.ColumnIndex = ObjDataGridViewEx2.NUM_SURYO Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx2.NUM_SURYO, e.RowIndex)
                    ' The formatted text ends up in the cell. Later, P_Update and P_Update2Genka
                    ' run CDbl and ToString on both the current and the old cell, so differences
                    ' that are only formatting, such as "00007" against "7", do not count as a
                    ' change.
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "#,##0.00"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx2.NUM_SURYO, e.RowIndex).Value = strResult
                End If
            End If
            If e.ColumnIndex = ObjDataGridViewEx2.NUM_MONEY Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx2.NUM_MONEY, e.RowIndex)
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "#,##0"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx2.NUM_MONEY, e.RowIndex).Value = strResult
                End If
            End If
            If e.ColumnIndex = ObjDataGridViewEx2.NUM_YOBI_DBL Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx2.NUM_YOBI_DBL, e.RowIndex)
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "#,##0"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx2.NUM_YOBI_DBL, e.RowIndex).Value = strResult
                End If
            End If
            If e.ColumnIndex = ObjDataGridViewEx2.NUM_SORT Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx2.NUM_SORT, e.RowIndex)
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "00000"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx2.NUM_SORT, e.RowIndex).Value = strResult
                End If
            End If
        Else
            If e.ColumnIndex = ObjDataGridViewEx1.NUM_SORT Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx1.NUM_SORT, e.RowIndex)
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "00000"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx1.NUM_SORT, e.RowIndex).Value = strResult
                End If
            End If
            If e.ColumnIndex = ObjDataGridViewEx1.NUM_MONEY Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx1.NUM_MONEY, e.RowIndex)
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "#,##0"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx1.NUM_MONEY, e.RowIndex).Value = strResult
                End If
            End If
            If e.ColumnIndex = ObjDataGridViewEx1.NUM_SURYO Then
                If IsNumeric(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, e.RowIndex).Value) = True Then
                    TempObj = DataGridViewEx1(ObjDataGridViewEx1.NUM_SURYO, e.RowIndex)
                    strNumData = CStr(TempObj.Value)
                    strNumFormat = "#,##0.00"
                    strResult = MjComStringProc.P_NumFormatVB(strNumData, strNumFormat)
                    TempObj.Value = strNumData
                    DataGridViewEx1(ObjDataGridViewEx1.NUM_SURYO, e.RowIndex).Value = strResult
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' One handler serves both buttons and chooses its action by the sender's Name. The keyboard
    ''' handler relies on this when it passes CmdBtn1 or CmdExit as the sender.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click, CmdBtn1.Click
        Dim strBtnName As String
        strBtnName = CType(sender, Button).Name
        Select Case strBtnName
            ' Refresh works in four steps: validate, save, rebuild the columns, then reload with
            ' the current search text. A failed check stops before saving, so red cells and
            ' unsaved edits stay on screen. The reload discards any unsaved state and repopulates
            ' the hidden old-value columns from the database.
            Case CmdBtn1.Name
                ' 再表示
                If ObjIntJobMode = 6 Then
                    ' CD=6 付属品設定
                    If P_DataCheckGenka() = False Then
                        Exit Sub
                    End If
                Else
                    If P_DataCheck() = False Then
                        Exit Sub
                    End If
                End If
                If ObjIntJobMode = 6 Then
                    ' CD=6 付属品設定
                    If P_Update2Genka() = False Then
                    End If
                Else
                    Call P_Update()
                End If
                If ObjIntJobMode = 6 Then
                    ' CD=6 付属品設定
                    Call S_GridInit2()
                    If P_FormSetGridEx2() = False Then
                        Exit Sub
                    End If
                Else
                    Call S_GridInit1()
                    Call P_FormSetGridEx1()
                End If
            Case CmdExit.Name
                '終了
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Loads the current group into the standard layout. Soft-deleted rows, with DeleteFlg other
    ''' than '0', are left out, and rows come back ordered by SORT_ID, then the two names, then
    ''' DtlKey. It returns True once the reader is closed, even if reading a row raised an error.
    ''' </summary>
    Private Function P_FormSetGridEx1() As Boolean
        Dim Cmd As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim strSelect, strSqlFrom, strWhere, strSqlOrderBy, strSQL As String
        Dim strErr, strTitle As String
        Dim strMsg, strMode As String
        Dim IntBtn As Integer
        Dim IntCount As Integer
        P_FormSetGridEx1 = False
        strSelect = "SELECT * "
        strSqlFrom = "FROM TblMfCarEtc "
        strWhere = "WHERE "
        ' GrpCd is written into the SQL text as a number taken from an Integer field. The search
        ' text is never concatenated into the SQL; it is passed only as the positional parameter
        ' below.
        strWhere = strWhere & "(GrpCd=" & CStr(ObjIntGrpCd) & ") AND (DeleteFlg ='0') "
        ' The search box adds a filter over Name1 and Name2 joined together. The parameter wraps
        ' the trimmed text in % on both sides, so a match can start anywhere in either name.
        If Trim(Me.txtSelString.Text & Space(1)) <> "" Then
            strWhere = strWhere & "AND (Name1 & Name2  Like ?) "
        End If
        strSqlOrderBy = "ORDER BY "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.SORT_ID, "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.Name1, "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.Name2, "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.DtlKey "
        strSQL = strSelect & strSqlFrom & strWhere & strSqlOrderBy
        Cmd = New System.Data.OleDb.OleDbCommand(strSQL, ComMjOLE.PubCnDat)
        If Trim(Me.txtSelString.Text & Space(1)) <> "" Then
            Cmd.Parameters.AddWithValue("@SelString", "%" & Trim(txtSelString.Text & Space(1)) & "%")
        End If
        ' The reader is opened outside the Try block, so an error here propagates to the caller.
        ' Only errors raised while reading rows are caught and shown in a message.
        Dr = Cmd.ExecuteReader()
        Try
            '表示行の初期化
            IntCount = 0
            ' Each record grows RowCount by one and is written to index IntCount-1. For example,
            ' three records give rows 0, 1 and 2. AllowUserToAddRows is still False from
            ' S_GridInit1, so no blank new row is counted while filling.
            Do While (Dr.Read())
                IntCount = IntCount + 1
                Me.DataGridViewEx1.RowCount = IntCount
                ' For group 2 the displayed name is passed through P_GetStringLeft with a length
                ' of 10. The hidden old-name cell below still receives the full stored Name1, so
                ' P_Update compares the edited text with the stored value.
                If ObjIntGrpCd = 2 Then
                    Me.DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, IntCount - 1).Value = MjComStringProc.P_GetStringLeft(Dr.Item("Name1").ToString, 10)
                Else
                    Me.DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, IntCount - 1).Value = Dr.Item("Name1").ToString
                End If
                Me.DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, IntCount - 1).ToolTipText = Me.DataGridViewEx1.Columns(ObjDataGridViewEx1.TXT_NAME).ToolTipText
                DataGridViewEx1(ObjDataGridViewEx1.NUM_SORT, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("SORT_ID").ToString, "00000")
                Me.DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, IntCount - 1).ToolTipText = Me.DataGridViewEx1.Columns(ObjDataGridViewEx1.NUM_SORT).ToolTipText
                ' DtlKey goes into the ID_NO cell. A non-empty ID_NO is what marks a row as
                ' already stored, so P_Update updates or soft-deletes it rather than inserting it.
                Me.DataGridViewEx1.Item(ObjDataGridViewEx1.ID_NO, IntCount - 1).Value = Dr.Item("DtlKey").ToString
                ' The hidden old-value cells receive the same values as the visible cells,
                ' formatted the same way. P_Update later compares each pair to decide whether the
                ' row needs an UPDATE.
                Me.DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME_OLD, IntCount - 1).Value = Dr.Item("Name1").ToString
                DataGridViewEx1(ObjDataGridViewEx1.NUM_SORT_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("SORT_ID").ToString, "00000")
                ' These groups do not keep quantities or amounts in this layout, so both visible
                ' and old cells get "0". The pairs then always compare equal and never trigger an
                ' update by themselves.
                Select Case ObjIntGrpCd
                    Case 1, 2, 3, 4, 5, 7, 8, 9, 20, 21, 22, 200, 201
                        DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, IntCount - 1).Value = "0"
                        DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, IntCount - 1).Value = "0"
                        DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO_OLD, IntCount - 1).Value = "0"
                        DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY_OLD, IntCount - 1).Value = "0"
                    Case 6  '付属品設定
                        DataGridViewEx1(ObjDataGridViewEx1.NUM_SURYO, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Suryo").ToString, "#,##0.00")
                        DataGridViewEx1(ObjDataGridViewEx1.NUM_MONEY, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Kingaku").ToString, "#,##0")
                        DataGridViewEx1(ObjDataGridViewEx1.NUM_SURYO_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Suryo").ToString, "#,##0.00")
                        DataGridViewEx1(ObjDataGridViewEx1.NUM_MONEY_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Kingaku").ToString, "#,##0")
                End Select
                ' Modes 20 to 22 lock the names of the fixed codes listed below by making those
                ' individual cells read-only. The user therefore cannot rename them or blank them,
                ' and blanking the name is the only way to delete a row in this form.
                Select Case ObjIntJobMode
                    Case 20     '古物台帳　受入区分
                        Select Case Trim(Dr.Item("DtlKey").ToString & "")
                            Case "1", "2", "3", "4", "5"
                                '変更不可
                                DataGridViewEx1(ObjDataGridViewEx1.TXT_NAME, IntCount - 1).ReadOnly = True
                        End Select
                    Case 21     '古物台帳　払出区分
                        Select Case Trim(Dr.Item("DtlKey").ToString & "")
                            Case "1", "2", "3", "4"
                                '変更不可
                                DataGridViewEx1(ObjDataGridViewEx1.TXT_NAME, IntCount - 1).ReadOnly = True
                        End Select
                    Case 22     ' 古物台帳　確認方法
                        Select Case Trim(Dr.Item("DtlKey").ToString & "")
                            Case "1", "2", "3", "4", "5"
                                '変更不可
                                DataGridViewEx1(ObjDataGridViewEx1.TXT_NAME, IntCount - 1).ReadOnly = True
                        End Select
                End Select
            Loop
        Catch ex As Exception
            ' The procedure name is appended to the error text so the message shows which loader
            ' failed. Rows read before the error stay in the grid.
            strMsg = ex.Message.ToString & vbNewLine & "P_FormSetGridEx1"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
        End Try
        Dr.Close()
        Cmd.Dispose()
        ' Turning AllowUserToAddRows on after the fill adds the blank row used for additions.
        ' DefaultValuesNeeded fills in that row's defaults.
        DataGridViewEx1.AutoGenerateColumns = True
        DataGridViewEx1.AllowUserToAddRows = True
        P_FormSetGridEx1 = True
    End Function
    ''' <summary>
    ''' Mode-6 counterpart of P_FormSetGridEx1, using the same query and filter. Each row also loads
    ''' Suryo, Kingaku and YobiDbl into both the visible and the old columns. No cells are made
    ''' read-only in this layout.
    ''' </summary>
    Private Function P_FormSetGridEx2() As Boolean
        ' CD=6 付属品設定
        Dim Cmd As OleDbCommand
        Dim Dr As OleDbDataReader
        Dim strSelect, strSqlFrom, strWhere, strSqlOrderBy, strSQL As String
        Dim strErr, strTitle As String
        Dim strMsg, strMode As String
        Dim IntBtn As Integer
        Dim IntCount As Integer
        P_FormSetGridEx2 = False
        strSelect = "SELECT * "
        strSqlFrom = "FROM TblMfCarEtc "
        strWhere = "WHERE "
        strWhere = strWhere & "(GrpCd=" & CStr(ObjIntGrpCd) & ") AND (DeleteFlg ='0') "
        If Trim(Me.txtSelString.Text & Space(1)) <> "" Then
            strWhere = strWhere & "AND (Name1 & Name2  Like ?) "
        End If
        strSqlOrderBy = "ORDER BY "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.SORT_ID, "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.Name1, "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.Name2, "
        strSqlOrderBy = strSqlOrderBy & "TblMfCarEtc.DtlKey "
        strSQL = strSelect & strSqlFrom & strWhere & strSqlOrderBy
        Cmd = New System.Data.OleDb.OleDbCommand(strSQL, ComMjOLE.PubCnDat)
        If Trim(Me.txtSelString.Text & Space(1)) <> "" Then
            Cmd.Parameters.AddWithValue("@SelString", "%" & Trim(txtSelString.Text & Space(1)) & "%")
        End If
        ' As in P_FormSetGridEx1, only errors raised while reading rows are caught. An error while
        ' opening the reader reaches the caller.
        Dr = Cmd.ExecuteReader()
        Try
            '表示行の初期化
            IntCount = 0
            Do While (Dr.Read())
                IntCount = IntCount + 1
                Me.DataGridViewEx1.RowCount = IntCount
                Me.DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME, IntCount - 1).Value = Dr.Item("Name1").ToString
                Me.DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME, IntCount - 1).ToolTipText = Me.DataGridViewEx1.Columns(ObjDataGridViewEx2.TXT_NAME).ToolTipText
                DataGridViewEx1(ObjDataGridViewEx2.NUM_SURYO, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Suryo").ToString, "#,##0.00")
                DataGridViewEx1(ObjDataGridViewEx2.NUM_MONEY, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Kingaku").ToString, "#,##0")
                DataGridViewEx1(ObjDataGridViewEx2.NUM_YOBI_DBL, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("YobiDbl").ToString, "#,##0")
                DataGridViewEx1(ObjDataGridViewEx2.NUM_SORT, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("SORT_ID").ToString, "00000")
                Me.DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, IntCount - 1).ToolTipText = Me.DataGridViewEx1.Columns(ObjDataGridViewEx2.NUM_SORT).ToolTipText
                Me.DataGridViewEx1.Item(ObjDataGridViewEx2.ID_NO, IntCount - 1).Value = Dr.Item("DtlKey").ToString
                Me.DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME_OLD, IntCount - 1).Value = Dr.Item("Name1").ToString
                DataGridViewEx1(ObjDataGridViewEx2.NUM_SURYO_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Suryo").ToString, "#,##0.00")
                DataGridViewEx1(ObjDataGridViewEx2.NUM_MONEY_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("Kingaku").ToString, "#,##0")
                DataGridViewEx1(ObjDataGridViewEx2.NUM_SORT_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("SORT_ID").ToString, "00000")
                DataGridViewEx1(ObjDataGridViewEx2.NUM_YOBI_DBL_OLD, IntCount - 1).Value = MjComStringProc.P_NumFormatVB(Dr.Item("YobiDbl").ToString, "#,##0")
            Loop
        Catch ex As Exception
            strMsg = ex.Message.ToString & vbNewLine & "P_FormSetGridEx2"
            strMode = "S"
            IntBtn = 1
            Call ComMjMsgBox.S_MsgBox(strMsg, strMode, IntBtn)
        End Try
        Dr.Close()
        Cmd.Dispose()
        DataGridViewEx1.AutoGenerateColumns = True
        DataGridViewEx1.AllowUserToAddRows = True
        P_FormSetGridEx2 = True
    End Function
    ''' <summary>
    ''' Writes the standard-layout grid back to TblMfCarEtc in one transaction. Each row gets a
    ''' mode: 0 means no change, 1 insert, 2 update and 3 soft delete. One statement is run per row
    ''' that needs it, and the work is committed only if at least one statement ran and none failed.
    ''' Errors are gathered and shown only after the rollback, as the rule below requires.
    ''' </summary>
    Private Function P_Update() As Boolean
        Dim strSQL, strName1, strName2, strKingaku, strSuryo, strYobiTxt, strYobiDbl, strSortId, strApostro2 As String
        Dim IntRowCount, IntKeyMax As Integer
        Dim DblRetKeyNo As Double
        Dim IntId, IntKeyNo, IntErrorCnt, IntUpdErrCnt, IntGrpCd As Integer
        Dim IntRtn, IntOptionFlg As Integer
        Dim IntUpdMode As Integer
        Dim strKingakuOld, strSuryoOld, strYobiDblOld, strSortIdOld As String
        Dim strMsg, strMode As String
        Dim IntBtn As Integer
        Dim strErrRetMsg, strErrRetMode As String
        Dim intErrRetBtn As Integer
        Dim StrWhere As String
        Dim OleDbTraNsaction As OleDbTransaction
        Dim BoolRivRtn As Boolean
        Dim Cmd_Mst_Upd As OleDbCommand
        Dim StrUpdSQL As String
        BoolRivRtn = False
        ' With no rows at all there is nothing to compare, so no transaction is opened. The blank
        ' new row, when present, is counted in RowCount but falls into mode 0 in the loop.
        If DataGridViewEx1.RowCount <= 0 Then
            BoolRivRtn = True
            P_Update = BoolRivRtn
            Exit Function
        End If
        'Key値の最大値取得
        StrWhere = "WHERE GrpCd=" & CStr(ObjIntGrpCd) & " "
        ' The highest existing DtlKey for this group is read before the transaction begins, with
        ' no DeleteFlg filter. Soft-deleted keys are therefore counted as well, and new rows never
        ' reuse them.
        IntKeyMax = ComMjOLE.P_GetMaxValue("TblMfCarEtc", "DtlKey", StrWhere)
        OleDbTraNsaction = ComMjOLE.PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        '*******************************************************************************
        ' TrNsActionスタートからロールバックまたはコミットが終わるまで間違ってもMsgBox
        ' を起こしてはならない.
        '*******************************************************************************
        IntRowCount = 0
        IntUpdErrCnt = 0
        StrUpdSQL = ""
        ' The defaults are reset on every row so that values from the previous row cannot carry
        ' over. Non-numeric quantity and amount cells count as 0, and a non-numeric sort cell
        ' counts as 100.
        For i As Integer = 0 To DataGridViewEx1.RowCount - 1
            strName1 = ""
            strKingaku = "0"
            strSuryo = "0"
            strSortId = "100"
            ' A row with a name is either an existing record, when ID_NO is filled, or an
            ' addition, when ID_NO is empty. A row whose name has been blanked is handled in the
            ' Else branch as a deletion or as nothing.
            If Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, i).Value & Space(1)) <> "" Then
                '削除チェック
                If Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.ID_NO, i).Value & Space(1)) <> "" Then
                    strName1 = Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, i).Value & Space(1))
                    strName2 = Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME_OLD, i).Value & Space(1))
                    ' Both the current and the old value go through CDbl and then ToString, so the
                    ' comparison is numeric. For example, a current "1,234" and an old "1,234"
                    ' both become "1234". A current "00007" and an old "7" both become "7" and are
                    ' also equal.
                    If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Value & Space(1))) Then
                        Dim DblWork As Double
                        DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Value & Space(1)))
                        strKingaku = DblWork.ToString
                    End If
                    If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY_OLD, i).Value & Space(1))) Then
                        Dim DblWork As Double
                        DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY_OLD, i).Value & Space(1)))
                        strKingakuOld = DblWork.ToString
                    Else
                        strKingakuOld = "0"
                    End If
                    If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Value & Space(1))) Then
                        Dim DblWork As Double
                        DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Value & Space(1)))
                        strSuryo = DblWork.ToString
                    End If
                    If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO_OLD, i).Value & Space(1))) Then
                        Dim DblWork As Double
                        DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO_OLD, i).Value & Space(1)))
                        strSuryoOld = DblWork.ToString
                    Else
                        strSuryoOld = "0"
                    End If
                    If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Value & Space(1))) Then
                        Dim DblWork As Double
                        DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Value & Space(1)))
                        strSortId = DblWork.ToString
                    End If
                    If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT_OLD, i).Value & Space(1))) Then
                        Dim DblWork As Double
                        DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT_OLD, i).Value & Space(1)))
                        strSortIdOld = DblWork.ToString
                    Else
                        strSortIdOld = "100"
                    End If
                    ' Only the name, amount, quantity and sort value are compared. If all four
                    ' match the loaded copies, the row is skipped and its UpdateDay stays as it
                    ' was.
                    If strName1 = strName2 And strKingaku = strKingakuOld And strSuryo = strSuryoOld And strSortId = strSortIdOld Then
                        IntUpdMode = 0 'アップデートなし
                    Else
                        IntUpdMode = 2 'アップデート
                        ' The key for the UPDATE comes from the ID_NO cell, which was filled from
                        ' DtlKey when the grid was loaded.
                        IntKeyNo = CInt(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.ID_NO, i).Value & Space(1)))
                    End If
                Else
                    ' 追加
                    IntUpdMode = 1 '新規追加
                    ' Each added row takes the next key in grid order. For example, with a stored
                    ' maximum of 12, two new rows get keys 13 and 14. The counter lives only in
                    ' this call, so the keys are assigned anew on each save.
                    IntKeyMax = IntKeyMax + 1
                    IntKeyNo = IntKeyMax
                End If
                ' The values sent to the database are read again from the cells here. Amount and
                ' quantity go through CDbl, while the sort value keeps its trimmed cell text, such
                ' as "00007", and CDbl turns it into 7 when the parameter is added.
                strName1 = Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, i).Value & Space(1))
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Value & Space(1)))
                    strKingaku = CStr(DblWork)
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Value & Space(1)))
                    strSuryo = CStr(DblWork)
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Value & Space(1))) Then
                    strSortId = Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Value & Space(1))
                End If
            Else
                '空行
                If Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.ID_NO, i).Value & Space(1)) <> "" Then
                    ' A blanked name on a stored row becomes a soft delete. The record stays in
                    ' the table with DeleteFlg '1', and the DeleteFlg='0' filter in
                    ' P_FormSetGridEx1 hides it from the next reload.
                    IntUpdMode = 3  '削除
                    IntKeyNo = CInt(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.ID_NO, i).Value & Space(1)))
                Else
                    ' A blank name on a row without an ID is ignored. This covers the trailing new
                    ' row and any added row whose name was cleared before saving.
                    IntUpdMode = 0  'なにもしない 
                End If
            End If

            strSQL = ""
            ' A fresh command is created for each row. OLE DB matches ? markers by position, not
            ' by name, so the parameters must be added in the exact order their markers appear in
            ' the SQL text.
            Cmd_Mst_Upd = New System.Data.OleDb.OleDbCommand()
            Select Case IntUpdMode
                Case 1 ' 追加
                    strSQL = "INSERT INTO TblMfCarEtc"
                    strSQL = strSQL & " ("
                    strSQL = strSQL & "GrpCd, "
                    strSQL = strSQL & "DtlKey, "
                    strSQL = strSQL & "Name1, "
                    strSQL = strSQL & "Name2, "
                    strSQL = strSQL & "Kingaku, "
                    strSQL = strSQL & "Suryo, "
                    strSQL = strSQL & "YobiTxt, "
                    strSQL = strSQL & "YobiDbl, "
                    strSQL = strSQL & "SORT_ID, "
                    strSQL = strSQL & "CreateDay, "
                    strSQL = strSQL & "CreateUser, "
                    strSQL = strSQL & "UpdateDay, "
                    strSQL = strSQL & "UpdateUser, "
                    strSQL = strSQL & "DeleteFlg) "
                    strSQL = strSQL & "values ("
                    ' GrpCd and the new key come from Integer values written into the text. Name2
                    ' and YobiTxt are inserted as empty strings, YobiDbl as 0 and DeleteFlg as
                    ' '0'. That leaves eight ? markers, matched by the eight parameters below in
                    ' order: name, amount, quantity, sort, then create day, create user, update
                    ' day and update user.
                    strSQL = strSQL & "" & CStr(ObjIntGrpCd) & ","
                    strSQL = strSQL & "" & CStr(IntKeyNo) & ","
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "''" & ","
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "''" & ","
                    strSQL = strSQL & "0" & ","
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "'0'"
                    strSQL = strSQL & ")"
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Name1", strName1)
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Kingaku", CDbl(strKingaku))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Suryo", CDbl(strSuryo))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@SortId", CDbl(strSortId))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@CreateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@CreateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
                Case 2 ' アップデート
                    '旧値(前の名称)と現在の設定値が異なっている場合
                    strSQL = "UPDATE TblMfCarEtc "
                    strSQL = strSQL & "SET "
                    strSQL = strSQL & "Name1=?, "
                    strSQL = strSQL & "Kingaku=?, "
                    strSQL = strSQL & "Suryo=?, "
                    strSQL = strSQL & "SORT_ID=?, "
                    strSQL = strSQL & "UpdateDay=?, "
                    strSQL = strSQL & "UpdateUser=? "
                    ' The row is located by group and key together, because DtlKey values are
                    ' numbered within each group and repeat across groups.
                    strSQL = strSQL & "WHERE (GrpCd = " & CStr(ObjIntGrpCd) & ") and (DtlKey = " & CStr(IntKeyNo) & ") "
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Name1", strName1)
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Kingaku", CDbl(strKingaku))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Suryo", CDbl(strSuryo))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@SortId", CDbl(strSortId))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
                Case 3 ' 削除
                    strSQL = "UPDATE TblMfCarEtc "
                    strSQL = strSQL & "SET "
                    strSQL = strSQL & "DeleteFlg='1', "
                    strSQL = strSQL & "UpdateDay=?, "
                    strSQL = strSQL & "UpdateUser=? "
                    strSQL = strSQL & "WHERE (GrpCd = " & CStr(ObjIntGrpCd) & ") and (DtlKey = " & CStr(IntKeyNo) & ") "
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
            End Select
            ' Every statement runs inside the transaction. A failure is counted and its message
            ' and SQL are added to StrUpdSQL, and the loop carries on, so one save reports every
            ' failing row rather than only the first.
            If IntUpdMode <> 0 Then
                Try
                    Cmd_Mst_Upd.CommandText = strSQL
                    Cmd_Mst_Upd.Connection = ComMjOLE.PubCnDat
                    Cmd_Mst_Upd.Transaction = OleDbTraNsaction
                    Cmd_Mst_Upd.ExecuteNonQuery()
                    Cmd_Mst_Upd.Dispose()
                    IntRowCount = IntRowCount + 1
                Catch ex As Exception
                    IntUpdErrCnt = IntUpdErrCnt + 1
                    StrUpdSQL = StrUpdSQL & ex.Message.ToString & vbNewLine & "P_Update Error" & vbNewLine & strSQL & vbNewLine
                    Debug.Print(ex.Message.ToString & vbNewLine & "P_Update Error" & vbNewLine & strSQL)
                End Try
            End If
        Next
        ' The work is committed only when at least one statement ran and none failed. For example,
        ' three successful statements commit all three, but one failure among three rolls all of
        ' them back. When nothing changed, the empty transaction is rolled back and no message is
        ' shown, because StrUpdSQL is still empty.
        If IntRowCount > 0 And IntUpdErrCnt = 0 Then
            OleDbTraNsaction.Commit()
            BoolRivRtn = True
        Else
            OleDbTraNsaction.Rollback()
            If StrUpdSQL <> "" Then
                strErrRetMsg = StrUpdSQL
                strErrRetMode = "S"
                intErrRetBtn = 1
                Call ComMjMsgBox.S_MsgBox(strErrRetMsg, strErrRetMode, intErrRetBtn)
            End If
        End If
        ' The transaction is disposed only after the commit or rollback, and the message box above
        ' appears only after the rollback has finished.
        OleDbTraNsaction.Dispose()
        BoolRivRtn = True 'Commit or RollBack has been executed
        P_Update = BoolRivRtn
    End Function
    ''' <summary>
    ''' Mode-6 counterpart of P_Update. It uses the Ex2 indices and also compares and writes
    ''' YobiDbl. It parses every numeric cell before choosing the row's mode. When no statement ran
    ''' and none failed, it returns True without a commit or rollback. It returns False only after a
    ''' failed statement, which is what makes FormClosing show its message.
    ''' </summary>
    Private Function P_Update2Genka() As Boolean
        Dim strSQL, strName1, strName2, strKingaku, strSuryo, strYobiTxt, strYobiDbl, strSortId, strApostro2 As String
        Dim IntRowCount, IntKeyMax As Integer
        Dim DblRetKeyNo As Double
        Dim IntId, IntKeyNo, IntErrorCnt, IntUpdErrCnt, IntGrpCd As Integer
        Dim IntRtn, IntOptionFlg As Integer
        Dim IntUpdMode As Integer
        Dim strKingakuOld, strSuryoOld, strYobiDblOld, strSortIdOld As String
        Dim strMsg, strMode As String
        Dim IntBtn As Integer
        Dim strErrRetMsg, strErrRetMode As String
        Dim intErrRetBtn As Integer
        Dim StrWhere As String
        Dim OleDbTraNsaction As OleDbTransaction
        Dim BoolRivRtn As Boolean
        Dim Cmd_Mst_Upd As OleDbCommand
        Dim StrUpdSQL As String
        ' CD=6 付属品設定
        BoolRivRtn = False
        If DataGridViewEx1.RowCount <= 0 Then
            BoolRivRtn = True
            P_Update2Genka = BoolRivRtn
            Exit Function
        End If
        'Key値の最大値取得
        StrWhere = "WHERE GrpCd=" & CStr(ObjIntGrpCd) & " "
        ' As in P_Update, the maximum key is taken over all rows of the group, deleted ones
        ' included, before the transaction starts.
        IntKeyMax = ComMjOLE.P_GetMaxValue("TblMfCarEtc", "DtlKey", StrWhere)
        OleDbTraNsaction = ComMjOLE.PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)
        '*******************************************************************************
        ' TrNsActionスタートからロールバックまたはコミットが終わるまで間違ってもMsgBox
        ' を起こしてはならない.
        '*******************************************************************************
        IntRowCount = 0
        IntUpdErrCnt = 0
        StrUpdSQL = ""
        For i As Integer = 0 To DataGridViewEx1.RowCount - 1
            strName1 = ""
            strKingaku = "0"
            strYobiDbl = "0"
            strSuryo = "0"
            strSortId = "100"
            If Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME, i).Value & Space(1)) <> "" Then
                strName1 = Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME, i).Value & Space(1))
                strName2 = Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME_OLD, i).Value & Space(1))
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, i).Value & Space(1)))
                    strKingaku = DblWork.ToString
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY_OLD, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY_OLD, i).Value & Space(1)))
                    strKingakuOld = DblWork.ToString
                Else
                    strKingakuOld = "0"
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, i).Value & Space(1)))
                    strYobiDbl = DblWork.ToString
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL_OLD, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL_OLD, i).Value & Space(1)))
                    strYobiDblOld = DblWork.ToString
                Else
                    strYobiDblOld = "0"
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, i).Value & Space(1)))
                    strSuryo = DblWork.ToString
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO_OLD, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO_OLD, i).Value & Space(1)))
                    strSuryoOld = DblWork.ToString
                Else
                    strSuryoOld = "0"
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i).Value & Space(1)))
                    strSortId = DblWork.ToString
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT_OLD, i).Value & Space(1))) Then
                    Dim DblWork As Double
                    DblWork = CDbl(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT_OLD, i).Value & Space(1)))
                    strSortIdOld = DblWork.ToString
                Else
                    strSortIdOld = "100"
                End If
                '削除チェック
                If Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.ID_NO, i).Value & Space(1)) <> "" Then
                    ' YobiDbl is compared in the same normalised way as the other numbers, so
                    ' changing only the extra-value column is enough to trigger an UPDATE.
                    If strName1 = strName2 And strKingaku = strKingakuOld And strYobiDbl = strYobiDblOld And strSuryo = strSuryoOld And strSortId = strSortIdOld Then
                        IntUpdMode = 0 'アップデートなし
                    Else
                        IntUpdMode = 2 'アップデート
                        IntKeyNo = CInt(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.ID_NO, i).Value & Space(1)))
                    End If
                Else
                    ' 追加
                    IntUpdMode = 1 '新規追加
                    IntKeyMax = IntKeyMax + 1
                    IntKeyNo = IntKeyMax
                End If
            Else
                '空行
                If Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.ID_NO, i).Value & Space(1)) <> "" Then
                    IntUpdMode = 3  '削除
                    IntKeyNo = CInt(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.ID_NO, i).Value & Space(1)))
                Else
                    IntUpdMode = 0  'なにもしない 
                End If
            End If
            strSQL = ""
            Cmd_Mst_Upd = New System.Data.OleDb.OleDbCommand()
            Select Case IntUpdMode
                Case 1 ' 追加
                    strSQL = "INSERT INTO TblMfCarEtc"
                    strSQL = strSQL & " ("
                    strSQL = strSQL & "GrpCd, "
                    strSQL = strSQL & "DtlKey, "
                    strSQL = strSQL & "Name1, "
                    strSQL = strSQL & "Name2, "
                    strSQL = strSQL & "Kingaku, "
                    strSQL = strSQL & "Suryo, "
                    strSQL = strSQL & "YobiTxt, "
                    strSQL = strSQL & "YobiDbl, "
                    strSQL = strSQL & "SORT_ID, "
                    strSQL = strSQL & "CreateDay, "
                    strSQL = strSQL & "CreateUser, "
                    strSQL = strSQL & "UpdateDay, "
                    strSQL = strSQL & "UpdateUser, "
                    strSQL = strSQL & "DeleteFlg) "
                    strSQL = strSQL & "values ("
                    strSQL = strSQL & "" & CStr(ObjIntGrpCd) & ","
                    strSQL = strSQL & "" & CStr(IntKeyNo) & ","
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "''" & ","
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "''" & ","
                    ' This layout inserts YobiDbl as a parameter rather than a literal 0, so there
                    ' are nine ? markers. The nine parameters below follow their order: name,
                    ' amount, quantity, extra value, sort, then the create and update day and
                    ' user.
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "?,"
                    strSQL = strSQL & "'0'"
                    strSQL = strSQL & ")"
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Name1", strName1)
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Kingaku", CDbl(strKingaku))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Suryo", CDbl(strSuryo))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@YobiDbl", CDbl(strYobiDbl))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@SortId", CDbl(strSortId))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@CreateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@CreateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
                Case 2 ' アップデート
                    '旧値(前の名称)と現在の設定値が異なっている場合
                    strSQL = "UPDATE TblMfCarEtc "
                    strSQL = strSQL & "SET "
                    strSQL = strSQL & "Name1=?, "
                    strSQL = strSQL & "Kingaku=?, "
                    strSQL = strSQL & "Suryo=?, "
                    strSQL = strSQL & "YobiDbl=?, "
                    strSQL = strSQL & "SORT_ID=?, "
                    strSQL = strSQL & "UpdateDay=?, "
                    strSQL = strSQL & "UpdateUser=? "
                    strSQL = strSQL & "WHERE (GrpCd = " & CStr(ObjIntGrpCd) & ") and (DtlKey = " & CStr(IntKeyNo) & ") "
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Name1", strName1)
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Kingaku", CDbl(strKingaku))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@Suryo", CDbl(strSuryo))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@YobiDbl", CDbl(strYobiDbl))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@SortId", CDbl(strSortId))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
                Case 3 ' 削除
                    strSQL = "UPDATE TblMfCarEtc "
                    strSQL = strSQL & "SET "
                    strSQL = strSQL & "DeleteFlg='1', "
                    strSQL = strSQL & "UpdateDay=?, "
                    strSQL = strSQL & "UpdateUser=? "
                    strSQL = strSQL & "WHERE (GrpCd = " & CStr(ObjIntGrpCd) & ") and (DtlKey = " & CStr(IntKeyNo) & ") "
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateDay", MjComStringProc.P_GetDayOfNow(1))
                    Cmd_Mst_Upd.Parameters.AddWithValue("@UpdateUser", Trim(ComMjVariable.PubStrUserId & Space(1)))
            End Select
            If IntUpdMode <> 0 Then
                Try
                    Cmd_Mst_Upd.CommandText = strSQL
                    Cmd_Mst_Upd.Connection = ComMjOLE.PubCnDat
                    Cmd_Mst_Upd.Transaction = OleDbTraNsaction
                    Cmd_Mst_Upd.ExecuteNonQuery()
                    Cmd_Mst_Upd.Dispose()
                    IntRowCount = IntRowCount + 1
                Catch ex As Exception
                    IntUpdErrCnt = IntUpdErrCnt + 1
                    StrUpdSQL = StrUpdSQL & ex.Message.ToString & vbNewLine & "P_Update2Genka Error" & vbNewLine & strSQL & vbNewLine
                    Debug.Print(ex.Message.ToString & vbNewLine & "P_Update2Genka Error" & vbNewLine & strSQL)
                End Try
            End If
        Next
        If IntRowCount > 0 And IntUpdErrCnt = 0 Then
            OleDbTraNsaction.Commit()
            BoolRivRtn = True
        Else
            ' With no statements run and no errors, the transaction is only disposed below, and
            ' disposing it discards the empty transaction.
            If IntUpdErrCnt = 0 Then
                '更新または追加するデータがない場合
                BoolRivRtn = True
            Else
                OleDbTraNsaction.Rollback()
                If StrUpdSQL <> "" Then
                    strErrRetMsg = StrUpdSQL
                    strErrRetMode = "S"
                    intErrRetBtn = 1
                    Call ComMjMsgBox.S_MsgBox(strErrRetMsg, strErrRetMode, intErrRetBtn)
                End If
            End If
        End If
        OleDbTraNsaction.Dispose()
        P_Update2Genka = BoolRivRtn
    End Function
    ''' <summary>
    ''' Rebuilds the standard-layout columns from scratch. Inserting each column at its enum index
    ''' in ascending order lines the grid indices up with ObjDataGridViewEx1. The width fields from
    ''' Load decide which columns are visible. It also empties the grid, so it must be followed by a
    ''' fill.
    ''' </summary>
    Private Sub S_GridInit1()
        Dim ColTblSmplBtn As DataGridViewButtonColumn = New DataGridViewButtonColumn
        Dim ColTblSmplText2 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText3 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText4 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText5 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText6 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText7 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText8 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText9 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplTextA As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn

        Me.DataGridViewEx1.Columns.Clear()
        ' 先頭列 選択ボタン
        ColTblSmplBtn.Name = "SELECT_BTN"
        ColTblSmplBtn.HeaderText = "選択"
        ColTblSmplBtn.Text = "F5:選択"
        ' The button column's minimum width is then raised to its final width, so the user cannot
        ' drag it narrower. The text columns take the configured width directly as their minimum.
        ColTblSmplBtn.Width = Math.Max(ObjGridWidthSel1, ColTblSmplBtn.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplBtn.MinimumWidth = ColTblSmplBtn.Width
        ColTblSmplBtn.UseColumnTextForButtonValue = True
        ColTblSmplBtn.DefaultCellStyle.BackColor = Color.LightGray
        ' A configured width of 2 hides the column, but it still exists at its index. The fill and
        ' update code can therefore write and read it regardless of the mode.
        If ObjGridWidthSel1 = 2 Then
            ColTblSmplBtn.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.SEL_BTN, ColTblSmplBtn)
        '名称
        ColTblSmplText2.HeaderText = "名称"
        ColTblSmplText2.Name = "TextColumn2"
        ColTblSmplText2.Width = Math.Max(ObjGridWidthSel2, ColTblSmplText2.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText2.MinimumWidth = ObjGridWidthSel2
        ColTblSmplText2.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText2.ReadOnly = False
        ColTblSmplText2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' The name's character limit follows the mode, so the grid itself stops typing once the
        ' limit is reached. For example, mode 8 allows 4 characters.
        ColTblSmplText2.MaxInputLength = ObjIntMaxLength
        If ObjGridWidthSel2 = 2 Then
            ColTblSmplText2.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.TXT_NAME, ColTblSmplText2)
        DataGridViewEx1.Columns(ObjDataGridViewEx1.TXT_NAME).ToolTipText = "削除するには名称を空白にして下さい。" & vbNewLine & "設定可能文字数は " & CStr(ObjIntMaxLength) & " 文字です。"
        '数量
        ColTblSmplText3.HeaderText = "数量"
        ColTblSmplText3.Width = Math.Max(ObjGridWidthSel3, ColTblSmplText3.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText3.MinimumWidth = ObjGridWidthSel3
        ColTblSmplText3.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText3.ReadOnly = False
        ColTblSmplText3.DefaultCellStyle.Format = "#,##0.00"
        ColTblSmplText3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText3.Name = "TextColumn3"
        ColTblSmplText3.MaxInputLength = 10
        If ObjGridWidthSel3 = 2 Then
            ColTblSmplText3.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.NUM_SURYO, ColTblSmplText3)
        '金額
        ColTblSmplText4.HeaderText = "金額"
        ColTblSmplText4.Width = Math.Max(ObjGridWidthSel4, ColTblSmplText4.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText4.MinimumWidth = ObjGridWidthSel4
        ColTblSmplText4.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText4.ReadOnly = False
        ColTblSmplText4.DefaultCellStyle.Format = "#,##0"
        ColTblSmplText4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText4.Name = "TextColumn4"
        ColTblSmplText4.MaxInputLength = 10
        If ObjGridWidthSel4 = 2 Then
            ColTblSmplText4.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.NUM_MONEY, ColTblSmplText4)
        ColTblSmplText5.HeaderText = "並び"
        ColTblSmplText5.Width = Math.Max(ObjGridWidthSel5, ColTblSmplText5.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText5.MinimumWidth = ObjGridWidthSel5
        ColTblSmplText5.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText5.ReadOnly = False
        ColTblSmplText5.DefaultCellStyle.Format = "00000"
        ColTblSmplText5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText5.Name = "TextColumn5"
        ' A limit of 5 characters, together with the digits-only key filter, keeps typed sort
        ' values between 0 and 99999.
        ColTblSmplText5.MaxInputLength = 5
        If ObjGridWidthSel5 = 2 Then
            ColTblSmplText5.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.NUM_SORT, ColTblSmplText5)
        DataGridViewEx1.Columns(ObjDataGridViewEx1.NUM_SORT).ToolTipText = "選択リスト等の並びの設定ができます。" & vbNewLine & "上位に表示したいデータの数値を小さく" & _
                                                                            "(最小値=0)設定して下さい。"
        ColTblSmplText6.HeaderText = "CD"
        ColTblSmplText6.Width = Math.Max(ObjGridWidthSel6, ColTblSmplText6.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText6.MinimumWidth = ObjGridWidthSel6
        ColTblSmplText6.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ' The CD column shows the stored key and can never be edited. CellEnter also moves focus
        ' past it with a Tab.
        ColTblSmplText6.ReadOnly = True
        ColTblSmplText6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText6.Name = "TextColumn6"
        If ObjGridWidthSel6 = 2 Then
            ColTblSmplText6.Visible = False
        Else
            ColTblSmplText6.ReadOnly = True
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.ID_NO, ColTblSmplText6)

        '以前の値
        '名称
        ColTblSmplText7.HeaderText = "名称"
        ColTblSmplText7.Name = "TextColumn7"
        ' The hidden old-value columns are always 2 wide and invisible. They hold only what the
        ' fill loaded, so the update code can compare the current values against them.
        ColTblSmplText7.Width = Math.Max(2, ColTblSmplText7.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText7.MinimumWidth = 2
        ColTblSmplText7.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText7.ReadOnly = True
        ColTblSmplText7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColTblSmplText7.MaxInputLength = ObjIntMaxLength
        ColTblSmplText7.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.TXT_NAME_OLD, ColTblSmplText7)
        '数量
        ColTblSmplText8.HeaderText = "数量"
        ColTblSmplText8.Width = Math.Max(2, ColTblSmplText8.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText8.MinimumWidth = 2
        ColTblSmplText8.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText8.ReadOnly = True
        ColTblSmplText8.Name = "TextColumn8"
        ColTblSmplText8.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.NUM_SURYO_OLD, ColTblSmplText8)
        '金額
        ColTblSmplText9.HeaderText = "金額"
        ColTblSmplText9.Width = Math.Max(2, ColTblSmplText9.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText9.MinimumWidth = 2
        ColTblSmplText9.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText9.ReadOnly = True
        ColTblSmplText9.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText9.Name = "TextColumn9"
        ColTblSmplText9.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.NUM_MONEY_OLD, ColTblSmplText9)
        '並び
        ColTblSmplTextA.HeaderText = "並び"
        ColTblSmplTextA.Width = Math.Max(2, ColTblSmplTextA.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextA.MinimumWidth = 2
        ColTblSmplTextA.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextA.ReadOnly = True
        ColTblSmplTextA.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextA.Name = "TextColumnA"
        ColTblSmplTextA.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx1.NUM_SORT_OLD, ColTblSmplTextA)

        DataGridViewEx1.AutoGenerateColumns = False
        ' With EditOnKeystrokeOrF2, a cell starts editing when the user types or presses F2, so
        ' moving around with arrow keys does not open editors.
        DataGridViewEx1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        DataGridViewEx1.AllowUserToAddRows = False
        DataGridViewEx1.MultiSelect = False
        ' AllowUserToAddRows is switched off and RowCount is set to 0 before the fill. The fill
        ' grows RowCount from zero, and it turns the new row back on only after the last record is
        ' loaded.
        DataGridViewEx1.RowCount = 0
        'ヘッダーの表示位置とサイズ
        DataGridViewEx1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewEx1.ColumnHeadersHeight = 30
        DataGridViewEx1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewEx1.RowHeadersVisible = False
        DataGridViewEx1.ScrollBars = ScrollBars.Both
    End Sub
    ''' <summary>
    ''' Mode-6 column layout, built the same way as S_GridInit1 but following ObjDataGridViewEx2.
    ''' The extra-value column is inserted at index 4, the sort column follows at 5, and a hidden CD
    ''' column and five hidden old-value columns come after them.
    ''' </summary>
    Private Sub S_GridInit2()
        'CD=6　付属品設定
        Dim ColTblSmplBtn As DataGridViewButtonColumn = New DataGridViewButtonColumn
        Dim ColTblSmplText2 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText3 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Dim ColTblSmplText4 As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn

        Me.DataGridViewEx1.Columns.Clear()
        ' 先頭列 選択ボタン
        ColTblSmplBtn.Name = "SELECT_BTN"
        ColTblSmplBtn.HeaderText = "選択"
        ColTblSmplBtn.Text = "F5:選択"
        ColTblSmplBtn.Width = Math.Max(ObjGridWidthSel1, ColTblSmplBtn.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplBtn.MinimumWidth = ColTblSmplBtn.Width
        ColTblSmplBtn.UseColumnTextForButtonValue = True
        ColTblSmplBtn.DefaultCellStyle.BackColor = Color.LightGray
        If ObjGridWidthSel1 = 2 Then
            ColTblSmplBtn.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.SEL_BTN, ColTblSmplBtn)
        '名称
        ColTblSmplText2.HeaderText = "名称"
        ColTblSmplText2.Name = "TextColumn2"
        ColTblSmplText2.Width = Math.Max(ObjGridWidthSel2, ColTblSmplText2.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText2.MinimumWidth = ObjGridWidthSel2
        ColTblSmplText2.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText2.ReadOnly = False
        ColTblSmplText2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColTblSmplText2.MaxInputLength = ObjIntMaxLength
        If ObjGridWidthSel2 = 2 Then
            ColTblSmplText2.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.TXT_NAME, ColTblSmplText2)
        DataGridViewEx1.Columns(ObjDataGridViewEx2.TXT_NAME).ToolTipText = "削除するには名称を空白にして下さい。" & vbNewLine & "設定可能文字数は " & CStr(ObjIntMaxLength) & " 文字です。"
        '数量
        ColTblSmplText3.HeaderText = "数量"
        ColTblSmplText3.Width = Math.Max(ObjGridWidthSel3, ColTblSmplText3.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText3.MinimumWidth = ObjGridWidthSel3
        ColTblSmplText3.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText3.ReadOnly = False
        ColTblSmplText3.DefaultCellStyle.Format = "#,##0.00"
        ColTblSmplText3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText3.Name = "TextColumn3"
        ColTblSmplText3.MaxInputLength = 10
        If ObjGridWidthSel3 = 2 Then
            ColTblSmplText3.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_SURYO, ColTblSmplText3)
        '金額
        ColTblSmplText4.HeaderText = "金額"
        ColTblSmplText4.Width = Math.Max(ObjGridWidthSel4, ColTblSmplText4.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplText4.MinimumWidth = ObjGridWidthSel4
        ColTblSmplText4.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplText4.ReadOnly = False
        ColTblSmplText4.DefaultCellStyle.Format = "#,##0"
        ColTblSmplText4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplText4.Name = "TextColumn4"
        ColTblSmplText4.MaxInputLength = 10
        If ObjGridWidthSel4 = 2 Then
            ColTblSmplText4.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_MONEY, ColTblSmplText4)
        '単原価
        Dim ColTblSmplTextB As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ' The extra-value column is formatted with the same whole-number pattern that the fill and
        ' CellValidated use for YobiDbl. Its width comes from Sel5.
        ColTblSmplTextB.HeaderText = "単原価"
        ColTblSmplTextB.Width = Math.Max(ObjGridWidthSel5, ColTblSmplTextB.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextB.MinimumWidth = ObjGridWidthSel5
        ColTblSmplTextB.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextB.ReadOnly = False
        ColTblSmplTextB.DefaultCellStyle.Format = "#,##0"
        ColTblSmplTextB.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextB.Name = "TextColumnB"
        ColTblSmplTextB.MaxInputLength = 10
        If ObjGridWidthSel4 = 2 Then
            ColTblSmplText4.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_YOBI_DBL, ColTblSmplTextB)

        '並び
        Dim ColTblSmplTextC As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColTblSmplTextC.HeaderText = "並び"
        ' In this layout the sort column takes its width from Sel6, which mode 6 sets to 50, and
        ' it keeps the same 5-character limit and 00000 format as the standard layout.
        ColTblSmplTextC.Width = Math.Max(ObjGridWidthSel6, ColTblSmplTextC.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextC.MinimumWidth = ObjGridWidthSel6
        ColTblSmplTextC.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextC.ReadOnly = False
        ColTblSmplTextC.DefaultCellStyle.Format = "00000"
        ColTblSmplTextC.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextC.Name = "TextColumn5"
        ColTblSmplTextC.MaxInputLength = 5
        If ObjGridWidthSel5 = 2 Then
            ColTblSmplTextC.Visible = False
        End If
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_SORT, ColTblSmplTextC)
        DataGridViewEx1.Columns(ObjDataGridViewEx2.NUM_SORT).ToolTipText = "選択リスト等の並びの設定ができます。" & vbNewLine & "上位に表示したいデータの数値を小さく" & _
                                                                            "(最小値=0)設定して下さい。"
        Dim ColTblSmplTextD As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ' Here the CD column is always hidden at width 2, whatever the width fields say. Mode 6
        ' therefore never shows the stored key, although ID_NO still holds it for the update.
        ColTblSmplTextD.HeaderText = "CD"
        ColTblSmplTextD.Width = Math.Max(2, ColTblSmplTextD.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextD.MinimumWidth = 2
        ColTblSmplTextD.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextD.ReadOnly = True
        ColTblSmplTextD.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextD.Name = "TextColumn6"
        ColTblSmplTextD.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.ID_NO, ColTblSmplTextD)

        '以前の値
        '名称
        Dim ColTblSmplTextE As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColTblSmplTextE.HeaderText = "名称"
        ColTblSmplTextE.Name = "TextColumn7"
        ColTblSmplTextE.Width = Math.Max(2, ColTblSmplTextE.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextE.MinimumWidth = 2
        ColTblSmplTextE.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextE.ReadOnly = True
        ColTblSmplTextE.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColTblSmplTextE.MaxInputLength = ObjIntMaxLength
        ColTblSmplTextE.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.TXT_NAME_OLD, ColTblSmplTextE)
        '数量
        Dim ColTblSmplTextF As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColTblSmplTextF.HeaderText = "数量"
        ColTblSmplTextF.Width = Math.Max(2, ColTblSmplTextF.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextF.MinimumWidth = 2
        ColTblSmplTextF.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextF.ReadOnly = True
        ColTblSmplTextF.Name = "TextColumn8"
        ColTblSmplTextF.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_SURYO_OLD, ColTblSmplTextF)
        '金額
        Dim ColTblSmplTextG As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColTblSmplTextG.HeaderText = "金額"
        ColTblSmplTextG.Width = Math.Max(2, ColTblSmplTextG.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextG.MinimumWidth = 2
        ColTblSmplTextG.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextG.ReadOnly = True
        ColTblSmplTextG.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextG.Name = "TextColumn9"
        ColTblSmplTextG.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_MONEY_OLD, ColTblSmplTextG)
        '並び
        Dim ColTblSmplTextH As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColTblSmplTextH.HeaderText = "並び"
        ColTblSmplTextH.Width = Math.Max(2, ColTblSmplTextH.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextH.MinimumWidth = 2
        ColTblSmplTextH.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextH.ReadOnly = True
        ColTblSmplTextH.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextH.Name = "TextColumnA"
        ColTblSmplTextH.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_SORT_OLD, ColTblSmplTextH)

        '単原価
        Dim ColTblSmplTextI As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ColTblSmplTextI.HeaderText = "並び"
        ColTblSmplTextI.Width = Math.Max(2, ColTblSmplTextI.MinimumWidth) ' .NET は最小幅未満を最小幅に上げる（Mono は例外）
        ColTblSmplTextI.MinimumWidth = 2
        ColTblSmplTextI.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ColTblSmplTextI.ReadOnly = True
        ColTblSmplTextI.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTblSmplTextI.Name = "TextColumnC"
        ColTblSmplTextI.Visible = False
        DataGridViewEx1.Columns.Insert(ObjDataGridViewEx2.NUM_YOBI_DBL_OLD, ColTblSmplTextI)

        DataGridViewEx1.AutoGenerateColumns = False
        DataGridViewEx1.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        DataGridViewEx1.AllowUserToAddRows = False
        DataGridViewEx1.MultiSelect = False
        DataGridViewEx1.RowCount = 0
        'ヘッダーの表示位置とサイズ
        DataGridViewEx1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridViewEx1.ColumnHeadersHeight = 30
        DataGridViewEx1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridViewEx1.RowHeadersVisible = False
        DataGridViewEx1.ScrollBars = ScrollBars.Both
    End Sub
    ''' <summary>
    ''' Checks the numeric cells of the standard layout before a save. It returns True for an empty
    ''' grid or when every named row has numeric sort, amount and quantity values. Otherwise it
    ''' paints the failing cells red, moves the current cell to the last one found, shows one
    ''' message and returns False.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim i, IntErrorCnt As Integer
        P_DataCheck = False
        If DataGridViewEx1.RowCount = 0 Then
            P_DataCheck = True
            Exit Function
        End If
        ' Moving the current cell across the row first commits any edit still in progress. The
        ' loop below then checks the typed value rather than the value from before the edit.
        Call S_GridMoveCurrentCell(DataGridViewEx1)
        IntErrorCnt = 0
        For i = 0 To DataGridViewEx1.RowCount - 1
            ' The colours are reset on every check, so a cell corrected since the last attempt
            ' loses its red background.
            DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Style.BackColor = Color.White
            DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Style.BackColor = Color.White
            DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Style.BackColor = Color.White
            ' A row with a blank name is either a deletion or an unused row. Its sort cell is set
            ' to 0 so that no leftover text in the numeric cells can make the check fail.
            If Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.TXT_NAME, i).Value & Space(1)) = "" Then
                DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Value = 0
            Else
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i).Style.BackColor = Color.Red
                    ' Each failure moves the current cell, so after the loop the focus rests on
                    ' the last failing cell in row order.
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SORT, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i).Style.BackColor = Color.Red
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_MONEY, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i).Style.BackColor = Color.Red
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx1.NUM_SURYO, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
            End If
        Next
        ' The message is shown once for the whole pass, however many cells failed.
        If IntErrorCnt = 0 Then
            P_DataCheck = True
            Exit Function
        Else
            Call ComMjMsgBox.S_MsgBox("数値を設定して下さい。", "S", 1)
        End If
    End Function
    ''' <summary>
    ''' Mode-6 counterpart of P_DataCheck. It uses the Ex2 indices and also requires a numeric extra
    ''' value on every named row.
    ''' </summary>
    Private Function P_DataCheckGenka() As Boolean
        'CD=6　付属品設定
        Dim i, IntErrorCnt As Integer
        P_DataCheckGenka = False
        If DataGridViewEx1.RowCount = 0 Then
            P_DataCheckGenka = True
            Exit Function
        End If
        Call S_GridMoveCurrentCell(DataGridViewEx1)
        IntErrorCnt = 0
        For i = 0 To DataGridViewEx1.RowCount - 1
            DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i).Style.BackColor = Color.White
            DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, i).Style.BackColor = Color.White
            DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, i).Style.BackColor = Color.White
            DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, i).Style.BackColor = Color.White
            If Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.TXT_NAME, i).Value & Space(1)) = "" Then
                DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i).Value = 0
            Else
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i).Style.BackColor = Color.Red
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SORT, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, i).Style.BackColor = Color.Red
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_MONEY, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, i).Style.BackColor = Color.Red
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_SURYO, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
                If IsNumeric(Trim(DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, i).Value & Space(1))) = True Then
                Else
                    DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, i).Style.BackColor = Color.Red
                    DataGridViewEx1.CurrentCell = DataGridViewEx1.Item(ObjDataGridViewEx2.NUM_YOBI_DBL, i)
                    IntErrorCnt = IntErrorCnt + 1
                End If
            End If
        Next
        If IntErrorCnt = 0 Then
            P_DataCheckGenka = True
            Exit Function
        Else
            Call ComMjMsgBox.S_MsgBox("数値を設定して下さい。", "S", 1)
        End If
    End Function
    ''' <summary>
    ''' Commits any pending cell edit by moving the current cell across every visible column of the
    ''' current row and then back to where it started. Focus is finally returned to whatever control
    ''' had it. Any exception is only written to the debug output, so a failure here never stops the
    ''' save.
    ''' </summary>
    Private Sub S_GridMoveCurrentCell(ByVal InObjName As DataGridView)
        Dim i As Integer
        Dim IntColIdx, IntRowIdx As Integer
        Try
            ' The active control is remembered because focusing the grid steals focus. For
            ' example, pressing F1 while typing in the search box should leave the caret in the
            ' search box.
            Dim tempObj As Object = Me.ActiveControl
            ' With no current cell, row 0 is used. Both callers return early when RowCount is 0,
            ' so row 0 exists whenever this runs.
            InObjName.Focus()
            If InObjName.CurrentCell Is Nothing Then
                IntRowIdx = 0
                IntColIdx = 0
            Else
                IntRowIdx = InObjName.CurrentCell.RowIndex
                IntColIdx = InObjName.CurrentCell.ColumnIndex
            End If
            ' Setting CurrentCell to each visible cell in turn ends the edit of the cell that was
            ' open. Hidden columns are skipped because a hidden cell cannot become current.
            For i = 0 To InObjName.ColumnCount - 1
                If InObjName(i, IntRowIdx).Visible = True Then
                    InObjName.CurrentCell = InObjName(i, IntRowIdx)
                End If
            Next
            ' Afterwards the original cell becomes current again, so Tab and arrow navigation
            ' carry on from where the user was.
            If InObjName.CurrentCell Is Nothing Then
            Else
                'データグリッドがTABで移動できるようにする
                InObjName.CurrentCell = InObjName(IntColIdx, IntRowIdx)
            End If
            'カレントを元の位置に戻す
            tempObj.focus()
        Catch ex As Exception
            Debug.Print(ex.ToString & " S_GridMoveCurrentCell")
        End Try
    End Sub

End Class
