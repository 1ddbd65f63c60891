' Lets the user choose new source data and copies it into the program's data folders, in one of
' two modes read from PubIntControl1 at load. Mode 0 takes a single .cab file and copies it under
' a fixed name into PubStrCurrentPath. Mode 1 takes a folder, scans it for numbered PN .csv files
' and copies each one found into PubStrPostNoPath. The scan runs when the folder is chosen and
' fills a shared file table that the execute button later reads, so in mode 1 selecting must come
' before executing. F1, F5 and F12 are routed through the form's KeyDown to the select, execute
' and cancel buttons, and F10 is consumed separately in ProcessCmdKey.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VbMsgBoxResult = Microsoft.VisualBasic.MsgBoxResult


''' <summary>
''' A single click handler serves all three buttons and tells them apart by the sender's Name.
''' </summary>
Friend Class f_SelectFile
	Inherits System.Windows.Forms.Form

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' モジュール名      テキストファイル選択                    '
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private ObjIntMinWidth As Integer
    ''' <summary>
    ''' Together with the width above, this holds the form's size as captured in Load, which Resize
    ''' then enforces as the minimum.
    ''' </summary>
    Private ObjIntMinHeight As Integer

    '業務モード
    Private ObjIntJobMode As Integer

    '郵便番号マスタファイル
    Private ObjStrPnFileTbl() As String
    ''' <summary>
    ''' Parallel to ObjStrPnFileTbl and filled in the same step, holding the date text that
    ''' P_GetFileDateTime returns for each found file.
    ''' </summary>
    Private ObjStrPnFileDate() As String
    ''' <summary>
    ''' Number of PN files found by the last folder scan, and also the highest used index of both
    ''' tables, which are 1-based with slot 0 unused.
    ''' </summary>
    Private ObjIntPnCnt As Integer

    '本体コントロールデータファイル
    Const ObjCnPnFileMin As Integer = 0
    ''' <summary>
    ''' The scan tries every index from 0 to this value, so the last file name it can find ends in
    ''' index 99.
    ''' </summary>
    Const ObjCnPnFileMax As Integer = 99
    ''' <summary>
    ''' The scan builds each candidate name as folder, this prefix, the formatted index, and this
    ''' extension.
    ''' </summary>
    Const ObjCnPnFileHead As String = "PN"
    Const ObjCnPnFileExMark As String = ".csv"

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'クリック処理
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub CmdBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdBtn3.Click, CmdBtn2.Click, CmdBtn1.Click

		'*******************************************************
		'処理内容  :
		'*******************************************************

		Dim StrCmdName As String
		Dim StrGetPath As String
		Dim StrGetFileName As String
		Dim StrBfFolderPath As String

		Dim IntFileCopyCnt As Integer
        Dim IntCopyCnt As Integer
        Dim StrMsg As String
        Dim StrMsgMode As String

		Dim ResultState As System.Windows.Forms.DialogResult


		'処理による分岐
		StrCmdName = CType(eventSender, System.Windows.Forms.Button).Name

		'選択ボタン押下
		If StrCmdName = CmdBtn1.Name Then

			' The select step differs by mode. Any other mode value does nothing.
			Select Case ObjIntJobMode
				'自賠責プログラムファイル
			    Case 0

			        With OpenFileDialog1
			            .Title = "自賠責データ選択"
			            .CheckPathExists = True
			            .CheckFileExists = True
			            .Filter = "自賠責データFile(*.cab)|*.cab"
			            .FileName = "carprnjb.cab"
			            ' RestoreDirectory puts the process's current directory back after the
			            ' dialog closes, so later relative paths are not moved by the user's
			            ' browsing.
			            .InitialDirectory = "C:\"
			            .FilterIndex = 1
			            .RestoreDirectory = True
			        End With

				ResultState = OpenFileDialog1.ShowDialog
				If ResultState = System.Windows.Forms.DialogResult.OK Then
					StrGetFileName = OpenFileDialog1.FileName
					lblSourceFile.Text = StrGetFileName
				Else
					' Cancelling the dialog clears the earlier choice, so the execute button then
					' stops at its empty-source check.
					lblSourceFile.Text = ""
				End If

				'郵便番号辞書ファイルフォルダ
			    Case 1
			        Dim ObjCmDlg As New FolderBrowserDialog

			        ObjCmDlg.SelectedPath = "c:\"
			        ObjCmDlg.ShowNewFolderButton = False
			        ObjCmDlg.Description = "バージョンアップファイルのあるフォルダを選択して下さい。"

			        If ObjCmDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			            StrBfFolderPath = ""
			            lblSourceFile.Text = ""
			            ' Adding a trailing backslash lets the folder compare equal to
			            ' PubStrPostNoPath and lets file names be joined directly. For example,
			            ' "D:\pn" becomes "D:\pn\".
			            StrBfFolderPath = ObjCmDlg.SelectedPath
			            If VB.Right(StrBfFolderPath, 1) <> "\" Then
			                StrBfFolderPath = StrBfFolderPath & "\"
			            End If
			            ' Choosing the folder that is already the live dictionary is refused,
			            ' since the copy would then overwrite the files with themselves.
			            If StrBfFolderPath = PubStrPostNoPath Then
			                StrMsg = "選択したフォルダは現在使用している郵便番号辞書のフォルダです。" & vbNewLine & "選択したフォルダ：" & StrBfFolderPath
			                StrMsgMode = "S"
			                S_MsgBox(StrMsg, StrMsgMode, 1)
			                Exit Sub
			            Else
			                ' The scan always runs here and rebuilds ObjStrPnFileTbl. The label
			                ' shows the folder only when the function returns True.
			                If Not P_CheckSelectedDir(StrBfFolderPath) Then
			                    '読込エラー
			                Else
			                    lblSourceFile.Text = StrBfFolderPath
			                End If
			            End If
			        End If
				Case Else
			End Select

			'実行ボタン押下
		ElseIf StrCmdName = CmdBtn2.Name Then

			Select Case ObjIntJobMode

			'自賠責プログラムファイル
				Case 0
					'ファイル入力・出力チェック
					If Trim(lblSourceFile.Text & Space(1)) = "" Then
						StrMsg = "取込元のファイルが指定されていません。"
						StrMsgMode = "S"
						S_MsgBox(StrMsg, StrMsgMode, 1)
						Exit Sub
					End If

					StrGetPath = ""
					StrGetFileName = ""
					If P_GetPathFileName(lblSourceFile.Text, StrGetPath, StrGetFileName) = False Then
						StrMsg = "取込元のファイルが不正です。"
						StrMsgMode = "S"
						S_MsgBox(StrMsg, StrMsgMode, 1)
						Exit Sub
					Else
						' Both sides are upper-cased, so "c:\App\" and "C:\APP\" count as the same
						' folder and are refused as copying onto itself.
						If StrConv(StrGetPath, vbUpperCase) = StrConv(lblDestinationDir.Text, vbUpperCase) Then
							StrMsg = "取込元と設定先のフォルダが同じです。"
							StrMsgMode = "S"
							S_MsgBox(StrMsg, StrMsgMode, 1)
							Exit Sub
						End If
					End If

					' Whatever file name was chosen, it is stored in the destination as
					' CarPrnJB.dat.
					If P_FileCopy(lblSourceFile.Text, lblDestinationDir.Text & "CarPrnJB.dat", True) = False Then
						'エラー
					Else
						StrMsg = "指定したファイルを設定しました。"
						StrMsgMode = "I"
						S_MsgBox(StrMsg, StrMsgMode, 1)
					End If

					' The form closes whether or not the copy succeeded.
					Me.Close()

				'郵便番号辞書ファイルフォルダ
			    Case 1
					'ファイル入力・出力チェック
					If Trim(lblSourceFile.Text & Space(1)) = "" Then
						StrMsg = "取込元のフォルダが指定されていません。"
						StrMsgMode = "S"
						S_MsgBox(StrMsg, StrMsgMode, 1)
						Exit Sub
					End If

					StrGetPath = ""
					StrGetFileName = ""
					If P_GetPathFileName(lblSourceFile.Text, StrGetPath, StrGetFileName) = False Then
						StrMsg = "取込元のフォルダが不正です。"
						StrMsgMode = "S"
						S_MsgBox(StrMsg, StrMsgMode, 1)
						Exit Sub
					Else
						' This repeats the check made at selection time, so a label that equals
						' the live dictionary folder is still refused.
						If lblSourceFile.Text = PubStrPostNoPath Then
							StrMsg = "選択したフォルダは現在使用している郵便番号辞書のフォルダです。" & vbNewLine & "選択したフォルダ：" & lblSourceFile.Text
							StrMsgMode = "S"
							S_MsgBox(StrMsg, StrMsgMode, 1)
							Exit Sub
						End If
					End If

			        ' ObjIntPnCnt comes from the scan done when the folder was selected, not from
			        ' a new look at the folder.
			        If ObjIntPnCnt = 0 Then
			            StrMsg = "取込元のフォルダに対象のファイルがありません。"
			            StrMsgMode = "S"
			            S_MsgBox(StrMsg, StrMsgMode, 1)
			            Exit Sub
			        End If

			        ' lblDateInfo holds the date of the lowest-numbered PN file found, so the
			        ' question names that file's creation date.
			        If P_MsgYorN(lblDateInfo.Text & " の郵便番号辞書ファイルを設定してよろしいですか？", 1, 1) Then
			            IntFileCopyCnt = 0
			            ' Each found file is copied under its own name. Only successful copies are
			            ' counted, so if 3 of 5 files copy, the message reports 3.
			            For IntCopyCnt = 1 To ObjIntPnCnt
			                If P_GetPathFileName(ObjStrPnFileTbl(IntCopyCnt), StrGetPath, StrGetFileName) Then
			                    If P_FileCopy(ObjStrPnFileTbl(IntCopyCnt), lblDestinationDir.Text & StrGetFileName, True) Then
			                        IntFileCopyCnt = IntFileCopyCnt + 1
			                    End If
			                End If
			            Next IntCopyCnt
			            StrMsg = "郵便番号辞書ファイルを " & CStr(IntFileCopyCnt) & " 本設定しました。"
			            StrMsgMode = "I"
			            S_MsgBox(StrMsg, StrMsgMode, 1)
			            Me.Close()
			        Else
			            Exit Sub
			        End If
			    Case Else
			End Select

		ElseIf StrCmdName = CmdBtn3.Name Then
			Me.Close()
		End If
	End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'キーダウン処理
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub f_SelectFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        '*******************************************************
        '処理内容  : キーの利用制御
        '           : 修飾キー※

        '           :
        '               KeyCode     :KeyCode列挙型メンバ(キー：F1等)
        '               Shift       :CTRLSHIFTALTキー状態

        '           :Shift  1:SHIFTキー    :Ctrl  2:CRTLキー    :Alt  4:ALT
        '*******************************************************

        Dim intKeyCode As Short
        Dim intShift As Short
        Dim intModKey As Short

        intKeyCode = e.KeyCode
        ' KeyData keeps the modifier flags above bit 16 (Shift &H10000, Control &H20000, Alt
        ' &H40000), so integer division leaves 1, 2 or 4 or their sums. For example, Shift+F1
        ' gives 1 and Ctrl+Shift gives 3.
        intShift = e.KeyData \ &H10000
        ' This is True only when Control is the sole modifier. Ctrl+Shift therefore leaves
        ' intModKey at 0 and falls to the Case Else branch with intShift 3.
        If e.Modifiers = Keys.Control Then
            intModKey = 1
        Else
            intModKey = 0
        End If

        If intModKey = 0 Then
            '単一キー時の処理
            Select Case intShift
                Case 0
                    '*** CTRLキー、ALTキー、SHIFTキーが押されていない
                    Select Case intKeyCode
                        'FnkeyのF1
                        Case System.Windows.Forms.Keys.F1
                            ' Passing the button as sender makes the shared click handler take the
                            ' same branch as a real click on that button.
                            CmdBtn_Click(CmdBtn1, e)
                        'FnkeyのF2
                        Case System.Windows.Forms.Keys.F2
                        'FnkeyのF3
                        Case System.Windows.Forms.Keys.F3
                        'FnkeyのF4
                        Case System.Windows.Forms.Keys.F4
                        'FnkeyのF5
                        Case System.Windows.Forms.Keys.F5
                            CmdBtn_Click(CmdBtn2, e)
                        'FnkeyのF6
                        Case System.Windows.Forms.Keys.F6
                        'FnkeyのF7
                        Case System.Windows.Forms.Keys.F7
                        'FnkeyのF8
                        Case System.Windows.Forms.Keys.F8
                        'FnkeyのF9
                        Case System.Windows.Forms.Keys.F9
                        'FnkeyのF10
                        Case System.Windows.Forms.Keys.F10
                        'FnkeyのF11
                        Case System.Windows.Forms.Keys.F11
                        'FnkeyのF12
                        Case System.Windows.Forms.Keys.F12
                            CmdBtn_Click(CmdBtn3, e)
                    End Select
                ' Shift or Alt combinations, and Control combined with another modifier, arrive
                ' here, and none of them triggers an action.
                Case Else  '*** SHIFTキーまたはALTキーが押されている
                    Select Case intKeyCode
                        'FnkeyのF1
                        Case System.Windows.Forms.Keys.F1
                        'FnkeyのF2
                        Case System.Windows.Forms.Keys.F2
                        'FnkeyのF3
                        Case System.Windows.Forms.Keys.F3
                        'FnkeyのF4
                        Case System.Windows.Forms.Keys.F4
                        'FnkeyのF5
                        Case System.Windows.Forms.Keys.F5
                        'FnkeyのF6
                        Case System.Windows.Forms.Keys.F6
                    End Select
            End Select
        Else
            ' Control alone with any function key reaches this Select, and none of the cases
            ' triggers an action.
            Select Case intKeyCode
                Case System.Windows.Forms.Keys.F11
                    'イベント無し
                Case System.Windows.Forms.Keys.F12
                    'イベント無し
                Case System.Windows.Forms.Keys.F1
                    'イベント無し
                Case System.Windows.Forms.Keys.F2
                    'イベント無し
                Case System.Windows.Forms.Keys.F3
                    'イベント無し
                Case System.Windows.Forms.Keys.F4
                    'イベント無し
                Case System.Windows.Forms.Keys.F5
                    'イベント無し
                Case System.Windows.Forms.Keys.F6
                    'イベント無し
                Case System.Windows.Forms.Keys.F7
                    'イベント無し
                Case System.Windows.Forms.Keys.F8
                    'イベント無し
                Case System.Windows.Forms.Keys.F9
                    'イベント無し
                Case System.Windows.Forms.Keys.F10
                    'イベント無し
            End Select
        End If


    End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'頭初処理
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub SelectFile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		'*******************************************************
		'処理内容  :
		'*******************************************************

		'処理モードの設定
		ObjIntJobMode = PubIntControl1

		' Only mode 0 or 1 sets up the captions and the destination folder. Any other value leaves
		' the designer defaults in place.
		Select Case ObjIntJobMode
			'自賠責プログラムファイル
			Case 0
				Me.Text = "自賠責データ　新データ選択"
				CmdBtn1.Text = "F1:取得元ファイル選択"
				lblSourceInfo.Text = "取得元ファイル"
				lblDestinationDir.Text = PubStrCurrentPath
			    '郵便番号辞書ファイルフォルダ
			    Case 1
			        Me.Text = "郵便番号辞書データ　新データのフォルダ選択"
			        CmdBtn1.Text = "F1:取得元データのフォルダ選択"
			        lblSourceInfo.Text = "取得元フォルダ"
			        ObjIntPnCnt = 0
			        ' ReDim to index 0 gives both tables one element, so a later ReDim Preserve
			        ' always has an existing array to extend.
			        ReDim ObjStrPnFileTbl(ObjIntPnCnt)
			        ReDim ObjStrPnFileDate(ObjIntPnCnt)
			        lblDestinationDir.Text = PubStrPostNoPath
			    Case Else
		End Select
        lblDateInfo.Text = ""
        ' Without KeyPreview, key presses would go to the focused button, and the form's KeyDown
        ' would not see the function keys.
        Me.KeyPreview = True

		' The size is read at the end of Load, so the layout as first shown becomes the smallest
		' size Resize allows.
		ObjIntMinWidth = Me.Width
		ObjIntMinHeight = Me.Height

		lblSourceFile.Text = ""

        CmdBtn2.Text = "F5:更新開始"
		CmdBtn3.Text = "F12:中止"

	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'終了処理
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub SelectFile_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		'*******************************************************
		'処理内容  :
		'*******************************************************

		Me.Dispose()

	End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''
    'リサイズ時の処理
    ''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub f_SelectFile_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

		'*******************************************************
		'処理内容  :
		'*******************************************************

		On Error Resume Next

		' Errors are ignored while the size is set, for example when the form is minimized, and
		' error handling is restored afterwards.
		If Me.Width < ObjIntMinWidth Then
			Me.Width = ObjIntMinWidth
		End If

		If Me.Height < ObjIntMinHeight Then
			Me.Height = ObjIntMinHeight
		End If

		On Error GoTo 0

	End Sub

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'F10キー制御
	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Sub S_CmdF10KeyRun()

		'*******************************************************
		'処理内容  :
		'*******************************************************

	End Sub

	''' <summary>
	''' ファンクションキーとそれに関連付けられたイベントのセットを処理します。
	''' </summary>
	''' <param name="msg"></param>
	''' <param name="keyData"></param>
	''' <returns></returns>
	Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

		' Only plain F10 matches here. Shift+F10 or Ctrl+F10 has modifier bits in keyData and goes
		' to the base class.
		Select Case keyData
			'F10キー
			Case Keys.F10
				S_CmdF10KeyRun()
				' Returning True marks the key as handled, so F10 never reaches KeyDown and the
				' default menu activation does not happen.
				Return True
			Case Else
				'上記以外
				Return MyBase.ProcessCmdKey(msg, keyData)
		End Select
	End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'フォルダー内のファイルチェック処理
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Private Function P_CheckSelectedDir(ByVal InStrDir As String) As Boolean

		'*******************************************************
		'処理内容  :
		'*******************************************************

		'戻り値 True:正常 False:異常

        Dim BlnRet As Boolean
        Dim InChk_i As Integer
        Dim StrCheckFile As String
        Dim StrTmp As String
        Dim StrTmpF As String
        Dim StrTmpMsg As String

        BlnRet = False

        ' Both tables and the count are reset on each call, so choosing another folder replaces
        ' the earlier scan instead of adding to it.
        ObjIntPnCnt = 0
        ReDim ObjStrPnFileTbl(ObjIntPnCnt)
        ReDim ObjStrPnFileDate(ObjIntPnCnt)

        For InChk_i = 0 To ObjCnPnFileMax
            StrCheckFile = InStrDir & ObjCnPnFileHead & P_NumFormatVB(InChk_i, "00") & ObjCnPnFileExMark
            ' Dir without attributes finds only normal files, so a second call with vbHidden is
            ' needed to count hidden files too.
            If Dir(StrCheckFile) = "" And Dir(StrCheckFile, vbHidden) = "" Then
                'ファイルなし
            Else
                'ファイルあり
                ObjIntPnCnt = ObjIntPnCnt + 1
                ' The tables grow by one slot for each file found, keeping the count equal to the
                ' highest index.
                ReDim Preserve ObjStrPnFileTbl(ObjIntPnCnt)
                ReDim Preserve ObjStrPnFileDate(ObjIntPnCnt)
                ObjStrPnFileTbl(ObjIntPnCnt) = StrCheckFile
                ObjStrPnFileDate(ObjIntPnCnt) = P_GetFileDateTime(StrCheckFile, 1, 1)
                ' Only the first hit, which has the lowest PN number, sets the date shown on the
                ' label.
                If ObjIntPnCnt = 1 Then
                    'ラベル表示用作成日時保存
                    lblDateInfo.Text = "作成日：" & P_GetFileDateTime(StrCheckFile, 1, 2)
                End If
            End If
        Next InChk_i


        ' An empty folder only triggers a message here. The function still returns True, so the
        ' caller shows the folder, and the execute button stops at its zero-count check.
        If ObjIntPnCnt = 0 Then
            StrTmpMsg = "選択したフォルダにはバージョンアップ対象ファイルがありません。"
            StrTmpF = "S"
            S_MsgBox(StrTmpMsg, StrTmpF, 1)
        End If

        ' BlnRet is set to True on every path through the function.
        BlnRet = True

        Return BlnRet
    End Function

End Class
