' Shows a modal message box whose text, title, font, icon, buttons and auto-close time all come
' from shared fields in ComMjMsgBox and ComMjVariable. It writes the chosen answer back to
' ComMjMsgBox.PubIntMsgBoxReturn. Load labels up to thirteen buttons from the message type, hides
' every button left without text, and makes the form taller according to the highest button row in
' use. Mouse clicks and the Y, D, N, W, S, X, F1–F6 and F12 keys all go through Button_Click,
' which turns the pressed button into a return code for the current type and closes the form. The
' caller must fill the shared fields before showing the form and read the return afterwards. The
' return starts at 99 and stays 99 when the timer, the close box or an unmapped button ends the
' dialog.
Option Strict Off
Option Explicit On

Public Class ComFrmMsgBox

    '********************************************************************************
    '*　機能      : メッセージ表示処理
    '********************************************************************************

#Region "クラス変数定義"
    '** クラス変数定義
    Private ObjIntMinHeight As Integer  ' フォーム最低高さ
    ''' <summary>
    ''' Both minimums are 0 until Load sets them, so Resize clamps nothing before the form has
    ''' loaded.
    ''' </summary>
    Private ObjIntMinWidth As Integer   ' フォーム最低幅

    ' フォーム高さ
    Const ObjCnIntHeight3 As Integer = 410      ' ３ボタン
    ''' <summary>
    ''' Each further row of up to three buttons adds 50 to the height: indexes 0–2 fit in 410, 3–5
    ''' need 460, 6–8 need 510, 9–11 need 560, and the lone F12 button at index 12 needs 610.
    ''' </summary>
    Const ObjCnIntHeight6 As Integer = 460      ' ６ボタン
    Const ObjCnIntHeight9 As Integer = 510      ' ９ボタン
    Const ObjCnIntHeight12 As Integer = 560     ' １２ボタン
    Const ObjCnIntHeight13 As Integer = 610     ' １３ボタン

    ' ボタン操作用
    Private ObjButtonWk() As Button
#End Region

#Region "画面制御処理"

    '********************************************************************************
    '*　Form Activated
    '********************************************************************************
    Private Sub ComFrmMsgBox_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' An interval of 1 makes Load start a one-millisecond timer that closes the form almost at
        ' once, so the form is also hidden here to keep it from flashing on screen.
        If ComMjMsgBox.PubIntMsgInterval = 1 Then
            Visible = False
        End If
    End Sub

    '********************************************************************************
    '*　Form Closed
    '********************************************************************************
    Private Sub ComFrmMsgBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Disposing here means a closed instance cannot be shown again, so every message needs a
        ' new instance of the form.
        Me.Dispose()
    End Sub

    '********************************************************************************
    '*　Form KeyDownイベント
    '********************************************************************************
    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Option Strict Off allows the narrowing from Keys to Short here; only the plain key codes
        ' compared below are used.
        Dim keycode As Short = e.KeyCode
        ' Integer-dividing KeyData by &H10000 moves the modifier bits down, so Shift gives 1,
        ' Control 2 and Alt 4; the result is 0 only when no modifier is held.
        Dim shift As Short = e.KeyData \ &H10000
        Dim CtrlMask As Short

        ' コントロール キーのビットマスク
        If (e.Modifiers = Keys.Control) Then
            CtrlMask = 1
        Else
            CtrlMask = 0
        End If

        ' The shortcuts work only with no modifier, so Ctrl+Y or Shift+Y does nothing here.
        If CtrlMask = 0 Then
            If shift = 0 Then
                ' 個別のキー処理
                Select Case keycode
                    Case System.Windows.Forms.Keys.Y
                        ' The keys call the same click handler as the mouse, and that handler
                        ' ignores a button that is hidden or disabled, so a key for an unused
                        ' button leaves the dialog open.
                        Button_Click(Button1, e)
                    Case System.Windows.Forms.Keys.D
                        Button_Click(Button2, e)
                    Case System.Windows.Forms.Keys.N
                        Button_Click(Button3, e)
                    Case System.Windows.Forms.Keys.W
                        Button_Click(Button4, e)
                    Case System.Windows.Forms.Keys.S
                        Button_Click(Button5, e)
                    Case System.Windows.Forms.Keys.X
                        Button_Click(Button6, e)
                    Case System.Windows.Forms.Keys.F1
                        Button_Click(Button7, e)
                    Case System.Windows.Forms.Keys.F2
                        Button_Click(Button8, e)
                    Case System.Windows.Forms.Keys.F3
                        Button_Click(Button9, e)
                    Case System.Windows.Forms.Keys.F4
                        Button_Click(Button10, e)
                    Case System.Windows.Forms.Keys.F5
                        Button_Click(Button11, e)
                    Case System.Windows.Forms.Keys.F6
                        Button_Click(Button12, e)
                    Case System.Windows.Forms.Keys.F12
                        Button_Click(Button13, e)
                    ' F10 is normally taken as handled by ProcessCmdKey before it gets here, so in
                    ' practice this range acts for F7, F8, F9 and F11.
                    Case System.Windows.Forms.Keys.F7 To System.Windows.Forms.Keys.F11

                        ' TextBoxにESCキーが処理されない問題対応
                        On Error Resume Next
                        ' Any error raised by SendKeys is ignored, and On Error GoTo 0 then puts
                        ' normal error handling back for the rest of the handler.
                        System.Windows.Forms.SendKeys.Send("{ESC}")
                        On Error GoTo 0
                End Select
            End If
        End If

    End Sub

    '********************************************************************************
    '*　F10キーが押された時の処理（ファンクションメニュー無し）
    '********************************************************************************
    Private Sub S_CmdF10KeyRun()

    End Sub

    '********************************************************************************
    '*　Form ProcessCmdKey
    '********************************************************************************
    Protected Overrides Function ProcessCmdKey( _
    ByRef msg As System.Windows.Forms.Message, _
    ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' The match is on the full key data, so Shift+F10 or Ctrl+F10 goes to the base handling.
        ' Only a plain F10 is swallowed by returning True.
        Select Case keyData
            Case Keys.F10
                S_CmdF10KeyRun()
                ProcessCmdKey = True
            Case Else
                ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyData)
        End Select

    End Function

    '********************************************************************************
    '*　Form サイズ変更
    '********************************************************************************
    Private Sub ComFrmMsgBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Keeps the user from shrinking the form below the size Load worked out for the buttons in
        ' use.
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If

    End Sub

    Private Sub ComFrmMsgBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    '********************************************************************************
    '*　Form Load
    '********************************************************************************
    Private Sub ComFrmMsgBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ObjCnIntCntLp As Integer
        Dim ObjCnIntHeight As Integer

        ' 初期処理
        Me.KeyPreview = True
        ' KeyPreview, set just above, lets the form's KeyDown see the shortcut keys even while a
        ' button has focus. The close box stays available and closes the form without setting a
        ' return, so the result stays 99.
        Me.ControlBox = True

        ' フォームサイズの設定
        ObjIntMinHeight = ObjCnIntHeight3
        ' This first minimum width is the width from the form designer; it is taken again after
        ' the buttons are set up.
        ObjIntMinWidth = Me.Width

        ' The message box is disabled while it is being filled and is turned back on, read-only,
        ' at the end of Load.
        TextBox1.Enabled = False            ' メッセージ表示部分

        '' メッセージフィールドの表示
        TextBox1.Text = ComMjMsgBox.PubStrMsgBoxMsgString

        ' フォントの設定
        If Trim(ComMjMsgBox.PubStrMsgBoxFontName & "") <> "" Then
            ' Nothing & "" gives an empty string, so an unset font name also skips this block. If
            ' creating the font throws, the error is swallowed and the designer font stays.
            Try
                TextBox1.Font = New Font(ComMjMsgBox.PubStrMsgBoxFontName, TextBox1.Font.Size, TextBox1.Font.Style)

            Catch ex As Exception
            End Try
        End If

        ' ウィンドウタイトル設定
        Me.Text = ComMjMsgBox.PubStrMsgBoxTitleString

        ' タイマー設定
        If ComMjMsgBox.PubIntMsgInterval = 0 Then
            ' An interval of 0 means the form does not close by itself; it waits for a button or
            ' the close box.
            Timer1.Enabled = False
        Else
            Timer1.Enabled = True
            ' The value is taken as milliseconds, so 3000 closes the form after about three
            ' seconds unless a button is pressed first.
            Timer1.Interval = ComMjMsgBox.PubIntMsgInterval
        End If

        ' 初期戻り値設定
        ComMjMsgBox.PubIntMsgBoxReturn = 99

        ' ボタンをフォームの配置順番にセット
        ReDim ObjButtonWk(12)
        ' The index order is shared with PubIntMsgBoxDefBtn, PubStrArgTable1 and the tab order.
        ' PubIntMsgBoxDefBtn must be 0 to 12, or the Select call throws. For types 5 and 6, the
        ' return code is the index plus 1.
        ObjButtonWk(0) = Button1
        ObjButtonWk(1) = Button2
        ObjButtonWk(2) = Button3
        ObjButtonWk(3) = Button4
        ObjButtonWk(4) = Button5
        ObjButtonWk(5) = Button6
        ObjButtonWk(6) = Button7
        ObjButtonWk(7) = Button8
        ObjButtonWk(8) = Button9
        ObjButtonWk(9) = Button10
        ObjButtonWk(10) = Button11
        ObjButtonWk(11) = Button12
        ObjButtonWk(12) = Button13

        '----------------------------------------------------
        ' ボタンの初期化（表示名、タブオーダー順）
        '----------------------------------------------------
        For ObjCnIntCntLp = 0 To UBound(ObjButtonWk)
            ' Every button starts visible, with empty text and a tab stop, in array order; the
            ' loop after the type switch then hides whichever ones the type left blank.
            ObjButtonWk(ObjCnIntCntLp).Text = ""
            ObjButtonWk(ObjCnIntCntLp).TabIndex = ObjCnIntCntLp
            ObjButtonWk(ObjCnIntCntLp).Visible = True
            ObjButtonWk(ObjCnIntCntLp).TabStop = True
        Next ObjCnIntCntLp

        '----------------------------------------------------
        '   表示パターンに応じたフォーム、ボタンの設定
        '----------------------------------------------------
        Me.Height = ObjCnIntHeight3
        ' Types 1–4 only use the first row of buttons, so they keep this height; only types 5 and
        ' 6 raise it.
        ObjCnIntHeight = ObjCnIntHeight3

        ' ボタンが１つの場合は上記の設定がそのまま使われる
        Select Case ComMjMsgBox.PubIntMsgBoxType
            ' The OK button is the middle one of the first row. Button_Click maps no code for type
            ' 1, so pressing OK leaves the return at 99.
            Case 1
                ' ＯＫ　の場合、
                ObjButtonWk(1).Text = "OK"
            ' The middle button stays blank and is hidden, and it has no return code for this
            ' type.
            Case 2
                ' ＹＮ　の場合、
                ObjButtonWk(0).Text = "(Y)はい"
                ObjButtonWk(2).Text = "(N)いいえ"
            Case 3
                ' ＹＤＮ　の場合、
                ObjButtonWk(0).Text = "(Y)はい"
                ObjButtonWk(1).Text = "(D)別処理"
                ObjButtonWk(2).Text = "(N)キャンセル"
            Case 4
                ' 必ず表示
                ObjButtonWk(0).Text = "(Y) " & ComMjVariable.PubStrArg3
                ObjButtonWk(1).Text = "(D) " & ComMjVariable.PubStrArg4
                ObjButtonWk(2).Text = "(N) " & ComMjVariable.PubStrArg5

            Case 5
                ' 任意指定
                ' 必ず表示
                ObjButtonWk(0).Text = "(Y) " & ComMjVariable.PubStrArg3
                ObjButtonWk(1).Text = "(D) " & ComMjVariable.PubStrArg4
                ObjButtonWk(2).Text = "(N) " & ComMjVariable.PubStrArg5
                ' The table entries override the Y/D/N labels set just above only where an entry
                ' is not blank; entries 3–12 add the further buttons. Entries past index 12 match
                ' no Case and are ignored.
                For ObjCnIntCntLp = 0 To UBound(ComMjVariable.PubStrArgTable1)
                    ' Appending a space before Trim means a Nothing entry counts as blank instead
                    ' of failing.
                    If Trim(ComMjVariable.PubStrArgTable1(ObjCnIntCntLp) & Space(1)) <> "" Then
                        '---------------------------------------------------
                        ' 必ず表示
                        '---------------------------------------------------
                        Select Case ObjCnIntCntLp
                            Case 0
                                ObjButtonWk(ObjCnIntCntLp).Text = "(Y) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                            Case 1
                                ObjButtonWk(ObjCnIntCntLp).Text = "(D) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                            Case 2
                                ObjButtonWk(ObjCnIntCntLp).Text = "(N) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                            Case 3
                                ObjButtonWk(ObjCnIntCntLp).Text = "(W) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ' The loop runs in ascending index order, so the height for the
                                ' highest non-blank entry wins. For example, entries at 1 and 7
                                ' give 510, the three-row height.
                                ObjCnIntHeight = ObjCnIntHeight6
                            Case 4
                                ObjButtonWk(ObjCnIntCntLp).Text = "(S) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight6
                            Case 5
                                ObjButtonWk(ObjCnIntCntLp).Text = "(X) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight6
                            Case 6
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F1) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight9
                            Case 7
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F2) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight9
                            Case 8
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F3) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight9
                            Case 9
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F4) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight12
                            Case 10
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F5) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight12
                            Case 11
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F6) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight12
                            Case 12
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F12) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ' The F12 button sits alone on a fifth row, so using it makes the
                                ' form as tall as with all thirteen buttons.
                                ObjCnIntHeight = ObjCnIntHeight13
                        End Select
                    End If
                Next ObjCnIntCntLp

            ' Unlike type 5, the first row takes its labels only from the table, so a blank entry
            ' at 0, 1 or 2 hides that button.
            Case 6
                ' 全て（ＹＤＮＷＳＸＦ１～１２）
                For ObjCnIntCntLp = 0 To UBound(ComMjVariable.PubStrArgTable1)
                    If Trim(ComMjVariable.PubStrArgTable1(ObjCnIntCntLp) & Space(1)) <> "" Then
                        '---------------------------------------------------
                        ' 必ず表示
                        '---------------------------------------------------
                        Select Case ObjCnIntCntLp
                            Case 0
                                ObjButtonWk(ObjCnIntCntLp).Text = "(Y) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ' Setting the first-row height here only repeats the starting
                                ' value, because higher indexes come later in the loop and
                                ' override it.
                                ObjCnIntHeight = ObjCnIntHeight3
                            Case 1
                                ObjButtonWk(ObjCnIntCntLp).Text = "(D) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight3
                            Case 2
                                ObjButtonWk(ObjCnIntCntLp).Text = "(N) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight3
                            Case 3
                                ObjButtonWk(ObjCnIntCntLp).Text = "(W) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight6
                            Case 4
                                ObjButtonWk(ObjCnIntCntLp).Text = "(S) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight6
                            Case 5
                                ObjButtonWk(ObjCnIntCntLp).Text = "(X) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight6
                            Case 6
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F1) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight9
                            Case 7
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F2) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight9
                            Case 8
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F3) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight9
                            Case 9
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F4) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight12
                            Case 10
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F5) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight12
                            Case 11
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F6) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight12
                            Case 12
                                ObjButtonWk(ObjCnIntCntLp).Text = "(F12) " & ComMjVariable.PubStrArgTable1(ObjCnIntCntLp)
                                ObjCnIntHeight = ObjCnIntHeight13
                        End Select
                    End If
                Next ObjCnIntCntLp

        End Select

        '----------------------------------------------------
        ' ボタンの操作（文字がないボタンの非表示、タブ非表示）
        '----------------------------------------------------
        For ObjCnIntCntLp = 0 To UBound(ObjButtonWk)
            ' Hidden buttons also lose their tab stop. The default-button step that follows checks
            ' that tab stop, so a default index that points at a hidden button leaves the focus
            ' where the form puts it.
            If Trim(ObjButtonWk(ObjCnIntCntLp).Text & Space(1)) = "" Then
                ObjButtonWk(ObjCnIntCntLp).Visible = False
                ObjButtonWk(ObjCnIntCntLp).TabStop = False
            End If
        Next ObjCnIntCntLp

        '----------------------------------------------------
        ' フォーカスの設定（非表示のボタンならタブ順の最初のボタン）
        '----------------------------------------------------
        If ObjButtonWk(ComMjMsgBox.PubIntMsgBoxDefBtn).TabStop Then ObjButtonWk(ComMjMsgBox.PubIntMsgBoxDefBtn).Select()

        '----------------------------------------------------
        ' フォームの再設定
        '----------------------------------------------------
        ' フォーム最低サイズ設定
        ObjIntMinHeight = ObjCnIntHeight
        ' The minimums are set again so the user cannot resize the form below the height chosen
        ' for the buttons in use.
        ObjIntMinWidth = Me.Width

        ' フォームの高さ
        Me.Height = ObjCnIntHeight

        '----------------------------------------------------
        ' アイコンの設定
        '----------------------------------------------------
        PictureBIKKURI.Visible = False
        PictureINFO.Visible = False
        PictureQUESTION.Visible = False
        PictureSTOP.Visible = False

        ' Every icon was hidden above, so at most one shows; any code other than S, I, Q or E,
        ' including an empty one, shows none.
        Select Case ComMjMsgBox.PubStrMsgBoxICON
            Case "S"
                PictureSTOP.Visible = True
            Case "I"
                PictureINFO.Visible = True
            Case "Q"
                PictureQUESTION.Visible = True
            Case "E"
                PictureBIKKURI.Visible = True
        End Select

        '----------------------------------------------------
        ' メッセージ表示部分の色設定
        '----------------------------------------------------
        TextBox1.Enabled = True
        ' Enabled but read-only keeps the message in normal colours and still lets it be selected,
        ' while stopping any edits.
        TextBox1.ReadOnly = True

    End Sub

#End Region

#Region "Buttonクリック処理"
    '********************************************************************************
    '*　Button クリック
    '********************************************************************************
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click

        ' Ｖｉｓｉｂｌｅ ＯＮの場合のみ処理対象
        If Not CType(sender, System.Windows.Forms.Button).Enabled Or Not CType(sender, System.Windows.Forms.Button).Visible Then
            ' This guard matters mostly for the keyboard path, which calls the handler even for
            ' buttons that Load hid.
            Exit Sub
        End If

        ' Buttons are told apart by their Name. Any button or type without a case here leaves the
        ' return at its starting value of 99.
        Select Case ComMjMsgBox.PubIntMsgBoxType
            Case 1
            ' Yes returns 0 and No returns 1.
            Case 2
                ' ＹＮ　の場合、
                Select Case CType(sender, System.Windows.Forms.Button).Name
                    Case Button1.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 0

                    Case Button3.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 1
                End Select
            ' Yes returns 0, the middle button returns 2 and the third button returns 1, so
            ' No/Cancel keeps the same code as in type 2.
            Case 3, 4
                ' ＹＤＮの場合、
                Select Case CType(sender, System.Windows.Forms.Button).Name
                    Case Button1.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 0

                    Case Button2.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 2

                    Case Button3.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 1
                End Select

            ' Button1 to Button13 return 1 to 13. For example, F3 on Button9 returns 9.
            Case 5, 6
                ' 全ボタン任意指定
                Select Case CType(sender, System.Windows.Forms.Button).Name
                    Case Button1.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 1
                    Case Button2.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 2
                    Case Button3.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 3
                    Case Button4.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 4
                    Case Button5.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 5
                    Case Button6.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 6
                    Case Button7.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 7
                    Case Button8.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 8
                    Case Button9.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 9
                    Case Button10.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 10
                    Case Button11.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 11
                    Case Button12.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 12
                    Case Button13.Name
                        ComMjMsgBox.PubIntMsgBoxReturn = 13
                End Select
        End Select

        ' DialogResult ends ShowDialog also when Mono takes the calling modal list as the active form
        ' and ignores Close; either way FormClosed disposes the form.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

#End Region

    '********************************************************************************
    '*　Timer 終了処理
    '********************************************************************************
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Closing through the timer sets no return, so the caller sees 99 unless a button was
        ' pressed first.
        Me.Close()
    End Sub

End Class
