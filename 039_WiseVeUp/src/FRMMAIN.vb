' Runs a version-up dialog that compares installed program and data files with copies in a folder
' the user picks, and copies over the newer ones. On load it reads a product number from the
' command line, picks the list file of target names, loads that list with P_ReadTargetFile and
' records each installed file's version with S_GetVersionCurrent. Choosing a folder runs
' P_CheckSelectedDir, which reads the candidate versions into parallel 1-based arrays and flags
' the files to copy. The start button then copies the flagged files through P_VerUpFileCopy.
' Closing the form launches the product's main executable from the program folder when that file
' is present.
Option Strict Off
Option Explicit On

Imports WiseVeUp.MjComFileCtrl
Imports WiseVeUp.MjComFunc
Imports WiseVeUp.ComMjMsgBox
Imports WiseVeUp.ComMjOLE
Imports WiseVeUp.MjComStringProc
Imports WiseVeUp.MjComTranslator
Imports WiseVeUp.ComMjVariable


Public Class frmMain
    ''' <summary>
    ''' Name of the list file of target files, chosen in frmMain_Load from the product number and
    ''' looked up in the program folder.
    ''' </summary>
    Private ObjStrVersionUpListFile As String
    ''' <summary>
    ''' Program folder with a trailing backslash, so file names can be appended directly and
    ''' compared with ObjStrDir.
    ''' </summary>
    Private ObjCurrentPath As String
    Private ObjStrDir As String
    ''' <summary>
    ''' Target file names read from the list file, stored from index 1 to ObjIntTargetFileCnt; index
    ''' 0 is never filled.
    ''' </summary>
    Private ObjStrTargetFileTbl As String()
    Private ObjIntTargetFileCnt As Integer
    ''' <summary>
    ''' Installed version parts per target file, filled by S_GetVersionCurrent as three-digit
    ''' formatted strings and indexed the same way as ObjStrTargetFileTbl.
    ''' </summary>
    Private ObjStrVerMajor As String()
    Private ObjStrVerMinor As String()
    Private ObjStrVerBuild As String()
    Private ObjStrVerRevision As String()
    ''' <summary>
    ''' Version parts of the candidate files in the selected folder, filled by P_CheckSelectedDir; a
    ''' missing candidate keeps all four parts at "000".
    ''' </summary>
    Private ObjStrVerMajorNew As String()
    Private ObjStrVerMinorNew As String()
    Private ObjStrVerBuildNew As String()
    Private ObjStrVerRevisionNew As String()
    ''' <summary>
    ''' True for each target whose candidate is newer than the installed copy; Button_Click copies
    ''' only these entries.
    ''' </summary>
    Private ObjBlnGoFile As Boolean()
    ''' <summary>
    ''' Number of flagged targets after the last folder check; kept at zero until a folder is
    ''' scanned, which makes the start button refuse to run.
    ''' </summary>
    Private ObjIintUpdateCnt As Integer
    ''' <summary>
    ''' Full destination paths of the installed files; ObjStrFileNameNew holds the matching source
    ''' paths, or an empty string when the candidate is missing.
    ''' </summary>
    Private ObjStrFileName As String()
    Private ObjStrFileNameNew As String()
    ''' <summary>
    ''' Whether each of the two data databases already exists in the data folder;
    ''' S_GetVersionCurrent sets these before P_CheckSelectedDir reads them to decide whether the
    ''' database is copied.
    ''' </summary>
    Private ObjBlnPrtDataUmu As Boolean
    Private ObjBlnZdataLogUmu As Boolean

    ''' <summary>
    ''' The companion executable is chosen from the same product number that frmMain_Load parsed;
    ''' number 4 maps to a different executable than the list-file choice in frmMain_Load.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim WorkStrOtherExeName As String
        Select Case (PubIntProductOfKind)
            Case 1
                WorkStrOtherExeName = "CarPrint8.exe"
            Case 2
                WorkStrOtherExeName = "NORRIDOR.exe"
            Case 4
                WorkStrOtherExeName = "CarPrint8DB.exe"
            Case Else
                WorkStrOtherExeName = ""
        End Select
        If WorkStrOtherExeName <> "" Then
            ' Dir returns an empty string when the file is absent, so nothing is started if the
            ' product executable is not beside this program.
            If Dir(ObjCurrentPath & WorkStrOtherExeName) <> "" Then
                Call S_OtherExeStartOnly(ObjCurrentPath & WorkStrOtherExeName, "")
            End If
        End If
        Dispose()
    End Sub

    ''' <summary>
    ''' Order matters here: the product number must be parsed first, because it selects the list
    ''' file; the list must be read before S_GetVersionCurrent, which sizes its arrays from
    ''' ObjIntTargetFileCnt.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ObjVer As System.Diagnostics.FileVersionInfo
        Dim ObjProgVerMajor, ObjProgVerMinor, ObjProgVerBuild, ObjProgVerRevision As String
        Dim WorkStrParam As String
        Dim WorkStrProductNm As String

        WorkStrParam = P_GetCommandLine

        ' Appending a space before Trim$ turns a Nothing value into an empty string, so a missing
        ' argument fails IsNumeric instead of throwing.
        If IsNumeric(Trim$(WorkStrParam & Space(1))) Then
            ' Int truncates toward negative infinity, so an argument such as 1.7 is treated as
            ' product 1.
            PubIntProductOfKind = Int(Trim$(WorkStrParam & Space(1)))
            Select Case (PubIntProductOfKind)
                Case 1
                    ObjStrVersionUpListFile = "CarPrnVU.dat"
                    WorkStrProductNm = "カープリント８"
                Case 4
                    ObjStrVersionUpListFile = "CP8DB_VU.dat"
                    WorkStrProductNm = "カープリント８データベース"
                Case 2
                    ObjStrVersionUpListFile = "HHKDB_VU.dat"
                    WorkStrProductNm = "汎用販売管理システム"
                Case Else
                    ' A number outside 1, 2 and 4 closes the form; FormClosed then finds no
                    ' executable for that number and starts nothing.
                    Call S_MsgBox("引数エラー 2", "S", 1)
                    Me.Close()
                    Exit Sub
            End Select

        Else
            Call S_MsgBox("引数エラー 1", "S", 1)
            Me.Close()
            Exit Sub
        End If

        ' The trailing backslash is added once here so later concatenations such as ObjCurrentPath
        ' & file name form valid paths.
        ObjCurrentPath = My.Application.Info.DirectoryPath
        If Microsoft.VisualBasic.Right(ObjCurrentPath, 1) <> "\" Then
            ObjCurrentPath = ObjCurrentPath & "\"
        End If

        ' Runs before the version scan, which reads PubStrDataPath to locate the two data
        ' databases.
        Call S_InitializeGlobal()

        'プロダクトバージョンの取得
        ObjVer = System.Diagnostics.FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe")
        ' Each FileVersionInfo part is an Integer assigned to a String, so the title shows the
        ' plain numbers joined with dots.
        ObjProgVerMajor = ObjVer.FileMajorPart
        ObjProgVerMinor = ObjVer.FileMinorPart
        ObjProgVerBuild = ObjVer.FileBuildPart
        ObjProgVerRevision = ObjVer.FilePrivatePart

        Me.Text = My.Application.Info.Title & " " & WorkStrProductNm & " バージョンアッププログラム (Ver." & ObjProgVerMajor & "." & ObjProgVerMinor & "." & ObjProgVerBuild & "." & ObjProgVerRevision & ")"

        lblInfo.Text = "バージョンアップ手順" & vbCrLf & vbCrLf
        lblInfo.Text = lblInfo.Text & "(1)バージョンアップファイルのあるフォルダを指定します。" & vbCrLf
        lblInfo.Text = lblInfo.Text & "   (※バージョンアップファイルは事前にダウンロード、解凍しておいて下さい)" & vbCrLf
        lblInfo.Text = lblInfo.Text & "(2)バージョンアップを開始します。" & vbCrLf
        lblInfo.Text = lblInfo.Text & "(3)" & PubStrSeihinNmJ1 & "を起動します。"

        ' P_ReadTargetFile returns False only when the list file is missing; an empty list falls
        ' back to defaults and loading continues.
        If P_ReadTargetFile() = False Then
            Call S_MsgBox("処理を中止します。", "S", 1)
            Me.Close()
            Exit Sub
        End If
        Call S_GetVersionCurrent()

        ' Clears any selected folder so the start button is blocked until the user picks one.
        ObjStrDir = ""
        lblSelectefDir.Text = ObjStrDir
        ObjIintUpdateCnt = 0
    End Sub

    ''' <summary>
    ''' One handler serves all three buttons and branches on the sender's Name: Button1 picks and
    ''' scans a folder, Button2 copies the flagged files, Button3 asks for confirmation and closes.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim WorkStrButtonNm As String

        WorkStrButtonNm = CType(sender, Button).Name
        If WorkStrButtonNm = Button1.Name Then
            Dim dlg As New System.Windows.Forms.FolderBrowserDialog()
            '初期表示するフォルダを指定
            dlg.SelectedPath = "c:\"
            '新しいフォルダーの作成ボタンは表示しない
            dlg.ShowNewFolderButton = False
            'ダイアログのタイトルを指定する
            dlg.Description = "バージョンアップファイルのあるフォルダを選択して下さい。"
            'ダイアログを表示する
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ObjStrDir = ""
                lblSelectefDir.Text = ""
                ObjStrDir = dlg.SelectedPath
                'select last "\" if not add
                If Microsoft.VisualBasic.Right(ObjStrDir, 1) <> "\" Then
                    ObjStrDir = ObjStrDir & "\"
                End If

                ' Copying from the program folder onto itself would copy each file onto itself, so
                ' that folder is rejected before any scan.
                If ObjStrDir = ObjCurrentPath Then
                    Call S_MsgBox("選択したフォルダは現在使用しているプログラムのフォルダです。" & vbCrLf & "選択したフォルダ：" & ObjStrDir, "S", 1)
                    Exit Sub
                End If

                ' The form is disabled with a wait cursor while the scan reads versions and may
                ' open a database.
                Me.Enabled = False
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                ' P_CheckSelectedDir returns True on every path, so the label is always updated
                ' after a scan; a scan that finds nothing is reported inside the function.
                If P_CheckSelectedDir(ObjStrDir) = False Then

                Else
                    lblSelectefDir.Text = "選択フォルダ：" & ObjStrDir
                End If

                Me.Enabled = True
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
        ElseIf WorkStrButtonNm = Button2.Name Then
            ' An empty candidate text box means no folder was scanned, or the scan found no target
            ' file.
            If Trim$(txtInfoNew.Text & Space(1)) = "" Then
                Call S_MsgBox("バージョンアップファイルのあるフォルダを選択して下さい。", "S", 1)
                Exit Sub
            End If
            If ObjIintUpdateCnt = 0 Then
                Call S_MsgBox("選択したフォルダにバージョンアップ対象ファイルはありません。", "S", 1)
                Exit Sub
            End If

            Dim WorkBlnError As Boolean
            Dim WorkIntOkCnt As Integer
            Dim WorkStrErrMsg As String
            Dim ii As Integer

            WorkBlnError = False
            WorkIntOkCnt = 0
            WorkStrErrMsg = ""
            ' Each flagged file is copied even after an earlier failure, so one locked file does
            ' not stop the others; failures are gathered into one message.
            For ii = 1 To ObjIntTargetFileCnt
                If ObjBlnGoFile(ii) = True Then
                    If P_VerUpFileCopy(ObjStrFileNameNew(ii), ObjStrFileName(ii)) = False Then
                        WorkStrErrMsg = WorkStrErrMsg & ObjStrFileNameNew(ii) & " ファイルのバージョンアップに失敗しました。" & vbCrLf
                        WorkBlnError = True
                    Else
                        WorkIntOkCnt = WorkIntOkCnt + 1
                    End If
                End If
            Next ii

            ' On any failure the form stays open so the user can close the programs holding the
            ' files and press the button again. On full success the form closes, which in turn
            ' starts the product executable through FormClosed.
            If WorkBlnError = True Then
                WorkStrErrMsg = WorkStrErrMsg & "バージョンアップ対象のファイルが使用されている可能性があります。"
                Call S_MsgBox(WorkStrErrMsg, "S", 1)
            Else
                Call S_MsgBox("バージョンアップが終了しました。" & vbCrLf & vbCrLf & WorkIntOkCnt & "本のファイルをバージョンアップしました。" & vbCrLf & vbCrLf & "バージョンアッププログラムを終了します。", "I", 1)
                Me.Close()
                Exit Sub
            End If
        ElseIf WorkStrButtonNm = Button3.Name Then
            If P_MsgYorN("中止・終了して宜しいですか？", 1, 1) = True Then
                Me.Close()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the installed path for each target and reads its version through a path chosen by
    ''' file type. The four Pub version globals are copied into the per-file arrays after the
    ''' branch, so each branch must leave them holding this file's version. The mdb branches set
    ''' them here; the other branches rely on what the helper calls leave in them.
    ''' </summary>
    Private Sub S_GetVersionCurrent()
        Dim WorkStrTemp As String
        Dim ii As Integer
        Dim WorkStrExtMark As String
        Dim WorkStrFileName As String
        Dim WorkStrDayTime As String

        txtInfoNow.Text = ""

        ' ReDim to the count gives indexes 0 to the count; the loops use 1 to the count, matching
        ' ObjStrTargetFileTbl.
        ReDim ObjStrVerMajor(ObjIntTargetFileCnt)
        ReDim ObjStrVerMinor(ObjIntTargetFileCnt)
        ReDim ObjStrVerBuild(ObjIntTargetFileCnt)
        ReDim ObjStrVerRevision(ObjIntTargetFileCnt)
        ReDim ObjStrFileName(ObjIntTargetFileCnt)

        For ii = 1 To ObjIntTargetFileCnt
            ' Names are compared in upper case so the list file may spell them in any case.
            WorkStrTemp = StrConv(ObjStrTargetFileTbl(ii), VbStrConv.Uppercase)
            'PrtData.mdb,ZdataLog.mdb は、データフォルダ
            If WorkStrTemp = StrConv("PrtData.mdb", VbStrConv.Uppercase) Then
                ObjStrFileName(ii) = PubStrDataPath & ObjStrTargetFileTbl(ii)
            ElseIf WorkStrTemp = StrConv("ZdataLog.mdb", VbStrConv.Uppercase) Then
                ObjStrFileName(ii) = PubStrDataPath & ObjStrTargetFileTbl(ii)
            Else
                ObjStrFileName(ii) = ObjCurrentPath & ObjStrTargetFileTbl(ii)
            End If
        Next ii

        For ii = 1 To ObjIntTargetFileCnt
            ' This one DLL is reported by its file date instead of its file version, unlike the
            ' other DLLs in the next branch.
            If StrConv(P_GetFileName(ObjStrFileName(ii)), VbStrConv.Uppercase) = StrConv("CP8EVRON.DLL", VbStrConv.Uppercase) Then
                WorkStrDayTime = P_GetFileDateTime(ObjStrFileName(ii), 1, 0)
                txtInfoNow.Text = txtInfoNow.Text & ObjStrFileName(ii) & "  =  Ver." & WorkStrDayTime & vbCrLf & vbCrLf
            Else
                WorkStrExtMark = StrConv(P_GetFileExtMark(ObjStrFileName(ii)), VbStrConv.Uppercase)
                If WorkStrExtMark = "EXE" OrElse WorkStrExtMark = "DLL" Then
                    txtInfoNow.Text = txtInfoNow.Text & ObjStrFileName(ii) & "  =  Ver." & P_GetFileVersion(ObjStrFileName(ii)) & vbCrLf & vbCrLf
                ElseIf WorkStrExtMark = "MDB" Then
                    WorkStrFileName = StrConv(P_GetFileName(ObjStrFileName(ii)), VbStrConv.Uppercase)
                    If WorkStrFileName = StrConv("TempDat1.mdb", VbStrConv.Uppercase) Then
                        WorkStrDayTime = P_GetTransTmpDataBaseVersion1()
                        ' The label shown comes from PubStrTmpSourceName rather than the target
                        ' path.
                        txtInfoNow.Text = txtInfoNow.Text & PubStrTmpSourceName & "  =  Ver." & WorkStrDayTime & vbCrLf & vbCrLf
                        ' A valid date is turned into the major part with P_DateFormat2; anything
                        ' else gives major 0, so any dated candidate compares higher.
                        If IsDate(WorkStrDayTime & "") Then
                            PubStrVerMajor = P_DateFormat2(WorkStrDayTime, 201)
                        Else
                            PubStrVerMajor = "0"
                        End If
                        PubStrVerMinor = "0"
                        PubStrVerBuild = "0"
                        PubStrVerRevision = "0"
                    ElseIf WorkStrFileName = StrConv("PrtData.mdb", VbStrConv.Uppercase) Then
                        ' An existing data database gets major 999999, which no candidate can
                        ' exceed: P_CheckSelectedDir gives the candidate major 0 in that case, and
                        ' an all-zero candidate is never copied. A missing one gets major 0, so
                        ' the candidate's major 9 makes it a copy target.
                        If Dir(PubStrDataPath & "PrtData.mdb") <> "" Then
                            ObjBlnPrtDataUmu = True
                            txtInfoNow.Text = txtInfoNow.Text & PubStrDataPath & "PrtData.mdb  =  有り（バージョンアップ対象外)" & vbCrLf & vbCrLf
                            PubStrVerMajor = "999999"
                        Else
                            ObjBlnPrtDataUmu = False
                            txtInfoNow.Text = txtInfoNow.Text & PubStrDataPath & "PrtData.mdb  =  無し（バージョンアップ対象)" & vbCrLf & vbCrLf
                            PubStrVerMajor = "0"
                        End If
                        PubStrVerMinor = "0"
                        PubStrVerBuild = "0"
                        PubStrVerRevision = "0"
                    ElseIf WorkStrFileName = StrConv("ZdataLog.mdb", VbStrConv.Uppercase) Then
                        If Dir(PubStrDataPath & "ZdataLog.mdb") <> "" Then
                            ObjBlnZdataLogUmu = True
                            txtInfoNow.Text = txtInfoNow.Text & PubStrDataPath & "ZdataLog.mdb  =  有り（バージョンアップ対象外)" & vbCrLf & vbCrLf
                            PubStrVerMajor = "999999"
                        Else
                            ObjBlnZdataLogUmu = False
                            txtInfoNow.Text = txtInfoNow.Text & PubStrDataPath & "ZdataLog.mdb  =  無し（バージョンアップ対象)" & vbCrLf & vbCrLf
                            PubStrVerMajor = "0"
                        End If
                        PubStrVerMinor = "0"
                        PubStrVerBuild = "0"
                        PubStrVerRevision = "0"
                    End If
                Else
                    WorkStrDayTime = P_GetFileDateTime(ObjStrFileName(ii), 1, 0)
                    txtInfoNow.Text = txtInfoNow.Text & ObjStrFileName(ii) & "  =  Ver." & WorkStrDayTime & vbCrLf & vbCrLf
                End If
            End If
            ObjStrVerMajor(ii) = PubStrVerMajor & ""
            ObjStrVerMinor(ii) = PubStrVerMinor & ""
            ObjStrVerBuild(ii) = PubStrVerBuild & ""
            ObjStrVerRevision(ii) = PubStrVerRevision & ""

            ' Each part becomes a zero-padded string with the 000 pattern so that the four parts
            ' can be joined and compared as one string; a non-numeric part becomes 000.
            If IsNumeric(Trim$(ObjStrVerMajor(ii) & Space(1))) = False Then
                ObjStrVerMajor(ii) = "000"
            Else
                ObjStrVerMajor(ii) = P_NumFormatVB(ObjStrVerMajor(ii), "000")
            End If
            If IsNumeric(Trim$(ObjStrVerMinor(ii) & Space(1))) = False Then
                ObjStrVerMinor(ii) = "000"
            Else
                ObjStrVerMinor(ii) = P_NumFormatVB(ObjStrVerMinor(ii), "000")
            End If
            If IsNumeric(Trim$(ObjStrVerBuild(ii) & Space(1))) = False Then
                ObjStrVerBuild(ii) = "000"
            Else
                ObjStrVerBuild(ii) = P_NumFormatVB(ObjStrVerBuild(ii), "000")
            End If
            If IsNumeric(Trim$(ObjStrVerRevision(ii) & Space(1))) = False Then
                ObjStrVerRevision(ii) = "000"
            Else
                ObjStrVerRevision(ii) = P_NumFormatVB(ObjStrVerRevision(ii), "000")
            End If
        Next ii
    End Sub

    ''' <summary>
    ''' Reads the version of each candidate file in InStrDir into the New arrays and marks which
    ''' candidates are newer than the installed copies. It writes a status line per found file and
    ''' sets ObjIintUpdateCnt for the start button. It depends on S_GetVersionCurrent having filled
    ''' the installed arrays and the two database flags.
    ''' </summary>
    Private Function P_CheckSelectedDir(ByVal InStrDir As String) As Boolean
        Dim WorkBlnRtn As Boolean
        Dim WorkStrTemp As String
        Dim WorkStrExtMark As String
        Dim WorkStrDayTime As String
        Dim ii As Integer
        Dim WorkFileExistFlg As Boolean

        P_CheckSelectedDir = False

        txtInfoNew.Text = ""

        ' All candidate arrays are rebuilt on every scan, so flags from a previously chosen folder
        ' do not carry over.
        ReDim ObjStrVerMajorNew(ObjIntTargetFileCnt)
        ReDim ObjStrVerMinorNew(ObjIntTargetFileCnt)
        ReDim ObjStrVerBuildNew(ObjIntTargetFileCnt)
        ReDim ObjStrVerRevisionNew(ObjIntTargetFileCnt)
        ReDim ObjBlnGoFile(ObjIntTargetFileCnt)
        ReDim ObjStrFileNameNew(ObjIntTargetFileCnt)

        For ii = 1 To ObjIntTargetFileCnt
            ObjStrFileNameNew(ii) = InStrDir & ObjStrTargetFileTbl(ii)
        Next ii

        For ii = 1 To ObjIntTargetFileCnt
            ObjStrVerMajorNew(ii) = "000"
            ObjStrVerMinorNew(ii) = "000"
            ObjStrVerBuildNew(ii) = "000"
            ObjStrVerRevisionNew(ii) = "000"
            WorkFileExistFlg = False

            ' Dir without attributes skips hidden files, so a second lookup with the Hidden
            ' attribute is needed before a candidate counts as missing.
            If Dir(ObjStrFileNameNew(ii)) = "" Then
                If Dir(ObjStrFileNameNew(ii), FileAttribute.Hidden) = "" Then
                Else
                    WorkFileExistFlg = True
                End If
            Else
                WorkFileExistFlg = True
            End If

            If WorkFileExistFlg = True Then
                WorkStrExtMark = StrConv(P_GetFileExtMark(ObjStrFileNameNew(ii)), VbStrConv.Uppercase)
                If WorkStrExtMark = "EXE" OrElse WorkStrExtMark = "DLL" Then
                    txtInfoNew.Text = txtInfoNew.Text & ObjStrFileNameNew(ii) & "  =  Ver." & P_GetFileVersion(ObjStrFileNameNew(ii))
                ElseIf WorkStrExtMark = "MDB" Then
                    ' The type test uses the installed path's file name; both paths end in the
                    ' same target name, so the result matches the candidate's name.
                    WorkStrTemp = StrConv(P_GetFileName(ObjStrFileName(ii)), VbStrConv.Uppercase)
                    If WorkStrTemp = StrConv("TempDat1.mdb", VbStrConv.Uppercase) Then
                        ' The candidate temporary database is opened directly to read its stored
                        ' version date.
                        WorkStrDayTime = P_ObjGetTransTmpDataBaseVersion(ObjStrFileNameNew(ii))
                        txtInfoNew.Text = txtInfoNew.Text & ObjStrFileNameNew(ii) & "  =  Ver." & WorkStrDayTime
                        If IsDate(WorkStrDayTime & "") Then
                            PubStrVerMajor = P_DateFormat2(WorkStrDayTime, 201)
                        Else
                            PubStrVerMajor = "0"
                        End If
                        PubStrVerMinor = "0"
                        PubStrVerBuild = "0"
                        PubStrVerRevision = "0"
                    ElseIf WorkStrTemp = StrConv("PrtData.mdb", VbStrConv.Uppercase) Then
                        txtInfoNew.Text = txtInfoNew.Text & ObjStrFileNameNew(ii)
                        ' The candidate's major part is the reverse of the installed flag: 0 when
                        ' the installed database exists, so it is left untouched, and 9 when it is
                        ' absent, so it is copied in.
                        If ObjBlnPrtDataUmu = True Then
                            PubStrVerMajor = "0"
                        Else
                            PubStrVerMajor = "9"
                        End If
                        PubStrVerMinor = "0"
                        PubStrVerBuild = "0"
                        PubStrVerRevision = "0"
                    ElseIf WorkStrTemp = StrConv("ZdataLog.mdb", VbStrConv.Uppercase) Then
                        txtInfoNew.Text = txtInfoNew.Text & ObjStrFileNameNew(ii)
                        If ObjBlnZdataLogUmu = True Then
                            PubStrVerMajor = "0"
                        Else
                            PubStrVerMajor = "9"
                        End If
                        PubStrVerMinor = "0"
                        PubStrVerBuild = "0"
                        PubStrVerRevision = "0"
                    End If
                Else
                    WorkStrDayTime = P_GetFileDateTime(ObjStrFileNameNew(ii), 1, 0)
                    txtInfoNew.Text = txtInfoNew.Text & ObjStrFileNameNew(ii) & "  =  Ver." & WorkStrDayTime
                End If
                ObjStrVerMajorNew(ii) = PubStrVerMajor & ""
                ObjStrVerMinorNew(ii) = PubStrVerMinor & ""
                ObjStrVerBuildNew(ii) = PubStrVerBuild & ""
                ObjStrVerRevisionNew(ii) = PubStrVerRevision & ""
            Else
                ' Clearing the path keeps a missing candidate out of the status text at the status
                ' step below; its parts stay at 000, so it is never flagged.
                ObjStrFileNameNew(ii) = ""
            End If

            If IsNumeric(Trim$(ObjStrVerMajorNew(ii) & Space(1))) = False Then
                ObjStrVerMajorNew(ii) = "000"
            Else
                ObjStrVerMajorNew(ii) = P_NumFormatVB(ObjStrVerMajorNew(ii), "000")
            End If
            If IsNumeric(Trim$(ObjStrVerMinorNew(ii) & Space(1))) = False Then
                ObjStrVerMinorNew(ii) = "000"
            Else
                ObjStrVerMinorNew(ii) = P_NumFormatVB(ObjStrVerMinorNew(ii), "000")
            End If
            If IsNumeric(Trim$(ObjStrVerBuildNew(ii) & Space(1))) = False Then
                ObjStrVerBuildNew(ii) = "000"
            Else
                ObjStrVerBuildNew(ii) = P_NumFormatVB(ObjStrVerBuildNew(ii), "000")
            End If
            If IsNumeric(Trim$(ObjStrVerRevisionNew(ii) & Space(1))) = False Then
                ObjStrVerRevisionNew(ii) = "000"
            Else
                ObjStrVerRevisionNew(ii) = P_NumFormatVB(ObjStrVerRevisionNew(ii), "000")
            End If

            ObjBlnGoFile(ii) = False
            ' An all-zero candidate version means no usable version was found, so it is never a
            ' copy target. Otherwise the joined strings are compared; for example 001002010000 is
            ' greater than 001002003004, so the file is flagged.
            If CDbl(ObjStrVerMajorNew(ii) & ObjStrVerMinorNew(ii) & ObjStrVerBuildNew(ii) & ObjStrVerRevisionNew(ii)) <> 0 Then
                ' The string comparison is correct only while both sides have the same width; each
                ' part is padded to at least three digits, so parts above 999 make the strings
                ' longer.
                If ObjStrVerMajorNew(ii) & ObjStrVerMinorNew(ii) & ObjStrVerBuildNew(ii) & ObjStrVerRevisionNew(ii) > ObjStrVerMajor(ii) & ObjStrVerMinor(ii) & ObjStrVerBuild(ii) & ObjStrVerRevision(ii) Then
                    ObjBlnGoFile(ii) = True
                End If
            End If

            If Trim$(ObjStrFileNameNew(ii) & Space(1)) <> "" Then
                If ObjBlnGoFile(ii) Then
                    txtInfoNew.Text = txtInfoNew.Text & Space(5) & "(更新対象)" & vbCrLf & vbCrLf
                Else
                    txtInfoNew.Text = txtInfoNew.Text & Space(5) & "(更新対象外)" & vbCrLf & vbCrLf
                End If
            End If

        Next ii

        ' An empty text box here means no target file was found at all in the folder.
        If Trim$(txtInfoNew.Text & Space(1)) = "" Then
            Call S_MsgBox("選択したフォルダにはバージョンアップ対象ファイルがありません。", "S", 1)
        Else
            ' The flags are recomputed with the same rule as above, this time counting them into
            ' ObjIintUpdateCnt for the start button.
            ObjIintUpdateCnt = 0
            For ii = 1 To ObjIntTargetFileCnt
                ObjBlnGoFile(ii) = False
                If CDbl(ObjStrVerMajorNew(ii) & ObjStrVerMinorNew(ii) & ObjStrVerBuildNew(ii) & ObjStrVerRevisionNew(ii)) <> 0 Then
                    If ObjStrVerMajorNew(ii) & ObjStrVerMinorNew(ii) & ObjStrVerBuildNew(ii) & ObjStrVerRevisionNew(ii) > ObjStrVerMajor(ii) & ObjStrVerMinor(ii) & ObjStrVerBuild(ii) & ObjStrVerRevision(ii) Then
                        ObjBlnGoFile(ii) = True
                    End If
                End If
                If ObjBlnGoFile(ii) = True Then
                    ObjIintUpdateCnt = ObjIintUpdateCnt + 1
                End If
            Next ii
            If ObjIintUpdateCnt = 0 Then
                Call S_MsgBox("選択したフォルダにはバージョンアップ対象ファイルがありません。", "S", 1)
            End If
        End If

        WorkBlnRtn = True

        P_CheckSelectedDir = WorkBlnRtn
    End Function

    ''' <summary>
    ''' Copies one candidate over its installed file, first renaming an existing destination to a
    ''' backup name in the same folder. It returns True only when the final copy succeeds; a missing
    ''' source returns False at once.
    ''' </summary>
    Private Function P_VerUpFileCopy(ByVal InStrSourceFile As String, ByVal OutStrDestinationFile As String) As Boolean
        Dim WorkStrFileNm As String
        Dim WorkStrPath As String
        Dim WorkBlnExist As Boolean

        P_VerUpFileCopy = False

        WorkStrFileNm = ""
        WorkStrPath = ""

        If Dir(InStrSourceFile) = "" Then
            ' The hidden-attribute lookup lets a hidden source file pass the existence check.
            If Dir(InStrSourceFile, FileAttribute.Hidden) = "" Then
                Exit Function
            Else
            End If
        End If

        WorkBlnExist = False
        If Dir(OutStrDestinationFile) = "" Then
            If Dir(OutStrDestinationFile, FileAttribute.Hidden) = "" Then
            Else
                WorkBlnExist = True
            End If
        Else
            WorkBlnExist = True
        End If

        If WorkBlnExist = True Then
            If P_GetPathFileName(OutStrDestinationFile, WorkStrPath, WorkStrFileNm) = False Then
                Call S_MsgBox("P_VerUpFileCopy ERR", "S", 1)
                Exit Function
            Else
                ' The backup name is the destination's file name prefixed with the value from
                ' P_GetDayOfNow.
                WorkStrFileNm = P_GetDayOfNow(100) & WorkStrFileNm
                ' The rename is skipped when a backup of that name already exists, which keeps the
                ' earlier backup; the copy below then overwrites the destination directly.
                If System.IO.File.Exists(WorkStrPath & WorkStrFileNm) = False And System.IO.File.Exists(OutStrDestinationFile) = True Then
                    Try
                        Rename(OutStrDestinationFile, WorkStrPath & WorkStrFileNm)
                    Catch ex As Exception
                        ' A failed rename is only reported; the copy is still attempted with
                        ' overwrite enabled.
                        Call S_MsgBox("P_VerUpFileCopy 3 ERR=" & ex.Message, "I", 1)
                    End Try
                End If
            End If
        End If

        Try
            System.IO.File.Copy(InStrSourceFile, OutStrDestinationFile, True)
            P_VerUpFileCopy = True
        Catch Ex As Exception
            Call S_MsgBox("P_VerUpFileCopy 5 ERR=" & Ex.Message, "I", 1)
        End Try

    End Function

    ''' <summary>
    ''' Loads the target file names from the list file in the program folder, one name per non-blank
    ''' line with surrounding spaces removed. It returns False only when the list file is absent;
    ''' read errors are reported and leave whatever lines were read.
    ''' </summary>
    Private Function P_ReadTargetFile() As Boolean
        Dim WorkBlnRtn As Boolean
        Dim WorkStrLineData As String
        Dim ObjErr As Exception

        P_ReadTargetFile = False
        WorkBlnRtn = False

        ObjIntTargetFileCnt = 0
        ReDim ObjStrTargetFileTbl(ObjIntTargetFileCnt)

        If Dir(ObjCurrentPath & ObjStrVersionUpListFile) = "" Then
            Call S_MsgBox("環境設定ファイルがありません。" & vbCrLf & "処理を中止します。" & vbCrLf & "不足ファイル：" & ObjCurrentPath & ObjStrVersionUpListFile, "S", 1)
            Exit Function
        End If

        Try
            ' File number 1 is used for the whole read; if opening fails, EOF(1) in the next block
            ' throws and that error is reported too.
            FileOpen(1, ObjCurrentPath & ObjStrVersionUpListFile, OpenMode.Input, OpenAccess.Read)
        Catch ExError As Exception
            Call S_MsgBox(ExError.Message & " FileOpen=" & ObjCurrentPath & ObjStrVersionUpListFile, "S", 1)
        End Try
        Try
            Do Until EOF(1)
                WorkStrLineData = LineInput(1)
                If Trim$(WorkStrLineData & Space(1)) <> "" Then
                    ObjIntTargetFileCnt = ObjIntTargetFileCnt + 1
                    ReDim Preserve ObjStrTargetFileTbl(ObjIntTargetFileCnt)
                    ObjStrTargetFileTbl(ObjIntTargetFileCnt) = Trim$(WorkStrLineData)
                End If
            Loop
        Catch ObjErr
            Call S_MsgBox(ObjErr.Message & " WorkSet=" & ObjCurrentPath & ObjStrVersionUpListFile, "S", 1)
        End Try

        Try
            FileClose(1)
        Catch ExError As Exception
            Call S_MsgBox(ExError.Message & " FileClose=" & ObjCurrentPath & ObjStrVersionUpListFile, "S", 1)
        End Try

        ' An empty or unreadable list falls back to a fixed set of three program files plus the
        ' list file itself, with a warning to the user.
        If ObjIntTargetFileCnt = 0 Then
            ObjIntTargetFileCnt = 4
            ReDim ObjStrTargetFileTbl(ObjIntTargetFileCnt)
            ObjStrTargetFileTbl(1) = "CarPrint8DB.exe"
            ObjStrTargetFileTbl(2) = "CP8GETE2.dll"
            ObjStrTargetFileTbl(3) = "CP8GETNTP.dll"
            ObjStrTargetFileTbl(4) = ObjStrVersionUpListFile
            Call S_MsgBox("バージョンアップリストファイルが異常です。" & vbCrLf & "(" & ObjCurrentPath & ObjStrVersionUpListFile & ")" & vbCrLf & "初期値を設定します。", "S", 1)
        End If

        WorkBlnRtn = True

        P_ReadTargetFile = WorkBlnRtn
    End Function

    ''' <summary>
    ''' Opens the given Jet database and returns the VersionInfo value from the first row of the
    ''' [~VersionInfo] table. A fixed default date string is returned when the table has no rows or
    ''' the query fails after a successful open.
    ''' </summary>
    Private Function P_ObjGetTransTmpDataBaseVersion(ByVal InStrFIleFullName As String) As String
        Dim WorkOpenAcs As New OleDb.OleDbConnection
        Dim WorkDefaultDate As String = "2011/01/05"
        Dim WorkAryCmd(0) As OleDb.OleDbCommand
        Dim WorkAryDR(0) As OleDb.OleDbDataReader
        Dim WorkSelectData As String
        Dim WorkFromData As String
        Dim WorkWhereData As String
        Dim WorkStrSQL As String
        Dim WorkID As Integer
        Dim WorkStrCnn As String

        P_ObjGetTransTmpDataBaseVersion = WorkDefaultDate

        WorkStrCnn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & InStrFIleFullName & ";Jet OLEDB:Database Password=;"
        ' When the open fails, the result becomes an empty string, unless the query below still
        ' succeeds. The caller's IsDate test then fails and the candidate major part becomes 0.
        If P_JetMdbOpenAllArgument(WorkStrCnn, WorkOpenAcs) = False Then
            WorkDefaultDate = ""
        End If

        WorkID = 0
        WorkSelectData = "SELECT * "
        WorkFromData = "FROM [~VersionInfo] "
        WorkWhereData = ""

        WorkStrSQL = WorkSelectData & WorkFromData & WorkWhereData

        Try
            WorkAryCmd(WorkID) = New Data.OleDb.OleDbCommand(WorkStrSQL, WorkOpenAcs)
            WorkAryDR(WorkID) = WorkAryCmd(WorkID).ExecuteReader()

            WorkAryDR(WorkID).Read()               '最初のレコードを読み込む
            ' Read on an empty table returns False and HasRows is False, so the default value is
            ' kept.
            If WorkAryDR(WorkID).HasRows = True Then
                WorkDefaultDate = Trim$(WorkAryDR(WorkID)("VersionInfo").ToString & Space(1))
            End If

            WorkAryDR(WorkID).Close()
            WorkAryCmd(WorkID).Dispose()
        Catch ex As Exception
        End Try

        ' The connection is closed on every path, including after a failed query.
        Call S_JetMdbCloseAllArgument(WorkOpenAcs)

        P_ObjGetTransTmpDataBaseVersion = WorkDefaultDate

    End Function

End Class
