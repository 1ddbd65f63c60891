Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb


Public Class ComFrmFileSelect

    '***************************************************************************************
    '*  機能説明            ：データコントロール管理
    '*  返り値              ：なし
    '*  備　考              ：
    '***************************************************************************************
#Region " 定数定義"
    'ファイルバックアップ用定数
    Const ObjCnDelelteDir As String = "DELETE-OUT-DIR"
    ''' <summary>
    ''' Together with the DELETE-OUT-DIR key above, these constants are key names inside the
    ''' "AllData.mdb" section of Environ.ini under PubStrCurrentPath. DB-BACKUP holds the last
    ''' backup folder: Load reads it in mode 4 and F10 writes it back. DB holds the database folder
    ''' chosen in mode 3. DELETE-OUT-DIR holds the text output folder for modes 7 and 17.
    ''' </summary>
    Const ObjCnBackUpDir As String = "DB-BACKUP"
    ''' <summary>
    ''' Written only by the mode 3 branch of S_CmdF10KeyRun. The value is the folder part of the
    ''' chosen AllData.mdb, not the full file path.
    ''' </summary>
    Const ObjCnDataBaseDir As String = "DB"

#End Region


#Region "  フォーム内 ユーザー定義変数宣言"
    ''' <summary>
    ''' The form's size at load time is kept as its minimum. ComFrmFileSelect_Resize pushes Width
    ''' and Height back up to these values whenever the user shrinks the form below them.
    ''' </summary>
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer
    ''' <summary>
    ''' The array is 1-based: Load does ReDim(12) and leaves slot 0 empty, so ObjCmdBtn(n) is the
    ''' button for function key Fn. A button whose caption is still empty at the end of Load is
    ''' hidden.
    ''' </summary>
    Private ObjCmdBtn() As Button
    ''' <summary>
    ''' Copied from the global PubIntCtrl001 in Load and never changed afterwards. It selects what
    ''' Load shows, what F5 asks for in CmdBtn_Click, what F10 does in S_CmdF10KeyRun and what a
    ''' grid click does in S_Selected. Modes 1, 2, 3, 4, 5, 7, 8 and 17 have branches; any other
    ''' value leaves the form with only F12.
    ''' </summary>
    Private ObjIntJobMode As Integer
    ''' <summary>
    ''' An empty string means "nothing chosen yet", and every F10 branch refuses to run on it. Its
    ''' meaning depends on the mode: a full file path in modes 1, 2, 5 and 8, and a folder in modes
    ''' 3, 4, 7 and 17. For mode 3 it is the folder of the chosen file.
    ''' </summary>
    Private ObjSelectObjectName As String           '郵便番号ファイル・データベースファイルのフルパス
    Private ObjSelectObjectVer As String            '郵便番号ファイルのバージョン
    ''' <summary>
    ''' This is the current or target object that a new selection is compared against. In mode 1 it
    ''' is the copy destination PostNo.mdb. In mode 2 it is the license DLL path. In mode 3 it is
    ''' the data folder, and in mode 5 it is the live AllData.mdb, so choosing the same thing again
    ''' is rejected.
    ''' </summary>
    Private ObjOldFileName As String                '現在使用中の郵便番号辞書ファイル他の
    ''' <summary>
    ''' In mode 1 this holds the version of the dictionary now in use, from P_GetPostNoNowVersion.
    ''' In mode 2 it holds the license finish value. It stays empty when that information can't be
    ''' read, and then the IsDate test in F10 skips the version comparison.
    ''' </summary>
    Private ObjOldFileVer As String                 '現在使用中のライセンスファイル有効期限(対象ファイル選択時のコピー元ファイル) 
    ''' <summary>
    ''' Set only in mode 2 from PubIntProductOfKind. It names the license DLL for the dialog filter,
    ''' the default file name and the destination path.
    ''' </summary>
    Private ObjStrTargetFileName As String
    ''' <summary>
    ''' Shared connection to the selected premium data file. P_OpneJibaUpdateFileMdb sets its
    ''' connection string and opens it, and S_JetMdbCloseJibaUpdateFileMdb closes and disposes it.
    ''' CmdBtn_Click opens it once to read the version, and P_UpdateJibaiData opens it again for the
    ''' import.
    ''' </summary>
    Public ObjCnectMdb As New OleDbConnection()
    Const ObjCnStrJibaiTable As String = "自賠責保険CP8DB作成用"

    'Ver 8.5.0 SPSデータ機能を使用する バックアップ・リストア
    'グリッド関連
    Const ObjSpdColMax As Integer = 11    'レイアウト変更 08.03.07
    ''' <summary>
    ''' Column positions in the grid. Position 0 is the select-button column that
    ''' FpSpread1_ButtonClicked tests for; the others are plain item columns.
    ''' </summary>
    Enum ObjSpd              '表示項目
        Sel_Btn = 0         '選択ボタン
        Column1				'項目1
        Column2				'項目2
        Column3				'項目3
        Column4				'項目4
        Column5				'項目5
        Column6				'項目6
        Column7				'項目7
        Column8				'項目8
        Column9				'項目9
        ColumnA             '項目10
    End Enum

    'グリッド関連設定
    Private ObjIntNeedColumns As Integer             '必要な項目数
    ''' <summary>
    ''' When 1, S_SpdInit gives column 0 a button cell type instead of read-only text. Load sets it
    ''' only in mode 5.
    ''' </summary>
    Private ObjIntNeedSelBtn As Integer              '必要な選択ボタン有無 1:有り 0:無し
    ''' <summary>
    ''' The header, width and alignment settings are comma-separated lists read by S_SpdInit, one
    ''' entry per column in the same order. The header list drives the loop, so the width and
    ''' alignment lists need at least as many entries as there are headers.
    ''' </summary>
    Private ObjGrpColHeaderTitle As String           '各項目のヘッダータイトル
    Private ObjGrpColumnWidth As String              '各項目の幅
    Private ObjGrpColumnAlign As String              '各項目のデータ表示位置

    ''' <summary>
    ''' The header renderers and borders are created in S_SpdInit and kept in fields for the life of
    ''' the form, not as locals.
    ''' </summary>
    Private gc1 As GradientHeaderRenderer
    Private gc2 As GradientHeaderRenderer
    Private gc3 As GradientHeaderRenderer
    Private lBorder1 As LineBorder
    Private lBorder2 As LineBorder
    Private lBorder3 As LineBorder

#End Region

    '***************************************************************************************
    '*機能説明        ： キー押下時イベント
    '*
    '* 返り値          ：
    '*
    '* 備　考          ：
    '***************************************************************************************
    Private Sub ComFrmFileSelect_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' KeyCode is the key without its modifiers, so Shift+F5 and F5 both give Keys.F5 here.
        Dim intKeyCode_F As Short = CShort(e.KeyCode)
        ' Integer division of KeyData by &H10000 leaves only the modifier bits: Shift gives 1,
        ' Control 2 and Alt 4. For example, Shift+F5 has KeyData &H10074, and &H10074 \ &H10000 =
        ' 1. A result of 0 therefore means no modifier was held.
        Dim intKeyCode_E As Short = CShort(CInt(e.KeyData) \ &H10000)
        Dim ctrlkey As Short = 0

        ' This matches only when Control is the sole modifier. Every case in the Control branch is
        ' empty, so Ctrl+function keys do nothing.
        If e.Modifiers = Keys.Control Then ctrlkey = 1
        If ctrlkey Then
            Select Case intKeyCode_F
                Case Keys.F11            'F11
                Case Keys.F12            'F12
                Case Keys.F1             'F1()
                Case Keys.F2             'F2()
                Case Keys.F3             'F3()
                Case Keys.F4             'F4()
                Case Keys.F5             'F5()
                Case Keys.F6             'F6()
                Case Keys.F7             'F7()
                Case Keys.F8             'F8()
                Case Keys.F9             'F9()
                Case Keys.F10            'F10()
            End Select
        Else
            ' Only unmodified keys act. F5 and F12 simulate a click on their buttons, and F10
            ' calls S_CmdF10KeyRun directly. Bare F10 is normally taken first by ProcessCmdKey,
            ' which returns True, so the F10 case here only covers the key when that earlier
            ' handling does not run.
            If intKeyCode_E = 0 Then
                'End Key
                Select Case intKeyCode_F
                    Case Keys.F1             'F1()
                    Case Keys.F2             'F2()
                    Case Keys.F3             'F3()
                    Case Keys.F4             'F4()
                    Case Keys.F5             'F5()
                        ' CmdKey5 is passed as the sender because CmdBtn_Click decides what to do
                        ' from the sender's Name. The KeyEventArgs simply stands in for the
                        ' EventArgs parameter.
                        CmdBtn_Click(CmdKey5, e)
                    Case Keys.F6             'F6()
                    Case Keys.F7             'F7()
                    Case Keys.F8             'F8()
                    Case Keys.F9             'F9()
                    Case Keys.F10            'F10()
                        S_CmdF10KeyRun()
                    Case Keys.F11            'F11()
                    Case Keys.F12            'F12()
                        CmdBtn_Click(CmdKey12, e)
                End Select
            Else
                '  End Key
                Select Case intKeyCode_F
                    ' The branch for Shift/Alt combinations has only empty cases, so those keys
                    ' are ignored.
                    Case Keys.F1             'F1()
                    Case Keys.F2             'F2()
                    Case Keys.F3             'F3()
                    Case Keys.F4             'F4()
                    Case Keys.F5             'F5()
                    Case Keys.F6             'F6()
                End Select
            End If
        End If
    End Sub
    '***************************************************************************************
    '* 機能概要        ： F10キー処理 
    '*
    '* 返り値          ： なし
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub S_CmdF10KeyRun()
        ' F10 runs only when its button is enabled, visible and has a caption. Load hides any
        ' button without a caption, so in modes that never label F10 the key does nothing. The Or
        ' operators evaluate all three tests; none of them has side effects.
        If Not CmdKey10.Enabled Or Not CmdKey10.Visible Or Trim(CmdKey10.Text & "") = "" Then Exit Sub
        Dim strTmp As String
        Dim strCaption As String
        Dim ObjIntStyle As Integer

        Dim OldPath As String

        ' Each branch first checks that F5 has produced a selection, then asks for confirmation,
        ' then does the work. Branches that succeed either close the form or end the process. When
        ' the shared helper fails, most branches leave the form open with no extra message.
        Select Case ObjIntJobMode
            Case 1                              '郵便番号辞書更新
                ' ObjSelectObjectName is filled only by the F5 path of CmdBtn_Click after a valid
                ' dictionary file was chosen and its version read.
                If ObjSelectObjectName = "" Then
                    strTmp = "新しい郵便番号辞書ファイルが選択されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                Else
                    'Ver8.5.1 新旧郵便番号辞書のバージョン(版)を比較 08.05.23
                    If (IsDate(ObjOldFileVer) = True) And (IsDate(ObjSelectObjectVer) = True) Then
                        ' Both versions are normalised with P_DateFormat2 format 201 and compared
                        ' as strings. When the chosen file is the same version or older, the user
                        ' must confirm before the copy goes ahead. If either version is not a
                        ' date, no comparison or prompt happens.
                        If MjComStringProc.P_DateFormat2(ObjSelectObjectVer, 201) <= MjComStringProc.P_DateFormat2(ObjOldFileVer, 201) Then
                            If ComMjMsgBox.P_MsgYorN("現在運用している郵便番号辞書の方が版が同じか新しいですが、" & vbCrLf & _
                            "郵便番号辞書を" & ObjSelectObjectVer & "版に変えてよろしいですか？", 1, 1) = False Then Exit Sub
                        End If
                    End If

                    ' The chosen file overwrites ObjOldFileName, and the True argument allows
                    ' replacing the existing file. If the copy returns False nothing is shown and
                    ' the form stays open, so the user can try again.
                    If MjComFileCtrl.P_FileCopy(ObjSelectObjectName, ObjOldFileName, True) Then

                        'Ver8.5.2 サーバーパスの判別フラグを補完 08.10.31
                        strTmp = "指定したファイルを設定しました。"
                        ' Throughout this form the second S_MsgBox argument is "S" for error
                        ' messages and "I" for information, and the style is always 1.
                        strCaption = "I"
                        ObjIntStyle = 1
                        ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)

                        Me.Close()
                        Exit Sub
                    End If
                End If

            Case 2                              'ライセンスファイル設定
                If ObjSelectObjectName = "" Then
                    strTmp = "新しいライセンスファイルが選択されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                Else
                    ' lblInfo4 already holds the message that
                    ' P_GetNewRegistFileNotControlDialogPre returned when the file was chosen.
                    ' That message is repeated here above the start question.
                    If ComMjMsgBox.P_MsgYorN(lblInfo4.Text & vbCrLf & vbCrLf & "ライセンスファイル設定を開始しますか？", 0, 1) = True Then
                        ' The new license is applied from the chosen file onto ObjOldFileName.
                        ' Only on success does the process stop: the closing message says the
                        ' settings take effect at the next start, so the running session keeps the
                        ' old license.
                        If ComMjRegistEtc.P_GetNewRegistFileNotControlDialogAfter(ObjSelectObjectName, ObjOldFileName) = True Then
                            strTmp = "新しいライセンスファイルを適用する為、一旦システムを終了します。" & vbCrLf & "次回起動時から新しい設定が適用されます。"
                            strCaption = "I"
                            ObjIntStyle = 1
                            ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                            ' The End statement stops the whole application right after the form
                            ' closes, so the code after it does not run.
                            Me.Close()
                            End
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                End If

            Case 3                              'データ接続パス設定
                If ObjSelectObjectName = "" Then
                    strTmp = "新しいデータベースパスが指定されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                ' The user must confirm before the new database folder is written to Environ.ini.
                If ComMjMsgBox.P_MsgYorN("新しいデータベースパスの設定を開始しますか？", 0, 1) = False Then Exit Sub

                ' The chosen folder is stored under the DB key of the "AllData.mdb" section. The
                ' application then ends so the new path is read at the next start. If P_IniWrite
                ' returns False nothing is shown and the form stays open.
                If ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnDataBaseDir, ObjSelectObjectName) = True Then
                    strTmp = "新しいデータベースパスを適用する為、一旦システムを終了します。" & vbCrLf & "次回起動時から新しい設定が適用されます。"
                    strCaption = "I"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)

                    Me.Close()
                    End
                    Exit Sub
                End If

            Case 4                              'バックアップ実行
                '-----------------------------------------------------------
                If ObjSelectObjectName = "" Then
                    strTmp = "データベースバックアップ先フォルダが指定されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                If ComMjMsgBox.P_MsgYorN("データベースバックアップを開始しますか？", 0, 1) = False Then Exit Sub

                ' The wait cursor covers the copy, which can take time on a large database. It is
                ' reset after the result message.
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                Dim ObjStrFileName As String
                ' P_FileBackUpWeekly copies the live AllData.mdb from PubStrDataPath into the
                ' chosen folder. It returns the file name that is shown to the user.
                ObjStrFileName = MjComFileCtrl.P_FileBackUpWeekly(ComMjVariable.PubStrDataPath & "AllData.mdb", ObjSelectObjectName)

                '最後に設定したバックアップ先フォルダ
                ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnBackUpDir, ObjSelectObjectName)

                ' The backup folder is remembered in Environ.ini before the result is shown, so
                ' the next time mode 4 opens it offers this folder. The form stays open after a
                ' backup.
                lblInfo4.Text = ObjStrFileName & vbCrLf & "にバックアップファイルを保存しました。"
                ComMjMsgBox.S_MsgBox(lblInfo4.Text, "I", 1)
                Cursor.Current = System.Windows.Forms.Cursors.Default

            Case 5                              'バックアップからリストア
                If ObjSelectObjectName = "" Then
                    strTmp = "運用環境に戻すバックアップファイルが指定されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                'Ver 8.5.0 バックアップフォルダの検索が可能かを判断
                If Dir((ObjSelectObjectName), FileAttribute.Normal) = "" Then
                    ' Dir with FileAttribute.Normal returns an empty string when no file exists at
                    ' the chosen path, for example when a backup listed in the grid has since been
                    ' removed.
                    strTmp = "指定されたバックアップファイルフォルダは無効です。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                ' The confirmation warns that a restore loses everything entered since the backup.
                ' The user must answer yes to continue.
                strTmp = "指定したバックアップファイルが保存されているフォルダ内のファイルを運用しているデータにします。" & vbCrLf & vbCrLf
                strTmp = strTmp & "※　ご　注　意　※" & vbCrLf
                strTmp = strTmp & "バックアップデータベース戻し（リストア）を実施すると、" & vbCrLf
                strTmp = strTmp & "バックアップ実施から今までに入力したデータは消えてしまいます。" & vbCrLf & vbCrLf

                strTmp = strTmp & "バックアップデータベース戻し（リストア）を実施してよろしいですか？" & vbCrLf
                If ComMjMsgBox.P_MsgYorN(strTmp, 1, 1) = False Then Exit Sub

                ' The restore works on the folder that holds the chosen file, not on the file
                ' alone. For a choice such as D:\Backup\Set1\BkAllData.mdb, P_FileBackUpReStore
                ' receives the folder part D:\Backup\Set1 and the live data path.
                OldPath = MjComStringProc.P_GetFileDir(ObjSelectObjectName)
                If MjComFileCtrl.P_FileBackUpReStore(OldPath, ComMjVariable.PubStrDataPath) = False Then
                    strTmp = "バックアップデータベース戻し（リストア）に失敗しました。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                Else
                    strTmp = "バックアップデータベース戻し（リストア）に成功しました。"
                    strCaption = "I"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    ' The form closes only after a successful restore; after a failure it stays
                    ' open so another backup can be chosen.
                    Me.Close()
                End If
            Case 7                              '旧データ削除(車販データ)
                If ObjSelectObjectName = "" Then
                    strTmp = "テキストファイル出力先フォルダが指定されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                ' Appending a space before Trim turns a Nothing text into an empty string, so a
                ' blank and a missing value are both caught here.
                If Trim(txtEntDate.Text & Space(1)) = "" Then
                    strTmp = "削除対象の日付が未設定です。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                ' The bounds -3 and 120 and the field label are interpreted by
                ' P_CheckDateRangeExt. The on-screen hint says only dates three or more months in
                ' the past are accepted. This method adds no message of its own when the check
                ' fails.
                If (MjComStringProc.P_CheckDateRangeExt(Trim(txtEntDate.Text & Space(1)), -3, 120, "削除対象日付") = False) Then
                    Exit Sub
                End If

                strTmp = "旧データ削除 を開始しますか？" & vbCrLf & vbCrLf
                strTmp = strTmp & "※　ご　注　意　※" & vbCrLf
                strTmp = strTmp & "　テキストファイル出力先フォルダに対してサブフォルダ作成、ファイルの書込み権限等が必要です。" & vbCrLf
                strTmp = strTmp & "　他のユーザが本システムを利用していると旧データ削除は失敗する場合があります。" & vbCrLf
                strTmp = strTmp & "　他のユーザが本システムを利用していない事を確認してから開始して下さい。" & vbCrLf
                strTmp = strTmp & "　削除したデータは本システムからは照会する事はできなくなります。事前にバックアップをしておく事をお勧めします。" & vbCrLf & vbCrLf

                strTmp = strTmp & "旧データ削除 を開始しますか？" & vbCrLf
                If ComMjMsgBox.P_MsgYorN(strTmp, 1, 1) = False Then Exit Sub

                ' No data is deleted inside this form. The cutoff date and output folder are
                ' handed on through the globals PubStrArg0 and PubStrArg1, and the folder is saved
                ' under the DELETE-OUT-DIR key before the form closes. The globals are set only
                ' after the user confirms.
                PubStrArg0 = txtEntDate.Text
                PubStrArg1 = ObjSelectObjectName
                ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnDelelteDir, PubStrArg1)

                Me.Close()
                'Ver 8.5.0 新郵便番号辞書取込 add Start----------
            Case 8                              '新自賠責データ取込
                If ObjSelectObjectName = "" Then
                    strTmp = "新しい自賠責データファイルが選択されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                ' P_UpdateJibaiData does the whole import. When it cannot open the chosen file it
                ' shows its own message, so the user then sees that message as well as the failure
                ' message here.
                If P_UpdateJibaiData() = False Then
                    strTmp = "自賠責保険料データ更新に失敗しました。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                Else
                    strTmp = "自賠責保険料データ更新に成功しました。"
                    strCaption = "I"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Me.Close()
                End If
                'Ver 8.5.0 新郵便番号辞書取込  add End ----------
            Case 17                             '旧データ削除
                ' Mode 17 runs the same checks and hand-off as mode 7. The two modes differ only
                ' in the descriptive text that Load sets up.
                If ObjSelectObjectName = "" Then
                    strTmp = "テキストファイル出力先フォルダが指定されていません。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                If Trim(txtEntDate.Text & Space(1)) = "" Then
                    strTmp = "削除対象の日付が未設定です。"
                    strCaption = "S"
                    ObjIntStyle = 1
                    ComMjMsgBox.S_MsgBox(strTmp, strCaption, ObjIntStyle)
                    Exit Sub
                End If

                If (MjComStringProc.P_CheckDateRangeExt(Trim(txtEntDate.Text & Space(1)), -3, 120, "削除対象日付") = False) Then
                    Exit Sub
                End If

                strTmp = "旧データ削除 を開始しますか？" & vbCrLf & vbCrLf
                strTmp = strTmp & "※　ご　注　意　※" & vbCrLf
                strTmp = strTmp & "　テキストファイル出力先フォルダに対してサブフォルダ作成、ファイルの書込み権限等が必要です。" & vbCrLf
                strTmp = strTmp & "　他のユーザが本システムを利用していると旧データ削除は失敗する場合があります。" & vbCrLf
                strTmp = strTmp & "　他のユーザが本システムを利用していない事を確認してから開始して下さい。" & vbCrLf
                strTmp = strTmp & "　削除したデータは本システムからは照会する事はできなくなります。事前にバックアップをしておく事をお勧めします。" & vbCrLf & vbCrLf

                strTmp = strTmp & "旧データ削除 を開始しますか？" & vbCrLf
                If ComMjMsgBox.P_MsgYorN(strTmp, 1, 1) = False Then Exit Sub

                PubStrArg0 = txtEntDate.Text
                PubStrArg1 = ObjSelectObjectName
                ComMjAPI.P_IniWrite(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnDelelteDir, PubStrArg1)

                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' keyData carries the modifiers, so only a bare F10 matches. Returning True marks the key as
    ''' handled, so the default F10 processing does not also run. Every other key goes on to the
    ''' normal path, including the form's KeyDown.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    '***************************************************************************************
    '* 機能概要        ： ロード時処理 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub ComFrmFileSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TextDir As String
        Dim DbBackUpDir As String
        Dim wk As String
        Dim ObjStrMsg As String
        Dim i As Integer
        ' KeyPreview lets ComFrmFileSelect_KeyDown see the function keys whichever control has
        ' focus.
        KeyPreview = True


        ' These values are the minimum size enforced by the Resize handler.
        ObjIntMinWidth = Width
        ObjIntMinHeight = Height

        ' Slot 0 is left empty so that the index matches the function-key number. The loops over
        ' the buttons start at 1.
        ReDim ObjCmdBtn(12)     'ボタン数の設定
        ObjCmdBtn(1) = CmdKey1
        ObjCmdBtn(2) = CmdKey2
        ObjCmdBtn(3) = CmdKey3
        ObjCmdBtn(4) = CmdKey4
        ObjCmdBtn(5) = CmdKey5
        ObjCmdBtn(6) = CmdKey6
        ObjCmdBtn(7) = CmdKey7
        ObjCmdBtn(8) = CmdKey8
        ObjCmdBtn(9) = CmdKey9
        ObjCmdBtn(10) = CmdKey10
        ObjCmdBtn(11) = CmdKey11
        ObjCmdBtn(12) = CmdKey12

        'ボタンのキャプション消去
        For i = 1 To UBound(ObjCmdBtn)
            ' Every caption is cleared first. The mode branches below label only the keys they
            ' use, and the final loop hides the rest.
            ObjCmdBtn(i).Text = ""
        Next i

        ' PubIntCtrl001 must be set by the caller before the form is shown; it fixes the mode for
        ' the form's lifetime.
        ObjIntJobMode = PubIntCtrl001             '処理モード

        ObjCmdBtn(12).Text = "F12:終了"         'ボタンのキャプション設定
        ObjSelectObjectName = ""                '郵便番号ファイル・データベースファイルのフルパス
        ObjSelectObjectVer = ""                 '郵便番号ファイルのバージョン
        ObjOldFileVer = ""
        ' The grid is shown only by the code after the Select, and only when a mode set
        ' ObjIntNeedColumns above zero (mode 5 alone does).
        FpSpread1.Visible = False               'スプレッドを非表示
        txtEntDate.TabIndex = 0
        txtEntDate.Visible = False
        lblDayInfo.Visible = False

        lblTitle.Text = ""
        lblInfo1.Text = ""
        lblInfo2.Text = ""
        lblInfo3.Text = ""
        lblInfo4.Text = ""
        txtInfo1.Text = ""
        txtInfo1.Visible = False

        'グリッド関連設定の初期化
        ObjIntNeedColumns = 0
        ' With both values at zero, the labels stay in use instead of the grid, unless a mode
        ' changes them.
        ObjIntNeedSelBtn = 0

        Select Case ObjIntJobMode
            Case 1                          '郵便番号辞書更新
                lblTitle.Text = "郵便番号辞書更新"
                ObjCmdBtn(5).Text = "F5:選択"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定
                lblInfo1.Text = "新しい郵便番号辞書ファイル(PostNo.mdb)を選択して下さい。"
                ' The copy target for F10 is PostNo.mdb in PubStrPostNoPath. When the current
                ' version can't be read, P_GetPostNoNowVersion leaves ObjOldFileVer empty, and the
                ' hint in lblInfo2 is replaced by a notice.
                ObjOldFileName = PubStrPostNoPath & "PostNo.mdb"
                If P_GetPostNoNowVersion() = False Then
                    lblInfo2.Text = "現在運用中の郵便番号辞書ファイルの情報を取得できませんでした。"
                End If

            Case 2                          'ライセンスファイル設定
                lblTitle.Text = "ライセンスファイル設定"
                ObjOldFileVer = ""
                lblInfo2.Text = "(現在のライセンスファイル情報)" & vbCrLf
                ' If the user information can't be read again, the session is flagged as a demo.
                ' The license period is then not shown and the days-left check is skipped.
                If ComMjRegistEtc.P_ReGetUserInformation() = False Then
                    PubBlnDemo = True
                End If
                ' Product kind 2 uses a different license DLL name. The name is used for the
                ' destination path, the dialog filter and the prompt text.
                If PubIntProductOfKind = 2 Then       'Ver 8.6.5 2010/05/25
                    ObjStrTargetFileName = "HHKEVRON.DLL"
                Else
                    ObjStrTargetFileName = "CP8EVRON.DLL"
                End If

                ObjOldFileName = PubStrCurrentPath & ObjStrTargetFileName
                If PubBlnDemo = False Then
                    'Ver8.5.1 ライセンスファイル有効期限(未来日)は表示しない 08.04.30
                    'Ver8.5.1 顧客への表示用使用期限をPubStr_UseFinish_2を参照するよう変更 09.01.07
                    lblInfo2.Text = lblInfo2.Text & "(ライセンス期間)" & MjComStringProc.P_DateFormatFrmYYYYMMDD(PubStr_UseStart_2) & _
                                                        "～" & MjComStringProc.P_DateFormatFrmYYYYMMDD(PubStr_UseFinish_2)
                    ObjOldFileVer = PubStr_UseFinish_2

                    ' wk is the day count that P_GetDateDiff returns as a string. Only a numeric
                    ' result is tested. For example, 75 is over 60, so the user is asked whether
                    ' to keep updating while time remains; 30 gives no prompt. Declining closes
                    ' the form before any button is set up.
                    wk = MjComStringProc.P_GetDateDiff("d", PubStrLimitMaxDate, MjComStringProc.P_GetDayOfNow(0))
                    If IsNumeric(wk) = True Then
                        If wk > 60 Then
                            ObjStrMsg = "ご利用期限まで、まだ " & wk & " 日ありますが、更新処理を継続しますか？"
                            If ComMjMsgBox.P_MsgYorN(ObjStrMsg, 1, 1) = False Then
                                ComMjMsgBox.S_MsgBox("中止します。", "I", 1)
                                Me.Close()
                                Exit Sub
                            End If
                        End If
                    End If
                Else
                    'Ver8.5.1 説明文書き換え 08.05.26
                    lblInfo2.Text = "評価版です。"
                End If

                ObjCmdBtn(5).Text = "F5:選択"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定
                lblInfo1.Text = "新しいライセンスファイル(" & ObjStrTargetFileName & ")を選択して下さい。"
                ' The destination path is set again with the same value as above, after the
                ' captions are set up.
                ObjOldFileName = PubStrCurrentPath & ObjStrTargetFileName

            Case 3                          'データベースの指定
                lblTitle.Text = "データベースの指定"
                ObjCmdBtn(5).Text = "F5:指定"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:設定"         'ボタンのキャプション設定
                lblInfo1.Text = "データベースファイルの場所を指定して下さい。"
                ' For mode 3, ObjOldFileName is the data folder, not a file. CmdBtn_Click compares
                ' it with the folder part of the chosen AllData.mdb.
                ObjOldFileName = PubStrDataPath
                lblInfo2.Text = "現在対象としているデータベースファイル" & vbCrLf & PubStrDataPath & "AllData.mdb"
            Case 4                          'バックアップ先の変更
                '----------------------------------------------------------------
                lblTitle.Text = "データベースバックアップ"
                ObjCmdBtn(5).Text = "F5:指定"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定
                lblInfo1.Text = "バックアップ先フォルダを変更する場合は「F5:指定」で新しいフォルダを指定して下さい。" & vbCrLf

                lblInfo1.Text = lblInfo1.Text & "バックアップを開始するには「F10:開始」を押下して下さい。" & vbCrLf
                lblInfo2.Text = "※　注　　意　※" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "バックアップ先フォルダに対してサブフォルダ作成、ファイルの書込み権限等が必要です。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "他のユーザが本システムを利用しているとバックアップはできません。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "他のユーザが本システムを利用していない事を確認してから開始して下さい。"

                lblInfo2.ForeColor = Color.Red

                ' The user's Documents folder is the fallback when Environ.ini has no saved backup
                ' folder.
                DbBackUpDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

                TextDir = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnBackUpDir, "")
                If TextDir = "" Then
                    TextDir = DbBackUpDir
                End If

                ' The path goes through P_GetPathNameChange with mode 0 before the existence test
                ' and MkDir, and with mode 1 afterwards. The mode 1 form is the one stored in
                ' ObjSelectObjectName and shown to the user.
                TextDir = MjComStringProc.P_GetPathNameChange(TextDir, 0)

                ' Dir with FileAttribute.Directory returns an empty string when the folder is
                ' missing, so the folder is created. If MkDir fails, only a message box appears
                ' and the path is still kept as the selection.
                If Dir(TextDir, FileAttribute.Directory) = "" Then
                    Try
                        MkDir(TextDir)
                    Catch ex As Exception
                        MsgBox("MkDir ERROR" & vbCrLf & "MkDir = " & TextDir)
                    End Try
                End If

                TextDir = MjComStringProc.P_GetPathNameChange(TextDir, 1)


                ' バックアップ先フォルダ
                ObjSelectObjectName = TextDir

                ' The folder is preselected, so F10 can start a backup at once without pressing
                ' F5.
                lblInfo3.Text = "現在設定しているバックアップ先フォルダ" & vbCrLf & vbCrLf & ObjSelectObjectName & vbCrLf & vbCrLf & "変更する場合は「F5:指定」で変更して下さい。"

            Case 5                          'バックアップからリストアする
                '----------------------------------------------------------------
                lblTitle.Text = "バックアップデータベース戻し（リストア）"

                lblInfo1.Text = "バックアップしたデータを運用しているデータにします。" & vbCrLf & vbCrLf

                lblInfo1.Text = lblInfo1.Text & "※　ご　注　意　※" & vbCrLf
                lblInfo1.Text = lblInfo1.Text & "バックアップデータベース戻し（リストア）を実施すると、バックアップ実施から今までに入力したデータは消えてしまいます。"

                ' A new Font is built from the current name and size just to make the restore
                ' warning bold. The red colour below adds to the emphasis.
                lblInfo1.Font = New Font(lblInfo1.Font.Name, lblInfo1.Font.Size, FontStyle.Bold)
                lblInfo1.ForeColor = Color.Red

                ' Holding the live database path lets CmdBtn_Click refuse the live file as a
                ' restore source.
                ObjOldFileName = PubStrDataPath & "AllData.mdb"
                ObjCmdBtn(5).Text = "F5:指定"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定

                ' Four grid columns with a select button. The lists below give each column's
                ' header, width and alignment in order. For example, the width list gives the
                ' button column 50 and the file-location column 445.
                ObjIntNeedColumns = 4
                ObjIntNeedSelBtn = 1

                ObjGrpColHeaderTitle = "選択,バックアップ日時,バックアップファイルの場所,バックアップしたコンピュータ名"
                ObjGrpColumnWidth = "50,120,445,150"
                ObjGrpColumnAlign = "C,C,L,L"

                Dim intpageno As Integer
                Dim ObjIntMaxRec As Integer

                'Ver 8.5.0 グリッドの初期化
                Call S_SpdInit()

                ' Target mode 1 is the only mode P_FormSet handles. At most 50 distinct backup
                ' records are listed.
                intpageno = 1
                ObjIntMaxRec = 50

                'Ver 8.5.0 グリッドにDBのデータをセットする
                If (P_FormSet(intpageno, ObjIntMaxRec) = False) Or (FpSpread1.ActiveSheet.RowCount = 0) Then
                    ObjStrMsg = "バックアップ記録の取得ができませんでした。"
                    ComMjMsgBox.S_MsgBox(ObjStrMsg, "I", 1)
                    lblInfo2.Text = "バックアップ記録の取得ができませんでした。" & vbCrLf
                    lblInfo2.Text = lblInfo2.Text & "バックアップファイルを「F5:指定」で指定して下さい。" & vbCrLf
                End If

            Case 7                          '旧データ削除
                ObjCmdBtn(5).Text = "F5:指定"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定
                txtEntDate.Visible = True
                ' The default cutoff goes back six months from today, is formatted, and is then
                ' moved to the last day of that month. For example, any day in the ninth month
                ' gives the last day of the third month.
                txtEntDate.Text = MjComStringProc.P_GetDateLastDay(MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(-6, MjComStringProc.P_GetDayOfNow(0)), 0))
                lblDayInfo.Visible = True
                lblDayInfo.Text = "削除対象日付(３ケ月以上過去の日付まで入力できます)"
                lblTitle.Text = "旧データ削除"

                lblInfo1.Text = ""
                lblInfo1.Text = lblInfo1.Text & "※　処　理　概　要　※" & vbCrLf
                lblInfo1.Text = lblInfo1.Text & "　古いデータを日付を指定し、入力日付以前の日付を持つデータをテキストファイルに出力後、削除します。" & vbCrLf
                lblInfo1.Text = lblInfo1.Text & "※　削除対象データ　※" & vbCrLf
                lblInfo1.Text = lblInfo1.Text & "　・車販データ　　　：入金完了日付が入力日付以前のデータ" & vbCrLf
                lblInfo1.Text = lblInfo1.Text & "　・販売・整備データ：入金完了日付が入力日付以前のデータ" & vbCrLf
                lblInfo1.Text = lblInfo1.Text & "　・バックアップ記録：バックアップ日付が入力日付以前のデータ"

                lblInfo2.Text = "※　注　　意　※" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　テキストファイル出力先フォルダに対してサブフォルダ作成、ファイルの書込み権限等が必要です。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　他のユーザが本システムを利用していると旧データ削除は失敗する場合があります。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　他のユーザが本システムを利用していない事を確認してから開始して下さい。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　削除したデータは本システムからは照会する事はできなくなります。" & vbCrLf & _
                                                "　事前にバックアップをしておく事をお勧めします。" & vbCrLf

                lblInfo2.ForeColor = Color.Red

                ' Documents is also the fallback for the text output folder. The saved value comes
                ' from the DELETE-OUT-DIR key, and the same create-if-missing steps as mode 4
                ' follow.
                DbBackUpDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

                TextDir = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnDelelteDir, "")
                If TextDir = "" Then
                    TextDir = DbBackUpDir
                End If

                TextDir = MjComStringProc.P_GetPathNameChange(TextDir, 0)
                If Dir(TextDir, FileAttribute.Directory) = "" Then
                    Try
                        MkDir(TextDir)
                    Catch ex As Exception
                        MsgBox("MkDir ERROR" & vbCrLf & "MkDir = " & TextDir)
                    End Try
                End If

                TextDir = MjComStringProc.P_GetPathNameChange(TextDir, 1)
                ObjSelectObjectName = TextDir
                lblInfo3.Text = "※　現在設定しているテキストファイル出力先フォルダ　※" & vbCrLf & vbCrLf & "　" & ObjSelectObjectName & vbCrLf & vbCrLf & "　変更する場合は「F5:指定」で変更して下さい。" & vbCrLf & _
                                "　旧データ削除を開始する場合は 「F10:開始」を押下して下さい。"
                lblInfo4.Text = "※　出力するテキストファイルの種類　※" & vbCrLf & vbCrLf & "　出力するテキストファイルは TAB 区切りのファイルです。" & vbCrLf & vbCrLf
                lblInfo4.Text = lblInfo4.Text & "　マイクロソフト社のＥｘｃｅｌ等で読込む事ができます。" & vbCrLf & vbCrLf
                lblInfo4.Text = lblInfo4.Text & "　項目間を TAB 区切りで出力しますので、データ中にもし TAB コードや 改行 コードがあった場合は" & vbCrLf & "　半角スペースに置き換えて出力します。" & vbCrLf

            Case 8                               '新自賠責データ取込
                lblTitle.Text = "新自賠責保険料データ取込"
                ObjCmdBtn(5).Text = "F5:選択"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定
                lblInfo1.Text = "新しい新自賠責保険料データファイル(CP8JBD**.mdb)を選択して下さい。※**はバージョン記号"
            Case 17                         '旧データ削除
                ' A text box with the same position and size as lblInfo1 replaces the label, to
                ' hold the longer description used in this mode.
                txtInfo1.Visible = True
                lblInfo1.Visible = False
                txtInfo1.Left = lblInfo1.Left
                txtInfo1.Top = lblInfo1.Top
                txtInfo1.Height = lblInfo1.Height
                txtInfo1.Width = lblInfo1.Width

                ObjCmdBtn(5).Text = "F5:指定"           'ボタンのキャプション設定
                ObjCmdBtn(10).Text = "F10:開始"         'ボタンのキャプション設定
                txtEntDate.Visible = True
                txtEntDate.Text = MjComStringProc.P_GetDateLastDay(MjComStringProc.P_DateFormat2(MjComStringProc.P_GetDateAddMonth(-6, MjComStringProc.P_GetDayOfNow(0)), 0))
                lblDayInfo.Visible = True
                lblDayInfo.Text = "削除対象日付(３ケ月以上過去の日付まで入力できます)"
                lblTitle.Text = "旧データ削除"

                'Ver 8.5.0.19 メッセージ変更
                txtInfo1.Text = ""
                txtInfo1.Text = txtInfo1.Text & "※　処　理　概　要　※"
                txtInfo1.Text = txtInfo1.Text & "　古くなって変更の必要が無くなったデータをテキストファイルに出力後に削除します。" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "※　削除対象データ　※" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・販売データ(随時請求)：入金完了日付が入力日付以前のデータ" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・販売データ(一括請求)：請求書出力日が入力日付以前のデータ" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・削除した販売データ：論理削除状態の削除データを物理削除します" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・入金データ(随時請求)：入金対象の販売データ(随時請求)が削除されるデータ" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・入金データ(一括請求)：入金完了日付が入力日付以前のデータ" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・在庫移動データ：入出庫（移動）日付が入力日付以前のデータ" & vbCrLf
                txtInfo1.Text = txtInfo1.Text & "　・バックアップ記録：バックアップ日付が入力日付以前のデータ"

                lblInfo2.Text = "※　注　　意　※" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　テキストファイル出力先フォルダに対してサブフォルダ作成、ファイルの書込み権限等が必要です。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　他のユーザが本システムを利用していると旧データ削除は失敗する場合があります。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　他のユーザが本システムを利用していない事を確認してから開始して下さい。" & vbCrLf
                lblInfo2.Text = lblInfo2.Text & "　削除したデータは本システムからは照会する事はできなくなります。" & vbCrLf & _
                                                "　事前にバックアップをしておく事をお勧めします。" & vbCrLf

                lblInfo2.ForeColor = Color.Red

                DbBackUpDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

                TextDir = ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "Environ.ini", "AllData.mdb", ObjCnDelelteDir, "")

                If TextDir = "" Then
                    TextDir = DbBackUpDir
                End If

                TextDir = MjComStringProc.P_GetPathNameChange(TextDir, 0)

                If Dir(TextDir, FileAttribute.Directory) = "" Then
                    Try
                        MkDir(TextDir)
                    Catch ex As Exception
                        MsgBox("MkDir ERROR" & vbCrLf & "MkDir = " & TextDir)
                    End Try
                End If

                TextDir = MjComStringProc.P_GetPathNameChange(TextDir, 1)

                ObjSelectObjectName = TextDir

                lblInfo3.Text = "※　現在設定しているテキストファイル出力先フォルダ　※" & vbCrLf & vbCrLf & "　" & ObjSelectObjectName & vbCrLf & vbCrLf & "　変更する場合は「F5:指定」で変更して下さい。" & vbCrLf & _
                                "　旧データ削除を開始する場合は 「F10:開始」を押下して下さい。"

                'Ver 8.5.0.23 メッセージ変更
                lblInfo4.Text = "※　出力するテキストファイルの種類　※" & vbCrLf & vbCrLf & "　出力するテキストファイルは TAB 区切りのファイルです。" & vbCrLf & vbCrLf
                lblInfo4.Text = lblInfo4.Text & "　マイクロソフト社のＥｘｃｅｌ等で読込む事ができます。" & vbCrLf & vbCrLf
                lblInfo4.Text = lblInfo4.Text & "　項目間を TAB 区切りで出力しますので、データ中にもし TAB コードや 改行 コードがあった場合は" & vbCrLf & "　半角スペースに置き換えて出力します。" & vbCrLf
                'Ver8.5.0.24 閉じない 08.06.10
        End Select

        'Ver 8.5.2 タイトルバーにバージョン情報を追加 08.10.17
        Text = MjComFileCtrl.P_GetVersion(0) & " " & lblTitle.Text

        'グリッドコントロールでなければラベルにセット
        If ObjIntNeedColumns = 0 Then
            ' The labels and the grid share space on the form: with no grid columns the third and
            ' fourth labels are shown, otherwise the grid is shown and both labels are hidden.
            lblInfo3.Visible = True
            lblInfo4.Visible = True
        Else
            FpSpread1.Visible = True       'スプレッドを表示
            lblInfo3.Visible = False
            lblInfo4.Visible = False

        End If

        'キャプションを持たないボタンは非表示
        For i = 1 To UBound(ObjCmdBtn)
            ' Hiding uncaptioned buttons is what makes the visibility guard in S_CmdF10KeyRun stop
            ' F10 in modes without an F10 caption.
            If ObjCmdBtn(i).Text = "" Then
                ObjCmdBtn(i).Visible = False
            End If
        Next i
    End Sub
    '***************************************************************************************
    '* 機能概要        ： サイズ変更時処理 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub ComFrmFileSelect_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' This local array is 0-based (index 0 is F1), unlike the 1-based ObjCmdBtn field.
        Dim CmdBtn(11) As Button
        Dim i As Integer

        CmdBtn(0) = CmdKey1
        CmdBtn(1) = CmdKey2
        CmdBtn(2) = CmdKey3
        CmdBtn(3) = CmdKey4
        CmdBtn(4) = CmdKey5
        CmdBtn(5) = CmdKey6
        CmdBtn(6) = CmdKey7
        CmdBtn(7) = CmdKey8
        CmdBtn(8) = CmdKey9
        CmdBtn(9) = CmdKey10
        CmdBtn(10) = CmdKey11
        CmdBtn(11) = CmdKey12

        Try
            ' Setting Width or Height here raises Resize again. On that second call the size
            ' already equals the minimum, so the clamp stops.
            If ObjIntMinWidth > Width Then Width = ObjIntMinWidth
            If ObjIntMinHeight > Height Then Height = ObjIntMinHeight

            If FpSpread1.Visible = True Then
                ' The grid keeps a fixed margin. For example, an 800×600 form gives a grid of
                ' 770×280. The grid is resized only while it is visible.
                FpSpread1.Width = Width - 30
                FpSpread1.Height = Height - 320

            End If

            ' Every button is kept 70 pixels above the form's bottom edge. For example, with
            ' Height 600 each button's Top becomes 530.
            For i = 0 To UBound(CmdBtn)
                'ボタンの標準設定
                CmdBtn(i).Top = Height - 70                             'ボタンの位置指定
            Next i

        Catch ex As System.Exception
            ' Layout errors are only written to the debug log, so a failed resize never interrupts
            ' the user.
            MjComStringProc.S_DebugPrintCommon(ex.ToString & "ComFrmFileSelect_Resize")
        End Try

    End Sub
    '***************************************************************************************
    '* 機能概要        ： ボタンクリック時処理 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub CmdBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdKey2.Click, CmdKey3.Click, CmdKey4.Click, CmdKey5.Click, CmdKey6.Click, CmdKey7.Click, CmdKey8.Click, CmdKey9.Click, CmdKey12.Click, CmdKey11.Click, CmdKey1.Click, CmdKey10.Click, CmdKey6.Click
        ' One handler serves all twelve buttons and chooses by the sender's Name. F5 runs four
        ' stages in turn: set the dialog options for the mode, show a file or folder dialog, check
        ' the result and store it in ObjSelectObjectName, then update the labels. F10 runs
        ' S_CmdF10KeyRun and F12 closes the form. The other buttons fall through with no effect.
        Dim ObjStrRtn As String
        Dim ObjStrDialogTitle As String
        Dim ObjBlnDialogCheckPathExists As Boolean
        Dim ObjBlnDialogCheckFileExists As Boolean
        Dim ObjStrDialogFilter As String
        Dim ObjStrDialogFileName As String
        Dim ObjStrDialogInitialDirectory As String
        Dim ObjIntDialogFilterIndex As Integer
        Dim ObjBlnDialogRestoreDirectory As Boolean

        Dim ObjStrDialogDescription As String
        Dim ObjRootFolder As System.Environment.SpecialFolder
        Dim ObjBlnShowNewFolderButton As Boolean
        Dim ObjStrTmp As String
        Dim Index As String

        ' These defaults are the settings the folder dialog uses in modes 4, 7 and 17. The file
        ' modes overwrite them below.
        ObjStrRtn = ""
        ObjStrDialogTitle = ""
        ObjBlnDialogCheckPathExists = True
        ObjBlnDialogCheckFileExists = True
        ObjStrDialogFilter = ""
        ObjStrDialogFileName = ""
        ObjStrDialogInitialDirectory = ""
        ObjIntDialogFilterIndex = 0
        ObjBlnDialogRestoreDirectory = True

        ObjStrDialogDescription = "バックアップ先フォルダ指定"
        ObjRootFolder = System.Environment.SpecialFolder.Desktop
        ObjBlnShowNewFolderButton = True

        ' Dispatch uses the button's Name, so callers such as the KeyDown handler must pass the
        ' actual button as sender.
        Index = CType(sender, Button).Name

        If Index = CmdKey5.Name Then            'ファイルデータベースの指定
            Select Case ObjIntJobMode
                Case 1                              '郵便番号辞書OPEN
                    ObjStrDialogTitle = "郵便番号辞書ファイル選択"
                    ObjBlnDialogCheckPathExists = True
                    ObjBlnDialogCheckFileExists = True
                    ' The filter takes the form "label|pattern". Because the pattern is the exact
                    ' file name, the dialog lists only files with that name.
                    ObjStrDialogFilter = "郵便番号辞書ファイル(PostNo.mdb)|PostNo.mdb"
                    ObjStrDialogFileName = "PostNo.mdb"
                    ObjStrDialogInitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
                    ObjIntDialogFilterIndex = 1
                    ObjBlnDialogRestoreDirectory = True
                Case 2                               'ライセンスファイル設定
                    ObjStrDialogTitle = "ライセンスファイル選択"
                    ObjBlnDialogCheckPathExists = True
                    ObjBlnDialogCheckFileExists = True
                    ' The license filter and default name follow ObjStrTargetFileName, so they
                    ' match the DLL chosen in Load for the product kind.
                    ObjStrDialogFilter = "ライセンスファイル(" & ObjStrTargetFileName & ")|" & ObjStrTargetFileName & ""

                    'Ver8.6.5 念のため変数名を使用 2010/08/05
                    ObjStrDialogFileName = ObjStrTargetFileName
                    ObjStrDialogInitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
                    ObjIntDialogFilterIndex = 1
                    ObjBlnDialogRestoreDirectory = True
                Case 3                           'データベースの指定
                    ObjStrDialogTitle = "データベースの指定"
                    ObjBlnDialogCheckPathExists = True
                    ObjBlnDialogCheckFileExists = True
                    ObjStrDialogFilter = "データベースファイル(AllData.mdb)|AllData.mdb"
                    ObjStrDialogFileName = "AllData.mdb"
                    ObjStrDialogInitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
                    ObjIntDialogFilterIndex = 1
                    ObjBlnDialogRestoreDirectory = True
                ' Mode 4 sets the same values as the defaults, so a folder dialog rooted at the
                ' desktop is shown.
                Case 4                           'データベースバックアップ
                    '----------------------------------------------------------------
                    ObjStrDialogDescription = "バックアップ先フォルダ指定"
                    ObjRootFolder = System.Environment.SpecialFolder.Desktop
                    ObjBlnShowNewFolderButton = True


                Case 5                           'データベースリストア
                    ObjStrDialogTitle = "バックアップファイルの指定"
                    ObjBlnDialogCheckPathExists = True
                    ObjBlnDialogCheckFileExists = True

                    'Ver 8.5.0 ファイル名変更
                    ObjStrDialogFilter = "バックアップファイル(BkAllData.mdb)|BkAllData.mdb"
                    ObjStrDialogFileName = "BkAllData.mdb"

                    ObjStrDialogInitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
                    ObjIntDialogFilterIndex = 1
                    ObjBlnDialogRestoreDirectory = True
                Case 7, 17                           '旧データ削除
                    ObjStrDialogDescription = "テキストファイル出力先フォルダ指定"
                    ObjRootFolder = System.Environment.SpecialFolder.Desktop
                    ObjBlnShowNewFolderButton = True
                Case 8                               '新自賠責データファイル箇所
                    ObjStrDialogTitle = "新自賠責保険料データファイル選択"
                    ObjBlnDialogCheckPathExists = True
                    ObjBlnDialogCheckFileExists = True
                    ' The wildcard lets any file named CP8JBD followed by anything with an .mdb
                    ' extension be chosen. The default file name is left blank.
                    ObjStrDialogFilter = "新自賠責保険料データファイル(CP8JBD*.mdb)|CP8JBD*.mdb"
                    ObjStrDialogFileName = ""
                    ObjStrDialogInitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
                    ObjIntDialogFilterIndex = 1
                    ObjBlnDialogRestoreDirectory = True
            End Select

            Select Case ObjIntJobMode               '表示処理
                ' In the file modes, cancelling returns an empty string. lblInfo3 is then cleared
                ' and the earlier ObjSelectObjectName is kept unchanged.
                Case 1, 2, 3, 5, 8                  '各ファイル選択
                    ObjStrRtn = P_OpenFileDialog(ObjStrDialogTitle, ObjBlnDialogCheckPathExists, ObjBlnDialogCheckFileExists, _
                                                 ObjStrDialogFilter, ObjStrDialogFileName, ObjStrDialogInitialDirectory, _
                                                 ObjIntDialogFilterIndex, ObjBlnDialogRestoreDirectory)
                    If ObjStrRtn = "" Then
                        lblInfo3.Text = ""
                        Exit Sub
                    End If
                ' In the folder modes, cancelling likewise clears lblInfo3 and keeps the previous
                ' folder, including the one preselected in Load.
                Case 4, 7, 17                    '各フォルダ選択
                    ObjStrRtn = P_OpenFolderDialog(ObjStrDialogDescription, ObjRootFolder, ObjBlnShowNewFolderButton)
                    If ObjStrRtn = "" Then
                        If ObjIntJobMode = 5 Then
                            lblInfo2.Text = ""
                            ObjSelectObjectName = ""
                            Exit Sub
                        Else
                            lblInfo3.Text = ""
                            Exit Sub
                        End If
                    End If
            End Select

            Select Case ObjIntJobMode               '取得後処理
                Case 1, 2                            'パスとライセンスファイルは差異なければ中止
                    ' In both modes, when PubStrCurrentPath differs from PubStrPostNoPath,
                    ' ObjOldFileName is repointed to PostNo.mdb under PubStrCurrentPath, and the
                    ' shared PubStrPostNoPath is changed to match.
                    If PubStrCurrentPath = PubStrPostNoPath Then
                    Else
                        ObjOldFileName = PubStrCurrentPath & "PostNo.mdb"
                        PubStrPostNoPath = PubStrCurrentPath
                    End If

                    ' Choosing the very file now in use is refused. The test is a plain string
                    ' comparison of the full paths.
                    If ObjOldFileName = ObjStrRtn Then
                        ObjStrTmp = "選択したファイルは現在使用しているファイルです。" & vbCrLf & vbCrLf & ObjStrRtn
                        ComMjMsgBox.S_MsgBox(ObjStrTmp, "S", 1)
                        Exit Sub
                    Else
                        ObjSelectObjectName = ObjStrRtn
                    End If

                Case 3                                   'データベースの指定
                    ' Only the folder of the chosen AllData.mdb is kept. ObjOldFileName holds
                    ' PubStrDataPath, which elsewhere has AllData.mdb appended directly, so a
                    ' match depends on P_GetFileDir returning the folder in that same form.
                    ObjStrTmp = MjComStringProc.P_GetFileDir(ObjStrRtn)
                    If ObjOldFileName = ObjStrTmp Then
                        ObjStrTmp = "選択したパスは現在使用しているデータベースパスです。" & vbCrLf & vbCrLf & ObjStrRtn
                        ComMjMsgBox.S_MsgBox(ObjStrTmp, "S", 1)
                        Exit Sub
                    Else
                        ObjSelectObjectName = ObjStrTmp
                    End If

                Case 4                                  'データベースのバックアップ
                    '----------------------------------------------------------------
                    ObjSelectObjectName = ObjStrRtn

                Case 5                                  'データベースのリストア
                    ' The live AllData.mdb can't be chosen as a restore source; the restore
                    ' information in lblInfo2 is cleared as well.
                    If ObjOldFileName = ObjStrRtn Then
                        ObjStrTmp = "選択したファイルは現在使用しているファイルです。" & vbCrLf & vbCrLf & ObjStrRtn
                        ComMjMsgBox.S_MsgBox(ObjStrTmp, "S", 1)
                        lblInfo2.Text = ""
                        Exit Sub
                    Else
                        ObjSelectObjectName = ObjStrRtn
                    End If

                Case 7, 17                             '旧データ削除
                    ObjSelectObjectName = ObjStrRtn

                Case 8
                    ' The chosen file is opened only to read its version. If the open fails,
                    ' P_OpneJibaUpdateFileMdb has already shown the exception text, and this
                    ' explanation follows it; the selection is cleared.
                    If P_OpneJibaUpdateFileMdb(ObjStrRtn) = False Then
                        ObjStrTmp = "ファイルのOPENに失敗しました。" & vbCrLf & _
                                                  "選択したファイルは自賠責データファイルではないか" & vbCrLf & _
                                                  "ファイルが破損している可能性があります。" & vbCrLf & _
                                                  "処理を継続できません。"
                        ComMjMsgBox.S_MsgBox(ObjStrTmp, "S", 1)
                        ObjSelectObjectName = ""
                    Else
                        Dim ObjStrOldJibaKey As String
                        Dim ObjStrNewJibaKey As String

                        ' The version in use comes from the translator, and the version in the
                        ' file comes from its ID 0 row through P_GetJibaVersionNewData. Both are
                        ' shown, so the user can confirm before the file is accepted.
                        ObjStrOldJibaKey = MjComTranslator.P_GetTransTblMfJibaisekiVersion(0, 0)

                        ObjStrNewJibaKey = P_GetJibaVersionNewData()

                        If ComMjMsgBox.P_MsgYorN("現在使用中の自賠責保険料の版は " & ObjStrOldJibaKey & " です。" & vbCrLf & vbCrLf & _
                                                 "選択データの自賠責保険料の版は " & ObjStrNewJibaKey & " です。" & vbCrLf & vbCrLf & _
                                                 "選択したデータファイルを更新対象ファイルとして宜しいですか？", 0, 0) = False Then
                            ObjSelectObjectName = ""
                        Else
                            ObjSelectObjectName = ObjStrRtn

                            lblInfo3.Text = "選択ファイル:" & vbCrLf
                            lblInfo3.Text = lblInfo3.Text & ObjSelectObjectName

                            lblInfo4.Text = ""
                            lblInfo4.Text = lblInfo4.Text & "現在使用中の自賠責保険料の版:" & ObjStrOldJibaKey & vbCrLf
                            lblInfo4.Text = lblInfo4.Text & "選択データの自賠責保険料の版:" & ObjStrNewJibaKey & vbCrLf
                            lblInfo4.Text = lblInfo4.Text & "設定を開始しますか？"
                        End If
                        ' The connection is closed whatever the user answered. P_UpdateJibaiData
                        ' opens the file again when F10 runs.
                        S_JetMdbCloseJibaUpdateFileMdb()
                    End If


            End Select


            ' This last stage runs only when the earlier stages accepted a selection, because
            ' every rejection above leaves the method with Exit Sub.
            Select Case ObjIntJobMode               '表示処理後
                Case 1
                    Dim ObjStrNewVer As String

                    'Ver 8.5.0 郵便番号辞書にバージョン付記対応
                    ObjStrNewVer = MjComTranslator.P_GetTransPostNoVersion(1, ObjSelectObjectName)
                    If Trim(ObjStrNewVer & Space(1)) = "" Then
                        ObjStrTmp = "選択したファイルは破損しています。" & vbCrLf & "別のファイルを取得して指定して下さい。"
                        ComMjMsgBox.S_MsgBox(ObjStrTmp, "S", 1)
                        ObjSelectObjectName = ""
                        Exit Sub
                    Else
                        ObjSelectObjectVer = ObjStrNewVer

                        lblInfo3.Text = "選択した郵便番号辞書ファイル：" & ObjSelectObjectName & vbCrLf & "選択した郵便番号辞書ファイルのバージョン：" & ObjSelectObjectVer & "版"
                        lblInfo4.Text = "設定を開始しますか？"
                    End If

                Case 2
                    Dim ObjStrMsg As String

                    ObjStrMsg = ""
                    ' The pre-check gets lblInfo3 so it can write its own details there. It also
                    ' returns a message through ObjStrMsg, which is then shown in lblInfo4 and
                    ' repeated in the F10 confirmation.
                    If False = ComMjRegistEtc.P_GetNewRegistFileNotControlDialogPre(ObjSelectObjectName, lblInfo3, ObjStrMsg) Then
                        ObjSelectObjectName = ""
                        lblInfo3.Text = ""
                        Exit Sub
                    Else
                        'Ver 8.5.0 ライセンスファイル選択時メッセージ修正
                        lblInfo4.Text = ObjStrMsg
                    End If

                Case 3
                    ' AllData.mdb is appended to the stored folder only for display; the folder
                    ' alone is what gets written to Environ.ini.
                    lblInfo3.Text = "選択した新しいデータベースファイル" & vbCrLf
                    lblInfo3.Text = lblInfo3.Text & ObjSelectObjectName & "AllData.mdb"
                    lblInfo4.Text = "設定を開始しますか？"

                Case 4                                  'データベースのバックアップ
                    lblInfo3.Text = "データベースバックアップ先フォルダ" & vbCrLf
                    lblInfo3.Text = lblInfo3.Text & ObjSelectObjectName

                Case 5                                  'データベースのリストア
                    '----------------------------------------------------------------
                    Call S_SetRestoreLlbInfo2(ObjSelectObjectName, "", "")

                Case 7, 17                             'テキストファイル出力先フォルダ指定
                    lblInfo3.Text = "削除対象データのテキストファイル出力先フォルダ" & vbCrLf
                    lblInfo3.Text = lblInfo3.Text & ObjSelectObjectName

                    lblInfo3.Text = "※　現在設定しているテキストファイル出力先フォルダ　※" & vbCrLf & vbCrLf & "　" & ObjSelectObjectName & vbCrLf & vbCrLf & "　変更する場合は「F5:指定」で変更して下さい。" & vbCrLf & _
                                "　旧データ削除を開始する場合は 「F10:開始」を押下して下さい。"

            End Select

        ElseIf Index = CmdKey10.Name Then       '選択の場合

            ' The button path applies the same enabled check before calling S_CmdF10KeyRun, which
            ' then repeats its own guard.
            If CmdKey10.Enabled = True Then
                S_CmdF10KeyRun()
            End If
        ElseIf Index = CmdKey12.Name Then        '終了
            Me.Close()
            Exit Sub
        End If
    End Sub

    '***************************************************************************************
    '* 機能説明: TextBox内テキスト全選択処理
    '*
    '* 返り値　: なし
    '*
    '* 機能説明: TextBox,ComboBoxのEnter イベント処理
    '*         カーソルフォーカス取得時にテキスト内容を全選択状態にする
    '*
    '***************************************************************************************
    Private Sub S_TextBoxSelectAll(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntDate.Enter
        Dim ObjCCB As System.Windows.Forms.ComboBox
        Dim ObjCTX As System.Windows.Forms.TextBox
        ' The handler switches on the exact runtime type name, so a subclass of TextBox or
        ' ComboBox would match neither case. Only txtEntDate is wired to it.
        Dim ObjStrType As String = CType(sender, System.Object).GetType.Name
        Select Case ObjStrType
            Case "ComboBox"
                ObjCCB = CType(sender, System.Windows.Forms.ComboBox)
                ObjCCB.SelectAll()
            Case "TextBox"
                ObjCTX = CType(sender, System.Windows.Forms.TextBox)
                ObjCTX.SelectAll()
        End Select
    End Sub
    '***************************************************************************************
    '* 機能説明: テキストボックスカーソルフォーカス処理　IME_CONTROL
    '*
    '* 返り値　: なし
    '*
    '* 機能説明: テキスト入力型コントロールのGotFocusイベントプロシージャ
    '*         テキスト入力型コントロールにカーソルフォーカスが当たると、
    '*         以下の処理を行う
    '*           IME制御を行うコントロールは、ＩＭＥをＯＮ・ＯＦＦにする
    '*
    '* 　　　！注意：コントロール名称をしっかり守らないと誤動作します
    '***************************************************************************************
    Private Sub TextBox_IME_CONTROL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntDate.GotFocus
        Dim ObjCCB As System.Windows.Forms.ComboBox
        Dim ObjCTX As System.Windows.Forms.TextBox
        Dim ObjStrName As String
        Dim ObjStrType As String = CType(sender, System.Object).GetType.Name

        ' In the TextBox case only txtEntDate is matched, and it gets ImeMode.Disable so the date
        ' field takes direct keyboard input without the IME.
        Select Case ObjStrType      'オブジェクトのタイプでアクセス方法切り替え
            Case "ComboBox"
                ObjCCB = CType(sender, System.Windows.Forms.ComboBox)
                ObjStrName = CType(sender, System.Windows.Forms.ComboBox).Name
                '2007.12.01 ComboBoxは全てreadonly設定にしてキー入力不可としたので
                'IMEはオフでよい
                ObjCCB.ImeMode = ImeMode.Off
            Case "TextBox"
                ObjCTX = CType(sender, System.Windows.Forms.TextBox)
                ObjStrName = CType(sender, System.Windows.Forms.TextBox).Name
                If ObjStrName = txtEntDate.Name Then
                    ObjCTX.ImeMode = ImeMode.Disable
                End If

        End Select

    End Sub

    '***************************************************************************************
    '* 機能説明: テキストボックスキーダウン処理
    '*
    '* 返り値　: なし
    '*
    '* 機能説明: 入力日付用テキストボックスにEnterキー押下時に処理を実行する
    '*
    '***************************************************************************************
    Private Sub txtEntDate_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtEntDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter normalises the date text at once. The KeyPress handler then moves focus on,
            ' and the Leave handler normalises it again.
            txtEntDate.Text = MjComStringProc.P_DateFormat2(Trim(txtEntDate.Text & Space(1)), 0)
        End If
    End Sub

    '***************************************************************************************
    '* 機能説明: Enterキーでカーソル移動　KeyPressイベント
    '*
    '* 返り値　: なし
    '*
    '* 機能説明: TextBox,ComboBoxのキープレスイベント
    '*           Enterキー入力時に次のコントロールにカーソルを移動する
    '*
    '*　　　　　！注意：KeyPreview プロパティはFalseでないとキーイベントが上書きされます
    '***************************************************************************************
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtEntDate.KeyPress
        'Keyの取得
        If e.KeyChar = CChar(ChrW(13)) Then
            ' The arguments mean: move forward, tab stops only, include nested controls, wrap at
            ' the end. Setting Handled stops the Enter character from reaching the text box.
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub
    '***************************************************************************************
    '* 機能説明: 日付コントロールフォーカス離脱
    '*
    '* 返り値　: なし
    '*
    '* 機能説明: TextBox,ComboBoxのコントロールリーブイベント処理
    '*           先月、当月等の文字列や和暦を年月日に強制変換する
    '*         日付データ入力テキストボックスからフォーカスが外れるときに処理を実行する
    '*
    '*　　　　　！注意：KeyPreview プロパティはFalseでないとキーイベントが上書きされます
    '***************************************************************************************
    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEntDate.Leave
        Dim ObjCTX As System.Windows.Forms.TextBox
        Dim ObjStrName As String
        Dim ObjStrType As String = CType(sender, System.Object).GetType.Name
        Select Case ObjStrType
            Case "ComboBox"
            Case "TextBox"
                ObjCTX = CType(sender, System.Windows.Forms.TextBox)
                ObjStrName = CType(sender, System.Windows.Forms.TextBox).Name
                If ObjStrName = txtEntDate.Name Then
                    ' The same conversion runs when leaving the field, so a date typed without
                    ' pressing Enter is still normalised before F10 reads it.
                    ObjCTX.Text = MjComStringProc.P_DateFormat2(Trim(ObjCTX.Text & Space(1)), 0)
                End If
        End Select

    End Sub
    '***************************************************************************************
    '* 機能説明: スプレッドシートのボタンクリック処理
    '*
    '* 返り値　: なし
    '*
    '* 機能説明: スプレッドシートのボタンがクリックされた時のイベントプロシージャ
    '*
    '***************************************************************************************
    Private Sub FpSpread1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked

        ' Only clicks on the button column of real data rows count: column 0 is the select button
        ' from S_SpdInit, and negative rows are headers.
        If FpSpread1.Visible = False Then Exit Sub

        If e.Column = 0 Then
            If e.Row >= 0 Then
                Call S_Selected(e.Row)
            End If
        End If

    End Sub

    '***************************************************************************************
    '* 機能概要        ： スプレッドシートの選択処理 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub S_Selected(ByVal InIntRow As Integer)
        Dim intColCnt As Integer
        Dim ObjStrMsg As String

        Select Case ObjIntJobMode
            ' The selection and the info label are cleared first, so a failed check leaves nothing
            ' selected and F10 refuses to restore. Column 2 holds the file path that P_FormSet
            ' wrote.
            Case 5      'バックアップファイルの選択
                '---------------------------------------------------------------------------------------
                lblInfo2.Text = ""
                ObjSelectObjectName = ""
                If Dir(CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value), FileAttribute.Normal) = "" Then
                    ObjStrMsg = "選択したバックアップ記録のファイルは既に削除されています。" & vbCrLf & "別のバックアップファイルを選択して下さい。"
                    ComMjMsgBox.S_MsgBox(ObjStrMsg, "S", 1)

                    ' Every column of the row is painted red to mark a backup record whose file no
                    ' longer exists. The mark stays until the grid is rebuilt.
                    For intColCnt = 0 To FpSpread1.ActiveSheet.Columns.Count - 1
                        FpSpread1.ActiveSheet.Cells(InIntRow, intColCnt).BackColor = Color.Red
                    Next
                    Exit Sub
                End If

                ' The cell value is an Object and is converted to String by the assignment. A
                ' successful selection replaces any earlier F5 choice.
                ObjSelectObjectName = FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value

                ' Columns 1 and 3 supply the backup date-time and PC name shown next to the path.
                Call S_SetRestoreLlbInfo2(ObjSelectObjectName, CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value), CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 3).Value))
            Case Else
                lblInfo2.Text = ""
        End Select

    End Sub

    '***************************************************************************************
    '* 機能概要        ： リストア関連のラベルに説明情報を追加
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub S_SetRestoreLlbInfo2(ByVal InStrBackUpFileName As String, ByVal InStrBackUpDayTime As String, ByVal InStrBackUpPcName As String)
        Dim wkstr As String

        'ラベル２に設定値を追加
        lblInfo2.Text = "※ 選択したバックアップファイル ※" & vbCrLf
        lblInfo2.Text = lblInfo2.Text & "バックアップ場所：" & InStrBackUpFileName & vbCrLf

        ' The date line appears only when a date-time is given, and the PC name is added on the
        ' same line after five spaces. With an empty date the PC name is ignored, which is the
        ' case for a file picked by F5.
        If InStrBackUpDayTime <> "" Then
            lblInfo2.Text = lblInfo2.Text & "バックアップ日時：" & MjComStringProc.P_DateFormat2(InStrBackUpDayTime, 120)
            If InStrBackUpPcName <> "" Then
                lblInfo2.Text = lblInfo2.Text & Space(5) & "バックアップＰＣ：" & InStrBackUpPcName & vbCrLf
            Else
                lblInfo2.Text = lblInfo2.Text & vbCrLf
            End If
        End If

        'Ver 8.5.0 データもデータベースの場合はVer取得でエラーになる時があるので対応(04.24)
        wkstr = MjComFileCtrl.P_GetFileDateTime(InStrBackUpFileName, 1, 0)
        ' The modification time comes from the file system through P_GetFileDateTime rather than
        ' from inside the database.
        lblInfo2.Text = lblInfo2.Text & " 更　新　日　時 ：" & wkstr & vbCrLf
        lblInfo2.Text = lblInfo2.Text & "バックアップファイルの戻しは「F10:開始」で始まります。"

    End Sub

#Region "ユーザー定義プロシージャー"
    '***************************************************************************************
    '*  機能説明: 現在使用している郵便番号辞書の版を取得          20080325 reconstruction
    '*
    '*  返り値  : True/False
    '***************************************************************************************
    Private Function P_GetPostNoNowVersion() As Boolean
        Dim ObjStrVer As String
        ' The function returns True only when a non-blank version was read. It then fills
        ' ObjOldFileVer and lblInfo2; otherwise both keep their earlier values, which are empty
        ' after Load.
        P_GetPostNoNowVersion = False

        lblInfo2.Text = ""
        ObjStrVer = MjComTranslator.P_GetTransPostNoVersion(0, "")
        If Trim(ObjStrVer & Space(1)) = "" Then
            Exit Function
        Else
            ObjOldFileVer = ObjStrVer

            lblInfo2.Text = "現在使用している郵便番号辞書のバージョン：" & ObjOldFileVer & "版"
            P_GetPostNoNowVersion = True
        End If
    End Function
    '***************************************************************************************
    '* 機能概要        ： ファイルオープンダイアログの設定 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Function P_OpenFileDialog(ByVal InStrDialogTitle As String, ByVal InBlnDialogCheckPathExists As Boolean, ByVal InBlnDialogCheckFileExists As Boolean, ByVal InStrDialogFilter As String, ByVal InStrDialogFileName As String, ByVal InStrDialogInitialDirectory As String, ByVal InIntDialogFilterIndex As Integer, ByVal InBlnDialogRestoreDirectory As Boolean) As String
        Dim dlgRet As System.Windows.Forms.DialogResult
        Dim OpenFileDialog As System.Windows.Forms.OpenFileDialog

        P_OpenFileDialog = ""

        ' The properties are set on the designer's OpenFileDialog1 through a local variable.
        ' Clearing that variable afterwards does not affect the component, which is then shown
        ' directly. Cancelling returns an empty string.
        OpenFileDialog = Me.OpenFileDialog1

        ' Set properties
        OpenFileDialog.Title = InStrDialogTitle                         ' ダイアログタイトル
        OpenFileDialog.CheckPathExists = InBlnDialogCheckPathExists     ' フォルダの存在チェック
        OpenFileDialog.CheckFileExists = InBlnDialogCheckFileExists     ' ファイルの存在チェック
        OpenFileDialog.Filter = InStrDialogFilter
        OpenFileDialog.FileName = InStrDialogFileName                   ' 初期表示
        OpenFileDialog.InitialDirectory = InStrDialogInitialDirectory   ' 初期検索フォルダ
        OpenFileDialog.FilterIndex = InIntDialogFilterIndex             ' 初期検索時のフィルタ番号
        OpenFileDialog.RestoreDirectory = InBlnDialogRestoreDirectory   ' ダイアログを閉じる時に、カレントディレクトリを、ダイアログを開いた時のカレントディレクトリに戻すかどうか

        OpenFileDialog = Nothing

        dlgRet = OpenFileDialog1.ShowDialog()                           ' Show dialog

        ' Check if chosen
        If dlgRet = System.Windows.Forms.DialogResult.OK Then
            P_OpenFileDialog = OpenFileDialog1.FileName
        End If
    End Function

    '***************************************************************************************
    '* 機能概要        ： フォルダブラウザダイアログの設定 
    '*
    '* 返り値          ： フォルダパス
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Function P_OpenFolderDialog(ByVal InStrDescription As String, _
                                        ByVal InRootFolder As System.Environment.SpecialFolder, _
                                        ByVal InBlnShowNewFolderButton As Boolean) As String
        Dim FolderBrowserDlg As System.Windows.Forms.FolderBrowserDialog
        Dim dlgRet As System.Windows.Forms.DialogResult

        P_OpenFolderDialog = ""

        FolderBrowserDlg = Me.FolderBrowserDialog1

        ' Set properties
        FolderBrowserDlg.Description = InStrDescription                 ' ダイアログタイトル
        ' RootFolder limits the tree the user can browse, so with Desktop as root the whole
        ' desktop tree is available. The dialog is owned by the form's Owner, and cancelling
        ' returns an empty string.
        FolderBrowserDlg.RootFolder = InRootFolder                      ' 初期検索の基点
        FolderBrowserDlg.ShowNewFolderButton = InBlnShowNewFolderButton ' 新しいフォルダ作成ボタンを表示するか否か

        ' Show dialog
        dlgRet = FolderBrowserDlg.ShowDialog(Me.Owner)

        ' Check if chosen
        If dlgRet = System.Windows.Forms.DialogResult.OK Then
            P_OpenFolderDialog = FolderBrowserDlg.SelectedPath
        End If
        FolderBrowserDlg = Nothing
    End Function

    '***************************************************************************************
    '* 機能概要        ： スプレッドシート初期化 
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Sub S_SpdInit()

        Dim objBtnDefine As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim stlInfo As New FarPoint.Win.Spread.StyleInfo
        Dim hStyle As NamedStyle

        ' Spreadオブジェクト用メソッド
        Dim txtObj As FarPoint.Win.Spread.CellType.TextCellType        ' TextCellTypeオブジェクト
        Dim arrColHed() As String   'ヘッダー用カラム名称の格納先
        Dim arrColWidth() As String   'カラム幅データの格納先
        Dim arrColAlign() As String   'カラム方向データの格納先

        '列の数
        FpSpread1.ActiveSheet.ColumnCount = ObjIntNeedColumns

        '水平スクロールバーの表示ポリシー - 必要に応じて表示
        FpSpread1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '垂直スクロールバーの表示ポリシー
        FpSpread1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded

        '行数の範囲を0に
        FpSpread1.ActiveSheet.RowCount = 0

        'Separate DropDown Button
        objBtnDefine = New FarPoint.Win.Spread.CellType.ButtonCellType()
        ' The select button shows a different caption while it is pressed.
        objBtnDefine.Text = "選択"
        objBtnDefine.TextDown = "選択!"

        Dim lgc1 As Integer

        'テキストセル定義
        txtObj = New FarPoint.Win.Spread.CellType.TextCellType
        ' Data cells are single-line and read-only, so the grid can only be used to pick a row.
        txtObj.Multiline = False
        txtObj.WordWrap = False
        txtObj.ReadOnly = True

        '列の設定(列タイトル・幅・データ方向)
        arrColHed = ObjGrpColHeaderTitle.Split(","c)
        arrColWidth = ObjGrpColumnWidth.Split(","c)
        arrColAlign = ObjGrpColumnAlign.Split(","c)


        'カラム幅オブジェクトの生成
        For lgc1 = 0 To UBound(arrColHed)
            ' The loop runs once per header, and the width and alignment lists are indexed with
            ' the same value. For mode 5 this is four passes, which matches the ColumnCount set
            ' from ObjIntNeedColumns.
            FpSpread1.ActiveSheet.SetColumnWidth(lgc1, CInt(arrColWidth(lgc1)))
            FpSpread1.ActiveSheet.ColumnHeader.Cells(0, lgc1).Text = arrColHed(lgc1)
            '列内容 - ボタン（選択）又テキスト
            If lgc1 = 0 And ObjIntNeedSelBtn = 1 Then
                ' Column 0 becomes a button column only when ObjIntNeedSelBtn is 1. That is the
                ' column that FpSpread1_ButtonClicked reacts to.
                FpSpread1.ActiveSheet.Columns(lgc1).CellType = objBtnDefine
            Else
                FpSpread1.ActiveSheet.Columns(lgc1).CellType = txtObj
                ' Every non-button column is also locked, on top of the read-only cell type.
                FpSpread1.ActiveSheet.Columns(lgc1).Locked = True
            End If

            ' "C" centres and "R" right-aligns; any other code, such as the "L" used by mode 5,
            ' aligns left.
            Select Case arrColAlign(lgc1)
                Case "C"
                    '列の水平方向アライメント - 中央
                    FpSpread1.ActiveSheet.Columns(lgc1).HorizontalAlignment = CellHorizontalAlignment.Center

                Case "R"
                    '列の水平方向アライメント - 右寄せ
                    FpSpread1.ActiveSheet.Columns(lgc1).HorizontalAlignment = CellHorizontalAlignment.Right
                Case Else
                    '列の水平方向アライメント - 左寄せ
                    FpSpread1.ActiveSheet.Columns(lgc1).HorizontalAlignment = CellHorizontalAlignment.Left
            End Select

            '列の垂直方向アライメント - 中央
            FpSpread1.ActiveSheet.Columns(lgc1).VerticalAlignment = CellVerticalAlignment.Center

        Next lgc1

        '行の代替色の設定(代替色１・代替色２の１行間隔)
        FpSpread1.Sheets(0).AlternatingRows(0).BackColor = Color.LightCyan
        'カラムヘッドのテキスト自動変更設定のフラグ 0:日付（ｙｙｙｙ／ｍｍ／ｄｄ等）変更無し
        FpSpread1.Sheets(0).ColumnHeader.AutoText = HeaderAutoText.Blank
        'スタイルの作成
        hStyle = New NamedStyle("StyleData")
        'フォントの種類・大きさを設定
        hStyle.Font = New Font("ＭＳ Ｐゴシック", 9)
        '開放されている基本スタイルを設定
        hStyle.Parent = "DataAreaDefault"
        'データ部分（ReadOnly)の基本スタイルを設定
        FpSpread1.Sheets(0).DefaultStyle.Parent = "StyleData"
        'スタイルをスプレッドに追加
        FpSpread1.NamedStyles.Add(hStyle)
        'セル情報の取得
        stlInfo = FpSpread1.ActiveSheet.GetStyleInfo(-1, 0)

        'フォントの設定
        stlInfo.Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Regular)
        'セル情報の設定
        FpSpread1.ActiveSheet.SetStyleInfo(-1, 0, stlInfo)
        'ROWヘッダーの表示・非表示 0:非表示 1:表示
        FpSpread1.Sheets(0).RowHeader.Visible = False

        'カラムヘッド 前景色の設定
        gc1 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Vertical)
        ' The same gradient renderer settings are used for the column header, the row header and
        ' the corner. The column header uses a vertical gradient and the other two a horizontal
        ' one.
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Renderer = gc1

        'カラムヘッドの罫線設定
        lBorder1 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, False)
        FpSpread1.Sheets(0).ColumnHeader.Rows(0).Border = lBorder1

        'ROWヘッドの前景色を設定
        gc2 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        ' The row header is styled even though it was hidden just above, so showing it later needs
        ' no further setup.
        FpSpread1.Sheets(0).RowHeader.Columns(0).Renderer = gc2


        'ROWヘッドの罫線設定
        lBorder2 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, False, True)
        FpSpread1.Sheets(0).RowHeader.Columns(0).Border = lBorder2

        '左上角　前景色の設定
        gc3 = New FarPoint.Win.Spread.CellType.GradientHeaderRenderer(SystemColors.ControlDark, SystemColors.ControlLightLight, Color.FromArgb(255, 80, 0), Color.FromArgb(255, 200, 0), System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        FpSpread1.Sheets(0).SheetCornerStyle.Renderer = gc3

        '左上角　罫線設定
        lBorder3 = New FarPoint.Win.LineBorder(System.Drawing.Color.Silver, 1, False, False, True, True)
        FpSpread1.Sheets(0).SheetCornerStyle.Border = lBorder3

        '色の設定
        FpSpread1.ActiveSheet.ColumnHeader.DefaultStyle.ForeColor = Color.RoyalBlue
        ' Both header areas draw their text in royal blue.
        FpSpread1.ActiveSheet.RowHeader.DefaultStyle.ForeColor = Color.RoyalBlue

        '左上角の水平グリッドラインの設定
        FpSpread1.Sheets(0).SheetCornerHorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)

        '左上角の垂直グリッドラインの設定
        FpSpread1.Sheets(0).SheetCornerVerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        '縁(グリッドの周囲に表示される区画線)の表示設定――区画線①
        FpSpread1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        '列の境界線をドラッグしてサイズ変更することについての設定変更
        FpSpread1.Sheets(0).Columns.Default.Resizable = True

        '行の境界線をドラッグしてサイズ変更することについての設定変更
        FpSpread1.Sheets(0).Rows.Default.Resizable = False
    End Sub

    '***************************************************************************************
    '* 機能概要        ： バックアップ記録をグリッドに表示
    '*
    '* 返り値          ： True/False
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Function P_FormSet(ByVal InIntTargetMode As Integer, ByVal InIntMaxRec As Integer) As Boolean
        ' The function returns False only when the shared data database can't be opened or the
        ' target mode is not 1. A read error inside the loop is shown to the user, and the
        ' function still returns True with whatever rows were loaded.
        P_FormSet = False

        Dim ObjCommand As OleDbCommand          'Ver 8.5.0 System.Data.OleDb.OleDbCommand Add
        Dim ObjDataReader As OleDbDataReader

        Dim ObjBlnBackUpTable As Boolean
        Dim lng_cnt As Integer

        Dim ObjBlnExit As Boolean
        Dim ObjLngCnt As Integer
        Dim ObjLngWrtCnt As Integer

        Dim ObjBlnBkFileCheck As Boolean

        Dim ObjStrBackupFiles() As String

        Dim ObjSql1 As String
        Dim ObjSql2 As String
        Dim ObjSql3 As String
        Dim ObjSql4 As String
        Dim ObjStrSql As String
        Dim ObjStrMsg As String

        Select Case InIntTargetMode
            Case 1

                ObjSql1 = "SELECT * "
                ObjSql2 = "FROM TblDtBackUpLog "
                ObjSql3 = " "
                ObjSql4 = "ORDER BY "
                ObjSql4 = ObjSql4 & "TblDtBackUpLog.BackUpDayTime DESC "
                ObjStrSql = ObjSql1 & ObjSql2 & ObjSql3 & ObjSql4
                ObjBlnBackUpTable = False

                ' The shared data database is opened here only if it was not open already.
                ' ObjBlnBackUpTable remembers that, so only a connection opened here gets closed
                ' at the end.
                If ComMjOLE.PubBlnOpenModeData = False Then
                    If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                        ObjStrMsg = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                        ComMjMsgBox.S_MsgBox(ObjStrMsg, "S", 1)
                        GoTo EndSub
                    End If
                    ObjBlnBackUpTable = True
                End If

                lng_cnt = 0
                ' ObjStrBackupFiles is 1-based: slot 0 stays unused and lng_cnt counts the
                ' distinct file paths kept so far.
                ReDim ObjStrBackupFiles(lng_cnt)

                ObjBlnBkFileCheck = False

                ObjCommand = New OleDbCommand(ObjStrSql, PubCnDat)
                ObjDataReader = ObjCommand.ExecuteReader

                Try
                    ObjBlnExit = False

                    ObjLngCnt = 0
                    FpSpread1.ActiveSheet.RowCount = ObjLngCnt


                    ' The outer loop always sets ObjBlnExit after one pass, so the inner loop does
                    ' all the reading. Rows arrive newest first because of the DESC order.
                    Do While ObjBlnExit = False
                        Do While ObjDataReader.Read And ObjBlnExit = False
                            If ObjDataReader.HasRows = True Then
                                Select Case InIntTargetMode

                                    Case 1
                                        ' The first row is always kept, and later rows are
                                        ' compared with every kept path. For example, rows for
                                        ' files A, A, B produce two grid rows, A then B, each with
                                        ' the date and PC of its newest record.
                                        If lng_cnt = 0 Then
                                            ObjBlnBkFileCheck = True
                                        Else
                                            ObjBlnBkFileCheck = True
                                            '重複チェック
                                            For ObjLngWrtCnt = 1 To UBound(ObjStrBackupFiles)
                                                If ("" & ObjDataReader.Item("BackUpFile").ToString() & "") = ObjStrBackupFiles(ObjLngWrtCnt) Then
                                                    ObjBlnBkFileCheck = False
                                                End If
                                            Next ObjLngWrtCnt
                                        End If

                                        If ObjBlnBkFileCheck = True Then
                                            lng_cnt = lng_cnt + 1
                                            ReDim Preserve ObjStrBackupFiles(lng_cnt)
                                            ObjStrBackupFiles(lng_cnt) = "" & ObjDataReader.Item("BackUpFile").ToString() & ""

                                            ObjLngCnt = ObjLngCnt + 1
                                            ' The grid grows one row at a time. Columns 1 to 3 get
                                            ' the date-time, file path and PC; column 0 is left to
                                            ' the button cell.
                                            Me.FpSpread1.Sheets(0).RowCount = ObjLngCnt
                                            'Ver 8.5.0.19 横幅を拡げる
                                            FpSpread1.ActiveSheet.Cells(ObjLngCnt - 1, 1).Value = "" & ObjDataReader.Item("BackUpDayTime").ToString() & ""
                                            FpSpread1.ActiveSheet.Cells(ObjLngCnt - 1, 2).Value = "" & ObjDataReader.Item("BackUpFile").ToString() & ""
                                            FpSpread1.ActiveSheet.Cells(ObjLngCnt - 1, 3).Value = "" & ObjDataReader.Item("BackUpPC").ToString() & ""
                                        End If
                                End Select
                                ' The limit counts kept rows, not rows read. With a limit of 50,
                                ' reading stops once 50 distinct files are listed.
                                If ObjLngCnt >= InIntMaxRec Then
                                    ObjBlnExit = True
                                End If
                            Else
                                ObjBlnExit = True
                            End If
                        Loop
                        ObjBlnExit = True
                    Loop

                Catch ex As System.Exception
                    ObjStrMsg = ex.Message.ToString() & vbCrLf & "P_FormSet"
                    ComMjMsgBox.S_MsgBox(ObjStrMsg, "S", 1)
                End Try

                ObjDataReader.Close()
                ObjCommand.Dispose()

                ' The shared connection is closed only if this function opened it.
                If ObjBlnBackUpTable = True Then
                    ComMjOLE.S_JetMdbCloseDataMdb()
                End If

                P_FormSet = True

        End Select
EndSub:
    End Function

    '***************************************************************************************
    '* 機能概要        ： 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Function P_OpneJibaUpdateFileMdb(ByVal InStrFile As String) As Boolean
        Dim ObjStrTitleUP As String
        Dim ObjStrPassWord As String

        ' The function returns True only when the connection opens. The password is built from the
        ' upper-cased file name plus its P_StringEncodeNonComma form, cut to 20 characters, so it
        ' depends on the file's name.
        P_OpneJibaUpdateFileMdb = False

        'ファイル名抽出後　小文字の時は大文字に変換する
        ObjStrTitleUP = StrConv(MjComStringProc.P_GetFileName(InStrFile), vbUpperCase, 0)
        'Ver8.5.2 ＭＤＢファイルへの読取パスワードセットルール変更 08.08.11
        ObjStrPassWord = MjComStringProc.P_GetStringLeft(ObjStrTitleUP & MjComUnicode.P_StringEncodeNonComma(ObjStrTitleUP), 20)

        ' The connection uses the Jet 4.0 OLE DB provider, with the chosen path as the data
        ' source.
        ObjCnectMdb.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & InStrFile & ";" _
                                       & "Jet OLEDB:Database Password=" & ObjStrPassWord & ";"

        '======================ファイルオープン`
        Try
            ' When Open fails, the exception text is shown in a message box and the function
            ' returns False.
            ObjCnectMdb.Open()
            P_OpneJibaUpdateFileMdb = True

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "エラー")
        End Try
    End Function

    Private Sub S_JetMdbCloseJibaUpdateFileMdb()
        ' The connection is closed and disposed. Any error is only shown in a message box, so
        ' callers continue either way.
        Try
            'データベース切断
            ObjCnectMdb.Close()
            ObjCnectMdb.Dispose()

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, "エラー")
        End Try
    End Sub


    '***************************************************************************************
    '* 機能概要        ： 新しい自賠責データマスタのバージョンを表示する
    '*
    '* 返り値          ： バージョン文字列
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Function P_GetJibaVersionNewData() As String
        Dim ObjStrOutVer As String
        ObjStrOutVer = ""


        Dim objCommand As System.Data.OleDb.OleDbCommand          'Ver 8.5.0 OleDb.OleDbCommand Add
        Dim objDataReader1 As System.Data.OleDb.OleDbDataReader   'Ver 8.5.0 OleDb.OleDbDataReader Add

        Dim ObjStrSql As String
        Dim ObjSql11 As String
        Dim ObjSql12 As String
        Dim ObjSql13 As String

        ObjSql11 = "SELECT 自賠責保険CP8DB作成用.* "
        ObjSql12 = "FROM 自賠責保険CP8DB作成用 "
        ' ObjCnectMdb must already be open through P_OpneJibaUpdateFileMdb. The ID 0 row of the
        ' source table carries the version in its 自家_事業区分 column.
        ObjSql13 = "WHERE ID = 0 "
        ObjStrSql = ObjSql11 & ObjSql12 & ObjSql13

        objCommand = New OleDbCommand(ObjStrSql, ObjCnectMdb)
        objDataReader1 = objCommand.ExecuteReader

        Try
            objDataReader1.Read()

            If objDataReader1.HasRows = True Then
                ' The number is formatted with the pattern "0" and then read as a year-month-day
                ' value by P_DateFormatFrmYYYYMMDD. An eight-digit yyyymmdd value is therefore
                ' shown as a slash-separated date.
                ObjStrOutVer = MjComStringProc.P_DateFormatFrmYYYYMMDD(MjComStringProc.P_NumFormatVB("" & objDataReader1.Item("自家_事業区分").ToString() & "", "0"))
            Else
                ' With no ID 0 row, a fixed version string is used instead of reporting an error.
                ObjStrOutVer = "2008/04/01"
            End If

        Catch ex As System.Exception
            ComMjMsgBox.S_MsgBox(ex.Message.ToString() & vbCrLf & "P_GetTransTblMfStaff", "S", 1)
        End Try

        objDataReader1.Close()
        objCommand.Dispose()

        ' The version suffix is added only to a non-blank result, so an empty string still means
        ' the version is unknown.
        If Trim(ObjStrOutVer & Space(1)) <> "" Then
            ObjStrOutVer = ObjStrOutVer & "版"
        End If

        Return ObjStrOutVer
    End Function
    '***************************************************************************************
    '* 機能概要        ： 自賠責保険料マスタデータを取り込む 
    '*
    '* 返り値          ：
    '*
    '* 機能説明        ：
    '***************************************************************************************
    Private Function P_UpdateJibaiData() As Boolean

        Dim ObjIntMaxStep As Integer
        Dim intLoopCnt As Integer
        Dim ObjIntCnt As Integer
        ' The import runs in three steps. First, when the B table exists and the old version is
        ' greater than the new one, the current premiums are copied into TblMfJibasekiHokenryoB.
        ' Next, statements are built from every row of the chosen file. Finally, all premiums are
        ' set to zero and the statements are applied in one transaction. The function returns True
        ' only after that last commit.
        P_UpdateJibaiData = False

        Dim JibaTblEx As Boolean
        Dim PubBlnDataOpen As Boolean
        ' This local flag records whether this function opened the shared data database, so that
        ' only such a connection is closed at the end.
        PubBlnDataOpen = False

        Dim strSql As String
        Dim ObjStrOldVer As String
        Dim ObjStrNewVer As String
        Dim ObjTrans As OleDbTransaction
        Dim objCommand As OleDbCommand

        Dim ObjStrSqlAry() As String
        Dim ObjStrWhr As String

        Dim objCommand2 As OleDbCommand
        Dim objDataReader2 As OleDbDataReader
        Dim ObjTrans3 As OleDbTransaction
        Dim objCommand3 As OleDbCommand

        Dim objCommand1 As OleDbCommand
        Dim objDataReader1 As OleDbDataReader
        Dim ObjTrans4 As OleDbTransaction
        Dim objCommand4 As OleDbCommand

        Dim ObjStrTmp As String
        Dim ObjStrCaption As String
        Dim ObjIntStyle As Integer

        'ObjDrCP8DBオープン
        If ComMjOLE.PubBlnOpenModeData = False Then
            If ComMjOLE.P_JetMdbOpenDataMDB() = False Then
                ObjStrTmp = "データベースOPENエラー" & vbCrLf & "処理を中止します。"
                ObjStrCaption = "S"
                ObjIntStyle = 1
                ComMjMsgBox.S_MsgBox(ObjStrTmp, ObjStrCaption, ObjIntStyle)
                Exit Function
            End If
            PubBlnDataOpen = True

        End If

        ' The existence of the B table decides whether the copy step runs at all.
        JibaTblEx = ComMjTableCheck.P_CheckTableUmu("TblMfJibasekiHokenryoB")

        Try
        If P_OpneJibaUpdateFileMdb(ObjSelectObjectName) = True Then
            'ファイルのバージョンと　DBのバージョンチェック

            ' 自賠責バージョンキーの取得
            If JibaTblEx = True Then

                ' Both versions are read with argument 2 and compared as strings. Only when the
                ' version in use is greater than the new version is the current table copied into
                ' the B table.
                ObjStrOldVer = MjComTranslator.P_GetTransTblMfJibaisekiVersion(0, 2)
                ObjStrNewVer = MjComTranslator.P_GetTransTblMfJibaisekiVersion(1, 2)

                If ObjStrOldVer > ObjStrNewVer Then

                    ' The first transaction sets every premium in the B table to zero. It is
                    ' committed before the copy statements are built, so the zeroed values remain
                    ' even if a later step fails.
                    ObjTrans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

                    Try
                        strSql = "UPDATE TblMfJibasekiHokenryoB SET TblMfJibasekiHokenryoB.Hokenryo = 0;"
                        objCommand = New OleDbCommand(strSql, ComMjOLE.PubCnDat)
                        objCommand.Transaction = ObjTrans

                        objCommand.ExecuteNonQuery()
                        objCommand.Dispose()
                    Catch ex As Exception
                        Call ObjTrans.Rollback()
                        Call ObjTrans.Dispose()
                        Call System.Diagnostics.Debug.Print(ex.Message.ToString() & " P_UpdateJibaiData  1")
                        Exit Function
                    End Try

                    Call ObjTrans.Commit()
                    Call ObjTrans.Dispose()

                    ObjIntMaxStep = 0
                    ReDim ObjStrSqlAry(ObjIntMaxStep)

                    Try
                        strSql = "SELECT * "
                        strSql = strSql & "FROM TblMfJibasekiHokenryo "

                        objCommand2 = New OleDbCommand(strSql, ComMjOLE.PubCnDat)
                        objDataReader2 = objCommand2.ExecuteReader

                        ' Each row of the current table produces one statement. It is an INSERT
                        ' when the B table has no row with the same JibasekiShashuKey and
                        ' MonthKey, otherwise an UPDATE of that row. Values are placed straight
                        ' into the SQL text, with the keys unquoted and text fields in single
                        ' quotes.
                        While (objDataReader2.Read())
                            ObjStrWhr = "WHERE"
                            ObjStrWhr = ObjStrWhr & "(JibasekiShashuKey = " & objDataReader2.Item("JibasekiShashuKey").ToString() & ") and "
                            ObjStrWhr = ObjStrWhr & "(MonthKey = " & objDataReader2.Item("MonthKey").ToString() & ") "
                            ' ObjStrSqlAry is 1-based; ObjIntMaxStep counts the statements, and
                            ' slot 0 is never run.
                            ObjIntMaxStep = ObjIntMaxStep + 1
                            ReDim Preserve ObjStrSqlAry(ObjIntMaxStep)

                            If ComMjOLE.P_GetRecCount("TblMfJibasekiHokenryoB", ObjStrWhr) <= 0 Then
                                ObjStrSqlAry(ObjIntMaxStep) = "INSERT INTO TblMfJibasekiHokenryoB"
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & " ("
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "JibasekiShashuKey, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "MonthKey, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "Hokenryo, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "CreateDay, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "CreateUser, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateDay, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateUser, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "DeleteFlg) "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "values ("
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & objDataReader2.Item("JibasekiShashuKey").ToString() & ", "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & objDataReader2.Item("MonthKey").ToString() & ", "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & objDataReader2.Item("Hokenryo").ToString() & ", "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & Trim(ComMjVariable.PubStrUserId & Space(1)) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & Trim(ComMjVariable.PubStrUserId & Space(1)) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & objDataReader2.Item("DeleteFlg").ToString() & "'"
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & ") "
                            Else
                                ObjStrSqlAry(ObjIntMaxStep) = "UPDATE TblMfJibasekiHokenryoB "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "SET "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "Hokenryo=" & objDataReader2.Item("Hokenryo").ToString() & ", "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "CreateDay='" & Trim(objDataReader2.Item("CreateDay").ToString() & Space(1)) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "CreateUser='" & Trim(objDataReader2.Item("CreateUser").ToString() & Space(1)) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateUser='" & Trim(ComMjVariable.PubStrUserId & Space(1)) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "DeleteFlg='" & objDataReader2.Item("DeleteFlg").ToString() & "' "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & ObjStrWhr
                            End If
                        End While

                        objDataReader2.Close()
                        objCommand2.Dispose()

                    Catch ex As Exception
                        Call System.Diagnostics.Debug.Print(ex.Message.ToString() & "  P_UpdateJibaiData  2")
                        Exit Function
                    End Try


                    ' All copy statements run in one transaction, so one failing statement rolls
                    ' back the whole copy and the function returns False.
                    If ObjIntMaxStep > 0 Then
                        ObjTrans3 = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

                        Try
                            For intLoopCnt = 1 To ObjIntMaxStep
                                objCommand3 = New OleDbCommand(ObjStrSqlAry(intLoopCnt), ComMjOLE.PubCnDat)
                                objCommand3.Transaction = ObjTrans3

                                objCommand3.ExecuteNonQuery()
                                objCommand3.Dispose()
                            Next
                        Catch ex As System.Exception
                            Call ObjTrans3.Rollback()
                            Call ObjTrans3.Dispose()
                            ' intLoopCnt still holds the index of the failing statement, so the
                            ' debug output includes that statement's text.
                            Call System.Diagnostics.Debug.Print(ex.Message.ToString() & "  P_UpdateJibaiData  2B strUpd(intCnt)=" & ObjStrSqlAry(intLoopCnt))
                            Exit Function
                        End Try
                        Call ObjTrans3.Commit()
                        Call ObjTrans3.Dispose()

                    End If

                End If
            End If


            ' The statement array is reset so that only the import statements are applied in the
            ' final transaction.
            ObjIntMaxStep = 0
            ReDim ObjStrSqlAry(ObjIntMaxStep)

            Try
                strSql = "SELECT * "
                strSql = strSql & "FROM 自賠責保険CP8DB作成用 "
                'Ver8.5.2 自賠責簿データベースＭＤＢファイルの更新 08.07.21
                objCommand1 = New OleDbCommand(strSql, ObjCnectMdb)
                objDataReader1 = objCommand1.ExecuteReader

                While (objDataReader1.Read())
                    ' Each source row covers 39 month keys: 1 to 37, then 48 and 60. For example,
                    ' pass 5 uses MonthKey 5 and column 月5, and pass 38 uses MonthKey 48 and
                    ' column 月48.
                    For intLoopCnt = 1 To 39
                        Select Case intLoopCnt
                            Case 38
                                ObjIntCnt = 48
                            Case 39
                                ObjIntCnt = 60
                            Case Else
                                ObjIntCnt = intLoopCnt
                        End Select

                        ' The ID 0 row produces a single statement for MonthKey 1, and its premium
                        ' is the 自家_事業区分 value that is also read as the version. Every other row
                        ' produces all 39 statements. For example, an ID 0 row plus 10 other rows
                        ' gives 1 + 390 = 391 statements.
                        If (objDataReader1.Item("ID").ToString() = "0" And ObjIntCnt = 1) Or (Not objDataReader1.Item("ID").ToString() = "0") Then
                            ObjStrWhr = "WHERE"
                            ObjStrWhr = ObjStrWhr & "(JibasekiShashuKey = " & objDataReader1.Item("CP8DB_KEY").ToString() & ") and "
                            ObjStrWhr = ObjStrWhr & "(MonthKey = " & CStr(ObjIntCnt) & ") "
                            ObjIntMaxStep = ObjIntMaxStep + 1
                            ReDim Preserve ObjStrSqlAry(ObjIntMaxStep)

                            'Ver 8.5.0 先にWhere区でカウントしてからデータの有無をチェック
                            If ComMjOLE.P_GetRecCount("TblMfJibasekiHokenryo", ObjStrWhr) <= 0 Then
                                ObjStrSqlAry(ObjIntMaxStep) = "INSERT INTO TblMfJibasekiHokenryo"
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & " ("
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "JibasekiShashuKey, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "MonthKey, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "Hokenryo, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "CreateDay, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "CreateUser, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateDay, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateUser, "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "DeleteFlg) "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "values ("
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & objDataReader1.Item("CP8DB_KEY").ToString() & ", "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & ObjIntCnt & ", "
                                If objDataReader1.Item("ID").ToString() = "0" Then
                                    ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & objDataReader1.Item("自家_事業区分").ToString() & ", "
                                Else
                                    ' The column name is built from the month number, so the
                                    ' source table must have a 月 column for each of the 39 month
                                    ' keys.
                                    ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & objDataReader1.Item("月" & ObjIntCnt).ToString() & ", "
                                End If
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & ComMjVariable.PubStrUserId & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & MjComStringProc.P_GetDayOfNow(1) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'" & ComMjVariable.PubStrUserId & "', "
                                ' New rows are stored with DeleteFlg '0', and updated rows are set
                                ' back to '0'. Every imported premium is therefore active.
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "'0'"
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & ") "
                            Else
                                ObjStrSqlAry(ObjIntMaxStep) = "UPDATE TblMfJibasekiHokenryo "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "SET "

                                If objDataReader1.Item("ID").ToString() = "0" Then
                                    ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "Hokenryo=" & objDataReader1.Item("自家_事業区分").ToString() & ", "
                                Else
                                    ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "Hokenryo=" & objDataReader1.Item("月" & ObjIntCnt).ToString() & ", "
                                End If
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateDay='" & MjComStringProc.P_GetDayOfNow(1) & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "UpdateUser='" & ComMjVariable.PubStrUserId & "', "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & "DeleteFlg='0' "
                                ObjStrSqlAry(ObjIntMaxStep) = ObjStrSqlAry(ObjIntMaxStep) & ObjStrWhr

                            End If

                        End If

                    Next
                End While

                objDataReader1.Close()
                objCommand1.Dispose()

            Catch ex As Exception
                Call System.Diagnostics.Debug.Print(ex.Message.ToString() & "  P_UpdateJibaiData  5 strSql=" & strSql)
                Exit Function
            End Try

            'Ver 8.5.0 自賠責保険料マスタの追加・統合
            ObjTrans = PubCnDat.BeginTransaction(IsolationLevel.ReadCommitted)

            Try
                strSql = "UPDATE TblMfJibasekiHokenryo SET TblMfJibasekiHokenryo.Hokenryo = 0;"
                objCommand = New OleDbCommand(strSql, ComMjOLE.PubCnDat)
                objCommand.Transaction = ObjTrans

                objCommand.ExecuteNonQuery()
                objCommand.Dispose()
            Catch ex As Exception
                Call ObjTrans.Rollback()
                Call ObjTrans.Dispose()
                Call System.Diagnostics.Debug.Print(ex.Message.ToString() & "  P_UpdateJibaiData  4")
                Exit Function
            End Try

            If ObjIntMaxStep > 0 Then
                ' ObjTrans4 is another name for the same transaction, not a new one.
                ObjTrans4 = ObjTrans

                Try
                    For intLoopCnt = 1 To ObjIntMaxStep
                        objCommand4 = New OleDbCommand(ObjStrSqlAry(intLoopCnt), ComMjOLE.PubCnDat)
                        objCommand4.Transaction = ObjTrans4

                        objCommand4.ExecuteNonQuery()
                        objCommand4.Dispose()
                    Next
                Catch ex As Exception
                    Call ObjTrans4.Rollback()
                    Call ObjTrans4.Dispose()
                    ' The failure is only written to debug output; the caller shows the general
                    ' failure message.
                    Call System.Diagnostics.Debug.Print(ex.Message.ToString() & "  P_UpdateJibaiData  5B SQL=" & ObjStrSqlAry(intLoopCnt))
                    Exit Function
                End Try
                Try
                    ObjTrans4.Commit()

                Catch ex As Exception
                    Call System.Diagnostics.Debug.Print(ex.Message.ToString() & "  P_UpdateJibaiData  6")
                    Exit Function
                End Try
                ObjTrans4.Dispose()

            Else
                ' When the file produced no statements, only the zeroing is committed, so every
                ' premium in the table becomes 0.
                Call ObjTrans.Commit()
                Call ObjTrans.Dispose()
            End If

            ' On success, the shared database is closed only if it was opened here, and the
            ' selected file's connection is always closed.
            If PubBlnDataOpen = True Then
                ComMjOLE.S_JetMdbCloseDataMdb()
            End If

            S_JetMdbCloseJibaUpdateFileMdb()

            ' Setting the result to True stops the Finally block from closing the connections a
            ' second time.
            P_UpdateJibaiData = True
        Else
            ObjStrTmp = "ファイルのOPENに失敗しました。" & vbCrLf & _
                        "選択したファイルは自賠責データファイルではないか" & vbCrLf & _
                        "ファイルが破損している可能性があります。" & vbCrLf & _
                        "処理を継続できません。"
            ObjStrCaption = "S"
            ObjIntStyle = 1
            ComMjMsgBox.S_MsgBox(ObjStrTmp, ObjStrCaption, ObjIntStyle)
        End If
        Finally
            ' Finally also runs for each Exit Function inside the Try. Any reader still open is
            ' closed. When the result is still False, the connections opened by this function are
            ' released on every failure path.
            If objDataReader2 IsNot Nothing AndAlso Not objDataReader2.IsClosed Then objDataReader2.Close()
            If objDataReader1 IsNot Nothing AndAlso Not objDataReader1.IsClosed Then objDataReader1.Close()
            If P_UpdateJibaiData = False Then
                If PubBlnDataOpen = True Then
                    ComMjOLE.S_JetMdbCloseDataMdb()
                End If
                S_JetMdbCloseJibaUpdateFileMdb()
            End If
        End Try

    End Function

#End Region
End Class
