' Shows a grid of print paper types, one row per form ID, where the user edits the top and left
' margin in millimetres, the default printer, whether the text above the company name is printed,
' and whether the seal column is present, then writes every row to margine.ini when the form
' closes. On Load, the start-up argument PubIntArg0 picks one of two name/ID lists, or a single ID
' in mode 99. S_SpdInit then builds the grid columns, and P_FormSetNew fills the rows through
' MjComPrinter and the shared ComMjVariable values. On closing, P_DataCheck must pass before
' P_Update saves. The grid's Enter key, LeaveCell and edit-mode handlers together move the cursor
' over the editable cells and skip locked ones.
Option Compare Text
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Friend Class ComFrmSetMargine
    Inherits System.Windows.Forms.Form
    '********************************************************************************
    '*  [ｼｽﾃﾑ名]    Car8システム
    '*  [機能名]     PC環境共通設定の「その他設定」にてプリンター用紙の設定を行う
    '*  [戻り値]    
    '*  [著意事項]  
    '*  [変更履歴]  2007/05/15 ｲﾝｽﾄｰﾙﾌｫﾙﾀﾞがCドライブ以外の場合に初期設定を呼び出して各プリンタの紙サイズを検出
    '********************************************************************************

    '変数定義
#Region "変数定義"
    ''' <summary>
    ''' Minimum form size, scaled by PubDblAdjustFactor in Load and enforced again on every Resize.
    ''' </summary>
    Private ObjIntMinWidth As Integer                           'フォーム最小横幅サイズ
    Private ObjIntMinHeight As Integer                          'フォーム最小縦幅サイズ
    Private ObjFirstFlg As Boolean                              'スプレットの初期値を設定するための制御

    '2006/10/30 既存定義をINIファイルから取得
    Private Const ObjCnAppKeyHaed As String = "HAN-MARGINE-"
    ''' <summary>
    ''' INI key names, each read or written under the section ObjCnAppKeyHaed plus the form ID, for
    ''' example "HAN-MARGINE-101". P_Update writes all five of these keys for each row.
    ''' </summary>
    Private Const ObjCnKeyUeYohaku As String = "UPPER"
    Private Const ObjCnKeyUeHidari As String = "LEFT"
    Private Const ObjCnKeyPrinter As String = "PRINTER"
    Private Const ObjCnKeyTopStringUmu As String = "TOP_STRING"
    Private Const ObjCnKeyRptType As String = "RPT_TYPE"

    ''' <summary>
    ''' Combo box texts. P_Update compares the cell values against these exact strings, so the items
    ''' set in S_SpdInit, the values written by the fill methods and the save mapping must all use
    ''' the same constants.
    ''' </summary>
    Private Const CnObjStrNoOut0 As String = "出力しない"             '2006/11/15 コンボボックス文字定数
    Private Const CnObjStrDoOut1 As String = "出力する"
    Private Const CnObjStrNon0 As String = "無し型"
    Private Const CnObjStrAri1 As String = "有り型"

    ''' <summary>
    ''' Must equal the number of ObjSpd members (0 to 10), because S_SpdInit sets ColumnCount from
    ''' it and then addresses every ObjSpd column.
    ''' </summary>
    Private Const ObjSpdColMax As Integer = 11                         'スプレットの列数を設定

    'スプレットの列定数
    Enum ObjSpd
        ''' <summary>
        ''' Columns 0 to 5 are shown; 6 to 10 get width 0 and are hidden in S_SpdInit. Columns 6 to
        ''' 9 keep a copy of the loaded values, and column 10 holds the form ID that P_Update uses
        ''' to build the INI section name.
        ''' </summary>
        Name_Txt = 0
        MargineUpper = 1
        MargineLeft = 2
        DefaultPrinter = 3
        TopStringUmu = 4
        RptType = 5
        MargineUpperOld = 6
        MargineLeftOld = 7
        TopStringUmuOld = 8
        RptTypeOld = 9
        MargineID = 10
    End Enum


    ''' <summary>
    ''' Bounds given to the margin NumberCellType, which limits what can be typed; the same maximum
    ''' appears in P_DataCheck's error message.
    ''' </summary>
    Private Const CnDblMaxValue As Double = 100
    Private Const CnDblMinValue As Double = 0

    ''' <summary>
    ''' Copied from ComMjVariable.PubIntArg0 in Load. 2 and 4 select a paper list; 99 limits the
    ''' grid to the single ID in ObjIntOnlyKey. S_SpdInit also checks for 4 to hide the RptType
    ''' column.
    ''' </summary>
    Private ObjIntJobControl As Integer
    ''' <summary>
    ''' Set only in mode 99, from PubIntArg1; rows are kept only when their ID string equals this
    ''' number's ToString.
    ''' </summary>
    Private ObjIntOnlyKey As Integer

    ''' <summary>
    ''' Comma lists split in Load. A name and an ID belong together by position (28 entries in each
    ''' list here), so an entry added to one list needs an entry at the same position in the other.
    ''' </summary>
    Private Const ObjCnName As String = "見積書一般用,見積書整備用,見積書一般用(車両付),請求書一般用,請求書整備用,請求書一般用(車両付),納品書一般用,納品書整備用,納品書一般用(車両付),A4白紙 見積書(一括請求),A4白紙 請求書(一括請求),A4白紙 納品書(一括請求),複写用紙 見積書(一括請求),複写用紙 請求書(一括請求),複写用紙 納品書(一括請求),車販見積書(専用用紙AE-02),車販注文書(専用用紙AO-02),車販見積書(A4白紙),車販注文書(A4白紙),仕入車両紹介帳票,顧客車両情報票,顧客管理宛名シール12,葉書(横書),葉書(縦書),バーコードラベル30シート(3X10),バーコードラベル24シート(2X12),バーコードラベル14シート(2X7),バーコードラベル12シート(2X6)"
    Private Const ObjCnID As String = "11,12,13,21,22,23,31,32,33,201,202,204,221,222,224,41,42,51,52,61,62,301,311,312,401,402,403,404"
    ''' <summary>
    ''' The list pair used for job control 2, or for 99 with product kind 2; it holds 19 names and
    ''' 19 IDs, matched by position.
    ''' </summary>
    Private Const ObjCnNameHHK As String = "A4白紙 見積書(随時請求),A4白紙 請求書(随時請求),A4白紙 納品書(随時請求),A4白紙 見積書(一括請求),A4白紙 請求書(一括請求),A4白紙 納品書(一括請求),複写用紙 見積書(随時請求),複写用紙 請求書(随時請求),複写用紙納品書(随時請求),複写用紙 見積書(一括請求),複写用紙 請求書(一括請求),複写用紙 納品書(一括請求),顧客管理宛名シール12,葉書(横書),葉書(縦書),バーコードラベル30シート(3X10),バーコードラベル24シート(2X12),バーコードラベル14シート(2X7),バーコードラベル12シート(2X6)"
    Private Const ObjCnIDHHK As String = "101,102,104,201,202,204,121,122,124,221,222,224,301,311,312,401,402,403,404"
    ''' <summary>
    ''' Split results of one of the list pairs above. The fill methods index both arrays with the
    ''' same counter up to UBound(ObjStrName), so ObjStrID must be at least as long.
    ''' </summary>
    Private ObjStrName As String()
    Private ObjStrID As String()

    ''' <summary>
    ''' Header renderers and borders made in S_SpdInit and assigned to the column header, the row
    ''' header and the sheet corner.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

#End Region

    '閉じるボタン押下時
    Private Sub CmdExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdExit.Click
        ' Close raises FormClosing, which validates and saves; F12 also reaches this path through
        ' the KeyDown handler.
        Me.Close()
    End Sub

    'フォームクローズ時
    Private Sub SetMargineSet_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs only after FormClosing has allowed the close, which means the data check has
        ' already passed.
        Me.Dispose()
    End Sub

    'フォームクローズチェック
    Private Sub ComFrmSetMargine_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'データチェック 2007/07/10
        If P_DataCheck() = False Then
            ' Cancelling keeps the form open with the bad margin cells coloured red, so the user
            ' can correct them before trying to close again.
            e.Cancel = True
            Exit Sub
        End If

        '記録処理を行う
        If P_Update() = False Then
            ' A failed save only shows a message; e.Cancel stays False, so the form still closes
            ' and the unsaved edits are lost.
            Call ComMjMsgBox.S_MsgBox("設定値の保存に失敗しました。", "S", 1)
        End If
    End Sub

    ''' <summary>
    ''' Form-level function key dispatch, which works because Load sets KeyPreview. Index is 1 only
    ''' when Ctrl is the sole modifier; Ctrl+Shift falls into the Index 0 branch with a non-zero
    ''' Shift.
    ''' </summary>
    Private Sub ComFrmSetMargine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Index As Short
        Dim KeyCode As Short = e.KeyCode
        ' Keys packs the modifier flags above bit 16, so this integer division yields 1 for Shift,
        ' 2 for Ctrl and 4 for Alt, summed when they are combined. For example, Shift+F3 gives
        ' 0x10000 \ 0x10000 = 1.
        Dim Shift As Short = e.KeyData \ &H10000

        ' Keys.Control is compared for equality, so Ctrl+Alt or Ctrl+Shift do not select the Ctrl
        ' branch.
        If e.Modifiers = Keys.Control Then       'CTRLキー押下時
            Index = 1
        Else
            Index = 0
        End If

        If Index = 0 Then
            If Shift = 0 Then                       '通常キー押下時
                Select Case KeyCode
                    '*** F1 ***
                    Case System.Windows.Forms.Keys.F1    'F1
                        '何もしない
                        '*** F2 ***
                    Case System.Windows.Forms.Keys.F2    'F2
                        '何もしない
                        '*** F3 ***
                    Case System.Windows.Forms.Keys.F3    'F3
                        '何もしない
                        '*** F4 ***
                    Case System.Windows.Forms.Keys.F4    'F4
                        '何もしない
                        '*** F5 ***
                    Case System.Windows.Forms.Keys.F5    'F5
                        '何もしない
                        '*** F6 ***
                    Case System.Windows.Forms.Keys.F6    'F6
                        '何もしない
                        '*** F7 ***
                    Case System.Windows.Forms.Keys.F7    'F7
                        '何もしない
                        '*** F8 ***
                    Case System.Windows.Forms.Keys.F8    'F8
                        '何もしない
                        '*** F9 ***
                    Case System.Windows.Forms.Keys.F9    'F9
                        '何もしない
                        '*** F10 ***
                    Case System.Windows.Forms.Keys.F10    'F10
                        ' ProcessCmdKey below catches a plain F10 first and returns True, so the
                        ' form's KeyDown is not raised for that key.
                        Call S_CmdF10KeyRun()
                        '*** F11 ***
                    Case System.Windows.Forms.Keys.F11    'F11
                        'ブランク
                        '*** F12 ***
                    Case System.Windows.Forms.Keys.F12    'F12
                        ' Routes F12 through the close button, so validation and saving in
                        ' FormClosing apply just as they do for a mouse click.
                        Call CmdExit_Click(CmdExit, e)
                End Select
            Else
                ' Reached with Shift, Alt or mixed modifiers; none of these cases perform any
                ' action.
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1    'F1
                        '何もしない
                    Case System.Windows.Forms.Keys.F2    'F2
                        '何もしない
                    Case System.Windows.Forms.Keys.F3    'F3
                        '何もしない
                    Case System.Windows.Forms.Keys.F4    'F4
                        '何もしない
                    Case System.Windows.Forms.Keys.F5    'F5
                        '何もしない
                    Case System.Windows.Forms.Keys.F6    'F6
                        '何もしない
                End Select
            End If
        Else
            '*** CTRL + F1 ~ F12***
            Select Case KeyCode
                '*** F11 ***
                Case System.Windows.Forms.Keys.F11    'F11
                    '何もしない
                    '*** F12 ***
                Case System.Windows.Forms.Keys.F12    'F12
                    '何もしない
                    '*** F1 ***
                Case System.Windows.Forms.Keys.F1    'F1
                    '何もしない
                    '*** F2 ***
                Case System.Windows.Forms.Keys.F2    'F2
                    '何もしない
                    '*** F3 ***
                Case System.Windows.Forms.Keys.F3    'F3
                    '何もしない
                    '*** F4 ***
                Case System.Windows.Forms.Keys.F4    'F4
                    '何もしない
                    '*** F5 ***
                Case System.Windows.Forms.Keys.F5    'F5
                    '何もしない
                    '*** F6 ***
                Case System.Windows.Forms.Keys.F6    'F6
                    '何もしない
                    '*** F7 ***
                Case System.Windows.Forms.Keys.F7    'F7
                    '何もしない
                    '*** F8 ***
                Case System.Windows.Forms.Keys.F8    'F8
                    '何もしない
                    '*** F9 ***
                Case System.Windows.Forms.Keys.F9    'F9
                    '何もしない
                    '*** F10 ***
                Case System.Windows.Forms.Keys.F10    'F10
                    '何もしない
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sets the caption and size, selects the paper list from the start-up arguments, then builds
    ''' the grid before filling it. S_SpdInit must run first because it sets ColumnCount and cell
    ''' types that P_FormSetNew writes into.
    ''' </summary>
    Private Sub SetMargineSet_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        Text = "印刷余白設定"

        '初期値を設定

        KeyPreview = True                                   'KEY設定を親に

        ' The products are converted to Integer under Option Strict Off; with an adjust factor of
        ' 1.25 the minimum becomes 1000 by 625.
        ObjIntMinWidth = 800 * ComMjVariable.PubDblAdjustFactor             'フォーム最小横幅サイズ
        ObjIntMinHeight = 500 * ComMjVariable.PubDblAdjustFactor            'フォーム最小縦幅サイズ
        Width = ObjIntMinWidth                              'フォームの横幅を設定
        Height = ObjIntMinHeight                            'フォームの縦幅を設定

        'mod 2013/08/30  Start -------------------------------------------------
        ObjIntJobControl = ComMjVariable.PubIntArg0
        ' 2 and 4 choose a list directly. In 99 the list comes from PubIntProductOfKind and only
        ' the row whose ID equals PubIntArg1 is shown, and that ID is appended to the caption.
        Select Case ObjIntJobControl
            Case 2  '汎用
                Text = Text & " (汎用販売管理)"
                ObjStrName = ObjCnNameHHK.Split(","c)
                ObjStrID = ObjCnIDHHK.Split(","c)
            Case 4  'Car8
                Text = Text & " (CarPrint8DB)"
                ObjStrName = ObjCnName.Split(","c)
                ObjStrID = ObjCnID.Split(","c)
            ' Mode 99 serves a single paper type. ObjIntOnlyKey is assigned after the inner
            ' Select, so it is set only when a list was chosen.
            Case 99
                Select Case ComMjVariable.PubIntProductOfKind     'add START 2013/05/31
                    Case 2  '汎用
                        Text = Text & " (汎用販売管理)<" & ComMjVariable.PubIntArg1 & ">"
                        ObjStrName = ObjCnNameHHK.Split(","c)
                        ObjStrID = ObjCnIDHHK.Split(","c)
                    Case 4  'Car8
                        Text = Text & " (CarPrint8DB)<" & ComMjVariable.PubIntArg1 & ">"
                        ObjStrName = ObjCnName.Split(","c)
                        ObjStrID = ObjCnID.Split(","c)
                    Case Else
                        ' An unknown product kind closes the form before the grid is built, and
                        ' Exit Sub skips the rest of Load.
                        Me.Close()
                        Exit Sub
                End Select                                        'add END 2013/05/31
                ObjIntOnlyKey = ComMjVariable.PubIntArg1
            ' With any other job control value, neither array is assigned; UBound on the empty
            ' array then throws inside P_FormSetNew's Try, which only prints the message, so the
            ' grid keeps zero rows.
            Case Else
        End Select
        'mod 2013/08/30  End   -------------------------------------------------

        'スプレットの初期化　及び　Width設定　及び　幅の設定
        Call S_SpdInit()

        '初期値を設定
        Call P_FormSetNew()

        ' Places the cursor on the first row's top margin cell, which is the first editable column
        ' because column 0 is locked.
        FpSpread1.Focus()
        FpSpread1.ActiveSheet.ActiveRowIndex = 0
        FpSpread1.ActiveSheet.ActiveColumnIndex = 1
    End Sub

    ''' <summary>
    ''' Keeps the form at or above its minimum size, then stretches the grid and anchors the close
    ''' button to the bottom-right corner. All offsets are scaled by the same adjust factor.
    ''' </summary>
    Private Sub ComFrmSetMargine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any error while laying out the controls is ignored, and the remaining statements still
        ' run.
        On Error Resume Next

        'フォームの大きさを調整する
        If Me.Width < ObjIntMinWidth Then                'フォームの幅が規定値より小さければ
            Me.Width = ObjIntMinWidth                 '規定値の横幅を与える
        End If
        If Me.Height < ObjIntMinHeight Then               'フォームの高さが規定値より小さければ
            Me.Height = ObjIntMinHeight              '規定値の縦幅を与える
        End If
        '幅
        With FpSpread1
            'スプレット
            .Width = Me.Width - 30 * ComMjVariable.PubDblAdjustFactor
            ' With factor 1 on a 800 by 500 form, the grid becomes 770 by 415 and the button sits
            ' at top 433, left 710.
            .Height = Me.Height - 85 * ComMjVariable.PubDblAdjustFactor
        End With
        'ボタン
        CmdExit.Top = Me.Height - 67 * ComMjVariable.PubDblAdjustFactor  'フォームの高さ
        CmdExit.Left = Me.Width - 90 * ComMjVariable.PubDblAdjustFactor  'フォームの横幅

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Detaches the handler that EditModeOn attached to the editing control. A new delegate to the
    ''' same method and instance compares as equal, so RemoveHandler finds the earlier one.
    ''' </summary>
    Private Sub FpSpread1_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOff
        Dim FpSpreadKeydown As New KeyEventHandler(AddressOf FpSpread1_KeyDown)
        RemoveHandler FpSpread1.EditingControl.KeyDown, FpSpreadKeydown
    End Sub

    ''' <summary>
    ''' Runs each time a cell enters edit mode. It sets the IME mode and hooks Enter on the editing
    ''' control, which receives keystrokes while editing instead of the grid.
    ''' </summary>
    Private Sub FpSpread1_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.EditModeOn
        Dim _EventCellRow As Integer
        Dim _EventCellColumn As Integer
        Dim FpSpreadKeydown As KeyEventHandler

        With FpSpread1.ActiveSheet
            _EventCellRow = .ActiveRowIndex
            _EventCellColumn = .ActiveColumnIndex
        End With

        ' When PubIntCtrl001 is not 1, both branches disable the IME, whatever the column.
        If ComMjVariable.PubIntCtrl001 <> 1 Then
            Select Case _EventCellColumn
                Case 1, 2
                    FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
                Case Else
                    FpSpread1.EditingControl.ImeMode = Windows.Forms.ImeMode.Disable
            End Select
        End If

        FpSpreadKeydown = New KeyEventHandler(AddressOf FpSpread1_KeyDown)
        ' Paired with EditModeOff so that only one subscription exists per edit session; without
        ' the removal, each new edit would add another handler and Enter would act several times.
        AddHandler FpSpread1.EditingControl.KeyDown, FpSpreadKeydown

    End Sub

    ''' <summary>
    ''' Handles Enter both on the grid and, through AddHandler, on the editing control. The grid's
    ''' own Enter action is mapped to None in S_SpdInit, so this handler alone decides where the
    ''' cursor goes.
    ''' </summary>
    Private Sub FpSpread1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles FpSpread1.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' From the left margin cell of the last row, the cursor goes back to the first row's
            ' top margin instead of tabbing on. For example, with 19 rows, Enter at row 18, column
            ' 2 moves to row 0, column 1.
            If FpSpread1.ActiveSheet.ActiveColumnIndex = 2 And FpSpread1.ActiveSheet.ActiveRowIndex = FpSpread1.ActiveSheet.RowCount - 1 Then
                FpSpread1.ActiveSheet.ActiveRowIndex = 0
                FpSpread1.ActiveSheet.ActiveColumnIndex = 1
            Else
                ' Otherwise Enter behaves like Tab. Tabbing onto a locked cell is then corrected
                ' by FpSpread1_LeaveCell.
                SendKeys.Send(vbTab)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves the target cell one step further in the direction of travel when it is locked:
    ''' sideways within the same row, otherwise up or down. Only one step is taken, so two locked
    ''' cells in a row are not both skipped.
    ''' </summary>
    Private Sub FpSpread1_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles FpSpread1.LeaveCell

        With FpSpread1.ActiveSheet
            ' For example, tabbing from column 3 (printer) to a locked column 4 (top string) in
            ' the same row changes NewColumn to 5; moving down from row 2 onto a locked cell in
            ' row 3 changes NewRow to 4.
            If .Cells(e.NewRow, e.NewColumn).Locked Then
                If e.Row = e.NewRow Then
                    If e.Column < e.NewColumn Then
                        e.NewColumn = e.NewColumn + 1
                    Else
                        e.NewColumn = e.NewColumn - 1
                    End If
                ElseIf e.Row < e.NewRow Then
                    e.NewRow = e.NewRow + 1
                Else
                    e.NewRow = e.NewRow - 1
                End If
            End If
        End With

    End Sub

    'クリックボタン及びCmdキー押下時処理
    '********************************************************************************
    'Module Name : S_CmdF10KeyRun
    'Function    : Cmdキーコントロール処理実行
    'Comment     : 
    '********************************************************************************
    Private Sub S_CmdF10KeyRun()

    End Sub

    '*-----------------------------------------------------------------------------
    ' ｺﾝﾄﾛｰﾙの内容とControl-KeyドライバーとしてDBに登録されている内容が競合した際の
    ' ｺﾝﾄﾛｰﾙ.内容の方を強制的に優先させるために設けたっぽい（2012/08/18）
    '-----------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Catches a plain F10 before any control or the form's KeyDown sees it; returning True
        ' marks the key as handled. All other keys go through normal processing.
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    'スプレッド初期処理
    '********************************************************************************
    'Module Name : S_SpdInit
    'Function    : スプレット項目設定
    'Comment     : 
    '********************************************************************************
    Private Sub S_SpdInit()
        ' Builds the grid from scratch: 11 columns and no rows, widths, hidden helper columns,
        ' headers, fonts, cell types, the printer combo, header renderers and editing behaviour.
        ' Row content is added afterwards by P_FormSetNew.
        Dim ObjStrPrinter() As String                       'プリンター一覧を取得
        Dim ObjGridCombo1 As ComboBoxCellType
        Dim ObjGridCombo2 As ComboBoxCellType
        Dim ObjGridCombo3 As ComboBoxCellType
        Dim IM As InputMap
        Dim Style As New StyleInfo

        'Spreadの初期化
        With Me.FpSpread1
            ' RowCount is set to 0 here so that the fill methods start from an empty sheet and
            ' grow it one row at a time.
            Me.FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax
            Me.FpSpread1.ActiveSheet.RowCount = 0
            Me.FpSpread1.ActiveSheet.SetColumnWidth(0, 170)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(1, 75)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(2, 75)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(3, 250)
            Me.FpSpread1.ActiveSheet.SetColumnWidth(4, 100)
            'add 2014/11/13 Car8の場合 ↓↓   ---------------------------------------
            If ObjIntJobControl = 4 Then
                ' For job control 4, the RptType column gets width 0 and its header is blanked
                ' below. Mode 99 keeps it at 80 even when its list is the one used by mode 4.
                Me.FpSpread1.ActiveSheet.SetColumnWidth(5, 0)
            Else
                '--- CarPrint8以外或いは、"99" = Car8の時 ---
                Me.FpSpread1.ActiveSheet.SetColumnWidth(5, 80)
            End If
            'add 2014/11/13 ↑↑   --------------------------------------------------------

            '2007/05/15 5列隠す
            .ActiveSheet.SetColumnWidth(ObjSpd.MargineUpperOld, 0)  'ObjSpd.MargineUpperOld = 6
            .ActiveSheet.SetColumnWidth(ObjSpd.MargineLeftOld, 0)  'ObjSpd.MargineLeftOld = 7
            .ActiveSheet.SetColumnWidth(ObjSpd.TopStringUmuOld, 0)  'ObjSpd.TopStringUmuOld = 8
            .ActiveSheet.SetColumnWidth(ObjSpd.RptTypeOld, 0)  'ObjSpd.RptTypeOld = 9
            .ActiveSheet.SetColumnWidth(ObjSpd.MargineID, 0)  'ObjSpd.MargineID = 10

            ' Columns 6 to 10 get both width 0 and Visible False, so their values stay available
            ' to code without being displayed.
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.MargineUpperOld).Visible = False  'ObjSpd.MargineUpperOld = 6
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.MargineLeftOld).Visible = False  'ObjSpd.MargineLeftOld = 7
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.TopStringUmuOld).Visible = False  'ObjSpd.TopStringUmuOld = 8
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.RptTypeOld).Visible = False  'ObjSpd.RptTypeOld = 9
            Me.FpSpread1.ActiveSheet.Columns(ObjSpd.MargineID).Visible = False  'ObjSpd.MargineID = 10

            'Optionの実装
            .ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan
            ' HeaderAutoText.Blank removes the automatic A, B, C... labels, leaving only the
            ' header texts set below.
            .ActiveSheet.ColumnHeader.AutoText = HeaderAutoText.Blank

            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Name_Txt).Text = "印刷用紙種類"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.MargineUpper).Text = "上余白(mm)"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.MargineLeft).Text = "左余白(mm)"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.DefaultPrinter).Text = "初期プリンタ"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TopStringUmu).Text = "社名上文字の出力"
            'Car8の場合
            If ObjIntJobControl = 4 Then
                .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.RptType).Text = ""
            Else
                .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.RptType).Text = "捺印欄有無"
            End If

            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.MargineUpperOld).Text = "UE"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.MargineLeftOld).Text = "HIdari"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TopStringUmuOld).Text = "umu"
            .ActiveSheet.ColumnHeader.Cells(0, ObjSpd.MargineID).Text = "ID"
            ' Data cells take the 9-point font from the named style "StyleData", which inherits
            ' from "DataAreaDefault"; the sheet's default style refers to it by name.
            Dim styleData As New FarPoint.Win.Spread.NamedStyle("StyleData")
            styleData.Font = New Font("ＭＳ Ｐゴシック", 9)
            styleData.Parent = "DataAreaDefault"
            Me.FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
            Me.FpSpread1.NamedStyles.Add(styleData)
            ' Column 0's style info is read, given the same font, and written back, so the name
            ' column matches the rest of the data cells.
            Style = Me.FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
            Style.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
            Me.FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, Style)
            .ActiveSheet.RowHeader.Visible = False
            'スプレッドの初期化
            Dim ObjGridType1 As FarPoint.Win.Spread.CellType.TextCellType
            Dim ObjGridType2 As FarPoint.Win.Spread.CellType.NumberCellType
            ' Read-only text type used for the name column and the hidden copy columns; the name
            ' column is also locked, which makes LeaveCell skip over it.
            ObjGridType1 = New FarPoint.Win.Spread.CellType.TextCellType
            With ObjGridType1
                .Multiline = False                              '複数行入力を許可しない
                .WordWrap = False                               '単語折り返し
                .ReadOnly = True
            End With
            ' Margin cells accept values from 0 to 100 with one decimal place and show them as
            ' 0.0, for example 12.5.
            ObjGridType2 = New FarPoint.Win.Spread.CellType.NumberCellType
            With ObjGridType2
                .WordWrap = False                               '単語折り返し
                .Format("0.0")
                .DecimalPlaces = 1                              '有効小数点桁数を設定
                .DropDownButton = False                         'ドロップダウンは使用しない
                .MaximumValue = CnDblMaxValue                   '入力最大値
                .MinimumValue = CnDblMinValue                   '入力最小値
            End With
            '列の設定
            With .ActiveSheet
                ''画面項目各種設定

                .Columns(0).CellType = ObjGridType1
                .Columns(0).HorizontalAlignment = CellHorizontalAlignment.Left
                .Columns(0).Locked = True
                .Columns(0).BackColor = Color.LightGreen
                .Columns(6).CellType = ObjGridType1
                .Columns(6).HorizontalAlignment = CellHorizontalAlignment.Right
                .Columns(7).CellType = ObjGridType1   ''2008 Jan. left to hidari
                .Columns(7).HorizontalAlignment = CellHorizontalAlignment.Right   ''2008 Jan. left to hidari
                .Columns(7).CellType = ObjGridType1    ''left to hidari
                .Columns(7).HorizontalAlignment = CellHorizontalAlignment.Right ''left to hidari

                .Columns(1).CellType = ObjGridType2
                .Columns(1).HorizontalAlignment = CellHorizontalAlignment.Right
                .Columns(2).CellType = ObjGridType2
                .Columns(2).HorizontalAlignment = CellHorizontalAlignment.Right
            End With
            ' The printer list arrives as one tab-separated string; each piece becomes one combo
            ' item in the DefaultPrinter column.
            ObjStrPrinter = ComMjComboBox.P_SetCmboBoxPrinterListforSpread().Split(vbTab)             'プリンター一覧を取得

            ObjGridCombo1 = New ComboBoxCellType
            With ObjGridCombo1
                .MaxDrop = 20
                .Items = ObjStrPrinter
            End With
            FpSpread1.Sheets(0).Columns(ObjSpd.DefaultPrinter).CellType = ObjGridCombo1

            ObjGridCombo2 = New ComboBoxCellType
            With ObjGridCombo2
                .MaxDrop = 20
                ' Both combo columns offer exactly the constant texts, so the values P_Update
                ' compares against are the only ones the user can choose.
                .Items = {CnObjStrNoOut0, CnObjStrDoOut1}
            End With
            .ActiveSheet.Columns(ObjSpd.TopStringUmu).CellType = ObjGridCombo2

            ObjGridCombo3 = New ComboBoxCellType
            With ObjGridCombo3
                .Items = {CnObjStrNon0, CnObjStrAri1}
            End With
            .ActiveSheet.Columns(ObjSpd.RptType).CellType = ObjGridCombo3

            .ActiveSheet.Columns(ObjSpd.TopStringUmuOld).CellType = ObjGridType1
            .ActiveSheet.Columns(ObjSpd.RptTypeOld).CellType = ObjGridType1

            gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
            .ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
            lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
            .ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

            gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            .ActiveSheet.RowHeader.Columns(0).Renderer = gc2
            lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
            .ActiveSheet.RowHeader.Columns(0).Border = lBorder2

            gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
            .ActiveSheet.SheetCornerStyle.Renderer = gc3
            lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
            .ActiveSheet.SheetCornerStyle.Border = lBorder3

            .ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue

            .ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

            .ActiveSheet.SheetCornerHorizontalGridLine = New GridLine(GridLineType.None)
            .ActiveSheet.SheetCornerVerticalGridLine = New GridLine(GridLineType.None)


            .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D                'ボーダースタイル
            .ActiveSheet.Columns.Default.Resizable = True     '幅調整可
            .ActiveSheet.Rows.Default.Resizable = False


            ' Cells stay in edit mode whenever they are current, so an EditingControl exists for
            ' EditModeOn to hook and Enter reaches FpSpread1_KeyDown.
            FpSpread1.EditModePermanent = True

            IM = New InputMap
            IM = FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)
            ' The grid's own Enter action is disabled for the focused-descendant map, leaving
            ' Enter navigation to FpSpread1_KeyDown.
            IM.Put(New Keystroke(Keys.Enter, Keys.None), SpreadActions.None)


            ' Typing into a cell replaces its content instead of appending to it.
            FpSpread1.EditModeReplace = True

            FpSpread1.SetCursor(CType(4, CursorType), Windows.Forms.Cursors.Hand)


            ' The paper name column stays visible while the other columns scroll horizontally.
            FpSpread1.ActiveSheet.FrozenColumnCount = 1

            FpSpread1.TextTipPolicy = TextTipPolicy.Floating   ''2008 jan Text Tip

        End With
    End Sub

    ''' <summary>
    ''' データチェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function P_DataCheck() As Boolean
        ' Checks every row's two margin cells and colours each one white if it is numeric and red
        ' if not, counting failures. Only numeric-ness is tested here; the 0 to 100 range comes
        ' from the NumberCellType bounds. It returns True only with zero failures, and FormClosing
        ' uses that result to allow or cancel the close.
        Dim RtnBlnDataChk As Boolean = False    'True:正常 False:異常
        Dim IntCnt As Integer
        Dim IntErrCnt As Integer

        'エラーカウントに初期値設定
        IntErrCnt = 0
        'GridのRow数分分のループ
        For IntCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ''トリム処理(Spaceは要注意)(ワイルドカード禁止10)
            FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineUpper).Value = Trim(FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineUpper).Value & Space(1))
            ' Appending a space before Trim turns an empty (Nothing) value into "", which
            ' IsNumeric rejects. The trimmed text is written back to the cell, so P_Update later
            ' reads it in the same form.
            FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineLeft).Value = Trim(FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineLeft).Value & Space(1))

            FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineUpper).BackColor = Color.White
            ' Each bad cell adds one to the count. A row with both margins empty adds 2, but a
            ' single count above zero is enough to block the close.
            If IsNumeric(FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineUpper).Value) = False Then
                IntErrCnt = IntErrCnt + 1
                FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineUpper).BackColor = Color.Red
            End If
            FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineLeft).BackColor = Color.White
            If IsNumeric(FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineLeft).Value) = False Then
                IntErrCnt = IntErrCnt + 1
                FpSpread1.Sheets(0).Cells(IntCnt, ObjSpd.MargineLeft).BackColor = Color.Red
            End If
        Next

        '表示用エラーチェック
        If IntErrCnt > 0 Then
            ' The message quotes the range 0 to CnDblMaxValue, while the check above only tests
            ' whether the value is numeric.
            Call ComMjMsgBox.S_MsgBox("エラーがあります。　" & CStr(0) & "～" & CStr(CnDblMaxValue) & " の数値を設定して下さい。", "S", 1)
        Else
            RtnBlnDataChk = True
        End If

        Return RtnBlnDataChk
    End Function

    '画面にItem値(INI)設定
    '---------------------------------------------------------------------------
    Private Function xP_FormSet() As Integer
        ' Fills the grid directly from margine.ini, the alternative to P_FormSetNew: for each
        ' selected ID it reads the margins, printer, top-string flag and seal type, falls back to
        ' per-ID defaults when a value is missing or not numeric, then appends a row. IDs 41, 42,
        ' 51 and 52 take their margins and seal flag from MjComPrinter.P_PrinterGetOfPaper
        ' instead.
        Dim ObjIntCount As Integer                          'ループ制御用
        Dim ObjWork As String                               'ワーク用
        Dim ObjPaperTatePrinter As String                   '縦型_デフォルトプリンタ
        Dim ObjTmpPaperTateFrom As Double                   '縦型_高さ
        Dim ObjTmpPaperTateTo As Double                     '縦型_幅
        Dim ObjPaperTateYohakuUE As String                  '縦型_上余白
        Dim ObjPaperTateYohakuLeft As String                '縦型_左余白
        Dim ObjBlnHanko As Boolean
        Dim ObjStrHankoUmu As String
        Dim ObjStrReportType As String
        Dim ObjIntRowCnt As Integer

        ' The result stays 0 until the end; the function then always returns -1, whether or not
        ' the Try block failed.
        xP_FormSet = 0

        '使用中のプリンタを取得
        ObjPaperTatePrinter = MjComPrinter.P_PrinterGetUsing

        'スプレット設定
        Try
            '1.行数取得
            ObjIntRowCnt = 0
            Me.FpSpread1.ActiveSheet.RowCount = ObjIntRowCnt
            ' Walks the whole name list. Rows are added only for selected IDs, so ObjIntRowCnt can
            ' trail ObjIntCount, and the two are kept separate.
            For ObjIntCount = 0 To UBound(ObjStrName)

                Dim ObjIntFlg As Boolean = False
                '2007/11/05 既存CAR8DB_用PGなので汎用代替処理は意識しない
                If ObjIntJobControl <> 99 Then
                    ObjIntFlg = True
                Else
                    ' In mode 99, the string ID is compared to ObjIntOnlyKey's decimal text, for
                    ' example "401" = 401.ToString. A list with no match gives an empty grid.
                    If ObjStrID(ObjIntCount) = ObjIntOnlyKey.ToString Then
                        ObjIntFlg = True
                    End If
                End If

                If ObjIntFlg = True Then
                    '2006/11/08 汎用販売管理用追加
                    If (ObjStrID(ObjIntCount) = "41") Or (ObjStrID(ObjIntCount) = "42") Or _
                        (ObjStrID(ObjIntCount) = "51") Or (ObjStrID(ObjIntCount) = "52") Then
                        '2006/11/01 製品管理課からの指摘事項修正
                        'ミリ印刷プリンタ設定取得
                        ObjWork = MjComPrinter.P_PrinterGetOfPaper(ObjStrID(ObjIntCount), ObjTmpPaperTateTo, ObjTmpPaperTateFrom, ObjBlnHanko)

                        ' 上余白
                        ObjPaperTateYohakuUE = CStr(ObjTmpPaperTateTo)
                        ' 左余白
                        ObjPaperTateYohakuLeft = CStr(ObjTmpPaperTateFrom)
                        ' For these IDs, the printer, both margins and the seal flag come from
                        ' P_PrinterGetOfPaper's return value and output arguments. The second
                        ' argument feeds the top margin and the third the left margin.
                        If ObjBlnHanko = True Then
                            ObjStrHankoUmu = "1"
                        Else
                            ObjStrHankoUmu = "0"
                        End If

                    Else
                        '2006/11/02 常に汎用品と個別品のデータを上書き更新するため処理変更
                        '1.ファイル上余白,左余白を設定
                        '検索(個別品の取得)
                        ObjPaperTateYohakuUE = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ObjStrID(ObjIntCount), ObjCnKeyUeYohaku, "X")
                        '数値チェック
                        If IsNumeric(Trim(ObjPaperTateYohakuUE & Space(1))) = False Then
                            '汎用(初期値の設定)
                            Select Case ObjStrID(ObjIntCount)
                                ' The default "X" makes a missing key fail IsNumeric, so a per-ID
                                ' default applies. For example, ID 401 with no UPPER entry gets
                                ' 27.
                                Case "61", "62"
                                    ObjPaperTateYohakuUE = "20"
                                Case "101"
                                    ObjPaperTateYohakuUE = "10"
                                Case "102"
                                    ObjPaperTateYohakuUE = "10"
                                Case "103"
                                    ObjPaperTateYohakuUE = "10"
                                Case "104"
                                    ObjPaperTateYohakuUE = "10"
                                Case "301"
                                    ObjPaperTateYohakuUE = "20"
                                Case "311", "312"
                                    ObjPaperTateYohakuUE = "7"
                                Case "401"
                                    ObjPaperTateYohakuUE = "27"
                                Case "402"
                                    ObjPaperTateYohakuUE = "23"
                                Case "403"
                                    ObjPaperTateYohakuUE = "30"
                                Case "404"
                                    ObjPaperTateYohakuUE = "30"

                                Case Else
                                    ObjPaperTateYohakuUE = "10"
                            End Select
                        End If
                        '検索(個別品の取得)
                        ObjPaperTateYohakuLeft = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ObjStrID(ObjIntCount), ObjCnKeyUeHidari, "X")
                        '数値チェック
                        If IsNumeric(Trim(ObjPaperTateYohakuLeft & Space(1))) = False Then
                            '汎用(初期値の設定)
                            Select Case ObjStrID(ObjIntCount)
                                ' Left margin defaults follow the same pattern; ID 401 gets 22 and
                                ' ID 403 gets 33, while any ID not listed gets 10.
                                Case "61", "62"
                                    ObjPaperTateYohakuLeft = "20"
                                Case "101"
                                    ObjPaperTateYohakuLeft = "10"
                                Case "102"
                                    ObjPaperTateYohakuLeft = "10"
                                Case "103"
                                    ObjPaperTateYohakuLeft = "10"
                                Case "104"
                                    ObjPaperTateYohakuLeft = "10"
                                Case "301"
                                    ObjPaperTateYohakuLeft = "25"
                                Case "311", "312"
                                    ObjPaperTateYohakuLeft = "6"
                                Case "401"
                                    ObjPaperTateYohakuLeft = "22"
                                Case "402"
                                    ObjPaperTateYohakuLeft = "23"
                                Case "403"
                                    ObjPaperTateYohakuLeft = "33"
                                Case "404"
                                    ObjPaperTateYohakuLeft = "28"
                                Case Else
                                    ObjPaperTateYohakuLeft = "10"
                            End Select
                        End If
                        '2.プリンタ取得
                        ObjWork = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ObjStrID(ObjIntCount), ObjCnKeyPrinter, ObjPaperTatePrinter)
                        '3.社名上文字の出力設定
                        ObjStrHankoUmu = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ObjStrID(ObjIntCount), ObjCnKeyTopStringUmu, "0")
                        '数値チェック
                        If IsNumeric(Trim(ObjStrHankoUmu & Space(1))) = False Then
                            '汎用(初期値の設定)
                            ObjStrHankoUmu = "0"
                        End If
                    End If
                    ' Only these six IDs keep a seal type from the INI; every other ID is treated
                    ' as "0", and its cell is later blanked and locked.
                    Select Case ObjStrID(ObjIntCount)
                        Case "101", "102", "104", "201", "202", "204"
                            '捺印欄
                            ObjStrReportType = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ObjStrID(ObjIntCount), ObjCnKeyRptType, "0")
                            '数値チェック
                            If IsNumeric(Trim(ObjStrReportType & Space(1))) = False Then
                                '汎用(初期値の設定)
                                ObjStrReportType = "0"
                            End If
                        Case Else
                            ObjStrReportType = "0"
                    End Select

                    ' The sheet grows by one row per selected ID, and every cell is written at
                    ' ObjIntRowCnt - 1, the row just added.
                    ObjIntRowCnt = ObjIntRowCnt + 1
                    FpSpread1.ActiveSheet.RowCount = ObjIntRowCnt

                    '3.設定を適用
                    'A.名称
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.Name_Txt).Value = ObjStrName(ObjIntCount)

                    'B.上余白
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineUpper).Value = ObjPaperTateYohakuUE
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineLeft).Value = ObjPaperTateYohakuLeft
                    ' The hidden copy columns receive the same loaded values as the visible ones,
                    ' so they still hold the state from when the grid was filled.
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineUpperOld).Value = ObjPaperTateYohakuUE
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineLeftOld).Value = ObjPaperTateYohakuLeft
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineID).Value = ObjStrID(ObjIntCount)
                    'D.初期プリンタ
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.DefaultPrinter).Value = ObjWork
                    'E.社名上文字の出力
                    If ObjStrHankoUmu = "0" Then
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Value = CnObjStrNoOut0
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmuOld).Value = CnObjStrNoOut0
                    Else
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Value = CnObjStrDoOut1
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmuOld).Value = CnObjStrDoOut1
                    End If

                    Select Case ObjStrID(ObjIntCount)
                        Case "101", "102", "104", "201", "202", "204"
                            If ObjStrReportType = "0" Then
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Value = CnObjStrNon0
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptTypeOld).Value = CnObjStrNon0
                            Else
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Value = CnObjStrAri1
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptTypeOld).Value = CnObjStrAri1
                            End If
                        Case Else
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Value = ""
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptTypeOld).Value = ""
                            ' Paper types without a seal option get an empty, locked RptType cell.
                            ' P_Update still maps that empty text to "1" when it writes RPT_TYPE.
                            FpSpread1.ActiveSheet.Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Locked = True
                    End Select

                    Select Case ObjStrID(ObjIntCount)
                        ' For these IDs, the top-string setting is forced to "not output" and
                        ' locked, overriding whatever the INI contained.
                        Case "42", "52", "61", "301", "311", "312", "401", "402", "403", "404"
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Value = CnObjStrNoOut0
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmuOld).Value = CnObjStrNoOut0
                            FpSpread1.ActiveSheet.Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Locked = True
                    End Select
                End If
            Next
            'スプレッド設定 - 終了
        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try

        ' This is the only return value the function produces, since the Catch block falls through
        ' to it.
        xP_FormSet = -1
    End Function

    '画面にItem値(クラス)設定
    '---------------------------------------------------------------------------
    Private Function P_FormSetNew() As Integer
        ' Fills the grid through MjComPrinter.P_PrinterGetOfSetting: for each selected ID, the
        ' seal flag read from margine.ini is passed to the call, and the row then copies the
        ' margins, printer and top-string flag from the shared ComMjVariable values. The copying
        ' must follow the call for each ID; otherwise the row would show values left by the
        ' previous ID.
        Dim ObjIntCount As Integer                          'ループ制御用
        Dim ObjBlnHanko As Boolean
        Dim ObjIntRowCnt As Integer
        Dim ObjStrReportType As String

        P_FormSetNew = 0

        'スプレット設定
        Try
            '1.行数取得
            ObjIntRowCnt = 0
            Me.FpSpread1.ActiveSheet.RowCount = ObjIntRowCnt

            ' Any exception, including an unassigned ObjStrName, ends the loop inside the Try, and
            ' the rows built so far remain in the grid.
            For ObjIntCount = 0 To UBound(ObjStrName)
                Dim ObjIntFlg As Boolean = False
                '2007/05/07　未作成フォームの対応で追加
                If ObjIntJobControl <> 99 Then
                    ObjIntFlg = True
                Else
                    ' Mode 99 shows only the row whose ID text matches ObjIntOnlyKey; modes 2 and
                    ' 4 show every entry of the chosen list.
                    If ObjStrID(ObjIntCount) = ObjIntOnlyKey.ToString Then
                        ObjIntFlg = True
                    End If
                End If

                If ObjIntFlg = True Then

                    Select Case ObjStrID(ObjIntCount)
                        Case "101", "102", "104", "201", "202", "204"
                            ' Only the six IDs that have a seal option read RPT_TYPE; the default
                            ' "0" applies when the key is absent.
                            ObjStrReportType = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjCnAppKeyHaed & ObjStrID(ObjIntCount), ObjCnKeyRptType, "0")
                            '数値チェック
                            If IsNumeric(Trim(ObjStrReportType & Space(1))) = False Then
                                '汎用(初期値の設定)
                                ObjStrReportType = "0"
                            End If
                            ' Any numeric value other than the exact text "0" counts as having a
                            ' seal column. For example, "1" gives True and "0.0" also gives True,
                            ' because the comparison is on text.
                            If Trim(ObjStrReportType & "") <> "0" Then
                                ObjBlnHanko = True      '有
                            Else
                                ObjBlnHanko = False     '無
                            End If

                        Case Else
                            ObjBlnHanko = False
                    End Select
                    ' キー呼び出し
                    Call MjComPrinter.P_PrinterGetOfSetting(ObjStrID(ObjIntCount), ObjBlnHanko)

                    ' Rows are appended one at a time, so the row index is always ObjIntRowCnt - 1
                    ' after this point.
                    ObjIntRowCnt = ObjIntRowCnt + 1
                    FpSpread1.ActiveSheet.RowCount = ObjIntRowCnt

                    '3.設定を適用
                    'A.名称
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.Name_Txt).Value = ObjStrName(ObjIntCount)
                    'B.上余白
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineUpper).Value = ComMjVariable.PubDblTopMargine
                    ' PubDblTopMargine and PubDblLeftMargine are read right after
                    ' P_PrinterGetOfSetting for this ID and stored as numbers, which the margin
                    ' NumberCellType displays with one decimal place.
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineLeft).Value = ComMjVariable.PubDblLeftMargine
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineUpperOld).Value = ComMjVariable.PubDblTopMargine
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineLeftOld).Value = ComMjVariable.PubDblLeftMargine
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.MargineID).Value = ObjStrID(ObjIntCount)
                    'D.初期プリンタ
                    FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.DefaultPrinter).Value = ComMjVariable.PubStrUsingPrinter
                    'E.社名上文字の出力
                    If ComMjVariable.PubBlnTopInfomation = False Then
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Value = CnObjStrNoOut0
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmuOld).Value = CnObjStrNoOut0
                    Else
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Value = CnObjStrDoOut1
                        FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmuOld).Value = CnObjStrDoOut1
                    End If

                    Select Case ObjStrID(ObjIntCount)
                        Case "101", "102", "104", "201", "202", "204"
                            If ObjBlnHanko = False Then
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Value = CnObjStrNon0
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptTypeOld).Value = CnObjStrNon0
                            Else
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Value = CnObjStrAri1
                                FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptTypeOld).Value = CnObjStrAri1
                            End If
                        Case Else
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Value = ""
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.RptTypeOld).Value = ""
                            ' Paper types without a seal option get a blank, locked cell, which
                            ' LeaveCell then steps over during Tab or Enter navigation.
                            FpSpread1.ActiveSheet.Cells(ObjIntRowCnt - 1, ObjSpd.RptType).Locked = True     'mod 2013/08/30
                    End Select

                    Select Case ObjStrID(ObjIntCount)
                        ' For these IDs, the top-string flag is forced to "not output" and locked,
                        ' regardless of PubBlnTopInfomation.
                        Case "42", "52", "61", "301", "311", "312", "401", "402", "403", "404"
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Value = CnObjStrNoOut0
                            FpSpread1.Sheets(0).Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmuOld).Value = CnObjStrNoOut0
                            FpSpread1.ActiveSheet.Cells(ObjIntRowCnt - 1, ObjSpd.TopStringUmu).Locked = True    'mod 2013/08/30
                    End Select
                End If
            Next
            'スプレッド設定 - 終了
        Catch ex As Exception
            Debug.Print(ex.Message.ToString)
        End Try

        ' The function always returns -1, and Load ignores the result.
        P_FormSetNew = -1
    End Function

    ''' <summary>
    ''' Writes all five INI keys for every grid row, whether or not the row was edited; the hidden
    ''' copy columns are not consulted. Each failed write adds a line naming the section, key and
    ''' value. Any failure leads to a single message and a False result; otherwise it returns True.
    ''' </summary>
    Private Function P_Update() As Boolean
        Dim ObjIntCount As Integer                          'ループ制御用
        Dim ObjStrReportType As String
        Dim ObjStrTopStringUmu As String
        Dim ObjStrKey As String
        Dim ObjStrPrinter As String                         'プリンター名称
        Dim ObjStrUp As String                              'Up(上)
        Dim ObjStrLeft As String                            'Left(左)
        Dim ObjStrNameErr As String

        P_Update = False

        'スプレッドの情報を参照、それをiniファイルに反映
        ObjStrNameErr = ""

        ' With zero rows the loop does nothing and the function returns True.
        For ObjIntCount = 0 To Me.FpSpread1.ActiveSheet.RowCount - 1

            ObjStrUp = Me.FpSpread1.ActiveSheet.Cells(ObjIntCount, ObjSpd.MargineUpper).Value
            ObjStrLeft = Me.FpSpread1.ActiveSheet.Cells(ObjIntCount, ObjSpd.MargineLeft).Value
            ObjStrPrinter = Me.FpSpread1.ActiveSheet.Cells(ObjIntCount, ObjSpd.DefaultPrinter).Value
            ' The section name is built from the hidden ID column, for example ID 202 gives
            ' "HAN-MARGINE-202", the same section the fill methods read from.
            ObjStrKey = ObjCnAppKeyHaed & Me.FpSpread1.ActiveSheet.Cells(ObjIntCount, ObjSpd.MargineID).Value
            ' Only the exact "not output" text maps to "0"; any other value, including an empty
            ' cell, is saved as "1".
            If Me.FpSpread1.ActiveSheet.Cells(ObjIntCount, ObjSpd.TopStringUmu).Value = CnObjStrNoOut0 Then
                ObjStrTopStringUmu = "0"
            Else
                ObjStrTopStringUmu = "1"
            End If

            ' Locked rows hold "" in RptType and so are written as "1". The fill methods read
            ' RPT_TYPE only for IDs 101, 102, 104, 201, 202 and 204.
            If Me.FpSpread1.ActiveSheet.Cells(ObjIntCount, ObjSpd.RptType).Value = CnObjStrNon0 Then
                ObjStrReportType = "0"
            Else
                ObjStrReportType = "1"
            End If

            '部品が生成した.iniファイルの読み込みから書き込みへ 2006/11/1
            If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjStrKey, ObjCnKeyUeYohaku, ObjStrUp) = False Then
                If ObjStrNameErr = "" Then
                    ' The first failure is recorded without "DAT" and later ones with it, each on
                    ' its own line, so the message lists every key that failed.
                    ObjStrNameErr = "設定失敗 " & ObjStrKey & "-UPPER=" & ObjStrUp
                Else
                    ObjStrNameErr = ObjStrNameErr & vbCrLf & "設定失敗 " & ObjStrKey & "-UPPER DAT=" & ObjStrUp
                End If
            End If
            If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjStrKey, ObjCnKeyUeHidari, ObjStrLeft) = False Then
                If ObjStrNameErr = "" Then
                    ObjStrNameErr = "設定失敗 " & ObjStrKey & "-LEFT=" & ObjStrLeft
                Else
                    ObjStrNameErr = ObjStrNameErr & vbCrLf & "設定失敗 " & ObjStrKey & "-LEFT DAT=" & ObjStrLeft
                End If
            End If

            If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjStrKey, ObjCnKeyPrinter, ObjStrPrinter) = False Then
                If ObjStrNameErr = "" Then
                    ObjStrNameErr = "設定失敗 " & ObjStrKey & "-PRINTER=" & ObjStrPrinter
                Else
                    ObjStrNameErr = ObjStrNameErr & vbCrLf & "設定失敗 " & ObjStrKey & "-PRINTER DAT=" & ObjStrPrinter
                End If
            End If

            If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjStrKey, ObjCnKeyTopStringUmu, ObjStrTopStringUmu) = False Then
                If ObjStrNameErr = "" Then
                    ObjStrNameErr = "設定失敗 " & ObjStrKey & "-TOP_STRING=" & ObjStrTopStringUmu
                Else
                    ObjStrNameErr = ObjStrNameErr & vbCrLf & "設定失敗 " & ObjStrKey & "-TOP_STRING DAT=" & ObjStrTopStringUmu
                End If
            End If

            If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "margine.ini", ObjStrKey, ObjCnKeyRptType, ObjStrReportType) = False Then
                If ObjStrNameErr = "" Then
                    ObjStrNameErr = "設定失敗 " & ObjStrKey & "-RPT_TYPE=" & ObjStrReportType
                Else
                    ObjStrNameErr = ObjStrNameErr & vbCrLf & "設定失敗 " & ObjStrKey & "-RPT_TYPE DAT=" & ObjStrReportType
                End If
            End If

        Next


        ' One message reports the INI path and all the failed keys; returning at this point leaves
        ' P_Update False, and FormClosing then shows its own save-failure message as well.
        If ObjStrNameErr <> "" Then
            ObjStrNameErr = "設定値の書込みに失敗しました。下記ファイルの書込み権限が無い可能性があります。" & vbCrLf & ComMjVariable.PubStrCurrentPath & "margine.ini" & vbCrLf & ObjStrNameErr
            Call ComMjMsgBox.S_MsgBox(ObjStrNameErr, "S", 1)
            Exit Function
        End If

        ' Reached only when every write for every row succeeded.
        P_Update = True

    End Function

End Class
