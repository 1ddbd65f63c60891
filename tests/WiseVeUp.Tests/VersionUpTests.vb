Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' WiseVeUp frmMain: バージョンアップ（一覧ファイルの読込 → 現在の版 → 選択フォルダの確認 → Button2 で複写）。
''' Load は起動引数（製品区分）をプロセスのコマンド行から読むので、テストでは Load が行う手順
''' （一覧ファイル名の決定、P_ReadTargetFile、S_GetVersionCurrent）と Button1 のフォルダ確認を、
''' フォームの同じ手続きで順に行う。Button2 はフォームを表示しないので、その Click の手続き（Button_Click）を呼ぶ。メッセージ（ComFrmMsgBox）はタイマーで閉じる。
''' </summary>
Public Class VersionUpTests

    ''' <summary>
    ''' Finds a non-public instance method of frmMain by name and invokes it with args. The name
    ''' must match exactly one such method. It returns the method's result, or Nothing for a Sub.
    ''' </summary>
    Private Shared Function P_Call(ByVal frm As WiseVeUp.frmMain, ByVal name As String, ParamArray args As Object()) As Object
        Return GetType(WiseVeUp.frmMain).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, args)
    End Function

    Private Shared Sub S_Set(ByVal frm As WiseVeUp.frmMain, ByVal name As String, ByVal value As Object)
        ' Sets a private field by reflection, so a test can give the form the values Load would
        ' have worked out from the process command line.
        GetType(WiseVeUp.frmMain).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, value)
    End Sub

    ''' <summary>一時フォルダ（cur = 導入済み、new = バージョンアップファイル）。HHKDB_VU.dat に listed を並べる。</summary>
    Private Shared Function P_NewFolder(ByVal ParamArray listed As String()) As String
        ' The GUID gives each call its own folder, so tests never share files.
        Dim root As String = Path.Combine(Path.GetTempPath(), "wvu_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "cur"))
        Directory.CreateDirectory(Path.Combine(root, "new"))
        ' With no names given, the list file is written empty.
        File.WriteAllLines(Path.Combine(root, "cur", "HHKDB_VU.dat"), listed)
        Return root
    End Function

    ''' <summary>Load の手順と Button1 のフォルダ確認を行ったフォーム（表示しない）。</summary>
    Private Shared Function P_Checked(ByVal root As String, ByVal messages As List(Of String)) As WiseVeUp.frmMain
        Dim frm As New WiseVeUp.frmMain()
        WiseVeUp.ComMjVariable.PubStrDataPath = Path.Combine(root, "cur") & "/"
        ' The data path ends in "/" and ObjCurrentPath ends in "\".
        S_Set(frm, "ObjCurrentPath", Path.Combine(root, "cur") & "\")
        S_Set(frm, "ObjStrVersionUpListFile", "HHKDB_VU.dat")
        ' The three steps run in the same order as Load and then Button1. A MsgCloser is active
        ' through all of them, so a box shown by any step is recorded and answered.
        Using New MsgCloser(messages)
            P_Call(frm, "P_ReadTargetFile")
            P_Call(frm, "S_GetVersionCurrent")
            P_Call(frm, "P_CheckSelectedDir", Path.Combine(root, "new") & "\")
        End Using
        Return frm
    End Function

    <Fact>
    Public Sub Button2_CopiesTheNewerFileOverTheInstalledOneAndKeepsABackup()
        Dim root As String = P_NewFolder("Sample.dat")
        ' The installed copy is given an earlier last-write time than the new copy, so
        ' P_CheckSelectedDir should count Sample.dat as a file to update.
        File.WriteAllText(Path.Combine(root, "cur", "Sample.dat"), "old")
        File.SetLastWriteTime(Path.Combine(root, "cur", "Sample.dat"), New DateTime(2020, 1, 1))
        File.WriteAllText(Path.Combine(root, "new", "Sample.dat"), "new")
        File.SetLastWriteTime(Path.Combine(root, "new", "Sample.dat"), New DateTime(2025, 6, 1))
        Dim messages As New List(Of String)
        Using frm As WiseVeUp.frmMain = P_Checked(root, messages)
            Assert.Contains("(更新対象)", frm.txtInfoNew.Text)
            Using New MsgCloser(messages)
                ' The form is never shown, so Button_Click is called directly with Button2 as the
                ' sender.
                P_Call(frm, "Button_Click", frm.Button2, EventArgs.Empty)
            End Using
        End Using
        Assert.Equal("new", File.ReadAllText(Path.Combine(root, "cur", "Sample.dat")))
        ' A backup is any other file in cur whose name ends in Sample.dat. The original is
        ' filtered out, and exactly one backup must remain.
        Dim backups As String() = Directory.GetFiles(Path.Combine(root, "cur"), "*Sample.dat").Where(Function(f) Path.GetFileName(f) <> "Sample.dat").ToArray()
        Assert.Single(backups)
        Assert.Equal("old", File.ReadAllText(backups(0)))
        Assert.Contains(messages, Function(m) m.Contains("1本のファイルをバージョンアップしました"))
    End Sub

    <Fact>
    Public Sub OlderOrMissingFiles_AreNotCopied_AndButton2Refuses()
        ' Absent.dat is listed but exists in neither folder. Sample.dat's new copy is older than
        ' the installed one, so neither file qualifies.
        Dim root As String = P_NewFolder("Sample.dat", "Absent.dat")
        File.WriteAllText(Path.Combine(root, "cur", "Sample.dat"), "installed")
        File.SetLastWriteTime(Path.Combine(root, "cur", "Sample.dat"), New DateTime(2025, 6, 1))
        File.WriteAllText(Path.Combine(root, "new", "Sample.dat"), "older")
        File.SetLastWriteTime(Path.Combine(root, "new", "Sample.dat"), New DateTime(2020, 1, 1))
        Dim messages As New List(Of String)
        Using frm As WiseVeUp.frmMain = P_Checked(root, messages)
            Assert.Contains("(更新対象外)", frm.txtInfoNew.Text)
            ' The check itself already reports that nothing can be updated, before Button2 is
            ' pressed.
            Assert.Contains(messages, Function(m) m.Contains("バージョンアップ対象ファイルがありません"))
            Using New MsgCloser(messages)
                P_Call(frm, "Button_Click", frm.Button2, EventArgs.Empty)
            End Using
        End Using
        Assert.Equal("installed", File.ReadAllText(Path.Combine(root, "cur", "Sample.dat")))
        ' Only the original matches here, so Button2 made no backup.
        Assert.Single(Directory.GetFiles(Path.Combine(root, "cur"), "*Sample.dat"))
        Assert.Contains(messages, Function(m) m.Contains("選択したフォルダにバージョンアップ対象ファイルはありません"))
    End Sub

    <Fact>
    Public Sub MissingListFile_StopsWithAMessage()
        Dim root As String = P_NewFolder()
        ' This removes the list file, so P_ReadTargetFile has nothing to read.
        File.Delete(Path.Combine(root, "cur", "HHKDB_VU.dat"))
        Dim messages As New List(Of String)
        Using frm As New WiseVeUp.frmMain()
            S_Set(frm, "ObjCurrentPath", Path.Combine(root, "cur") & "\")
            S_Set(frm, "ObjStrVersionUpListFile", "HHKDB_VU.dat")
            Using New MsgCloser(messages)
                ' P_ReadTargetFile returns False and shows its message when the list file is
                ' missing.
                Assert.False(CBool(P_Call(frm, "P_ReadTargetFile")))
            End Using
        End Using
        Assert.Contains(messages, Function(m) m.Contains("環境設定ファイルがありません"))
    End Sub

    <Fact>
    Public Sub Closing_StartsTheProductAgain_NORRIDORForKind2()
        Dim root As String = P_NewFolder()
        Dim StrStarted As String = Path.Combine(root, "started")
        '導入先の NORRIDOR.exe の代わり: 起動されたら印を作るスクリプト
        File.WriteAllText(Path.Combine(root, "cur", "NORRIDOR.exe"), "#!/bin/sh" & vbLf & "touch '" & StrStarted & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x '" & Path.Combine(root, "cur", "NORRIDOR.exe") & "'").WaitForExit()
        WiseVeUp.ComMjVariable.PubIntProductOfKind = 2     '引数 2（NORRIDOR の バージョンアップ）
        Dim frm As New WiseVeUp.frmMain()
        ' Load is taken off because it reads the product kind from the command line.
        ' PubIntProductOfKind and ObjCurrentPath are set by hand instead.
        RemoveHandler frm.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), frm, "frmMain_Load"), EventHandler)
        S_Set(frm, "ObjCurrentPath", Path.Combine(root, "cur") & "\")
        frm.Show()
        frm.Close()
        ' The product starts as a separate process, so the test polls every 100 ms for up to 10
        ' seconds for the marker.
        Dim DteLimit As DateTime = DateTime.Now.AddSeconds(10)
        Do While Not File.Exists(StrStarted) AndAlso DateTime.Now < DteLimit
            Threading.Thread.Sleep(100)
        Loop
        Assert.True(File.Exists(StrStarted))
    End Sub

End Class

''' <summary>開いた ComFrmMsgBox の文言を控え、OK（はい）で閉じる。</summary>
Friend NotInheritable Class MsgCloser
    Implements IDisposable
    ''' <summary>
    ''' This is a Windows Forms timer, so it ticks only while a message loop runs on the thread that
    ''' created it, such as a modal box's loop.
    ''' </summary>
    Private ReadOnly ObjTimer As New Timer() With {.Interval = 100}
    Private ReadOnly ObjMessages As List(Of String)

    Public Sub New(ByVal messages As List(Of String))
        ObjMessages = messages
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' OpenForms is copied to a list first, because clicking a button closes the form and
        ' changes the collection.
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.Visible AndAlso frm.Name = "ComFrmMsgBox" Then
                ObjMessages.Add(WiseVeUp.ComMjMsgBox.PubStrMsgBoxMsgString)
                ' Button1 is tried before Button2, and only the first visible one is clicked. Exit
                ' For leaves only this inner loop.
                For Each StrName As String In New String() {"Button1", "Button2"}
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then CType(found(0), Button).PerformClick() : Exit For
                Next
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped before it is disposed, so no tick runs after the using block.
        ObjTimer.Stop()
        ObjTimer.Dispose()
    End Sub
End Class
