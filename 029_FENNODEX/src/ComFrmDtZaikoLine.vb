' Lists product master rows joined to their stock quantities in a FarPoint Spread grid, filtered
' by code, barcode, name text, two group combos, a stock range and a choice to include or exclude
' zero stock. Load chooses the master table from ComMjVariable.PubIntProductOfKind and opens the
' data database only if it is not already open. It then fills the combos and clears the filters
' while ObjBlnFirst holds off the radio handler. Every listing runs through the F1 branch of
' CmdFkey_Click: P_DataCheck, then S_SpdInit, then P_FormSet, which builds ObjStrSql. F9, F10 and
' F11 set ObjIntSortMode first, and the barcode Enter key and radio changes call the same branch.
' F8 hands ObjStrSql to the report form through PubStrArg0, F5 returns the active row's code in
' PubStrSelectIndex1 and closes, and closing closes the database only if this form opened it.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' Within this form, values come in from ComMjVariable.PubIntCtrl001 and PubIntProductOfKind and go
''' out through PubStrSelectIndex1 and PubStrArg0.
''' </summary>
Public Class ComFrmDtZaikoLine
#Region "定数宣言"
    '===============================================================================
    '   
    '   <<FarPoint Spread列挙>>
    '
    '===============================================================================
    Public Enum ObjSpd
        ''' <summary>
        ''' Members are the grid's column indexes. dummy at 0 is given width 0 and hidden, so data
        ''' starts at IdKey = 1. S_SpdInit loops over index ranges (0 to SortID - 1, and IdKey to
        ''' EndCol), so inserting or reordering members changes which columns get the text cell
        ''' type, the tab stop setting and each alignment.
        ''' </summary>
        dummy = 0

        IdKey    '1
        BarCode    '2
        Grp1
        Grp2
        HINMEI
        ZaikoNow
        ZaikoFuryoSu
        PRICE
        KazeiKbnNm
        TaxHoho
        HINMEI_KANA
        HINMEI_HIDE
        HINMEI_NOTE
        GENKA
        KazeiKbn
        SortID
        ''' <summary>
        ''' EndCol (17) is the last index. ColumnCount is EndCol + 1 = 18, and this column gets
        ''' width 0 and a blank value on every row.
        ''' </summary>
        EndCol
    End Enum
    '-------------------------------------------------------------------------------
#End Region

#Region "クラス内変数宣言"
    '===============================================================================
    '   
    '   <<クラス内Static変数>>
    '
    '===============================================================================
    Private ObjIntMinWidth As Integer
    ''' <summary>
    ''' ObjIntMinWidth and ObjIntMinHeigt hold the designed size, captured in Load before the saved
    ''' size is restored. Resize never lets the form shrink below them, and P_GetBeforeFormSizeData
    ''' receives them too. While both are still 0, before Load runs, the Resize clamp has no effect.
    ''' </summary>
    Private ObjIntMinHeigt As Integer
    ''' <summary>
    ''' Set at the start of Load and cleared as its very last step.
    ''' </summary>
    Private ObjBlnFirst As Boolean

    ''' <summary>
    ''' Copied from ComMjVariable.PubIntCtrl001 in Load. Values 1, 2 and 3 blank the F5 caption,
    ''' which turns selection off because CmdFkey_Click ignores blank-caption buttons, and change
    ''' the F12 caption.
    ''' </summary>
    Private ObjIntJobMode As Integer
    ''' <summary>
    ''' True only when Load had to open the data database itself. FormClosed closes it only in that
    ''' case, so a database already open under ComMjOLE.PubBlnOpenModeData stays open.
    ''' </summary>
    Private ObjblnMyDbOpen As Boolean
    ''' <summary>
    ''' Table name spliced into every clause P_FormSet writes: TblMfShohin when the product kind is
    ''' 4, and TblMfShohinHan otherwise.
    ''' </summary>
    Private ObjStrTargetMaster As String
    ''' <summary>
    ''' Either 4 or 2 after Load; it chooses the combo fill routine and the title suffix.
    ''' </summary>
    Private ObjIntTargetMode As Integer

    ''' <summary>
    ''' 9, 10 or 11, set by F9, F10 or F11 just before they run F1. P_FormSet orders by SortId first
    ''' for any value other than 10 or 11, so the default 9 set in Load gives that order.
    ''' </summary>
    Private ObjIntSortMode As Integer
    ''' <summary>
    ''' Holds the full SELECT from the most recent P_FormSet. F8 passes it to the report through
    ''' ComMjVariable.PubStrArg0, so the printout repeats the last listing rather than the current
    ''' filter fields. F8 refuses an empty grid, and rows only come from P_FormSet, so it is never
    ''' sent before a listing has run.
    ''' </summary>
    Private ObjStrSql As String


    ''' <summary>
    ''' Header renderers kept as fields. S_SpdInit makes new ones on every call, which happens at
    ''' Load and before every listing.
    ''' </summary>
    Dim gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer

    ''' <summary>
    ''' Border objects for the column header, row header and sheet corner, likewise rebuilt by each
    ''' S_SpdInit.
    ''' </summary>
    Dim lBorder1 As FarPoint.Win.LineBorder
    Dim lBorder2 As FarPoint.Win.LineBorder
    Dim lBorder3 As FarPoint.Win.LineBorder

#End Region

#Region " 画面終了処理(Activate → Load　→ Activate→ ... → [ Resize ] → ... → Deactivate → FormUnLoad → QueryUnload → Unload → Terminate)"
    '******************************************************************************
    '   機能:   終了する直前に発生するイベント（FormUnload）
    '   返り値: なし
    '
    '   機能説明
    '       画面のリソースを解放する。
    '
    '   備考
    '       なし
    '******************************************************************************
    Private Sub ComFrmDtZaikoLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '------------------------------------
        'オープンされているデータベースを閉じる
        '------------------------------------
        If ObjblnMyDbOpen = True Then
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' S_JetMdbCloseDataMdb runs only when this form opened the database, with the wait
            ' cursor shown meanwhile.
            Call ComMjOLE.S_JetMdbCloseDataMdb()
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
        '-----------------------------------
        'フォームの位置・大きさを記録
        '-----------------------------------
        Call ComMjForm.P_PutFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)
        ' The size is saved under the same key Load reads (title, title and form name joined by
        ' hyphens), and before Dispose, since the save reads Height and Width. Changing the key in
        ' only one place loses the saved size.
        Me.Dispose()

    End Sub
#End Region

#Region "キー処理（フォーカスが［フォーム、オプションボタンコントロール］にある場合）"
    '******************************************************************************
    '   機能:   キーダウン時のイベント
    '   返り値: なし
    '
    '   機能説明
    '       キーを押し下げるたびに発生する。
    '       フォームのファンクションキー処理
    '
    '   備考
    '       キー・プレビューがTrueの場合、フォームでイベントが最初に発生する
    '******************************************************************************
    Private Sub ComFrmDtZaikoLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCode As Short
        Dim intShift As Short
        Dim intModifier As Short
        '-----------------------------------
        intKeyCode = e.KeyCode
        ' Keys modifier flags sit above the low 16 bits, so integer division by &H10000 leaves
        ' only them. Plain F1 (&H70) gives 0, Shift+F1 gives 1 and Ctrl+F1 (&H20070) gives 2. Any
        ' nonzero result skips all handling below.
        intModifier = e.KeyData \ &H10000
        ' intShift is 1 only when Control alone is held. The intModifier test already covers every
        ' modifier, so both must be 0 to go on.
        If e.Modifiers = Keys.Control Then
            intShift = 1
        Else
            intShift = 0
        End If
        '-----------------------------------
        If intShift = 0 AndAlso intModifier = 0 Then         '修飾キーが押されているときは処理しない
            Select Case intKeyCode
                ' Enter does no work here. Text boxes, combos and radio buttons either move on or
                ' run F1 in S_EnterKeyToNextControl instead.
                Case System.Windows.Forms.Keys.Enter         'Enterキー
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then Return
                    If Me.ActiveControl.Name <> FpSpread1.Name Then Return
                ' Each function key runs its button's click handler only while the button is
                ' enabled, passing the KeyEventArgs as the event argument. The click handler still
                ' ignores buttons with a blank caption.
                Case System.Windows.Forms.Keys.F1
                    If CmdFkey1.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey1, e)
                    End If
                Case System.Windows.Forms.Keys.F2
                    If CmdFkey2.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey2, e)
                    End If
                Case System.Windows.Forms.Keys.F3
                    If CmdFkey3.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey3, e)
                    End If
                Case System.Windows.Forms.Keys.F4
                    If CmdFkey4.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey4, e)
                    End If
                Case System.Windows.Forms.Keys.F5
                    If CmdFkey5.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey5, e)
                    End If
                Case System.Windows.Forms.Keys.F6
                    If CmdFkey6.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey6, e)
                    End If
                Case System.Windows.Forms.Keys.F7
                    If CmdFkey7.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey7, e)
                    End If
                Case System.Windows.Forms.Keys.F8
                    If CmdFkey8.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey8, e)
                    End If
                Case System.Windows.Forms.Keys.F9
                    If CmdFkey9.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey9, e)
                    End If
                Case System.Windows.Forms.Keys.F10
                    If CmdFkey10.Enabled = True Then
                        ' F10 goes straight to S_CmdF10KeyRun, the same routine ProcessCmdKey
                        ' calls. That routine repeats the enabled, visible and caption checks.
                        Call S_CmdF10KeyRun()
                    End If
                Case System.Windows.Forms.Keys.F11
                    If CmdFkey11.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey11, e)
                    End If
                Case System.Windows.Forms.Keys.F12
                    If CmdFkey12.Enabled = True Then
                        Call CmdFkey_Click(CmdFkey12, e)
                    End If
            End Select
        End If
    End Sub
#End Region

#Region "フォームロード処理（Activate → [ Load ] → Activate)"
    '******************************************************************************
    '   機能: フォーム・ロード時のイベント      
    '   返り値: なし
    '
    '   機能説明
    '       フォームロード時に処理する
    '
    '   備考
    '       起動時の初期設定を行う
    '       フォームが最初に表示されるときに発生する
    '******************************************************************************
    Private Sub ComFrmDtZaikoLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim IntLoopCnt As Short
        Dim strMsg As String
        Dim strButtons As String
        Dim intDefaultButton As Integer

        Dim CmdButton(11) As System.Windows.Forms.Button
        Dim intCnt As Integer

        ' Set before anything that can raise CheckedChanged.
        ObjBlnFirst = True

        Me.KeyPreview = True                'Trueにすると最初にフォームでキーイベントをキャッチする

        Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen

        ' Captured from the designed size before the saved size is applied, so these become the
        ' floor that the Resize handler enforces.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeigt = Me.Height

        'フォームの位置・大きさを設定
        On Error Resume Next

        ' When P_GetBeforeFormSizeData returns False, the form opens maximized. Errors from
        ' reading the size file or from centering are skipped under On Error Resume Next. On Error
        ' GoTo 0 right after restores normal error raising for the database open below.
        If ComMjForm.P_GetBeforeFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If

        Call ComMjForm.S_MoveFormCenter(Me)
        On Error GoTo 0

        'ファンクションボタン初期化
        CmdButton(0) = CmdFkey1
        CmdButton(1) = CmdFkey2
        CmdButton(2) = CmdFkey3
        CmdButton(3) = CmdFkey4
        CmdButton(4) = CmdFkey5
        CmdButton(5) = CmdFkey6
        CmdButton(6) = CmdFkey7
        CmdButton(7) = CmdFkey8
        CmdButton(8) = CmdFkey9
        CmdButton(9) = CmdFkey10
        CmdButton(10) = CmdFkey11
        CmdButton(11) = CmdFkey12

        '*********************************************
        For IntLoopCnt = 0 To CmdButton.Length - 1
            ' Every caption is blanked first, and only F1, F5, F8, F9, F10, F11 and F12 get one
            ' back. CmdFkey_Click ignores a blank caption, so F2, F3, F4, F6 and F7 do nothing.
            CmdButton(IntLoopCnt).Text = ""
            CmdButton(IntLoopCnt).TabStop = False
        Next
        '********************************************************************
        'ファンクションキーのセット
        '********************************************************************
        CmdFkey1.Text = "F1:表示"              ' (F1)
        CmdFkey5.Text = "F5:選択"            ' (F5)
        CmdFkey8.Text = "F8:印刷"
        CmdFkey9.Text = "F9:並び1"              ' (F9)
        CmdFkey10.Text = "F10:並び2"
        CmdFkey11.Text = "F11:並び3"            '(F11)

        CmdFkey12.Text = "F12:終了"           ' (F12)

        ' These tooltip texts double as the sort description: P_FormSet copies the matching one
        ' into lblSortInfo, so editing a tooltip changes that label too.
        Me.ToolTip1.SetToolTip(CmdFkey9, "F9:並び1 一覧表示の並び 品名 CD の昇順")
        Me.ToolTip1.SetToolTip(CmdFkey10, "F10:並び2 分類1 分類2 品名 CD の昇順")
        Me.ToolTip1.SetToolTip(CmdFkey11, "F11:並び3 品名 分類1 分類2 CD の昇順")

        ' Default order, used until F10 or F11 is pressed.
        ObjIntSortMode = 9
        Me.lblSortInfo.Text = ""

        ObjIntJobMode = ComMjVariable.PubIntCtrl001
        ' Job modes 1, 2 and 3 blank the F5 caption, which turns selection off, and change the F12
        ' caption. Any other value keeps both.
        Select Case ObjIntJobMode
            Case 1, 2, 3
                CmdFkey5.Text = ""              ' (F5)
                CmdFkey12.Text = "F12:戻る"         '＜＜＜＜＜2016/02/16 カスタマイズ
        End Select

        '***在庫連動区分より **********************************
        Select Case Trim(ComMjVariable.PubIntProductOfKind & Space$(1))
            ' The kind is turned into text by appending a space and trimming, so 4 becomes "4 "
            ' and then "4". Kind 4 uses TblMfShohin and kind 2 uses TblMfShohinHan, and each keeps
            ' the kind as the mode. Any other value, including empty, falls back to TblMfShohinHan
            ' with the mode forced to 2.
            Case "4"
                ObjStrTargetMaster = "TblMfShohin"
                ObjIntTargetMode = ComMjVariable.PubIntProductOfKind
            Case "2"
                ObjStrTargetMaster = "TblMfShohinHan"
                ObjIntTargetMode = ComMjVariable.PubIntProductOfKind
            Case Else
                ObjStrTargetMaster = "TblMfShohinHan"
                ObjIntTargetMode = 2
        End Select

        ' The caption is built from the version text, the fixed list name and a suffix that
        ' depends only on whether ObjIntTargetMode is 4.
        Me.Text = MjComFileCtrl.P_GetVersion(0)
        Me.Text = Me.Text & " 販売品マスタ在庫一覧"
        Select Case ObjIntTargetMode
            Case 4
                Me.Text = Me.Text & " (CP8DB)"
            Case Else
                Me.Text = Me.Text & " (HHK)"
        End Select
        '*********************************************
        Me.lblInfo.Text = ""

        ' Tab indexes are assigned in screen order, from 0 (txtSelIndex1) to 12 (CmbGrp2).
        ' S_EnterKeyToNextControl moves by this order, so a new input control needs a slot here.
        intCnt = 0
        Me.txtSelIndex1.TabIndex = intCnt : intCnt = intCnt + 1
        Me.txtSelIndex2.TabIndex = intCnt : intCnt = intCnt + 1

        Me.txtSelString1.TabIndex = intCnt : intCnt = intCnt + 1
        Me.txtSelString2.TabIndex = intCnt : intCnt = intCnt + 1
        Me.txtSelString3.TabIndex = intCnt : intCnt = intCnt + 1

        Me.txtBarCode.TabIndex = intCnt : intCnt = intCnt + 1

        Me.txtZaikoNow1.TabIndex = intCnt : intCnt = intCnt + 1
        Me.txtZaikoNow2.TabIndex = intCnt : intCnt = intCnt + 1

        Me.GroupBox1.TabIndex = intCnt : intCnt = intCnt + 1
        Me.RadioButton1.TabIndex = intCnt : intCnt = intCnt + 1
        Me.RadioButton2.TabIndex = intCnt : intCnt = intCnt + 1

        Me.CmbGrp1.TabIndex = intCnt : intCnt = intCnt + 1
        Me.CmbGrp2.TabIndex = intCnt

        'データベースOPEN
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' When PubBlnOpenModeData is True, the database is already open, and this form neither
        ' opens it nor later closes it.
        ObjblnMyDbOpen = False
        If ComMjOLE.PubBlnOpenModeData = False Then
            '   オープンモードのデータベースでオープンされていない場合
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                strMsg = "データベースOPENエラー"
                strButtons = "S"
                intDefaultButton = 1
                Call ComMjMsgBox.S_MsgBox(strMsg, strButtons, intDefaultButton)
                Cursor.Current = System.Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ObjblnMyDbOpen = True
        End If
        Cursor.Current = System.Windows.Forms.Cursors.Default
        '*********************************************
        'コンボボックス初期化
        Select Case ObjIntTargetMode
            ' Mode 4 fills both combos from S_SetComboBox_TblMfGrp; any other mode uses
            ' S_SetComboBox_TblMfCarEtc as drop-down lists. S_FormClear then selects index 0 in
            ' each, which needs at least one item, and P_FormSet treats index 0 as no group
            ' filter.
            Case 4
                Call ComMjComboBox.S_SetComboBox_TblMfGrp(Me.CmbGrp1, 1, 1, 0)
                Call ComMjComboBox.S_SetComboBox_TblMfGrp(Me.CmbGrp2, 2, 1, 0)
            Case Else
                Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(Me.CmbGrp1, 200, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDownList)
                Call ComMjComboBox.S_SetComboBox_TblMfCarEtc(Me.CmbGrp2, 201, 5, 0, 0, System.Windows.Forms.ComboBoxStyle.DropDownList)
        End Select

        ' Setting RadioButton2 inside S_FormClear raises CheckedChanged while ObjBlnFirst is still
        ' True, so no listing runs from here. S_SpdInit on the next line sets the row
        ' count to 0.
        Call S_FormClear()
        Call S_SpdInit()

        ObjBlnFirst = False

    End Sub
#End Region

#Region "フォームのサイズが変更された時の処理（Activate → Load　→ Activate→ [ Resize ] → ...)"
    '******************************************************************************
    '   機能:   フォームのサイズが変更された時点で
    '           ウィンドウの状態が（最大ｻｲｽﾞ,最小化,元のｻｲｽﾞ）を問わず挿入時のイベント
    '   返り値: なし
    '
    '   機能説明
    '       サイズが変更された時に発生する
    '       フォームのサイズを変更する場合にコントロールを移動したり
    '       サイズを変更したりする場合に有用である
    '
    '   備考
    '       なし
    '******************************************************************************
    Private Sub ComFrmDtZaikoLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '-----------------------------------
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        ' Width and height are clamped separately to the Load-time floor. Setting them inside
        ' Resize raises Resize again, which then passes the check.
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt
        '-----------------------------
        FpSpread1.Height = Me.Height - 185
        ' The grid keeps fixed margins. An 800 by 600 form gives a 770 by 415 grid, with Panel1 at
        ' Top 520 and 786 wide holding the function keys.
        FpSpread1.Width = Me.Width - 30
        '------------------------------
        Me.Panel1.Height = 33
        Me.Panel1.Left = 2
        Me.Panel1.Width = Me.Width - 14
        Me.Panel1.Top = Me.Height - 80

        Dim objButton() As System.Windows.Forms.Button
        Dim intbtn As Integer

        Dim intPanelWidth As Integer

        Dim CmdButton(11) As System.Windows.Forms.Button

        '**********************************************************************
        'ファンクションキーの初期化
        '**********************************************************************
        'フォームに配置されているファンクションキーボタンを指定する
        CmdButton(0) = CmdFkey1
        CmdButton(1) = CmdFkey2
        CmdButton(2) = CmdFkey3
        CmdButton(3) = CmdFkey4
        CmdButton(4) = CmdFkey5
        CmdButton(5) = CmdFkey6
        CmdButton(6) = CmdFkey7
        CmdButton(7) = CmdFkey8
        CmdButton(8) = CmdFkey9
        CmdButton(9) = CmdFkey10
        CmdButton(10) = CmdFkey11
        CmdButton(11) = CmdFkey12

        objButton = CmdButton

        ' The panel width minus 65 is split over 12 buttons, leaving room for a 5-pixel left
        ' margin and eleven 5-pixel gaps. For a 786-wide panel, (786 - 65) / 12 = 60.08, truncated
        ' to 60. Buttons then start at 5, 70 and 135, and the twelfth starts at 720 and ends at
        ' 780.
        intPanelWidth = CInt(Int((Me.Panel1.Width - 65) / 12))

        'ボタンサイズ初期化
        objButton(0).Left = 5
        objButton(0).Top = 5
        '****************************************
        objButton(0).Width = intPanelWidth
        objButton(0).Height = 20
        objButton(0).TabStop = False

        'ボタン位置初期化
        For intbtn = 0 To objButton.Length - 2
            ' Each button copies its size and top from the one before and sits 5 pixels to its
            ' right, so only button 0 sets the dimensions.
            objButton(intbtn + 1).Left = objButton(intbtn).Left + objButton(intbtn).Width + 5
            objButton(intbtn + 1).Top = objButton(intbtn).Top
            objButton(intbtn + 1).Width = objButton(intbtn).Width
            objButton(intbtn + 1).Height = objButton(intbtn).Height
        Next

    End Sub
#End Region

#Region "コマンドボタンのClickイベント"
    '******************************************************************************
    '   機能:   Fキーのクリック時イベント      
    '   返り値: なし　　
    '
    '   機能説明
    '       クリックされた際の処理
    '
    '   備考
    '******************************************************************************
    'ID          : CmdFkey
    'パラメータ  : Index As Integer     Index/1オリジン　idx/0オリジン
    'End ID
    '******************************************************************************
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal EventArgsCmdFkey_Click As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, _
        CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click
        ' Disabled or blank-caption buttons are ignored, and because the test uses Or, both sides
        ' are always evaluated. For CmdFkey10 alone, this path sends an Escape keystroke to the
        ' active application, with any SendKeys error skipped.
        If CType(sender, Button).Enabled = False Or Trim(CType(sender, Button).Text & "") = "" Then
            If CType(sender, Button).Name = Me.CmdFkey10.Name Then
                '＜＜＜＜＜2016/02/16 カスタマイズ
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0
                '＞＞＞＞＞2016/02/16 カスタマイズ
            End If

            Exit Sub
        End If

        Select Case CType(sender, Button).Name
            Case CmdFkey1.Name
                'F1 表示
                If P_DataCheck() = False Then
                    Exit Sub
                End If
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' The grid is cleared and laid out again before every query, so a failed or empty
                ' query leaves an empty grid rather than the previous rows.
                Call S_SpdInit()

                ' A zero count brings up the info message. Otherwise focus is sent to the grid,
                ' which FpSpread1_GotFocus passes on to CmbGrp1.
                If P_FormSet() = 0 Then
                    Dim strInfoMessage As String = "対象データは０件です。"
                    Call ComMjMsgBox.S_MsgBox(strInfoMessage, "I", 1)
                Else
                    Me.FpSpread1.Focus()
                End If

                Cursor.Current = System.Windows.Forms.Cursors.Default
            Case CmdFkey5.Name
                'F5 選択
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Return
                If FpSpread1.ActiveSheet.ActiveRowIndex < 0 Then GoTo BtnExit
                ' S_Selected receives the active row index, already checked to be 0 or more.
                Call S_Selected(Me.FpSpread1.ActiveSheet.ActiveRowIndex)
            Case CmdFkey8.Name
                'F8 印刷
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Return
                ' ObjStrSql, not the filter fields, decides what prints. The report form opens
                ' modal over this form, and PubStrArg0 is the only value handed over here.
                ComMjVariable.PubStrArg0 = ObjStrSql
                ComRptDtZaikoLineForm.ShowDialog(Me)
            ' F9 and F11 set the sort mode and rerun the whole F1 branch, including validation.
            ' F10 does the same through S_CmdF10KeyRun.
            Case CmdFkey9.Name
                '3)F9 並び1
                ObjIntSortMode = 9
                Call CmdFkey_Click(CmdFkey1, EventArgsCmdFkey_Click)
            Case CmdFkey10.Name
                '4)F10 並び2
                Call S_CmdF10KeyRun()

            Case CmdFkey11.Name
                '5)F11 並び3
                ObjIntSortMode = 11
                Call CmdFkey_Click(CmdFkey1, EventArgsCmdFkey_Click)
            Case CmdFkey10.Name
                '＜＜＜＜＜2016/02/16 カスタマイズ
                On Error Resume Next
                System.Windows.Forms.SendKeys.Send("{ESC}")
                On Error GoTo 0
                '＞＞＞＞＞2016/02/16 カスタマイズ
            Case CmdFkey12.Name
                ' Close raises FormClosed, which closes the database if this form opened it and
                ' saves the size.
                Me.Close()
            Case Else

        End Select
    
' Target of the F5 early exit when there is no active row.
BtnExit:

    End Sub

#End Region

#Region "フォームコントロールニア･フォーカス処理"
    ''' <summary>
    ''' Selecting all on entry lets typed or scanned input replace the old value. The sender is
    ''' assigned to a TextBox variable, so this handler must only be wired to text boxes.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                           Handles txtSelIndex1.Enter, txtSelIndex2.Enter _
                                 , txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter _
                                 , txtZaikoNow1.Enter, txtZaikoNow2.Enter _
                                 , txtBarCode.Enter
        Dim objText As System.Windows.Forms.TextBox

        objText = sender
        With objText
            .SelectAll()
        End With

    End Sub

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                           Handles txtSelIndex1.KeyPress, txtSelIndex2.KeyPress _
                                 , txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress _
                                 , txtZaikoNow1.KeyPress, txtZaikoNow2.KeyPress _
                                 , txtBarCode.KeyPress _
                                 , CmbGrp1.KeyPress, CmbGrp2.KeyPress _
                                 , RadioButton1.KeyPress, RadioButton2.KeyPress
        ' Only Enter (character 13) is handled. sender.GetType.Name must be exactly "TextBox" for
        ' the barcode case; every other control goes to the next tab stop.
        If e.KeyChar = Chr(13) Then
            Select Case sender.GetType.Name
                Case "TextBox"
                    Select Case CType(sender, TextBox).Name
                        ' A non-empty barcode runs F1 at once and puts focus and selection back in
                        ' the barcode box, so a scanner that ends with Enter can list one item
                        ' after another. An empty barcode box moves on like the other fields. If
                        ' F1 is disabled, the Enter key is left unhandled.
                        Case Me.txtBarCode.Name
                            If Trim(Me.txtBarCode.Text & "") <> "" Then
                                If Me.CmdFkey1.Enabled = True Then
                                    Call CmdFkey_Click(CmdFkey1, e)
                                    Me.txtBarCode.Focus()
                                    Me.txtBarCode.SelectAll()
                                    Exit Sub
                                End If
                            Else
                                ' SelectNextControl moves forward through tab stops, into nested
                                ' containers, and wraps from the last back to the first. Setting
                                ' Handled keeps the Enter character from reaching the control.
                                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
                                e.Handled = True
                            End If
                        Case Else
                            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
                            e.Handled = True
                    End Select

                Case Else
                    Me.SelectNextControl(CType(sender, Control), True, True, True, True)
                    e.Handled = True
            End Select
        End If
    End Sub

#End Region

#Region "フォームコントロールイベント処理"
    '****************************************************************************
    '*    機能：フォーカス移動時のＩＭＥモード制御 
    '*    備考：
    '****************************************************************************
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                           Handles txtSelIndex1.GotFocus, txtSelIndex2.GotFocus _
                                 , txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus _
                                 , txtZaikoNow1.GotFocus, txtZaikoNow2.GotFocus _
                                 , txtBarCode.GotFocus
        Dim ObjText As System.Windows.Forms.TextBox

        ' The name-search boxes turn on Hiragana input. The code, barcode and stock boxes get
        ' Disable, so entry there goes in directly.
        Select Case sender.GetType.Name
            Case "ComboBox"
            Case "TextBox"
                ObjText = CType(sender, TextBox)
                Select Case CType(sender, TextBox).Name
                    Case Me.txtSelString1.Name, Me.txtSelString2.Name, Me.txtSelString3.Name
                        ObjText.ImeMode = Windows.Forms.ImeMode.Hiragana
                    Case Else
                        ObjText.ImeMode = Windows.Forms.ImeMode.Disable
                End Select
        End Select
    End Sub

#End Region

#Region "ファンクションキーＦ１０キー処理"
    '****************************************************************************
    '*    機能：可変のファンクションキーの実処理
    '*    返値：
    '*    備考：
    '****************************************************************************
    Private Sub S_CmdF10KeyRun()
        ' Same guard as the click handler, plus Visible; Or evaluates all three conditions.
        If Me.CmdFkey10.Enabled = False Or Me.CmdFkey10.Visible = False Or Trim(Me.CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If

        ' Sets order 10, then runs the F1 branch. That branch reads no event arguments, so Nothing
        ' is passed.
        ObjIntSortMode = 10

        Call CmdFkey_Click(CmdFkey1, Nothing)
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Only plain F10 is matched. Returning True marks it handled, so the form's default F10
        ' processing is skipped, while Shift+F10 and all other keys go to the base class.
        If keyData = System.Windows.Forms.Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function

#End Region

#Region " Spread 初期設定処理 "
    '******************************************************************************
    '   機能:   Spread初期化処理
    '   返り値: なし
    '
    '   機能説明
    '       Spreadを初期状態にする
    '
    '   備考
    '******************************************************************************
    Private Sub S_SpdInit()

        Dim objStyle As New FarPoint.Win.Spread.StyleInfo
        Dim ctx As Integer

        ' ColumnCount becomes 18 and RowCount 0. Dropping all rows here is how every listing
        ' starts clean.
        FpSpread1.ActiveSheet.ColumnCount = ObjSpd.EndCol + 1
        FpSpread1.ActiveSheet.RowCount = 0
        '   幅設定
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.dummy, 0)               '           隠し項目
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKey, 50)               '1          ＩＤ
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BarCode, 50)             '2          ＢＡＲＣＯＤＥ
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp1, 100)               '3          分類１
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp2, 100)               '4          分類２
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI, 200)              '5          品名
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZaikoNow, 100)             '6          在庫（件数）
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZaikoFuryoSu, 100)        '7          不良在庫（件数）

        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.PRICE, 80)              '8          単価
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbnNm, 80)             '9          消費税
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TaxHoho, 50)             '10         税区
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_KANA, 100)             '11         カナ
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_HIDE, 100)             '12         社内向名称
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_NOTE, 100)             '13         備考
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.GENKA, 100)              '14         原価
        ' KazeiKbn holds the raw code at width 0, while KazeiKbnNm shows its converted name.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbn, 0)             '15         課税区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SortID, 70)             'ソート

        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.EndCol, 0)               '終了項目
        '   行の背景色
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan

        ' AutoText Blank stops automatic letters or numbers in the header, so only the captions
        ' set below show. The frozen count below is HINMEI + 1 = 6, which keeps columns 0 to 5,
        ' through the item name, in place when scrolling sideways.
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        '   列固定
        FpSpread1.ActiveSheet.FrozenColumnCount = ObjSpd.HINMEI + 1

        '   項目名設定
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.IdKey).Text = "CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.BarCode).Text = "B Code"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Grp1).Text = "分類1"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.Grp2).Text = "分類2"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI).Text = "品名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ZaikoNow).Text = "現在庫"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.ZaikoFuryoSu).Text = "不良在庫"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.PRICE).Text = "単価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KazeiKbnNm).Text = "消費税"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.TaxHoho).Text = "税区"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI_KANA).Text = "カナ"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI_HIDE).Text = "社内向名称"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.HINMEI_NOTE).Text = "備考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.GENKA).Text = "原価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.KazeiKbn).Text = "K"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.SortID).Text = "並び"
        FpSpread1.ActiveSheet.ColumnHeader.Cells(0, ObjSpd.EndCol).Text = ""
        '****************************************************
        ' 'スタイル設定
        Dim nstData As New FarPoint.Win.Spread.NamedStyle("StyleData")
        ' A named style with a 9-point font, inheriting DataAreaDefault, becomes the parent of the
        ' sheet's default style.
        nstData.Font = New Font("ＭＳ Ｐゴシック", 9)
        nstData.Parent = "DataAreaDefault"

        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(nstData)

        '   ページ内列固定時の問題☆☆☆☆☆☆☆☆☆☆
        objStyle = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        ' The same 9-point regular font is then written through the style info at row -1, column
        ' 0.
        objStyle.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, objStyle)

        'テキストセルの設定
        Dim TextType As New FarPoint.Win.Spread.CellType.TextCellType
        ' One read-only, single-line text cell type is shared by columns 0 to 15 (dummy through
        ' KazeiKbn). SortID and EndCol keep the sheet default.
        TextType.Multiline = False
        TextType.WordWrap = False
        TextType.ReadOnly = True
        For ctx = 0 To ObjSpd.SortID - 1
            FpSpread1.ActiveSheet.Columns(ctx).CellType = TextType
        Next ctx
        ' For columns IdKey through EndCol, numbers and the sort order are right-aligned, the tax
        ' columns are centred and the rest are left-aligned.
        For ctx = ObjSpd.IdKey To ObjSpd.EndCol
            Select Case ctx
                Case ObjSpd.IdKey, ObjSpd.ZaikoNow, ObjSpd.ZaikoFuryoSu, ObjSpd.PRICE, ObjSpd.GENKA, ObjSpd.SortID
                    FpSpread1.ActiveSheet.Columns(ctx).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                Case ObjSpd.KazeiKbnNm, ObjSpd.TaxHoho, ObjSpd.KazeiKbn
                    FpSpread1.ActiveSheet.Columns(ctx).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(ctx).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            End Select
        Next ctx

        '2015.04.20
        FpSpread1.ActiveSheet.Columns(ObjSpd.dummy).Visible = False
        '****************************************'****************************************
        'Spread1 Propertyの設定

        '2013.05.23
        Me.gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Vertical)
        ' The column header row gets a vertical gradient, and the row header and sheet corner get
        ' horizontal ones, each with a silver one-pixel border.
        Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1

        'ColumnHeader
        Me.lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        Me.FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1
        '****************************************
        'RowHeader
        Me.gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2

        Me.lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        Me.FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2
        '****************************************
        'SheetConerCell 
        Me.gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), Drawing2D.LinearGradientMode.Horizontal)
        Me.FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3

        Me.lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        Me.FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        'ﾍｯﾀﾞｰ文字色設定
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        '左上コーナーのグリッド線設定
        Me.FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        '2013.05.23

        FpSpread1.BorderStyle = BorderStyle.Fixed3D
        ' Users can widen columns but cannot resize rows.
        CType(Me.FpSpread1.ActiveSheet.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        CType(FpSpread1.ActiveSheet.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False

        '選択方法　０：セル選択
        FpSpread1.ActiveSheet.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single  '  アクティブセルを１つ表示選択
        '選択セルの表示方法　０：ビジュアルスタイルの色　１：ハイコントラストの色
        FpSpread1.ActiveSheet.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors  '選択セルの表示色をコントロールのプロパティから取得する
        ' Columns 0 to 15 lose their tab stop.
        For ctx = 0 To ObjSpd.SortID - 1
            FpSpread1.ActiveSheet.Columns(ctx).TabStop = False
        Next ctx
    End Sub
#End Region

#Region "データチェック処理"
    '******************************************************************************
    '   機能:   P_DataCheck       
    '   返り値: TRUE    データOK
    '           FALSE   データNG
    '   機能説明
    '       実行前に画面のデータチェックを行う
    '
    '   備考
    '******************************************************************************
    Private Function P_DataCheck() As Boolean

        'INTEGER型ではデータ範囲のチェック必須

        With Me.txtSelIndex1
            ' Appending a space before Trim turns an unset Text into an empty string. Each of the
            ' four numeric fields goes through the same clean, check and truncate steps.
            .Text = Trim(.Text + Space(1))
        End With

        ' An empty field means no filter and passes.
        If Me.txtSelIndex1.Text <> "" Then
            If IsNumeric(Me.txtSelIndex1.Text + Space(1)) = False Then
                Call ComMjMsgBox.S_MsgBox("データNoは数値を設定して下さい。", "S", 1)
                Me.txtSelIndex1.Focus()
                ' Exit Function leaves the default False, so any failure returns False after focus
                ' moves to the bad field.
                Exit Function
            ElseIf CDbl(Me.txtSelIndex1.Text) > 1000000000.0 Then
                Call ComMjMsgBox.S_MsgBox("入力値が大きすぎます。", "S", 1)
                Me.txtSelIndex1.Focus()
                Exit Function
            End If
            ' Fix then CInt truncates toward zero and writes the result back, so 12.7 becomes 12
            ' and -3.5 becomes -3. P_FormSet therefore gets whole numbers.
            Me.txtSelIndex1.Text = CInt(Fix(Me.txtSelIndex1.Text))
        End If


        With Me.txtSelIndex2
            .Text = Trim(.Text + Space(1))
        End With

        If Me.txtSelIndex2.Text <> "" Then
            If IsNumeric(Me.txtSelIndex2.Text + Space(1)) = False Then
                Call ComMjMsgBox.S_MsgBox("データNoは数値を設定して下さい。", "S", 1)
                Me.txtSelIndex2.Focus()
                Exit Function
            ElseIf CDbl(Me.txtSelIndex2.Text) > 1000000000.0 Then
                Call ComMjMsgBox.S_MsgBox("入力値が大きすぎます。", "S", 1)
                Me.txtSelIndex2.Focus()
                Exit Function
            End If
            Me.txtSelIndex2.Text = CInt(Fix(Me.txtSelIndex2.Text))
        End If

        With Me.txtZaikoNow1
            .Text = Trim(.Text + Space(1))
        End With

        If Me.txtZaikoNow1.Text <> "" Then
            If IsNumeric(Me.txtZaikoNow1.Text + Space(1)) = False Then
                Call ComMjMsgBox.S_MsgBox("データNoは数値を設定して下さい。", "S", 1)
                Me.txtZaikoNow1.Focus()
                Exit Function
            ElseIf CDbl(Me.txtZaikoNow1.Text) > 1000000000.0 Then
                Call ComMjMsgBox.S_MsgBox("入力値が大きすぎます。", "S", 1)
                Me.txtZaikoNow1.Focus()
                Exit Function
            End If
            ' Stock bounds are truncated to whole numbers as well, so 2.9 becomes 2, even where
            ' stock is shown with decimals.
            Me.txtZaikoNow1.Text = CInt(Fix(Me.txtZaikoNow1.Text))
        End If

        With Me.txtZaikoNow2
            .Text = Trim(.Text + Space(1))
        End With
        If Me.txtZaikoNow2.Text <> "" Then
            If IsNumeric(Me.txtZaikoNow2.Text + Space(1)) = False Then
                Call ComMjMsgBox.S_MsgBox("データNoは数値を設定して下さい。", "S", 1)
                Me.txtZaikoNow2.Focus()
                Exit Function
            ElseIf CDbl(Me.txtZaikoNow2.Text) > 1000000000.0 Then
                Call ComMjMsgBox.S_MsgBox("入力値が大きすぎます。", "S", 1)
                Me.txtZaikoNow2.Focus()
                Exit Function
            End If
            Me.txtZaikoNow2.Text = CInt(Fix(Me.txtZaikoNow2.Text))
        End If

        ' Reached only when all four fields have passed.
        P_DataCheck = True

    End Function
#End Region

#Region " 表示処理"
    '******************************************************************************
    '   機能:   P_FormSet       
    '   返り値: 件数
    '
    '   機能説明
    '       指定されたデータをSpreadに設定する
    '
    '   備考
    '******************************************************************************
    Private Function P_FormSet() As Integer
        Dim cmd As OleDbCommand
        Dim dtr As OleDbDataReader
        Dim intCount As Integer
        Dim sSQL As String
        Dim sSQL1 As String
        Dim sSQL2 As String

        P_FormSet = 0

        'データの取得
        sSQL = "SELECT "

        ' Every master column comes through master.*, including PRICE, GENKA, KazeiKbn, TaxHoho,
        ' SortId and MAX_SHOSU, which are read below, so the chosen table must have them. The
        ' stock fields BlanchNo, SokoNo and DeleteFlg are renamed with a Z suffix.
        sSQL = sSQL & ObjStrTargetMaster & ".*, "
        sSQL = sSQL & "TblDtZaiko.CategoryId, "
        sSQL = sSQL & "TblDtZaiko.BlanchNo as BlanchNoZ, "
        sSQL = sSQL & "TblDtZaiko.SokoNo as SokoNoZ, "
        sSQL = sSQL & "TblDtZaiko.ZaikoNow, "
        sSQL = sSQL & "TblDtZaiko.ZaikoFuryoSu, "
        sSQL = sSQL & "TblDtZaiko.DeleteFlg as DeleteFlgZ "

        ' The LEFT JOIN keeps master rows that have no TblDtZaiko row; their stock columns come
        ' back null.
        sSQL1 = "FROM " & ObjStrTargetMaster & " "

        sSQL1 = sSQL1 & "LEFT JOIN TblDtZaiko ON "
        sSQL1 = sSQL1 & ObjStrTargetMaster & ".IdKey = TblDtZaiko.IdKey "

        sSQL2 = "ORDER BY "

        ' There are three orders, each ending on IdKey. Mode 10 sorts by groups then name, mode 11
        ' by name then groups, and any other value by SortId, name, kana, then groups. The
        ' matching tooltip is shown in lblSortInfo.
        Select Case ObjIntSortMode
            Case 10
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".Grp1, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".Grp2,"
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".HINMEI, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".IdKey;"
                Me.lblSortInfo.Text = "並び：" & ToolTip1.GetToolTip(CmdFkey10)
            Case 11
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".HINMEI, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".Grp1, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".Grp2,"
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".IdKey;"
                Me.lblSortInfo.Text = "並び：" & ToolTip1.GetToolTip(CmdFkey11)
            Case Else
                '並び順
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".SortId, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".HINMEI, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".HINMEI_KANA, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".Grp1, "
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".Grp2,"
                sSQL2 = sSQL2 & ObjStrTargetMaster & ".IdKey;"
                Me.lblSortInfo.Text = "並び：" & ToolTip1.GetToolTip(CmdFkey9)
        End Select

        'WHERE条件
        sSQL1 = sSQL1 & "WHERE(" & ObjStrTargetMaster & ".DeleteFlg='0') "
        ' Only master rows with DeleteFlg '0' and ZikoKanriKbn 1 are listed, in either radio mode.
        sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".ZikoKanriKbn = 1) "

        ' With RadioButton2, the default, a row needs a stock row and a nonzero current or
        ' defective quantity. In Jet SQL, Null & ' ' gives a space that trims to '', so a missing
        ' stock row fails the first test. Quantities of 0 and 3 pass, while 0 and 0 fail.
        ' RadioButton1 adds no stock condition.
        If Me.RadioButton2.Checked = True Then
            sSQL1 = sSQL1 & "AND (trim(TblDtZaiko.IdKey & ' ')<>'') "
            sSQL1 = sSQL1 & "AND ((trim(TblDtZaiko.ZaikoNow & ' ')<>'0') "
            sSQL1 = sSQL1 & "OR (trim(TblDtZaiko.ZaikoFuryoSu & ' ')<>'0')) "
        Else
        End If

        ' Index 0 is the no-filter entry. Any other selection matches Grp1, or Grp2 below, against
        ' the combo's text, which is passed through P_GetForDbSetString before quoting.
        If Me.CmbGrp1.SelectedIndex > 0 Then
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".Grp1 = '" & MjComStringProc.P_GetForDbSetString(Trim(Me.CmbGrp1.Text & Space(1))) & "') "
        End If
        If Me.CmbGrp2.SelectedIndex > 0 Then
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".Grp2 = '" & MjComStringProc.P_GetForDbSetString(Trim(Me.CmbGrp2.Text & Space(1))) & "') "
        End If
        ' The three name fields are substring matches, with % on both sides, each on its own
        ' column (HINMEI, HINMEI_KANA, HINMEI_HIDE). All the filters given must hold together.
        If Trim(Me.txtSelString1.Text & Space(1)) <> "" Then
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".HINMEI Like '%" & MjComStringProc.P_GetForDbSetString(Trim(Me.txtSelString1.Text & Space(1))) & "%') "
        End If

        If Trim(Me.txtSelString2.Text & Space(1)) <> "" Then
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".HINMEI_KANA Like '%" & MjComStringProc.P_GetForDbSetString(Trim(Me.txtSelString2.Text & Space(1))) & "%') "
        End If
        If Trim(Me.txtSelString3.Text & Space(1)) <> "" Then
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".HINMEI_HIDE Like '%" & MjComStringProc.P_GetForDbSetString(Trim(Me.txtSelString3.Text & Space(1))) & "%') "
        End If

        ' A code that fails P_CheckLongNumber is blanked, which drops that code filter without a
        ' message.
        If MjComFunc.P_CheckLongNumber(Trim(Me.txtSelIndex1.Text & "")) = False Then
            Me.txtSelIndex1.Text = ""
        End If


        If MjComFunc.P_CheckLongNumber(Trim(Me.txtSelIndex2.Text & "")) = False Then
            Me.txtSelIndex2.Text = ""
        End If

        ' Two nonzero codes match either one, and one nonzero code matches just that one. "0" or
        ' empty means no code filter. For example, 12 and 40 give IdKey = 12 OR IdKey = 40, while
        ' 12 and empty give IdKey = 12, because empty is not numeric.
        If Trim(Me.txtSelIndex1.Text & Space(1)) <> "0" And Trim(Me.txtSelIndex2.Text & Space(1)) <> "0" And _
           IsNumeric(Trim(Me.txtSelIndex1.Text & Space(1))) And IsNumeric(Trim(Me.txtSelIndex2.Text & Space(1))) Then
            '       OR条件
            sSQL1 = sSQL1 & "AND ((" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex1.Text & Space(1)) & ") "
            sSQL1 = sSQL1 & " OR  (" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex2.Text & Space(1)) & ")) "
        ElseIf Trim(Me.txtSelIndex1.Text & Space(1)) <> "0" And IsNumeric(Trim(Me.txtSelIndex1.Text & Space(1))) Then
            '
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex1.Text & Space(1)) & ") "
        ElseIf Trim(Me.txtSelIndex2.Text & Space(1)) <> "0" And IsNumeric(Trim(Me.txtSelIndex2.Text & Space(1))) Then
            '
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex2.Text & Space(1)) & ") "
        End If

        ' The stock bounds are inclusive and can be used alone or together, so 5 and 20 keep
        ' ZaikoNow from 5 to 20. A row without a stock row has a null ZaikoNow and fails either
        ' bound, even under RadioButton1.
        If IsNumeric(Trim(Me.txtZaikoNow1.Text + Space(1))) Then
            sSQL1 = sSQL1 & "AND (TblDtZaiko.ZaikoNow >= " & CDbl(Me.txtZaikoNow1.Text + Space(1)) & ") "
        End If

        If IsNumeric(Trim(Me.txtZaikoNow2.Text + Space(1))) Then
            sSQL1 = sSQL1 & "AND (TblDtZaiko.ZaikoNow <= " & CDbl(Me.txtZaikoNow2.Text + Space(1)) & ") "
        End If

        ' The barcode is an exact match on the master's BarCode.
        If Trim(Me.txtBarCode.Text + Space(1)) <> "" Then
            sSQL1 = sSQL1 & "AND (" & ObjStrTargetMaster & ".BarCode = '" & MjComStringProc.P_GetForDbSetString(Trim(Me.txtBarCode.Text + Space(1))) & "') "
        End If

        sSQL1 = sSQL1 & Space(1)

        ' The SQL is SELECT, then FROM with WHERE, then ORDER BY. The order clause was built first
        ' but is appended last.
        ObjStrSql = sSQL & sSQL1 & sSQL2

        'データの読込
        cmd = New OleDbCommand(ObjStrSql, ComMjOLE.PubCnDat)
        ' ExecuteReader sits outside the Try, so a query error is not caught here and reaches the
        ' caller.
        dtr = cmd.ExecuteReader
        Try

            'Spreadにデータを設定
            intCount = 0
            Me.FpSpread1.Sheets(0).RowCount = intCount

            Do Until dtr.Read() = False
                intCount = intCount + 1
                ' The row count grows by one per record, and intCount - 1 is the new row's index.
                Me.FpSpread1.Sheets(0).RowCount = intCount

                ' ToString on a DBNull gives an empty string, so null text fields show blank.
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.IdKey).Value = dtr.Item("IdKey").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.Grp1).Value = dtr.Item("Grp1").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.Grp2).Value = dtr.Item("Grp2").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.HINMEI).Value = dtr.Item("HINMEI").ToString & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.PRICE).Value = MjComStringProc.P_NumFormatVB(dtr.Item("PRICE").ToString & "", "#,##0")

                ' Stock figures use "#,##0" plus the decimal part that P_GetNumFormatShosu returns
                ' for the row's MAX_SHOSU, so the number of decimals can differ per item. Price
                ' and cost use "#,##0" only.
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.ZaikoNow).Value = MjComStringProc.P_NumFormatVB(dtr.Item("ZaikoNow").ToString & "", "#,##0" & MjComStringProc.P_GetNumFormatShosu(dtr.Item("MAX_SHOSU").ToString()))
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.ZaikoFuryoSu).Value = MjComStringProc.P_NumFormatVB(dtr.Item("ZaikoFuryoSu").ToString & "", "#,##0" & MjComStringProc.P_GetNumFormatShosu(dtr.Item("MAX_SHOSU").ToString()))

                ' Int on the code text must succeed. An exception here, or anywhere in the loop,
                ' jumps to the Catch, which keeps the rows written so far and returns their count
                ' after the message.
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.KazeiKbnNm).Value = ComMjComboBox.P_TransComboConst_KazeiKbn(Int(dtr.Item("KazeiKbn").ToString))
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.TaxHoho).Value = ComMjComboBox.P_TransComboConst_TaxHoho(Int(dtr.Item("TaxHoho").ToString))
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.HINMEI_KANA).Value = dtr.Item("HINMEI_KANA").ToString() & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.HINMEI_HIDE).Value = dtr.Item("HINMEI_HIDE").ToString() & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.HINMEI_NOTE).Value = dtr.Item("HINMEI_NOTE").ToString() & ""
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.GENKA).Value = MjComStringProc.P_NumFormatVB(dtr.Item("GENKA").ToString & "", "#,##0")
                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.KazeiKbn).Value = dtr.Item("KazeiKbn").ToString & ""

                ' A non-numeric or missing SortId shows blank instead of being formatted.
                If IsNumeric(dtr.Item("SortId").ToString & "") = True Then
                    Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.SortID).Value = MjComStringProc.P_NumFormatVB(dtr.Item("SortId").ToString & "", "#,##0")
                Else
                    Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.SortID).Value = ""
                End If

                Me.FpSpread1.Sheets(0).Cells(intCount - 1, ObjSpd.EndCol).Value = ""

            Loop
        Catch objExcept As Exception
            Dim strMsg As String
            ' The message carries the method name so that its source is visible.
            strMsg = objExcept.Message.ToString & vbCrLf & "P_FormSet"
            Call ComMjMsgBox.S_MsgBox(strMsg, "S", 1)
        End Try

        ' This count drives the zero-rows message in the F1 branch.
        P_FormSet = intCount

        dtr.Close()

        cmd.Dispose()

    End Function
#End Region

#Region "フォームクリア処理"

    ''' <summary>
    ''' Restores the default filters: empty text, group index 0 (no filter) and RadioButton2, so the
    ''' first listing leaves out items without stock.
    ''' </summary>
    Private Sub S_FormClear()
        'テキスト･ボックスの初期化
        Me.txtSelString1.Text = ""
        Me.txtSelString2.Text = ""
        Me.txtSelString3.Text = ""
        Me.txtSelIndex1.Text = ""
        Me.txtSelIndex2.Text = ""

        Me.txtZaikoNow1.Text = ""
        Me.txtZaikoNow2.Text = ""

        Me.txtBarCode.Text = ""

        Me.CmbGrp1.SelectedIndex = 0
        Me.CmbGrp2.SelectedIndex = 0

        Me.RadioButton2.Checked = True

    End Sub
#End Region

#Region " 選択時処理"     '＜＜2016/02/16 カスタマイズ
    '******************************************************************************
    '   機能:   S_Selected
    '   返り値: なし
    '
    '   機能説明
    '       選択された行のCDを返して画面を閉じる
    '   備考
    '       
    '******************************************************************************
    Private Sub S_Selected(ByVal InIntRow As Integer)

        ' The CD cell holds the IdKey text written by P_FormSet, and the caller can read it from
        ' ComMjVariable.PubStrSelectIndex1 once this form closes. InIntRow must be an existing
        ' row.
        ComMjVariable.PubStrSelectIndex1 = Me.FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value

        '----------
        '成功
        '----------
        Me.Close()
    End Sub
#End Region       '＞＞2016/02/16 カスタマイズ

#Region "コンストラクタ"
    Public Sub New()
        MyBase.New()
        '------------------------------------------------------------------
        'この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
        'InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

#End Region

    ''' <summary>
    ''' Any focus the grid receives, including from the F1 branch, is handed on to CmbGrp1.
    ''' </summary>
    Private Sub FpSpread1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        Me.CmbGrp1.Focus()
    End Sub

    Private Sub txtZaikoNow1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtZaikoNow1.TextChanged

    End Sub

    Private Sub txtBarCode_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBarCode.TextChanged

    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        ' This handler does nothing while ObjBlnFirst is True, which is during Load. After Load,
        ' switching between include and exclude refreshes the list as F1 does.
        If Me.ObjBlnFirst = True Then
            Return
        End If

        ' A switch raises CheckedChanged on both buttons, and only the button becoming checked
        ' goes on. The list is therefore refreshed once per switch, through F1 and its validation.
        Dim rad As RadioButton = TryCast(sender, RadioButton)
        If rad IsNot Nothing AndAlso rad.Checked Then
            Call CmdFkey_Click(CmdFkey1, e)
            Return
        End If
    End Sub

End Class
