''' <summary>
''' Lists orders from the order tables in a FarPoint grid and lets the user filter them by a chosen
''' date field, customer name, address and either vehicle or phone and notes fields. It hands the
''' chosen order back to the caller through shared public variables. Load reads the run mode from
''' PubStrCtrl001 into ObjIntMode and uses PubIntProductOfKind to pick the table names and labels;
''' both values then drive S_SpdInit's column layout and the SQL that P_FormSet builds. F1 runs
''' P_DataCheck, then S_SpdInit to empty the grid, then P_FormSet to fill it; the row buttons, Enter
''' on the button columns and F5 all lead to S_Selected. In mode 1000 each row carries a count from
''' P_GetTaishoKensu, and selecting a row either fills PubStrTblArg001 with that order's returnable
''' lines and closes, or opens ComFrmDtOrderLineVmem with the order number in PubStrCtrl001.
''' </summary>
Public Class ComFrmDtOrderLineV
    '===============================================================================
    '   クラス  : ComFrmDtOrderLineV
    '   概  略  : 受注登録・選択画面（販売データ・販売返品データ）
    '===============================================================================
    Private ObjIntMinWidth As Integer
    ''' <summary>
    ''' Together with the width field above, holds the designer size taken in Load before any saved
    ''' size is applied; Resize never lets the form get smaller than these values, and Load passes
    ''' them to P_GetBeforeFormSizeData as well.
    ''' </summary>
    Private ObjIntMinHeigt As Integer
    ''' <summary>
    ''' Run mode, converted from PubStrCtrl001 in Load. The value 1000 changes which columns
    ''' S_SpdInit shows, adds a DateSaled condition and a date-first ordering in P_FormSet, and
    ''' makes each row fetch a count from P_GetTaishoKensu.
    ''' </summary>
    Private ObjIntMode As Integer
    ''' <summary>
    ''' Full SQL text of the last list query, rebuilt by each P_FormSet call just before it runs.
    ''' </summary>
    Private ObjNowSqlString As String

    ''' <summary>
    ''' These four table names are set in Load from PubIntProductOfKind (one set for 4, another for
    ''' every other value) and are spliced straight into the SQL in P_FormSet and P_GetTaishoKensu,
    ''' so Load must run before either query.
    ''' </summary>
    Private ObjStrTargetDataMain As String
    Private ObjStrTargetDataMember As String
    Private ObjStrTargetDataNyukin As String
    Private ObjStrTargetTblMfShohin As String

    ''' <summary>
    ''' Must equal the number of ObjSpd members (0 through 25 gives 26); S_SpdInit sets the sheet to
    ''' this many columns, so a new enum member needs this raised or its column index falls outside
    ''' the sheet.
    ''' </summary>
    Private Const ObjSpdColMax As Integer = 26

    ''' <summary>
    ''' Grid column indexes in display order. S_Selected and the key and button handlers treat 0
    ''' (select) and 1 (detail) as the only actionable columns, and S_SpdInit's format loop runs
    ''' from OrderNo through TaishoKensu, so new data columns belong in that range.
    ''' </summary>
    Enum ObjSpd As Integer
        Sel_Btn = 0
        View_Btn = 1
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
    ''' Header renderers and borders are created fresh by every S_SpdInit call and kept here while
    ''' the sheet uses them.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

    ''' <summary>
    ''' The labels and field names are parallel lists: the label at position i in the first selects
    ''' the field at position i in the second when P_FormSet builds the date filter. Both must keep
    ''' the same count and order, and the labels must match the combo box text exactly.
    ''' </summary>
    Private Const ObjCnCombo As String = "見積日,希望納期,受注日,売上日,入金完了日,見積書出力日,納品書出力日,請求書出力日"
    Private Const ObjCnComboFld As String = "DateEstimate,DateNoki,DateOrder,DateSaled,DateNyukinKanryo,DatePrintEstimate,DatePrintNohinsho,DatePrintSeikyusho"

    ''' <summary>
    ''' Filled by splitting the two constants in Load, before P_FormSet can run.
    ''' </summary>
    Private ObjCmbTbl() As String
    Private ObjCmbFldTbl() As String

    Private ObjintDateMode As Integer

    Private ObjintModeAtena As Integer

    ''' <summary>
    ''' The key built here must match the one Load reads with P_GetBeforeFormSizeData, or the saved
    ''' size is never found and the form opens maximized.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' フォームサイズのセーブ
        ComMjForm.P_PutFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)
        ' Disposes as well as closing, so each display of this form ends with its instance
        ' released.
        Me.Dispose()
    End Sub

    Private Sub ComFrmDtOrderLineV_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intModifiers As Short
        Dim intKeyCode As Short = e.KeyCode
        ' KeyData keeps the modifier flags in its upper 16 bits, so integer division by &H10000
        ' leaves only those flags; zero means Shift, Ctrl and Alt are all up, and only then do the
        ' keys below act.
        Dim intFlag As Short = e.KeyData \ &H10000

        If e.Modifiers = Keys.Control Then
            intModifiers = 1
        Else
            intModifiers = 0
        End If

        ' Any key pressed together with Ctrl is left entirely to the focused control.
        If intModifiers = 1 Then
            Exit Sub
        End If

        If intFlag = 0 Then

            Select Case intKeyCode

                Case Keys.Enter

                    ' With no rows there is no active row to select, so Enter is ignored.
                    If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then
                        Exit Sub
                    End If

                    ' KeyPreview routes every key here first, so Enter acts on a grid row only
                    ' when the grid itself has focus; in the filter boxes Enter is left to
                    ' S_EnterKeyToNextControl.
                    If Me.ActiveControl.Name <> Me.FpSpread1.Name Then
                        Exit Sub
                    End If

                    ' Enter on the select column (0) or the detail column (1) behaves like
                    ' clicking that cell's button; on any other column it does nothing.
                    If Me.FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Or Me.FpSpread1.ActiveSheet.ActiveColumn.Index = 1 Then
                        If Me.FpSpread1.ActiveSheet.ActiveRow.Index < 0 Then
                            Exit Sub
                        End If
                        S_Selected(Me.FpSpread1.ActiveSheet.ActiveRow.Index, Me.FpSpread1.ActiveSheet.ActiveColumn.Index)
                    End If

                Case Keys.F1
                    ' Each function key only fires when its button is enabled, which keeps the key
                    ' and the mouse paths through CmdFkey_Click identical.
                    If Me.CmdFkey1.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey1, e)
                    End If

                Case Keys.F2
                    If Me.CmdFkey2.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey2, e)
                    End If

                Case Keys.F3
                    If Me.CmdFkey3.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey3, e)
                    End If

                Case Keys.F4
                    If Me.CmdFkey4.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey4, e)
                    End If

                Case Keys.F5
                    If Me.CmdFkey5.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey5, e)
                    End If

                Case Keys.F6
                    If Me.CmdFkey6.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey6, e)
                    End If

                Case Keys.F7
                    If Me.CmdFkey7.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey7, e)
                    End If

                Case Keys.F8
                    If Me.CmdFkey8.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey8, e)
                    End If

                Case Keys.F9
                    If Me.CmdFkey9.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey9, e)
                    End If

                Case Keys.F10
                    If Me.CmdFkey10.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey10, e)
                    Else
                        ' When the F10 button is disabled, the key still sends Escape; errors from
                        ' SendKeys are ignored so the key never raises a dialog.
                        On Error Resume Next
                        SendKeys.Send("{ESC}")
                        On Error GoTo 0
                    End If

                Case Keys.F11
                    If Me.CmdFkey11.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey11, e)
                    End If

                Case Keys.F12
                    If Me.CmdFkey12.Enabled = True Then
                        CmdFkey_Click(Me.CmdFkey12, e)
                    End If

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Order matters here: ObjIntMode must be set before S_SpdInit, which reads it, and the table
    ''' names at the end must be set before any F1 query.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intCount As Integer

        '常にキープビュー
        Me.KeyPreview = True
        ' KeyPreview lets ComFrmDtOrderLineV_KeyDown see keys before the focused control, which
        ' the function-key mapping depends on.
        Me.StartPosition = FormStartPosition.CenterScreen

        '################ 画面サイズ関連 ################

        ObjIntMinWidth = Me.Width
        ' The designer size is recorded before the saved size is applied, so the minimum is the
        ' designed layout and not whatever was saved last time.
        ObjIntMinHeigt = Me.Height

        ' 前回表示時のフォームサイズの読み込み
        On Error Resume Next
        ' When no saved size can be read, the form is maximized instead. On Error Resume Next
        ' covers both the read and the centring, so a missing or unreadable ini file never stops
        ' Load.
        If ComMjForm.P_GetBeforeFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            'フォームの大きさをスクリーン高さに影響されないように最大化する
            Me.WindowState = FormWindowState.Maximized
        End If

        'フォームの位置を中央にする
        ComMjForm.S_MoveFormCenter(Me)
        On Error GoTo 0

        ' The caller puts the mode in PubStrCtrl001 before showing the form; VB converts the
        ' string to Integer here. S_Selected later overwrites PubStrCtrl001 with an order number,
        ' which does not affect this form because the mode has already been copied.
        ObjIntMode = ComMjVariable.PubStrCtrl001

        Dim objCmdFkey() As Button
        ReDim objCmdFkey(11)

        Dim intCmdFkeyIdx As Short

        ' ファンクションキー領域のクリア（ 一旦 すべてをクリア＆初期化 ）
        objCmdFkey(0) = Me.CmdFkey1
        objCmdFkey(1) = Me.CmdFkey2
        objCmdFkey(2) = Me.CmdFkey3
        objCmdFkey(3) = Me.CmdFkey4
        objCmdFkey(4) = Me.CmdFkey5
        objCmdFkey(5) = Me.CmdFkey6
        objCmdFkey(6) = Me.CmdFkey7
        objCmdFkey(7) = Me.CmdFkey8
        objCmdFkey(8) = Me.CmdFkey9
        objCmdFkey(9) = Me.CmdFkey10
        objCmdFkey(10) = Me.CmdFkey11
        objCmdFkey(11) = Me.CmdFkey12

        ' Every button text is blanked and removed from tab order first, so only the three
        ' labelled below show text and Tab never stops on the function-key row.
        For intCmdFkeyIdx = 0 To objCmdFkey.Length - 1
            objCmdFkey(intCmdFkeyIdx).Text = ""
            objCmdFkey(intCmdFkeyIdx).TabStop = False
        Next

        ' Only F1, F5 and F12 get captions, matching the three actions CmdFkey_Click handles
        ' besides F10.
        Me.CmdFkey1.Text = "F1:表示"
        Me.CmdFkey5.Text = "F5:選択"
        Me.CmdFkey12.Text = "F12:戻る"
        '################ スプレッドのF3キーを無効にする(ここから) ################
        Dim im As FarPoint.Win.Spread.InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)
        ' Maps F3 to no action while focus is inside the grid, so the grid does not handle that
        ' key itself.
        im.Put(New FarPoint.Win.Spread.Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        ' ################ スプレッドのF3キーを無効にする(ここまで) ################

        ' ################ タブオーダー(ここから) ################
        intCount = 0

        ' 抽出日付１
        Me.txtDateSta1.TabIndex = intCount
        intCount = intCount + 1

        ' 抽出日付２
        Me.txtDateEnd1.TabIndex = intCount
        intCount = intCount + 1

        ' データNo
        Me.txtSelIndex.TabIndex = intCount
        intCount = intCount + 1

        ' 顧客名称
        Me.txtSelStringName.TabIndex = intCount
        intCount = intCount + 1

        ' 車台番号
        Me.txtSelString1.TabIndex = intCount
        intCount = intCount + 1

        ' 車名・車種名
        Me.txtSelString2.TabIndex = intCount
        intCount = intCount + 1

        ' 顧客住所
        Me.txtSelString4.TabIndex = intCount
        intCount = intCount + 1

        ' 登録番号:陸事
        Me.txtNumPlateR.TabIndex = intCount
        intCount = intCount + 1

        ' 登録番号:4Nn
        Me.txtNumPlate4N.TabIndex = intCount
        intCount = intCount + 1

        ' 選択区分
        Me.CmbSelDateType.TabIndex = intCount
        intCount = intCount + 1

        ' 未印刷チェックボックス
        Me.ChkPrintedOmit.TabIndex = intCount

        ' The checkbox still gets a tab index but is hidden, so SelectNextControl skips it.
        Me.ChkPrintedOmit.Visible = False
        ' ################ タブオーダー(ここまで) ################

        '################ 初期処理(ここから) ################

        S_FormClear()

        Me.lblInfo.Text = ""

        '################ 初期処理(ここまで) ################

        S_SpdInit()

        ' The two arrays come from the constants above in the same order, so the combo item at
        ' index i lines up with field i.
        Me.ObjCmbTbl = ObjCnCombo.Split(",")
        Me.ObjCmbFldTbl = ObjCnComboFld.Split(",")

        Me.CmbSelDateType.DropDownStyle = ComboBoxStyle.DropDownList
        Me.CmbSelDateType.Items.Clear()

        For intCount = 0 To UBound(Me.ObjCmbTbl, 1)
            Me.CmbSelDateType.Items.Add(Me.ObjCmbTbl(intCount))
        Next

        ' The title starts from P_GetVersion(0), and the fixed list name and, in mode 1000, the
        ' mode text are appended to it.
        Me.Text = MjComFileCtrl.P_GetVersion(0)

        Me.Text &= " 販売データ一覧"

        ' Only mode 1000 presets filters: the date type at index 3 and a range running from
        ' P_GetDateAddMonth(-1, today) up to today. Other modes start with no date type selected,
        ' so P_FormSet adds no date condition until the user picks one.
        Select Case ObjIntMode
            Case 1000
                Me.Text &= Space(1) & "(販売返品データ選択)" & PubStrProductNameShort
                ' Index 3 in ObjCnCombo is 売上日, which maps to DateSaled in ObjCnComboFld.
                Me.CmbSelDateType.SelectedIndex = 3
                Me.txtDateEnd1.Text = P_GetDayOfNow(0)
                Me.txtDateSta1.Text = P_GetDateAddMonth(-1, Me.txtDateEnd1.Text)
                Me.lblInfo.Text = "抽出条件を設定して、「F1:読込」でデータを選択して下さい。"
        End Select

        ' Kind 4 uses the TblDtOrder tables with the vehicle labels; every other kind uses the Han
        ' tables, relabels the first two search boxes and hides the plate inputs. P_FormSet
        ' chooses its search columns by the same value.
        Select Case PubIntProductOfKind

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
                ' The plate boxes are hidden only for kinds other than 4, which matches P_FormSet:
                ' only the kind 4 branch reads them.
                Me.txtNumPlateR.Visible = False
                Me.txtNumPlate4N.Visible = False
                Me.lblTorokuNo1.Visible = False
                Me.lblTorokuNo2.Visible = False
                Me.lblTorokuNo3.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Grows the form back to the designer minimum, stretches the grid and the function-key panel,
    ''' then spreads the twelve buttons evenly across the panel.
    ''' </summary>
    Private Sub ComFrmDtOrderLineV_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim objCmdFkey() As Button
        ReDim objCmdFkey(11)

        Dim intCount As Integer
        Dim intCmdFkeyIdx As Integer

        '画面最小サイズ指定
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt

        End If

        ' The 185 and 30 margins leave space for the filter area above the grid and the
        ' function-key panel below it; a taller filter area needs a larger offset.
        Me.FpSpread1.Height = Me.Height - 185
        Me.FpSpread1.Width = Me.Width - 30

        '################ ファンクションキー関連 ################
        Me.Panel1.Height = 33
        Me.Panel1.Left = 2
        Me.Panel1.Width = Me.Width - 14
        Me.Panel1.Top = Me.Height - 80

        objCmdFkey(0) = Me.CmdFkey1
        objCmdFkey(1) = Me.CmdFkey2
        objCmdFkey(2) = Me.CmdFkey3
        objCmdFkey(3) = Me.CmdFkey4
        objCmdFkey(4) = Me.CmdFkey5
        objCmdFkey(5) = Me.CmdFkey6
        objCmdFkey(6) = Me.CmdFkey7
        objCmdFkey(7) = Me.CmdFkey8
        objCmdFkey(8) = Me.CmdFkey9
        objCmdFkey(9) = Me.CmdFkey10
        objCmdFkey(10) = Me.CmdFkey11
        objCmdFkey(11) = Me.CmdFkey12

        ' Button width is the panel width minus 65, divided by 12 and truncated. Example: form
        ' width 1000 gives a panel of 986, (986-65)/12 = 76.75 and a width of 76, so the twelfth
        ' button starts at 5 + 11*(76+5) = 896 and ends at 972, inside the panel.
        intCount = CInt(Int((Me.Panel1.Width - 65) / 12))
        'ファンクションキー表示
        objCmdFkey(0).Left = 5
        objCmdFkey(0).Top = 5
        objCmdFkey(0).Width = intCount
        objCmdFkey(0).Height = 20
        objCmdFkey(0).TabStop = False

        '２番目から１２番目
        For intCmdFkeyIdx = 0 To objCmdFkey.Length - 2
            ' Each button is placed 5 pixels to the right of the one before and copies its top,
            ' width and height, so only the first button's settings need changing.
            objCmdFkey(intCmdFkeyIdx + 1).Left = objCmdFkey(intCmdFkeyIdx).Left + objCmdFkey(intCmdFkeyIdx).Width + 5
            objCmdFkey(intCmdFkeyIdx + 1).Top = objCmdFkey(intCmdFkeyIdx).Top
            objCmdFkey(intCmdFkeyIdx + 1).Width = objCmdFkey(intCmdFkeyIdx).Width
            objCmdFkey(intCmdFkeyIdx + 1).Height = objCmdFkey(intCmdFkeyIdx).Height
        Next

        '################ ファンクションキー関連 ################

    End Sub

    ''' <summary>
    ''' Shared click handler for all twelve buttons, also called by ComFrmDtOrderLineV_KeyDown for
    ''' the function keys; it dispatches on the sender's Name, so only F1, F5, F10 and F12 do
    ''' anything.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, _
        CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        Dim StrButtonName As String

        StrButtonName = CType(sender, Button).Name

        Select Case StrButtonName
            Case CmdFkey1.Name
                ' Validation runs first and also normalises the date and number boxes, so the
                ' query always sees cleaned text.
                If P_DataCheck() = False Then Exit Sub
                Cursor.Current = Cursors.WaitCursor
                '----------------------------------------------------------------------------
                'スプレッドの初期化
                '----------------------------------------------------------------------------
                S_SpdInit()
                '----------------------------------------------------------------------------
                If P_FormSet() = 0 Then
                    S_MsgBox("対象データは０件です。", "I", 1)
                Else
                    Me.FpSpread1.Focus()
                End If

                Cursor.Current = Cursors.Default
            Case CmdFkey5.Name
                If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then
                    Exit Sub
                End If
                ' F5 always uses column 0, so it takes the select path in S_Selected, never the
                ' detail path.
                If (Me.FpSpread1.ActiveSheet.ActiveRow.Index >= 0) Then
                    S_Selected(Me.FpSpread1.ActiveSheet.ActiveRow.Index, 0)
                End If
            Case CmdFkey10.Name
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0

            Case CmdFkey12.Name
                Me.Close()
                Exit Sub
            Case Else
        End Select
    End Sub

    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDateSta1.Enter, txtDateEnd1.Enter, txtSelIndex.Enter, txtSelStringName.Enter, txtSelString1.Enter, txtSelString2.Enter, txtSelString4.Enter, txtNumPlateR.Enter, txtNumPlate4N.Enter

        ' The whole text is selected on entry, so typing replaces the old filter value.
        CType(sender, TextBox).SelectAll()
    End Sub

    '機能：Enter キーが押されたときフォーカスを次のコントロールに移す
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        txtDateSta1.KeyPress, txtDateEnd1.KeyPress, txtSelIndex.KeyPress, txtSelStringName.KeyPress, txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString4.KeyPress, _
        txtNumPlateR.KeyPress, txtNumPlate4N.KeyPress, CmbSelDateType.KeyPress

        '押されたキーが Enter キー (ASCII コード 13) かどうかを調べる 
        If e.KeyChar = Chr(13) Then
            '次のコントロールにフォーカスを移す 
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            '原則としてビープ音を鳴らさない 
            e.Handled = True

        End If

    End Sub

    '機能：フォーカスを得たとき、IME の状態を変更する
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDateSta1.GotFocus, txtDateEnd1.GotFocus, txtSelIndex.GotFocus, _
        txtSelStringName.GotFocus, txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString4.GotFocus, _
        txtNumPlateR.GotFocus, txtNumPlate4N.GotFocus, CmbSelDateType.GotFocus
        Dim StrObjectName As String

        ' The switch uses the runtime type name, so only controls whose exact type is TextBox or
        ' ComboBox are handled; a subclass would report a different name and keep its IME state.
        StrObjectName = sender.GetType().Name   ' オブジェクト名を取得

        '変数がオブジェクトの型かどうか判断する 
        Select Case StrObjectName
            Case "ComboBox"
                If CType(sender, ComboBox).Name = CmbSelDateType.Name Then
                    With CType(sender, ComboBox)
                        .ImeMode = ImeMode.Disable            '半角
                    End With
                End If
            Case "TextBox"
                With CType(sender, TextBox)
                    Select Case CType(sender, TextBox).Name
                        ' Date, number and plate-digit boxes get a disabled IME, the chassis or
                        ' phone box gets alphanumeric input, and the name, address, car or notes
                        ' and district boxes get hiragana input.
                        Case txtDateSta1.Name, txtDateEnd1.Name, txtSelIndex.Name, txtNumPlate4N.Name
                            .ImeMode = ImeMode.Disable            '半角
                        Case txtSelString1.Name
                            .ImeMode = ImeMode.Off                '英数
                        Case txtSelString2.Name, txtSelStringName.Name, txtSelString4.Name, txtNumPlateR.Name
                            .ImeMode = ImeMode.Hiragana           '全角
                    End Select
                End With
        End Select

    End Sub

    '機能：フォーカスを失ったとき、データを整形する
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDateSta1.Leave, txtDateEnd1.Leave, txtSelIndex.Leave, _
        txtSelStringName.Leave, txtSelString1.Leave, txtSelString2.Leave, txtSelString4.Leave, txtNumPlateR.Leave, txtNumPlate4N.Leave, CmbSelDateType.Leave

        Dim StrObjectName As String

        ' Dispatches on the exact type name as the GotFocus handler does; the empty cases
        ' currently leave those controls unchanged.
        StrObjectName = sender.GetType().Name   ' オブジェクト名を取得

        '変数がオブジェクトの型かどうか判断する 
        Select Case StrObjectName
            Case "ComboBox"
                With CType(sender, ComboBox)
                    Select Case CType(sender, ComboBox).Name
                        Case CmbSelDateType.Name
                    End Select
                End With
            Case "TextBox"
                With CType(sender, TextBox)
                    Select Case CType(sender, TextBox).Name
                        Case txtDateSta1.Name, txtDateEnd1.Name
                            ' Dates are reformatted with P_DateFormat2 when focus leaves the box;
                            ' P_DataCheck applies the same formatting again before a query.
                            .Text = P_DateFormat2(.Text, 0)
                        Case txtSelIndex.Name
                            ' Appending a space before Trim makes the test work even on empty
                            ' text. Any non-numeric value is cleared outright, so an empty number
                            ' box means no order-number filter.
                            If Not IsNumeric(Trim(.Text & Space(1))) Then
                                .Text = ""
                            End If
                        Case txtSelString1.Name
                        Case txtSelString2.Name, txtSelStringName.Name, txtSelString4.Name
                    End Select
                End With
        End Select
    End Sub


    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        ' Only the two button columns react to a click; the row check ignores events that are not
        ' on a data row.
        If e.Column = CType(ObjSpd.Sel_Btn, Integer) Or e.Column = CType(ObjSpd.View_Btn, Integer) Then
            ' クリックしたコントロールは ButtonCellType ですか?
            If e.Row >= 0 Then
                S_Selected(e.Row, e.Column)
            End If
        End If
    End Sub

    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        With FpSpread1.ActiveSheet
            ' An empty grid passes focus to the first date box instead of keeping it, so the user
            ' starts in the filters.
            If .RowCount <= 0 Then
                On Error Resume Next
                Me.txtDateSta1.Focus()
                On Error GoTo 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the sheet from scratch: 26 columns and no rows, then widths, headers, cell types,
    ''' alignment, visibility and styling. Load calls it once, and every F1 calls it again to clear
    ''' the previous result before P_FormSet refills it.
    ''' </summary>
    Private Sub S_SpdInit()
        Dim objStyle As New FarPoint.Win.Spread.StyleInfo
        Dim objCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim objCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim objParentStyle As FarPoint.Win.Spread.NamedStyle
        Dim objCellType As FarPoint.Win.Spread.CellType.TextCellType
        Dim intCount As Integer

        ' Setting RowCount to 0 clears all earlier rows, which is how each F1 starts from an empty
        ' list.
        Me.FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax
        Me.FpSpread1.ActiveSheet.RowCount = 0

        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Sel_Btn, 40)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.View_Btn, 40)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.OrderNo, 70)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustomerName, 150)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NameOfCar, 150)
        ' Mode 1000 gives zero width to the date columns it does not use. Other modes do not set
        ' these eight columns here, so they keep the width they already have.
        Select Case ObjIntMode
            Case 1000
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DayEstimate, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DateNoki, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DayOrder, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DaySaled, 70)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DatePrintEstimate, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DatePrintSeikyusho, 70)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DatePrintNohinsho, 0)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.DayNyukinKan, 70)
                Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalNyukinGaku, 100)
        End Select

        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CustomerAdress, 200)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerTelNo, 100)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.CutomerTel_CellNo, 100)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalGokeiGaku, 100)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Notes, 200)
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.NotesSecret, 200)

        ' Kind 2 hides the vehicle columns and shows the three billing columns; every other kind
        ' does the opposite. The same split is applied again below through Visible.
        If PubIntProductOfKind = 2 Then
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShadaiBango, 0)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TorokuNo, 0)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubunNm, 120)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillingCd, 120)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubun2Nm, 120)
        Else
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ShadaiBango, 100)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TorokuNo, 80)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubunNm, 0)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillingCd, 0)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BillKubun2Nm, 0)
        End If

        ' フォーマット作成
        Me.FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TaishoKensu, 50)

        ' Alternate data rows get a light cyan background.
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan
        'ヘッダー設定
        Me.FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Sel_Btn).Text = "選択"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.View_Btn).Text = "明細"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.OrderNo).Text = "No."

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CustomerName).Text = "顧客名"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NameOfCar).Text = "対象車種"

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DayEstimate).Text = "見積日"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DatePrintEstimate).Text = "見積書印刷"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DateNoki).Text = "希望納期"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DayOrder).Text = "受注日"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DaySaled).Text = "売上計上日"

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DatePrintSeikyusho).Text = "請求印刷"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DatePrintNohinsho).Text = "納品書印刷"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DayNyukinKan).Text = "入金完了日"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TotalNyukinGaku).Text = "入金累計額"

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ShadaiBango).Text = "車台番号"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TorokuNo).Text = "登録NO"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CustomerAdress).Text = "顧客住所"

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerTelNo).Text = "TEL"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.CutomerTel_CellNo).Text = "携帯TEL"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TotalGokeiGaku).Text = "合計金額"

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Notes).Text = "備考"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.NotesSecret).Text = "社外秘備考"

        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BillKubunNm).Text = "請求区分(データ)"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BillingCd).Text = "請求先CD"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BillKubun2Nm).Text = "請求区分(請求先)"
        Me.FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TaishoKensu).Text = "対象数"

        '「スタイルの設定」
        objParentStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
        objParentStyle.Font = New Font("ＭＳ Ｐゴシック", 9)

        ' The named style inherits from DataAreaDefault and becomes the sheet default, which gives
        ' every data cell the 9 point font unless a column overrides it.
        objParentStyle.Parent = "DataAreaDefault"
        Me.FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        Me.FpSpread1.NamedStyles.Add(objParentStyle)

        ' Column 0 gets its own style info with the same font; index -1 addresses the whole
        ' column.
        objStyle = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        objStyle.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, objStyle)

        Me.FpSpread1.ActiveSheet.RowHeader.Visible = False
        objCellType1 = New FarPoint.Win.Spread.CellType.ButtonCellType
        objCellType1.Text = "選択"
        objCellType1.TextDown = "選択!"
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.Sel_Btn).CellType = objCellType1

        objCellType2 = New FarPoint.Win.Spread.CellType.ButtonCellType
        objCellType2.Text = "明細"
        objCellType2.TextDown = "明細!"
        objCellType2.TextColor = Color.Blue
        Me.FpSpread1.ActiveSheet.Columns(ObjSpd.View_Btn).CellType = objCellType2

        objCellType = New FarPoint.Win.Spread.CellType.TextCellType
        objCellType.Multiline = False
        objCellType.WordWrap = False

        ' 読み取り専用にする
        objCellType.ReadOnly = True
        intCount = ObjSpd.OrderNo
        ' One read-only, single-line TextCellType object is assigned to every column from OrderNo
        ' through TaishoKensu. Then each column is aligned: numbers right, the eight date columns
        ' centred, text left.
        Do Until intCount >= ObjSpd.TaishoKensu + 1

            Me.FpSpread1.ActiveSheet.Columns(intCount).CellType = objCellType

                Select Case intCount
                    Case ObjSpd.OrderNo, ObjSpd.TotalNyukinGaku, ObjSpd.TotalGokeiGaku, ObjSpd.BillingCd, ObjSpd.TaishoKensu
                        Me.FpSpread1.ActiveSheet.Columns(intCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                    Case ObjSpd.DayEstimate, ObjSpd.DateNoki, ObjSpd.DayOrder, ObjSpd.DaySaled, _
                        ObjSpd.DatePrintEstimate, ObjSpd.DatePrintSeikyusho, ObjSpd.DatePrintNohinsho, ObjSpd.DayNyukinKan
                        Me.FpSpread1.ActiveSheet.Columns(intCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    Case Else
                        Me.FpSpread1.ActiveSheet.Columns(intCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
                End Select

            intCount = intCount + 1

        Loop

        ' In mode 1000 the TaishoKensu count column is shown and DatePrintEstimate is hidden; in
        ' every other mode the count column is hidden, because P_FormSet only writes 0 to it
        ' there.
        Select Case ObjIntMode
            Case 1000
                Me.FpSpread1.ActiveSheet.Columns(ObjSpd.DatePrintEstimate).Visible = False
            Case Else
                Me.FpSpread1.ActiveSheet.Columns(ObjSpd.TaishoKensu).Visible = False
        End Select

        ' This repeats the width rule above using Visible, so columns hidden by kind stay hidden
        ' even if a user drags them wider.
        If PubIntProductOfKind = 2 Then
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.ShadaiBango).Visible = False
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.TorokuNo).Visible = False

        Else
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.BillKubunNm).Visible = False
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.BillingCd).Visible = False
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.BillKubun2Nm).Visible = False
        End If

        'タイトル列のデザインを設定
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        'タイトル列の個別の罫線幅を設定
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        '行タイトルのデザインを設定
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        '行タイトルの個別の罫線幅を設定
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        '左上（頂点）のデザインを設定
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        '左上（頂点）の個別の罫線幅を設定
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        Me.FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        'タイトル文字の色を設定
        Me.FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        '行タイトル文字の色を設定
        Me.FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        Me.FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        ' Freezes the first four columns (select, detail, number and customer name), so they stay
        ' in view while the rest scroll sideways.
        Me.FpSpread1.ActiveSheet.FrozenColumnCount = 4

        ' Unless PubIntJobModeHAN00010 is 1, the car name, chassis number and registration columns
        ' are hidden whatever the product kind.
        Select Case PubIntJobModeHAN00010
            Case 1

            Case Else
                Me.FpSpread1.ActiveSheet.Columns(ObjSpd.NameOfCar).Visible = False
                Me.FpSpread1.ActiveSheet.Columns(ObjSpd.ShadaiBango).Visible = False
                Me.FpSpread1.ActiveSheet.Columns(ObjSpd.TorokuNo).Visible = False

        End Select

        Me.FpSpread1.BorderStyle = Windows.Forms.BorderStyle.Fixed3D

        '各列の幅をユーザーが変更できるようにする
        Me.FpSpread1.ActiveSheet.Columns.Default.Resizable = True

        '各行の高さをユーザーが変更できないようにする
        Me.FpSpread1.ActiveSheet.Rows.Default.Resizable = False


    End Sub

    ''' <summary>
    ''' Returns False and focuses the offending box at the first bad filter value. Empty date or
    ''' number boxes pass, and valid values are rewritten to normalised form, so P_FormSet can use
    ''' the text directly.
    ''' </summary>
    Private Function P_DataCheck() As Boolean
        Dim txtWork As TextBox

        P_DataCheck = False

        With Me

            ' Appending a space before Trim makes an empty box test as empty; an empty start or
            ' end date is allowed and means no bound from that box.
            If Trim(.txtDateSta1.Text & Space(1)) = "" Then
            Else
                If IsDate(Trim(.txtDateSta1.Text & Space(1))) = False Then
                    S_MsgBox("日付に誤りがあります。", "S", 1)
                    .txtDateSta1.Focus()
                    Exit Function
                Else
                    .txtDateSta1.Text = P_DateFormat2(.txtDateSta1.Text, 0)
                End If
            End If

            If Trim(.txtDateEnd1.Text & Space(1)) = "" Then
            Else
                If IsDate(Trim(.txtDateEnd1.Text & Space(1))) = False Then
                    S_MsgBox("日付に誤りがあります。", "S", 1)
                    .txtDateEnd1.Focus()
                    Exit Function
                Else
                    .txtDateEnd1.Text = P_DateFormat2(.txtDateEnd1.Text, 0)
                End If
            End If

            ' The order of the dates is checked only when both are filled. The 201 forms are
            ' compared as strings, so this only works because that form sorts the same way as the
            ' dates.
            If Trim(.txtDateSta1.Text & Space(1)) = "" Or Trim(.txtDateEnd1.Text & Space(1)) = "" Then
            Else
                If P_DateFormat2(.txtDateSta1.Text, 201) > P_DateFormat2(.txtDateEnd1.Text, 201) Then
                    S_MsgBox("日付範囲は左側に開始日を右側に終了日を設定して下さい。", "S", 1)
                    .txtDateSta1.Focus()
                    Exit Function
                End If
            End If

            txtWork = .txtSelIndex
            ' The box is trimmed in place, so the value written back has no stray spaces.
            txtWork.Text = Trim(txtWork.Text & Space(1))
            If txtWork.Text = "" Then
            Else
                If Not IsNumeric(txtWork.Text & Space(1)) Then
                    S_MsgBox("データNoは数値を設定して下さい。", "S", 1)
                    txtWork.Focus()
                    Exit Function
                End If

                ' The cap of 1,000,000,000 sits below the Integer limit of 2,147,483,647, and the
                ' floor is the Integer limit -2,147,483,648, so the CInt below cannot overflow.
                If CDbl(txtWork.Text) > 1000000000 Or CDbl(txtWork.Text) < CDbl(-2147483648) Then
                    S_MsgBox("入力値が大きすぎます。", "S", 1)
                    txtWork.Focus()
                    Exit Function
                End If
                ' Fix drops the fraction toward zero before CInt, so 12.7 becomes 12 and -3.9
                ' becomes -3. Zero and negative values pass here, but P_FormSet filters on the
                ' order number only when it is above 0.
                txtWork.Text = CInt(Fix(txtWork.Text))
            End If
        End With
        P_DataCheck = True


    End Function

    ''' <summary>
    ''' Builds the list query from the selected table, the join, the filters and the ordering,
    ''' stores it in ObjNowSqlString and runs it on PubCnDat. Each row is written into the grid and
    ''' the number of rows read is returned.
    ''' </summary>
    Private Function P_FormSet() As Integer
        Dim oleDbCmd As OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader
        Dim intCount As Integer
        Dim intRecCount As Integer = 0
        Dim StrSql As String
        Dim StrSqlJoin As String
        Dim StrSqlWhere As String
        Dim StrSqlOrder As String

        StrSql = "SELECT "
        StrSql &= ObjStrTargetDataMain & ".OrderNo, "
        StrSql &= ObjStrTargetDataMain & ".DateEstimate, "
        StrSql &= ObjStrTargetDataMain & ".DateNoki, "
        StrSql &= ObjStrTargetDataMain & ".DateOrder, "
        StrSql &= ObjStrTargetDataMain & ".DateSaled, "
        StrSql &= ObjStrTargetDataMain & ".DateNyukinKanryo, "
        StrSql &= ObjStrTargetDataMain & ".CutomerName, "
        StrSql &= ObjStrTargetDataMain & ".CustomerCd, "
        StrSql &= ObjStrTargetDataMain & ".CarName, "
        StrSql &= ObjStrTargetDataMain & ".CarKindNm, "
        StrSql &= ObjStrTargetDataMain & ".RikuunKyoku, "
        StrSql &= ObjStrTargetDataMain & ".NumPlateNum1, "
        StrSql &= ObjStrTargetDataMain & ".NumPlateKigo, "
        StrSql &= ObjStrTargetDataMain & ".NumPlateNum2, "
        StrSql &= ObjStrTargetDataMain & ".ShadaiBango, "
        StrSql &= ObjStrTargetDataMain & ".CutomerPrefName, "
        StrSql &= ObjStrTargetDataMain & ".CutomerCityName, "
        StrSql &= ObjStrTargetDataMain & ".CutomerChoikiName, "
        StrSql &= ObjStrTargetDataMain & ".CutomerBanchi, "
        StrSql &= ObjStrTargetDataMain & ".CutomerBuillName, "
        StrSql &= ObjStrTargetDataMain & ".CutomerRoomNo, "
        StrSql &= ObjStrTargetDataMain & ".CutomerTelNo, "
        StrSql &= ObjStrTargetDataMain & ".CutomerTel_CellNo, "
        StrSql &= ObjStrTargetDataMain & ".TotalGokeiGaku, "
        StrSql &= ObjStrTargetDataMain & ".DatePrintEstimate, "
        StrSql &= ObjStrTargetDataMain & ".DateSeikyu, "
        StrSql &= ObjStrTargetDataMain & ".DatePrintNohinsho, "
        StrSql &= ObjStrTargetDataMain & ".DatePrintSeikyusho, "
        StrSql &= ObjStrTargetDataMain & ".NyukinKbn, "
        StrSql &= ObjStrTargetDataMain & ".DateNyukinYotei, "
        StrSql &= ObjStrTargetDataMain & ".TotalNyukinGaku, "
        StrSql &= ObjStrTargetDataMain & ".TotalZeinukiGaku, "
        StrSql &= ObjStrTargetDataMain & ".TotalKazeiTaishoGaku, "
        StrSql &= ObjStrTargetDataMain & ".TotalHikazeiTaishoGaku, "
        StrSql &= ObjStrTargetDataMain & ".TotalKazeiTaishoGakuGenka, "
        StrSql &= ObjStrTargetDataMain & ".TotalHikazeiTaishoGakuGenka, "
        StrSql &= ObjStrTargetDataMain & ".TaxRitsu, "
        StrSql &= ObjStrTargetDataMain & ".TaxKbn, "
        StrSql &= ObjStrTargetDataMain & ".TaxHasuShori, "
        StrSql &= ObjStrTargetDataMain & ".TotalTaxGaku, "
        StrSql &= ObjStrTargetDataMain & ".TotalGijutsu, "
        StrSql &= ObjStrTargetDataMain & ".TotalBuhin, "
        StrSql &= ObjStrTargetDataMain & ".TotalSonota, "
        StrSql &= ObjStrTargetDataMain & ".TotalZeiHoken, "
        StrSql &= ObjStrTargetDataMain & ".TotalNebiki, "
        StrSql &= ObjStrTargetDataMain & ".TotalGenka, "
        StrSql &= ObjStrTargetDataMain & ".TotalGijutsuGenka, "
        StrSql &= ObjStrTargetDataMain & ".TotalBuhinGenka, "
        StrSql &= ObjStrTargetDataMain & ".TotalSonotaGenka, "
        StrSql &= ObjStrTargetDataMain & ".TotalZeiHokenGenka, "
        StrSql &= ObjStrTargetDataMain & ".Notes, "
        StrSql &= ObjStrTargetDataMain & ".NotesSecret, "
        StrSql &= ObjStrTargetDataMain & ".BillKubun, "
        StrSql &= ObjStrTargetDataMain & ".BillingCd, "
        StrSql &= ObjStrTargetDataMain & ".StaffName, "
        StrSql &= ObjStrTargetDataMain & ".StaffCd, "
        StrSql &= ObjStrTargetDataMain & ".HanbaiKbn, "
        StrSql &= ObjStrTargetDataMain & ".ReportType, "

        ' Kind 2 left-joins the customer master on BillingCd to bring in the billing customer's
        ' BillKubun as BillKubun2. An order whose BillingCd has no customer row still appears,
        ' with an empty BillKubun2.
        If PubIntProductOfKind = 2 Then
            StrSql &= ObjStrTargetDataMain & ".KbnCustomer, "
            StrSql &= ObjStrTargetDataMain & ".KbnCustomer, "
            StrSql &= "TblMfCustomer.BillKubun as BillKubun2 "

            StrSqlJoin = "FROM " & ObjStrTargetDataMain & " LEFT JOIN TblMfCustomer ON " & ObjStrTargetDataMain & ".BillingCd = TblMfCustomer.CustomerCd "
        Else
            StrSql &= ObjStrTargetDataMain & ".KbnCustomer "
            StrSqlJoin = "FROM " & ObjStrTargetDataMain & " "
        End If

        ' Deleted rows (DeleteFlg other than '0') are always excluded, and every later condition
        ' is appended with AND.
        StrSqlWhere = "WHERE(" & ObjStrTargetDataMain & ".DeleteFlg='0')"

        Select Case ObjIntMode
            Case 1000
                ' Mode 1000 lists only orders that have a sales date.
                StrSqlWhere = StrSqlWhere & " AND (" & ObjStrTargetDataMain & ".DateSaled <> '') "
            Case Else
        End Select

        ' 必須入力の為、条件追加
        If Trim(Me.txtDateSta1.Text & Space(1)) = "" Then
        Else
            ' A date condition is added only when both dates are filled and the combo text matches
            ' a label. With either date empty, or no date type chosen, there is no date filtering
            ' at all.
            If Trim(Me.txtDateEnd1.Text & Space(1)) = "" Then
            Else
                For intCount = 0 To UBound(Me.ObjCmbTbl, 1)
                    If Trim(Me.CmbSelDateType.Text & Space(1)) = Me.ObjCmbTbl(intCount) Then
                        ' Format$ turns the stored date field into yyyymmdd text inside the SQL,
                        ' so both bounds are compared as strings against P_DateFormat2's 201 form,
                        ' inclusive at both ends.
                        StrSqlWhere = StrSqlWhere & " AND (Format$(" & ObjStrTargetDataMain & "." & Me.ObjCmbFldTbl(intCount) & ",'yyyymmdd') >='" & P_DateFormat2(Me.txtDateSta1.Text, 201) & "')"
                        StrSqlWhere = StrSqlWhere & " AND (Format$(" & ObjStrTargetDataMain & "." & Me.ObjCmbFldTbl(intCount) & ",'yyyymmdd') <='" & P_DateFormat2(Me.txtDateEnd1.Text, 201) & "')"
                    End If
                Next
            End If
        End If

        ' Unless PubIntProductOfKind is 4, the first two text fields search phone and notes; with 4
        ' they search chassis number and car name. The Load labels are set from
        ' PubIntProductOfKind too, so the two places must stay matched.
        If PubIntProductOfKind <> 4 Then
            If Trim(Me.txtSelString1.Text & Space(1)) <> "" Then
                ' Text filters are substring matches: the value passes through P_GetForDbSetString
                ' and is wrapped in % wildcards for LIKE.
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".CutomerTelNo Like '%" & P_GetForDbSetString(Trim(Me.txtSelString1.Text & Space(1))) & "%') "
            End If

            If Trim(Me.txtSelString2.Text & Space(1)) <> "" Then
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".Notes Like '%" & P_GetForDbSetString(Trim(Me.txtSelString2.Text & Space(1))) & "%') "
            End If

        Else
            If Trim(Me.txtSelString1.Text & Space(1)) <> "" Then
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".ShadaiBango Like '%" & P_GetForDbSetString(Trim(Me.txtSelString1.Text & Space(1))) & "%') "
            End If

            If Trim(Me.txtSelString2.Text & Space(1)) <> "" Then
                ' Car name and kind are joined with & before matching, so a search can span the
                ' two fields.
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".CarName & " & ObjStrTargetDataMain & ".CarKindNm Like '%" & P_GetForDbSetString(Trim(Me.txtSelString2.Text & Space(1))) & "%') "
            End If

            If Trim(Me.txtNumPlateR.Text & Space(1)) <> "" Then
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".RikuunKyoku Like '%" & P_GetForDbSetString(Trim(Me.txtNumPlateR.Text & Space(1))) & "%') "
            End If

            If Trim(Me.txtNumPlate4N.Text & Space(1)) <> "" Then
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".NumPlateNum2 Like '%" & P_GetForDbSetString(Trim(Me.txtNumPlate4N.Text & Space(1))) & "%') "
            End If

        End If

        If Trim(Me.txtSelStringName.Text & Space(1)) <> "" Then
            StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".CutomerName Like '%" & P_GetForDbSetString(Trim(Me.txtSelStringName.Text & Space(1))) & "%') "
        End If

        If Trim(Me.txtSelString4.Text & Space(1)) <> "" Then
            ' Address search matches against the six address parts joined end to end, the same
            ' string the grid shows in the address column.
            StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".CutomerPrefName & " & ObjStrTargetDataMain & ".CutomerCityName & " & ObjStrTargetDataMain & ".CutomerChoikiName & " & ObjStrTargetDataMain & ".CutomerBanchi & " & ObjStrTargetDataMain & ".CutomerBuillName & " & ObjStrTargetDataMain & ".CutomerRoomNo Like '%" & P_GetForDbSetString(Trim(Me.txtSelString4.Text & Space(1))) & "%') "
        End If

        If Trim(Me.txtSelIndex.Text & Space(1)) <> "" Then
            ' The order number is already an integer from P_DataCheck; it is compared without
            ' quotes and only when it is above 0.
            If CInt(Me.txtSelIndex.Text & Space(1)) > 0 Then
                StrSqlWhere = StrSqlWhere & "AND (" & ObjStrTargetDataMain & ".OrderNo = " & CInt(Me.txtSelIndex.Text & Space(1)) & ")"
            End If
        End If

        StrSqlWhere = StrSqlWhere & Space(1)

        Select Case ObjIntMode
            Case 1000
                ' Mode 1000 sorts by sales date newest first and then by order number; other modes
                ' sort by order number alone, descending.
                StrSqlOrder = "ORDER BY " & ObjStrTargetDataMain & ".DateSaled Desc, " & ObjStrTargetDataMain & ".OrderNo Desc; "
            Case Else
                StrSqlOrder = "ORDER BY " & ObjStrTargetDataMain & ".OrderNo Desc; "
        End Select

        ObjNowSqlString = StrSql & StrSqlJoin & StrSqlWhere & StrSqlOrder

        '------------------------------------------------------------------------
        'DataReader取得
        '------------------------------------------------------------------------
        oleDbCmd = New OleDb.OleDbCommand(ObjNowSqlString, PubCnDat)
        ' Only the reading loop is inside the Try. An error while the command runs reaches
        ' CmdFkey_Click.
        objReader = oleDbCmd.ExecuteReader()

        Try
            intRecCount = 0
            Me.FpSpread1.Sheets(0).RowCount = intRecCount


            Do While (objReader.Read())
                intRecCount = intRecCount + 1

                ' Rows are added one at a time by raising RowCount, so the grid has exactly as
                ' many rows as records read, even if reading stops part way.
                Me.FpSpread1.Sheets(0).RowCount = intRecCount

                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.OrderNo).Value = objReader("OrderNo").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.CustomerName).Value = objReader("CutomerName").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DayEstimate).Value = P_DateFormat2(objReader("DateEstimate").ToString & "", 0)

                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DatePrintEstimate).Value = P_DateFormat2(objReader("DatePrintEstimate").ToString & "", 0)
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DateNoki).Value = P_DateFormat2(objReader("DateNoki").ToString & "", 0)
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DayOrder).Value = P_DateFormat2(objReader("DateOrder").ToString & "", 0)
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DaySaled).Value = P_DateFormat2(objReader("DateSaled").ToString & "", 0)
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DatePrintSeikyusho).Value = P_DateFormat2(objReader("DatePrintSeikyusho").ToString & "", 0)
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DatePrintNohinsho).Value = P_DateFormat2(objReader("DatePrintNohinsho").ToString & "", 0)
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.DayNyukinKan).Value = P_DateFormat2(objReader("DateNyukinKanryo").ToString & "", 0)
                ' The two money columns are formatted with thousands separators by P_NumFormatVB;
                ' dates go through P_DateFormat2 with mode 0, the same form the filter boxes use.
                Me.FpSpread1.ActiveSheet.Cells(intRecCount - 1, ObjSpd.TotalNyukinGaku).Value = P_NumFormatVB(objReader("TotalNyukinGaku").ToString & "", "#,##0")

                Select Case PubIntProductOfKind
                    Case 4
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.NameOfCar).Value = objReader("CarName").ToString & Space(1) & objReader("CarKindNm").ToString & ""
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.ShadaiBango).Value = objReader("ShadaiBango").ToString & ""
                        ' The registration column is the district, first number, kana and last
                        ' number joined with no separators. For other kinds the car and chassis
                        ' cells are blanked and the registration cell is not written.
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.TorokuNo).Value = objReader("RikuunKyoku").ToString & objReader("NumPlateNum1").ToString & objReader("NumPlateKigo").ToString & objReader("NumPlateNum2").ToString & ""
                    Case Else
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.NameOfCar).Value = ""
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.ShadaiBango).Value = ""
                End Select

                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.CustomerAdress).Value = objReader("CutomerPrefName").ToString & objReader("CutomerCityName").ToString & objReader("CutomerChoikiName").ToString & objReader("CutomerBanchi").ToString & objReader("CutomerBuillName").ToString & objReader("CutomerRoomNo").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.CutomerTelNo).Value = objReader("CutomerTelNo").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.CutomerTel_CellNo).Value = objReader("CutomerTel_CellNo").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.TotalGokeiGaku).Value = P_NumFormatVB(objReader("TotalGokeiGaku").ToString & "", "#,##0")

                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.Notes).Value = objReader("Notes").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.NotesSecret).Value = objReader("NotesSecret").ToString & ""

                If PubIntProductOfKind = 2 Then
                    Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.BillKubunNm).Value = P_GetTransCommon("12", objReader("BillKubun").ToString & "", 0)

                    ' A billing code of "0" is shown as blank, so only real codes appear in the
                    ' grid.
                    If Trim(objReader("BillingCd").ToString & Space(1)) <> "0" Then
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.BillingCd).Value = objReader("BillingCd").ToString
                    Else
                        Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.BillingCd).Value = ""
                    End If

                    Me.FpSpread1.Sheets(0).Cells(intRecCount - 1, ObjSpd.BillKubun2Nm).Value = P_GetTransCommon("12", objReader("BillKubun2").ToString & "", 0)
                End If

                Select Case ObjIntMode
                    Case 1000
                        ' Mode 1000 runs one extra member query per listed order to count its
                        ' returnable lines. Other modes store 0, which means S_Selected's select
                        ' path always answers with the zero-count message there.
                        Me.FpSpread1.ActiveSheet.Cells(intRecCount - 1, ObjSpd.TaishoKensu).Value = P_GetTaishoKensu(objReader("OrderNo").ToString & "", 0)
                    Case Else
                        Me.FpSpread1.ActiveSheet.Cells(intRecCount - 1, ObjSpd.TaishoKensu).Value = 0
                End Select

            Loop

        Catch ex As Exception
            ' A read error shows the message with the method name. The rows already loaded stay in
            ' the grid, and their count is still returned below.
            S_MsgBox(ex.Message.ToString & ControlChars.CrLf & "P_FormSet", "S", 1)

        End Try

        ' The return value is the number of rows loaded; CmdFkey_Click treats 0 as an empty
        ' result.
        P_FormSet = intRecCount
        objReader.Close()
        oleDbCmd.Dispose()
    End Function

    ''' <summary>
    ''' Clears every filter text box. The date type combo and the grid are not touched; Load presets
    ''' the mode 1000 dates after this runs.
    ''' </summary>
    Private Sub S_FormClear()
        ' ################################################################################################
        ' まず最初　通常のフォームクリア

        ' ################################################################################################
        ' 抽出条件
        Me.txtDateSta1.Text = ""
        Me.txtDateEnd1.Text = ""
        Me.txtSelString1.Text = ""
        Me.txtSelString2.Text = ""
        Me.txtSelStringName.Text = ""
        Me.txtSelString4.Text = ""
        Me.txtSelIndex.Text = ""

        Me.txtNumPlateR.Text = ""
        Me.txtNumPlate4N.Text = ""

    End Sub

    ''' <summary>
    ''' Column 0 is the select path, which decides how this order's returnable lines go back to the
    ''' caller; column 1 opens the detail form for viewing. Both paths communicate only through
    ''' public variables, so the caller reads PubStrTblArg001 or the Ctrl variables after this form
    ''' closes.
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntColumn As Integer)
        Select Case InIntColumn

            Case 0
                ' The count shown in the row decides the path: 0 refuses, 1 gathers the line and
                ' closes, and more than 1 asks whether to take every line or pick some.
                If Trim(Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.TaishoKensu).Value & "") = "0" Then

                    S_MsgBox("返品対象のデータは０件です。" & ControlChars.CrLf & "返品処理できるのは販売品マスタが「在庫管理する」で「返品していない」データです。(00)", "S", 1)
                    Exit Sub
                Else
                    If CInt(Trim(Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.TaishoKensu).Value & "")) = 1 Then
                        ' The count is fetched again in mode 1, which rebuilds PubStrTblArg001. If
                        ' it has dropped to 0 since the list was loaded, the stale row is refused
                        ' with code (02) instead of closing.
                        If P_GetTaishoKensu(Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).Value, 1) = 0 Then
                            S_MsgBox("返品対象のデータは０件です。" & ControlChars.CrLf & "返品処理できるのは販売品マスタが「在庫管理する」で「返品していない」データです。(02)", "S", 1)
                            Exit Sub
                        End If

                        ' Closing with PubStrTblArg001 filled is how this path returns the line to
                        ' the caller.
                        Me.Close()
                        Exit Sub
                    Else
                        ' The prompt states the count and the two choices. When P_MsgYorN returns
                        ' False the user picks lines in ComFrmDtOrderLineVmem; when it returns
                        ' True every returnable line is gathered as in the single-line case.
                        If Not P_MsgYorN("返品入力できるデータが" & Trim(Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.TaishoKensu).Value & "") & " 件あります。" & ControlChars.CrLf & "全てのデータを返品入力画面に展開しますか？" & ControlChars.CrLf & ControlChars.CrLf & "[はい]：返品可能な全データを返品入力画面に展開します。" & ControlChars.CrLf & "[いいえ]：返品可能なデータから返品データを選択します。" & ControlChars.CrLf, 1, 1) Then
                            ' Order number and customer name go to the detail form through
                            ' PubStrCtrl001 and 002, and PubIntCtrl001 = 1 marks a selection call;
                            ' this form closes once the modal dialog returns.
                            PubStrCtrl001 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).Value
                            PubStrCtrl002 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.CustomerName).Value
                            PubIntCtrl001 = 1
                            ComFrmDtOrderLineVmem.ShowDialog()
                            Me.Close()

                        Else
                            If P_GetTaishoKensu(Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).Value, 1) = 0 Then
                                S_MsgBox("返品対象のデータは０件です。" & ControlChars.CrLf & "返品処理できるのは販売品マスタが「在庫管理する」で「返品していない」データです。(02)", "S", 1)
                                Exit Sub
                            End If

                            ' As in the single-line case, PubStrTblArg001 has just been rebuilt
                            ' with every returnable line, and closing hands it to the caller.
                            Me.Close()
                            Exit Sub
                        End If
                    End If
                End If

            Case 1
                ' The detail button passes the order number with PubIntCtrl001 = 0 and keeps this
                ' form open after the dialog returns, so the user can keep browsing.
                PubStrCtrl001 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.OrderNo).Value
                PubIntCtrl001 = 0
                ComFrmDtOrderLineVmem.ShowDialog()

        End Select
    End Sub

    ''' <summary>
    ''' Counts an order's member lines that are stock-managed and not yet fully returned, and
    ''' returns that count. For each counted line it also writes a tab-separated entry into
    ''' PubStrTblArg001 starting at index 1. Mode 1 first resets the array to a single empty slot.
    ''' </summary>
    Private Function P_GetTaishoKensu(ByVal InStrOrderNo As String, ByVal InIntJobMode As Integer) As Integer
        Dim oleDbCmd As OleDb.OleDbCommand
        Dim objReader As OleDb.OleDbDataReader
        Dim dblSurye As Double
        Dim dblHenpinSuryo As Double
        Dim intRecCount As Integer = 0
        Dim StrSql As String
        Dim StrSqlJoin As String
        Dim StrSqlWhere As String
        Dim StrKbnZaiko As String

        StrSql = "SELECT "
        ' Every member column is selected so that Suryo, YobiNum1, ZaikoKanriKbn and the line
        ' fields can be read by name; the customer name comes from the main table, and the stock
        ' flag and MAX_SHOSU from the product master.
        StrSql &= ObjStrTargetDataMember & ".*, "
        StrSql &= ObjStrTargetDataMain & ".CutomerName, "
        StrSql &= ObjStrTargetTblMfShohin & ".ZikoKanriKbn AS ZikoKanriKbn_MF, "
        StrSql &= ObjStrTargetTblMfShohin & ".MAX_SHOSU AS MAX_SHOSU_MF "

        StrSqlJoin = "FROM (" & ObjStrTargetDataMember & " "
        StrSqlJoin &= "LEFT JOIN " & ObjStrTargetDataMain & " ON "
        StrSqlJoin &= ObjStrTargetDataMember & ".OrderNo = " & ObjStrTargetDataMain & ".OrderNo) "

        StrSqlJoin &= "LEFT JOIN " & ObjStrTargetTblMfShohin & " ON "
        ' Both joins are LEFT, so a line whose product has no master row is still read, with empty
        ' master fields, and its own ZaikoKanriKbn decides.
        StrSqlJoin &= ObjStrTargetDataMember & ".MfShohinIdKey = " & ObjStrTargetTblMfShohin & ".IdKey "

        ' The order number is inserted unquoted, so the caller must pass plain digits.
        StrSqlWhere = "WHERE(" & ObjStrTargetDataMember & ".OrderNo=" & InStrOrderNo & ") "

        oleDbCmd = New OleDb.OleDbCommand(StrSql & StrSqlJoin & StrSqlWhere, PubCnDat)
        objReader = oleDbCmd.ExecuteReader()

        intRecCount = 0

        If InIntJobMode = 1 Then
            ' Mode 1 resets the array to one element, index 0, which stays empty. Mode 0 skips the
            ' reset but still writes entries, so each mode 0 call from P_FormSet overwrites slots
            ' from 1 upward in the shared array.
            ReDim PubStrTblArg001(intRecCount)
        End If

        Do While (objReader.Read())

            '出庫済み数量
            If IsNumeric(Trim(objReader("Suryo").ToString & "")) Then
                ' A non-numeric or empty quantity or returned amount counts as 0, so a line with
                ' no quantity is never returnable.
                dblSurye = CDbl(Trim(objReader("Suryo").ToString & ""))
            Else
                dblSurye = 0
            End If

            If IsNumeric(Trim(objReader("YobiNum1").ToString & "")) Then
                dblHenpinSuryo = CDbl(Trim(objReader("YobiNum1").ToString & ""))
            Else
                dblHenpinSuryo = 0
            End If

            ' The stock flag comes from the product master when it has one, otherwise from the
            ' line's own ZaikoKanriKbn, otherwise "0"; only "1" is counted.
            If Trim(objReader("ZikoKanriKbn_MF").ToString & "") = "" Then
                If Trim(objReader("ZaikoKanriKbn").ToString & "") = "" Then
                    StrKbnZaiko = "0"
                Else
                    StrKbnZaiko = objReader("ZaikoKanriKbn").ToString & ""
                End If
            Else
                StrKbnZaiko = objReader("ZikoKanriKbn_MF").ToString & ""
            End If

            If StrKbnZaiko = "1" Then
                ' A line counts while the returned amount is below the quantity. Example: quantity
                ' 5 and returned 2 counts, with a remaining amount of 3; quantity 2 and returned 2
                ' does not count.
                If dblHenpinSuryo < dblSurye Then
                    intRecCount = intRecCount + 1
                    ' ReDim Preserve sets the array to exactly count + 1 elements, so after a call
                    ' with matches its upper bound equals the returned count.
                    ReDim Preserve PubStrTblArg001(intRecCount)
                    ' Each entry holds twelve fields in a fixed order: order number, BlcNo,
                    ' product key, HINMEI_HIDE, HINMEI, quantity, returned, remaining, PRICE,
                    ' GENKA, customer name and MAX_SHOSU, with no trailing tab. Anything that
                    ' splits these entries depends on that order.
                    PubStrTblArg001(intRecCount) = InStrOrderNo & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("BlcNo").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("MfShohinIdKey").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("HINMEI_HIDE").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("HINMEI").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & CStr(dblSurye) & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & CStr(dblHenpinSuryo) & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & CStr(dblSurye - dblHenpinSuryo) & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("PRICE").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("GENKA").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("CutomerName").ToString & vbTab
                    PubStrTblArg001(intRecCount) = PubStrTblArg001(intRecCount) & objReader("MAX_SHOSU_MF").ToString
                End If

            End If

        Loop

        ' The return value is the number of qualifying lines, which equals the filled slots 1 to n
        ' of PubStrTblArg001 after this call.
        P_GetTaishoKensu = intRecCount
        objReader.Close()
        oleDbCmd.Dispose()
    End Function
End Class
