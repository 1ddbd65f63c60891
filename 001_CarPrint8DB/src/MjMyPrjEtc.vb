' Reads a list of file names from CP8DB_VU.dat in PubStrCurrentPath, turns each name into a full
' path, and appends one line per file to a Shift-JIS text file on the desktop. The new file's name
' is returned through OutStrPutFileName. EXE and DLL files get their file version, the three
' TempDat databases get a version from MjComTranslator, PrtData.mdb and ZdataLog.mdb get a present
' or absent marker, and other files get a file date. Each error is shown through
' ComMjMsgBox.S_MsgBox with style "S", and the function returns True only when the whole write
' loop finishes.
Option Strict Off
Option Explicit On

Partial Module MjMyPrj
    '↓追加 2016/09/15
#Region "P_OutPutVersionFile CP8GETE2の情報をファイルに書き出す"
    '************************************************************************************************
    '* プロシージャ名   : P_OutPutVersionFile
    '* 機能             : CP8GETE2の　バージョンファイルに書き出す
    '* 関数説明         : 
    '*　
    '* 引数説明         : 
    '*  InIntDirType    : ディレクト旗情報 0:デスクトップのプロファイル/1:Myドキュメント
    '*　OutStrPutFileName :　書き込み完了ファイル名
    '* 　　　　　　　　
    '* 　　　
    '* 　
    '* 　　　　　　
    '*
    '* 備考             : ディレクト情報は内的制御のため便宜上
    '*                    0を入れておくだけ
    '
    '************************************************************************************************
    Public Function P_OutPutVersionFile(ByVal InIntDirType As Integer, ByRef OutStrPutFileName As String) As Boolean
        '
        Dim IntAllCnt As Integer = 0
        ' Slot 0 is never filled. Names are stored from index 1, so IntCnt always equals the last
        ' used index and the later loops run from 1 To IntCnt.
        Dim ArrStrWork(IntAllCnt) As String '
        ' The result starts as False, so every GoTo EndSub exit reports failure; only the
        ' assignment just before EndSub sets True.
        P_OutPutVersionFile = False
        '
        Dim strPutLine As String
        Dim ArrStrPath0() As String
        Dim ArrStrPath1() As String
        Dim ArrStrPath2() As String
        Dim ArrStrPath3() As String
        Dim ArrStrPath4() As String
        Dim StrZipVer As String
        Dim objFile As System.IO.StreamWriter = Nothing
        Dim IntCnt As Integer
        Dim StrZDL As String
        Dim StrTmpDat2 As String
        '
        If Dir(PubStrCurrentPath + "CP8DB_VU.dat") = "" Then
            ' When the list file is missing, the message names the missing path and the function
            ' leaves with False before opening anything.
            StrZDL = "環境設定ファイルがありません。" + vbCrLf + "処理を中止します。" + vbCrLf _
                        + "不足ファイル：" + PubStrCurrentPath + "CP8DB_VU.dat"
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
            GoTo EndSub
        End If
        'バージョンを確認するファイルを取得する
        Try
            ' File number 1 is the legacy VB file channel, and EOF, LineInput and FileClose below
            ' must use the same number. A failure to open is only reported here, and execution
            ' goes on into the read block.
            FileOpen(1, PubStrCurrentPath + "CP8DB_VU.dat", OpenMode.Input, OpenAccess.Read)
        Catch ex As Exception
            StrZDL = ex.Message + " P_OutPutVersionFile FileOpen=" + PubStrCurrentPath + "CP8DB_VU.dat"
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
        End Try
        Try
            IntCnt = 0
            While Not EOF(1) '基準ファイルの書き出し()
                StrZipVer = LineInput(1)
                ' Appending a space before Trim turns a Nothing line into an empty string, so
                ' blank and whitespace-only lines are skipped. For example, the lines "A.exe", "",
                ' " B.dll " give IntCnt = 2, with ArrStrWork(1) = "A.exe" and ArrStrWork(2) =
                ' "B.dll".
                If Trim(StrZipVer + Space(1)) <> "" Then
                    IntCnt = IntCnt + 1
                    ' Preserve grows the array by one slot for each kept line and keeps the
                    ' entries already stored.
                    ReDim Preserve ArrStrWork(IntCnt)
                    ArrStrWork(IntCnt) = Trim(StrZipVer)
                End If
            End While
        Catch ex As Exception
            StrZDL = ex.Message + " WorkSet=" + PubStrCurrentPath + "CP8DB_VU.dat"
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
        End Try
        Try
            FileClose(1)
        Catch ex As Exception
            StrZDL = ex.Message + " FileClose=" + PubStrCurrentPath + "CP8DB_VU.dat"
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
            GoTo EndSub
        End Try
        ' When no names were read, a fixed four-entry list is used instead and the user is told.
        ' The plain ReDim here discards any earlier contents.
        If IntCnt = 0 Then
            IntCnt = 4
            ReDim ArrStrWork(IntCnt)
            ArrStrWork(1) = "CarPrint8DB.exe"
            ArrStrWork(2) = "CP8GETE2.dll"
            ArrStrWork(3) = "CP8GETNTP.dll"
            ArrStrWork(4) = "CP8DB_VU.dat"
            StrZDL = "バージョンアップリストファイルが異常です。" + vbCrLf + "(" + PubStrCurrentPath + "CP8DB_VU.dat)" + vbCrLf + "初期値を設定します。"
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
        End If
        '
        ReDim ArrStrPath0(IntCnt)
        ReDim ArrStrPath1(IntCnt)
        ReDim ArrStrPath2(IntCnt)
        ReDim ArrStrPath3(IntCnt)
        ReDim ArrStrPath4(IntCnt)
        Try
            For IntChkCnt As Integer = 1 To IntCnt
                ' Both sides are uppercased, so the match ignores case, while the stored path
                ' keeps the casing from the list. For example, "prtdata.MDB" becomes
                ' PubStrDataPath + "prtdata.MDB"; a name that matches neither database goes under
                ' PubStrCurrentPath.
                Select Case StrConv(ArrStrWork(IntChkCnt), VbStrConv.Uppercase)
                    Case StrConv("PrtData.mdb", VbStrConv.Uppercase)
                        ArrStrPath0(IntChkCnt) = PubStrDataPath + ArrStrWork(IntChkCnt)
                    Case StrConv("ZdataLog.mdb", VbStrConv.Uppercase)
                        ArrStrPath0(IntChkCnt) = PubStrDataPath + ArrStrWork(IntChkCnt)
                    Case Else
                        ArrStrPath0(IntChkCnt) = PubStrCurrentPath + ArrStrWork(IntChkCnt)
                End Select
            Next
        Catch ex As Exception
            StrZDL = ex.Message + " P_OutPutVersionFile "
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
            GoTo EndSub
        End Try
        Try
            ' The output goes to the user's desktop folder. A backslash is added only when the
            ' path lacks one, so the file name always joins correctly.
            OutStrPutFileName = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
            If MjComStringProc.P_GetStringRight(OutStrPutFileName, 1) <> "\" Then
                OutStrPutFileName = OutStrPutFileName + "\"
            End If
            OutStrPutFileName = OutStrPutFileName + "C8DVI" + MjComStringProc.P_GetDayOfNow(100) + ".txt"
            ' The second argument True opens the file for appending, so a second run that produces
            ' the same name adds lines instead of overwriting them.
            objFile = New System.IO.StreamWriter(OutStrPutFileName, True, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
            For IntChkCnt As Integer = 1 To IntCnt
                ' CP8EVRON.DLL is tested before the extension check, so it gets the
                ' P_GetFileDateTime value after "Ver." instead of a file version.
                If StrConv(MjComStringProc.P_GetFileName(ArrStrPath0(IntChkCnt)), VbStrConv.Uppercase) = StrConv("CP8EVRON.DLL", VbStrConv.Uppercase) Then
                    'バージョンではなく日付にする
                    strPutLine = ArrStrPath0(IntChkCnt) + "  =  Ver." + MjComFileCtrl.P_GetFileDateTime(ArrStrPath0(IntChkCnt), 1, 0)
                    objFile.WriteLine(strPutLine)
                Else
                    ' The Case labels compare against the extension without a dot ("EXE", "DLL",
                    ' "MDB"), uppercased the same way as the value.
                    Select Case StrConv(MjComStringProc.P_GetFileExtMark(ArrStrPath0(IntChkCnt)), VbStrConv.Uppercase)
                        Case "EXE", "DLL"
                            strPutLine = ArrStrPath0(IntChkCnt) + "  =  Ver." + MjComFileCtrl.P_GetFileVersion(ArrStrPath0(IntChkCnt))
                            objFile.WriteLine(strPutLine)
                        Case "MDB"
                            ' An MDB name that is not one of these five cases writes no line,
                            ' because this Select has no Case Else.
                            Select Case StrConv(MjComStringProc.P_GetFileName(ArrStrPath0(IntChkCnt)), VbStrConv.Uppercase)
                                Case StrConv("TempDat1.mdb", VbStrConv.Uppercase)
                                    StrTmpDat2 = MjComTranslator.P_GetTransTmpDataBaseVersion1()
                                    strPutLine = ArrStrPath0(IntChkCnt) + "  =  Ver." + StrTmpDat2
                                    objFile.WriteLine(strPutLine)
                                Case StrConv("TempDat2.mdb", VbStrConv.Uppercase)
                                    StrTmpDat2 = MjComTranslator.P_GetTransTmpDataBaseVersion2()
                                    strPutLine = ArrStrPath0(IntChkCnt) + "  =  Ver." + StrTmpDat2
                                    objFile.WriteLine(strPutLine)
                                Case StrConv("TempDat3.mdb", VbStrConv.Uppercase)
                                    StrTmpDat2 = MjComTranslator.P_GetTransTmpDataBaseVersion3()
                                    strPutLine = ArrStrPath0(IntChkCnt) + "  =  Ver." + StrTmpDat2
                                    objFile.WriteLine(strPutLine)
                                Case StrConv("PrtData.mdb", VbStrConv.Uppercase)
                                    ' For these two databases only their presence at
                                    ' PubStrDataPath is recorded, with 有り or 無し; no version is
                                    ' read.
                                    If Dir(PubStrDataPath + "PrtData.mdb") <> "" Then
                                        strPutLine = PubStrDataPath + "PrtData.mdb  =  有り"
                                        objFile.WriteLine(strPutLine)
                                    Else
                                        strPutLine = PubStrDataPath + "PrtData.mdb  =  無し"
                                        objFile.WriteLine(strPutLine)
                                    End If
                                Case StrConv("ZdataLog.mdb", VbStrConv.Uppercase)
                                    If Dir(PubStrDataPath + "ZdataLog.mdb") <> "" Then
                                        strPutLine = PubStrDataPath + "ZdataLog.mdb  =  有り"
                                        objFile.WriteLine(strPutLine)
                                    Else
                                        strPutLine = PubStrDataPath + "ZdataLog.mdb  =  無し"
                                        objFile.WriteLine(strPutLine)
                                    End If
                            End Select
                        ' Any other extension, including one with no extension at all, writes the
                        ' file date in the same "Ver." format.
                        Case Else
                            'バージョンではなく日付にする
                            strPutLine = ArrStrPath0(IntChkCnt) + "  =  Ver." + MjComFileCtrl.P_GetFileDateTime(ArrStrPath0(IntChkCnt), 1, 0)
                            objFile.WriteLine(strPutLine)
                    End Select
                End If
            Next
            ' Closing flushes the buffered lines to disk before the function reports success.
            objFile.Close()
        Catch ex As Exception
            ' After a write error the writer is still closed, and any error from Close is ignored
            ' so that the original message is the one shown. Lines already written stay in the
            ' file.
            If objFile IsNot Nothing Then
                Try
                    objFile.Close()
                Catch
                End Try
            End If
            StrZDL = ex.Message + " P_OutPutVersionFile Write"
            Dim StrStyle As String = "S"
            Dim line As Int32 = 1
            ComMjMsgBox.S_MsgBox(StrZDL, StrStyle, line)
            GoTo EndSub
        End Try
        P_OutPutVersionFile = True
' This label is the single exit for every early failure; the return value is False unless the
' assignment above it was reached.
EndSub:
    End Function
#End Region
End Module
