' Shows the detail lines of one sales order in a FarPoint spread. When opened for return entry, it
' lets the user tick lines and hands them back as tab-separated strings. On load it reads the
' order number, customer name and job mode from shared public variables, picks the detail and
' product master tables by product kind, builds the grid in S_SpdInit and then fills it in
' P_FormSet; P_FormSet must run second because it writes into the columns S_SpdInit creates. In
' job mode 1 only stock-managed lines with quantity still left to return are listed and the check
' column is shown, and F10 runs S_Selected to fill PubStrTblArg001 and close. Function keys are
' routed through CmdFkey_Click, and the window size is restored from and saved to FormSize.ini
' under the same key.
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

'******************************************************
'　業務用品全体で利用するモジュール（当モジュールでの利用を前提）
'******************************************************

Public Class ComFrmDtOrderLineVmem

    '******************************************************
    '　プロパティ
    '******************************************************

    '最小ウィンドウサイズ
    Private ObjIntMinWidth As Integer                       '幅
    ''' <summary>
    ''' The minimum width and height are taken from the designer size in Load before any saved size
    ''' is applied, and Resize never lets the form shrink below them.
    ''' </summary>
    Private ObjIntMinHeigt As Integer                       '高

    '実行状況を格納する
    Private ObjIntJobMode As Integer                        '1:返品入力時の明細データ選択

    ''' <summary>
    ''' Detail table name used in every part of the query built by P_FormSet; Load sets it from
    ''' PubIntProductOfKind, so it must be set before P_FormSet runs.
    ''' </summary>
    Private ObjStrTargetDataMember As String                '処理対象の明細データを定義
    ''' <summary>
    ''' Product master table joined to the detail lines; its ZikoKanriKbn and MAX_SHOSU columns are
    ''' read back as ZikoKanriKbn_MF and MAX_SHOSU_MF.
    ''' </summary>
    Private ObjStrTargetTblMfShohin As String               '品名マスタのテーブル名

    '******************************************************
    '　列挙定義
    '******************************************************

    'スプレッドの列挙体定義
    Private Const ObjSpdColMax As Integer = 22              'スプレッド 列数
    ''' <summary>
    ''' Column positions used as indexes everywhere in the grid; ObjSpdColMax is 22 because the
    ''' members run 0 through 21, so adding a column means raising that count as well.
    ''' </summary>
    Public Enum ObjSpd                                      'スプレッド 列位置
        ''' <summary>
        ''' The only editable column: a check box, shown only when the job mode is not 0, whose True
        ''' values S_Selected collects.
        ''' </summary>
        ChkBox = 0
        BlcNo = 1
        MfShohinIdKey = 2
        Grp1 = 3
        Grp2 = 4
        Grp3 = 5
        Grp4 = 6
        HINMEI = 7
        HINMEI_KANA = 8
        HINMEI_HIDE = 9
        HINMEI_NOTE = 10
        PRICE = 11
        Suryo = 12
        UNIT_NM = 13
        ZaikoKanriKbn = 14                                  '在庫管理
        TotalPRICE = 15
        GENKA = 16
        TotalGENKA = 17
        KazeiKbn = 18
        ''' <summary>
        ''' Holds the return status text derived in P_FormSet from the quantity and YobiNum1, while
        ''' YobiNum1 keeps the raw number in a zero-width column.
        ''' </summary>
        YobiNum1View = 19
        YobiNum1 = 20
        ''' <summary>
        ''' Filled from the product master's MAX_SHOSU, kept in a hidden column and passed out as
        ''' the last field of each selected line.
        ''' </summary>
        MAX_SHOSU = 21                                      '非表示項目 返品可能数量
    End Enum

    '******************************************************
    '　スプレッド
    '******************************************************

    'スプレッド　見出し
    Dim gc1 As GradientHeaderRenderer           '1列目
    ''' <summary>
    ''' The three renderers are created once in S_SpdInit, for the column header row, the row header
    ''' column and the sheet corner in that order.
    ''' </summary>
    Dim gc2 As GradientHeaderRenderer           '2～81列目
    Dim gc3 As GradientHeaderRenderer

    'スプレッド　罫線
    Private lBorder1 As LineBorder
    ''' <summary>
    ''' Borders paired with gc1, gc2 and gc3 in S_SpdInit and assigned to the same three header
    ''' areas.
    ''' </summary>
    Private lBorder2 As LineBorder
    Private lBorder3 As LineBorder

    '******************************************************
    '　フォーム処理
    '******************************************************

#Region "　基本処理"

    ''' <summary>
    ''' フォームクロース認識処理
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>セル内の入力文字を全選択表示する</remarks>
    Private Sub ComFrmDtOrderLineVmem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'プロパティの保存
        ComMjForm.P_PutFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, Me.Height, Me.Width)

        ' The size is written first, while Me.Height and Me.Width can still be read, under the
        ' same key that Load uses to restore it; the form is disposed only after that.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Fキー操作制御処理
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>フォームを閉じる</remarks>
    Private Sub ComFrmDtOrderLineVmem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim ObjIntKeyCode As Short                          'キーコード
        Dim ObjIntShift As Short                            'Shiftステータス
        Dim ObjIntCtrlCheck As Short

        '変数設定
        ObjIntKeyCode = e.KeyCode
        ' Integer division of KeyData by &H10000 keeps only the modifier bits (Shift, Control,
        ' Alt), so the value is 0 only when no modifier is held; Shift+F1, for example, gives 1
        ' and no function key action runs.
        ObjIntShift = e.KeyData \ &H10000

        ' Control alone sets this flag; together with the shift check below, function keys act
        ' only when pressed without any modifier.
        If e.Modifiers = Keys.Control Then
            ObjIntCtrlCheck = 1
        Else
            ObjIntCtrlCheck = 0
        End If

        If ObjIntCtrlCheck = 0 Then
            If ObjIntShift = 0 Then

                Select Case ObjIntKeyCode
                    ' Enter triggers nothing here and is left to the focused control.
                    Case System.Windows.Forms.Keys.Return             'Returnキー
                        Exit Sub

                    ' Each key checks only Enabled; CmdFkey_Click then ignores buttons with blank
                    ' captions, so keys whose buttons were left blank in Load do nothing.
                    Case Windows.Forms.Keys.F1      'F1
                        If CmdFkey1.Enabled = True Then CmdFkey_Click(CmdFkey1, e)

                    Case Windows.Forms.Keys.F2      'F2
                        If CmdFkey2.Enabled = True Then CmdFkey_Click(CmdFkey2, e)

                    Case Windows.Forms.Keys.F3      'F3
                        If CmdFkey3.Enabled = True Then CmdFkey_Click(CmdFkey3, e)

                    Case Windows.Forms.Keys.F4      'F4
                        If CmdFkey4.Enabled = True Then CmdFkey_Click(CmdFkey4, e)

                    Case Windows.Forms.Keys.F5      'F5
                        If CmdFkey5.Enabled = True Then CmdFkey_Click(CmdFkey5, e)

                    Case Windows.Forms.Keys.F6      'F6
                        If CmdFkey6.Enabled = True Then CmdFkey_Click(CmdFkey6, e)

                    Case Windows.Forms.Keys.F7      'F7
                        If CmdFkey7.Enabled = True Then CmdFkey_Click(CmdFkey7, e)

                    Case Windows.Forms.Keys.F8      'F8
                        If CmdFkey8.Enabled = True Then CmdFkey_Click(CmdFkey8, e)

                    Case Windows.Forms.Keys.F9      'F9
                        If CmdFkey9.Enabled = True Then CmdFkey_Click(CmdFkey9, e)

                    Case Windows.Forms.Keys.F10      'F10
                        ' When F10 is disabled an Escape keystroke is sent instead, and any error
                        ' raised by SendKeys is ignored.
                        If CmdFkey10.Enabled = True Then
                            Call CmdFkey_Click(CmdFkey10, e)
                        Else
                            On Error Resume Next
                            SendKeys.Send("{ESC}")
                            On Error GoTo 0
                        End If

                    Case Windows.Forms.Keys.F11     'F11
                        If CmdFkey11.Enabled = True Then CmdFkey_Click(CmdFkey11, e)

                    Case Windows.Forms.Keys.F12     'F12
                        If CmdFkey12.Enabled = True Then CmdFkey_Click(CmdFkey12, e)

                End Select

            End If
        End If

    End Sub

    ''' <summary>
    ''' フォームロード認識処理
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>初期処理を行う</remarks>
    Private Sub ComFrmDtOrderLineVmem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '変数宣言
        Dim ObjIntTabIndex As Short                         'TabIndex用カウンタ

        '------------------------------
        'キー動作
        '------------------------------

        Me.KeyPreview = True

        '------------------------------
        'フォーム位置設定
        '------------------------------

        'スタートポジション：フォーム中央
        Me.StartPosition = FormStartPosition.CenterScreen

        ' Captured before the saved size is restored, so the minimum is the designer size, not the
        ' last saved one.
        ObjIntMinWidth = Me.Width                           '幅
        ObjIntMinHeigt = Me.Height                          '高

        'プロパティの復元チェック
        On Error Resume Next
        ' The stored size is applied when found; when the call returns False the form opens
        ' maximized. Errors in the restore and in centering are ignored by On Error Resume Next.
        If ComMjForm.P_GetBeforeFormSizeData(ComMjVariable.PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, ObjIntMinHeigt, ObjIntMinWidth, Me.Height, Me.Width) = False Then
            Me.WindowState = FormWindowState.Maximized
        End If
        ComMjForm.S_MoveFormCenter(Me)
        On Error GoTo 0

        'ファンクションキー見出し
        Dim ButtonArray As Button() = New Button() {CmdFkey1, _
                                                    CmdFkey2, _
                                                    CmdFkey3, _
                                                    CmdFkey4, _
                                                    CmdFkey5, _
                                                    CmdFkey6, _
                                                    CmdFkey7, _
                                                    CmdFkey8, _
                                                    CmdFkey9, _
                                                    CmdFkey10, _
                                                    CmdFkey11, _
                                                    CmdFkey12}
        ' All twelve captions are cleared and tab stops removed; a key becomes active only when a
        ' caption is set below, because CmdFkey_Click exits for a blank caption.
        For ObjIntTabIndex = 0 To ButtonArray.Length - 1
            ButtonArray(ObjIntTabIndex).Text = ""
            ButtonArray(ObjIntTabIndex).TabStop = False
        Next

        '実行状況を識別
        ObjIntJobMode = PubIntCtrl001
        ' PubIntCtrl001 gives the job mode: 1 is selection of detail lines for return entry, with
        ' F10 to confirm and F12 to cancel, and any other value is browse only, with F12 to go
        ' back. The mode must be read before S_SpdInit and P_FormSet, which both branch on it.
        If ObjIntJobMode = 1 Then
            'ファンクションキー見出し
            CmdFkey10.Text = "F10:確定"
            CmdFkey12.Text = "F12:中止"
        Else
            CmdFkey12.Text = "F12:戻る"
        End If

        'ミスによる変換の切換防止
        Dim imap As InputMap
        ' F3 is mapped to no action inside the spread while it or a child has focus, so the grid
        ' does not react to F3.
        imap = FpSpread1.GetInputMap(InputMapMode.WhenAncestorOfFocused)

        imap.Put(New Keystroke(Keys.F3, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        'フォーム名
        Me.Text = MjComFileCtrl.P_GetVersion(0)
        Me.Text = Me.Text & " 販売明細データ照会" & PubStrProductNameShort

        '処理対象の明細を識別
        Select Case PubIntProductOfKind
            ' Product kind 4 reads TblDtOrderMember joined with TblMfShohin; every other value
            ' uses the Han tables.
            Case 4
                ObjStrTargetDataMember = "TblDtOrderMember"
                ObjStrTargetTblMfShohin = "TblMfShohin"
            Case Else
                ObjStrTargetDataMember = "TblDtOrderHanMember"
                ObjStrTargetTblMfShohin = "TblMfShohinHan"
        End Select

        ' The order number label is also the query parameter in P_FormSet and the first field of
        ' each line S_Selected returns, and the customer name label is returned too, so both must
        ' be set before those run.
        lblOrderNo.Text = PubStrCtrl001
        lblCutomerName.Text = PubStrCtrl002

        lblInfo.Text = ""

        'スプレッド初期処理
        Call S_SpdInit()

        '画面初期処理
        If P_FormSet() = 0 Then
            ' A result of zero can also mean the order has lines but none passed the return filter
            ' of job mode 1.
            Call ComMjMsgBox.S_MsgBox("登録された明細データは０件です。", "I", 1)
        End If

    End Sub

    ''' <summary>
    ''' フォームサイズ変更認識
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks>自動サイズ変更</remarks>
    Private Sub ComFrmDtOrderLineVmem_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        '最小値の制限
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth                 '幅
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt               '高

        ' The spread and the function key panel follow the form size with fixed margins, and the
        ' panel sits 80 pixels above the bottom edge.
        FpSpread1.Height = Me.Height - 125
        FpSpread1.Width = Me.Width - 30

        'ファンクションキー
        Panel1.Height = 33
        Panel1.Left = 2
        Panel1.Width = Me.Width - 14
        Panel1.Top = Me.Height - 80

        Dim ButtonArray As Button() = New Button() {CmdFkey1, _
                                                    CmdFkey2, _
                                                    CmdFkey3, _
                                                    CmdFkey4, _
                                                    CmdFkey5, _
                                                    CmdFkey6, _
                                                    CmdFkey7, _
                                                    CmdFkey8, _
                                                    CmdFkey9, _
                                                    CmdFkey10, _
                                                    CmdFkey11, _
                                                    CmdFkey12}
        Dim ObjIntTabIndex As Integer                       'TabIndex用カウンタ
        Dim ObjIntButtonWidth As Integer                        '一時格納用

        ' The 65 leaves room for thirteen 5-pixel gaps (a left margin, eleven gaps between buttons
        ' and one at the right), and the rest is split twelve ways and truncated. For a form 1000
        ' wide the panel is 986, so (986 - 65) / 12 = 76.75 and each button is 76 wide; the last
        ' one starts at 5 + 11 * 81 = 896.
        ObjIntButtonWidth = Int((Panel1.Width - 65) / 12)

        ButtonArray(0).Left = 5
        ButtonArray(0).Top = 5
        ButtonArray(0).Width = ObjIntButtonWidth
        ButtonArray(0).Height = 20
        ButtonArray(0).TabStop = False
        ' Each later button is placed 5 pixels to the right of the one before and copies its top,
        ' width and height, so only button 0 is set explicitly.
        For ObjIntTabIndex = 0 To ButtonArray.Length - 2
            ButtonArray(ObjIntTabIndex + 1).Left = ButtonArray(ObjIntTabIndex).Left + ButtonArray(ObjIntTabIndex).Width + 5
            ButtonArray(ObjIntTabIndex + 1).Top = ButtonArray(ObjIntTabIndex).Top
            ButtonArray(ObjIntTabIndex + 1).Width = ButtonArray(ObjIntTabIndex).Width
            ButtonArray(ObjIntTabIndex + 1).Height = ButtonArray(ObjIntTabIndex).Height
        Next

    End Sub

    ''' <summary>
    ''' Exitボタンクリック時処理処理
    ''' </summary>
    ''' <param name="sender">コントロールオブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey12.Click, CmdFkey11.Click, CmdFkey10.Click, CmdFkey9.Click, CmdFkey8.Click, CmdFkey7.Click, CmdFkey6.Click, CmdFkey5.Click, CmdFkey4.Click, CmdFkey3.Click, CmdFkey2.Click, CmdFkey1.Click

        ' A disabled button or one with a blank caption does nothing; this is how keys left
        ' uncaptioned in Load are ignored, whether reached by a click or through the KeyDown
        ' handler.
        If Trim((CType(sender, Button)).Text & "") = "" Or (CType(sender, Button)).Enabled = False Then

            ' For F10 an Escape keystroke is sent, as in KeyDown; this happens in every mode
            ' except 1, where F10 has a caption.
            If (CType(sender, Button)).Name = CmdFkey10.Name Then
                '呼び出し元のボタンへフォーカスを設定後、Enterkey処理を行う
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        Select Case (CType(sender, Button)).Name

            ' F1, F3, F5 and F8 have no action, and since their captions stay blank, control
            ' returns before reaching these cases.
            Case CmdFkey1.Name 'F1キー
                'F1:

            Case CmdFkey3.Name 'F3キー
                'F3:

            Case CmdFkey5.Name 'F5キー
                'F5:

            Case CmdFkey8.Name 'F8キー
                'F8:

            Case CmdFkey10.Name 'F10
                ' Collects the ticked lines; the form closes only when at least one was ticked.
                Call S_Selected()

            Case CmdFkey12.Name 'F12
                ' In return mode a No answer keeps the form open, while in browse mode the form
                ' closes at once.
                If ObjIntJobMode = 1 Then
                    If ComMjMsgBox.P_MsgYorN("返品データ選択を中止してよろしいですか？", 0, 1) = False Then
                        Exit Sub
                    End If
                End If

                ' Closing raises FormClosed, which saves the size and disposes the form.
                Me.Close()                                  'フォームを閉じる

            Case Else

        End Select

    End Sub

#End Region

#Region "　内部処理"

    ''' <summary>
    ''' スプレッド初期処理
    ''' </summary>
    ''' <remarks>スプレッドへの初期設定</remarks>
    Private Sub S_SpdInit()

        'チェックボックス
        Dim ObjSpdChkBox As CheckBoxCellType

        '基本スプレッドスタイル定義
        Dim spspdstinf As FarPoint.Win.Spread.StyleInfo = New FarPoint.Win.Spread.StyleInfo

        'スプレッドシート初期化
        FpSpread1.ActiveSheet.ColumnCount = ObjSpdColMax
        ' Setting the row count to 0 drops any existing rows before P_FormSet adds them one by
        ' one.
        FpSpread1.ActiveSheet.RowCount = 0

        ' Browse mode (0) gives the check column zero width and also hides it further down; any
        ' other mode shows it 50 wide.
        If ObjIntJobMode = 0 Then
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ChkBox, 0)
        Else
            FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ChkBox, 50)
        End If
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.BlcNo, 30)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.MfShohinIdKey, 100)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp1, 50)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp2, 50)
        ' Grp3 and Grp4 get zero width here and are also hidden below; YobiNum1 and MAX_SHOSU get
        ' zero width as well.
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp3, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Grp4, 0)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI, 200)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_KANA, 200)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_HIDE, 200)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.HINMEI_NOTE, 200)
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.PRICE, 80)                  '単価
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.Suryo, 80)                  '数量
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.UNIT_NM, 80)                '単位
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.ZaikoKanriKbn, 100)          '在庫管理
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalPRICE, 80)             '合計
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.GENKA, 80)                  '原価
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.TotalGENKA, 80)             '原価計
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.KazeiKbn, 80)               '課税区分
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.YobiNum1View, 80)           '返品状態
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.YobiNum1, 0)                '予備番号１
        FpSpread1.ActiveSheet.SetColumnWidth(ObjSpd.MAX_SHOSU, 0)               '返品可能数量

        'スプレッド背景色（一行毎）
        With FpSpread1.ActiveSheet
            .AlternatingRows(0).BackColor = Color.LightCyan
        End With

        'スプレッドタイトル
        FpSpread1.ActiveSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        ' AutoText Blank removes the default header captions so only the texts set here appear;
        ' YobiNum1 and MAX_SHOSU get no header text.
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.ChkBox).Text = "選択"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.BlcNo).Text = "枝"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.MfShohinIdKey).Text = "品CD"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Grp1).Text = "分類1"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Grp2).Text = "分類2"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Grp3).Text = "分類3"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Grp4).Text = "分類4"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.HINMEI).Text = "品　名"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.HINMEI_KANA).Text = "カナ"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.HINMEI_HIDE).Text = "社内名称"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.HINMEI_NOTE).Text = "備　考"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.PRICE).Text = "単価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.Suryo).Text = "数量"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.UNIT_NM).Text = "単位"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.ZaikoKanriKbn).Text = "在庫管理"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.TotalPRICE).Text = "合計"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.GENKA).Text = "原価"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.TotalGENKA).Text = "原価計"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.KazeiKbn).Text = "課税区分"
        FpSpread1.ActiveSheet.ColumnHeader.Cells.Get(0, ObjSpd.YobiNum1View).Text = "返品状態"

        'スタイルの初期定義（新規スタイル設定）
        '※Spread内にスタイルがすでに作成されていれば、以後同名のものは更新、なければ新規作成。
        'フォーマットの設定は、スタイル内で設定してください。

        'データエリア(スタイル名はあらかじめ規定されており、"DataAreaDefault"となります）についてのスタイルを定義します。
        Dim NamedSt As New FarPoint.Win.Spread.NamedStyle("StyleData")

        ' The named style StyleData inherits from the predefined DataAreaDefault and sets a 9
        ' point font. The sheet default style takes it as parent, so every data cell uses that
        ' font unless overridden.
        NamedSt.Font = New Font("ＭＳ Ｐゴシック", 9)
        NamedSt.Parent = "DataAreaDefault"

        'シートにスタイルを設定します
        FpSpread1.ActiveSheet.DefaultStyle.Parent = "StyleData"
        FpSpread1.NamedStyles.Add(NamedSt)

        spspdstinf = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)
        spspdstinf.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, spspdstinf)               '名称

        '行ヘッダー部の非表示設定
        FpSpread1.ActiveSheet.RowHeader.Visible = False

        'チェックボックス
        ObjSpdChkBox = New CheckBoxCellType
        ' The caption is empty so the check box shows only the box, centered in its column.
        ObjSpdChkBox.Caption = ""
        FpSpread1.ActiveSheet.Columns.Get(ObjSpd.ChkBox).CellType = ObjSpdChkBox
        FpSpread1.ActiveSheet.Columns.Get(ObjSpd.ChkBox).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center

        'セルタイプ設定
        Dim objTypeTextBox As New TextCellType

        objTypeTextBox.Multiline = False                    'テキストボックスの入力モード
        objTypeTextBox.WordWrap = False                     'テキストボックスを折り返し
        ' Every column from BlcNo to MAX_SHOSU shares this one read-only text cell type, so
        ' nothing but the check column can be edited.
        objTypeTextBox.ReadOnly = True                      'リードオンリー(入力は受け付けない)

        Dim ObjIntCnt As Integer                            '一時格納用
        For ObjIntCnt = ObjSpd.BlcNo To ObjSpd.MAX_SHOSU      'スプレッドの列設定
            FpSpread1.ActiveSheet.Columns.Get(ObjIntCnt).CellType = objTypeTextBox

            '文字表示位置の設定
            Select Case ObjIntCnt
                ' Number columns align right, the stock and tax category columns and YobiNum1 are
                ' centered, and text columns align left.
                Case ObjSpd.BlcNo, ObjSpd.MfShohinIdKey, _
                                     ObjSpd.PRICE, ObjSpd.Suryo, _
                                     ObjSpd.TotalPRICE, ObjSpd.GENKA, ObjSpd.TotalGENKA
                    FpSpread1.ActiveSheet.Columns.Get(ObjIntCnt).HorizontalAlignment = CellHorizontalAlignment.Right
                Case ObjSpd.ZaikoKanriKbn, _
                                     ObjSpd.KazeiKbn, ObjSpd.YobiNum1
                    FpSpread1.ActiveSheet.Columns.Get(ObjIntCnt).HorizontalAlignment = CellHorizontalAlignment.Center
                Case Else
                    FpSpread1.ActiveSheet.Columns.Get(ObjIntCnt).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select
        Next

        '非表示項目
        FpSpread1.ActiveSheet.Columns.Get(ObjSpd.Grp3).Visible = False
        FpSpread1.ActiveSheet.Columns.Get(ObjSpd.Grp4).Visible = False
        ' HINMEI_NOTE keeps its 200 width but is hidden, so its data is loaded yet never shown.
        FpSpread1.ActiveSheet.Columns.Get(ObjSpd.HINMEI_NOTE).Visible = False
        FpSpread1.ActiveSheet.Columns.Get(ObjSpd.MAX_SHOSU).Visible = False                    '返品可能数量
        If ObjIntJobMode = 0 Then
            FpSpread1.ActiveSheet.Columns.Get(ObjSpd.ChkBox).Visible = False
        End If

        '※ここから　見栄え

        'グラデーションスタイル（見出し：一行目）
        'System.Drawing.Drawing2D.LinearGradientMode 
        '・LinearGradient グラデーションのスタイル
        '　ForwardDiagonal(45度の方向)
        '　Horizontal
        '　Vertical
        '　BackwardDiagonal(135度の方向)
        gc1 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(&HFF, CType(80, Byte), CType(0, Byte)), System.Drawing.Color.FromArgb(&HFF, CType(200, Byte), CType(0, Byte)), Drawing2D.LinearGradientMode.Vertical)
        ' The column header row uses a vertical gradient, while the row header column and the
        ' corner use the same colors with a horizontal one.
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Renderer = gc1
        ' The LineBorder flags are left, top, right and bottom: the header row draws only its
        ' right edge, the row header only its bottom, and the corner both.
        lBorder1 = New LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        FpSpread1.ActiveSheet.ColumnHeader.Rows(0).Border = lBorder1

        'グラデーションスタイル（見出し：一列目）
        gc2 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(&HFF, CType(80, Byte), CType(0, Byte)), System.Drawing.Color.FromArgb(&HFF, CType(200, Byte), CType(0, Byte)), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Renderer = gc2
        lBorder2 = New LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        FpSpread1.ActiveSheet.RowHeader.Columns(0).Border = lBorder2

        'グラデーションスタイル（見出し：左上隅）
        gc3 = New GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, System.Drawing.Color.FromArgb(&HFF, CType(80, Byte), CType(0, Byte)), System.Drawing.Color.FromArgb(&HFF, CType(200, Byte), CType(0, Byte)), Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.ActiveSheet.SheetCornerStyle.Renderer = gc3
        lBorder3 = New LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        FpSpread1.ActiveSheet.SheetCornerStyle.Border = lBorder3

        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.RoyalBlue

        '左上隅には横線・縦線を表示させない
        FpSpread1.ActiveSheet.SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        FpSpread1.ActiveSheet.SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        'スプレッドその他設定
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D                 '外枠

        ' Users may widen or narrow columns but cannot change row heights.
        FpSpread1.ActiveSheet.Columns.Default.Resizable = True      '列幅の変更を許可する（カスタマイズ：許可→非許可）(標準=True)
        FpSpread1.ActiveSheet.Rows.Default.Resizable = False        '行高の変更を許可する（カスタマイズ：許可→非許可）(標準=True)

    End Sub

    ''' <summary>
    ''' フォームセット処理
    ''' </summary>
    ''' <remarks>データベースから取得した内容でフォームの値を更新する</remarks>
    Private Function P_FormSet() As Integer

        'コマンドクラス宣言
        Dim objCmd As OleDbCommand

        '入力タイプ受け取り
        Dim objDataReader As OleDbDataReader

        ' Counts the rows actually added to the grid; it is also one more than the index of the
        ' row being written, and it becomes the return value.
        Dim ObjIntSqlCnt As Integer

        ' Quantity and YobiNum1 both default to 0 when the column is null or not numeric.
        Dim ObjDblSuryo As Double
        Dim ObjDblYobiNum1 As Double
        ' True when the current reader row should become a grid row.
        Dim ObjBlnStockCtrlFlag As Boolean

        Dim ObjStrZaikoKanriKbn As String

        'カウンタ初期化
        P_FormSet = 0

        '------------------------------
        'SQL文作成
        'スキーマ情報取得
        '------------------------------
        Dim ObjStrSQL As String
        Dim ObjStrFrom As String
        Dim ObjStrWhere As String
        Dim ObjStrOrderBy As String

        '取得項目
        ObjStrSQL = "SELECT "
        ' Selects all detail columns plus the two master columns under _MF aliases, so the master
        ' values are read apart from the detail columns.
        ObjStrSQL = ObjStrSQL & ObjStrTargetDataMember & ".*, "
        ObjStrSQL = ObjStrSQL & ObjStrTargetTblMfShohin & ".ZikoKanriKbn AS ZikoKanriKbn_MF, "
        ObjStrSQL = ObjStrSQL & ObjStrTargetTblMfShohin & ".MAX_SHOSU AS MAX_SHOSU_MF "

        '結合テーブル作成
        ObjStrFrom = "FROM " & ObjStrTargetDataMember & " "
        ' The LEFT JOIN on MfShohinIdKey = IdKey keeps detail lines with no master row; their _MF
        ' fields come back null and are then treated as blank.
        ObjStrFrom = ObjStrFrom & "LEFT JOIN " & ObjStrTargetTblMfShohin & " ON "
        ObjStrFrom = ObjStrFrom & ObjStrTargetDataMember & ".MfShohinIdKey = " & ObjStrTargetTblMfShohin & ".IdKey "

        'Where節
        ObjStrWhere = "WHERE(" & ObjStrTargetDataMember & ".OrderNo=?) "

        ' Lines come back in BlcNo order, which is also the order the rows are added.
        ObjStrOrderBy = "ORDER BY " & ObjStrTargetDataMember & ".BlcNo "

        '検索用コマンド作成
        objCmd = New OleDbCommand(ObjStrSQL & ObjStrFrom & ObjStrWhere & ObjStrOrderBy, PubCnDat)
        ' OleDb binds ? markers by position, so the @OrderNo name is only a label. The label text
        ' gets a trailing space and is then trimmed, so a Nothing text still yields a string.
        objCmd.Parameters.AddWithValue("@OrderNo", Trim(lblOrderNo.Text & Space(1)))

        'コマンドの実行
        objDataReader = objCmd.ExecuteReader()
        ' The Finally closes the reader and disposes the command once reading has started, even
        ' when a row fails to convert.
        Try

        ObjIntSqlCnt = 0

        '件数分ループ
        FpSpread1.Sheets(0).RowCount = ObjIntSqlCnt
        Do While objDataReader.Read

            ' A value that is null, blank or not numeric counts as 0; otherwise the trimmed text
            ' is converted to Double implicitly.
            If IsNumeric(Trim(objDataReader("Suryo").ToString & "")) = True Then
                ObjDblSuryo = Trim(objDataReader("Suryo").ToString & "")
            Else
                ObjDblSuryo = 0
            End If
            If IsNumeric(Trim(objDataReader("YobiNum1").ToString & "")) = True Then
                ObjDblYobiNum1 = Trim(objDataReader("YobiNum1").ToString & "")
            Else
                ObjDblYobiNum1 = 0
            End If

            ' Return mode filter: the stock control category comes from the master when non-blank,
            ' else from the detail line, else "0". Only category "1" lines with a nonzero quantity
            ' and YobiNum1 below that quantity are kept. For example, quantity 10 with YobiNum1 4
            ' is kept, 10 with 10 is dropped, and -5 with 0 is dropped because 0 >= -5.
            If ObjIntJobMode = 1 Then
                If Trim(objDataReader("ZikoKanriKbn_MF").ToString & "") = "" Then
                    If Trim(objDataReader("ZaikoKanriKbn").ToString & "") = "" Then
                        ObjStrZaikoKanriKbn = "0"
                    Else
                        ObjStrZaikoKanriKbn = objDataReader("ZaikoKanriKbn").ToString & ""
                    End If
                Else
                    ObjStrZaikoKanriKbn = objDataReader("ZikoKanriKbn_MF").ToString & ""
                End If

                If ObjStrZaikoKanriKbn = "1" Then
                    If ObjDblSuryo = 0 Then
                        ObjBlnStockCtrlFlag = False
                    ElseIf ObjDblYobiNum1 >= ObjDblSuryo Then
                        ObjBlnStockCtrlFlag = False
                    Else
                        ObjBlnStockCtrlFlag = True
                    End If
                Else
                    ObjBlnStockCtrlFlag = False
                End If
            Else
                ' Any mode other than 1 lists every line.
                ObjBlnStockCtrlFlag = True
            End If
            If ObjBlnStockCtrlFlag = True Then
                'スプレッドに行を追加
                ObjIntSqlCnt = ObjIntSqlCnt + 1

                ' The grid grows by one row per kept line, so RowCount always equals the count.
                FpSpread1.Sheets(0).RowCount = ObjIntSqlCnt
                If ObjIntJobMode = 0 Then
                    FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.ChkBox).Value = False
                Else
                    FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.ChkBox).Value = False
                End If

                ' Text columns take the reader value with ToString & "", so nulls become empty
                ' strings.
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.BlcNo).Value = CType((objDataReader("BlcNo").ToString & ""), String)                 '枝数
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.MfShohinIdKey).Value = CType((objDataReader("MfShohinIdKey").ToString & ""), String)   '品codeキー
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.Grp1).Value = CType((objDataReader("Grp1").ToString & ""), String)                   '分類1
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.Grp2).Value = CType((objDataReader("Grp2").ToString & ""), String)                   '分類2
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.Grp3).Value = CType((objDataReader("Grp3").ToString & ""), String)                   '分類3
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.Grp4).Value = CType((objDataReader("Grp4").ToString & ""), String)                   '分類4
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.HINMEI).Value = CType((objDataReader("HINMEI").ToString & ""), String)                      '品　名
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.HINMEI_KANA).Value = CType((objDataReader("HINMEI_KANA").ToString & ""), String)                      '品　名
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.HINMEI_HIDE).Value = CType((objDataReader("HINMEI_HIDE").ToString & ""), String)                      '品　名
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.HINMEI_NOTE).Value = CType((objDataReader("HINMEI_NOTE").ToString & ""), String)         '備　考
                ' This is empty when the line has no master row.
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.MAX_SHOSU).Value = CType((objDataReader("MAX_SHOSU_MF").ToString & ""), String)  '数量
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.PRICE).Value = P_NumFormatVB(CType((objDataReader("PRICE").ToString & ""), String), "#,##0")                   '単価
                ' The quantity is passed on from the parsed Double rather than the raw column, so
                ' a non-numeric source quantity goes to P_NumFormatVB as 0.
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.Suryo).Value = P_NumFormatVB(ObjDblSuryo.ToString, "#,##0.00")  '数量
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.UNIT_NM).Value = CType((objDataReader("UNIT_NM").ToString & ""), String)             '予備単位文字列
                ' The category is worked out again with the same master, then detail, then "0"
                ' rule, because in modes other than 1 the filter above did not set it.
                If Trim(objDataReader("ZikoKanriKbn_MF").ToString & "") = "" Then
                    If Trim(objDataReader("ZaikoKanriKbn").ToString & "") = "" Then
                        ObjStrZaikoKanriKbn = "0"
                    Else
                        ObjStrZaikoKanriKbn = objDataReader("ZaikoKanriKbn").ToString & ""
                    End If
                Else
                    ObjStrZaikoKanriKbn = objDataReader("ZikoKanriKbn_MF").ToString & ""
                End If
                FpSpread1.Sheets(0).Cells(ObjIntSqlCnt - 1, ObjSpd.ZaikoKanriKbn).Value = P_TransComboConst_ZaikoKanriKbn(ObjStrZaikoKanriKbn)   '在庫管理区分
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.TotalPRICE).Value = P_NumFormatVB(CType((objDataReader("TotalPRICE").ToString & ""), String), "#,##0")
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.GENKA).Value = P_NumFormatVB(CType((objDataReader("GENKA").ToString & ""), String), "#,##0")
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.TotalGENKA).Value = P_NumFormatVB(CType((objDataReader("TotalGENKA").ToString & ""), String), "#,##0")
                ' A blank tax category leaves the cell empty; otherwise the text is converted to
                ' Integer before the lookup.
                If Trim(objDataReader("KazeiKbn").ToString & "") <> "" Then
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.KazeiKbn).Value = P_TransComboConst_KazeiKbn(CType((objDataReader("KazeiKbn").ToString & ""), Integer))   '消費税課税区分
                End If
                ' Stored as the raw Double rather than formatted text, because S_Selected
                ' subtracts it from the quantity.
                FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.YobiNum1).Value = ObjDblYobiNum1   '予備
                ' Status for stock-managed lines: quantity 0 gives not subject to return, YobiNum1
                ' at or above the quantity gives return entered, YobiNum1 of 0 gives not returned,
                ' and anything between gives partly returned. For example, quantity 10 with
                ' YobiNum1 3 shows partly returned. In mode 1 only the last two can appear, and
                ' other categories show not stock managed.
                If ObjStrZaikoKanriKbn = "1" Then
                    If ObjDblSuryo = 0 Then
                        FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.YobiNum1View).Value = "返品対象外" '予備１＝数量＝０：返品対象外
                    ElseIf ObjDblYobiNum1 >= ObjDblSuryo Then
                        FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.YobiNum1View).Value = "返品入力済"
                    ElseIf ObjDblYobiNum1 = 0 Then
                        FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.YobiNum1View).Value = "未返品"
                    Else
                        FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.YobiNum1View).Value = "一部返品"
                    End If
                Else
                    FpSpread1.ActiveSheet.Cells(ObjIntSqlCnt - 1, ObjSpd.YobiNum1View).Value = "在庫管理対象外"
                End If
            End If
        Loop
        ' Returns the number of grid rows, not the number of reader rows.
        P_FormSet = ObjIntSqlCnt

        Finally
        objDataReader.Close()
        objCmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' 選択ボタン押下時処理処理
    ''' </summary>
    ''' <remarks>選択データを配列に格納して返す</remarks>
    Private Sub S_Selected()

        '変数定義
        Dim ObjIntCnt As Integer
        ' Count of ticked lines, which is also the highest array index used.
        Dim ObjIntArgCnt As Integer

        '------------------------------
        '選択された明細データを取得
        '戻り値の体系
        '明細Noがタイプ番号毎にまとめてあるため、それぞれで制御する
        'PubArrArg(0) 伝票番号
        'PubArrArg(1) 行
        'PubArrArg(2) 商品コード（Disabled）
        'PubArrArg(3) 商品名（Blnk）
        'PubArrArg(4) 数量
        'PubArrArg(5) １個あたり消費税額（Disabled）
        'PubArrArg(6) 小計（Disabled）
        'PubArrArg(7) 単価（Disabled）
        'PubArrArg(8) 計算区分（Disabled）
        'PubArrArg(9) 課税区分（Disabled）
        'PubArrArg(10) 得意先CD
        'PubArrArg(11) 得意先名
        'PubArrArg(12) 返品可能数量
        '------------------------------
        ObjIntArgCnt = 0
        ' The array is reset on every call and index 0 is left empty; ticked lines fill indexes 1
        ' upward, so a call with three ticks leaves indexes 0 to 3.
        ReDim PubStrTblArg001(ObjIntArgCnt)
        For ObjIntCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' Only rows whose check cell is True are taken; the check column is hidden in browse
            ' mode, so rows there stay False.
            If FpSpread1.Sheets(0).Cells(ObjIntCnt, ObjSpd.ChkBox).Value = True Then
                ObjIntArgCnt = ObjIntArgCnt + 1
                ReDim Preserve PubStrTblArg001(ObjIntArgCnt)
                ' Each entry is one tab-separated line of twelve fields: order number, BlcNo,
                ' product key, HINMEI_HIDE, HINMEI, formatted quantity, YobiNum1, remaining
                ' quantity, price, cost, customer name and MAX_SHOSU, with no tab after the last.
                PubStrTblArg001(ObjIntArgCnt) = Trim(lblOrderNo.Text & Space(1)) & Chr(9)               '伝票番号
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.BlcNo).Value & Chr(9)              '行
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.MfShohinIdKey).Value & Chr(9)    '商品コード（Disabled）
                ' Tabs inside the names are replaced by spaces so they cannot split the line into
                ' extra fields.
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & Replace(FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.HINMEI_HIDE).Value.ToString, Chr(9), Space(1)) & Chr(9)    '商品名（Blnk）UseGrp該当箇所
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & Replace(FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.HINMEI).Value.ToString, Chr(9), Space(1)) & Chr(9)         '商品名（Blnk）UseGrp該当箇所
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.Suryo).Value & Chr(9)               '数量
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.YobiNum1).Value & Chr(9)            '予備数値１
                ' The remaining quantity is the formatted quantity converted back with CDbl minus
                ' YobiNum1; for "10.00" and 4 it is 6.
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & CStr(CDbl(FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.Suryo).Value) - CDbl(FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.YobiNum1).Value)) & Chr(9)    '残数量
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.PRICE).Value & Chr(9)            '単価
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.GENKA).Value & Chr(9)             '原価
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & Trim(lblCutomerName.Text & "") & Chr(9)             '得意先名
                PubStrTblArg001(ObjIntArgCnt) = PubStrTblArg001(ObjIntArgCnt) & FpSpread1.ActiveSheet.Cells(ObjIntCnt, ObjSpd.MAX_SHOSU).Value               '数量
            End If
        Next

        ' With nothing ticked a message is shown and the form stays open; otherwise it closes with
        ' the array filled.
        If ObjIntArgCnt = 0 Then
            Call ComMjMsgBox.S_MsgBox("選択されたデータは０件です。", "S", 1)
        Else
            Me.Close()
        End If

    End Sub

#End Region

End Class
