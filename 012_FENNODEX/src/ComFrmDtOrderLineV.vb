' Lists sales order records in a FarPoint Spread grid. The list is filtered by a date type and
' range, text fields and an order number, and the user can open a row's detail or pick a row for
' return entry. Load reads the screen mode and product kind from shared ComMjVariable values, lays
' out the grid and chooses the table names. F1 then validates the filters in P_DataCheck and fills
' the grid through P_FormSet. In return mode each row also gets a count from P_GetTaishoKensu of
' member lines that qualify. Picking a row passes results out through shared ComMjVariable values,
' either to the detail form ComFrmDtOrderLineVmem or as a tab-separated line list in
' PubStrTblArg001, and then closes this form.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports CP8GETNTP.clsBASNTPDate
Public Class ComFrmDtOrderLineV
    ''' <summary>
    ''' Design-time width and height, captured at load before any saved size is applied; Resize
    ''' never lets the form shrink below them.
    ''' </summary>
    Dim ObjIntMinWidth As Integer
    Dim ObjIntMinHeigt As Integer

    ''' <summary>
    ''' Screen mode taken once at load from ComMjVariable.PubStrCtrl001;
    ''' ComConst.MODE.DEF_MODE_RETURN switches on return-selection behaviour in the grid layout, the
    ''' query and the per-row count. It is read only at load, so S_Selected later writing an order
    ''' number into the same shared slot does not change it.
    ''' </summary>
    Dim ObjIntMode As Integer

    ''' <summary>
    ''' Full text of the last query P_FormSet built and ran, kept after the command is disposed.
    ''' </summary>
    Dim ObjNowSqlString As String
    ''' <summary>
    ''' Table names for order headers, order lines, payments and the product master, chosen in Load
    ''' from the product kind; P_FormSet and P_GetTaishoKensu splice them into their SQL, so neither
    ''' may run before Load has set them.
    ''' </summary>
    Dim ObjStrTargetDataMain As String
    Dim ObjStrTargetDataMember As String
    Dim ObjStrTargetDataNyukin As String
    Dim ObjStrTargetTblMfShohin As String

    'グリッド最大値
    Const ObjSpdColMax As Integer = 26

    ''' <summary>
    ''' Grid column positions; the 26 members map to indices 0 to 25, matching ObjSpdColMax, and
    ''' every cell access and the alignment loop in S_SpdInit rely on this order, so a new column
    ''' needs both a member here and a larger column count.
    ''' </summary>
    Public Enum ObjSpd
        Sel_Btn
        View_Btn
        OrderNo
        CustomerName
        NameOfCar
        DayEstimate
        DateNoki
        DayOrder
        DaySaled
        DatePrintEstimate
        DatePrintSeikyusho
        DatePrintNohinsho
        DayNyukinKan
        TotalNyukinGaku
        ShadaiBango
        TorokuNo
        CustomerAdress
        CutomerTelNo
        CutomerTel_CellNo
        TotalGokeiGaku
        Notes
        NotesSecret
        BillKubunNm
        BillingCd
        BillKubun2Nm
        TaishoKensu
    End Enum

    ''' <summary>
    ''' Header renderers and borders built in S_SpdInit and held at form level while assigned to the
    ''' column header row, the row header column and the sheet corner.
    ''' </summary>
    Dim gc1 As GradientHeaderRenderer
    Dim gc2 As GradientHeaderRenderer
    Dim gc3 As GradientHeaderRenderer
    Dim lBorder1 As FarPoint.Win.LineBorder
    Dim lBorder2 As FarPoint.Win.LineBorder
    Dim lBorder3 As FarPoint.Win.LineBorder


    ''' <summary>
    ''' Date-type labels shown in CmbSelDateType and the table columns they filter on; Load splits
    ''' both into parallel arrays, so the Nth label always selects the Nth field and the two lists
    ''' must keep the same count and order. Index 3, for example, pairs 売上日 with DateSaled.
    ''' </summary>
    Const ObjCnCombo As String = "見積日,希望納期,受注日,売上日,入金完了日,見積書出力日,納品書出力日,請求書出力日"
    Const ObjCnComboFld As String = "DateEstimate,DateNoki,DateOrder,DateSaled,DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho"
    ''' <summary>
    ''' Arrays from splitting the two constants above; P_FormSet finds the combo's text in ObjCmbTbl
    ''' and reads the same index from ObjCmbFldTbl.
    ''' </summary>
    Dim ObjCmbTbl() As String
    Dim ObjCmbFldTbl() As String
    Dim ObjintDateMode As Integer
    Dim ObjintModeAtena As Integer

    ''' <summary>
    ''' Saves the current size under the same key Load reads, then disposes the form.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call ComMjForm.P_PutFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Function-key dispatcher; with KeyPreview on, it sees keys before the focused control, and
    ''' each F-key runs the matching button's click only when that button is enabled.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim ObjKeyCtrl00 As Short
        Dim ObjKeyCode00 As Short
        Dim ObjKeyModfy00 As Short
        ObjKeyCode00 = e.KeyCode
        ' Integer division of KeyData by &H10000 keeps only the modifier bits: Shift+F1 gives 1,
        ' Ctrl+F1 gives 2, Alt+F1 gives 4, so any modifier makes this nonzero and the key is
        ' ignored.
        ObjKeyModfy00 = e.KeyData \ &H10000

        ' The Ctrl test and the modifier test together let only unmodified keys through.
        If e.Modifiers = Keys.Control Then ObjKeyCtrl00 = 1 Else ObjKeyCtrl00 = 0
        If ObjKeyCtrl00 = 0 Then
            If ObjKeyModfy00 = 0 Then
                Select Case ObjKeyCode00
                    Case ComNumKbrFkey.vbKeyReturn
                        ' Enter acts only when the grid has rows, holds focus and its active cell
                        ' is in the 選択 or 明細 column; it then behaves like clicking that cell's
                        ' button.
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                        If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub
                        If FpSpread1.ActiveSheet.ActiveColumn.Index = ComFrmDtOrderLineV.ObjSpd.Sel_Btn Or FpSpread1.ActiveSheet.ActiveColumn.Index = ComFrmDtOrderLineV.ObjSpd.View_Btn Then
                            If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index, FpSpread1.ActiveSheet.ActiveColumn.Index)
                            End If
                        End If

                    Case ComNumKbrFkey.vbKeyF1
                        If CmdFkey1.Enabled = True Then Call CmdFkey_Click(CmdFkey1, e)

                    Case ComNumKbrFkey.vbKeyF2
                        If CmdFkey2.Enabled = True Then Call CmdFkey_Click(CmdFkey2, e)

                    Case ComNumKbrFkey.vbKeyF3
                        If CmdFkey3.Enabled = True Then Call CmdFkey_Click(CmdFkey3, e)

                    Case ComNumKbrFkey.vbKeyF4
                        If CmdFkey4.Enabled = True Then Call CmdFkey_Click(CmdFkey4, e)

                    Case ComNumKbrFkey.vbKeyF5
                        If CmdFkey5.Enabled = True Then Call CmdFkey_Click(CmdFkey5, e)

                    Case ComNumKbrFkey.vbKeyF6
                        If CmdFkey6.Enabled = True Then Call CmdFkey_Click(CmdFkey6, e)

                    Case ComNumKbrFkey.vbKeyF7
                        If CmdFkey7.Enabled = True Then Call CmdFkey_Click(CmdFkey7, e)

                    Case ComNumKbrFkey.vbKeyF8
                        If CmdFkey8.Enabled = True Then Call CmdFkey_Click(CmdFkey8, e)

                    Case ComNumKbrFkey.vbKeyF9
                        If CmdFkey9.Enabled = True Then Call CmdFkey_Click(CmdFkey9, e)

                    Case ComNumKbrFkey.vbKeyF10
                        If CmdFkey10.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey10, e)
                        Else
                            ' With F10's button disabled, the key is turned into an Escape
                            ' keystroke; any error from SendKeys is ignored.
                            On Error Resume Next
                            SendKeys.Send("{ESC}")
                            On Error GoTo 0
                        End If
                    Case ComNumKbrFkey.vbKeyF11
                        If CmdFkey11.Enabled = True Then Call CmdFkey_Click(CmdFkey11, e)

                    Case ComNumKbrFkey.vbKeyF12
                        If CmdFkey12.Enabled = True Then Call CmdFkey_Click(CmdFkey12, e)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up the form in a fixed order: window size, mode, buttons, tab order, grid, date-type
    ''' list, caption, then mode- and product-specific defaults.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strFilePath As String
        Dim strFormSizekey As String
        Dim Blnitem As Boolean
        Dim ObjCmds() As Button
        Dim ObjInputMap As InputMap
        Dim IntTruns As Integer
        Dim i As Short
        Me.KeyPreview = True
        Me.StartPosition = FormStartPosition.CenterScreen

        ' Captured before the saved size is applied, so the minimum stays the designed size.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeigt = Me.Height

        ' Errors while reading or applying the saved size are ignored; when
        ' P_GetBeforeFormSizeData reports False the form opens maximized. The key built here must
        ' stay identical to the one FormClosed writes.
        On Error Resume Next
        strFilePath = ComMjVariable.PubStrCurrentPath & "FormSize.ini"
        strFormSizekey = My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name
        Blnitem = ComMjForm.P_GetBeforeFormSizeData(strFilePath, strFormSizekey, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width)
        If Blnitem = False Then
            Me.WindowState = FormWindowState.Maximized
        End If
        Call ComMjForm.S_MoveFormCenter(Me)
        On Error GoTo 0

        ' The mode must be set before S_SpdInit below, which sizes and hides columns by mode.
        ObjIntMode = ComMjVariable.PubStrCtrl001

        ReDim ObjCmds(11)
        ObjCmds(0) = CmdFkey1
        ObjCmds(1) = CmdFkey2
        ObjCmds(2) = CmdFkey3
        ObjCmds(3) = CmdFkey4
        ObjCmds(4) = CmdFkey5
        ObjCmds(5) = CmdFkey6
        ObjCmds(6) = CmdFkey7
        ObjCmds(7) = CmdFkey8
        ObjCmds(8) = CmdFkey9
        ObjCmds(9) = CmdFkey10
        ObjCmds(10) = CmdFkey11
        ObjCmds(11) = CmdFkey12
        ' All twelve buttons start blank and out of the tab order, and only F1, F5 and F12 get
        ' labels; KeyDown still routes every F-key to its button whenever that button is enabled.
        For i = 0 To ObjCmds.Length - 1
            ObjCmds(i).Text = ""
            ObjCmds(i).TabStop = False
        Next i
        CmdFkey1.Text = "F1:表示"
        CmdFkey5.Text = "F5:選択"
        CmdFkey12.Text = "F12:戻る"

        ' Binds F3 to no action in the grid's input map while focus is inside the grid, so the
        ' grid does not run its own F3 handling.
        ObjInputMap = FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)
        ObjInputMap.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        '事前処理
        'タブオーダー設定
        IntTruns = 0
        ' Tab indexes are assigned consecutively from 0, which is also the order
        ' S_EnterKeyToNextControl follows when Enter moves focus.
        Me.txtDateSta1.TabIndex = IntTruns : IntTruns += 1
        Me.txtDateEnd1.TabIndex = IntTruns : IntTruns += 1

        Me.txtSelIndex.TabIndex = IntTruns : IntTruns += 1
        Me.txtSelStringName.TabIndex = IntTruns : IntTruns += 1
        Me.txtSelString1.TabIndex = IntTruns : IntTruns += 1
        Me.txtSelString2.TabIndex = IntTruns : IntTruns += 1
        Me.txtSelString4.TabIndex = IntTruns : IntTruns += 1
        Me.txtNumPlateR.TabIndex = IntTruns : IntTruns += 1
        Me.txtNumPlate4N.TabIndex = IntTruns : IntTruns += 1

        Me.CmbSelDateType.TabIndex = IntTruns : IntTruns += 1
        Me.ChkPrintedOmit.TabIndex = IntTruns
        ChkPrintedOmit.Visible = False  '20230407


        Call S_FormClear()
        lblInfo.Text = ""

        Call S_SpdInit()
        ' Split after S_SpdInit but before any F1 search, since P_FormSet needs these arrays;
        ' DropDownList keeps the combo text to one of these labels or empty.
        ObjCmbTbl = ObjCnCombo.Split(",")
        ObjCmbFldTbl = ObjCnComboFld.Split(",")
        CmbSelDateType.DropDownStyle = ComboBoxStyle.DropDownList
        CmbSelDateType.Items.Clear()

        For IntTruns = 0 To UBound(ObjCmbTbl)
            CmbSelDateType.Items.Add(ObjCmbTbl(IntTruns))
        Next

        Me.Text = MjComFileCtrl.P_GetVersion(0)
        Me.Text = Me.Text & " 販売データ一覧"

        ' Only return mode gets defaults: the date type becomes index 3 (売上日, DateSaled) and the
        ' range runs from one month before today to today. In other modes no date type is
        ' selected, so P_FormSet finds no matching label and applies no date filter even when both
        ' dates are filled.
        Select Case ObjIntMode
            Case ComConst.MODE.DEF_MODE_RETURN
                Me.Text = Me.Text & Space(1) & "(販売返品データ選択)" & ComMjVariable.PubStrProductNameShort
                CmbSelDateType.SelectedIndex = 3
                txtDateEnd1.Text = MjComStringProc.P_GetDayOfNow(0)
                txtDateSta1.Text = MjComStringProc.P_GetDateAddMonth(-1, txtDateEnd1.Text)
                lblInfo.Text = "抽出条件を設定して、「F1:読込」でデータを選択して下さい。"
        End Select

        ' Kind 4 uses the TblDtOrder tables and TblMfShohin with vehicle labels; every other kind
        ' uses the Han tables and hides the number-plate inputs. S_SpdInit and P_FormSet branch
        ' separately on kind 2 for the billing columns.
        Select Case ComMjVariable.PubIntProductOfKind
            Case 4
                Me.lblShadaiNo.Text = "車台番号"
                Me.lblShameiShashu.Text = "車名・車種名"
                Me.lblKokylakuAddress.Text = "顧客住所"
                ObjStrTargetDataMain = "TblDtOrderMain"
                ObjStrTargetDataMember = "TblDtOrderMember"
                ObjStrTargetDataNyukin = "TblDtOrderNyukinTAN"
                ObjStrTargetTblMfShohin = "TblMfShohin"

            Case Else
                Me.lblShadaiNo.Text = "電話番号"
                Me.lblShameiShashu.Text = "備考"
                Me.lblKokylakuAddress.Text = "顧客住所"
                ObjStrTargetDataMain = "TblDtOrderHanMain"
                ObjStrTargetDataMember = "TblDtOrderHanMember"
                ObjStrTargetDataNyukin = "TblDtOrderHanNyukinTAN"
                ObjStrTargetTblMfShohin = "TblMfShohinHan"
                txtNumPlateR.Visible = False
                txtNumPlate4N.Visible = False
                lblTorokuNo1.Visible = False
                lblTorokuNo2.Visible = False
                lblTorokuNo3.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Clamps the form to its minimum size, then stretches the grid and lays out the footer buttons
    ''' in one row of equal width.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim ObjCmds() As Button
        Dim ObjBtnWidth As Integer
        Dim Ctlno As Integer
        '最小フォームサイズの指定
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt
        'コントロール位置設定
        ' Grid
        FpSpread1.Height = Me.Height - 185
        FpSpread1.Width = Me.Width - 30

        '' フッタボタン----------------------------------------------------------------------------------
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        Panel1.Top = Me.Height - 80

        ReDim ObjCmds(11)
        ObjCmds(0) = CmdFkey1
        ObjCmds(1) = CmdFkey2
        ObjCmds(2) = CmdFkey3
        ObjCmds(3) = CmdFkey4
        ObjCmds(4) = CmdFkey5
        ObjCmds(5) = CmdFkey6
        ObjCmds(6) = CmdFkey7
        ObjCmds(7) = CmdFkey8
        ObjCmds(8) = CmdFkey9
        ObjCmds(9) = CmdFkey10
        ObjCmds(10) = CmdFkey11
        ObjCmds(11) = CmdFkey12

        ' 65 covers thirteen 5-pixel gaps around twelve buttons. A form 1000 wide gives a panel
        ' 986 wide and (986 − 65) / 12 = 76.75, floored by Int to 76; the row then ends at 5 +
        ' 12×76 + 11×5 = 972, inside the panel.
        ObjBtnWidth = Int((Panel1.Width - 65) / 12)

        ObjCmds(0).Left = 5
        ObjCmds(0).Top = 5
        ObjCmds(0).Width = ObjBtnWidth
        ObjCmds(0).Height = 20
        ObjCmds(0).TabStop = False

        ' Each button sits 5 pixels right of the previous one and copies its top, width and
        ' height, so only the first button's values need setting.
        For Ctlno = 0 To ObjCmds.Length - 2
            ObjCmds(Ctlno + 1).Left = ObjCmds(Ctlno).Left + ObjCmds(Ctlno).Width + 5
            ObjCmds(Ctlno + 1).Top = ObjCmds(Ctlno).Top
            ObjCmds(Ctlno + 1).Width = ObjCmds(Ctlno).Width
            ObjCmds(Ctlno + 1).Height = ObjCmds(Ctlno).Height
        Next Ctlno
    End Sub

    ''' <summary>
    ''' Shared handler for all twelve footer buttons, also called from KeyDown; it tells them apart
    ''' by control name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Select Case CType(sender, Button).Name
            Case Is = CmdFkey1.Name
                ' F1 searches: invalid filters stop before the grid is touched; otherwise
                ' S_SpdInit empties the grid, P_FormSet refills it and returns the row count, and
                ' zero rows gives a message instead of focusing the grid.
                If P_DataCheck() = False Then Exit Sub
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Call S_SpdInit()
                If P_FormSet() = 0 Then
                    Call ComMjMsgBox.S_MsgBox("対象データは０件です。", "I", 1)
                Else
                    FpSpread1.Focus()
                End If
                System.Windows.Forms.Cursor.Current = Cursors.Default

            Case Is = CmdFkey5.Name
                ' F5 selects the active row as if its 選択 button had been pressed.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index, 0)
                End If

            Case CmdFkey10.Name
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0

            Case Is = CmdFkey12.Name
                Me.Close()

            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Selects all text when a filter box gets focus, so typing replaces it.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelString1.Enter, txtSelString2.Enter, txtSelStringName.Enter, txtSelIndex.Enter, txtDateSta1.Enter, txtDateEnd1.Enter, txtSelString4.Enter, txtNumPlateR.Enter, txtNumPlate4N.Enter
        Dim TxtCtl As TextBox = CType(sender, TextBox)
        TxtCtl.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves focus forward in tab order, skipping controls without TabStop and wrapping at
    ''' the end; marking the key handled stops the character reaching the control.
    ''' </summary>
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelStringName.KeyPress, txtSelIndex.KeyPress, txtDateSta1.KeyPress, txtDateEnd1.KeyPress, txtSelString4.KeyPress, txtNumPlateR.KeyPress, txtNumPlate4N.KeyPress, CmbSelDateType.KeyPress
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the input method per field on focus: the combo and the date, order-number and
    ''' plate-number boxes disable it, txtSelString1 turns it off, and the name, free-text, address
    ''' and region boxes switch to hiragana.
    ''' </summary>
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelIndex.GotFocus, txtDateEnd1.GotFocus, txtDateSta1.GotFocus, CmbSelDateType.GotFocus, txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelStringName.GotFocus, txtSelString4.GotFocus, txtNumPlateR.GotFocus, txtNumPlate4N.GotFocus
        Dim ObjCbx As ComboBox
        Dim ObjTxt As TextBox
        Select Case sender.GetType.Name
            Case "ComboBox"
                Select Case CType(sender, ComboBox).Name
                    Case CmbSelDateType.Name
                        ObjCbx = CType(sender, ComboBox)
                        ObjCbx.ImeMode = ImeMode.Disable
                End Select
            Case "TextBox"
                ObjTxt = CType(sender, TextBox)
                Select Case CType(sender, TextBox).Name
                    Case txtDateSta1.Name, txtDateEnd1.Name, txtSelIndex.Name, txtNumPlate4N.Name
                        ObjTxt.ImeMode = ImeMode.Disable
                    Case txtSelString1.Name
                        ObjTxt.ImeMode = ImeMode.Off
                    Case txtSelString2.Name, txtSelStringName.Name, txtSelString4.Name, txtNumPlateR.Name
                        ObjTxt.ImeMode = ImeMode.Hiragana
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Normalises filter fields as focus leaves: date boxes are rewritten by P_DateFormat2 format
    ''' 0, and a non-numeric order number is blanked.
    ''' </summary>
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelIndex.Leave, txtDateSta1.Leave, txtDateEnd1.Leave, CmbSelDateType.Leave, txtSelString1.Leave, txtSelString2.Leave, txtSelStringName.Leave, txtSelString4.Leave, txtNumPlateR.Leave, txtNumPlate4N.Leave
        Dim ObjCbx As ComboBox
        Dim ObjTxt As TextBox
        Select Case sender.GetType.Name
            Case "ComboBox"
                ObjCbx = CType(sender, ComboBox)
                Select Case CType(sender, ComboBox).Name
                    Case CmbSelDateType.Name
                End Select
            Case "TextBox"
                ObjTxt = CType(sender, TextBox)
                Select Case CType(sender, TextBox).Name
                    Case txtDateSta1.Name, txtDateEnd1.Name
                        ObjTxt.Text = MjComStringProc.P_DateFormat2(ObjTxt.Text, 0)

                    Case txtSelIndex.Name
                        ' Appending a space before Trim keeps a Nothing text from failing and
                        ' otherwise yields the same trimmed value; the idiom recurs throughout. An
                        ' empty box is not numeric, so it is simply set empty again.
                        If IsNumeric(Trim(ObjTxt.Text & Space(1))) = False Then
                            ObjTxt.Text = ""
                        End If

                    Case txtSelString1.Name
                    Case txtSelString2.Name, txtSelStringName.Name, txtSelString4.Name
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Button cells in the 選択 and 明細 columns go to S_Selected with their row and column; any event
    ''' with a negative row is dropped.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        'グリッドのボタンクリック
        If e.Column = ComFrmDtOrderLineV.ObjSpd.Sel_Btn Or e.Column = ComFrmDtOrderLineV.ObjSpd.View_Btn Then
            If e.Row >= 0 Then
                Call S_Selected(e.Row, e.Column)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty grid passes focus straight on to the start-date box.
    ''' </summary>
    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        If FpSpread1.ActiveSheet.RowCount <= 0 Then
            On Error Resume Next
            txtDateSta1.Focus()
            On Error GoTo 0
        End If
    End Sub

#Region "フォームロード時処理"
    ''' <summary>
    ''' Resets the grid to zero rows and rebuilds its layout; F1 calls it before every search, so
    ''' each layout choice here is re-applied from the current mode and product kind every time.
    ''' </summary>
    Private Sub S_SpdInit()
        'スプレッドクリア
        Dim objButtonCell1 As ButtonCellType, objButtonCell2 As ButtonCellType
        Dim ObjSty1 As New FarPoint.Win.Spread.StyleInfo
        Dim ObjNow1 As FarPoint.Win.Spread.NamedStyle
        Dim OBjText1 As FarPoint.Win.Spread.CellType.TextCellType
        Dim Ctlno As Integer
        '****シート初期化

        FpSpread1.ActiveSheet.ColumnCount = ComFrmDtOrderLineV.ObjSpdColMax
        FpSpread1.ActiveSheet.RowCount = 0
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, 40)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.View_Btn, 40)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderNo, 70)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustomerName, 150)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NameOfCar, 150)
        ' Return mode hides the estimate, delivery-request, order and estimate-print date columns
        ' by zero width and sizes 売上計上日, 請求印刷, 入金完了日 and 入金累計額.
        Select Case ObjIntMode
            Case ComConst.MODE.DEF_MODE_RETURN
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DayEstimate, 0)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DateNoki, 0)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DayOrder, 0)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DaySaled, 70)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DatePrintEstimate, 0)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DatePrintSeikyusho, 70)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DatePrintNohinsho, 0)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DayNyukinKan, 70)
                FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalNyukinGaku, 100)
        End Select

        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustomerAdress, 200) '顧客所在地
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerTelNo, 100) 'TEL
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerTel_CellNo, 100) '携帯
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalGokeiGaku, 100) '合計金額
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Notes, 200) '備考
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NotesSecret, 200) '社外秘備考
        ' Kind 2 sizes the three billing columns and zeroes the chassis and registration columns;
        ' other kinds do the reverse. The same split is repeated further down with Visible.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShadaiBango, 0) '車台番号
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TorokuNo, 0) '登録番号
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubunNm, 120) '請求区分(データ)
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillingCd, 120) '請求先コード
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubun2Nm, 120) '請求区分(請求先）
        Else
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShadaiBango, 100) '車台番号
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TorokuNo, 80) '登録番号
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubunNm, 0) '請求区分(データ)
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillingCd, 0) '請求先コード
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubun2Nm, 0) '請求区分(請求先）
        End If
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TaishoKensu, 50) '対象件数

        ' Every other data row is tinted light cyan.
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        ' 列見出しの設定
        '列ヘッダのテキストを設定
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.View_Btn).Text = "明細"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OrderNo).Text = "No."
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CustomerName).Text = "顧客名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NameOfCar).Text = "対象車種"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DayEstimate).Text = "見積日"


        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DatePrintEstimate).Text = "見積書印刷"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DateNoki).Text = "希望納期"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DayOrder).Text = "受注日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DaySaled).Text = "売上計上日"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DatePrintSeikyusho).Text = "請求印刷"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DatePrintNohinsho).Text = "納品書印刷"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DayNyukinKan).Text = "入金完了日"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TotalNyukinGaku).Text = "入金累計額"

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShadaiBango).Text = "車台番号" '2工場だけ
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TorokuNo).Text = "登録NO" '2工場だけ

        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CustomerAdress).Text = "顧客住所"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerTelNo).Text = "TEL"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerTel_CellNo).Text = "携帯TEL"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TotalGokeiGaku).Text = "合計金額"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Notes).Text = "備考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NotesSecret).Text = "社外秘備考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BillKubunNm).Text = "請求区分(データ)"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BillingCd).Text = "請求先CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BillKubun2Nm).Text = "請求区分(請求先)"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TaishoKensu).Text = "対象数"

        ' Data cells inherit from the named style StyleData, a 9-point font over DataAreaDefault.
        ObjNow1 = New FarPoint.Win.Spread.NamedStyle("StyleData")
        ObjNow1.Font = New Font("ＭＳ Ｐゴシック", 9)
        ObjNow1.Parent = "DataAreaDefault"

        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(ObjNow1)

        ObjSty1 = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        ObjSty1.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, ObjSty1)

        ' 行見出し非表示
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        ' The first two columns hold buttons whose caption changes while pressed; S_Selected tells
        ' them apart only by column index.
        objButtonCell1 = New ButtonCellType()
        objButtonCell1.Text = "選択"
        objButtonCell1.TextDown = "選択!"

        FpSpread1.ActiveSheet.Columns(ObjSpd.Sel_Btn).CellType = objButtonCell1

        objButtonCell2 = New ButtonCellType()
        objButtonCell2.Text = "明細"
        objButtonCell2.TextDown = "明細!"
        objButtonCell2.TextColor = Color.Blue
        FpSpread1.ActiveSheet.Columns(ObjSpd.View_Btn).CellType = objButtonCell2

        OBjText1 = New FarPoint.Win.Spread.CellType.TextCellType
        OBjText1.Multiline = False
        OBjText1.WordWrap = False
        OBjText1.ReadOnly = True
        ' Every data column from OrderNo to TaishoKensu shares one read-only single-line text
        ' type. Order number, amounts, billing code and count align right; the date columns
        ' DayEstimate through DayNyukinKan (indices 5 to 12) are centred; the rest align left.
        For Ctlno = ObjSpd.OrderNo To ObjSpd.TaishoKensu
            FpSpread1.ActiveSheet.Columns.Get(Ctlno).CellType = OBjText1

            Select Case Ctlno
                Case ObjSpd.OrderNo, ObjSpd.TotalNyukinGaku, ObjSpd.TotalGokeiGaku, ObjSpd.BillingCd, ObjSpd.TaishoKensu
                    FpSpread1.ActiveSheet.Columns.Get(Ctlno).HorizontalAlignment = CellHorizontalAlignment.Right
                Case ObjSpd.DayEstimate To ObjSpd.DayNyukinKan
                    FpSpread1.ActiveSheet.Columns.Get(Ctlno).HorizontalAlignment = CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns.Get(Ctlno).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select


        Next Ctlno

        ' Only return mode shows 対象数, which P_FormSet fills from P_GetTaishoKensu; elsewhere the
        ' column is hidden and holds 0.
        Select Case ObjIntMode
            Case ComConst.MODE.DEF_MODE_RETURN
                FpSpread1.ActiveSheet.Columns.Get(ObjSpd.DatePrintEstimate).Visible = False '26.05.20 No1 
            Case Else
                FpSpread1.ActiveSheet.Columns.Get(ObjSpd.TaishoKensu).Visible = False
        End Select

        ' Kind 2 hides the registration and chassis columns; every other kind hides the three
        ' billing columns.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            FpSpread1.ActiveSheet.Columns.Get(ObjSpd.TorokuNo).Visible = False '2工場なし
            FpSpread1.ActiveSheet.Columns.Get(ObjSpd.ShadaiBango).Visible = False '2工場なし
        Else
            FpSpread1.ActiveSheet.Columns.Get(ObjSpd.BillKubunNm).Visible = False '2工場だけ
            FpSpread1.ActiveSheet.Columns.Get(ObjSpd.BillingCd).Visible = False '2工場だけ
            FpSpread1.ActiveSheet.Columns.Get(ObjSpd.BillKubun2Nm).Visible = False '2工場だけ
        End If

        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark,
                SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0),
                Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark,
                           SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0),
                           Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2


        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark,
                           SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0),
                           Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue

        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New GridLine(GridLineType.None)

        ' The first four columns (選択, 明細, No. and 顧客名) stay fixed while scrolling sideways.
        FpSpread1.ActiveSheet.FrozenColumnCount = 4

        ' Any job mode other than 1 also hides the vehicle name, registration and chassis columns,
        ' regardless of product kind.
        Select Case ComMjVariable.PubIntJobModeHAN00010
            Case Is <> 1
                FpSpread1.ActiveSheet.Columns.Get(ObjSpd.NameOfCar).Visible = False
                FpSpread1.ActiveSheet.Columns.Get(ObjSpd.TorokuNo).Visible = False '2工場なし
                FpSpread1.ActiveSheet.Columns.Get(ObjSpd.ShadaiBango).Visible = False '2工場なし
        End Select


        'ビジネスデザインのタイプ-------------------------------------------------------------------------------------
        FpSpread1.BorderStyle = BorderStyle.Fixed3D

        FpSpread1.ActiveSheet.Columns.Default.Resizable = True
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False

    End Sub
#End Region

    ''' <summary>
    ''' Validates and normalises the filter boxes before a search; on the first bad field it shows a
    ''' message, focuses that field and returns False, otherwise True. Either date may be empty, and
    ''' an empty one disables the date filter in P_FormSet.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim ObjTxtDateSta1 As System.Windows.Forms.TextBox
        Dim ObjTxtDateEnd1 As System.Windows.Forms.TextBox
        Dim ObjTxtIndex As System.Windows.Forms.TextBox

        P_DataCheck = False

        ObjTxtDateSta1 = txtDateSta1
        ObjTxtDateEnd1 = txtDateEnd1

        ' A valid date is rewritten by P_DateFormat2 format 0, so the box shows the standard form.
        If Trim(ObjTxtDateSta1.Text & Space(1)) <> "" Then
            If IsDate(Trim(ObjTxtDateSta1.Text & Space(1))) = False Then
                Call ComMjMsgBox.S_MsgBox("日付に誤りがあります。", "S", 1)
                ObjTxtDateSta1.Focus()
                Exit Function
            Else
                ObjTxtDateSta1.Text = MjComStringProc.P_DateFormat2(ObjTxtDateSta1.Text, 0)
            End If
        End If
        If Trim(ObjTxtDateEnd1.Text & Space(1)) <> "" Then
            If IsDate(Trim(ObjTxtDateEnd1.Text & Space(1))) = False Then
                Call ComMjMsgBox.S_MsgBox("日付に誤りがあります。", "S", 1) : ObjTxtDateEnd1.Focus() : Exit Function
            Else
                ObjTxtDateEnd1.Text = MjComStringProc.P_DateFormat2(ObjTxtDateEnd1.Text, 0)
            End If
        End If
        ' Range order is checked only when both ends are set, by comparing their format 201
        ' strings, the same form P_FormSet binds against Format$(…,'yyyymmdd'), so a start after
        ' the end is rejected before any query.
        If Trim(ObjTxtDateSta1.Text & Space(1)) <> "" And Trim(ObjTxtDateEnd1.Text & Space(1)) <> "" Then
            If MjComStringProc.P_DateFormat2(ObjTxtDateSta1.Text, 201) > MjComStringProc.P_DateFormat2(ObjTxtDateEnd1.Text, 201) Then
                Call ComMjMsgBox.S_MsgBox("日付範囲は左側に開始日を右側に終了日を設定して下さい。", "S", 1)
                ObjTxtDateSta1.Focus()
                Exit Function
            End If
        End If

        ObjTxtIndex = txtSelIndex
        ObjTxtIndex.Text = Trim(ObjTxtIndex.Text & Space(1))
        If ObjTxtIndex.Text <> "" Then
            If IsNumeric(ObjTxtIndex.Text & Space(1)) = False Then
                Call ComMjMsgBox.S_MsgBox("データNoは数値を設定して下さい。", "S", 1) : ObjTxtIndex.Focus() : Exit Function
            Else
                ' Accepts values from −2147483648 up to 1000000000, then truncates toward zero:
                ' 12.7 becomes 12 and −3.9 becomes −3. P_FormSet filters on the number only when
                ' it is above 0, so zero and negatives pass here but have no effect.
                If CDbl(ObjTxtIndex.Text) > 1000000000 Or CDbl(ObjTxtIndex.Text) < CDbl(-2147483648) Then
                    Call ComMjMsgBox.S_MsgBox("入力値が大きすぎます。", "S", 1) : ObjTxtIndex.Focus() : Exit Function
                End If
                ObjTxtIndex.Text = CInt(Fix(ObjTxtIndex.Text))
            End If
        End If
        P_DataCheck = True
    End Function
    ''' <summary>
    ''' Builds one SELECT over the main order table from the filters, binds positional parameters
    ''' and fills the grid row by row from the reader, returning the number of rows read. The grid
    ''' must already be emptied by S_SpdInit.
    ''' </summary>
    Private Function P_FormSet() As Integer
        Dim ObjRtn As Integer = 0
        Dim ObjRecCnt As Integer
        Dim Ctlno As Integer
        Dim ObjSqlCmd As System.Data.OleDb.OleDbCommand
        Dim ObjSqlDtr As System.Data.OleDb.OleDbDataReader
        Dim ObjSQLMain As String
        Dim ObjSQLMember As String
        Dim ObjSQLSelect As String
        Dim ObjOrderByStr As String
        ' Values for the ? placeholders, added in the same order as the placeholders are appended
        ' to the WHERE text; OleDb binds by position, so any new filter must add its placeholder
        ' and its value together.
        Dim ObjParams As New System.Collections.Generic.List(Of String)

        ObjSQLMain = "SELECT "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".OrderNo, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateEstimate, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateNoki, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateOrder, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateSaled, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateNyukinKanryo, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CustomerCd, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CarName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CarKindNm, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".RikuunKyoku, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".NumPlateNum1, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".NumPlateKigo, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".NumPlateNum2, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".ShadaiBango, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerPrefName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerCityName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerChoikiName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerBanchi, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerBuillName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerRoomNo, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerTelNo, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".CutomerTel_CellNo, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalGokeiGaku, "

        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DatePrintEstimate, "

        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateSeikyu, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DatePrintNohinsho, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DatePrintSeikyusho, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".NyukinKbn, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".DateNyukinYotei, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalNyukinGaku, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalZeinukiGaku, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalKazeiTaishoGaku, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalHikazeiTaishoGaku, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalKazeiTaishoGakuGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalHikazeiTaishoGakuGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TaxRitsu, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TaxKbn, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TaxHasuShori, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalTaxGaku, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalGijutsu, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalBuhin, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalSonota, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalZeiHoken, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalNebiki, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalGijutsuGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalBuhinGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalSonotaGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".TotalZeiHokenGenka, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".Notes, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".NotesSecret, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".BillKubun, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".BillingCd, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".StaffName, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".StaffCd, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".HanbaiKbn, "
        ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".ReportType, "

        ' Kind 2 left-joins the customer master on BillingCd to bring in that customer's BillKubun
        ' as BillKubun2, so orders without a matching customer still appear with an empty
        ' BillKubun2.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".KbnCustomer, "
            ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".KbnCustomer, "
            ObjSQLMain = ObjSQLMain & "TblMfCustomer.BillKubun as BillKubun2 "
            ObjSQLMember = "FROM " & ObjStrTargetDataMain & " LEFT JOIN TblMfCustomer ON " & ObjStrTargetDataMain & ".BillingCd = TblMfCustomer.CustomerCd "
        Else
            ObjSQLMain = ObjSQLMain & ObjStrTargetDataMain & ".KbnCustomer "
            ObjSQLMember = "FROM " & ObjStrTargetDataMain & " "
        End If

        ' Only rows with DeleteFlg '0' are listed; return mode further requires a non-empty
        ' DateSaled.
        ObjSQLSelect = "WHERE(" & ObjStrTargetDataMain & ".DeleteFlg='0')"

        Select Case ObjIntMode
            Case ComConst.MODE.DEF_MODE_RETURN
                ObjSQLSelect = ObjSQLSelect & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
        End Select

        ' The date filter needs both dates and a combo text equal to one label; the matching field
        ' is formatted as yyyymmdd in SQL and compared inclusively against the format 201 strings
        ' of both bounds.
        If Trim(txtDateSta1.Text & Space(1)) <> "" And Trim(txtDateEnd1.Text & Space(1)) <> "" Then
            For Ctlno = 0 To UBound(ObjCmbTbl)
                If Trim(CmbSelDateType.Text & Space(1)) = ObjCmbTbl(Ctlno) Then
                    ObjSQLSelect = ObjSQLSelect & " AND (Format$(" & ObjStrTargetDataMain & "." & ObjCmbFldTbl(Ctlno) & ",'yyyymmdd') >= ?)"
                    ObjParams.Add(MjComStringProc.P_DateFormat2(txtDateSta1.Text, 201) & "")
                    ObjSQLSelect = ObjSQLSelect & " AND (Format$(" & ObjStrTargetDataMain & "." & ObjCmbFldTbl(Ctlno) & ",'yyyymmdd') <= ?)"
                    ObjParams.Add(MjComStringProc.P_DateFormat2(txtDateEnd1.Text, 201) & "")
                End If
            Next
        End If

        ' Kind 2 searches txtSelString1 in the phone number and txtSelString2 in the notes; other
        ' kinds search the chassis number, the car name joined with the car type, the region and
        ' the plate number. Each value is wrapped in % so it matches anywhere in the column.
        If ComMjVariable.PubIntProductOfKind = 2 Then
            If Trim(txtSelString1.Text & Space(1)) <> "" Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".CutomerTelNo Like ?) "
                ObjParams.Add("%" & Trim(txtSelString1.Text & Space(1)) & "%")
            End If
            If Trim(txtSelString2.Text & Space(1)) <> "" Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".Notes Like ?) "
                ObjParams.Add("%" & Trim(txtSelString2.Text & Space(1)) & "%")
            End If
        Else
            If Trim(txtSelString1.Text & Space(1)) <> "" Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".ShadaiBango Like ?) "
                ObjParams.Add("%" & Trim(txtSelString1.Text & Space(1)) & "%")
            End If
            If Trim(txtSelString2.Text & Space(1)) <> "" Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".CarName & " & ObjStrTargetDataMain & ".CarKindNm Like ?) "
                ObjParams.Add("%" & Trim(txtSelString2.Text & Space(1)) & "%")
            End If
            If Trim(txtNumPlateR.Text & Space(1)) <> "" Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".RikuunKyoku Like ?) "
                ObjParams.Add("%" & Trim(txtNumPlateR.Text & Space(1)) & "%")
            End If
            If Trim(txtNumPlate4N.Text & Space(1)) <> "" Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".NumPlateNum2 Like ?) "
                ObjParams.Add("%" & Trim(txtNumPlate4N.Text & Space(1)) & "%")
            End If
        End If

        ' Name and address filters apply to every kind; the address filter matches against all six
        ' address parts joined into one string, so text spanning two parts still matches.
        If Trim(txtSelStringName.Text & Space(1)) <> "" Then
            ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".CutomerName Like ?) "
            ObjParams.Add("%" & Trim(txtSelStringName.Text & Space(1)) & "%")
        End If
        '出荷先住所
        If Trim(txtSelString4.Text & Space(1)) <> "" Then
            ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".CutomerPrefName & " & ObjStrTargetDataMain & ".CutomerCityName & " & ObjStrTargetDataMain & ".CutomerChoikiName & " & _
                                          ObjStrTargetDataMain & ".CutomerBanchi & " & ObjStrTargetDataMain & ".CutomerBuillName & " & ObjStrTargetDataMain & ".CutomerRoomNo Like ?) "
            ObjParams.Add("%" & Trim(txtSelString4.Text & Space(1)) & "%")
        End If

        ' The order number is inlined as a literal after CInt, and only when above 0. With a name
        ' filter and both dates set, the parameter list is start, end, %name%, and this condition
        ' adds no parameter.
        If Trim(txtSelIndex.Text & Space(1)) <> "" Then
            If CInt(txtSelIndex.Text & Space(1)) > 0 Then
                ObjSQLSelect = ObjSQLSelect & "AND (" & ObjStrTargetDataMain & ".OrderNo = " & CInt(txtSelIndex.Text & Space(1)) & ")"
            End If
        End If

        ObjSQLSelect = ObjSQLSelect & Space(1)

        ' Return mode lists the latest sale dates first, with ties broken by descending order
        ' number; other modes sort by order number only.
        Select Case ObjIntMode
            Case ComConst.MODE.DEF_MODE_RETURN
                ObjOrderByStr = "ORDER BY " & _
                                ObjStrTargetDataMain & ".DateSaled Desc, " & _
                                ObjStrTargetDataMain & ".OrderNo Desc; "
            Case Else
                ObjOrderByStr = "ORDER BY " & ObjStrTargetDataMain & ".OrderNo Desc; "
        End Select

        ObjNowSqlString = ObjSQLMain & ObjSQLMember & ObjSQLSelect & ObjOrderByStr
        ObjSqlCmd = New System.Data.OleDb.OleDbCommand(ObjNowSqlString, ComMjOLE.PubCnDat)
        ' Every parameter is named ? and bound as a string in list order.
        For Each ObjParam As String In ObjParams
            ObjSqlCmd.Parameters.AddWithValue("?", ObjParam)
        Next
        ObjSqlDtr = ObjSqlCmd.ExecuteReader()

        Try
            ObjRecCnt = 0
            FpSpread1.Sheets(0).RowCount = ObjRecCnt

            ' The row count grows by one before each record is written, so row ObjRecCnt − 1 is
            ' always the new row.
            Do Until ObjSqlDtr.Read = False
                ObjRecCnt = ObjRecCnt + 1

                'オーダー 
                FpSpread1.Sheets(0).RowCount = ObjRecCnt
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.OrderNo).Value = ObjSqlDtr("OrderNo").ToString & ""
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.CustomerName).Value = ObjSqlDtr("CutomerName").ToString & ""
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DayEstimate).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DateEstimate").ToString & "", 0)
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DatePrintEstimate).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DatePrintEstimate").ToString & "", 0) '26.05.20 No1 
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DateNoki).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DateNoki").ToString & "", 0)
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DayOrder).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DateOrder").ToString & "", 0)
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DaySaled).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DateSaled").ToString & "", 0)

                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DatePrintSeikyusho).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DatePrintSeikyusho").ToString & "", 0)
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DatePrintNohinsho).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DatePrintNohinsho").ToString & "", 0)

                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.DayNyukinKan).Value = MjComStringProc.P_DateFormat2(ObjSqlDtr("DateNyukinKanryo").ToString & "", 0)
                ' Amounts are formatted by P_NumFormatVB with the pattern #,##0, giving thousands
                ' separators.
                FpSpread1.ActiveSheet.Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.TotalNyukinGaku).Value = MjComStringProc.P_NumFormatVB(ObjSqlDtr("TotalNyukinGaku").ToString & "", "#,##0")      '入金累計

                ' Only kind 4 fills the vehicle cells; registration is the region, first plate
                ' number, symbol and second plate number joined without spaces. Other kinds blank
                ' the vehicle name and chassis cells and leave registration untouched.
                Select Case ComMjVariable.PubIntProductOfKind
                    Case 4
                        FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.NameOfCar).Value = ObjSqlDtr("CarName").ToString & Space(1) & ObjSqlDtr("CarKindNm").ToString & ""
                        FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.ShadaiBango).Value = ObjSqlDtr("ShadaiBango").ToString & "" '車台番号
                        FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.TorokuNo).Value = ObjSqlDtr("RikuunKyoku").ToString & ObjSqlDtr("NumPlateNum1").ToString & ObjSqlDtr("NumPlateKigo").ToString & ObjSqlDtr("NumPlateNum2").ToString & ""
                    Case Else
                        FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.NameOfCar).Value = ""
                        FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.ShadaiBango).Value = "" '車台番号
                End Select
                ' The address cell joins all six address parts with no separator, matching the
                ' string the address filter searches.
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.CustomerAdress).Value = ObjSqlDtr("CutomerPrefName").ToString & ObjSqlDtr("CutomerCityName").ToString & ObjSqlDtr("CutomerChoikiName").ToString & ObjSqlDtr("CutomerBanchi").ToString & ObjSqlDtr("CutomerBuillName").ToString & ObjSqlDtr("CutomerRoomNo").ToString & ""
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.CutomerTelNo).Value = ObjSqlDtr("CutomerTelNo").ToString & ""
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.CutomerTel_CellNo).Value = ObjSqlDtr("CutomerTel_CellNo").ToString & ""
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.TotalGokeiGaku).Value = MjComStringProc.P_NumFormatVB(ObjSqlDtr("TotalGokeiGaku").ToString & "", "#,##0")
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.Notes).Value = ObjSqlDtr("Notes").ToString & ""
                FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.NotesSecret).Value = ObjSqlDtr("NotesSecret").ToString & ""

                ' Kind 2 translates both billing kinds through P_GetTransCommon table 12, and a
                ' billing code of 0 is shown blank.
                If ComMjVariable.PubIntProductOfKind = 2 Then
                    FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.BillKubunNm).Value = MjComTranslator.P_GetTransCommon("12", ObjSqlDtr("BillKubun").ToString & "", 0)
                    If Trim(ObjSqlDtr("BillingCd").ToString & Space(1)) <> "0" Then FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.BillingCd).Value = ObjSqlDtr("BillingCd").ToString Else FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.BillingCd).Value = ""
                    FpSpread1.Sheets(0).Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.BillKubun2Nm).Value = MjComTranslator.P_GetTransCommon("12", ObjSqlDtr("BillKubun2").ToString & "", 0)
                End If

                ' Return mode runs P_GetTaishoKensu once per listed order in count-only mode 0;
                ' other modes store 0, which makes S_Selected answer every 選択 click with its zero
                ' message.
                Select Case ObjIntMode
                    Case ComConst.MODE.DEF_MODE_RETURN
                        FpSpread1.ActiveSheet.Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.TaishoKensu).Value = P_GetTaishoKensu(ObjSqlDtr("OrderNo").ToString & "", 0) '対象件数
                    Case Else
                        FpSpread1.ActiveSheet.Cells(ObjRecCnt - 1, ComFrmDtOrderLineV.ObjSpd.TaishoKensu).Value = 0 '対象件数
                End Select

            Loop
        Catch ex As Exception
            ' Any error while filling stops the loop; the message is shown, the rows already
            ' written stay, and their count is returned.
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbNewLine & "P_FormSet", "S", 1)
        End Try

        P_FormSet = ObjRecCnt
        ObjSqlDtr.Close()
        ObjSqlCmd.Dispose()
    End Function

    ''' <summary>
    ''' Empties every filter text box; the date-type combo and the grid are left as they are.
    ''' </summary>
    Private Sub S_FormClear()
        Dim ObjTxtDateSta1 As System.Windows.Forms.TextBox
        Dim ObjTxtDateEnd1 As System.Windows.Forms.TextBox
        ObjTxtDateSta1 = txtDateSta1
        ObjTxtDateEnd1 = txtDateEnd1
        ObjTxtDateSta1.Text = ""
        ObjTxtDateEnd1.Text = ""
        txtSelString1.Text = ""
        txtSelString2.Text = ""
        txtSelStringName.Text = ""
        txtSelString4.Text = ""
        txtSelIndex.Text = ""
        txtNumPlateR.Text = ""
        txtNumPlate4N.Text = ""

    End Sub

    ''' <summary>
    ''' Acts on a grid row: the 明細 column opens the detail form for the order, and the 選択 column
    ''' prepares the row's return lines and closes this form. Other columns do nothing.
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntColumn As Integer)
        Dim ObjIntRtn As Integer
        Dim ObjMessage As String
        Dim ObjMsgKind As String
        Dim ObjMsgResult As Integer

        Select Case InIntColumn
            Case ComFrmDtOrderLineV.ObjSpd.Sel_Btn
                'データを反映して画面を閉じる
                '選択をクリックされた時
                '==対象件数
                If Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.TaishoKensu).Value & "") = "0" Then
                    ObjMessage = "返品対象のデータは０件です。" & vbNewLine & "返品処理できるのは販売品マスタが「在庫管理する」で「返品していない」データです。(00)"
                    ObjMsgKind = "S"
                    ObjMsgResult = 1
                    Call ComMjMsgBox.S_MsgBox(ObjMessage, ObjMsgKind, ObjMsgResult)
                    Exit Select
                End If

                ' With exactly one line no question is asked: P_GetTaishoKensu mode 1 rebuilds the
                ' list in ComMjVariable.PubStrTblArg001 from the database, and the form closes
                ' only if that fresh count is still above 0.
                If CInt(Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.TaishoKensu).Value & "")) = 1 Then
                    ObjIntRtn = P_GetTaishoKensu(FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.OrderNo).Value, 1)
                    If ObjIntRtn = 0 Then
                        ObjMessage = "返品対象のデータは０件です。" & vbNewLine & "返品処理できるのは販売品マスタが「在庫管理する」で「返品していない」データです。(02)"
                        ObjMsgKind = "S"
                        ObjMsgResult = 1
                        Call ComMjMsgBox.S_MsgBox(ObjMessage, ObjMsgKind, ObjMsgResult)
                    Else
                        Me.Close()
                    End If
                    Exit Select
                End If

                ObjMessage = "返品入力できるデータが" & Trim(FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.TaishoKensu).Value & "") & " 件あります。" & vbNewLine
                ObjMessage = ObjMessage & "全てのデータを返品入力画面に展開しますか？" & vbNewLine & vbNewLine
                ObjMessage = ObjMessage & "[はい]：返品可能な全データを返品入力画面に展開します。" & vbNewLine
                ObjMessage = ObjMessage & "[いいえ]：返品可能なデータから返品データを選択します。" & vbNewLine
                ' With several lines the user chooses. A False answer stores the order number,
                ' customer name and flag 1 in the shared variables, opens ComFrmDtOrderLineVmem
                ' modally and then closes; the other answer builds the full list as in the
                ' single-line case.
                If ComMjMsgBox.P_MsgYorN(ObjMessage, 1, 1) = False Then
                    ComMjVariable.PubStrCtrl001 = FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.OrderNo).Value
                    ComMjVariable.PubStrCtrl002 = FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.CustomerName).Value
                    ComMjVariable.PubIntCtrl001 = 1
                    Call ComFrmDtOrderLineVmem.ShowDialog()
                    Me.Close()
                Else
                    ObjIntRtn = P_GetTaishoKensu(FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.OrderNo).Value, 1)
                    If ObjIntRtn = 0 Then
                        ObjMessage = "返品対象のデータは０件です。" & vbNewLine & "返品処理できるのは販売品マスタが「在庫管理する」で「返品していない」データです。(02)"
                        ObjMsgKind = "S"
                        ObjMsgResult = 1
                        Call ComMjMsgBox.S_MsgBox(ObjMessage, ObjMsgKind, ObjMsgResult)
                    Else
                        Me.Close()
                    End If
                End If

            ' 明細 passes the order number with flag 0 and opens ComFrmDtOrderLineVmem modally,
            ' leaving this form open afterwards.
            Case ComFrmDtOrderLineV.ObjSpd.View_Btn
                ComMjVariable.PubStrCtrl001 = FpSpread1.ActiveSheet.Cells(InIntRow, ComFrmDtOrderLineV.ObjSpd.OrderNo).Value
                ComMjVariable.PubIntCtrl001 = 0
                Call ComFrmDtOrderLineVmem.ShowDialog()

        End Select

    End Sub

    ''' <summary>
    ''' Counts an order's lines that qualify for return and writes one tab-separated entry per
    ''' qualifying line into ComMjVariable.PubStrTblArg001 from index 1 upward, so in mode 1 the
    ''' array's upper bound equals the count. Mode 1 first resets the array to a single empty slot;
    ''' mode 0, used while filling the grid, skips the reset but still writes entries, overwriting
    ''' or extending what is there.
    ''' </summary>
    Private Function P_GetTaishoKensu(ByVal InStrOrderNo As String, ByVal InIntJobMode As Integer) As Integer
        Dim ObjSQLMain As String
        Dim ObjSQLMember As String
        Dim ObjSQLSelect As String
        Dim ObjSQLCmd As System.Data.OleDb.OleDbCommand
        Dim ObjSQLdr As System.Data.OleDb.OleDbDataReader
        Dim ObjTaishou As Double
        Dim ObjZaiko As Double
        Dim ObjTaishoSU As Integer
        Dim ObjZiKanKbn As String

        '3.06.25 No9
        '対象件数MAXを出荷可能にする。
        ObjSQLMain = "SELECT " & ObjStrTargetDataMember & ".*, " & ObjStrTargetDataMain & ".CutomerName, " & _
                     ObjStrTargetTblMfShohin & ".ZikoKanriKbn AS ZikoKanriKbn_MF, " & _
                     ObjStrTargetTblMfShohin & ".MAX_SHOSU AS MAX_SHOSU_MF "

        ' Lines are left-joined to the order header for the customer name and to the product
        ' master for its stock flag and MAX_SHOSU. InStrOrderNo goes unquoted into the WHERE text,
        ' so it must be the numeric order number as the grid shows it.
        ObjSQLMember = "FROM (" & ObjStrTargetDataMember & " "
        ObjSQLMember = ObjSQLMember & "LEFT JOIN " & ObjStrTargetDataMain & " ON " & ObjStrTargetDataMember & ".OrderNo = " & ObjStrTargetDataMain & ".OrderNo) "
        ObjSQLMember = ObjSQLMember & "LEFT JOIN " & ObjStrTargetTblMfShohin & " ON " & ObjStrTargetDataMember & ".MfShohinIdKey = " & ObjStrTargetTblMfShohin & ".IdKey "
        ObjSQLSelect = "WHERE(" & ObjStrTargetDataMember & ".OrderNo=" & InStrOrderNo & ") "
        ObjSQLCmd = New System.Data.OleDb.OleDbCommand(ObjSQLMain & ObjSQLMember & ObjSQLSelect, ComMjOLE.PubCnDat)
        ObjSQLdr = ObjSQLCmd.ExecuteReader()
        ' The count starts at 0; in mode 1 the shared array is reset to one empty slot at index 0.
        ObjTaishoSU = 0
        If InIntJobMode = 1 Then
            ReDim ComMjVariable.PubStrTblArg001(ObjTaishoSU)
        End If
        Do While ObjSQLdr.Read()
            ' The quantity comes from Suryo and the compared amount from YobiNum1; non-numeric or
            ' empty values count as 0.
            If IsNumeric(Trim(ObjSQLdr("Suryo").ToString & "")) = True Then
                ObjTaishou = CDbl(Trim(ObjSQLdr("Suryo").ToString & ""))
            Else
                ObjTaishou = 0
            End If

            If IsNumeric(Trim(ObjSQLdr("YobiNum1").ToString & "")) = True Then
                ObjZaiko = CDbl(Trim(ObjSQLdr("YobiNum1").ToString & ""))
            Else
                ObjZaiko = 0
            End If

            ' The stock flag is taken from the product master first, then from the line's own
            ' ZaikoKanriKbn, and defaults to "0" when both are empty.
            If Trim(ObjSQLdr("ZikoKanriKbn_MF").ToString & "") = "" Then
                If Trim(ObjSQLdr("ZaikoKanriKbn").ToString & "") = "" Then
                    ObjZiKanKbn = "0"
                Else
                    ObjZiKanKbn = ObjSQLdr("ZaikoKanriKbn").ToString & ""
                End If
            Else
                ObjZiKanKbn = ObjSQLdr("ZikoKanriKbn_MF").ToString & ""
            End If

            ' Only lines with flag "1" and YobiNum1 below Suryo count. Suryo 5 with YobiNum1 2
            ' counts and stores a difference of 3; Suryo 2 with YobiNum1 2 does not; a non-numeric
            ' Suryo becomes 0 and never counts.
            Select Case ObjZiKanKbn
                Case "1"
                    If ObjZaiko < ObjTaishou Then
                        ObjTaishoSU = ObjTaishoSU + 1
                        ReDim Preserve ComMjVariable.PubStrTblArg001(ObjTaishoSU)
                        ' Entry fields in order: order number, BlcNo, MfShohinIdKey, HINMEI_HIDE,
                        ' HINMEI, Suryo, YobiNum1, their difference, PRICE, GENKA, customer name
                        ' and MAX_SHOSU_MF, twelve fields separated by tabs.
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = InStrOrderNo & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("BlcNo").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("MfShohinIdKey").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("HINMEI_HIDE").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("HINMEI").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjTaishou & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjZaiko & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjTaishou - ObjZaiko & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("PRICE").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("GENKA").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("CutomerName").ToString & vbTab
                        ComMjVariable.PubStrTblArg001(ObjTaishoSU) = ComMjVariable.PubStrTblArg001(ObjTaishoSU) & ObjSQLdr("MAX_SHOSU_MF").ToString
                    End If
            End Select
        Loop
        ' The value returned equals the number of entries written during this call.
        P_GetTaishoKensu = ObjTaishoSU
        ObjSQLdr.Close()
        ObjSQLCmd.Dispose()

    End Function

End Class
