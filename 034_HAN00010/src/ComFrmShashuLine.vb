' Shows and maintains the vehicle kind records of table TblMfCarKind in a FarPoint spread grid,
' filtered by the car name chosen in CmbCarName, and behaves in two ways depending on
' PubIntCtrl001. When it is 1, the grid is read-only with a select button column, and picking a
' row copies its car name and kind into PubStrSelectIndex1 and PubStrSelectIndex2 and closes the
' form. Otherwise the cells are editable and a blank row is kept at the bottom. Each car name
' change or form close then runs P_DataCheck and P_Update, which compare every row with hidden
' copies of its loaded values and write inserts, updates and soft deletes in one transaction,
' after which P_FormSet reloads the grid. ObjFirstFlg suppresses that save path while Load is
' still setting up controls, and the shared connection PubCnDat is closed on exit only if this
' form opened it.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Imports System.Data.OleDb

Public Class ComFrmShashuLine

    Enum ObjSpd 'スプレッドの列定数に名前を割り当てる列挙体 
        Sel_Btn = 0
        NameOfCar = 1
        Name_Txt = 2
        Sort_Num = 3
        NameOfCar_Old = 4
        Name_Txt_Old = 5
        Sort_Num_Old = 6
        KindOfCarKey = 7

    End Enum

    Dim ObjIntMinWidth As Integer '最小幅の定義
    Dim ObjIntMinHeight As Integer '最小高の定義
    ''' <summary>
    ''' True from the start of Load until its last line; CmbCarName_SelectedIndexChanged and the
    ''' FormClosing handler exit at once while it is set, so selecting the initial combo item or
    ''' closing after a failed open never validates or saves.
    ''' </summary>
    Dim ObjFirstFlg As Boolean
    Const ObjSpdColMax = 8 'スプレッド列数
    Dim gc1, gc2, gc3 As GradientHeaderRenderer

    Dim lBorder1, lBorder2, lBorder3 As LineBorder

    ''' <summary>
    ''' Combo text whose rows are currently shown in the grid; compared with CmbCarName.Text to
    ''' ignore events that do not change the selection, and written back to the combo when
    ''' validation fails.
    ''' </summary>
    Dim ObjStrSelCarNameOld As String
    ''' <summary>
    ''' Set only when Load itself opened the data database, so FormClosed closes only a connection
    ''' this form opened.
    ''' </summary>
    Dim ObjBlnDbMyOpen As Boolean

    ''' <summary>
    ''' Switches the grid to another car name: in edit mode it first validates and saves the rows of
    ''' the previous name, then reloads rows for the new selection and appends a fresh blank input
    ''' row.
    ''' </summary>
    Private Sub CmbCarName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCarName.SelectedIndexChanged
        Dim TmpIntRtn As Integer
        Dim TmpStrMsg As String
        Dim TmpStrMsgId As String
        Dim TmpIntIcon As Integer

        ' This also stops the re-entrant call caused by restoring the old text below, because Text
        ' then equals the remembered value.
        If ObjStrSelCarNameOld = CmbCarName.Text Then
            Exit Sub
        End If

        ' Load sets SelectedIndex while the grid still has zero rows; returning here avoids saving
        ' that empty grid.
        If ObjFirstFlg = True Then
            Exit Sub
        End If


        If ComMjVariable.PubIntCtrl001 = 1 Then
        Else
            ' A validation failure puts the previous name back so the user's edits stay on screen
            ' with their red cells; the reload below is not reached.
            If P_DataCheck() = False Then
                CmbCarName.Text = ObjStrSelCarNameOld
                Exit Sub
            End If
            ' A failed save only shows a message; execution continues to the reload, which fills
            ' the grid from the database again.
            If P_Update() = False Then
                TmpStrMsg = "車種設定に失敗しました。"
                TmpStrMsgId = "S"
                TmpIntIcon = 1
                ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
            End If
        End If

        ' P_FormSet returns the number of rows it loaded; zero triggers the no-data notice.
        TmpIntRtn = P_FormSet()

        If TmpIntRtn = 0 Then
            TmpStrMsg = "登録データは０件です。"
            TmpStrMsgId = "I"
            TmpIntIcon = 1
            ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
        End If

        ' Edit mode keeps one blank row after the loaded data for new entries.
        If ComMjVariable.PubIntCtrl001 <> 1 Then
            Call S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)
        End If

        ObjStrSelCarNameOld = CmbCarName.Text

    End Sub

    ''' <summary>
    ''' Closes the data connection only when Load opened it, leaving a connection opened elsewhere
    ''' untouched, then disposes the form.
    ''' </summary>
    Private Sub ComFrmShameiLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If ObjBlnDbMyOpen = True Then
            'データクローズ
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        Me.Dispose()
    End Sub

    ''' <summary>
    ''' In edit mode a close saves the grid first; failed validation cancels the close so the red
    ''' cells can be corrected, while a failed update reports an error but still lets the form
    ''' close.
    ''' </summary>
    Private Sub ComFrmShameiLine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim TmpStrMsg As String
        Dim TmpStrMsgId As String
        Dim TmpIntIcon As Integer

        If ObjFirstFlg = True Then
            Exit Sub
        End If

        If ComMjVariable.PubIntCtrl001 = 1 Then
            Exit Sub
        Else
            If P_DataCheck() = False Then
                e.Cancel = True
                Exit Sub
            End If
            If P_Update() = False Then
                TmpStrMsg = "車種設定に失敗しました。"
                TmpStrMsgId = "S"
                TmpIntIcon = 1
                ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
            End If
        End If

        Exit Sub
    End Sub

    Private Sub ComFrmShameiLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TmpIntRtn As Integer

        ObjFirstFlg = True

        ' KeyPreview lets ComFrmShameiLine_KeyDown see Enter and function keys before the focused
        ' control does.
        Me.KeyPreview = True
        ObjBlnDbMyOpen = False

        'データオープン
        If ComMjOLE.PubBlnOpenModeData = False Then
            ' The database is opened here only when PubBlnOpenModeData is False; on failure the
            ' form closes at once, and because ObjFirstFlg is still True the FormClosing handler
            ' skips saving.
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                Dim TmpStrMsg As String
                Dim TmpStrMsgId As String
                Dim TmpIntIcon As Integer
                TmpStrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                TmpStrMsgId = "S"
                TmpIntIcon = 1
                ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
                Me.Close()
                Exit Sub
            Else
                ObjBlnDbMyOpen = True
            End If
        End If

        ' Minimum size is 730 by 600 scaled by PubDblAdjustFactor and stored as Integer; with a
        ' factor of 1.25 the width is 912.5, which the implicit conversion rounds to even, giving
        ' 912.
        ObjIntMinWidth = 730 * PubDblAdjustFactor '最小幅の設定
        ObjIntMinHeight = 600 * PubDblAdjustFactor '最小高の設定

        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight

        ' The form caption is whatever P_GetVersion(0) returns.
        Me.Text = MjComFileCtrl.P_GetVersion(0)

        ' Later code relies on the combo layout: SelectedIndex 0 adds no car name filter, index 1
        ' stands for records whose name is none of the listed names, and indexes 2 and up are
        ' individual car names.
        Call ComMjComboBox.S_SetComboBox_TblMfCarNameNonCode(CmbCarName, 3, 0)
        CmbCarName.MaxDropDownItems = 20

        ' S_SpdInit must run before P_FormSet because it sets the column count, cell types and the
        ' zero RowCount that P_FormSet fills.
        Call S_SpdInit() 'スプレッドシート初期設定

        ' Appending a space before Trim turns a Nothing PubStrCtrl003 into an empty string instead
        ' of failing; the same pattern is used throughout this class for cell values.
        ObjStrSelCarNameOld = Trim(PubStrCtrl003 & Space(1))

        ' Setting SelectedIndex raises SelectedIndexChanged, which returns early because
        ' ObjFirstFlg is True, so P_FormSet is called explicitly below.
        If ObjStrSelCarNameOld <> "" Then
            CmbCarName.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbCarName, ObjStrSelCarNameOld)
        Else
            CmbCarName.SelectedIndex = 0
        End If

        TmpIntRtn = P_FormSet()

        If TmpIntRtn = 0 Then
            Dim TmpStrMsg As String
            Dim TmpStrMsgId As String
            Dim TmpIntIcon As Integer
            TmpStrMsg = "登録データは０件です。"
            TmpStrMsgId = "I"
            TmpIntIcon = 1
            ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)

            ' In mode 1 there is no row to select, so the form closes after the notice.
            If PubIntCtrl001 = 1 Then
                Me.Close()
            End If

        End If

        'ソートボタンをクリック可能に
        FpSpread1.ActiveSheet.Columns(ObjSpd.Name_Txt).AllowAutoSort = True
        FpSpread1.ActiveSheet.Columns(ObjSpd.Sort_Num).AllowAutoSort = True

        ' Mode 1 starts on the select button column; edit mode starts on the kind column (index 2)
        ' with permanent edit mode, so typing replaces the cell content.
        If PubIntCtrl001 = 1 Then
            lblInfo.Text = "選択ボタンをクリックして下さい。"
            FpSpread1.Focus()
            FpSpread1.ActiveSheet.ActiveRowIndex = 0
            FpSpread1.ActiveSheet.ActiveColumnIndex = 0
        Else
            lblInfo.Text = "削除：車種名称を空白にする"
            Call S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)

            FpSpread1.EditModePermanent = True
            FpSpread1.EditModeReplace = True
            FpSpread1.SetCursor(CursorType.IBeam, Cursors.Hand)
            FpSpread1.Focus()
            FpSpread1.ActiveSheet.ActiveRowIndex = 0
            FpSpread1.ActiveSheet.ActiveColumnIndex = 2
        End If

        ' From here on, combo changes and closing run the validation and save path.
        ObjFirstFlg = False
    End Sub

    ''' <summary>
    ''' Only three keys do anything: Enter on the select button column picks the active row, F12
    ''' closes the form through CmdBtn_Click and F10 calls S_CmdF10KeyRun; every other listed key
    ''' has an empty case.
    ''' </summary>
    Private Sub ComFrmShameiLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim TmpIntShift As Short
        Dim TmpIntKeyCode As Short
        Dim TmpIntKeyData As Short

        TmpIntKeyCode = CShort(e.KeyCode)
        ' Integer division by &H10000 drops the key code bits and keeps the modifier bits: Shift
        ' (&H10000) gives 1, Control (&H20000) gives 2 and Alt (&H40000) gives 4, so a plain Enter
        ' yields 0.
        TmpIntKeyData = CShort(e.KeyData \ &H10000)

        ' Only Control on its own sets TmpIntShift; Control with Shift makes Modifiers differ from
        ' Keys.Control, so that combination falls into the TmpIntKeyData branch instead.
        If e.Modifiers = Keys.Control Then
            TmpIntShift = 1
        Else
            TmpIntShift = 0
        End If

        If TmpIntShift = 0 Then
            If TmpIntKeyData = 0 Then
                Select Case TmpIntKeyCode

                    Case Keys.Enter
                        ' Enter is acted on only when the grid has rows and holds focus, and only
                        ' in column 0, the select button column.
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                        If Me.ActiveControl.Name <> FpSpread1.Name Then
                            Exit Sub
                        End If

                        If FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then
                            If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                            End If
                        End If

                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                    Case Keys.F7
                    Case Keys.F8
                    Case Keys.F9
                    Case Keys.F10
                        ' F10 is also intercepted in ProcessCmdKey, which marks it as handled.
                        Call S_CmdF10KeyRun()

                    Case Keys.F11
                    Case Keys.F12
                        ' Passing CmdExit as sender makes CmdBtn_Click take its Close branch.
                        Call CmdBtn_Click(Me.CmdExit, e)

                End Select
            Else
                Select Case TmpIntKeyCode
                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                End Select

            End If
        Else
            Select Case TmpIntKeyCode
                Case Keys.F11
                Case Keys.F12
                Case Keys.F1
                Case Keys.F2
                Case Keys.F3
                Case Keys.F4
                Case Keys.F5
                Case Keys.F6
                Case Keys.F7
                Case Keys.F8
                Case Keys.F9
                Case Keys.F10
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Keeps the form at least the minimum size set in Load and stretches the grid, message label
    ''' and exit button with it; On Error Resume Next ignores any layout error.
    ''' </summary>
    Private Sub ComFrmShameiLine_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next

        ' Assigning Width or Height here raises Resize again; the second pass finds the size at
        ' the minimum and assigns nothing.
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth '最小幅値より小さい場合は、最小幅値に最大化
        End If

        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight  '最小高値より小さい場合は、最小高値に最大化
        End If

        ' The offsets are scaled by PubDblAdjustFactor in the same way as the minimum size.
        FpSpread1.Width = Me.Width - (30 * PubDblAdjustFactor)
        FpSpread1.Height = Me.Height - (120 * PubDblAdjustFactor)

        lblInfo.Top = Me.Height - (60 * PubDblAdjustFactor)
        CmdExit.Top = Me.Height - (70 * PubDblAdjustFactor)

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Dispatches on the sender's Name; CmdExit closes the form, which runs the FormClosing save
    ''' logic.
    ''' </summary>
    Private Sub CmdBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Select Case CType(sender, Button).Name
            Case CmdExit.Name
                Me.Close()
        End Select
    End Sub


    ''' <summary>
    ''' A click chooses a row only in mode 1 and only in the select button column; a negative row
    ''' index is ignored.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        If PubIntCtrl001 <> 1 Then
            Exit Sub
        End If

        If e.Column <> ObjSpd.Sel_Btn Then
            Exit Sub
        End If

        If e.Row < 0 Then
            Exit Sub
        End If

        Call S_Selected(e.Row)

    End Sub

    ''' <summary>
    ''' When a cell enters edit mode this sets the IME for its column and, if the cell is in the
    ''' last row, appends another blank row so there is always an empty row below the one being
    ''' typed in.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn
        Dim TmpIntRow As Integer
        Dim TmpIntCol As Integer

        TmpIntRow = FpSpread1.ActiveSheet.ActiveRowIndex
        TmpIntCol = FpSpread1.ActiveSheet.ActiveColumnIndex

        If PubIntCtrl001 = 1 Then
            Exit Sub
        Else
            Select Case TmpIntCol
                Case ObjSpd.Name_Txt
                    ' The kind column takes Japanese text, so the IME is turned on; the sort
                    ' column is numeric, so the IME is disabled.
                    FpSpread1.EditingControl.ImeMode = ImeMode.On
                Case ObjSpd.Sort_Num
                    FpSpread1.EditingControl.ImeMode = ImeMode.Disable
                Case Else
            End Select
            If FpSpread1.ActiveSheet.RowCount - 1 = TmpIntRow Then
                Call S_SpdAddRow(FpSpread1.ActiveSheet.RowCount)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Normalises the sort cell as the user leaves it: a numeric value is reformatted with the
    ''' pattern 00000 by P_NumFormatVB, and anything else, including an empty cell, becomes 99999.
    ''' </summary>
    Private Sub FpSpread1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell
        If e.Column = ObjSpd.Sort_Num Then
            If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.Sort_Num).Value & Space(1))) = True Then
                FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.Sort_Num).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.Sort_Num).Value & Space(1)), "00000")
            Else
                FpSpread1.ActiveSheet.Cells(e.Row, ObjSpd.Sort_Num).Value = "99999"
            End If
        End If
    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    ''' <summary>
    ''' F10 is consumed here and passed to S_CmdF10KeyRun; returning True stops the base class from
    ''' processing it further, while every other key goes to the default handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Publishes the chosen row through PubStrSelectIndex1 (car name) and PubStrSelectIndex2 (kind)
    ''' and closes the form; in mode 1 FormClosing returns without saving.
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer)
        PubStrSelectIndex1 = CStr(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NameOfCar).Value)
        PubStrSelectIndex2 = CStr(FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.Name_Txt).Value)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends a blank input row at index InIntRow, which callers pass as RowCount so it lands at
    ''' the end; Name_Txt_Old and Sort_Num_Old are copied from the new values, while NameOfCar_Old
    ''' is left unset.
    ''' </summary>
    Private Sub S_SpdAddRow(ByVal InIntRow As Object)
        FpSpread1.ActiveSheet.AddRows(InIntRow, 1)
        ' A new row takes the selected car name, and falls back to Items(1) when index 0 is
        ' selected.
        If CmbCarName.SelectedIndex > 0 Then
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NameOfCar).Value = CmbCarName.Text
        Else
            FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NameOfCar).Value = CmbCarName.Items(1).ToString
        End If

        ' The kind cell starts as one full-width space produced by StrConv with VbStrConv.Wide.
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Name_Txt).Value = StrConv(Space(1), VbStrConv.Wide)
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Name_Txt_Old).Value = FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Name_Txt).Value
        ' 99999 is also the value LeaveCell writes for a non-numeric sort entry.
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Sort_Num).Value = "99999"
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Sort_Num_Old).Value = FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.Sort_Num).Value
        FpSpread1.Sheets(0).Cells(InIntRow, ObjSpd.KindOfCarKey).Value = "0"
    End Sub

    ''' <summary>
    ''' スプレッド初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_SpdInit()

        '------------------------------------------------------------------------------------------
        'スプレッド表示列数、行数、列の幅の設定
        '------------------------------------------------------------------------------------------
        Dim ButtonTypeCel As ButtonCellType

        ' Builds the grid layout with ObjSpdColMax columns: four visible data columns and four
        ' hidden ones holding the loaded values and the record key that P_Update compares against;
        ' widths, cell types and locking depend on PubIntCtrl001.
        Dim NamedStyleNow As NamedStyle = New NamedStyle("StyleData")
        Dim fontstyleNow As System.Drawing.Font
        Dim objCell As New FarPoint.Win.Spread.StyleInfo

        FpSpread1.Sheets(0).ColumnCount = ObjSpdColMax
        FpSpread1.Sheets(0).RowCount = 0

        ' The select button column is 50 wide only in mode 1; in edit mode it is collapsed to 0
        ' and, further down, also locked and hidden.
        If PubIntCtrl001 = 1 Then
            FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Sel_Btn, 50)
        Else
            FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Sel_Btn, 0)
        End If
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.NameOfCar, 200)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Name_Txt, 350)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Sort_Num, 50)
        ' Zero width plus Visible False further down hides the old-value and key columns from the
        ' user.
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.NameOfCar_Old, 0)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Name_Txt_Old, 0)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.Sort_Num_Old, 0)
        FpSpread1.Sheets(0).SetColumnWidth(ObjSpd.KindOfCarKey, 0)

        FpSpread1.Sheets(0).AlternatingRows(0).BackColor = System.Drawing.Color.LightCyan

        '------------------------------------------------------------------------------------------
        'ＨＥＡＤＥＲ表示
        '------------------------------------------------------------------------------------------
        FpSpread1.Sheets(0).ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.NameOfCar).Text = "車名"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Name_Txt).Text = "車種"
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, ObjSpd.Sort_Num).Text = "並び"

        '------------------------------------------------------------------------------------------
        'ＳＰＲＥＡＤデータエリアセル初期化
        '------------------------------------------------------------------------------------------
        fontstyleNow = New System.Drawing.Font("ＭＳ Ｐゴシック", 10)
        ' The named style inherits DataAreaDefault, is made the parent of the sheet default style
        ' and is then registered in NamedStyles.
        NamedStyleNow.Font = fontstyleNow
        NamedStyleNow.Parent = "DataAreaDefault"
        FpSpread1.Sheets(0).DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(NamedStyleNow)

        '２００－９３６
        '詳細エリアに設定する場合
        objCell = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        objCell.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 10, System.Drawing.FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, objCell)

        '------------------------------------------------------------------------------------------
        'ＲＯＷＨＥＡＤＥＲ表示
        '------------------------------------------------------------------------------------------
        FpSpread1.Sheets(0).RowHeader.Visible = False 'スプレッドの行ヘッダー列非表示

        '------------------------------------------------------------------------------------------
        '各項目のタイプ設定
        '------------------------------------------------------------------------------------------
        ButtonTypeCel = New ButtonCellType
        ButtonTypeCel.Text = "選択"
        ButtonTypeCel.TextDown = "選択!"
        FpSpread1.Sheets(0).Columns(ObjSpd.Sel_Btn).CellType = ButtonTypeCel
        If PubIntCtrl001 <> 1 Then
            FpSpread1.Sheets(0).Columns(ObjSpd.Sel_Btn).Locked = True
            FpSpread1.Sheets(0).Columns(ObjSpd.Sel_Btn).Visible = False
        End If

        ' One read-only single-line text type is shared by the car name column in mode 1 and by
        ' the hidden NameOfCar_Old, Name_Txt_Old and KindOfCarKey columns.
        Dim AllTypeTxt As New TextCellType
        AllTypeTxt.Multiline = False
        AllTypeTxt.WordWrap = False
        AllTypeTxt.ReadOnly = True

        Dim FreeTypeTxt As TextCellType
        If PubIntCtrl001 = 1 Then
            FpSpread1.Sheets(0).Columns(ObjSpd.NameOfCar).CellType = AllTypeTxt
            FpSpread1.Sheets(0).Columns(ObjSpd.NameOfCar).Locked = True
        Else
            Dim CmbType_Obj As ComboBoxCellType
            Dim TmpObjItem() As String
            Dim TmpIntCount As Integer

            ' Slot 0 of TmpObjItem is never assigned, so the cell combo list holds Nothing first
            ' and then CmbCarName's items from index 1 on; with four combo items the array has
            ' four slots, and slots 1 to 3 take items 1 to 3.
            TmpIntCount = 0
            ReDim Preserve TmpObjItem(TmpIntCount)

            For i As Integer = 1 To CmbCarName.Items.Count - 1
                TmpIntCount = TmpIntCount + 1
                ReDim Preserve TmpObjItem(TmpIntCount)
                TmpObjItem(TmpIntCount) = CmbCarName.Items(i).ToString
            Next
            CmbType_Obj = New ComboBoxCellType
            CmbType_Obj.MaxDrop = 20 '２００－７６７
            CmbType_Obj.Items = TmpObjItem
            FpSpread1.Sheets(0).Columns(ObjSpd.NameOfCar).CellType = CmbType_Obj
        End If

        FreeTypeTxt = New TextCellType
        FreeTypeTxt.Multiline = False
        FreeTypeTxt.WordWrap = False
        ' KanaSet and MaxLength 30 limit input in the kind column; P_DataCheck repeats the
        ' 30-character limit on the trimmed value.
        FreeTypeTxt.CharacterSet = CharacterSet.KanaSet
        If PubIntCtrl001 = 1 Then
            FreeTypeTxt.ReadOnly = True
        End If
        FreeTypeTxt.MaxLength = 30
        FpSpread1.Sheets(0).Columns(ObjSpd.Name_Txt).CellType = FreeTypeTxt
        If PubIntCtrl001 = 1 Then
            FpSpread1.Sheets(0).Columns(ObjSpd.Name_Txt).Locked = True
        End If

        ' A second TextCellType instance is created for the numeric sort column, and this same
        ' instance is also assigned to the hidden Sort_Num_Old column below.
        FreeTypeTxt = New TextCellType
        FreeTypeTxt.Multiline = False
        FreeTypeTxt.WordWrap = False
        FreeTypeTxt.CharacterSet = CharacterSet.Numeric
        FreeTypeTxt.MaxLength = 5
        If PubIntCtrl001 = 1 Then
            FreeTypeTxt.ReadOnly = True
        End If
        FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num).CellType = FreeTypeTxt

        FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num).HorizontalAlignment = CellHorizontalAlignment.Right

        If PubIntCtrl001 = 1 Then
            FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num).Locked = True
        End If

        FpSpread1.Sheets(0).Columns(ObjSpd.NameOfCar_Old).CellType = AllTypeTxt
        FpSpread1.Sheets(0).Columns(ObjSpd.NameOfCar_Old).Locked = True
        FpSpread1.Sheets(0).Columns(ObjSpd.NameOfCar_Old).Visible = False

        FpSpread1.Sheets(0).Columns(ObjSpd.Name_Txt_Old).CellType = AllTypeTxt
        FpSpread1.Sheets(0).Columns(ObjSpd.Name_Txt_Old).Locked = True
        FpSpread1.Sheets(0).Columns(ObjSpd.Name_Txt_Old).Visible = False

        FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num_Old).CellType = FreeTypeTxt
        FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num_Old).Locked = True
        FpSpread1.Sheets(0).Columns(ObjSpd.Sort_Num_Old).Visible = False

        FpSpread1.Sheets(0).Columns(ObjSpd.KindOfCarKey).CellType = AllTypeTxt
        FpSpread1.Sheets(0).Columns(ObjSpd.KindOfCarKey).Locked = True
        FpSpread1.Sheets(0).Columns(ObjSpd.KindOfCarKey).Visible = False

        '------------------------------------------------------------------------------------------
        'スプレッドのカラー設定
        '------------------------------------------------------------------------------------------
        'A1 セル見出し列
        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        ' Column header, row header and sheet corner each get their own gradient renderer and
        ' silver one-pixel border; no data logic depends on these settings.
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Border = lBorder1

        '２０１－７８１
        'A1 行見出し列
        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.Sheets(0).RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.Sheets(0).RowHeader.Columns(0).Border = lBorder2

        'A1 行 列見出し列
        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.Sheets(0).SheetCornerStyle.Renderer = gc3
        lBorder3 = New LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.Sheets(0).SheetCornerStyle.Border = lBorder3

        '項目名の色指定
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue

        'シートコーナーの線の色を設定
        FpSpread1.Sheets(0).SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
        FpSpread1.Sheets(0).SheetCornerVerticalGridLine = New GridLine(GridLineType.None)

        FpSpread1.BorderStyle = BorderStyle.Fixed3D

        'カラムヘッダー、行ヘッダーのサイズ変更をさせない()
        FpSpread1.Sheets(0).Columns.Default.Resizable() = False
        ' Users cannot resize columns or rows.
        FpSpread1.Sheets(0).Rows.Default.Resizable() = False
    End Sub

    ''' <summary>
    ''' フォームセット
    ''' </summary>
    Private Function P_FormSet() As Integer
        ' Reloads the grid from TblMfCarKind for the current CmbCarName selection and returns the
        ' number of rows loaded; callers show the no-data notice when it is 0.
        Dim TmpCn As OleDbConnection
        Dim TmpCm As OleDbCommand
        Dim TmpDR As OleDbDataReader

        Dim TmpStrSQLCmd1 As String
        Dim TmpStrSQLCmd2 As String
        Dim TmpStrSQLCmd3 As String
        Dim TmpStrSQLCmd As String

        Dim TmpStrWk0 As String

        Dim TmpIntRow As Integer

        P_FormSet = 0

        TmpIntRow = 0

        Dim TmpIntTblCount As Integer
        TmpIntTblCount = 0
        Dim TmpObjItemTbl() As String
        ReDim Preserve TmpObjItemTbl(TmpIntTblCount)
        Dim TmpLstParam As New List(Of String)

        '----------------------------------------------------------------------------------------------
        'SQL文の作成
        '----------------------------------------------------------------------------------------------
        '抽出フィールド
        TmpStrSQLCmd1 = "SELECT * "

        '抽出テーブル
        TmpStrSQLCmd2 = "FROM TblMfCarKind "

        '抽出条件
        TmpStrSQLCmd3 = "Where(DeleteFlg= '0') AND "
        ' Only rows with DeleteFlg '0' and with KatashikiNo 000000 and RuibetsuNo 999999 are
        ' listed; P_Update's INSERT writes these same literals, so records it inserts appear on
        ' reload.
        TmpStrSQLCmd3 = TmpStrSQLCmd3 & "(KatashikiNo ='000000') AND "
        TmpStrSQLCmd3 = TmpStrSQLCmd3 & "(RuibetsuNo ='999999') "
        ' SelectedIndex 1 lists records whose CarName matches none of the named entries, with one
        ' parameter per entry at index 2 and up; index 2 or above filters on that one name. With
        ' items at indexes 0 to 3 and index 1 selected, the clause gains AND (CarName <>?) twice,
        ' bound to the names at indexes 2 and 3.
        If CmbCarName.SelectedIndex = 1 Then

            For i As Integer = 2 To CmbCarName.Items.Count - 1
                TmpIntTblCount = TmpIntTblCount + 1
                ReDim Preserve TmpObjItemTbl(TmpIntTblCount)
                TmpObjItemTbl(TmpIntTblCount) = CmbCarName.Items(i).ToString
            Next

            ' Slot 0 of TmpObjItemTbl is left unused, so the loop starts at 1.
            For i As Integer = 1 To UBound(TmpObjItemTbl)
                TmpStrSQLCmd3 = TmpStrSQLCmd3 & "AND (CarName <>?) "
                TmpLstParam.Add(TmpObjItemTbl(i))
            Next

        ElseIf CmbCarName.SelectedIndex >= 2 Then
            TmpStrSQLCmd3 = TmpStrSQLCmd3 & "AND (CarName =?) "
            TmpLstParam.Add(CmbCarName.Text)
        End If

        ' Ordering by SortId first lets the sort column decide the displayed order, with car name
        ' and kind breaking ties.
        TmpStrWk0 = "ORDER BY "
        TmpStrWk0 = TmpStrWk0 & "TblMfCarKind.SortId, "
        TmpStrWk0 = TmpStrWk0 & "TblMfCarKind.CarName, "
        TmpStrWk0 = TmpStrWk0 & "TblMfCarKind.KindOfCar "

        TmpStrSQLCmd = TmpStrSQLCmd1 & TmpStrSQLCmd2 & TmpStrSQLCmd3 & TmpStrWk0

        ' PubCnDat is the shared connection and is not closed here.
        TmpCn = PubCnDat
        TmpCm = New OleDbCommand(TmpStrSQLCmd, TmpCn)
        ' OleDb binds ? placeholders by position, so parameters are added in the same order their
        ' conditions were appended.
        For Each TmpStrParam As String In TmpLstParam
            TmpCm.Parameters.AddWithValue("?", TmpStrParam)
        Next
        TmpDR = TmpCm.ExecuteReader()

        Try
            TmpIntRow = 0
            ' RowCount is reset to 0 and then grown by one per record, so rows from the previous
            ' car name are dropped before filling.
            FpSpread1.Sheets(0).RowCount = TmpIntRow
            Do Until TmpDR.Read = False
                TmpIntRow = TmpIntRow + 1
                FpSpread1.Sheets(0).RowCount = TmpIntRow

                ' Each visible value is also stored in its hidden _Old column, which P_Update
                ' compares against to detect edits.
                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.NameOfCar).Value = TmpDR.Item("CarName").ToString & ""
                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.NameOfCar_Old).Value = TmpDR.Item("CarName").ToString & ""

                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.Name_Txt).Value = TmpDR.Item("KindOfCar").ToString & ""
                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.Name_Txt_Old).Value = TmpDR.Item("KindOfCar").ToString & ""

                ' SortId is formatted with the 00000 pattern, the same one LeaveCell uses for user
                ' input.
                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.Sort_Num).Value = MjComStringProc.P_NumFormatVB(TmpDR.Item("SortId").ToString & "", "00000")
                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.Sort_Num_Old).Value = MjComStringProc.P_NumFormatVB(TmpDR.Item("SortId").ToString & "", "00000")

                FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.KindOfCarKey).Value = TmpDR.Item("KindOfCarKey").ToString & ""

                ' A record with an empty CarName is shown under the name at Items(1); P_DataCheck
                ' and P_Update map that display name back to NameOfCar_Old, which keeps the empty
                ' stored value.
                If Trim(FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.NameOfCar).Text & Space(1)) = "" Then
                    FpSpread1.Sheets(0).Cells(TmpIntRow - 1, ObjSpd.NameOfCar).Value = CmbCarName.Items(1).ToString
                End If
            Loop

        Catch Ex As Exception
            ' A failure while reading shows the message and keeps the rows loaded so far; the
            ' return value is still the count of those rows.
            Dim TmpStrMsg As String
            Dim TmpStrMsgId As String
            Dim TmpIntIcon As Integer
            TmpStrMsg = Ex.Message.ToString & vbCrLf & "P_FormSet"
            TmpStrMsgId = "S"
            TmpIntIcon = 1
            ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
        End Try

        P_FormSet = TmpIntRow
        TmpDR.Close()
        TmpCm.Dispose()

        Exit Function

    End Function

    ''' <summary>
    ''' Validates every row with a non-blank kind before saving: kind length at most 30, a numeric
    ''' sort value, and no two rows sharing car name and kind. Offending cells are painted red, all
    ''' problems are reported in one message, and the result is True only when none were found.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim TmpIntCnt As Integer
        Dim TmpIntCnt1 As Integer
        Dim TmpIntCnt2 As Integer
        Dim TmpIntCntOutOfRange As Integer
        Dim TmpIntCntNgKey As Integer

        Dim TmpStrMsg As String
        Dim TmpStrMsgOverlap As String
        Dim TmpStrMsgId As String
        Dim TmpIntIcon As Integer

        P_DataCheck = False

        TmpIntCntNgKey = 0
        TmpIntCntOutOfRange = 0

        Dim TmpIntTblCount As Integer
        TmpIntTblCount = 0
        Dim TmpObjItemTbl() As String
        Dim TmpObjItemKey() As String
        ReDim Preserve TmpObjItemTbl(TmpIntTblCount)
        ReDim Preserve TmpObjItemKey(TmpIntTblCount)

        '色のクリア
        For TmpIntCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' Colours from a previous check are reset first, so only current problems stay red.
            FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Name_Txt).BackColor = Color.White
            FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Sort_Num).BackColor = Color.White

            ' Rows whose kind is blank are skipped entirely, including the sort check; P_Update
            ' treats a cleared kind as a deletion.
            If Trim(FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Name_Txt).Value & Space(1)) <> "" Then
                If Trim(FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Name_Txt).Value & Space(1)).Length > 30 Then
                    TmpIntCntOutOfRange = TmpIntCntOutOfRange + 1
                    FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Name_Txt).BackColor = Color.Red
                Else
                    ' Rows within the length limit are collected into parallel arrays from index
                    ' 1; slot 0 is used as scratch space by the comparison loop.
                    TmpIntTblCount = TmpIntTblCount + 1
                    ReDim Preserve TmpObjItemTbl(TmpIntTblCount)
                    ReDim Preserve TmpObjItemKey(TmpIntTblCount)

                    TmpObjItemKey(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Name_Txt).Value & Space(1))
                    TmpObjItemTbl(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.NameOfCar).Value & Space(1))

                    ' A row shown under Items(1) is compared by its stored name from
                    ' NameOfCar_Old, the name P_Update will save.
                    If TmpObjItemTbl(TmpIntTblCount) = CmbCarName.Items(1).ToString Then
                        TmpObjItemTbl(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.NameOfCar_Old).Value & Space(1))
                    End If

                End If

                ' The sort check runs even when the kind is too long, so one row can raise both
                ' messages.
                If IsNumeric(Trim(FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Sort_Num).Value & Space(1))) = False Then '余白取り
                    TmpIntCntNgKey = TmpIntCntNgKey + 1
                    FpSpread1.Sheets(0).Cells(TmpIntCnt, ObjSpd.Sort_Num).BackColor = Color.Red
                End If
            End If
        Next TmpIntCnt

        TmpIntCnt2 = 0
        TmpStrMsgOverlap = ""
        ' Each pair is compared once, so n equal rows count n(n−1)/2 duplicates: three rows with
        ' car name A and kind X give pairs (1,2), (1,3) and (2,3), TmpIntCnt2 becomes 3 and the
        ' message lists A X three times.
        For TmpIntCnt = 1 To UBound(TmpObjItemKey)
            ' Slot 0 holds the current entry so the inner loop compares against it.
            TmpObjItemTbl(0) = TmpObjItemTbl(TmpIntCnt)
            TmpObjItemKey(0) = TmpObjItemKey(TmpIntCnt)

            If TmpIntCnt < UBound(TmpObjItemKey) Then
                For TmpIntCnt1 = TmpIntCnt + 1 To UBound(TmpObjItemKey)
                    If TmpObjItemTbl(0) = TmpObjItemTbl(TmpIntCnt1) And TmpObjItemKey(0) = TmpObjItemKey(TmpIntCnt1) Then
                        TmpIntCnt2 = TmpIntCnt2 + 1
                        TmpStrMsgOverlap = TmpStrMsgOverlap & TmpObjItemTbl(TmpIntCnt1) & Space(1) & TmpObjItemKey(TmpIntCnt1) & vbCrLf
                    End If
                Next TmpIntCnt1
            End If
        Next TmpIntCnt

        ' Messages are joined in a fixed order: length, sort value, then duplicates with their
        ' list.
        TmpStrMsg = ""

        'チェック文字列の設定
        If TmpIntCntOutOfRange > 0 Then
            TmpStrMsg = TmpStrMsg & "入力可能な文字数は３０文字以下です。" & vbCrLf
        End If

        If TmpIntCntNgKey > 0 Then
            TmpStrMsg = TmpStrMsg & "並びには0～99999の数値を設定して下さい。" & vbCrLf
        End If

        If TmpIntCnt2 > 0 Then
            TmpStrMsg = TmpStrMsg & vbCrLf & "重複している車名・車種があります。" & vbCrLf & TmpStrMsgOverlap
        End If

        If TmpStrMsg <> "" Then
            TmpStrMsgId = "S"
            TmpIntIcon = 1
            ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
            Exit Function
        End If

        P_DataCheck = True
    End Function

    ''' <summary>
    ''' 更新処理
    ''' </summary>
    Private Function P_Update() As Boolean
        ' Saves grid edits to TblMfCarKind. Each row is compared with its hidden old values and
        ' flagged 0 unchanged, 1 insert, 2 update by KindOfCarKey or 3 soft delete through
        ' DeleteFlg 1. All statements then run in one transaction on PubCnDat, and the result is
        ' True when all succeed or nothing needed writing.
        Dim TmpIntRowCnt As Integer
        Dim TmpIntErrCnt As Integer
        Dim TmpIntTrnsCnt As Integer

        P_Update = False
        TmpIntErrCnt = 0
        TmpIntTrnsCnt = 0

        Dim TmpIntTblCount As Integer
        Dim TmpStrTblValue1() As String
        Dim TmpStrTblValueOld1() As String
        Dim TmpStrTblValue2() As String
        Dim TmpStrTblValueOld2() As String
        Dim TmpStrTblValue3() As String
        Dim TmpStrTblValueOld3() As String
        Dim TmpIntKindOfCarKey() As Integer
        Dim TmpIntDataUpdFlg() As Integer
        Dim TmpStrSQLCmd As String
        Dim TmpStrMsg As String
        Dim TmpStrMsgId As String
        Dim TmpIntIcon As Integer

        TmpStrMsg = ""
        TmpIntTblCount = 0
        ' Every array is used from index 1 and slot 0 is never written; an extra entry can be
        ' added in the middle of the loop, so entry indexes do not match row indexes.
        ReDim Preserve TmpStrTblValue1(TmpIntTblCount)
        ReDim Preserve TmpStrTblValueOld1(TmpIntTblCount)
        ReDim Preserve TmpStrTblValue2(TmpIntTblCount)
        ReDim Preserve TmpStrTblValueOld2(TmpIntTblCount)
        ReDim Preserve TmpStrTblValue3(TmpIntTblCount)
        ReDim Preserve TmpStrTblValueOld3(TmpIntTblCount)
        ReDim Preserve TmpIntKindOfCarKey(TmpIntTblCount)
        ReDim Preserve TmpIntDataUpdFlg(TmpIntTblCount)

        For TmpIntRowCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            TmpIntTblCount = TmpIntTblCount + 1

            ReDim Preserve TmpStrTblValue1(TmpIntTblCount)
            ReDim Preserve TmpStrTblValueOld1(TmpIntTblCount)
            ReDim Preserve TmpStrTblValue2(TmpIntTblCount)
            ReDim Preserve TmpStrTblValueOld2(TmpIntTblCount)
            ReDim Preserve TmpStrTblValue3(TmpIntTblCount)
            ReDim Preserve TmpStrTblValueOld3(TmpIntTblCount)
            ReDim Preserve TmpIntKindOfCarKey(TmpIntTblCount)
            ReDim Preserve TmpIntDataUpdFlg(TmpIntTblCount)

            ' A row shown as Items(1) keeps its stored car name from NameOfCar_Old.
            TmpStrTblValue1(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.NameOfCar).Value & Space(1))
            If TmpStrTblValue1(TmpIntTblCount) = CmbCarName.Items(1).ToString Then
                TmpStrTblValue1(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.NameOfCar_Old).Value & Space(1))
            End If
            TmpStrTblValueOld1(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.NameOfCar_Old).Value & Space(1))

            TmpStrTblValue2(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.Name_Txt).Value & Space(1))
            TmpStrTblValueOld2(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.Name_Txt_Old).Value & Space(1))

            TmpStrTblValue3(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.Sort_Num).Value & Space(1))
            TmpStrTblValueOld3(TmpIntTblCount) = Trim(FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.Sort_Num_Old).Value & Space(1))

            ' Assigning the cell value to an Integer relies on Option Strict Off for the
            ' conversion.
            TmpIntKindOfCarKey(TmpIntTblCount) = FpSpread1.Sheets(0).Cells(TmpIntRowCnt, ObjSpd.KindOfCarKey).Value

            ' All three visible values equal their loaded copies, so nothing is written for this
            ' row.
            If TmpStrTblValue1(TmpIntTblCount) = TmpStrTblValueOld1(TmpIntTblCount) And _
               TmpStrTblValue2(TmpIntTblCount) = TmpStrTblValueOld2(TmpIntTblCount) And _
               TmpStrTblValue3(TmpIntTblCount) = TmpStrTblValueOld3(TmpIntTblCount) Then
                TmpIntDataUpdFlg(TmpIntTblCount) = 0

            ElseIf TmpStrTblValue2(TmpIntTblCount) = "" And TmpStrTblValueOld2(TmpIntTblCount) <> "" Then
                ' The kind was cleared on a row that had one: soft delete of that row's record.
                TmpIntDataUpdFlg(TmpIntTblCount) = 3

            ElseIf TmpStrTblValue2(TmpIntTblCount) <> "" And TmpStrTblValueOld2(TmpIntTblCount) = "" Then
                Dim TmpStrKeyTbl As String
                ' New kind on a row that had none. When the lookup by car name and kind returns a
                ' numeric value, it becomes the KindOfCarKey and that record is updated and
                ' undeleted, since flag 2 sets DeleteFlg 0; otherwise a new record is inserted.
                TmpStrKeyTbl = MjComTranslator.P_GetTransTblMfCarKindFrmName(TmpStrTblValue1(TmpIntTblCount), TmpStrTblValue2(TmpIntTblCount), 2)
                If IsNumeric(Trim(TmpStrKeyTbl & Space(1))) = True Then
                    TmpIntKindOfCarKey(TmpIntTblCount) = CInt(TmpStrKeyTbl)
                    TmpIntDataUpdFlg(TmpIntTblCount) = 2
                Else
                    TmpIntDataUpdFlg(TmpIntTblCount) = 1
                End If

            ElseIf TmpStrTblValue2(TmpIntTblCount) <> TmpStrTblValueOld2(TmpIntTblCount) Or TmpStrTblValue1(TmpIntTblCount) <> TmpStrTblValueOld1(TmpIntTblCount) Then
                Dim TmpStrKeyTbl As String
                ' Car name or kind changed. If the lookup finds a numeric key for the new pair,
                ' the row's own record is soft-deleted and an extra entry updates the found one:
                ' row key 12 changed to a pair stored under key 30 gives entry 12 with flag 3 and
                ' an added entry 30 with flag 2. Without a match, record 12 is updated in place.
                TmpStrKeyTbl = MjComTranslator.P_GetTransTblMfCarKindFrmName(TmpStrTblValue1(TmpIntTblCount), TmpStrTblValue2(TmpIntTblCount), 2)
                If IsNumeric(Trim(TmpStrKeyTbl & Space(1))) = True Then
                    TmpIntDataUpdFlg(TmpIntTblCount) = 3

                    ' The extra entry advances TmpIntTblCount, so the next row's entry follows it;
                    ' its Old values stay unset because the SQL uses only the new values and the
                    ' key.
                    TmpIntTblCount = TmpIntTblCount + 1

                    ReDim Preserve TmpStrTblValue1(TmpIntTblCount)
                    ReDim Preserve TmpStrTblValueOld1(TmpIntTblCount)
                    ReDim Preserve TmpStrTblValue2(TmpIntTblCount)
                    ReDim Preserve TmpStrTblValueOld2(TmpIntTblCount)
                    ReDim Preserve TmpStrTblValue3(TmpIntTblCount)
                    ReDim Preserve TmpStrTblValueOld3(TmpIntTblCount)
                    ReDim Preserve TmpIntKindOfCarKey(TmpIntTblCount)
                    ReDim Preserve TmpIntDataUpdFlg(TmpIntTblCount)

                    TmpIntKindOfCarKey(TmpIntTblCount) = CInt(TmpStrKeyTbl)
                    TmpStrTblValue1(TmpIntTblCount) = TmpStrTblValue1(TmpIntTblCount - 1)
                    TmpStrTblValue2(TmpIntTblCount) = TmpStrTblValue2(TmpIntTblCount - 1)
                    TmpStrTblValue3(TmpIntTblCount) = TmpStrTblValue3(TmpIntTblCount - 1)

                    TmpIntDataUpdFlg(TmpIntTblCount) = 2
                Else
                    TmpIntDataUpdFlg(TmpIntTblCount) = 2
                End If
            Else
                ' Car name and kind match their old values here, so only the sort value differs:
                ' update in place.
                TmpIntDataUpdFlg(TmpIntTblCount) = 2
            End If
        Next

        Dim TmpCn As OleDbConnection
        Dim TmpCm As OleDbCommand
        Dim TmpTrn As OleDbTransaction
        Dim TmpIntCnt As Integer

        TmpCn = PubCnDat
        ' All writes share one ReadCommitted transaction on the shared connection.
        TmpTrn = TmpCn.BeginTransaction(IsolationLevel.ReadCommitted)

        ' Entry 0 is skipped, and flag 0 entries build no SQL and execute nothing.
        For TmpIntCnt = 1 To UBound(TmpIntDataUpdFlg)

            TmpStrSQLCmd = ""

            'てーブル更新用クォーリー文の作成　>>>　ここから

            Select Case TmpIntDataUpdFlg(TmpIntCnt)
                ' The insert binds CarName and KindOfCar as parameters, fills every other numeric
                ' column with 0, writes the KatashikiNo and RuibetsuNo literals P_FormSet filters
                ' on, and sets DeleteFlg 0 so the record is listed after reload.
                Case 1 'レコード追加のＳＱＬ文の作成
                    TmpStrSQLCmd = "INSERT INTO TblMfCarKind"
                    TmpStrSQLCmd = TmpStrSQLCmd & " ("
                    TmpStrSQLCmd = TmpStrSQLCmd & "CarName, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "KindOfCar, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "JoshaTeiin1, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "JoshaTeiin2, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SadaiSekisai1, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SadaiSekisai2, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SharyoJuryo, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "sharyoSojuryo1, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "sharyoSojuryo2, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SizeNagasa, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SizeHaba, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SizeTakasa, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SoHaikiryo, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "JikuJuMaeMae, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "JikuJuMaeAto, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "JikuJuAtoMae, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "JikuJuAtoAto, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "PriceNewCar, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "ShutokuZEi, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "Doors, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "KatashikiNo, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "RuibetsuNo, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SortId, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "CreateDay, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "CreateUser, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "UpdateDay, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "UpdateUser, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "DeleteFlg) "
                    TmpStrSQLCmd = TmpStrSQLCmd & "values ("
                    TmpStrSQLCmd = TmpStrSQLCmd & "?,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "?,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "0,"
                    TmpStrSQLCmd = TmpStrSQLCmd & "'000000',"
                    TmpStrSQLCmd = TmpStrSQLCmd & "'999999',"
                    ' SortId is placed in the statement directly as the numeric text from the sort
                    ' cell.
                    TmpStrSQLCmd = TmpStrSQLCmd & "" & TmpStrTblValue3(TmpIntCnt) & ","
                    ' Creation and update columns get the timestamp string from P_GetDayOfNow(1)
                    ' and the user from PubStrUserId passed through P_GetForDbSetString.
                    TmpStrSQLCmd = TmpStrSQLCmd & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                    TmpStrSQLCmd = TmpStrSQLCmd & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    TmpStrSQLCmd = TmpStrSQLCmd & "'" & MjComStringProc.P_GetDayOfNow(1) & "',"
                    TmpStrSQLCmd = TmpStrSQLCmd & "'" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "',"
                    TmpStrSQLCmd = TmpStrSQLCmd & "'0'"
                    TmpStrSQLCmd = TmpStrSQLCmd & ")"

                ' The update also sets DeleteFlg back to 0, which revives a soft-deleted record
                ' found by the lookup in the loop above.
                Case 2 'レコード更新のＳＱＬ文の作成

                    TmpStrSQLCmd = "UPDATE TblMfCarKind "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SET "
                    TmpStrSQLCmd = TmpStrSQLCmd & "CarName=?, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "KindOfCar=?, "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SortId=" & TmpStrTblValue3(TmpIntCnt) & ", "
                    TmpStrSQLCmd = TmpStrSQLCmd & "DeleteFlg='0', "
                    TmpStrSQLCmd = TmpStrSQLCmd & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                    TmpStrSQLCmd = TmpStrSQLCmd & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                    ' KindOfCarKey is placed in the statement as a number and identifies the
                    ' record to change.
                    TmpStrSQLCmd = TmpStrSQLCmd & "WHERE (KindOfCarKey = " & TmpIntKindOfCarKey(TmpIntCnt) & ") "

                ' Deletion is logical: the record stays in the table with DeleteFlg 1, which
                ' P_FormSet's filter hides.
                Case 3 'レコード削除のＳＱＬ文の作成
                    TmpStrSQLCmd = "UPDATE TblMfCarKind "
                    TmpStrSQLCmd = TmpStrSQLCmd & "SET "
                    TmpStrSQLCmd = TmpStrSQLCmd & "DeleteFlg='1', "
                    TmpStrSQLCmd = TmpStrSQLCmd & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                    TmpStrSQLCmd = TmpStrSQLCmd & "UpdateUser='" & MjComStringProc.P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                    TmpStrSQLCmd = TmpStrSQLCmd & "WHERE (KindOfCarKey = " & TmpIntKindOfCarKey(TmpIntCnt) & ") "
            End Select
            'てーブル更新用クォーリー文の作成　>>>　ここまで

            If TmpIntDataUpdFlg(TmpIntCnt) <> 0 Then

                ' Each statement runs in its own Try, so every failure is counted and added to
                ' TmpStrMsg instead of stopping the loop.
                Try
                    TmpCm = New OleDbCommand(TmpStrSQLCmd, TmpCn)
                    TmpCm.Transaction = TmpTrn
                    ' Only the insert and update statements contain the two ? placeholders, bound
                    ' by position as CarName then KindOfCar; the delete statement has none.
                    If TmpIntDataUpdFlg(TmpIntCnt) <> 3 Then
                        TmpCm.Parameters.AddWithValue("?", TmpStrTblValue1(TmpIntCnt))
                        TmpCm.Parameters.AddWithValue("?", TmpStrTblValue2(TmpIntCnt))
                    End If
                    TmpCm.ExecuteNonQuery()
                    TmpCm.Dispose()

                    TmpIntTrnsCnt = TmpIntTrnsCnt + 1 'トランザクション成立数
                Catch TmpEx As Exception
                    TmpIntErrCnt = TmpIntErrCnt + 1

                    TmpStrMsg = TmpStrMsg & TmpEx.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & TmpStrSQLCmd & vbCrLf

                    System.Diagnostics.Debug.Print(TmpEx.Message.ToString & vbCrLf & "P_Update Error" & vbCrLf & TmpStrSQLCmd)
                End Try
            End If
        Next TmpIntCnt


        '全てのテーブルの更新成功の場合
        If TmpIntTrnsCnt > 0 And TmpIntErrCnt = 0 Then
            ' The transaction is committed only when at least one statement ran and none failed.
            TmpTrn.Commit()
            P_Update = True
            '更新対象なしの場合
        ElseIf TmpIntTrnsCnt = 0 And TmpIntErrCnt = 0 Then
            ' With nothing to write, success is reported without a commit, and the transaction is
            ' only disposed below.
            P_Update = True
        Else
            ' Any failure rolls back every statement of this save and shows the collected error
            ' texts together with their SQL.
            TmpTrn.Rollback()
            If TmpStrMsg <> "" Then
                TmpStrMsgId = "S"
                TmpIntIcon = 1
                ComMjMsgBox.S_MsgBox(TmpStrMsg, TmpStrMsgId, TmpIntIcon)
            End If
        End If

        ' The transaction is disposed on every path, while the shared connection stays open.
        TmpTrn.Dispose()

    End Function

End Class
