' Provides shared file helpers: reading a file's timestamps and version numbers, copying and
' deleting files with rollback, rotating backups into seven subfolders and restoring them, and
' guessing a text file's character encoding. The timestamp and version functions first reset the
' module-level PubStrVer fields and then fill them, so callers read those fields right after the
' call, and each call overwrites the previous values. P_FileCopy is the copy step for both backup
' and restore. The copy, backup and restore routines report most failures through S_MsgBox and
' return False or an empty string. P_GetCodeTextFile reads a whole file into bytes for GetCode,
' which applies ordered byte tests and then scores byte patterns to choose an encoding code.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Text
Module MjComFileCtrl

	'機能      :ファイルの作成日時、書換日時、アクセス日時のいずれかを取得する
	'
	'返り値    :P_GetFileDateTime  日時
	'
	'機能説明  :
	'

	Public Function P_GetFileDateTime(ByVal inStrFullFileName As String, ByVal InIntGetMode As Integer, ByVal InIntOutFormatMode As Integer) As String
		Dim Wdt As System.DateTime '日付
		Dim WstrWkStr, wstr211 As String

		WstrWkStr = ""
		' The shared version fields are reused here to hold pieces of the date, and they keep
		' these placeholder values when the file is not found.
		PubStrVerMajor = "0000"
		PubStrVerMinor = "00"
		PubStrVerBuild = "00"
		PubStrVerRevision = "000000"

		' Dir with Normal skips hidden files, so a second Dir call checks with Hidden; only when
		' both return empty does the function return an empty string.
		If Dir(inStrFullFileName, Microsoft.VisualBasic.FileAttribute.Normal) = "" Then
			If Dir(inStrFullFileName, Microsoft.VisualBasic.FileAttribute.Hidden) = "" Then
				GoTo PG_Exit
			End If
		End If

		' An InIntGetMode other than 0 to 2 leaves Wdt at its default DateTime value, which still
		' goes through the formatting below.
		Select Case InIntGetMode
			Case 0
				Wdt = System.IO.File.GetCreationTime(inStrFullFileName)
			Case 1
				Wdt = System.IO.File.GetLastWriteTime(inStrFullFileName)
			Case 2
				Wdt = System.IO.File.GetLastAccessTime(inStrFullFileName)
		End Select

		If IsDate(Wdt) Then

			' The mode-202 text is sliced by position: its first 4 characters, characters 5-6,
			' characters 7-8 and its last 6 characters fill the four shared fields, so this
			' depends on that format's fixed layout.
			wstr211 = P_DateFormat2(CStr(Wdt), 202)
			PubStrVerMajor = P_GetStringLeft(wstr211, 4)
			PubStrVerMinor = P_GetStringMid(wstr211, 5, 2)
			PubStrVerBuild = P_GetStringMid(wstr211, 7, 2)
			PubStrVerRevision = P_GetStringRight(wstr211, 6)


			' Mode 0 returns the default CStr text of the date, and modes 1 to 3 pass it through
			' P_DateFormat2 with codes 202, 0 and 201. Any other value returns an empty string,
			' but the shared fields are still filled.
			Select Case (InIntOutFormatMode)
				Case 0
					WstrWkStr = CStr(Wdt)
				Case 1
					WstrWkStr = P_DateFormat2(CStr(Wdt), 202)
				Case 2
					WstrWkStr = P_DateFormat2(CStr(Wdt), 0)
				Case 3
					WstrWkStr = P_DateFormat2(CStr(Wdt), 201)
			End Select

		End If


PG_Exit:
		P_GetFileDateTime = WstrWkStr

	End Function


	'機能      :ファイルバージョン情報を取得する
	'
	'返り値    :P_GetVersion="" バージョン情報取得せず
	'　　　　　:　　　　　　	バージョン文字列
	'　　　　　:　　　　　　InIntGetType が "" または 指定値外の場合と同じ        
	'           :           0=バージョン文字列(Ver.１．２．３．４)
	'           :           1=バージョン文字列(数字のみ12桁000000000000)
	'           :           2=バージョン文字列(Ver.123)
	'機能説明  :


	Public PubStrVerMajor, PubStrVerMinor, PubStrVerBuild, PubStrVerRevision As String
	''' <summary>
	''' Returns the file's FileVersion string and stores its four numeric parts in the shared
	''' PubStrVer fields, which start as "000", so a missing file leaves that placeholder. Only the
	''' Normal attribute is checked, unlike P_GetFileDateTime, so a hidden file is treated as absent
	''' and gives an empty string.
	''' </summary>
	Public Function P_GetFileVersion(ByVal InStrFullFileName As String) As String
		Dim WstrWkStr As String
		Dim WfileVersionInfo As System.Diagnostics.FileVersionInfo

		WstrWkStr = ""
		PubStrVerMajor = "000"
		PubStrVerMinor = "000"
		PubStrVerBuild = "000"
		PubStrVerRevision = "000"

		If Dir(InStrFullFileName, Microsoft.VisualBasic.FileAttribute.Normal) = "" Then GoTo B_Exit

		WfileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(InStrFullFileName)

		' Under Option Strict Off the integer parts become plain strings when assigned, so no zero
		' padding is added.
		PubStrVerMajor = WfileVersionInfo.FileMajorPart
		PubStrVerMinor = WfileVersionInfo.FileMinorPart
		PubStrVerBuild = WfileVersionInfo.FileBuildPart
		PubStrVerRevision = WfileVersionInfo.FilePrivatePart

		WstrWkStr = WfileVersionInfo.FileVersion
B_Exit:
		P_GetFileVersion = WstrWkStr

	End Function


	''' <summary>
	''' Builds a version string for the running application from the file-version data of the .exe
	''' named after the assembly in the application directory. It does not touch the shared
	''' PubStrVer fields.
	''' </summary>
	Public Function P_GetVersion(ByVal InIntGetType As Integer) As String
		Dim WstrWkStr As String
		Dim WfileVersionInfo As System.Diagnostics.FileVersionInfo
		Dim WstrTitle, WstrMajorPart, WstrMinorPart, WstrBuildPart, WstrPrivatePart As String

		WstrWkStr = ""

		WstrTitle = My.Application.Info.Title
		WfileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe")

		WstrMajorPart = WfileVersionInfo.FileMajorPart
		WstrMinorPart = WfileVersionInfo.FileMinorPart
		WstrBuildPart = WfileVersionInfo.FileBuildPart
		WstrPrivatePart = WfileVersionInfo.FilePrivatePart


		' Type 0 gives Title(Ver.x.y.z.w), type 2 gives Ver.x.y.z.w, type 1 joins the parts
		' formatted with the "000" pattern, and any other value returns the bare FileVersion.
		Select Case InIntGetType
			Case 0
				WstrWkStr = WstrTitle & "(Ver." & WfileVersionInfo.FileVersion & ")"
			Case 1
				WstrWkStr = ""
				'メジャー
				If IsNumeric(Trim(WstrMajorPart & Space(1))) Then
					WstrWkStr = WstrWkStr & P_NumFormatVB(WstrMajorPart, "000")
				End If
				'マイナー
				If IsNumeric(Trim(WstrMinorPart & Space(1))) Then
					WstrWkStr = WstrWkStr & P_NumFormatVB(WstrMinorPart, "000")
				Else
					WstrWkStr = WstrWkStr & "000"
				End If
				'ビルド
				If IsNumeric(Trim(WstrBuildPart & Space(1))) Then
					WstrWkStr = WstrWkStr & P_NumFormatVB(WstrBuildPart, "000")
				Else
					WstrWkStr = WstrWkStr & "000"
				End If
				'追加番号
				If IsNumeric(Trim(WstrPrivatePart & Space(1))) Then
					WstrWkStr = WstrWkStr & P_NumFormatVB(WstrPrivatePart, "000")
				Else
					WstrWkStr = WstrWkStr & "000"
				End If
			Case 2
				WstrWkStr = "Ver." & WfileVersionInfo.FileVersion
			Case Else
				WstrWkStr = WfileVersionInfo.FileVersion
		End Select

		P_GetVersion = WstrWkStr

	End Function


	''' <summary>
	''' Follows the same flow as P_GetFileVersion, and the shared fields still come from the
	''' file-version parts, but the returned string is ProductVersion.
	''' </summary>
	Public Function P_GetProductVersion(ByVal InStrFullFileName As String) As String
		Dim WstrWkStr As String
		Dim WfileVersionInfo As System.Diagnostics.FileVersionInfo

		WstrWkStr = ""
		PubStrVerMajor = "000"
		PubStrVerMinor = "000"
		PubStrVerBuild = "000"
		PubStrVerRevision = "000"

		If Dir(InStrFullFileName, Microsoft.VisualBasic.FileAttribute.Normal) = "" Then GoTo B_Exit

		WfileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(InStrFullFileName)

		PubStrVerMajor = WfileVersionInfo.FileMajorPart
		PubStrVerMinor = WfileVersionInfo.FileMinorPart
		PubStrVerBuild = WfileVersionInfo.FileBuildPart
		PubStrVerRevision = WfileVersionInfo.FilePrivatePart

		WstrWkStr = WfileVersionInfo.ProductVersion
B_Exit:
		P_GetProductVersion = WstrWkStr
	End Function


	''' <summary>
	''' Loads the file as a managed assembly and returns its assembly version as
	''' Major.Minor.Build.Revision, also storing each part in the shared fields. There is no handler
	''' here, so a load error reaches the caller.
	''' </summary>
	Public Function P_GetAssemblVersion(ByVal InStrFullFileName As String) As String
		Dim WstrWkStr As String
		Dim WfileVersionInfo As System.Reflection.AssemblyName
		Dim WassemblyObj As System.Reflection.Assembly

		WstrWkStr = ""
		PubStrVerMajor = "000"
		PubStrVerMinor = "000"
		PubStrVerBuild = "000"
		PubStrVerRevision = "000"

		If Dir(InStrFullFileName, Microsoft.VisualBasic.FileAttribute.Normal) = "" Then GoTo B_Exit

		WassemblyObj = System.Reflection.Assembly.LoadFile(InStrFullFileName)
		WfileVersionInfo = WassemblyObj.GetName
		WstrWkStr = WfileVersionInfo.Version.Major & "." & WfileVersionInfo.Version.Minor & "." & WfileVersionInfo.Version.Build & "." & WfileVersionInfo.Version.Revision

		PubStrVerMajor = WfileVersionInfo.Version.Major
		PubStrVerMinor = WfileVersionInfo.Version.Minor
		PubStrVerBuild = WfileVersionInfo.Version.Build
		PubStrVerRevision = WfileVersionInfo.Version.Revision

B_Exit:
		P_GetAssemblVersion = WstrWkStr

	End Function

	'機能      :ファイルの週ごとのバックアップを行います
	'
	'返り値    :P_FileBackUpWeekly = コピー先ファイル名の一覧（改行区切り）
	'           :         = "" コピーせず、または失敗
	'機能説明  :BU1～BU7 のうち空き、または最も古いフォルダにコピーし、backuplog.ini に日時を記録する
	'

	Public Function P_FileBackUpWeekly(ByVal InStrSourceFile As String, ByVal InStrDestinationDir As String) As String

		'wintTmpI,wintFileCnt 全てのファイルをコピー
		Dim wintTmpI, wintFileCnt As Integer
		' Stays empty unless every copy succeeds and the log is written, so an empty return means
		' nothing was recorded as backed up.
		Dim Wreturn As String = ""

		Dim WstrFrom(), WstrTo() As String

		Dim WstrBackupDirs As String = "BU1,BU2,BU3,BU4,BU5,BU6,BU7"
		Dim WstrBackupDir() As String

		Dim WstrWkStr As String
		Dim WstrTmpStr As String
		Dim WstrBackupDir_Choice As String
		Dim WstrBackupDate() As String

		'０．バックアップ行き先作成
		WstrBackupDir = WstrBackupDirs.Split(",")

		' The mode-0 form of the destination is created first so the BU subfolders can be made
		' inside it; if this fails, a message is shown and an empty string is returned.
		WstrTmpStr = P_GetPathNameChange(InStrDestinationDir, 0)
		If Dir(WstrTmpStr, FileAttribute.Directory) = "" Then
			Try
				MkDir(WstrTmpStr)
			Catch Exp As System.Exception
				WstrWkStr = "バックアップ先のフォルダ作成に失敗しました。" & vbCrLf
				WstrWkStr = WstrWkStr & "バックアップ先にフォルダ作成の権限が無い可能性があります。" & vbCrLf
				WstrWkStr = WstrWkStr & "コンピュータに詳しい担当者（システム管理者等）に相談して下さい。" & vbCrLf
				WstrWkStr = WstrWkStr & "P_FileBackUpWeekly 1" & vbCrLf & Exp.Message.ToString	'失敗したとき					
				Call S_MsgBox(WstrWkStr, "S", 1)
				GoTo L_EndFunc
			End Try
		End If

		' From here on, the mode-1 form is the prefix for the BU subfolders and for backuplog.ini.
		' All seven subfolders are created before any copy.
		InStrDestinationDir = P_GetPathNameChange(InStrDestinationDir, 1)
		For wintTmpI = 0 To UBound(WstrBackupDir)
			WstrTmpStr = InStrDestinationDir & WstrBackupDir(wintTmpI)
			If Dir(WstrTmpStr, FileAttribute.Directory) = "" Then
				Try
					MkDir(WstrTmpStr)
				Catch Exp As System.Exception
					WstrWkStr = "バックアップ先のサブフォルダ作成に失敗しました。" & vbCrLf
					WstrWkStr = WstrWkStr & "バックアップ先にフォルダ作成の権限が無い可能性があります。" & vbCrLf
					WstrWkStr = WstrWkStr & "コンピュータに詳しい担当者（システム管理者等）に相談して下さい。" & vbCrLf
					WstrWkStr = WstrWkStr & "P_FileBackUpWeekly 2" & vbCrLf & Exp.Message.ToString	'失敗したとき					
					Call S_MsgBox(WstrWkStr, "S", 1)
					GoTo L_EndFunc
				End Try
			End If
		Next wintTmpI

		'１．バックアップ行き先選択
		ReDim WstrBackupDate(0)

		' WstrBackupDate is 1-based: slot n holds the logged backup time of BU n from
		' backuplog.ini, or empty if that folder has no entry. Slot 0 is reused below as the
		' running candidate.
		For wintTmpI = 0 To UBound(WstrBackupDir)
			ReDim Preserve WstrBackupDate(wintTmpI + 1)
			WstrBackupDate(wintTmpI + 1) = ComMjAPI.P_IniRead(InStrDestinationDir & "backuplog.ini", "BACKUP-LOG", WstrBackupDir(wintTmpI), "")
		Next wintTmpI

		' WstrBackupDate(0) に 最も古いDate（未使用があれば空）
		WstrBackupDate(0) = ""
		' An empty entry always wins and ends the loop by moving the counter to the upper bound.
		' Otherwise the smallest logged text wins, compared as text, so this relies on the logged
		' values sorting in time order. For example, if BU1 and BU2 have entries and BU3 is empty,
		' BU3 is chosen and BU4 to BU7 are never compared. WstrTmpStr keeps the winning slot
		' number.
		For wintTmpI = 1 To UBound(WstrBackupDate)
			If WstrBackupDate(0) = "" Then
				WstrBackupDate(0) = WstrBackupDate(wintTmpI)
				WstrTmpStr = wintTmpI
			Else
				If WstrBackupDate(wintTmpI) = "" Then
					WstrBackupDate(0) = WstrBackupDate(wintTmpI)
					WstrTmpStr = wintTmpI
				Else
					If WstrBackupDate(0) > WstrBackupDate(wintTmpI) Then
						WstrBackupDate(0) = WstrBackupDate(wintTmpI)
						WstrTmpStr = wintTmpI
					End If
				End If
			End If
			If WstrBackupDate(0) = "" Then
				wintTmpI = UBound(WstrBackupDate)
			End If
		Next wintTmpI
		' The slot number is 1-based while WstrBackupDir is 0-based, hence the minus one: slot 3
		' maps to index 2, which is BU3.
		WstrBackupDir_Choice = WstrBackupDir(Int(WstrTmpStr) - 1)


		WstrTmpStr = InStrDestinationDir & WstrBackupDir_Choice & "\"

		'２．行き先にコピー
		wintFileCnt = 0  'ファイルの個数
		' WstrFrom and WstrTo are also 1-based; slot 0 stays unused, so UBound equals the number
		' of files found.
		ReDim WstrFrom(wintFileCnt), WstrTo(wintFileCnt)

		' Up to three files are collected, each only if it exists: the given source file, plus
		' PrtData.mdb and ZdataLog.mdb from PubStrDataPath.
		If Dir(InStrSourceFile, FileAttribute.Normal) <> "" Then
			wintFileCnt = wintFileCnt + 1
			ReDim Preserve WstrFrom(wintFileCnt), WstrTo(wintFileCnt)
			WstrFrom(wintFileCnt) = InStrSourceFile
			WstrTo(wintFileCnt) = P_GetFileName(InStrSourceFile)
		End If
		If Dir(PubStrDataPath & "PrtData.mdb", FileAttribute.Normal) <> "" Then
			wintFileCnt = wintFileCnt + 1
			ReDim Preserve WstrFrom(wintFileCnt), WstrTo(wintFileCnt)
			WstrFrom(wintFileCnt) = PubStrDataPath & "PrtData.mdb"
			WstrTo(wintFileCnt) = "PrtData.mdb"
		End If
		If Dir(PubStrDataPath & "ZdataLog.mdb", FileAttribute.Normal) <> "" Then
			wintFileCnt = wintFileCnt + 1
			ReDim Preserve WstrFrom(wintFileCnt), WstrTo(wintFileCnt)
			WstrFrom(wintFileCnt) = PubStrDataPath & "ZdataLog.mdb"
			WstrTo(wintFileCnt) = "ZdataLog.mdb"
		End If

		If UBound(WstrTo) > 0 Then
			For wintTmpI = 1 To UBound(WstrTo)
				' Each copy goes into the chosen folder with a Bk prefix and overwrite enabled.
				' The first failure stops the loop, so earlier files may already be replaced while
				' the log is not updated.
				If P_FileCopy(WstrFrom(wintTmpI), WstrTmpStr & "Bk" & WstrTo(wintTmpI), True) = False Then
					WstrWkStr = "バックアップコピーに失敗しました。" & WstrTo(wintTmpI) & vbCrLf
					WstrWkStr = WstrWkStr & "バックアップ先にフォルダにファイル作成等の権限が無い可能性があります。" & vbCrLf
					WstrWkStr = WstrWkStr & "コンピュータに詳しい担当者（システム管理者等）に相談して下さい。" & vbCrLf
					WstrWkStr = WstrWkStr & "P_FileBackUpWeekly I=" & CStr(wintTmpI) & vbCrLf
					Call S_MsgBox(WstrWkStr, "S", 1)
					GoTo L_EndFunc
				End If
			Next wintTmpI
		End If

		'３．ログに書く
		If UBound(WstrTo) > 0 Then
			' The chosen folder's entry is stamped with the current time only after all copies
			' succeed. That makes it the newest entry, so the next run rotates on to another
			' folder.
			ComMjAPI.P_IniWrite(InStrDestinationDir & "backuplog.ini", "BACKUP-LOG", WstrBackupDir_Choice, P_GetDayOfNow(100))

			S_AddNewBackUpLogData(WstrTmpStr)

			WstrWkStr = ""
			' Returns each written path on its own CRLF-terminated line.
			For wintTmpI = 1 To UBound(WstrTo)
				WstrWkStr = WstrWkStr & WstrTmpStr & "Bk" & WstrTo(wintTmpI) & vbCrLf
			Next wintTmpI
			Wreturn = WstrWkStr
		End If

L_EndFunc:
		P_FileBackUpWeekly = Wreturn

	End Function

	''' <summary>
	''' Restores the Bk-prefixed files found under the source prefix onto the destination prefix.
	''' Both arguments are joined directly to file names, so they must end with a path separator.
	''' Each live file is first renamed to an Re-prefixed work copy, then the backup is copied in,
	''' and the work copy is renamed back if that copy fails. Returns True when every found file is
	''' restored, and also when none is found.
	''' </summary>
	Public Function P_FileBackUpReStore(ByVal InStrSourceFile As String, ByVal InStrDestinationFile As String) As Boolean

		'wintTmpI,wintFileCnt全てのファイルをコピー	
		Dim wintTmpI As Integer
		Dim WblnRetCd As Boolean
		Dim wintFileCnt As Integer = 0
		' Slot 0 of the three parallel arrays is unused, so UBound equals the number of backup
		' files found.
		Dim WstrFrom(wintFileCnt), WstrTo(wintFileCnt), WstrWork(wintFileCnt) As String
		Dim WstrMsg As String

		WstrMsg = "リストアに失敗しました。" & vbCrLf
		WstrMsg = WstrMsg & "リストア先のフォルダにフルコントロール等の権限が無い可能性があります。" & vbCrLf
		WstrMsg = WstrMsg & "コンピュータに詳しい担当者（システム管理者等）に相談して下さい。" & vbCrLf

		WblnRetCd = False

		If Dir(InStrSourceFile & "BkAllData.mdb", FileAttribute.Normal) <> "" Then
			wintFileCnt = wintFileCnt + 1
			ReDim Preserve WstrFrom(wintFileCnt), WstrTo(wintFileCnt), WstrWork(wintFileCnt)
			WstrFrom(wintFileCnt) = InStrSourceFile & "BkAllData.mdb"
			WstrTo(wintFileCnt) = InStrDestinationFile & "AllData.mdb"
			WstrWork(wintFileCnt) = InStrDestinationFile & "ReAllData.mdb"
		End If
		If Dir(InStrSourceFile & "BkPrtData.mdb", FileAttribute.Normal) <> "" Then
			wintFileCnt = wintFileCnt + 1
			ReDim Preserve WstrFrom(wintFileCnt), WstrTo(wintFileCnt), WstrWork(wintFileCnt)
			WstrFrom(wintFileCnt) = InStrSourceFile & "BkPrtData.mdb"
			WstrTo(wintFileCnt) = InStrDestinationFile & "PrtData.mdb"
			WstrWork(wintFileCnt) = InStrDestinationFile & "RePrtData.mdb"
		End If
		If Dir(InStrSourceFile & "BkZdataLog.mdb", FileAttribute.Normal) <> "" Then
			wintFileCnt = wintFileCnt + 1
			ReDim Preserve WstrFrom(wintFileCnt), WstrTo(wintFileCnt), WstrWork(wintFileCnt)
			WstrFrom(wintFileCnt) = InStrSourceFile & "BkZdataLog.mdb"
			WstrTo(wintFileCnt) = InStrDestinationFile & "ZdataLog.mdb"
			WstrWork(wintFileCnt) = InStrDestinationFile & "ReZdataLog.mdb"
		End If

		If UBound(WstrFrom) > 0 Then
			For wintTmpI = 1 To UBound(WstrFrom)
				' A leftover work file from an earlier restore is deleted so the rename below has
				' a free target.
				If Dir(WstrWork(wintTmpI), FileAttribute.Normal) <> "" Then
					Try
						Kill(WstrWork(wintTmpI))
					Catch Exp As System.Exception
						WstrMsg = WstrMsg & "P_FileBackUpReStore 1 Kill=" & WstrWork(wintTmpI) & vbCrLf & Exp.Message.ToString	'失敗したとき				
						Call S_MsgBox(WstrMsg, "S", 1)
						GoTo L_EndFunc
					End Try
				End If

				Try
					' Moving the live file aside keeps it for rollback. If the live file is
					' missing, Rename throws and the restore stops here, and files handled earlier
					' stay restored.
					Rename(WstrTo(wintTmpI), WstrWork(wintTmpI))
				Catch Exp As System.Exception
					WstrMsg = WstrMsg & "P_FileBackUpReStore 2 Rename=" & WstrWork(wintTmpI) & vbCrLf & Exp.Message.ToString	'失敗したとき				
					Call S_MsgBox(WstrMsg, "S", 1)
					GoTo L_EndFunc
				End Try


				' Because the live file was renamed away, P_FileCopy finds no existing destination
				' and copies straight in.
				If P_FileCopy(WstrFrom(wintTmpI), WstrTo(wintTmpI), True) = False Then
					Try
						Rename(WstrWork(wintTmpI), WstrTo(wintTmpI))
					Catch Exp As System.Exception
						WstrMsg = WstrMsg & "バックアップ前のデータファイルの復旧に失敗しました。" & vbCrLf
						WstrMsg = WstrMsg & "コンピュータに詳しい担当者（システム管理者等）に相談して" & vbCrLf
						WstrMsg = WstrMsg & "手作業で運用ファイルを構築してください。" & vbCrLf
						WstrMsg = WstrMsg & "P_FileBackUpReStore 4 Rename:" & WstrWork(wintTmpI) & "->" & WstrTo(wintTmpI) & vbCrLf	'リネームに失敗した時
						WstrMsg = WstrMsg & Exp.Message.ToString
						Call S_MsgBox(WstrMsg, "S", 1)
						GoTo L_EndFunc
					End Try

					WstrMsg = WstrMsg & "P_FileBackUpReStore 3 P_FileCopy:" & WstrWork(wintTmpI) & "->" & WstrTo(wintTmpI)
					Call S_MsgBox(WstrMsg, "S", 1)
					GoTo L_EndFunc
				End If
			Next wintTmpI
		End If

		WblnRetCd = True

L_EndFunc:
		P_FileBackUpReStore = WblnRetCd

	End Function



	''' <summary>
	''' Copies a file, creating the destination folder if needed. If the destination exists and
	''' InKizonOverWrite is False, it returns True without copying. Otherwise the existing file is
	''' renamed to a ~-prefixed name in the same folder, the copy runs, and on copy failure that
	''' renamed file is put back. After a successful copy the ~ file stays in place.
	''' </summary>
	Public Function P_FileCopy(ByVal InSourceFile As String, ByVal InDestinationFIle As String, ByVal InKizonOverWrite As Boolean) As Boolean
		Dim WblnRetCd As Boolean

		Dim WstrWkMsg, WobjWork As String
		Dim WstrSourceFileNameOnly, WstrSourceFileDir, WstrDestinationFileNameOnly, WstrDestinationFileDir As String

		WblnRetCd = False
		WstrSourceFileNameOnly = P_GetFileName(InSourceFile)
		WstrDestinationFileNameOnly = P_GetFileName(InDestinationFIle)
		WstrSourceFileDir = P_GetFileDir(InSourceFile)
		WstrDestinationFileDir = P_GetFileDir(InDestinationFIle)


		' A missing source is reported and returns False.
		If Dir(InSourceFile, FileAttribute.Normal) = "" Then
			WstrWkMsg = InSourceFile & "がありません。" & vbCrLf & "P_FileCopy 0"
			Call S_MsgBox(WstrWkMsg, "S", 1)
			GoTo L_EndFunc
		End If

		WobjWork = ""

		' The trailing backslash is removed so Dir and MkDir receive the folder path itself.
		WstrWkMsg = P_GetFileDir(InDestinationFIle)
		If P_GetStringRight(WstrWkMsg, 1) = "\" Then
			WstrWkMsg = WstrWkMsg.Substring(0, WstrWkMsg.Length - 1)
		End If
		Try
			If Dir(WstrWkMsg, FileAttribute.Directory) = "" Then
				MkDir(WstrWkMsg)
			End If

			If Dir(InDestinationFIle, FileAttribute.Normal) = "" Then
				GoTo L_Copy_proc
			End If

			'目的のファイルが既に存在している時の処理
			If InKizonOverWrite = False Then
				WblnRetCd = True
				GoTo L_EndFunc

			End If

			' Any earlier ~ file is deleted first so the rename does not collide with it.
			WobjWork = WstrDestinationFileDir & "~" & WstrDestinationFileNameOnly
			If Dir(WobjWork, 0) <> "" Then
				Kill(WobjWork)
			End If
			Rename(InDestinationFIle, WobjWork)

		Catch Exp As System.Exception
			WstrWkMsg = Exp.Message.ToString & vbCrLf & "P_FileCopy 1" & vbCrLf & "S=" & InSourceFile & vbCrLf & "D=" & InDestinationFIle
			Call S_MsgBox(WstrWkMsg, "S", 1)
			WblnRetCd = False	'失敗
			GoTo L_EndFunc
		End Try

L_Copy_proc:
		Try
			' Overwrite is True because the destination is either absent or already renamed away.
			System.IO.File.Copy(InSourceFile, InDestinationFIle, True)
			WblnRetCd = True	'成功
		Catch Exp As System.Exception
			WstrWkMsg = Exp.Message.ToString & vbCrLf & "P_FileCopy 2"
			Call S_MsgBox(WstrWkMsg, "S", 1)
			GoTo L_ReName_proc
		End Try
		GoTo L_EndFunc

		'コピーに失敗した時は元のファイルに戻す
L_ReName_proc:
		' WobjWork is non-empty only when an existing destination was renamed, so rollback happens
		' only in that case; the function still returns False.
		If Trim(WobjWork & Space(1)) <> "" Then
			Try
				Rename(WobjWork, InDestinationFIle)
			Catch Exp As System.Exception
				WstrWkMsg = Exp.Message.ToString & vbCrLf & "P_FileCopy 2"
				Call S_MsgBox(WstrWkMsg, "S", 1)
			End Try
		End If

L_EndFunc:
		P_FileCopy = WblnRetCd
	End Function

	''' <summary>
	''' Returns True when the file was deleted, or when Dir with Normal finds no such file. Returns
	''' False only when Kill throws, after the error is shown.
	''' </summary>
	Public Function P_FileDelete(ByVal InStrTargetFile As String) As Boolean
		Dim WblnRetCd As Boolean

		WblnRetCd = False
		If Dir(InStrTargetFile, FileAttribute.Normal) <> "" Then
			Try
				Kill(InStrTargetFile)
				WblnRetCd = True
			Catch Exp As System.Exception
				Call S_MsgBox(Exp.Message.ToString & vbCrLf & "P_FileDelete" & vbCrLf & "F=" & InStrTargetFile, "S", 1)
				WblnRetCd = False

			End Try
		Else
			WblnRetCd = True
		End If

		P_FileDelete = WblnRetCd
	End Function

	''' <summary>
	''' Counts records as the number of CRLF-separated pieces of the text read as Shift-JIS. For
	''' example, "a CRLF b CRLF" gives 3 because the empty piece after the last separator counts,
	''' and an empty file gives 1. Any read error leaves the result at 0.
	''' </summary>
	Public Function P_GetRecordCntFrmTextFile(ByVal InStrFileNm As String) As Integer
		Dim intWork As Integer

		intWork = P_GetCodeTextFile(InStrFileNm)
		P_GetRecordCntFrmTextFile = 0

		Dim sr As StreamReader
		Dim wstrFileData As String
		Dim WstrArryData() As String

		Try
			sr = New StreamReader(InStrFileNm, System.Text.Encoding.GetEncoding("Shift-JIS"))
			wstrFileData = sr.ReadToEnd()
			WstrArryData = Split(wstrFileData, vbCrLf)

			P_GetRecordCntFrmTextFile = UBound(WstrArryData) + 1

			sr.Close()
			sr.Dispose()

		Catch exp As Exception
		End Try

	End Function

	'*************************************************************
	'戻り値　0=不明、1=ASCII、2=Unicode、3=JIS、4=EUC、5=シフトJIS、6=UTF-8
	'*************************************************************
	Public Function P_GetCodeTextFile(ByVal InStrFileNm As String) As Integer
		' Reads the whole file into a byte array and returns GetCode's result. If opening or
		' reading throws, intcode keeps its default of 0. A zero-length file gives an empty array,
		' which GetCode reports as 1.
		Dim fstr As FileStream
		Dim btarr() As Byte
		Dim intcode As Integer

		'バイナリデータの変換
		P_GetCodeTextFile = 0
		Try
			fstr = New FileStream(InStrFileNm, FileMode.Open, FileAccess.Read)
			ReDim btarr(CInt(fstr.Length - 1))
			fstr.Read(btarr, 0, btarr.Length)
			fstr.Close()

			intcode = GetCode(btarr)

		Catch exp As Exception
		End Try

		P_GetCodeTextFile = intcode

	End Function

	'/// <summary>
	'/// 文字コード取得
	'/// </summary>
	'/// <param name="bytes">バイナリデータ</param>
	'/// <returns>文字コード 0=不明、1=ASCII、2=Unicode、3=JIS、4=EUC、5=シフトJIS、6=UTF-8</returns>
	Private Function GetCode(ByVal bytes As Byte()) As Integer
		' The tests run in a fixed order and the first one that decides wins: binary or Unicode,
		' pure 7-bit, JIS escape sequences, then byte-pattern scores for Shift-JIS, EUC and UTF-8.
		Dim c1, c2, c3, c4 As Byte
		Dim eucCnt, intCode, i As Integer
		Dim isBinary As Boolean
		Dim leng As Integer = bytes.Length

		intCode = 0
		isBinary = False

		'/// バイナリかUnicodeかどうか？
		For i = 0 To leng - 1
			c1 = bytes(i)
			' A byte at or below 0x06, or equal to 0x7F or 0xFF, marks the data as binary, but the
			' scan continues. A 0x00 followed by a byte up to 0x7F returns 2 at once, even after
			' earlier binary bytes. For example, 00 41 gives 2, while 41 00 gives 0 because the
			' final 0x00 has no following byte.
			If c1 <= &H6 OrElse c1 = &H7F OrElse c1 = &HFF Then
				isBinary = True
				If c1 = &H0 AndAlso i < leng - 1 AndAlso bytes(i + 1) <= &H7F Then
					'/// 0x0000-0x007Fの範囲のコードなのでUnicodeと判断
					intCode = 2
					GoTo L_EndFunc
				End If
			End If
		Next
		If isBinary Then
			Return 0
		End If

		'/// 全部 7bit でエスケープシーケンスも無いか？
		Dim codeIsAscii As Boolean = True
		' Reaching here means no binary byte was seen. Data with no ESC and no byte at or above
		' 0x80 is reported as 1, and so is empty data.
		For i = 0 To leng - 1
			c1 = bytes(i)
			If c1 = &H1B OrElse &H80 <= c1 Then
				codeIsAscii = False
				Exit For
			End If
		Next

		If codeIsAscii Then
			intCode = 1
		Else
			'/// JISのエスケープシーケンスがあるか？
			For i = 0 To leng - 3
				c1 = bytes(i)
				c2 = bytes(i + 1)
				c3 = bytes(i + 2)
				If c1 = &H1B Then
					'ESC $ @  JIS X 0208-1978
					If c2 = &H24 AndAlso c3 = &H40 Then
						intCode = 3
						GoTo L_EndFunc
					End If
					'ESC $ B  JIS X 0208-1983
					If c2 = &H24 AndAlso c3 = &H42 Then
						intCode = 3
						GoTo L_EndFunc
					End If
					'ESC ( B  ASCII
					'ESC ( J  JIS X 0201-1976 Roman
					If c2 = &H28 Then
						If c3 = &H42 OrElse c3 = &H4A Then
							intCode = 3
							GoTo L_EndFunc
						End If
					End If
					'ESC ( I  JIS X 0201-1976 Katakana
					If c2 = &H28 AndAlso c3 = &H49 Then
						intCode = 3
						GoTo L_EndFunc
					End If
					If i < leng - 3 Then
						c4 = bytes(i + 3)
						'ESC $ ( D  JIS X 0212-1990
						If c2 = &H24 AndAlso c3 = &H28 AndAlso c4 = &H44 Then
							intCode = 3
							GoTo L_EndFunc
						End If
						'ESC & @ ESC $ B  JIS X 0208-1990
						If i < leng - 5 AndAlso c2 = &H26 AndAlso c3 = &H40 AndAlso c4 = &H1B AndAlso bytes(i + 4) = &H24 AndAlso bytes(i + 5) = &H42 Then
							intCode = 3
							GoTo L_EndFunc
						End If
					End If
				End If
			Next

			'/// シフトJIS、EUC、UTF-8 とみなした場合の文字バイト数を数える
			Dim sjisCnt, utf8Cnt As Integer
			sjisCnt = 0
			eucCnt = 0
			utf8Cnt = 0

			'/// シフトJIS
			For i = 0 To leng - 2
				c1 = bytes(i)
				c2 = bytes(i + 1)
				If (&H81 <= c1 AndAlso c1 <= &H9F) OrElse (&HE0 <= c1 AndAlso c1 <= &HFC) Then
					If (&H40 <= c2 AndAlso c2 <= &H7E) OrElse (&H80 <= c2 AndAlso c2 <= &HFC) Then
						sjisCnt = sjisCnt + 2
						i = i + 1
					End If
				End If
			Next

			'/// EUC
			For i = 0 To leng - 2
				c1 = bytes(i)
				c2 = bytes(i + 1)
				If (&HA1 <= c1 AndAlso c1 <= &HFE AndAlso &HA1 <= c2 AndAlso c2 <= &HFE) OrElse (c1 = &H8E AndAlso &HA1 <= c2 AndAlso c2 <= &HDF) Then
					eucCnt = eucCnt + 2
					i = i + 1
				ElseIf i < leng - 2 Then
					c3 = bytes(i + 2)
					If c1 = &H8F AndAlso &HA1 <= c2 AndAlso c2 <= &HFE AndAlso &HA1 <= c3 AndAlso c3 <= &HFE Then
						eucCnt = eucCnt + 3
						i = i + 2
					End If
				End If
			Next

			'/// UTF-8
			For i = 0 To leng - 2
				c1 = bytes(i)
				c2 = bytes(i + 1)
				If &HC0 <= c1 AndAlso c1 <= &HDF AndAlso &H80 <= c2 AndAlso c2 <= &HBF Then
					utf8Cnt = utf8Cnt + 2
					i = i + 1
				ElseIf i < leng - 2 Then
					c3 = bytes(i + 2)
					If &HE0 <= c1 AndAlso c1 <= &HEF AndAlso &H80 <= c2 AndAlso c2 <= &HBF AndAlso &H80 <= c3 AndAlso c3 <= &HBF Then
						utf8Cnt = utf8Cnt + 3
						i = i + 2
					End If
				End If
			Next

			' The winner needs a count strictly higher than both others. Any tie at the top,
			' including all three at zero, leaves intCode at 0.
			If eucCnt > sjisCnt AndAlso eucCnt > utf8Cnt Then
				intCode = 4
			ElseIf sjisCnt > eucCnt AndAlso sjisCnt > utf8Cnt Then
				intCode = 5
			ElseIf utf8Cnt > eucCnt AndAlso utf8Cnt > sjisCnt Then
				intCode = 6
			End If
		End If

L_EndFunc:
		Return intCode
	End Function

End Module
