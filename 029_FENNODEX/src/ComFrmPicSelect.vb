''' <summary>
''' Modal picture-selection form. It previews an image file and reports the user's choice back
''' through shared values: PubStrCtrl001 and PubStrCtrl002 carry the directory and file name in and
''' out, and PubIntCtrl001 carries the result code. Load captures the incoming directory and file as
''' the "old" pair, labels the function buttons by mode, and restores the last browsed folder from
''' Environ.ini under a key chosen by product settings. F1 browses and previews through
''' P_OpenFileDialog and P_FormSet. F9 requests deletion (code 2), F10 confirms a changed file (code
''' 1), and F11/F12 leave with code 0. FormClosed writes the last folder back and disposes the image
''' and the form.
''' </summary>
Public Class ComFrmPicSelect
    Dim ObjIntMinWidth As Integer       'Formの最低幅
    Dim ObjIntMinHeigt As Integer       'Formの最低高
    Dim ObjBlnUpdateMode As Boolean     '修正モード（False:参照、True:更新）
    Dim ObjStrLastDir As String         '前回のディレクトリ 
    Dim ObjStrRegKey As String          'レジストリのKey
    Const CnStrRegKeyPicCP8 As String = "PIC-CP8"
    Const CnStrRegKeyPicCP8C As String = "PIC-CP8C"
    Const CnStrRegKeyPicCP8S As String = "PIC-CP8S"
    Const CnStrRegKeyPicHHK As String = "PIC-HHK"
    ''' <summary>
    ''' Directory and file name as they were on entry; F9 deletes this pair and F10 compares the
    ''' current selection against it.
    ''' </summary>
    Dim ObjStrOldDir As String
    Dim ObjStrOldFile As String

    Private Sub ComFrmPicSelect_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' ***  表示画像を破棄
        If Me.PictureBox1.Image IsNot Nothing Then
            Me.PictureBox1.Image.Dispose()
            Me.PictureBox1.Image = Nothing
        End If
        ' The value written here is what Load later reads back through P_IniRead with the same
        ' file, section and key. It is skipped when empty, so a missing or vanished folder never
        ' overwrites a stored one.
        If ObjStrLastDir <> "" Then
            Call ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", _
                                     "AllData.mdb", ObjStrRegKey, ObjStrLastDir)
        End If

        Me.Dispose()
    End Sub

    Private Sub ComFrmPicSelect_KeyDown(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' ***  キー動作
        Dim intShiftCtrl As Short
        Dim intKeyCode As Short
        Dim intWk1 As Short

        intKeyCode = e.KeyCode
        ' Dividing by &H10000 leaves only the modifier bits. For example, Shift+F1 is &H10070,
        ' which gives 1, while plain F1 (&H70) gives 0. Any Shift, Ctrl or Alt therefore makes the
        ' value non-zero.
        intWk1 = e.KeyData \ &H10000    'Keys.Shift + Keys.Control(=&H30000)
        If e.Modifiers = (Keys.Control) Then
            intShiftCtrl = 1
        Else
            intShiftCtrl = 0
        End If

        ' Both tests must be zero, so only unmodified function keys are routed. Each key acts only
        ' when its button is enabled, and CmdFkey_Click applies the further blank-text check.
        If intShiftCtrl = 0 And intWk1 = 0 Then
            Select Case intKeyCode
                Case System.Windows.Forms.Keys.F1
                    If CmdFkey1.Enabled = True Then
                        CmdFkey_Click(CmdFkey1, e)
                    End If
                Case System.Windows.Forms.Keys.F2
                    If CmdFkey2.Enabled = True Then
                        CmdFkey_Click(CmdFkey2, e)
                    End If
                Case System.Windows.Forms.Keys.F3
                    If CmdFkey3.Enabled = True Then
                        CmdFkey_Click(CmdFkey3, e)
                    End If
                Case System.Windows.Forms.Keys.F4
                    If CmdFkey4.Enabled = True Then
                        CmdFkey_Click(CmdFkey4, e)
                    End If
                Case System.Windows.Forms.Keys.F5
                    If CmdFkey5.Enabled = True Then
                        CmdFkey_Click(CmdFkey5, e)
                    End If
                Case System.Windows.Forms.Keys.F6
                    If CmdFkey6.Enabled = True Then
                        CmdFkey_Click(CmdFkey6, e)
                    End If
                Case System.Windows.Forms.Keys.F7
                    If CmdFkey7.Enabled = True Then
                        CmdFkey_Click(CmdFkey7, e)
                    End If
                Case System.Windows.Forms.Keys.F8
                    If CmdFkey8.Enabled = True Then
                        CmdFkey_Click(CmdFkey8, e)
                    End If
                Case System.Windows.Forms.Keys.F9
                    If CmdFkey9.Enabled = True Then
                        CmdFkey_Click(CmdFkey9, e)
                    End If
                Case System.Windows.Forms.Keys.F10
                    If CmdFkey10.Enabled = True Then
                        ' F10 goes straight to S_CmdF10KeyRun rather than through CmdFkey_Click.
                        ' ProcessCmdKey also catches plain F10 and returns True, marking it as
                        ' handled.
                        Call S_CmdF10KeyRun()
                    End If
                Case System.Windows.Forms.Keys.F11
                    If CmdFkey11.Enabled = True Then
                        CmdFkey_Click(CmdFkey11, e)
                    End If
                Case System.Windows.Forms.Keys.F12
                    If CmdFkey12.Enabled = True Then
                        CmdFkey_Click(CmdFkey12, e)
                    End If
            End Select
        End If
    End Sub

    Private Sub ComFrmPicSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'キーイベントをフォームで受け取る
        Me.KeyPreview = True
        '表示位置をデフォルトにする(自動的に配置)
        Me.StartPosition = FormStartPosition.CenterScreen

        ' The designer size becomes the floor that Resize enforces.
        Me.ObjIntMinWidth = Me.Width
        Me.ObjIntMinHeigt = Me.Height
        Me.ObjBlnUpdateMode = PubBlnCtrl001     '修正モード（False:参照、True:更新）

        'ファンクションボタンの設定
        Dim CmdFkey() As System.Windows.Forms.Button = _
                        {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                         CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        Dim i As Short
        For i = 0 To CmdFkey.Length - 1
            ' Blank text acts as the disable switch: CmdFkey_Click ignores any button whose
            ' trimmed text is empty, so only the buttons labelled below respond.
            CmdFkey(i).Text = ""
            CmdFkey(i).TabStop = False
        Next

        ' Update mode enables select, delete, decide and cancel. Reference mode offers only F12 to
        ' return.
        If Me.ObjBlnUpdateMode = True Then      '修正モード
            CmdFkey1.Text = "F1:選択"           '修正モード
            CmdFkey9.Text = "F9:削除"           '修正モード
            CmdFkey10.Text = "F10:決定"         '修正モード
            CmdFkey11.Text = "F11:中止"         '修正モード
        Else                                    '参照モード
            CmdFkey12.Text = "F12:戻る"         '参照モード
        End If

        'レジストリのKey設定
        Select Case PubIntProductOfKind
            Case 2      'HHK運用時
                Me.ObjStrRegKey = CnStrRegKeyPicHHK
            Case Else
                ' Appending a space and trimming means an empty or all-blank value falls to Case
                ' Else and uses the plain key.
                Select Case Trim(PubStrCtrl004 & Space(1))
                    Case "C"        'CP8C運用時
                        Me.ObjStrRegKey = CnStrRegKeyPicCP8C
                    Case "S"        'CP8S運用時
                        Me.ObjStrRegKey = CnStrRegKeyPicCP8S
                    Case Else
                        Me.ObjStrRegKey = CnStrRegKeyPicCP8
                End Select
        End Select

        ' Captured before any selection can overwrite the shared values, so F9 and F10 always
        ' refer to the picture that was set on entry.
        Me.ObjStrOldDir = PubStrCtrl001
        Me.ObjStrOldFile = PubStrCtrl002

        ' Defaulting to 0 means closing by any path that does not set a code (such as the window's
        ' close box) reports 0.
        PubIntCtrl001 = 0       ' 返却値１　1:未選択 0:有り 2:無し 
        Me.Text = MjComFileCtrl.P_GetVersion(0)   'Formのキャプション  
        Me.Text = Me.Text & PubStrCtrl003 & ""   'サブタイトル追加

        Call S_FormClear()

        '前回最後のディレクトリ読み込み
        Me.ObjStrLastDir = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", _
                                              "AllData.mdb", ObjStrRegKey, "")
        If Me.ObjStrLastDir <> "" Then
            ' Dir with the Directory attribute returns "" when the folder no longer exists.
            ' Clearing it here lets the dialog fall back to its default folder and stops
            ' FormClosed from writing the dead path back.
            If Dir(ObjStrLastDir, FileAttribute.Directory) = "" Then
                Me.ObjStrLastDir = ""
            End If
        End If

        ' A preview is attempted only when an existing directory or file was passed in. A failed
        ' load turns the title red but keeps the shared values, so F9 can still target them.
        If Trim(PubStrCtrl001 & PubStrCtrl002 & Space(1)) <> "" Then
            If P_FormSet(PubStrCtrl001 & PubStrCtrl002) = False Then
                Me.lblTitle.Text = PubStrCtrl001 & PubStrCtrl002 & " が有りません。"
                Me.lblTitle.BackColor = System.Drawing.Color.Red
            Else
                Me.lblTitle.Text = PubStrCtrl001 & PubStrCtrl002
                Me.lblTitle.BackColor = Me.BackColor
            End If
        End If

    End Sub

    Private Sub ComFrmPicSelect_Resize(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) Handles Me.Resize
        ' ***  Formｻｲｽﾞ変更時処理
        Dim i As Integer
        Dim intWidth As Integer

        ' Shrinking below the load-time size is undone by resetting the dimension, which raises
        ' Resize again with a valid size.
        If Me.Width < Me.ObjIntMinWidth Then Me.Width = Me.ObjIntMinWidth
        If Me.Height < Me.ObjIntMinHeigt Then Me.Height = Me.ObjIntMinHeigt

        ' Fixed offsets leave room under the picture for the button panel, which is pinned 80
        ' pixels above the form's bottom edge.
        PictureBox1.Height = Me.Height - 130
        PictureBox1.Width = Me.Width - 30

        Panel1.Height = 33
        Panel1.Left = 10
        Panel1.Width = Me.Width - 30
        Panel1.Top = Me.Height - 80
        'ファンクションボタンの設定
        Dim CmdFkey() As System.Windows.Forms.Button = _
                        {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                         CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        'ファンクションボタンの幅設定
        intWidth = Int((Panel1.Width - 65) / 12)
        CmdFkey(0).Left = 5
        CmdFkey(0).Top = 5
        CmdFkey(0).Width = intWidth
        CmdFkey(0).Height = 20
        CmdFkey(0).TabStop = False
        ' Each button is placed relative to its left neighbour, copying the first button's top,
        ' width and height.
        For i = 0 To CmdFkey.Length - 2
            CmdFkey(i + 1).Left = CmdFkey(i).Left + CmdFkey(i).Width + 5
            CmdFkey(i + 1).Top = CmdFkey(i).Top
            CmdFkey(i + 1).Width = CmdFkey(i).Width
            CmdFkey(i + 1).Height = CmdFkey(i).Height
        Next i

    End Sub

    Private Sub CmdFkey_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles CmdFkey1.Click, _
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
        'ファンクションボタン押下処理
        Dim strFileName As String
        Dim strMessage As String
        Dim strMessageBoxKind As String
        Dim strMessageBoxButton As Integer
        Dim strActiveFile As String

        ' Covers keyboard calls from KeyDown as well as clicks. For the F10 button, an Escape
        ' keystroke is sent, and any SendKeys error is ignored through On Error Resume Next.
        If CType(sender, System.Windows.Forms.Button).Enabled = False _
            Or CType(sender, System.Windows.Forms.Button).Visible = False _
            Or Trim(CType(sender, System.Windows.Forms.Button).Text & "") = "" Then
            If CType(sender, System.Windows.Forms.Button).Name = CmdFkey10.Name Then
                On Error Resume Next
                SendKeys.Send("{ESC}")
                On Error GoTo 0
            End If
            Exit Sub
        End If

        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case CmdFkey1.Name                  '選択
                ' The dialog opens in the remembered folder. A cancelled dialog returns "" and
                ' nothing changes.
                strFileName = Me.P_OpenFileDialog("", Me.ObjStrLastDir)
                If strFileName <> "" Then
                    ' If the name cannot be obtained, both shared values are cleared, so F10 then
                    ' reports that no file is set.
                    If P_GetPathFileName(strFileName, PubStrCtrl001, PubStrCtrl002) = False Then
                        strMessage = "選択したファイルの名称が取得できません。"
                        strMessageBoxKind = "S"
                        strMessageBoxButton = 1
                        Call S_MsgBox(strMessage, strMessageBoxKind, strMessageBoxButton)
                        PubStrCtrl001 = ""
                        PubStrCtrl002 = ""
                    Else
                        If P_FormSet(PubStrCtrl001 & PubStrCtrl002) = False Then
                            Me.lblTitle.Text = PubStrCtrl001 & PubStrCtrl002 & " が有りません。"
                            Me.lblTitle.BackColor = Drawing.Color.Red
                        Else
                            Me.lblTitle.Text = PubStrCtrl001 & PubStrCtrl002
                            Me.lblTitle.BackColor = Me.BackColor
                            ' The remembered folder advances only after a successful preview, and
                            ' FormClosed persists it.
                            Me.ObjStrLastDir = PubStrCtrl001
                        End If
                    End If
                End If
            Case CmdFkey9.Name                  '削除
                strActiveFile = Me.ObjStrOldDir & Me.ObjStrOldFile
                ' Delete is offered only when a picture existed on entry. After confirmation, both
                ' shared values are cleared and code 2 is returned.
                If strActiveFile <> "" Then
                    strMessage = "設定済の画像を削除しますか？" & ControlChars.CrLf & _
                        "削除画像：" & Me.ObjStrOldDir & Me.ObjStrOldFile
                    ' A "No" answer returns to the form with nothing changed.
                    If P_MsgYorN(strMessage, 0, 1) = False Then
                        Exit Sub
                    Else
                        PubStrCtrl001 = ""
                        PubStrCtrl002 = ""
                        PubIntCtrl001 = 2
                        Call Me.Close()
                    End If
                Else
                    strMessage = "設定済の画像はありません。"
                    strMessageBoxKind = "S"
                    strMessageBoxButton = 1
                    Call S_MsgBox(strMessage, strMessageBoxKind, strMessageBoxButton)
                End If
            Case CmdFkey10.Name              '修正モード
                If CmdFkey10.Enabled = True Then
                    Call S_CmdF10KeyRun()
                End If
            Case CmdFkey11.Name              '修正モード
                If P_MsgYorN("処理を中止してよろしいですか？", 0, 1) = False Then
                    Exit Sub
                End If
                ' Cancel and return both leave code 0, and the shared values hold whatever the
                ' last selection put there.
                PubIntCtrl001 = 0
                Call Me.Close()
            Case CmdFkey12.Name               '参照モード
                PubIntCtrl001 = 0
                Call Me.Close()
            Case Else
        End Select
    End Sub


    Private Sub S_CmdF10KeyRun()
        Dim strMessage As String
        Dim strMessageBoxKind As String
        Dim strMessageBoxButton As Integer

        ' The same guard as CmdFkey_Click, repeated because ProcessCmdKey and KeyDown call this
        ' method directly. In reference mode the blank F10 label makes it return at once.
        If CmdFkey10.Enabled = False _
            Or CmdFkey10.Visible = False _
            Or Trim(CmdFkey10.Text & "") = "" Then
            Exit Sub
        End If
        ' & binds tighter than =, so the combined directory and file string is what gets compared
        ' with "".
        If PubStrCtrl001 & PubStrCtrl002 = "" Then
            strMessage = "画像ファイルは未設定です。"
            strMessageBoxKind = "S"
            strMessageBoxButton = 1
            Call S_MsgBox(strMessage, strMessageBoxKind, strMessageBoxButton)
        ElseIf ObjStrOldDir = PubStrCtrl001 And ObjStrOldFile = PubStrCtrl002 Then
            strMessage = "画像ファイルは変更されていません。" & ControlChars.CrLf & _
                                "変更しない場合は「中止」して下さい。"
            strMessageBoxKind = "S"
            strMessageBoxButton = 1
            Call S_MsgBox(strMessage, strMessageBoxKind, strMessageBoxButton)
        Else
            PubIntCtrl001 = 1

            Call Me.Close()
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey( _
        ByRef msg As System.Windows.Forms.Message, _
        ByVal keyData As System.Windows.Forms.Keys) As Boolean
        'ShiftまたはCtrlキー使用時、関連するキーデータが取得できない為（海外で使用する為の対処）
        'ファンクションキーは W7でもOK
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function


    Private Sub S_FormClear()
        ' ***  画面初期化処理

        Me.lblTitle.Text = ""
        ' ***  表示画像を破棄
        Me.PictureBox1.Image = Nothing

    End Sub


    Private Function P_FormSet(ByVal InStrTargetPictureName As String) As Boolean
        Dim objStreamPic As System.IO.FileStream
        Dim strMessage As String
        Dim strMessageBoxKind As String
        Dim strMessageBoxButton As Integer

        P_FormSet = False
        ' Dir returns "" for a missing file, so the user is told and the function exits through
        ' the label with False.
        If Dir(InStrTargetPictureName) = "" Then
            strMessage = "下記の対象画像ファイルがありません。" & ControlChars.CrLf _
                         & InStrTargetPictureName
            strMessageBoxKind = "S"
            strMessageBoxButton = 1
            Call S_MsgBox(strMessage, strMessageBoxKind, strMessageBoxButton)
            GoTo P_FormSet_Exit
        End If

        Try
            objStreamPic = New System.IO.FileStream(InStrTargetPictureName, _
                                                    System.IO.FileMode.Open, _
                                                    System.IO.FileAccess.Read)
            ' The previous preview image is replaced here by the newly loaded picture, and then
            ' disposed.
            Try
                Using PicTmp As System.Drawing.Image = System.Drawing.Image.FromStream(objStreamPic)
                    Dim objImgOld As System.Drawing.Image = Me.PictureBox1.Image
                    ' Copying into a new Bitmap gives the picture box an image that does not
                    ' depend on the stream, so PicTmp can be disposed and the file closed while
                    ' the preview remains.
                    Me.PictureBox1.Image = New System.Drawing.Bitmap(PicTmp)
                    If objImgOld IsNot Nothing Then objImgOld.Dispose()
                End Using
            Finally
                ' The Finally closes the file even when FromStream throws. The outer Catch then
                ' reports the failure, and the result stays False.
                objStreamPic.Close()
            End Try
            P_FormSet = True
        Catch ex As Exception
            '例外が発生した時の処理
            strMessage = "画像表示に失敗しました。" & ControlChars.CrLf _
                 & New String(ex.Message)
            strMessageBoxKind = "S"
            strMessageBoxButton = 1
            Call S_MsgBox(strMessage, strMessageBoxKind, strMessageBoxButton)
        End Try
P_FormSet_Exit:
    End Function

    Private Function P_OpenFileDialog(ByVal InStrDialogFileName As String, _
                                  ByVal InStrDialogInitialDirectory As String) As String
        Dim RtnDsgRslt As System.Windows.Forms.DialogResult

        ' Returns the full path of the chosen file, or "" when the dialog is not confirmed with
        ' OK.
        P_OpenFileDialog = ""

        With Me.OpenFileDialog1
            .Title = "画像ファイルを選択して下さい。"
            .CheckPathExists = True
            ' Path and file existence are checked by the dialog, but P_FormSet still re-checks
            ' because the file can vanish between choosing and loading.
            .CheckFileExists = True
            .Multiselect = False
            .Filter = "画像ファイル|*.jpg;*.jpeg;*.gif;*.bmp;*.png;*.ico;*.wmf;*.emf;*.tif"
            .FileName = InStrDialogFileName
            .InitialDirectory = InStrDialogInitialDirectory
            .FilterIndex = 1
            ' With RestoreDirectory False, the process's current directory is not reset after the
            ' dialog, so the folder the user browsed to stays current.
            .RestoreDirectory = False
        End With

        RtnDsgRslt = Me.OpenFileDialog1.ShowDialog()
        If RtnDsgRslt = Windows.Forms.DialogResult.OK Then
            P_OpenFileDialog = Me.OpenFileDialog1.FileName
        End If

    End Function

End Class
