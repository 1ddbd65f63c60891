' Shows the record named by PubStrSelectIndex1 on a form that starts read-only. An authorised user
' presses F2 to edit three date text boxes, F10 to check and save them, F11 to throw the edits
' away and F12 to go back. ObjIntJobMode is the state that all the handlers share: Load sets
' ReadMode or DefMode, F2 moves to ChgMode, FormClosing refuses to close in ChgMode or AddMode,
' and a successful F10 or an F11 leaves ChgMode. Function keys arrive as button clicks, through
' the form's KeyDown and, for F10, through ProcessCmdKey, and all end in CmdFkey_Click or
' S_CmdF10KeyRun. When the form closes, FrmDtShahanLineCPDB15 is shown again.
Option Strict Off
Option Explicit On

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls are declared WithEvents so that the Handles clauses below can bind to them. Of the
    ''' "OLD" fields, only lblDateNyukinCompleteOLD is read in this file, where S_CmdF10KeyRun
    ''' compares it with lblDateNyukinComplete.
    ''' </summary>
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Public WithEvents txtTradeinCarNm As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents txtDateOrder As System.Windows.Forms.TextBox
    Public WithEvents lblDateNyukinCompleteOLD As System.Windows.Forms.Label
    Public WithEvents txtDateKapuNyukinOLD As System.Windows.Forms.TextBox
    Public WithEvents txtDateShitadoriHikitoriOLD As System.Windows.Forms.TextBox
    Public WithEvents txtDateGenkinNyukinOLD As System.Windows.Forms.TextBox
    Public WithEvents txtPayKappuKinFLG As System.Windows.Forms.TextBox
    Public WithEvents txtPayShitadoriCarKinFLG As System.Windows.Forms.TextBox
    Public WithEvents txtPayGenkinFLG As System.Windows.Forms.TextBox

    '最小サイズのWindowsサイズを記憶
    '注文番号の追加モードを制御
    '処理モード

    '-------------------------------------------------------------------------------
    '   クローズ処理
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs only once a close has not been cancelled by FormClosing. It brings the calling form
        ' back to the front before this form releases its resources.
        FrmDtShahanLineCPDB15.Show()
        FrmDtShahanLineCPDB15.Activate()
        Dispose()

    End Sub

    '-------------------------------------------------------------------------------
    '   クローズ時処理
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This guard blocks every kind of close, including F12 and the window's close box. In
        ' ChgMode the user must first leave the mode with F11 or a successful F10, and
        ' S_CmdF10KeyRun sets DefMode just before it calls Close for this reason.
        If (ObjIntJobMode = EnumJobMode.AddMode Or ObjIntJobMode = EnumJobMode.ChgMode) Then
            '処理モードが「追加」、「変更」モードのときは「閉じる」キャンセル
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   Key 押下時
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim IntKeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 shifts the modifier bits down, giving Shift = 1, Control = 2
        ' and Alt = 4. Any modifier at all makes this value non-zero. For example, Alt+F4 gives 4
        ' and lands in the SHIFT branch, where nothing happens.
        Dim IntShift As Short = e.KeyData \ &H10000
        Dim IntCTL As Short

        ' IntCTL is 1 only when Control is the sole modifier. Ctrl+Shift+F2 therefore gives IntCTL
        ' = 0 and IntShift = 3, and it goes to the SHIFT branch rather than the CTL branch.
        If e.Modifiers = Keys.Control Then IntCTL = 1 Else IntCTL = 0

        ' Only unmodified F-keys act. Each one runs only when its button is enabled, so disabling
        ' a button also disables its key.
        If IntCTL = 0 Then
            If IntShift = 0 Then
                Select Case IntKeyCode
                    Case Keys.F1
                        If CmdFkey1.Enabled Then CmdFkey_Click(CmdFkey1, e)
                    Case Keys.F2
                        If CmdFkey2.Enabled Then CmdFkey_Click(CmdFkey2, e)
                    Case Keys.F3
                        If CmdFkey3.Enabled Then CmdFkey_Click(CmdFkey3, e)
                    Case Keys.F4
                        If CmdFkey4.Enabled Then CmdFkey_Click(CmdFkey4, e)
                    Case Keys.F5
                        If CmdFkey5.Enabled Then CmdFkey_Click(CmdFkey5, e)
                    Case Keys.F6
                        If CmdFkey6.Enabled Then CmdFkey_Click(CmdFkey6, e)
                    Case Keys.F7
                        If CmdFkey7.Enabled Then CmdFkey_Click(CmdFkey7, e)
                    Case Keys.F8
                        If CmdFkey8.Enabled Then CmdFkey_Click(CmdFkey8, e)
                    Case Keys.F9
                        If CmdFkey9.Enabled Then CmdFkey_Click(CmdFkey9, e)
                    Case Keys.F10
                        ' F10 does not go through CmdFkey_Click here. ProcessCmdKey already takes
                        ' a plain F10 and returns True, which marks the key as handled before
                        ' KeyDown is raised.
                        If CmdFkey10.Enabled Then S_CmdF10KeyRun()
                    Case Keys.F11
                        If CmdFkey11.Enabled Then CmdFkey_Click(CmdFkey11, e)
                    Case Keys.F12
                        If CmdFkey12.Enabled Then CmdFkey_Click(CmdFkey12, e)
                End Select
            Else
                '   SHIFT
                Select Case IntKeyCode
                    ' The empty cases in the SHIFT and CTL branches swallow nothing. They simply
                    ' take no action, and the key goes on to the focused control.
                    Case Keys.F1
                    Case Keys.F2
                    Case Keys.F3
                    Case Keys.F4
                    Case Keys.F5
                    Case Keys.F6
                    Case Keys.F7
                    Case Keys.F8
                End Select
            End If
        Else
            '   CTL
            Select Case IntKeyCode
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
                Case Keys.F11
                Case Keys.F12
            End Select
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   フォームロード時
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles MyBase.Load
        Dim ObjCmdFkey() As Button
        Dim IntFKeyIndex As Integer
        Dim objStrMsgString As String
        Dim objStrMsgType As String
        Dim objIntMsgBtn As Integer

        ' KeyPreview lets this form's KeyDown see F-keys even while one of the date text boxes has
        ' focus.
        Me.KeyPreview = True                               ' KeyPreview を True にする

        '最小サイズの設定（幅,高さ）
        IntMinWidth = 760
        ' These minimums are enforced in frm_Main_Resize and are scaled up again in
        ' frm_Main_Shown.
        IntMinHeigt = 370

        Me.Width = IntMinWidth
        Me.Height = IntMinHeigt

        lblTitle.Text = "車販入金管理"
        Me.Text = lblTitle.Text & " " & MjComFileCtrl.P_GetVersion(0)
        ' The bare title is kept so that the later mode suffixes can be added to it without
        ' stacking on top of each other.
        ObjStrFrmTitle = Me.Text

        'ファンクションキーの初期化
        ReDim ObjCmdFkey(11)                   'ファンクションキーの数に再定義
        ObjCmdFkey(0) = CmdFkey1
        ObjCmdFkey(1) = CmdFkey2
        ObjCmdFkey(2) = CmdFkey3
        ObjCmdFkey(3) = CmdFkey4
        ObjCmdFkey(4) = CmdFkey5
        ObjCmdFkey(5) = CmdFkey6
        ObjCmdFkey(6) = CmdFkey7
        ObjCmdFkey(7) = CmdFkey8
        ObjCmdFkey(8) = CmdFkey9
        ObjCmdFkey(9) = CmdFkey10
        ObjCmdFkey(10) = CmdFkey11
        ObjCmdFkey(11) = CmdFkey12

        'ファンクションキーを初期化
        For IntFKeyIndex = 0 To UBound(ObjCmdFkey)
            ' CmdFkey_Click ignores any button whose text is blank, so clearing every caption here
            ' and setting only F2, F10, F11 and F12 below decides which keys do anything.
            ObjCmdFkey(IntFKeyIndex).Text = ""
            ObjCmdFkey(IntFKeyIndex).TabStop = False
        Next

        'ファンクションキーの表示文字を設定
        CmdFkey2.Text = "F2:変更"
        CmdFkey10.Text = "F10:更新"
        CmdFkey11.Text = "F11:中止"
        CmdFkey12.Text = "F12:戻る"

        ToolTip1.SetToolTip(CmdFkey2, "F2:変更 日付の入力を開始します。")
        ToolTip1.SetToolTip(CmdFkey10, "F10:更新 入力結果をデータベースに登録します。")
        ToolTip1.SetToolTip(CmdFkey11, "F11:中止 入力を中止します。入力したデータはデータベースに登録しません。")
        ToolTip1.SetToolTip(CmdFkey12, "F12:戻る 前画面に戻ります。")

        ' The form starts in DefMode so that F2 does nothing unless P_FormSet succeeds and the
        ' mode becomes ReadMode.
        ObjIntJobMode = EnumJobMode.DefMode
        IntFKeyIndex = 0
        'TabOrderの設定
        txtDateGenkinNyukin.TabIndex = IntFKeyIndex
        IntFKeyIndex = IntFKeyIndex + 1
        txtDateShitadoriHikitori.TabIndex = IntFKeyIndex
        IntFKeyIndex = IntFKeyIndex + 1
        txtDateKapuNyukin.TabIndex = IntFKeyIndex

        ObjTargetOrderNo = PubStrSelectIndex1

        ' フォームのクリア
        S_FormClear()

        '画面表示処理
        If P_FormSet(ObjTargetOrderNo) = False Then
            lblInfo.Text = "データ表示エラー 処理を継続できません。「F12:戻る」を押下して下さい。"
            objStrMsgString = "データ表示エラー 処理を継続できません。「F12:戻る」を押下して下さい。"
            objStrMsgType = "S"
            objIntMsgBtn = 1
            Call S_MsgBox(objStrMsgString, objStrMsgType, objIntMsgBtn)
            For IntFKeyIndex = 0 To UBound(ObjCmdFkey)
                '///１）＊・・・［戻る］以外のボタンを使用不能にする
                If Not IntFKeyIndex = UBound(ObjCmdFkey) Then
                    ObjCmdFkey(IntFKeyIndex).Enabled = False
                End If
            Next
        Else
            ObjIntJobMode = EnumJobMode.ReadMode
            '処理区分の設定（模式のセット）
        End If

        ' フォームの入力コントロールをＲＯにする（ラベル表示）
        S_FormReadOnly(True)

        Exit Sub
    End Sub

    '-------------------------------------------------------------------------------
    '   フォームリサイズ時
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim ObjCmdFkey() As Button
        Dim ObjCmdFkey_Width As Integer
        Dim IntFKeyIndex As Integer

        ' Snapping the size back here means the user cannot drag the form smaller than the
        ' minimums, including the scaled minimums set in frm_Main_Shown.
        If Me.Width < IntMinWidth Then Me.Width = IntMinWidth
        If Me.Height < IntMinHeigt Then Me.Height = IntMinHeigt

        ' 領域(Panel1)の設定
        Panel1.Height = 33
        Panel1.Left = 2          'PANEL の左座標値を設定
        ' The 14 taken from the form width leaves room for the form's borders, so the panel
        ' follows the form's width on every resize.
        Panel1.Width = Me.Width - 14  'PANEL の幅をフォームサイズから設定

        '-------------------------------------------------------------------------------
        ' ◇F1〜F12ファンクションキーの設定

        ' ファンクションキーの数に再定義
        ReDim ObjCmdFkey(11)
        ObjCmdFkey(0) = CmdFkey1
        ObjCmdFkey(1) = CmdFkey2
        ObjCmdFkey(2) = CmdFkey3
        ObjCmdFkey(3) = CmdFkey4
        ObjCmdFkey(4) = CmdFkey5
        ObjCmdFkey(5) = CmdFkey6
        ObjCmdFkey(6) = CmdFkey7
        ObjCmdFkey(7) = CmdFkey8
        ObjCmdFkey(8) = CmdFkey9
        ObjCmdFkey(9) = CmdFkey10
        ObjCmdFkey(10) = CmdFkey11
        ObjCmdFkey(11) = CmdFkey12

        '  ファンクションキー初期化
        ObjCmdFkey_Width = Int((Panel1.Width - 65) / 12)
        ObjCmdFkey(0).Left = 5     '最初の１つを設定
        ObjCmdFkey(0).Top = 5      '    〃
        ObjCmdFkey(0).Width = ObjCmdFkey_Width '    〃
        ObjCmdFkey(0).Height = 20   '    〃
        ObjCmdFkey(0).TabStop = False

        '  ファンクションキーの２番目以降を設定（１番目の座標から連続で設定）
        For IntFKeyIndex = 0 To ObjCmdFkey.Length - 2
            ObjCmdFkey(IntFKeyIndex + 1).Left = ObjCmdFkey(IntFKeyIndex).Left + ObjCmdFkey(IntFKeyIndex).Width + 5
            ObjCmdFkey(IntFKeyIndex + 1).Top = ObjCmdFkey(IntFKeyIndex).Top
            ObjCmdFkey(IntFKeyIndex + 1).Width = ObjCmdFkey(IntFKeyIndex).Width
            ObjCmdFkey(IntFKeyIndex + 1).Height = ObjCmdFkey(IntFKeyIndex).Height
        Next

    End Sub

    '-------------------------------------------------------------------------------
    '   表示後（元のファイルには無い）
    '   Mono は Load の後でフォント比率の自動スケールを子コントロールに掛けるため、Load で決めた最小の幅と高さでは
    '   ファンクションキー欄（Panel1）と右端の項目がフォームの外にはみ出る。最小値を同じ比率（設計時の
    '   AutoScaleDimensions 7×12 に対する今の値）で広げ、もう一度同じ配置をする（.NET では比率 1 で変わらない）。
    '-------------------------------------------------------------------------------
    Private Sub frm_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The width and height are scaled separately. For example, current dimensions of 14 × 24
        ' turn 760 × 370 into 1520 × 740.
        IntMinWidth = IntMinWidth * CurrentAutoScaleDimensions.Width / 7
        IntMinHeigt = IntMinHeigt * CurrentAutoScaleDimensions.Height / 12
        ' Calling the Resize handler directly applies the new minimums at once, without waiting
        ' for the user to resize the form.
        Call frm_Main_Resize(sender, e)
    End Sub

    '-------------------------------------------------------------------------------
    '   ファンクションキークリック時処理
    '-------------------------------------------------------------------------------
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, _
                                                 CmdFkey2.Click, _
                                                 CmdFkey3.Click, _
                                                 CmdFkey4.Click, _
                                                 CmdFkey5.Click, _
                                                 CmdFkey6.Click, _
                                                 CmdFkey7.Click, _
                                                 CmdFkey8.Click, _
                                                 CmdFkey9.Click, _
                                                 CmdFkey10.Click, _
                                                 CmdFkey11.Click, _
                                                 CmdFkey12.Click
        '押されたボタンにより代入する
        Dim ObjStrMsgString As String
        Dim ObjStrMsgType As String
        Dim objIntMsgBtn As Integer

        Dim ObjIntRtn As Boolean

        ' The status line is cleared on every click, so a message only lasts until the next
        ' function key.
        lblInfo.Text = ""

        ' Appending a space before Trim keeps the test working when Text is Nothing. A blank
        ' caption, a disabled button or a hidden button all count as "no function".
        If Trim(CType(sender, Button).Text & Space(1)) = "" _
        Or CType(sender, Button).Enabled = False Or _
           CType(sender, Button).Visible = False Then
            ' When F10 has no function, an Escape keystroke is sent instead. Any error from
            ' SendKeys is ignored so that the click still ends quietly.
            If CType(sender, Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If


        Select Case CType(sender, Button).Name

            Case CmdFkey1.Name 'F1キー 文字サイズの縮小はサポートしない

            Case CmdFkey2.Name 'F2キー   変更モード
                ' F2 only acts in ReadMode, so pressing it again in ChgMode or after a failed load
                ' does nothing.
                If ObjIntJobMode <> EnumJobMode.ReadMode Then
                    '処理モードが「ファンクション初期」モードのとき
                    Exit Sub
                Else
                    '操作権限がない場合、エラーメッセージを表示して処理を行わない
                    If Not FrmDtShahanLineCPDB15.PubObjBlnMenteAccount Then
                        ' メッセージを表示する
                        ObjStrMsgString = "操作権限がありません。"
                        ObjStrMsgType = "S"
                        objIntMsgBtn = 1
                        Call S_MsgBox(ObjStrMsgString, ObjStrMsgType, objIntMsgBtn)
                        Exit Sub
                    End If

                    ObjIntJobMode = EnumJobMode.ChgMode
                    Me.Text = ObjStrFrmTitle & " 変更 モード"
                    ' フォームの入力コントロールをＲＯ解除
                    S_FormReadOnly(False)
                End If


            Case CmdFkey3.Name 'F3キー 文字サイズの拡大はサポートしない

            Case CmdFkey4.Name 'F4キー　サポートしない
                Exit Sub

            Case CmdFkey5.Name 'F5キー　サポートしない
                Exit Sub

            Case CmdFkey6.Name 'F6キー　サポートしない
                Exit Sub

            Case CmdFkey7.Name 'F7キー　サポートしない
                Exit Sub

            Case CmdFkey8.Name 'F8キー　サポートしない
                Exit Sub

            Case CmdFkey9.Name 'F9キー　サポートしない
                Exit Sub

            Case CmdFkey10.Name 'F10キー   データ更新
                ' This Enabled test repeats the check that S_CmdF10KeyRun makes itself, so both
                ' entry points go through the same guard.
                If CmdFkey10.Enabled = True Then
                    S_CmdF10KeyRun()
                End If

            Case CmdFkey11.Name 'F11キー   中止
                ' The True result is used as "there are edits": the user is asked to confirm only
                ' then. When there are no edits, the form reverts silently apart from the status
                ' line.
                ObjIntRtn = P_DataCheckHenkoUmu()
                If ObjIntRtn = True Then
                    ObjStrMsgString = "入力を中止しますか？"
                    '中止問い合わせ
                    If Not P_MsgYorN(ObjStrMsgString, 1, 1) Then Exit Sub
                End If

                ' フォームのクリア
                S_FormClear()
                ' 表示を初期状態にする
                If Not P_FormSet(ObjTargetOrderNo) Then
                    ObjIntJobMode = EnumJobMode.DefMode
                    ObjStrMsgString = "画面表示に失敗しました。処理を継続できません。"
                    ObjStrMsgType = "S"
                    objIntMsgBtn = 1
                    Call S_MsgBox(ObjStrMsgString, ObjStrMsgType, objIntMsgBtn)

                    Me.Text = ObjStrFrmTitle     'フォームのタイトルを設定
                Else
                    ObjIntJobMode = EnumJobMode.ReadMode
                    Me.Text = ObjStrFrmTitle & " 照会 モード" 'フォームのタイトルを設定
                End If

                ' フォームの入力コントロールをＲＯにする（ラベル表示）
                S_FormReadOnly(True)
                lblInfo.Text = "中止 しました。"
                lblInfo.ForeColor = System.Drawing.Color.Blue
                If ObjIntRtn = True Then
                    Call S_MsgBox("中止 しました。", "I", 1)
                End If

            Case CmdFkey12.Name ' F12キー 戻る
                ' In ChgMode this Close is cancelled by FormClosing, so F12 only leaves the form
                ' once the edit mode has ended.
                Me.Close()
        End Select

    End Sub
    '-------------------------------------------------------------------------------
    '   コントロールFocus設定時   txt用
    '-------------------------------------------------------------------------------
    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles txtDateGenkinNyukin.GotFocus, _
                                txtDateShitadoriHikitori.GotFocus, _
                                txtDateKapuNyukin.GotFocus
        Dim ObjTextBox As TextBox                       'テキストボックスの参照変数
        ObjTextBox = CType(sender, TextBox)

        'フォーカス取得時のImeMode処理
        Select Case CType(sender, TextBox).Name

            ' IME input is turned off for the date boxes, so typed characters go straight into the
            ' box as dates are entered.
            Case txtDateGenkinNyukin.Name,
                 txtDateShitadoriHikitori.Name,
                 txtDateKapuNyukin.Name


                ObjTextBox.ImeMode = ImeMode.Disable

            Case Else
                ObjTextBox.ImeMode = ImeMode.Off


        End Select

    End Sub

    '-------------------------------------------------------------------------------
    '   コントロールEnter時   txt用
    '-------------------------------------------------------------------------------
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles txtDateGenkinNyukin.Enter, _
                                txtDateShitadoriHikitori.Enter, _
                                txtDateKapuNyukin.Enter

        Dim ObjTextBox As TextBox                       'テキストボックスの参照変数
        ObjTextBox = CType(sender, TextBox)

        'テキストの選択
        ObjTextBox.SelectAll()
    End Sub


    '-------------------------------------------------------------------------------
    '   Enterキー押下時フォーカス移動
    '-------------------------------------------------------------------------------
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
                        Handles txtDateGenkinNyukin.KeyPress, _
                                txtDateShitadoriHikitori.KeyPress, _
                                txtDateKapuNyukin.KeyPress
        Dim objTextBox As TextBox



        ' Chr(Keys.Enter) is the carriage-return character, so this reacts to the Enter key as a
        ' typed character rather than as a key code.
        If e.KeyChar = Chr(Keys.Enter) Then
            ' フォーカス設定処理
            Select Case CType(sender, TextBox).Name
                Case txtDateGenkinNyukin.Name,
                     txtDateShitadoriHikitori.Name,
                     txtDateKapuNyukin.Name
                    '明細
                    objTextBox = CType(sender, TextBox)
                    ' The box is formatted before focus moves. The Leave event that
                    ' SelectNextControl then raises runs P_DateFormat2 a second time, on text that
                    ' has already been formatted.
                    objTextBox.Text = P_DateFormat2(objTextBox.Text.ToString, 0)

            End Select

            ' The arguments move forward, use tab stops only, include nested controls and wrap
            ' around. After txtDateKapuNyukin, focus wraps back toward txtDateGenkinNyukin.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            ' Marking the key handled stops the Enter character from reaching the text box.
            e.Handled = True
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '   コントロール Leave処理
    '-------------------------------------------------------------------------------
    Private Sub Control_LeaveProc(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles txtDateGenkinNyukin.Leave, _
                                txtDateShitadoriHikitori.Leave, _
                                txtDateKapuNyukin.Leave
        Dim ObjComboBox As ComboBox
        Dim ObjTextBox As TextBox


        ' The branch is chosen on the sender's runtime type name. Only the TextBox branch changes
        ' anything: it reformats the three date boxes, whether focus leaves by Tab, mouse or
        ' Enter.
        Select Case sender.GetType.Name
            Case "ComboBox"
                ' コントロールタイプ ComboBox の場合のみ処理
                ObjComboBox = CType(sender, ComboBox)
            Case "TextBox"
                ' コントロールタイプ TextBox の場合のみ処理
                ObjTextBox = CType(sender, TextBox)

                Select Case CType(sender, TextBox).Name
                    Case txtDateGenkinNyukin.Name,
                         txtDateShitadoriHikitori.Name,
                         txtDateKapuNyukin.Name

                        ObjTextBox.Text = P_DateFormat2(ObjTextBox.Text.ToString, 0)
                End Select


        End Select

    End Sub

    ' -------------------------------------------------
    'F10キーの更新処理
    ' -------------------------------------------------
    Private Sub S_CmdF10KeyRun()
        Dim ObjStrMsgString As String
        Dim ObjStrMsgType As String
        Dim objIntMsgBtn As Integer

        Dim ObjIntRtn As Boolean

        'ファンクションキーとビジブルプロパテイのチェック
        If CmdFkey10.Enabled = False Or _
           CmdFkey10.Visible = False Or _
           Trim(CmdFkey10.Text & "") = "" Then Exit Sub

        ' 入力データチェック
        If P_DataCheck() = False Then
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = System.Drawing.Color.Red
            Exit Sub
        Else
            lblInfo.Text = ""
        End If

        ' 変更有無をチェックする
        ObjIntRtn = P_DataCheckHenkoUmu()
        If ObjIntRtn = False Then
            lblInfo.Text = "入力可所がありません。「F11:中止」するか再入力して下さい。"
            lblInfo.ForeColor = System.Drawing.Color.Brown
            ' メッセージの表示
            ObjStrMsgString = "入力可所がありません。「F11:中止」するか再入力して下さい。"
            ObjStrMsgType = "C"
            objIntMsgBtn = 1
            '処理モードが「変更」のとき
            Call S_MsgBox(ObjStrMsgString, ObjStrMsgType, objIntMsgBtn)
            Exit Sub
        End If

        ' This flag is set before P_Update is called and is left set whether the update succeeds
        ' or fails.
        PubBlnCtrl001 = True

        'UPDATE処理
        If P_Update(Trim(txtOrderNo.Text & "")) = False Then
            ' エラー設定
            lblInfo.ForeColor = System.Drawing.Color.Red
            ObjStrMsgString = "更新エラーが発生しました。"
            lblInfo.Text = ObjStrMsgString
            ObjStrMsgType = "S"
            objIntMsgBtn = 1
            Call S_MsgBox(ObjStrMsgString, ObjStrMsgType, objIntMsgBtn)
            ' On failure the mode is not changed. The user stays in ChgMode and can correct the
            ' input and press F10 again, or press F11.
            Exit Sub
        Else
            lblInfo.ForeColor = System.Drawing.Color.Blue
            ' The message depends on the two completion labels. If both are filled or both are
            ' empty, the message is the plain change message. If only the new label is filled, it
            ' is the completion message, and if only the old label is filled, it is the
            ' cancellation message.
            If Trim(lblDateNyukinComplete.Text & "") <> "" Then
                If Trim(lblDateNyukinCompleteOLD.Text & "") <> "" Then
                    ObjStrMsgString = "変更 しました。"
                Else
                    ObjStrMsgString = "全入金関係処理 が 完了しました。"
                End If
            ElseIf Trim(lblDateNyukinCompleteOLD.Text & "") <> "" Then
                ObjStrMsgString = "全入金関係処理 を 取消しました。"
            Else
                ObjStrMsgString = "変更 しました。"
            End If
            lblInfo.Text = ObjStrMsgString
            '変更メッセージ
            ObjStrMsgType = "I"
            objIntMsgBtn = 1
            Call S_MsgBox(ObjStrMsgString, ObjStrMsgType, objIntMsgBtn)

            ' DefMode must be set before Close, otherwise FormClosing would cancel the close
            ' because the form is still in ChgMode.
            ObjIntJobMode = EnumJobMode.DefMode
            '終了
            Me.Close()
            Exit Sub
        End If
    End Sub

    ' -------------------------------------------------
    'F10キー押下かどうか処理
    ' -------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Only a plain F10 matches, since keyData carries the modifier bits. Returning True stops
        ' the key going further, which also keeps F10 from being passed on to the system's default
        ' F10 handling.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function
End Class
