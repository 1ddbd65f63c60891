' A Windows form that lists sales-item master records joined with their stock rows in a FarPoint
' spread grid. The list is filtered by item code, name, barcode, group and stock-quantity fields,
' and the form can hand a chosen item code back to its caller. Load picks the master table from
' PubIntProductOfKind, opens the database when needed, fills the group combos, clears the filters
' and builds the grid. Function keys, buttons, the radio buttons and Enter in the barcode box all
' end up in CmdFkey_Click. There, F1 runs P_DataCheck, S_SpdInit and P_FormSet, which builds the
' SQL, stores it in ObjStrSql and fills the rows; F9, F10 and F11 only set ObjIntSortMode and
' rerun F1. F8 hands ObjStrSql to the report form, F5 writes the active row's code to
' PubStrSelectIndex1 and closes, and the window size is restored from and saved to FormSize.ini.
Option Strict Off
Option Explicit On

Imports FENNODEX.ComMjOLE
Imports FENNODEX.ComMjComboBox
Imports FENNODEX.ComMjVariable
Imports FENNODEX.ComMjMsgBox
Imports FENNODEX.ComMjForm
Imports FENNODEX.MjComStringProc
Imports FENNODEX.MjComFileCtrl
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Stock list form over the item master; its controls come from the designer part, and this part
''' holds the behaviour.
''' </summary>
Public Class ComFrmDtZaikoLine
#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Minimum width and height, captured in Load from the designer size before any saved size is
    ''' applied; Resize snaps the form back to these whenever it is made smaller.
    ''' </summary>
    Private ObjIntMinWidth As Integer       ' ReSizeによる问题点の対策
    Private ObjIntMinHeigt As Integer       ' ReSizeによる问题点の対策

    ''' <summary>
    ''' True only while Load runs, so RadioButton_CheckedChanged ignores the Checked change that
    ''' S_FormClear makes and no search starts before the grid exists.
    ''' </summary>
    Private ObjBlnFirst As Boolean          '初回起動判別ワーク
    ''' <summary>
    ''' Copied from PubIntCtrl001 in Load; values 1, 2 and 3 blank the F5 label and relabel F12,
    ''' which turns F5 off because CmdFkey_Click ignores buttons with empty text.
    ''' </summary>
    Private ObjIntJobMode As Integer
    ''' <summary>
    ''' Set only when this form opened the database itself, so FormClosed closes it only in that
    ''' case and leaves a connection opened elsewhere alone.
    ''' </summary>
    Private ObjblnMyDbOpen As Boolean
    ''' <summary>
    ''' Name of the master table used in every FROM, JOIN, WHERE and ORDER BY that P_FormSet builds;
    ''' Load sets it to TblMfShohin or TblMfShohinHan.
    ''' </summary>
    Private ObjStrTargetMaster As String
    ''' <summary>
    ''' Either 4 or 2 after Load; it picks the title suffix and which routine fills the group
    ''' combos.
    ''' </summary>
    Private ObjIntTargetMode As Integer
    ''' <summary>
    ''' Selects the ORDER BY in P_FormSet: 10 and 11 have their own orders, and any other value,
    ''' including the initial 9, takes the default order.
    ''' </summary>
    Private ObjIntSortMode As Integer

    ''' <summary>
    ''' Full SQL of the last search that P_FormSet ran; F8 passes it to the report, so the printout
    ''' follows the last search shown, not filters edited since then.
    ''' </summary>
    Private ObjStrSql As String

#End Region

#Region " 変数定義 "

    ''' <summary>
    ''' Renderers and borders for the column header, row header and sheet corner; S_SpdInit creates
    ''' them and keeps them as fields while the grid uses them.
    ''' </summary>
    Private gc1 As GradientHeaderRenderer

    Private gc2 As GradientHeaderRenderer
    Private gc3 As GradientHeaderRenderer
    ''' <summary>
    ''' Line borders for the same three header areas, built in S_SpdInit.
    ''' </summary>
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
#End Region

#Region " 列・セル情報定義用 "

    ''' <summary>
    ''' Column indexes of the grid. S_SpdInit, P_FormSet and S_Selected address cells only through
    ''' these names, so inserting a member shifts every later column and the ColumnCount derived
    ''' from EndCol.
    ''' </summary>
    Enum ObjSpd
        dummy                           '0 (予備)
        IdKey                           '1 IdKey 
        BarCode                         '2 バーコード
        Grp1                            '3 分類１
        Grp2                            '4 分類２
        HINMEI                          '5 品名
        ZaikoNow                        '6 現在在庫
        ZaikoFuryoSu                    '7 不良在庫
        PRICE                           '8 単価
        KazeiKbnNm                      '9 税区分名
        TaxHoho                         '10 消費税算出方法
        HINMEI_KANA                     '11 品名フリガナ
        HINMEI_HIDE                     '12 品名社内呼称
        HINMEI_NOTE                     '13 品名備考
        GENKA                           '14 原価
        KazeiKbn                        '15 課税区分()
        SortID                          '16 並び

        ''' <summary>
        ''' Last index (17), so S_SpdInit sets ColumnCount to EndCol + 1 = 18; it is kept as a
        ''' zero-width, always-empty column.
        ''' </summary>
        EndCol                          '17
    End Enum


#End Region

#Region " ComFrmDtZaikoLine_FormClosed (フォームクローズイベントプロシージャ) "

    '-------------------------------------------------------------------------------
    ' フォームクローズイベントプロシージャ
    '   引き数　：(sender   As Object,_                 イベントソース
    '            (e         As System.EventArgs)        イベント引数
    '   戻り値　：なし
    '   備考　　：
    '-------------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Dim InStrFileName As String
        Dim InStrSectionName As String

        ' Only closes the database when Load opened it here (ObjblnMyDbOpen); a connection shared
        ' with the caller stays open.
        If ObjblnMyDbOpen = True Then
            Cursor.Current = Cursors.WaitCursor
            S_JetMdbCloseDataMdb()                        'Access 2000 Serverクローズ
            Cursor.Current = Cursors.Default
        End If

        ' File and section name must match the ones Load reads with P_GetBeforeFormSizeData, or
        ' the saved size is never found again; the section is the application title twice plus the
        ' form name.
        InStrFileName = PubStrCurrentPath & "FormSize.ini"
        InStrSectionName = My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name
        P_PutFormSizeData(InStrFileName, InStrSectionName, Me.Height, Me.Width)

        ' Closing through F12, S_Selected or the window box all pass through here, so size saving
        ' and disposal happen on every path.
        Call Me.Dispose()
    End Sub
#End Region

#Region " ComFrmDtZaikoLine_KeyDown (キイーダウンイベントプロシージャ) "

    '-------------------------------------------------------------------------------
    ' キイダウン イベントプロシージャ
    '   引き数  ： sender         : Object   : イベントソース
    '             e               : KeyEventArgs : イベント引数
    '   備考    : 
    '-------------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim intKeyCode As Short
        Dim intShiftKey As Short
        Dim intKeyNormal As Short
        '------------------------------------------------------------
        'キーイベント発生時の殸
        '（Modifiers/KeyData/KeyValue/KeyCodeプロパティの値）を取得
        '------------------------------------------------------------
        intKeyCode = e.KeyCode                  'キーコード
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 gives 0 only
        ' when no Shift, Ctrl or Alt is held; Ctrl+F1 is &H20070, which gives 2 and skips the
        ' Select below.
        intKeyNormal = e.KeyData \ &H10000      '返されるキーデータを &H10000(65536) で割った商

        ' Only an exact Ctrl-only state counts here; the Select below needs both this flag and the
        ' quotient above to be 0, so any modifier at all blocks function-key handling.
        If e.Modifiers = Keys.Control Then      'CTRLキー状態
            intShiftKey = 1
        Else
            intShiftKey = 0
        End If

        'CTRLキーが押されていない場合の体制
        If intShiftKey = 0 AndAlso intKeyNormal = 0 Then
            ' Each F-key calls the same handler that the matching button's Click uses, but only
            ' while that button is enabled; CmdFkey_Click also ignores buttons with empty text, so
            ' unlabelled keys do nothing.
            Select Case intKeyCode
                Case System.Windows.Forms.Keys.Return           ' Enter Key押下
                    ' Enter stops here when the grid is empty or does not hold focus; no further
                    ' action is taken for Enter in this handler.
                    If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub

                    If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub

                Case System.Windows.Forms.Keys.F1          ' F1キー押下
                    If CmdFkey1.Enabled = True Then Call CmdFkey_Click(CmdFkey1, e)
                Case System.Windows.Forms.Keys.F2          ' F2キー押下
                    If CmdFkey2.Enabled = True Then Call CmdFkey_Click(CmdFkey2, e)
                Case System.Windows.Forms.Keys.F3          ' F3キー押下
                    If CmdFkey3.Enabled = True Then Call CmdFkey_Click(CmdFkey3, e)
                Case System.Windows.Forms.Keys.F4          ' F4キー押下
                    If CmdFkey4.Enabled = True Then Call CmdFkey_Click(CmdFkey4, e)
                Case System.Windows.Forms.Keys.F5          ' F5キー押下
                    If CmdFkey5.Enabled = True Then Call CmdFkey_Click(CmdFkey5, e)
                Case System.Windows.Forms.Keys.F6          ' F6キー押下
                    If CmdFkey6.Enabled = True Then Call CmdFkey_Click(CmdFkey6, e)
                Case System.Windows.Forms.Keys.F7          ' F7キー押下
                    If CmdFkey7.Enabled = True Then Call CmdFkey_Click(CmdFkey7, e)
                Case System.Windows.Forms.Keys.F8          ' F8キー押下
                    If CmdFkey8.Enabled = True Then Call CmdFkey_Click(CmdFkey8, e)
                Case System.Windows.Forms.Keys.F9         ' F9キー押下
                    If CmdFkey9.Enabled = True Then Call CmdFkey_Click(CmdFkey9, e)
                Case System.Windows.Forms.Keys.F10         ' F10キー押下
                    ' F10 goes to the shared S_CmdF10KeyRun rather than CmdFkey_Click;
                    ' ProcessCmdKey also routes F10 there and marks it handled.
                    If CmdFkey10.Enabled = True Then Call S_CmdF10KeyRun()
                Case System.Windows.Forms.Keys.F11          ' F11キー押下
                    If CmdFkey11.Enabled = True Then Call CmdFkey_Click(CmdFkey11, e)
                Case System.Windows.Forms.Keys.F12          ' F12キー押下
                    If CmdFkey12.Enabled = True Then Call CmdFkey_Click(CmdFkey12, e)
            End Select
        End If
    End Sub

#End Region

#Region " ComFrmDtZaikoLine_Load (フォームロードイベントプロシージャ) "

    '-------------------------------------------------------------------------------
    ' フォームロードイベントプロシージャ
    '   引き数　：(eventSender   As System.Object,_        イベントソース
    '            (eventArgs      As System.EventArgs)      イベント引数
    '   戻り値　：なし
    '   備考　　：
    '-------------------------------------------------------------------------------
    Private Sub ComFrmDtZaikoLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CmdFkeysArray() As System.Windows.Forms.Button              'ファンクションキー情報配列
        Dim IndexCount As Short
        'マルチモニタで2番目の画面に表示しない対応
        Dim InStrFileName As String
        Dim InStrSectionName As String
        Dim InResoSize As Boolean

        ' Raised before anything that can fire CheckedChanged and cleared at the end of Load, so
        ' the radio handler stays silent during start-up.
        ObjBlnFirst = True                              '初回時にキーデータ変更可にするために利用

        Me.KeyPreview = True                        'キーイベント発生を有効
        'マルチモニタで2番目の画面に表示する対応
        Me.StartPosition = FormStartPosition.CenterScreen 'マルチモニタの場合プライマリーの中心に表示
        ' The designer size becomes the floor used by Resize, and the saved size below is read
        ' only after this floor is set.
        ObjIntMinWidth = Me.Width                   ' ReSizeによる问题点の対策
        ObjIntMinHeigt = Me.Height                  ' ReSizeによる问题点の対策

        ' Errors while reading the size file are ignored, so a missing or damaged FormSize.ini
        ' cannot stop the form from loading.
        On Error Resume Next
        InStrFileName = PubStrCurrentPath & "FormSize.ini"
        InStrSectionName = My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name
        InResoSize = P_GetBeforeFormSizeData(InStrFileName, InStrSectionName, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width)
        ' When no saved size is returned, the form opens maximized instead.
        If InResoSize = False Then
            Me.WindowState = FormWindowState.Maximized
        End If
        Call S_MoveFormCenter(Me)
        On Error GoTo 0

        'ファンクションキー情報配列設定
        CmdFkeysArray = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4,
                                                           CmdFkey5, CmdFkey6, CmdFkey7, CmdFkey8,
                                                           CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}

        'ファンクションキーボタン表示(背景)
        For IndexCount = 0 To CmdFkeysArray.Length - 1
            ' All twelve buttons start blank and out of the tab order; only those given text below
            ' do anything, since CmdFkey_Click exits for empty text.
            CmdFkeysArray(IndexCount).Text = ""
            CmdFkeysArray(IndexCount).TabStop = False
        Next IndexCount

        'ファンクション定義
        CmdFkey1.Text = "F1:表示"
        CmdFkey5.Text = "F5:選択"
        CmdFkey8.Text = "F8:印刷"
        CmdFkey9.Text = "F9:並び1"
        CmdFkey10.Text = "F10:並び2"
        CmdFkey11.Text = "F11:並び3"
        CmdFkey12.Text = "F12:終了"

        ' These tooltip texts are also read back by P_FormSet to show the current order in
        ' lblSortInfo, so changing them changes that label too.
        Me.ToolTip1.SetToolTip(CmdFkey9, "F9:並び1 一覧表示の並び 品名 CD の昇順")
        Me.ToolTip1.SetToolTip(CmdFkey10, "F10:並び2 分類1 分類2 品名 CD の昇順")
        Me.ToolTip1.SetToolTip(CmdFkey11, "F11:並び3 品名 分類1 分類2 CD の昇順")

        ' 9 selects the default order in P_FormSet (its Case Else) for the first search.
        ObjIntSortMode = 9
        Me.lblSortInfo.Text = ""

        ' In job modes 1 to 3 the F5 label is blanked, which makes F5 a no-op, and F12 reads as a
        ' return instead of an exit.
        ObjIntJobMode = PubIntCtrl001
        Select Case ObjIntJobMode
            Case 1, 2, 3   '候補検索の場合
                Me.CmdFkey5.Text = ""
                Me.CmdFkey12.Text = "F12:戻る"
        End Select

        'マスタ選択
        Select Case Trim(PubIntProductOfKind & Space(1))
            ' PubIntProductOfKind is turned into a trimmed string, so "4" chooses TblMfShohin and
            ' keeps mode 4; "2" and any other value choose TblMfShohinHan, with mode forced to 2
            ' in the else branch.
            Case "4"            'CP8DB
                Me.ObjStrTargetMaster = "TblMfShohin"
                Me.ObjIntTargetMode = PubIntProductOfKind
            Case "2"
                Me.ObjStrTargetMaster = "TblMfShohinHan"
                Me.ObjIntTargetMode = PubIntProductOfKind
            Case Else
                Me.ObjStrTargetMaster = "TblMfShohinHan"
                Me.ObjIntTargetMode = 2
        End Select
        'Title
        Me.Text = MjComFileCtrl.P_GetVersion(0)
        ' The title is the version text plus the form caption, with a suffix from
        ' ObjIntTargetMode: 4 adds one label and every other mode adds the other.
        Me.Text = Me.Text & " 販売品マスタ在庫一覧"
        Select Case Me.ObjIntTargetMode
            Case 4
                Me.Text = Me.Text & " (CP8DB)"
            Case Else
                Me.Text = Me.Text & " (HHK)"
        End Select

        Me.lblInfo.Text = ""

        ' Tab order is numbered 0 to 12 in the order written below: code range, name fields,
        ' barcode, stock range, radio group, then the two group combos.
        IndexCount = 0

        '-----------------------------------------------------
        'TabIndex初期設定
        '-----------------------------------------------------

        Me.txtSelIndex1.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.txtSelIndex2.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.txtSelString1.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.txtSelString2.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.txtSelString3.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.txtBarCode.TabIndex = IndexCount
        IndexCount = IndexCount + 1


        Me.txtZaikoNow1.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.txtZaikoNow2.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.GroupBox1.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.RadioButton1.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.RadioButton2.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.CmbGrp1.TabIndex = IndexCount
        IndexCount = IndexCount + 1

        Me.CmbGrp2.TabIndex = IndexCount

        Cursor.Current = Cursors.WaitCursor

        'Accessオープン
        ObjblnMyDbOpen = False
        ' The database is opened here only when PubBlnOpenModeData is False. On failure the
        ' message is shown and Load ends at once, so the combos, the grid and the filters stay
        ' unset and ObjBlnFirst stays True.
        If PubBlnOpenModeData = False Then              'マスタデーターベース接続
            'データベースオープン
            If P_JetMdbOpenDataMDB() = False Then
                Dim strmess As String = "データベースOPENエラー"
                Dim strstype As String = "S"
                Dim intDefButton As Integer = MsgBoxResult.Ok
                Call S_MsgBox(strmess, strstype, intDefButton)

                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            ' Records that this form owns the connection, so FormClosed will close it.
            ObjblnMyDbOpen = True
        End If

        Cursor.Current = Cursors.Default
        'コンボボックスにデータセット

        Select Case ObjIntTargetMode
            ' Mode 4 fills both group combos from S_SetComboBox_TblMfGrp with group numbers 1 and
            ' 2; other modes use S_SetComboBox_TblMfCarEtc with 200 and 201 and a drop-down-list
            ' style.
            Case 4
                S_SetComboBox_TblMfGrp(CmbGrp1, 1, 1, 0)
                S_SetComboBox_TblMfGrp(CmbGrp2, 2, 1, 0)
            Case Else
                S_SetComboBox_TblMfCarEtc(CmbGrp1, 200, 5, 0, 0, ComboBoxStyle.DropDownList)
                S_SetComboBox_TblMfCarEtc(CmbGrp2, 201, 5, 0, 0, ComboBoxStyle.DropDownList)
        End Select

        'フォームのクリア
        Call S_FormClear()
        ' S_FormClear runs first so the radio and combo selections are set before the grid is
        ' built; the grid then starts with no rows until F1 runs.
        Call S_SpdInit()

        ' From here on a radio-button change starts a search.
        ObjBlnFirst = False
    End Sub
#End Region

#Region " ComFrmDtZaikoLine_ReSize (フォーム尺寸変更イベントプロシージャ) "

    Private Sub ComFrmDtZaikoLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        Dim CmdFkeyArray() As System.Windows.Forms.Button
        Dim cnt As Integer
        Dim CmdWidth As Integer

        ' Shrinking below the Load-time size is undone here; the snap-back assignments raise
        ' Resize again, and that pass finds the size within limits.
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If

        'コントロール(スプレッド)の尺寸変更
        FpSpread1.Height = Me.Height - 185
        ' The grid keeps fixed margins, 185 pixels in height and 30 in width, for the filter area
        ' above it and the button panel below it.
        FpSpread1.Width = Me.Width - 30

        ' The button panel is pinned 80 pixels above the bottom edge and stretched to the form
        ' width minus 14.
        Panel1.Height = 33          '28 ++ ADD 2006/07/31
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        Panel1.Top = Me.Height - 80 '++ ADD 2006/07/31

        ' Buttons are laid out left to right in F1 to F12 order, so the array order decides the
        ' on-screen order.
        CmdFkeyArray = New System.Windows.Forms.Button() {Me.CmdFkey1, Me.CmdFkey2, Me.CmdFkey3, Me.CmdFkey4,
                                                           Me.CmdFkey5, Me.CmdFkey6, Me.CmdFkey7, Me.CmdFkey8,
                                                           Me.CmdFkey9, Me.CmdFkey10, Me.CmdFkey11, Me.CmdFkey12}
        'ボタン間隔計算(12コントロール間の隙間：5*12＝60(Left:5)
        CmdWidth = Int((Panel1.Width - 65) / 12)

        ' The width computed above splits the panel width, less 65 pixels of gaps, into 12. A
        ' 1024-pixel form gives a 1010 panel and (1010 - 65) / 12 = 78.75, cut to 78. Lefts are
        ' then 5, 88, 171 and so on, and the last button ends at 5 + 12 * 78 + 11 * 5 = 996,
        ' inside the panel.
        CmdFkeyArray(0).Left = 5
        CmdFkeyArray(0).Top = 5
        CmdFkeyArray(0).Width = CmdWidth
        CmdFkeyArray(0).Height = 20          '26 ++ ADD 2006/07/31
        CmdFkeyArray(0).TabStop = False

        ' Each later button copies the previous button's top, width and height and sits 5 pixels
        ' to its right, so only the first button's values need changing to alter the whole row.
        For cnt = 0 To CmdFkeyArray.Length - 2
            CmdFkeyArray(cnt + 1).Left = CmdFkeyArray(cnt).Left + CmdFkeyArray(cnt).Width + 5
            CmdFkeyArray(cnt + 1).Top = CmdFkeyArray(cnt).Top
            CmdFkeyArray(cnt + 1).Width = CmdFkeyArray(cnt).Width
            CmdFkeyArray(cnt + 1).Height = CmdFkeyArray(cnt).Height
        Next cnt
    End Sub

#End Region

#Region " CmdFkey_Click (ボタンクリックイベントプロシージャ) "

    '-------------------------------------------------------------------------------
    'CmdFkey_Click(ボタンクリックイベントプロシージャ)
    '   引き数　：(eventSender  As System.Object,_      イベントソース
    '            (eventArgs     As System.EventArgs)     イベント引数
    '   戻り値　：なし
    '   備考　　：
    '-------------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal EventArgsCmdFkey_Click As System.EventArgs) Handles CmdFkey1.Click, CmdFkey2.Click, CmdFkey3.Click, CmdFkey4.Click, CmdFkey5.Click, CmdFkey6.Click, CmdFkey7.Click, CmdFkey8.Click, CmdFkey9.Click, CmdFkey10.Click, CmdFkey11.Click, CmdFkey12.Click

        ' Disabled or unlabelled buttons do nothing; for the F10 button an Escape keystroke is
        ' sent instead, and any error raised by SendKeys is ignored.
        If CType(sender, System.Windows.Forms.Button).Enabled = False Or Trim(CType(sender, System.Windows.Forms.Button).Text & "") = "" Then
            If CType(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        ' Dispatch is by control name, so the Case order matters when two cases match: the first
        ' matching Case wins.
        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case CmdFkey1.Name
                ' Nothing is searched when a filter field is invalid; P_DataCheck has already
                ' shown the message and focused the field.
                If P_DataCheck() = False Then
                    Exit Sub
                End If
                '履歴削除(不要？
                Cursor.Current = Cursors.WaitCursor

                ' The grid is rebuilt, which also empties its rows, before every search, so the
                ' results never mix with the previous list.
                Call S_SpdInit()
                If P_FormSet() = 0 Then
                    Dim strMessage As String = "対象データは０件です。"
                    Dim strSType As String = "I"
                    Dim intDefButton As Integer = MsgBoxResult.Ok
                    Call S_MsgBox(strMessage, strSType, intDefButton)
                Else
                    ' Focusing the grid ends with focus on CmbGrp1, because the grid's GotFocus
                    ' handler moves it there.
                    FpSpread1.Focus()
                End If

                Cursor.Current = Cursors.Default
            Case CmdFkey5.Name
                ' F5 needs a non-empty list and an active row; S_Selected then passes that row's
                ' code back and closes the form.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                If FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRowIndex)
                End If

            Case CmdFkey8.Name
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                ' The report receives the stored SQL through the shared PubStrArg0, so it prints
                ' the rows of the last search run.
                PubStrArg0 = ObjStrSql
                ComRptDtZaikoLineForm.ShowDialog(Me)
            Case CmdFkey9.Name          '並び1 品名 CD
                ' F9 and F11 only change the sort mode and then rerun F1 through this same
                ' handler, so the current filters are checked and reapplied with the new order.
                ObjIntSortMode = 9
                Call CmdFkey_Click(CmdFkey1, EventArgsCmdFkey_Click)
            Case CmdFkey10.Name         '並び2   'F10 = KeyDownイベントから入ってくる!
                ' The F10 button click also goes through S_CmdF10KeyRun, the same path used by the
                ' keyboard F10.
                Call S_CmdF10KeyRun()
            Case CmdFkey11.Name         '並び3 品名 分類1  分類2 CD
                ObjIntSortMode = 11
                Call CmdFkey_Click(CmdFkey1, EventArgsCmdFkey_Click)
            Case CmdFkey10.Name         '並び
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            ' Closing raises FormClosed, which saves the size and disposes the form.
            Case CmdFkey12.Name         '終了
                Me.Close()
            Case Else
                ' 該当なし
        End Select
    End Sub
#End Region

#Region " S_SelectAllEnter (テキスト全選択) "

    '-------------------------------------------------------------------------------
    'S_SelectAllEnter
    '   引き数　　：
    '           sender : イベントソース
    '           e      : イベント引数
    '   機能説明　：
    '   関数定義　：sub
    '   備　考　　：テキスト全選択
    '-------------------------------------------------------------------------------
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelIndex1.Enter,
     txtSelIndex2.Enter, txtSelString1.Enter, txtSelString2.Enter, txtSelString3.Enter, txtBarCode.Enter,
     txtZaikoNow1.Enter, txtZaikoNow2.Enter
        Dim objTxt As System.Windows.Forms.TextBox

        ' With Option Strict Off the sender is converted to TextBox at run time; the handler is
        ' wired only to text boxes, so the conversion holds.
        objTxt = sender
        objTxt.SelectAll()
    End Sub
#End Region


#Region " S_EnterKeyToNextControl (次のコントロールへ遷移) "
    '-------------------------------------------------------------------------------
    ' S_EnterKeyToNextControl
    '   引き数　　：
    '           sender : イベントソース
    '           e      : イベント引数
    '   機能説明　：
    '   関数定義　：sub
    '   備　考　　：次のコントロールへ遷移
    '-------------------------------------------------------------------------------

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelIndex1.KeyPress, txtSelIndex2.KeyPress, txtSelString1.KeyPress, txtSelString2.KeyPress, txtSelString3.KeyPress, txtBarCode.KeyPress, txtZaikoNow1.KeyPress, txtZaikoNow2.KeyPress, CmbGrp1.KeyPress, CmbGrp2.KeyPress, RadioButton1.KeyPress, RadioButton2.KeyPress
        ' Enter moves to the next control in tab order (forward, tab stops only, nested controls,
        ' wrapping), and Handled stops the Enter key from going on to the control.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If sender.GetType.Name = "TextBox" Then
                ' A non-empty barcode runs the F1 search at once and puts focus back in the
                ' barcode box with its text selected, so the next entry replaces it; Handled is
                ' not set on this path.
                If CType(sender, System.Windows.Forms.TextBox).Name = txtBarCode.Name Then
                    If Trim(txtBarCode.Text & "") <> "" Then
                        If CmdFkey1.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey1, e)
                            txtBarCode.Focus()
                            txtBarCode.SelectAll()
                        End If
                    Else
                        ' An empty barcode box behaves like every other field and moves on to the
                        ' next control.
                        Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
                        e.Handled = True
                    End If
                Else
                    Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
                    e.Handled = True
                End If
            Else
                Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
                e.Handled = True
            End If
        End If
    End Sub

#End Region

#Region " txtImeControl_GotFocus (テキスト操作変更イベントプロシージャ) "
    '-------------------------------------------------------------------------------
    '   機能      : フォーカス入力時にIMEを制御する      
    '   返り値    : なし
    '   機能説明  : フォーカス入力時に品名系はひらがな、それ以外はIMEをOFFにする
    '   備考      : ComboBox 以外用 
    '-------------------------------------------------------------------------------
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelIndex1.GotFocus,
     txtSelIndex2.GotFocus, txtSelString1.GotFocus, txtSelString2.GotFocus, txtSelString3.GotFocus, txtBarCode.GotFocus,
     txtZaikoNow1.GotFocus, txtZaikoNow2.GotFocus        'デリゲートの設定の都合上引数をつける
        Dim objTxt As TextBox

        ' The type is compared by exact runtime name; only text boxes are wired, so the ComboBox
        ' case does nothing.
        Select Case sender.GetType.Name                     'オブジェクトの型で処理分け
            Case "ComboBox"  'コンボボックス変更の場合 
            Case "TextBox"
                objTxt = CType(sender, System.Windows.Forms.TextBox)        'senderをテキストボックスコントロールへキャストして利用
                Select Case CType(sender, System.Windows.Forms.TextBox).Name    '2006/06/28     +++1+++   ****** START ******
                    Case txtSelString1.Name, txtSelString2.Name, txtSelString3.Name
                        ' The three name-search boxes switch the IME to Hiragana; the code,
                        ' barcode and stock fields disable the IME so only direct input arrives.
                        objTxt.ImeMode = System.Windows.Forms.ImeMode.Hiragana
                    Case Else
                        objTxt.ImeMode = System.Windows.Forms.ImeMode.Disable       '2006/06/28     +++1+++   ****** END ******
                End Select
        End Select
    End Sub

#End Region

#Region " S_CmdF10KeyRun (F10キー制御単一化) "

    '-------------------------------------------------------------------------------
    'S_CmdF10KeyRun
    '   引き数：   なし
    '   戻り値：   なし
    '   機能説明： F10キーに割り当てられている処理の制御場所を変更を容易にするため
    '           単一化する
    '   備考　　：
    '-------------------------------------------------------------------------------
    Private Sub S_CmdF10KeyRun()
        ' F10 does nothing while its button is disabled, hidden or unlabelled, the same gate that
        ' CmdFkey_Click applies to the other keys.
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then
            Return
        End If

        ' Sort mode 10 orders by group 1, group 2, name and code; the F1 call reruns the search,
        ' and passing Nothing works because CmdFkey_Click only forwards its event argument.
        ObjIntSortMode = 10
        Call CmdFkey_Click(CmdFkey1, Nothing)

    End Sub
#End Region

#Region " ProcessCmdKey (ショートカットキーイベントオーバーライド) "
    '-------------------------------------------------------------------------------
    'ProcessCmdKey
    '   引き数：   msg : Message
    '             keyData : Keys
    '   戻り値：   処理済の場合 True
    '   機能説明： F10キーを S_CmdF10KeyRun で処理する
    '   備考　　：
    '-------------------------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' F10 is caught here, before it reaches the KeyDown handling, and returning True stops
        ' further processing; every other key goes to the base class unchanged.
        Select Case keyData
            Case Keys.F10
                Call S_CmdF10KeyRun()
                Return True                                     '処理済にする
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)       ' 基本クラス呼び出し
        End Select
    End Function
#End Region

#Region " S_SpdInit (巨大スプレッド初期化) "

    '-------------------------------------------------------------------------------
    'S_SpdInit
    '   引き数：   なし
    '   機能説明： Spread初期化処理
    '   備考　　：
    '-------------------------------------------------------------------------------
    Private Sub S_SpdInit()

        Dim SpStyleInfo As New FarPoint.Win.Spread.StyleInfo        '生成時にクリアされる！
        Dim ColCount As Integer

        ' 18 columns (0 to 17, from EndCol + 1), and RowCount 0 discards every row from an earlier
        ' search.
        FpSpread1.ActiveSheet.ColumnCount = ObjSpd.EndCol + 1
        FpSpread1.ActiveSheet.RowCount = 0

        '非表示カラム　 
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.dummy, 0)           '0列目（列ヘッダー）を非表示

        'カラム幅はうちで設定 
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.IdKey, 50)
        ' Widths are in pixels; a width of 0 hides KazeiKbn and EndCol while their cells stay
        ' readable by code.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BarCode, 50)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp1, 100)      '分類1
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp2, 100)      '分類2
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI, 200)    '品名
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZaikoNow, 100)  '現在在庫
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZaikoFuryoSu, 100) '不良在庫
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.PRICE, 80)       '単価
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbnNm, 80)  '消費税
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TaxHoho, 50)    '内税ラベル
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_KANA, 100)      '品名フリガナ
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_HIDE, 100)      '社内向名
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_NOTE, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.GENKA, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbn, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.SortID, 70)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.EndCol, 0)

        ' Every other row is tinted light cyan.
        FpSpread1.ActiveSheet.AlternatingRows(0).BackColor = Color.LightCyan '追加

        ' Column header letters are blanked so that only the captions set below show.
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank

        '-------------------------------------------------------------
        ' ヘッダーカラム設定
        '-------------------------------------------------------------
        FpSpread1.ActiveSheet.FrozenColumnCount = 6

        ' The six columns from the hidden column 0 through the name (index 0 to 5) are frozen by
        ' the count above, so code, barcode, groups and name stay visible while scrolling right.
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


        ' The named style sets the data font and inherits the rest from DataAreaDefault; the
        ' sheet's default style points to it by name, and it is then added to the spread's
        ' NamedStyles.
        Dim styData As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("StyleData")
        styData.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9)
        styData.Parent = "DataAreaDefault"
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(styData)

        ' The same font is also applied through the style info at index (-1, 0).
        SpStyleInfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        SpStyleInfo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9, System.Drawing.FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, SpStyleInfo)


        ' One shared read-only, single-line text cell type, so the grid is display-only and rows
        ' never wrap.
        Dim TEXT_CELL As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType             '通常
        TEXT_CELL.Multiline = False
        TEXT_CELL.WordWrap = False
        TEXT_CELL.ReadOnly = True

        'セルタイプ設定
        For ColCount = 0 To 15
            ' Columns 0 to 15 receive this cell type; SortID (16) and EndCol (17) keep the sheet's
            ' default cell type.
            Me.FpSpread1.ActiveSheet.Columns.Item(ColCount).CellType = TEXT_CELL
        Next ColCount

        '横方向の配置設定
        For ColCount = 1 To 17
            ' Numeric columns (code, stock, defective stock, price, cost, order) align right, tax
            ' columns center, and all others left.
            Select Case ColCount
                Case ObjSpd.IdKey, ObjSpd.ZaikoNow, ObjSpd.ZaikoFuryoSu, ObjSpd.PRICE, ObjSpd.GENKA, ObjSpd.SortID
                    '全番号  0=なし 1=左寄せ 2=中央 3=右寄せ
                    FpSpread1.ActiveSheet.Columns(ColCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
                Case ObjSpd.KazeiKbnNm, ObjSpd.TaxHoho, ObjSpd.KazeiKbn
                    FpSpread1.ActiveSheet.Columns(ColCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns(ColCount).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
            End Select
        Next ColCount

        '非表示列
        FpSpread1.ActiveSheet.Columns(ObjSpd.dummy).Visible = False


        '=======================================================
        ' spdMサンプルフォーム
        '   ビジネスアプリケーション  SVSシートタイプデータA と同一
        '=======================================================
        ' ヘッダ列(列ヘッダー)のBackColorグラデュエーション設定
        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight,
                                     Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0),
                                               System.Drawing.Drawing2D.LinearGradientMode.Vertical)

        'ヘッダー(列ヘッダー)に色（BackColor）をセット
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1

        ' ヘッダー(列ヘッダー)に外枠セット：0
        lBorder1 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, False)
        ' The boolean arguments choose which edges of each header area get the silver 1-pixel
        ' line.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        ' ヘッダー(行見出し)のBackColorグラデュエーション設定
        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight,
                                     Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0),
                                               System.Drawing.Drawing2D.LinearGradientMode.Horizontal)

        'ヘッダー(行見出し)に色（BackColor）をセット
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2

        ' ヘッダー(行見出)に外枠セット：0
        lBorder2 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        ' ヘッダー(シートヘッダー)のBackColorグラデュエーション設定
        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight,
                                     Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0),
                                               System.Drawing.Drawing2D.LinearGradientMode.Horizontal)

        'ヘッダー(シートヘッダー)に色（BackColor）をセット
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3

        ' ヘッダー(シートヘッダー)に外枠セット：0
        lBorder3 = New FarPoint.Win.LineBorder(Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        ' Header text in both header areas is drawn in royal blue on top of the gradient
        ' renderers.
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        'シートヘッダーが、ボーダー表示枠ですが消す
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        ' The sheet corner grid lines are removed and the spread gets a sunken 3D border.
        FpSpread1.BorderStyle = BorderStyle.Fixed3D

        '幅変更許可(不許可の場合はfalse)
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True

        '高さ変更許可(不許可の場合はfalse)
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False

        'セル選択方法
        FpSpread1.ActiveSheet.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single

        '選択表示スタイル
        FpSpread1.ActiveSheet.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.None

        '項目名をTABINDEXにセット
        For ColCount = 0 To 15
        Next ColCount

        '入力可、不可をタブストップで設定
        For ColCount = 0 To 15
            ' Columns 0 to 15 are taken out of the tab order, so Tab does not walk through the
            ' read-only cells.
            FpSpread1.ActiveSheet.Columns(ColCount).TabStop = False
        Next ColCount

    End Sub
#End Region

#Region " P_DataCheck (データチェック処理) "
    '-------------------------------------------------------------------------------
    'P_DataCheck
    '   引き数　　：なし
    '   機能説明　：
    '   関数定義　：private function
    '   備　考　　： データチェック処理
    '-------------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean

        Dim tmpTextBox As System.Windows.Forms.TextBox
        Dim strMessage As String
        Dim strSType As String
        Dim intDefButton As Integer

        tmpTextBox = Me.txtSelIndex1
        ' Appending a space before Trim turns an empty or Nothing Text into "" and strips blanks;
        ' the trimmed value is also written back to the box.
        tmpTextBox.Text = Trim(tmpTextBox.Text & Space(1))
        If tmpTextBox.Text <> "" Then
            ' Returns False (the function's default) on the first bad field, shows a message and
            ' focuses that box, so later fields are not checked.
            If IsNumeric(tmpTextBox.Text & Space(1)) = False Then
                strMessage = "データNoは数値を設定して下さい。"
                strSType = "S"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If
            ' Values whose absolute size is above 1,000,000,000 are rejected before any conversion
            ' to Integer.
            If Math.Abs(CDbl(tmpTextBox.Text)) > 1000000000 Then              ' DBの制限 Long < DBの制限
                strSType = "S"
                strMessage = "入力値が大きすぎます。"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If

            ' Code fields are rewritten as whole numbers: "12.7" becomes Fix(12.7) = 12, "-3.9"
            ' becomes -3, so P_FormSet sees a plain integer.
            tmpTextBox.Text = CInt(Fix(tmpTextBox.Text))
        End If

        tmpTextBox = Me.txtSelIndex2
        tmpTextBox.Text = Trim(tmpTextBox.Text & Space(1))
        If tmpTextBox.Text <> "" Then
            If IsNumeric(tmpTextBox.Text & Space(1)) = False Then
                strMessage = "データNoは数値を設定して下さい。"
                strSType = "S"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If
            If Math.Abs(CDbl(tmpTextBox.Text)) > 1000000000 Then              ' DBの制限 Long < DBの制限
                strSType = "S"
                strMessage = "入力値が大きすぎます。"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If

            tmpTextBox.Text = CInt(Fix(tmpTextBox.Text))
        End If


        ' The two stock-range boxes follow the same checks as the code boxes but keep fractions.
        tmpTextBox = Me.txtZaikoNow1
        tmpTextBox.Text = Trim(tmpTextBox.Text & Space(1))
        If tmpTextBox.Text <> "" Then
            If IsNumeric(tmpTextBox.Text & Space(1)) = False Then
                strMessage = "データNoは数値を設定して下さい。"
                strSType = "S"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If
            If Math.Abs(CDbl(tmpTextBox.Text)) > 1000000000 Then              ' DBの制限 Long < DBの制限
                strSType = "S"
                strMessage = "入力値が大きすぎます。"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If

            ' Rewritten through CDbl, so "1,000" passes IsNumeric and becomes "1000", giving
            ' P_FormSet a plain number to put into the SQL.
            tmpTextBox.Text = CDbl(tmpTextBox.Text)
        End If


        tmpTextBox = Me.txtZaikoNow2
        tmpTextBox.Text = Trim(tmpTextBox.Text & Space(1))
        If tmpTextBox.Text <> "" Then
            If IsNumeric(tmpTextBox.Text & Space(1)) = False Then
                strMessage = "データNoは数値を設定して下さい。"
                strSType = "S"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If
            If Math.Abs(CDbl(tmpTextBox.Text)) > 1000000000 Then              ' DBの制限 Long < DBの制限
                strSType = "S"
                strMessage = "入力値が大きすぎます。"
                intDefButton = MsgBoxResult.Ok
                Call S_MsgBox(strMessage, strSType, intDefButton)
                tmpTextBox.Focus()

                Exit Function
            End If

            tmpTextBox.Text = CDbl(tmpTextBox.Text)
        End If

        ' Reached only when all four fields are empty or valid.
        P_DataCheck = True

    End Function

#End Region

#Region " P_FormSet (フォームセット処理) "
    Private Function P_FormSet() As Integer
        '   機能      : 表示データ探索           '
        '   返り値    : 件数                    '

        Dim cmd As System.Data.OleDb.OleDbCommand
        Dim objcmdRead As System.Data.OleDb.OleDbDataReader
        Dim i As Integer
        Dim StrWork As String
        Dim StrSelectPart As String
        Dim StrFromPart As String
        Dim StrWherePart As String
        Dim StrOrderByPart As String
        Dim strMessage As String
        Dim strSType As String

        ' i is both the row counter and the return value, so it stays 0 when ExecuteReader fails.
        i = 0

        ' The query takes every master column, including MAX_SHOSU, KazeiKbn, TaxHoho and SortId
        ' read later, plus stock columns under aliases such as BlanchNoZ and DeleteFlgZ so they do
        ' not clash with master columns of the same name.
        StrSelectPart = "SELECT "
        StrSelectPart = StrSelectPart & ObjStrTargetMaster & ".*, "
        StrSelectPart = StrSelectPart & "TblDtZaiko.CategoryId, "
        StrSelectPart = StrSelectPart & "TblDtZaiko.BlanchNo as BlanchNoZ, "
        StrSelectPart = StrSelectPart & "TblDtZaiko.SokoNo as SokoNoZ, "
        StrSelectPart = StrSelectPart & "TblDtZaiko.ZaikoNow, "
        StrSelectPart = StrSelectPart & "TblDtZaiko.ZaikoFuryoSu, "
        StrSelectPart = StrSelectPart & "TblDtZaiko.DeleteFlg as DeleteFlgZ "

        ' A LEFT JOIN keeps master items with no stock row; their stock columns come back Null
        ' unless a filter below requires a stock row.
        StrFromPart = "FROM " & ObjStrTargetMaster & " "
        StrFromPart = StrFromPart & "LEFT JOIN TblDtZaiko ON "
        StrFromPart = StrFromPart & ObjStrTargetMaster & ".IdKey = TblDtZaiko.IdKey "

        StrOrderByPart = "ORDER BY "

        ' Mode 10: group 1, group 2, name, code. Mode 11: name, group 1, group 2, code. Any other
        ' mode: SortId, name, kana, group 1, group 2, code. IdKey comes last in each order and
        ' breaks ties. The label shows the matching button's tooltip.
        Select Case ObjIntSortMode
            Case 10             ' 2:2 分類1 分類2 品名 CD
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".Grp1, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".Grp2,"
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".HINMEI, "  '2006/06/06
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".IdKey;"
                Me.lblSortInfo.Text = "並び：" & ToolTip1.GetToolTip(Me.CmdFkey10)
            Case 11             ' 3:3 品名 分類1  分類2 CD
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".HINMEI, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".Grp1, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".Grp2,"
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".IdKey;"
                Me.lblSortInfo.Text = "並び：" & ToolTip1.GetToolTip(Me.CmdFkey11)
            Case Else
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".SortId, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".HINMEI, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".HINMEI_KANA, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".Grp1, "
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".Grp2,"
                StrOrderByPart = StrOrderByPart & ObjStrTargetMaster & ".IdKey;"
                Me.lblSortInfo.Text = "並び：" & ToolTip1.GetToolTip(Me.CmdFkey9)
        End Select


        ' Base filter on every search: master rows with DeleteFlg '0' and ZikoKanriKbn 1.
        StrWherePart = "WHERE(" & ObjStrTargetMaster & ".DeleteFlg='0') "
        StrWherePart = StrWherePart & "AND (" & ObjStrTargetMaster & ".ZikoKanriKbn = 1) "

        ' With RadioButton2 checked an item needs a stock row (Null & ' ' trims to '') and either
        ' its current or its defective stock must not read '0'. An item with 0 and 0 is left out,
        ' and so is one with no stock row at all.
        If Me.RadioButton2.Checked Then
            StrWherePart = StrWherePart & "AND (trim(TblDtZaiko.IdKey & ' ')<>'') "
            StrWherePart = StrWherePart & "AND ((trim(TblDtZaiko.ZaikoNow & ' ')<>'0') "
            StrWherePart = StrWherePart & "OR (trim(TblDtZaiko.ZaikoFuryoSu & ' ')<>'0')) "
        End If

        ' Index 0 of each group combo means no filter, which is why S_FormClear sets both to 0;
        ' any later index adds an exact match on the combo text.
        If CmbGrp1.SelectedIndex > 0 Then
            StrWherePart = StrWherePart & "AND (" & ObjStrTargetMaster & ".Grp1 = '" & P_GetForDbSetString(Trim(CmbGrp1.Text & Space(1))) & "') "
        End If

        If CmbGrp2.SelectedIndex > 0 Then
            StrWherePart = StrWherePart & "AND (" & ObjStrTargetMaster & ".Grp2 = '" & P_GetForDbSetString(Trim(CmbGrp2.Text & Space(1))) & "') "
        End If

        '★品名
        If Trim(Me.txtSelString1.Text & Space(1)) <> "" Then _
        StrWherePart = StrWherePart &
                        "AND (" & ObjStrTargetMaster & ".HINMEI Like '%" & P_GetForDbSetString(Trim(Me.txtSelString1.Text & Space(1))) & "%') "

        '★カナ
        If Trim(Me.txtSelString2.Text & Space(1)) <> "" Then _
        StrWherePart = StrWherePart &
        "AND (" & ObjStrTargetMaster & ".HINMEI_KANA Like '%" & P_GetForDbSetString(Trim(Me.txtSelString2.Text & Space(1))) & "%') "

        '★社内向名
        If Trim(Me.txtSelString3.Text & Space(1)) <> "" Then _
    StrWherePart = StrWherePart &
        "AND (" & ObjStrTargetMaster & ".HINMEI_HIDE Like '%" & P_GetForDbSetString(Trim(Me.txtSelString3.Text & Space(1))) & "%') "


        '★検索文字入力チェック

        If (MjComFunc.P_CheckLongNumber(Trim(Me.txtSelIndex1.Text & "")) = False) Then
            ' Boxes that P_CheckLongNumber rejects are emptied, so they add no condition below.
            Me.txtSelIndex1.Text = ""
        End If

        If (MjComFunc.P_CheckLongNumber(Trim(Me.txtSelIndex2.Text & "")) = False) Then
            Me.txtSelIndex2.Text = ""
        End If

        ' "0" and empty both mean no code given. Two codes make an OR of two exact matches, not a
        ' range: 5 and 9 select IdKey 5 or IdKey 9. One code makes a single match.
        If Trim(Me.txtSelIndex1.Text & Space(1)) <> "0" And
            Trim(Me.txtSelIndex2.Text & Space(1)) <> "0" And
            IsNumeric(Trim(Me.txtSelIndex1.Text & Space(1))) = True And
            IsNumeric(Trim(Me.txtSelIndex2.Text & Space(1))) = True Then
            'IDキー 1と2が入力されている場合
            StrWherePart = StrWherePart &
            "AND ((" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex1.Text & Space(1)) & ") "
            StrWherePart = StrWherePart &
                    " OR  (" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex2.Text & Space(1)) & ")) "

        ElseIf Trim(Me.txtSelIndex1.Text & Space(1)) <> "0" And
                       IsNumeric(Trim(Me.txtSelIndex1.Text & Space(1))) = True Then      'IDキー 1が入力されている場合
            ' Only the first code box is filled (or the second is "0").
            StrWherePart = StrWherePart &
            "AND (" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex1.Text & Space(1)) & ") "

        ElseIf Trim(Me.txtSelIndex2.Text & Space(1)) <> "0" And
                       IsNumeric(Trim(Me.txtSelIndex2.Text & Space(1))) = True Then      'IDキー 2が入力されている場合
            StrWherePart = StrWherePart &
            "AND (" & ObjStrTargetMaster & ".IdKey = " & CInt(Me.txtSelIndex2.Text & Space(1)) & ") "
        End If

        '------------------------------------------------------------------------------------
        '在庫チェック
        If IsNumeric(Trim(Me.txtZaikoNow1.Text & Space(1))) = True Then
            ' The stock bounds compare TblDtZaiko.ZaikoNow, so with either bound set, items with
            ' no stock row drop out because their Null value satisfies neither comparison.
            StrWherePart = StrWherePart & "AND (TblDtZaiko.ZaikoNow >= " & CDbl(Me.txtZaikoNow1.Text & Space(1)) & ") "
        End If
        ' Upper bound, inclusive; with 10 and 20 in the two boxes an item with 10, 15 or 20 in
        ' stock is kept.
        If IsNumeric(Trim(Me.txtZaikoNow2.Text & Space(1))) = True Then
            StrWherePart = StrWherePart & "AND (TblDtZaiko.ZaikoNow <= " & CDbl(Me.txtZaikoNow2.Text & Space(1)) & ") "
        End If

        '★バーコード
        If Trim(Me.txtBarCode.Text & Space(1)) <> "" Then _
        StrWherePart = StrWherePart &
                        "AND (" & ObjStrTargetMaster & ".BarCode = '" & P_GetForDbSetString(Trim(Me.txtBarCode.Text & Space(1))) & "') "

        ' The full text is saved in ObjStrSql before running, so F8 prints this query even if
        ' reading the rows then fails.
        StrWherePart = StrWherePart & Space(1)

        ObjStrSql = StrSelectPart & StrFromPart & StrWherePart & StrOrderByPart
        '-----------------------------------------------------
        'レコード検索
        '-----------------------------------------------------
        cmd = New OleDb.OleDbCommand(ObjStrSql, PubCnDat)                               '用运行命令生成

        ' ExecuteReader runs inside this Try, so a SQL error there shows the message and returns
        ' 0. An exception while reading shows the message and keeps the rows filled so far.
        ' The failing row may be partly empty, because RowCount was raised before its cells were
        ' set, and it is still counted in the returned total.
        Try
            objcmdRead = cmd.ExecuteReader                                              '指定された、SQLステートメント」実行
            '-----------------------------------------------------
            'データ・リード
            '-----------------------------------------------------
            i = 0
            ' The grid grows one row per record before that row's cells are filled, so i - 1 is
            ' always the row being written.
            FpSpread1.Sheets(0).RowCount = i
            While objcmdRead.Read = True
                i = i + 1
                FpSpread1.Sheets(0).RowCount = i
                'Line No
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.IdKey).Value = objcmdRead("IdKey").ToString & ""  'IdKey                               
                '全番号
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.BarCode).Value = objcmdRead("BarCode").ToString & ""    'バーコード
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.Grp1).Value = objcmdRead("Grp1").ToString & ""      '分類１
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.Grp2).Value = objcmdRead("Grp2").ToString & ""      '分類２
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.HINMEI).Value = objcmdRead("HINMEI").ToString & ""  '品名

                ' Price and cost are shown with thousands separators and no decimals.
                StrWork = objcmdRead("PRICE").ToString & ""
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.PRICE).Value = P_NumFormatVB(StrWork, "#,##0")         '単価小数点なし

                StrWork = objcmdRead("ZaikoNow").ToString & ""
                ' Stock formats add the suffix that P_GetNumFormatShosu returns for the item's
                ' MAX_SHOSU, so each row can show its own number of decimals; CInt needs MAX_SHOSU
                ' to be a non-Null number, and a failure ends the loop through the Catch.
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.ZaikoNow).Value = P_NumFormatVB(StrWork, "#,##0" & P_GetNumFormatShosu(CInt(objcmdRead("MAX_SHOSU").ToString)))         '現在在庫

                StrWork = objcmdRead("ZaikoFuryoSu").ToString & ""
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.ZaikoFuryoSu).Value = P_NumFormatVB(StrWork, "#,##0" & P_GetNumFormatShosu(CInt(objcmdRead("MAX_SHOSU").ToString)))    '不良在庫


                'コンボボックスの場合は値を文字に変換

                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.KazeiKbnNm).Value = ComMjComboBox.P_TransComboConst_KazeiKbn(CInt(Int(objcmdRead("KazeiKbn").ToString)))
                ' KazeiKbn and TaxHoho are turned to numbers and then to their display texts; the
                ' raw KazeiKbn is also kept in the zero-width KazeiKbn column.
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.TaxHoho).Value = ComMjComboBox.P_TransComboConst_TaxHoho(CInt(Int(objcmdRead("TaxHoho").ToString)))
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.HINMEI_KANA).Value = objcmdRead("HINMEI_KANA").ToString & ""        '品名フリガナ
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.HINMEI_HIDE).Value = objcmdRead("HINMEI_HIDE").ToString & ""        '品名社内呼称
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.HINMEI_NOTE).Value = objcmdRead("HINMEI_NOTE").ToString & ""        '品名備考

                StrWork = objcmdRead("GENKA").ToString & ""
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.GENKA).Value = P_NumFormatVB(StrWork, "#,##0")     '原価小数点なし
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.KazeiKbn).Value = objcmdRead("KazeiKbn").ToString & ""      '課税区分
                '★並び
                If IsNumeric(objcmdRead("SortId").ToString & "") = True Then
                    ' A non-numeric or Null SortId leaves the order cell empty instead of failing.
                    StrWork = objcmdRead("SortId").ToString & ""
                    FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.SortID).Value = P_NumFormatVB(StrWork, "#,##0") '小数点なし
                Else
                    FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.SortID).Value = ""
                End If
                '非表示カラムセット
                FpSpread1.Sheets(0).Cells(i - 1, ObjSpd.EndCol).Value = ""      'dummy

            End While

        Catch ex As Exception
            strMessage = ex.Message.ToString() & vbCrLf & "P_FormSet"
            strSType = "S"
            Dim intDefButton As Integer = MsgBoxResult.Ok
            Call S_MsgBox(strMessage, strSType, intDefButton)
        End Try

        ' Count of rows added to the grid; F1 shows the "0 records" message when this is 0.
        P_FormSet = i

        ' The reader stays Nothing when ExecuteReader fails, hence the check before closing it;
        ' the command is always disposed.
        If objcmdRead IsNot Nothing Then objcmdRead.Close() 'DataReaderクローズ
        cmd.Dispose()                                                               'コマンドオブジェクト開放
    End Function

#End Region

#Region " S_FormClear (クリアー処理) "
    Private Sub S_FormClear()
        '   機能      : フォームクリア          '
        '   返り値    : なし                    '

        '-----------------------------------------------------
        '値を初期化
        '-----------------------------------------------------


        Me.txtSelString1.Text = ""
        Me.txtSelString2.Text = ""
        Me.txtSelString3.Text = ""

        Me.txtSelIndex1.Text = ""
        Me.txtSelIndex2.Text = ""

        Me.txtZaikoNow1.Text = ""
        Me.txtZaikoNow2.Text = ""

        Me.txtBarCode.Text = ""

        ' Index 0 is the no-filter entry that P_FormSet skips, and checking RadioButton2 makes
        ' searches show only items that have stock, unless RadioButton1 is chosen.
        Me.CmbGrp1.SelectedIndex = 0
        Me.CmbGrp2.SelectedIndex = 0


        Me.RadioButton2.Checked = True


    End Sub

#End Region

#Region " S_Selected (在庫情報選択イベント) "

    '-------------------------------------------------------------------------------
    'S_Selected
    '   引き数　　：InIntRow : 選択行
    '   機能説明　：
    '   関数定義　：private sub
    '   備　考　　：選択
    '-------------------------------------------------------------------------------
    Private Sub S_Selected(ByVal InIntRow As Integer)
        'マウスクリック処理
        PubStrSelectIndex1 = FpSpread1.ActiveSheet.Cells(InIntRow, ObjSpd.IdKey).Value
        ' The code is read from the row given by the caller (the active row for F5) and left in
        ' PubStrSelectIndex1 for whoever opened this form; closing then runs FormClosed.
        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, since every handler here uses the designer's controls.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()


        ' InitializeComponent() 呼び出しの後で、初期化を追加します。
    End Sub


#Region "  イベントプロシージャ "

    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        ' The grid never keeps focus: focus is sent on to the first group combo, including after a
        ' successful F1 search.
        Me.CmbGrp1.Focus()
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged     'ラジオボタンのいずれかの値が変わった時
        ' Ignored during Load, while S_FormClear sets RadioButton2.
        If Me.ObjBlnFirst = True Then          '初回読み込み時処理されるため、通過させず
            Exit Sub
        End If
        Dim rbSelect As System.Windows.Forms.RadioButton = TryCast(sender, System.Windows.Forms.RadioButton)
        If Not rbSelect Is Nothing Then
            ' Switching options raises this event for both buttons, once unchecking and once
            ' checking; only the newly checked one reruns the F1 search, so each switch searches
            ' once.
            If rbSelect.Checked Then                    ' Trueの場合通過
                Call CmdFkey_Click(CmdFkey1, e)
                Exit Sub                                ' 処理終了

            End If
        End If

    End Sub


#End Region

    Private Sub txtZaikoNow1_TextChanged(sender As Object, e As EventArgs) Handles txtZaikoNow1.TextChanged

    End Sub

    Private Sub txtBarCode_TextChanged(sender As Object, e As EventArgs) Handles txtBarCode.TextChanged

    End Sub
End Class
