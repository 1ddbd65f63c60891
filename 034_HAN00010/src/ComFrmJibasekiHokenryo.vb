' Shows a grid of premium amounts by vehicle type and month count. The user either picks one
' amount (PubStrCtrl001 = "1") or edits the whole table, which is saved when the form closes.
' Loading runs from RadioButton_CheckedChanged into P_FormSetMain, which chooses the target table,
' rebuilds the columns in S_SpdInit, reads vehicle types and amounts into 1-based arrays in
' P_ReadAndWorkSet, and writes them to the grid in P_FormSet. Each amount is placed twice: in a
' visible editable column and in a hidden column that keeps the value as read. On closing in edit
' mode, P_DataCheck validates the grid, S_SetWorkFrmForm copies both column sets back into the
' arrays, and P_Update inserts or updates only the months whose value differs from the hidden
' copy.
Option Strict Off
Option Explicit On

Imports System.Math

Public Class ComFrmJibasekiHokenryo
    Inherits System.Windows.Forms.Form

#Region "クラス変数"

    Dim ObjIntMinWidth As Integer                           'フォームの最小幅
    Dim ObjIntMinHeight As Integer                          'フォームの最小高さ
    ''' <summary>
    ''' Stops FormClosing from validating or saving while Load is still running. It is set True at
    ''' the start of Load and False once the grid is filled and focused.
    ''' </summary>
    Dim ObjFirstFlg As Boolean                              'true=初期処理中 false=初期処理終了
    ''' <summary>
    ''' Name of the table that is read and written, chosen by P_FormSetMain from the radio buttons.
    ''' It is concatenated directly into every SQL statement.
    ''' </summary>
    Dim ObjStrTargetTable As String                         '自賠責保険料

    ''' <summary>
    ''' Total grid columns: 0 is the vehicle name, 1 the zero-width key, 2..40 the 39 editable month
    ''' columns, and 41..79 hidden copies of the values as read.
    ''' </summary>
    Const ObjSpdColMax As Integer = 80
    ''' <summary>
    ''' Months that stay visible, editable and saved when PubIntCtrl001 = 2. Each entry must also
    ''' appear in ObjCnAllMonth, because the columns are laid out from that list.
    ''' </summary>
    Const ObjCnMainMonth As String = "37,36,25,24,13,12"
    ''' <summary>
    ''' Left-to-right order of the month columns. 60 goes to column 2, 48 to column 3, and every
    ''' other month m to column 41 - m (37 to column 4, 1 to column 40). Its 39 entries match
    ''' ObjCnMonthKindMax and fill exactly columns 2..40.
    ''' </summary>
    Const ObjCnAllMonth As String = "60,48,37,36,35,34,33,32,31,30,29,28,27,26,25,24,23,22,21,20,19,18,17,16,15,14,13,12,11,10,9,8,7,6,5,4,3,2,1"
    ''' <summary>
    ''' These arrays are filled by splitting the constants in Load. S_SpdInit, P_FormSet and
    ''' P_Update read them, so the split must happen before the first grid build.
    ''' </summary>
    Dim ObjStrTblMainMonth() As String                      'メイン月設定
    Dim ObjStrTblAllMonth() As String                       'メイン月設定

    ''' <summary>
    ''' First and last hidden columns holding the amounts as read. Within them, month 60 is column
    ''' 41, month 48 is column 42, and any other month m is column 80 - m (month 12 is column 68).
    ''' </summary>
    Const CnOldStaCol As Integer = 41
    Const CnOldEndCol As Integer = 79

    Dim gc1, gc2, gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim lBorder1, lBorder2, lBorder3 As FarPoint.Win.LineBorder

    '会員別
    Dim ObjStrShashuKey(0) As String                            '車種キー
    ''' <summary>
    ''' The vehicle-type arrays are 1-based: index i belongs to grid row i - 1, and index 0 is never
    ''' used.
    ''' </summary>
    Dim ObjStrShashu(0) As String                               '車種名
    ''' <summary>
    ''' Amounts indexed by (vehicle index, month count), with the month running from 0 to
    ''' ObjCnMonthMax. ObjDblHokenryoOLD has the same shape and holds the hidden-column values, so
    ''' P_Update can skip months that did not change.
    ''' </summary>
    Dim ObjDblHokenryo(0, 0) As Double                          '保険料
    Dim ObjDblHokenryoOLD(0, 0) As Double                       '保険料OLD
    ''' <summary>
    ''' Largest month count. It is both the upper bound of the month index in the amount arrays and
    ''' the month shown in column 2.
    ''' </summary>
    Const ObjCnMonthMax As Integer = 60                         '車種別 月設定MAX
    Const ObjCnMonthKindMax As Integer = 39                     '車種別 月設定数

    ''' <summary>
    ''' Number of vehicle types read by P_ReadAndWorkSet. It sizes the arrays, and S_SetWorkFrmForm
    ''' assumes the grid has exactly this many rows.
    ''' </summary>
    Dim ObjIntShashCnt As Integer                               '車種件数

    ''' <summary>
    ''' True in edit mode. The cancel button sets it False so FormClosing neither validates nor
    ''' saves.
    ''' </summary>
    Dim ObjBlnUpdate As Boolean                                 '画面COLSEADでtrue 修正画面でfalse

#End Region

#Region "列挙"

    ''' <summary>
    ''' Fixed grid column indexes: vehicle name in column 0, key in the zero-width column 1.
    ''' </summary>
    Enum ObjSpd
        NameOfShashu                                        '車種名
        IntShashuKey                                        '車種キー
    End Enum

#End Region

#Region "フォームクロースイベント"

    ''' <summary>
    ''' Exitボタン
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ComFrmShameiLine_FormClosed(ByVal sender As System.Object, _
                            ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '10/25 削除すると応答なしになる？
        Dispose()                       '自身のフォームを閉じる
        '****End Event
    End Sub

    ''' <summary>
    ''' Formのクロースは認められていない
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ComFrmShameiLine_FormClosing(ByVal sender As System.Object, _
                            ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Runs on every close path: the exit button, F12, Me.Close after a selection, and the
        ' window's own close box. Returning early during Load or in display mode means nothing is
        ' written.
        If ObjFirstFlg Then
            Exit Sub
        End If

        '表示のみの場合は更新をしない
        If PubStrCtrl001 = "1" Then Return

        If ObjBlnUpdate Then                'false=修正 true=画面COLSEAD

            '入力チェック
            If Not P_DataCheck() Then
                ' Cancelling keeps the form open with the bad cells painted red by P_DataCheck, so
                ' the user can correct them.
                e.Cancel = True                         'クロースをキャンセル
                Exit Sub
            End If

            ' Must run after the check, because it converts every cell with CDbl and would throw
            ' on the non-numeric text that P_DataCheck rejects.
            Call S_SetWorkFrmForm()

            '更新処理
            If Not P_Update() Then
                ' A failed save is only reported. e.Cancel stays False, so the form still closes
                ' and the rolled-back edits are lost.
                Dim LiStrMsg As String
                Dim LiStrMsgId As String = "S"
                Dim LiIntRes As Integer = 1

                LiStrMsg = "設定に失敗しました。"
                Call S_MsgBox(LiStrMsg, LiStrMsgId, LiIntRes)
            End If
        End If
    End Sub

#End Region

#Region "フォームロードイベント"

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ComFrmShameiLine_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ObjFirstFlg = True

        ' Lets the form's KeyDown see function keys before the focused grid does. The InputMap
        ' entries further down stop the grid from acting on those keys itself.
        Me.KeyPreview = True

        ' The minimum and starting size is 800 x 600 scaled by PubDblAdjustFactor, and Resize
        ' enforces the same minimum.
        ObjIntMinWidth = CInt(800 * PubDblAdjustFactor)
        ObjIntMinHeight = CInt(600 * PubDblAdjustFactor)
        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeight

        Me.Text = MjComFileCtrl.P_GetVersion(0)

        If PubStrCtrl001 = "1" Then
            Me.Text = Me.Text & "自賠責保険料 選択"
        Else
            Me.Text = Me.Text & "自賠責保険料 設定"
        End If
        ' The second version option is offered only when the table ending in B exists and a
        ' non-blank label comes back for index 1. Trim(x & Space(1)) turns a Nothing label into an
        ' empty string instead of throwing.
        If ComMjTableCheck.P_CheckTableUmu("TblMfJibasekiHokenryoB") Then
            Me.RadioButton1.Text = MjComTranslator.P_GetTransTblMfJibaisekiVersion(0, 0)
            Me.RadioButton2.Text = MjComTranslator.P_GetTransTblMfJibaisekiVersion(1, 0)
            If Trim(Me.RadioButton2.Text & Space(1)) = "" Then
                Me.GroupBox1.Visible = False
            Else
                Me.GroupBox1.Visible = True
            End If
        Else
            Me.GroupBox1.Visible = False
        End If

        ObjStrTblMainMonth = ObjCnMainMonth.Split(CChar(","))
        ObjStrTblAllMonth = ObjCnAllMonth.Split(CChar(","))

        ' When this changes the button's state, it raises RadioButton_CheckedChanged, which builds
        ' and fills the grid through P_FormSetMain while ObjFirstFlg is still True.
        Me.RadioButton1.Checked = True

        ' In display mode, cells are picked by clicking and F5 shows PubStrArg5. In edit mode, the
        ' grid stays in permanent edit state so typing replaces the cell value.
        If PubStrCtrl001 = "1" Then
            Me.lblInfo.Text = "選択する保険料をクリックして下さい。"
            Me.FpSpread1.Focus()
            Me.FpSpread1.ActiveSheet.ActiveRowIndex = 0

            ObjBlnUpdate = False

            Me.CmdCancel.Visible = False
            Me.CmdF5Key.Visible = True

            Me.ToolTip1.InitialDelay = 2000
            Me.ToolTip1.ReshowDelay = 1000
            Me.ToolTip1.AutoPopDelay = 10000
            Me.ToolTip1.ShowAlways = True

            Me.ToolTip1.SetToolTip(Me.CmdF5Key, _
                "設定済対象車両情報表示")
        Else
            Me.lblInfo.Text = "存在しない月は「0」を設定して下さい。"

            Me.FpSpread1.EditModePermanent = True
            Me.FpSpread1.EditModeReplace = True
            Me.FpSpread1.SetCursor(FarPoint.Win.Spread.CursorType.DefaultCellArea, Cursors.Hand)
            Me.FpSpread1.Focus()
            Me.FpSpread1.ActiveSheet.ActiveRowIndex = 0

            ObjBlnUpdate = True

            Me.CmdF5Key.Visible = False

        End If

        ' Column 2 is the first month column. Errors from setting the active cell are swallowed,
        ' so they cannot stop Load.
        Try
            Me.FpSpread1.Focus()
            Me.FpSpread1.ActiveSheet.ActiveRowIndex = 0
            Me.FpSpread1.ActiveSheet.ActiveColumnIndex = 2
        Catch ex As Exception

        End Try

        ObjFirstFlg = False


        ' Mapping F1 to F12 to no action stops the grid from handling those keys, leaving them to
        ' the form's KeyDown and ProcessCmdKey.
        Dim iMap As FarPoint.Win.Spread.InputMap = FpSpread1.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused)

        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F1, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F2, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F4, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F5, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F6, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F7, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F8, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F9, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F10, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F11, Keys.None), FarPoint.Win.Spread.SpreadActions.None)
        iMap.Put(New FarPoint.Win.Spread.Keystroke( _
            Keys.F12, Keys.None), FarPoint.Win.Spread.SpreadActions.None)


    End Sub

#End Region

#Region "フォームキーダウン"
    ''' <summary>
    ''' Only three keys act: F5 opens the info message when its button is visible (display mode),
    ''' F10 runs S_CmdF10KeyRun, and F12 behaves like the exit button. Every other branch is empty.
    ''' </summary>
    Private Sub ComFrmShameiLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim intAscW As Short
        Dim intForm As Short
        Dim intCtrl As Short

        intAscW = CShort(e.KeyCode)                     'ＡＳＣＩＩコード＆シフトキー変換
        ' Integer division by &H10000 keeps only the modifier bits of KeyData, so 0 means no
        ' Shift, Ctrl or Alt was held.
        intForm = CShort(e.KeyData \ &H10000)           '上記の実コード

        ' Only a plain Ctrl counts here. Ctrl together with Shift or Alt gives intCtrl 0 with a
        ' nonzero intForm and falls into the second, empty branch.
        If e.Modifiers = Keys.Control Then
            intCtrl = 1
        Else
            intCtrl = 0
        End If

        If intCtrl = 0 Then         'コントロールボタン以外
            If intForm = 0 Then     'ファンクションキー以外

                Select Case intAscW
                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                        If Me.CmdF5Key.Visible Then
                            CmdBtn_Click(Me.CmdF5Key, e)
                        End If
                    Case Keys.F6
                    Case Keys.F7

                    Case Keys.F8
                    Case Keys.F9
                    Case Keys.F10
                        S_CmdF10KeyRun()
                    Case Keys.F11
                    Case Keys.F12
                        CmdBtn_Click(Me.CmdExit, e)
                End Select

            Else                    'ファンクションキー以外

                Select Case intAscW
                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                End Select

            End If
        Else                        'コントロールボタン時

            Select Case intAscW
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
#End Region

#Region "フォームサイズ変更イベント"

    ''' <summary>
    ''' フォームサイズ変更 変動調整
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ComFrmShameiLine_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize

        'エラーを無視する
        On Error Resume Next

        '1.フォームサイズを超えて小さくならないようにする。
        '2.スプレッドの幅高さをフォームに合わせる。

        '1.フォームサイズを超えて小さくならないようにする。
        If Me.Width < ObjIntMinWidth Then
            ' Clamps the form to the minimum set in Load. Errors anywhere in this handler are
            ' ignored by On Error Resume Next.
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If

        '2.スプレッドの幅高さをフォームに合わせる。
        Me.FpSpread1.Width = CInt(Me.Width - (30 * PubDblAdjustFactor))
        ' Controls are positioned from the bottom and right edges using offsets scaled by
        ' PubDblAdjustFactor, so they stay anchored as the form grows.
        Me.FpSpread1.Height = CInt(Me.Height - (140 * PubDblAdjustFactor))

        Me.lblInfo.Top = CInt(Me.Height - (60 * PubDblAdjustFactor))

        ' Exit sits 90 scaled units from the right edge and cancel sits 190, keeping cancel 100
        ' units to the left of exit.
        Me.CmdExit.Top = CInt(Me.Height - (66 * PubDblAdjustFactor))
        Me.CmdExit.Left = CInt(Me.Width - (90 * PubDblAdjustFactor))

        Me.CmdCancel.Top = CInt(Me.Height - (66 * PubDblAdjustFactor))
        Me.CmdCancel.Left = CInt(Me.Width - (190 * PubDblAdjustFactor))


        'エラーを無視する解除
        On Error GoTo 0

    End Sub

#End Region

#Region "ボタンイベント"

    ''' <summary>
    ''' ラジオボタン クリック 年表示変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        '項目データ表示
        Dim iIntVersionIndex As Integer
        ' Both buttons share this handler, so one switch of version can run it for the button
        ' losing its check and again for the one gaining it. Each run rebuilds the grid from the
        ' table the current state selects.
        If Me.RadioButton1.Checked Then
            iIntVersionIndex = 2
        Else
            iIntVersionIndex = 1
        End If
        ' If the reload fails (no vehicle types in display mode), the selection falls back to the
        ' first version, which triggers another reload.
        If Not P_FormSetMain() Then
            Me.RadioButton1.Checked = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' ボタンクリック処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CmdBtn_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles CmdExit.Click, CmdF5Key.Click, _
                            CmdCancel.Click

        ' Buttons are told apart by Name. KeyDown passes the button itself as sender, so F5 and
        ' F12 follow the same path as a click.
        Dim LiStrName As String                             'ボタン名

        '**Start Event
        LiStrName = CType(sender, System.Windows.Forms.Button).Name

        '---Exitボタン
        If LiStrName = Me.CmdExit.Name Then

            ' Closing raises FormClosing, which in edit mode validates and saves before the form
            ' goes away.
            Me.Close()                      'フォームを閉じる

        ElseIf LiStrName = CmdF5Key.Name Then

            ' The font name is set for this one message only and cleared right after, so other
            ' message boxes keep their default.
            PubStrMsgBoxFontName = "ＭＳ ゴシック"
            Call S_MsgBox(PubStrArg5, "I", 0)             'メッセージ＆ビープ
            PubStrMsgBoxFontName = ""

            Exit Sub                        '処理終了

        ElseIf LiStrName = CmdCancel.Name Then
            '---中止ボタン
            If Not P_MsgYorN("更新せずに終了しますか？", 0, 1) Then
                Exit Sub                        '処理終了
            End If

            '修正を中止する
            '画面COLSEAD時にチェックしない
            ObjBlnUpdate = False
            ' ObjBlnUpdate has just been set False, so FormClosing skips both the check and the
            ' save.
            Me.Close()                      'フォームを閉じる

        End If
        '****End Event

    End Sub

    ''' <summary>
    ''' スプレッドのEnterキー及び、クリック
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FpSpread1_CellClick(ByVal sender As System.Object, _
                            ByVal e As FarPoint.Win.Spread.CellClickEventArgs) _
                                Handles FpSpread1.CellClick
        ' Handles selection in display mode only. The active-cell values read first are
        ' immediately overwritten with the clicked cell from e.
        Dim iIntRow As Integer
        Dim iIntCol As Integer

        iIntRow = Me.FpSpread1.ActiveSheet.ActiveRowIndex
        iIntCol = Me.FpSpread1.ActiveSheet.ActiveColumnIndex

        iIntRow = e.Row
        iIntCol = e.Column

        If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
            ' Requires a non-negative row and a month column (2 or higher), so the name and key
            ' columns never start a selection.
            If iIntRow >= 0 And iIntCol > 1 Then
                If IsNumeric(Trim(Me.FpSpread1.ActiveSheet.Cells(iIntRow, iIntCol).Value & Space(1))) Then
                    ' A zero amount marks a month that does not exist for that vehicle type (edit
                    ' mode asks for 0 there), so it cannot be selected.
                    If CDbl(Me.FpSpread1.ActiveSheet.Cells(iIntRow, iIntCol).Value) = 0 Then
                    Else
                        Call S_Selected(iIntRow, iIntCol)
                    End If
                End If
            End If

            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Reads the active cell but takes no action in either mode.
    ''' </summary>
    Private Sub FpSpread1_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles FpSpread1.Click
        Dim iIntRow As Integer
        Dim iIntCol As Integer

        iIntRow = Me.FpSpread1.ActiveSheet.ActiveRowIndex
        iIntCol = Me.FpSpread1.ActiveSheet.ActiveColumnIndex

        If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' In display mode the editor's IME is turned off. Edit mode leaves it unchanged.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn
        'スプレッドのキータップ
        'データ入力モード イベント
        Dim iIntRow As Integer
        Dim iIntCol As Integer

        iIntRow = Me.FpSpread1.ActiveSheet.ActiveRowIndex
        iIntCol = Me.FpSpread1.ActiveSheet.ActiveColumnIndex
        If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
            Me.FpSpread1.EditingControl.ImeMode = _
                System.Windows.Forms.ImeMode.Disable
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Empty. F10 reaches it from both ProcessCmdKey and KeyDown.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
    End Sub

#End Region

#Region "フォームキーダウン"

    ''' <summary>
    ''' Catches F10 and returns True so the key counts as handled and gets no further default
    ''' processing. Every other key takes the normal route.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey( _
        ByRef msg As System.Windows.Forms.Message, _
        ByVal keyData As System.Windows.Forms.Keys) As Boolean

        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function


#End Region

#Region "選択クリック "

    ''' <summary>
    ''' 検索項目選択時
    ''' </summary>
    ''' <param name="InIntRow">行No</param>
    ''' <param name="InIntCol">縦列NO</param>
    ''' <remarks></remarks>
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntCol As Integer)

        Dim LiStrShahu As String
        Dim LiStrMsg As String

        ' Passes the choice back through PubStrSelectIndex1 (the amount text as shown in the cell)
        ' and PubStrSelectIndex2 (the month count), after a yes/no confirmation.
        LiStrShahu = CStr(Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.NameOfShashu).Value)

        PubStrSelectIndex1 = CStr(Me.FpSpread1.ActiveSheet.Cells(InIntRow, InIntCol).Value)
        ' The column-to-month mapping follows ObjCnAllMonth: column 2 gives 60, column 3 gives 48,
        ' and any other column c gives 41 - c (column 29 gives 12).
        Select Case InIntCol
            Case 2
                PubStrSelectIndex2 = CStr(ObjCnMonthMax)
            Case 3
                PubStrSelectIndex2 = CStr(48)
            Case Else
                PubStrSelectIndex2 = CStr(CnOldStaCol - InIntCol)
        End Select

        LiStrMsg = "選択データは" & vbCrLf & _
                        LiStrShahu & " の" & vbCrLf & _
                        PubStrSelectIndex2 & " ケ月  " & _
                        PubStrSelectIndex1 & " 円 " & _
                        "でよろしいですか？"

        ' On No, both results are cleared so the caller sees no selection, and the form stays
        ' open.
        If Not P_MsgYorN(LiStrMsg, 0, 1) Then
            PubStrSelectIndex1 = ""
            PubStrSelectIndex2 = ""
            Exit Sub
        End If

        ' FormClosing returns early in display mode, so this close saves nothing.
        Me.Close()

    End Sub

#End Region

#Region "スプレッド初期設定"

    ''' <summary>
    ''' スプレッド初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_SpdInit()
        ' Rebuilds all 80 columns and clears the rows every time the version changes. Month
        ' columns get a read-only text type in display mode, where P_FormSet stores formatted
        ' strings. In edit mode they get a number type limited to whole numbers from 0 to 999999.
        Dim LiStyInfo As New FarPoint.Win.Spread.StyleInfo
        Dim iColWidth As Integer
        Dim ii1 As Integer
        Dim ii2 As Integer
        Dim iBlnFind As Boolean
        Dim iTypeText As New FarPoint.Win.Spread.CellType.TextCellType
        Dim iTypeNumber As New FarPoint.Win.Spread.CellType.NumberCellType
        Dim st As FarPoint.Win.Spread.NamedStyle


        Me.FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax

        Me.FpSpread1.ActiveSheet.RowCount = 0

        With iTypeText
            .Multiline = False
            .WordWrap = False
            .ReadOnly = True
        End With


        With iTypeNumber
            .DecimalPlaces = 0
            .Separator = ","
            .ShowSeparator = True
            .SpinButton = False
            .MaximumValue = 999999
            .MinimumValue = 0

        End With

        FpSpread1.Sheets(0).ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        iColWidth = 0

        ' Only the frozen name column and the month columns have visible width. The key column is
        ' zero-width but still holds the key that S_SetWorkFrmForm reads back.
        FpSpread1.Sheets(0).SetColumnWidth(0, 270)
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, 0).Text = "車種"
        FpSpread1.Sheets(0).Columns(0).CellType = iTypeText
        FpSpread1.Sheets(0).Columns(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        FpSpread1.Sheets(0).Columns(0).Locked = True
        FpSpread1.Sheets(0).Columns(0).Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        iColWidth = iColWidth + 1

        FpSpread1.Sheets(0).SetColumnWidth(1, 0)
        FpSpread1.Sheets(0).ColumnHeader.Cells(0, 1).Text = "IntShashuKey"
        FpSpread1.Sheets(0).Columns(1).CellType = iTypeText
        FpSpread1.Sheets(0).Columns(1).Locked = True

        ' Runs 39 times: ii1 = 1..39 maps to columns 2..40 and to ObjStrTblAllMonth(ii1 - 1).
        For ii1 = 1 To UBound(ObjStrTblAllMonth) + 1

            ' With PubIntCtrl001 = 2, only the months in ObjCnMainMonth get width 55 and an
            ' editable type. The rest are zero-width and locked, but they still hold values.
            If PubIntCtrl001 = 2 Then                               '2=画面別
                iBlnFind = False

                For ii2 = 0 To UBound(ObjStrTblMainMonth)
                    If ObjStrTblAllMonth(ii1 - 1) = ObjStrTblMainMonth(ii2) Then
                        iBlnFind = True
                        ' Setting the loop variable to its upper bound makes Next end the inner
                        ' loop after the first match.
                        ii2 = UBound(ObjStrTblMainMonth)
                    End If
                Next

                If iBlnFind Then
                    FpSpread1.Sheets(0).SetColumnWidth(ii1 + 1, 55)
                    If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
                        FpSpread1.Sheets(0).Columns(ii1 + 1).CellType = iTypeText
                    Else
                        FpSpread1.Sheets(0).Columns(ii1 + 1).CellType = iTypeNumber
                    End If
                Else
                    FpSpread1.Sheets(0).SetColumnWidth(ii1 + 1, 0)
                    FpSpread1.Sheets(0).Columns(ii1 + 1).CellType = iTypeText
                    FpSpread1.Sheets(0).Columns(ii1 + 1).Locked = True
                End If

            Else
                FpSpread1.Sheets(0).SetColumnWidth(ii1 + 1, 55)

                If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
                    FpSpread1.Sheets(0).Columns(ii1 + 1).CellType = iTypeText
                Else
                    FpSpread1.Sheets(0).Columns(ii1 + 1).CellType = iTypeNumber
                End If
            End If

            FpSpread1.Sheets(0).Columns(ii1 + 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
            FpSpread1.Sheets(0).Columns(ii1 + 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
            FpSpread1.Sheets(0).Columns(ii1 + 1).Font = New Font("ＭＳ Ｐゴシック", 10, FontStyle.Regular)
            FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ii1 + 1).Text = _
                    ObjStrTblAllMonth(ii1 - 1) & "月"

            iColWidth = iColWidth + 1
        Next

        ' iColWidth is 40 here (the name column plus 39 month columns), so this loop covers
        ' columns 41..79: the hidden, locked copies that P_FormSet fills.
        For ii1 = iColWidth To UBound(ObjStrTblAllMonth) + iColWidth
            FpSpread1.Sheets(0).SetColumnWidth(ii1 + 1, 0)
            FpSpread1.ActiveSheet.Columns(ii1 + 1).CellType = iTypeText
            FpSpread1.ActiveSheet.Columns(ii1 + 1).Locked = True
            FpSpread1.ActiveSheet.Columns(ii1 + 1).Visible = False
        Next

        'dataセルの標準形態を定義する
        st = New FarPoint.Win.Spread.NamedStyle("StyleData")
        st.Font = New Font("ＭＳ Ｐゴシック", 10)
        st.Parent = "DataAreaDefault"

        'シートのデフォルトスタイルをＳＴＹＬＥ－ＤＡＴＡの形態に設定する
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(st)

        FpSpread1.Sheets(0).RowHeader.Visible = False
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        '罫線設定
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D

        FpSpread1.Sheets(0).Columns.Default.Resizable = False               '列幅の変更
        FpSpread1.Sheets(0).Rows.Default.Resizable = False                  '行幅の変更

        ' Keeps the vehicle name in view when scrolling sideways across the month columns.
        FpSpread1.ActiveSheet.FrozenColumnCount = 1


    End Sub

#End Region

#Region "初期表示関連"


    ''' <summary>
    ''' スプレッドへの表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Function P_FormSet() As Integer

        '初期値
        Dim ii1 As Integer
        ' Writes one row per vehicle type from the arrays. Each month listed in ObjStrTblAllMonth
        ' goes into its visible column and into its hidden copy.
        Dim ii2 As Integer
        Dim ii3 As Integer
        Dim ii4 As Integer


        Me.FpSpread1.ActiveSheet.RowCount = 0
        ii2 = 0
        ' ii2 counts the rows and equals ii1 on every pass, so grid row r holds vehicle index r +
        ' 1.
        For ii1 = 1 To ObjIntShashCnt

            ii2 = ii2 + 1
            Me.FpSpread1.ActiveSheet.RowCount = ii2
            FpSpread1.ActiveSheet.Cells(ii2 - 1, 0).Value = ObjStrShashu(ii1)
            FpSpread1.ActiveSheet.Cells(ii2 - 1, 1).Value = ObjStrShashuKey(ii1)
            ii3 = 1

            ' Scans every month from 1 to 60 and keeps only those listed in ObjStrTblAllMonth.
            ' Months such as 38 to 47 and 49 to 59 get no cell.
            Do While ii3 <= ObjCnMonthMax
                '月判定
                Dim ii6 As Integer = 0
                For ii4 = 0 To UBound(ObjStrTblAllMonth)
                    If CInt(ObjStrTblAllMonth(ii4)) = ii3 Then
                        ii6 = ii3
                    End If
                Next
                ' Under Option Strict Off the integer acts as a Boolean, nonzero meaning the month
                ' was found. Month counts start at 1, so 0 can only mean absent.
                If ii6 Then

                    Select Case ii6

                        ' Display mode stores a formatted string in the visible cell. The hidden
                        ' copy always gets the raw Double, which S_SetWorkFrmForm later compares
                        ' against.
                        Case ObjCnMonthMax
                            If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
                                Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 2).Value = _
                                        P_NumFormatVB(ObjDblHokenryo(ii1, ii6), "#,##0")
                            Else
                                Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 2).Value = ObjDblHokenryo(ii1, ii6)
                            End If
                            Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, CnOldStaCol).Value = ObjDblHokenryo(ii1, ii6)


                        Case 48

                            If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
                                Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 3).Value = _
                                        P_NumFormatVB(ObjDblHokenryo(ii1, ii6), "#,##0")
                            Else
                                Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 3).Value = ObjDblHokenryo(ii1, ii6)
                            End If
                            Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 42).Value = ObjDblHokenryo(ii1, ii6)

                        ' Other months use column 41 - m for the visible cell and 80 - m for the
                        ' hidden one, so month 12 goes to columns 29 and 68.
                        Case Else

                            If PubStrCtrl001 = "1" Then              '0=修正,1=表示のみ
                                Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 40 - ii6 + 1).Value = _
                                        P_NumFormatVB(ObjDblHokenryo(ii1, ii6), "#,##0")
                            Else
                                Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, 40 - ii6 + 1).Value = ObjDblHokenryo(ii1, ii6)
                            End If
                            Me.FpSpread1.ActiveSheet.Cells(ii2 - 1, ObjSpdColMax - ii6).Value = ObjDblHokenryo(ii1, ii6)
                    End Select
                End If

                ii3 = ii3 + 1
            Loop

        Next

    End Function

#End Region

#Region "入力データのチェック"

    ''' <summary>
    ''' 入力データのチェック
    ''' </summary>
    ''' <remarks></remarks>
    Private Function P_DataCheck() As Boolean
        ' Scans every data cell in columns 2..79, hidden copies included. It resets each cell's
        ' color, then paints red any value that is not numeric or is negative. An empty cell
        ' becomes "" after Trim(value & Space(1)), and "" is not numeric, so blank cells count as
        ' errors too. Returns True only when both counts are zero; otherwise it shows one combined
        ' message.
        Dim ii1 As Integer
        Dim ii2 As Integer
        Dim iInt1 As Integer
        Dim iInt2 As Integer
        Dim iStrCnt As Integer
        Dim itmp1 As String
        Dim itmp2 As String

        P_DataCheck = False

        iInt1 = 0                           '数値入力エラー件数
        iInt2 = 0                           '数値-入力エラー件数
        iStrCnt = 0

        '数値チェック
        For ii1 = 0 To Me.FpSpread1.ActiveSheet.RowCount - 1
            For ii2 = 2 To FpSpread1.ActiveSheet.ColumnCount - 1
                FpSpread1.Sheets(0).Cells(ii1, ii2).BackColor = Color.White
                itmp1 = Trim(FpSpread1.Sheets(0).Cells(ii1, ii2).Value & Space(1))
                If IsNumeric(itmp1) Then
                    If CDbl(itmp1) < 0 Then
                        iInt2 = iInt2 + 1
                        FpSpread1.Sheets(0).Cells(ii1, ii2).BackColor = Color.Red
                    End If
                Else
                    iInt1 = iInt1 + 1
                    FpSpread1.Sheets(0).Cells(ii1, ii2).BackColor = Color.Red
                End If
            Next
        Next

        itmp2 = ""

        If iInt1 > 0 Then       '数値入力のエラー件数
            itmp2 = itmp2 & _
                    "数値以外の入力値が " & CStr(iInt1) & " 件あります。" & vbCrLf & vbCrLf
        End If

        If iInt2 > 0 Then       '数値入力のエラー件数
            itmp2 = itmp2 & _
                    "マイナス数値入力が " & CStr(iInt2) & " 件あります。"
        End If

        If itmp2 <> "" Then
            Call S_MsgBox(itmp2, "S", 1)
            Exit Function
        End If

        P_DataCheck = True
    End Function

#End Region

#Region "データ更新"

    ''' <summary>
    ''' データの更新処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function P_Update() As Boolean

        ' Works in two passes. The first pass marks each vehicle and month as skip (0), insert (1)
        ' or update (2). A month is considered only if it was in the editable list and its value
        ' differs from the hidden copy; P_GetRecCount on key and month then chooses insert when no
        ' row exists. The second pass runs every statement in one ReadCommitted transaction.
        Dim ii1 As Integer
        Dim ii2 As Integer
        Dim ii3 As Integer = 0
        Dim ii4 As Integer
        Dim LiIntTblUse As Integer
        Dim LiIntCnt As Integer
        Dim iBlnFind As Boolean
        Dim iIntDayTblUse(0, 0) As Integer
        'iIntDayTblUse 0 = 未使用
        'iIntDayTblUse 1 = 追加
        'iIntDayTblUse 2 = 更新

        Dim LiStrErrMsg As String = ""
        Dim LiStrSql As String
        Dim LiCmdDel As System.Data.OleDb.OleDbCommand
        Dim LiCmdAdd As System.Data.OleDb.OleDbCommand
        Dim LiCmdUpd As System.Data.OleDb.OleDbCommand
        Dim LiTrnDel As System.Data.OleDb.OleDbTransaction
        Dim LiTrnAdd As System.Data.OleDb.OleDbTransaction
        Dim LiTrnUpd As System.Data.OleDb.OleDbTransaction
        Dim LiErr As Exception
        Dim LiIntErrCnt As Integer
        Dim LiListIntCnt As Integer
        Dim LiStrListString() As String
        Dim ListStrGetWhy As String
        Dim LiStrMonthKey As String

        P_Update = False

        ' ReDim gives indices 0..ObjIntShashCnt and 0..ObjCnMonthMax, all zero, matching the
        ' 1-based vehicle index and the month count used as the second index.
        ReDim iIntDayTblUse(ObjIntShashCnt, ObjCnMonthMax)

        For ii1 = 1 To ObjIntShashCnt
            For ii4 = 1 To ObjCnMonthMax
                iBlnFind = False
                If PubIntCtrl001 = 2 Then                               '2=画面別
                    For ii2 = 0 To UBound(ObjStrTblMainMonth)
                        If CInt(ObjStrTblMainMonth(ii2)) = ii4 Then
                            iBlnFind = True
                        End If
                    Next
                Else
                    For ii2 = 0 To UBound(ObjStrTblAllMonth)
                        If CInt(ObjStrTblAllMonth(ii2)) = ii4 Then
                            iBlnFind = True
                        End If
                    Next
                End If

                ' For example, an amount edited from 3000 to 3100 differs from its hidden copy and
                ' is kept. A cell left untouched compares equal and is skipped.
                If iBlnFind Then
                    If ObjDblHokenryo(ii1, ii4) = ObjDblHokenryoOLD(ii1, ii4) Then
                        iBlnFind = False
                    End If
                End If


                If iBlnFind Then
                    ListStrGetWhy = "WHERE(JibasekiShashuKey=" & ObjStrShashuKey(ii1) & ")" & _
                       " AND " & _
                                    "(MonthKey=" & CStr(ii4) & ") "
                    ' These counts run on the same connection before the transaction begins.
                    If P_GetRecCount(ObjStrTargetTable, ListStrGetWhy) = 0 Then
                        iIntDayTblUse(ii1, ii4) = 1
                    Else
                        iIntDayTblUse(ii1, ii4) = 2
                    End If
                Else
                    iIntDayTblUse(ii1, ii4) = 0
                End If

            Next

        Next

        'データ追加処理
        LiStrErrMsg = ""
        ' Every insert and update shares this transaction, so one failing statement rolls back all
        ' changes from this save.
        LiTrnAdd = PubCnDat.BeginTransaction(System.Data.IsolationLevel.ReadCommitted)

        For ii1 = 1 To ObjIntShashCnt

            For ii2 = 1 To ObjCnMonthMax

                Select Case iIntDayTblUse(ii1, ii2)
                    Case 1
                        LiStrSql = "INSERT INTO " & ObjStrTargetTable
                        LiStrSql = LiStrSql + " ("
                        LiStrSql = LiStrSql + "JibasekiShashuKey, "
                        LiStrSql = LiStrSql + "MonthKey, "
                        LiStrSql = LiStrSql + "Hokenryo, "
                        LiStrSql = LiStrSql + "CreateDay, "
                        LiStrSql = LiStrSql + "CreateUser, "
                        LiStrSql = LiStrSql + "UpdateDay, "
                        LiStrSql = LiStrSql + "UpdateUser, "
                        LiStrSql = LiStrSql + "DeleteFlg) "
                        LiStrSql = LiStrSql + "values ("
                        ' The key is converted with CInt and the amount is concatenated as a
                        ' number. The user id text goes through P_GetForDbSetString before being
                        ' quoted.
                        LiStrSql = LiStrSql & CInt(ObjStrShashuKey(ii1)) & ", "
                        LiStrSql = LiStrSql + CStr(ii2) & ", "
                        LiStrSql = LiStrSql & ObjDblHokenryo(ii1, ii2) & ", "
                        LiStrSql = LiStrSql + "'" & P_GetDayOfNow(1) & "', "
                        LiStrSql = LiStrSql + "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
                        LiStrSql = LiStrSql + "'" & P_GetDayOfNow(1) & "', "
                        LiStrSql = LiStrSql + "'" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "', "
                        ' DeleteFlg '0' matches the filter P_ReadAndWorkSet uses, so an inserted
                        ' row is read back on the next load.
                        LiStrSql = LiStrSql + "'0'"
                        LiStrSql = LiStrSql + ") "
                    Case 2

                        LiStrSql = "UPDATE " & ObjStrTargetTable & " "
                        LiStrSql = LiStrSql + "SET "
                        LiStrSql = LiStrSql & "Hokenryo=" & ObjDblHokenryo(ii1, ii2) & ", "
                        LiStrSql = LiStrSql & "UpdateDay='" & P_GetDayOfNow(1) & "', "
                        LiStrSql = LiStrSql & "UpdateUser='" & P_GetForDbSetString(Trim(PubStrUserId & Space(1))) & "' "
                        LiStrSql = LiStrSql & "WHERE(JibasekiShashuKey=" & ObjStrShashuKey(ii1) & ") AND " & _
                                              "(MonthKey=" & CStr(ii2) & ") "


                    Case Else

                        LiStrSql = ""

                End Select

                If Not (LiStrSql = "" Or iIntDayTblUse(ii1, ii2) = 0) Then

                    Try
                        ' Each statement gets its own command bound to the shared transaction. A
                        ' failure is added to LiStrErrMsg and the loop carries on, so all errors
                        ' are reported together.
                        LiCmdAdd = New OleDb.OleDbCommand(LiStrSql, PubCnDat)

                        LiCmdAdd.Transaction = LiTrnAdd
                        LiCmdAdd.ExecuteNonQuery()
                        LiCmdAdd.Dispose()
                        ' ii3 counts successful statements. With no changes it stays 0, and the
                        ' result is True without any commit.
                        ii3 = ii3 + 1

                    Catch LiErr
                        LiIntErrCnt = LiIntErrCnt + 1
                        LiStrErrMsg = LiStrErrMsg & _
                                LiErr.Message.ToString & vbCrLf & _
                                "P_Update Error" & vbCrLf & _
                                LiStrSql & vbCrLf
                        Debug.Print(LiErr.Message.ToString & vbCrLf & _
                                    "P_Update Error" & vbCrLf & _
                                    LiStrSql)
                    End Try
                End If

            Next    'For ii2 = 1 To ObjCnMonthMax

        Next    'For ii1 = 1 To ObjIntShashCnt


        ' Committing needs at least one success and zero errors. Any single error rolls back the
        ' successful statements as well.
        If ii3 > 0 And LiIntErrCnt = 0 Then
            LiTrnAdd.Commit()                                                       'トランザクション確定
            P_Update = True
        ElseIf ii3 = 0 And LiIntErrCnt = 0 Then
            P_Update = True
        Else
            LiTrnAdd.Rollback()                                                     'ロールバック
            If LiStrErrMsg <> "" Then
                Call S_MsgBox(LiStrErrMsg, "S", 1)
            End If
        End If

        ' Disposed in every branch, including the no-change branch where the transaction was
        ' neither committed nor rolled back.
        LiTrnAdd.Dispose()

        Exit Function

    End Function


#End Region

#Region "初期データ"

    ''' <summary>
    ''' 初期データの読込み
    ''' </summary>
    ''' <remarks></remarks>
    Private Function P_ReadAndWorkSet() As Integer

        '初期値
        Dim LiDbCom As OleDb.OleDbCommand
        ' Loads the vehicle types, then the amounts, and returns the number of vehicle types, or 0
        ' when there are none or a read fails. Amounts whose key matches no loaded vehicle type
        ' are dropped, and months with no row stay 0.
        Dim LiDbRd As OleDb.OleDbDataReader
        Dim LiDbCom2 As OleDb.OleDbCommand
        Dim LiDbRd2 As OleDb.OleDbDataReader
        Dim ii1, ii2, ii3, ii4 As Integer
        Dim LiStrSql As String
        P_ReadAndWorkSet = 0

        ReDim ObjStrShashuKey(0)
        ReDim ObjStrShashu(0)
        ReDim ObjDblHokenryo(0, 0)

        Dim LiStrSelect1, LiStrFrom1, LiStrWhere1, LiStrOrderBy1 As String

        ' Vehicle types are the non-deleted entries of group 1000 in TblMfCarEtc, ordered by
        ' SORT_ID then DtlKey; this order becomes the grid's row order.
        LiStrSelect1 = "SELECT * "
        LiStrFrom1 = "FROM TblMfCarEtc "
        LiStrWhere1 = "WHERE (GrpCd=1000) AND " & _
                        "(DeleteFlg='0') "
        LiStrOrderBy1 = "ORDER BY SORT_ID, DtlKey "
        LiStrSql = LiStrSelect1 & LiStrFrom1 & LiStrWhere1 & LiStrOrderBy1

        '車種設定読込み
        LiDbCom = New OleDb.OleDbCommand(LiStrSql, PubCnDat)
        LiDbRd = LiDbCom.ExecuteReader()
        Try

            ObjIntShashCnt = 0      '車種件数

            Do While LiDbRd.Read

                ObjIntShashCnt = ObjIntShashCnt + 1
                ' Grows both arrays by one per record, so the last index equals ObjIntShashCnt and
                ' index 0 stays unused.
                ReDim Preserve _
                     ObjStrShashu(ObjIntShashCnt), _
                     ObjStrShashuKey(ObjIntShashCnt)

                ' Name1 is the displayed name, and DtlKey is the key later matched against
                ' JibasekiShashuKey.
                ObjStrShashu(ObjIntShashCnt) = LiDbRd("Name1").ToString & ""
                ObjStrShashuKey(ObjIntShashCnt) = LiDbRd("DtlKey").ToString & ""

            Loop

        Catch ex As Exception           'SQL実行中の例外の捕捉

            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                "P_ReadAndWorkSet 1", "S", 1)
            Exit Function

        End Try

        LiDbRd.Close()
        LiDbCom.Dispose()


        ' Sized once the count is known. Vehicle types with no stored amount keep 0, which the
        ' grid treats as a non-existent month.
        ReDim ObjDblHokenryo(ObjIntShashCnt, ObjCnMonthMax)

        For ii1 = 0 To ObjIntShashCnt
            For ii2 = 0 To ObjCnMonthMax
                ObjDblHokenryo(ii1, ii2) = 0
            Next
        Next
        '保険料設定読込み
        LiStrSelect1 = "SELECT * "
        LiStrFrom1 = "FROM " & ObjStrTargetTable & " "
        ' Rows with key 0 are left out of the amount read.
        LiStrWhere1 = "Where(DeleteFlg= '0' and JibasekiShashuKey <> 0) "

        LiStrOrderBy1 = "ORDER BY "
        LiStrOrderBy1 = LiStrOrderBy1 & ObjStrTargetTable & ".JibasekiShashuKey, "
        LiStrOrderBy1 = LiStrOrderBy1 & ObjStrTargetTable & ".MonthKey "

        LiStrSql = LiStrSelect1 & LiStrFrom1 & LiStrWhere1 & LiStrOrderBy1
        LiDbCom2 = New OleDb.OleDbCommand(LiStrSql, PubCnDat)
        LiDbRd2 = LiDbCom2.ExecuteReader()
        Try

            Do While LiDbRd2.Read

                If LiDbRd2.HasRows Then
                    ' Empty or non-numeric amounts are ignored, leaving 0 in the array.
                    If IsNumeric(Trim(LiDbRd2("Hokenryo").ToString & Space(1))) Then
                        ii4 = 0
                        ' Linear search for the vehicle index whose key equals the record's key.
                        ' ii4 stays 0 when none matches, and setting ii3 to the upper bound ends
                        ' the loop at the first match.
                        For ii3 = 1 To UBound(ObjStrShashuKey)
                            If CInt(ObjStrShashuKey(ii3)) = _
                                CInt(LiDbRd2("JibasekiShashuKey").ToString) Then
                                ii4 = ii3
                                ii3 = UBound(ObjStrShashuKey)
                            End If
                        Next
                        If ii4 Then
                            ' MonthKey is used directly as the second index, so it must lie
                            ' between 0 and ObjCnMonthMax. A value outside that range raises an
                            ' exception, which the Catch below reports before returning 0.
                            ObjDblHokenryo(ii4, CInt(LiDbRd2("MonthKey").ToString)) = _
                                CDbl(Trim(LiDbRd2("Hokenryo").ToString & Space(1)))
                        End If
                    End If
                End If
            Loop
        Catch ex As Exception           'SQL実行中の例外の捕捉

            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                "P_ReadAndWorkSet 2", "S", 1)
            LiDbRd2.Close()
            LiDbCom2.Dispose()
            Exit Function

        End Try

        LiDbRd2.Close()
        LiDbCom2.Dispose()

        ' Returns the vehicle count even when no amounts were found, so 0 means no vehicle types
        ' rather than no amounts.
        P_ReadAndWorkSet = ObjIntShashCnt

    End Function

#End Region


#Region "フォームロックセット"
    ''' <summary>
    ''' Areaセットから画面のLock項目のDataを変数に登録
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_SetWorkFrmForm()

        ' Rebuilds all four arrays from the grid, reversing the layout of P_FormSet. Row r goes to
        ' vehicle index r + 1, visible columns 2..40 go into ObjDblHokenryo, and hidden columns
        ' 41..79 go into ObjDblHokenryoOLD. ReDim clears the old contents, so months with no
        ' column (such as 38) end up 0 in both arrays and compare equal in P_Update.
        Dim ii1 As Integer

        Dim ii2 As Integer
        Dim ii3 As Integer
        ReDim ObjStrShashu(ObjIntShashCnt)
        ReDim ObjStrShashuKey(ObjIntShashCnt)
        ReDim ObjDblHokenryo(ObjIntShashCnt, ObjCnMonthMax)
        ReDim ObjDblHokenryoOLD(ObjIntShashCnt, ObjCnMonthMax)

        For ii1 = 0 To Me.FpSpread1.ActiveSheet.RowCount - 1

            ObjStrShashu(ii1 + 1) = CStr(Me.FpSpread1.ActiveSheet.Cells(ii1, 0).Value)
            ObjStrShashuKey(ii1 + 1) = CStr(Me.FpSpread1.ActiveSheet.Cells(ii1, 1).Value)

            For ii2 = 2 To 40
                Select Case ii2
                    Case 2
                        ii3 = ObjCnMonthMax
                    Case 3
                        ii3 = 48
                    Case Else
                        ' Same mapping as S_Selected, so column 29 becomes month 12.
                        ii3 = CnOldStaCol - ii2
                End Select

                ' CDbl throws on text, which is why P_DataCheck must pass before this runs.
                ObjDblHokenryo(ii1 + 1, ii3) = CDbl(Me.FpSpread1.ActiveSheet.Cells(ii1, ii2).Value)

            Next

            For ii2 = CnOldStaCol To CnOldEndCol
                Select Case ii2
                    Case 41
                        ii3 = ObjCnMonthMax
                    Case 42
                        ii3 = 48
                    Case Else
                        ' Hidden copies map back with 80 - c, so column 68 becomes month 12, the
                        ' inverse of P_FormSet.
                        ii3 = ObjSpdColMax - ii2
                End Select

                ObjDblHokenryoOLD(ii1 + 1, ii3) = CDbl(Me.FpSpread1.ActiveSheet.Cells(ii1, ii2).Value)
            Next
        Next

    End Sub


    ''' <summary>
    ''' Fully reloads the version chosen by the radio buttons: sets the table name and title,
    ''' rebuilds the columns, and reloads the data. Returns False only when no vehicle types are
    ''' found in display mode, which leaves the grid with columns but no rows. In edit mode an empty
    ''' read still fills the grid and returns True.
    ''' </summary>
    Private Function P_FormSetMain() As Boolean
        '初期値
        P_FormSetMain = False
        If RadioButton1.Checked Then
            ObjStrTargetTable = "TblMfJibasekiHokenryo"
            Me.lblTitle.Text = MjComTranslator.P_GetTransTblMfJibaisekiVersion(0, 0)
        Else
            ObjStrTargetTable = "TblMfJibasekiHokenryoB"
            Me.lblTitle.Text = MjComTranslator.P_GetTransTblMfJibaisekiVersion(1, 0)
        End If
        Call S_SpdInit()        'スプレッド初期設定
        If P_ReadAndWorkSet() = 0 Then      '初期データの読込み
            Call S_MsgBox("登録データは０件です。", "I", 1)
            If PubStrCtrl001 = "1" Then      '0=修正,1=表示のみ
                Exit Function
            End If
        End If
        If P_FormSet() = 0 Then      'スプレッドへの表示
        End If
        P_FormSetMain = True
    End Function

#End Region


End Class
