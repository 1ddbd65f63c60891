Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' The program folder the main menu starts from, made for one test in a temporary folder: a copy of CarPrint8DB.exe,
''' the programs and dlls the start checks for (CP8DB011.exe, CP8GETE2.dll, CP8GETNTP.dll, from the build's bin/),
''' TempDat1.mdb, and the data folder Data\ with the databases made from data-schema/*.sql. My.Application.Info is
''' pointed at the copied exe, so PubStrCurrentPath (S_InitializeGlobal) is this folder, as when the exe runs from it.
''' </summary>
Friend NotInheritable Class MenuFolder
    Implements IDisposable

    Private ReadOnly ObjTmp As New TempFolder()
    Private ReadOnly ObjOldInfo As AssemblyInfo
    Private Shared ReadOnly ObjInfoField As FieldInfo =
        GetType(ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.Instance Or BindingFlags.NonPublic)

    Public Shared ReadOnly Property RepoRoot As String
        Get
            Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(MenuFolder).Assembly.Location), "..", "..", ".."))
        End Get
    End Property

    ''' <summary>A file of the build's bin/.</summary>
    Public Shared Function Bin(ByVal name As String) As String
        Return Path.Combine(RepoRoot, "bin", name)
    End Function

    Public Sub New(Optional ByVal withCP8DB011 As Boolean = True)
        File.Copy(GetType(CarPrint8DB.faMainMenu).Assembly.Location, Exe("CarPrint8DB.exe"))
        For Each name As String In {"CP8GETE2.dll", "CP8GETNTP.dll", "Mono.Data.Sqlite.dll"}
            File.Copy(Bin(name), Exe(name))
        Next
        If withCP8DB011 Then File.Copy(Bin("CP8DB011.exe"), Exe("CP8DB011.exe"))
        Directory.CreateDirectory(DataDir)
        Schema("TempDat1", Exe("TempDat1.mdb"))
        For Each db As String In {"AllData", "PrtData", "ZdataLog", "PostNo"}
            Schema(db, Path.Combine(DataDir, db & ".mdb"))
        Next
        Dim app = CarPrint8DB.My.MyProject.Application
        ObjOldInfo = app.Info
        ObjInfoField.SetValue(app, New AssemblyInfo(Assembly.LoadFile(Exe("CarPrint8DB.exe"))))
    End Sub

    ''' <summary>The .mdb (a SQLite file, stubs/JetOleDb) from data-schema/NAME.sql, as ./start.sh --data makes it with sqlite3.</summary>
    Private Shared Sub Schema(ByVal db As String, ByVal mdb As String)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & mdb)
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(File.ReadAllText(Path.Combine(RepoRoot, "data-schema", db & ".sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>A file in the program folder.</summary>
    Public Function Exe(ByVal name As String) As String
        Return ObjTmp.File(name)
    End Function

    Public ReadOnly Property Folder As String
        Get
            Return ObjTmp.Path
        End Get
    End Property

    Public ReadOnly Property DataDir As String
        Get
            Return ObjTmp.File("Data")
        End Get
    End Property

    ''' <summary>
    ''' Makes the main menu and lets its Load run (Show). Its FormClosed ends the process (End), which would end the test
    ''' runner too, so that one handler is taken off.
    ''' </summary>
    Public Function ShowMenu() As CarPrint8DB.faMainMenu
        Dim f As New CarPrint8DB.faMainMenu()
        Dim d = CType([Delegate].CreateDelegate(GetType(Windows.Forms.FormClosedEventHandler), f, "faMainMenu_FormClosed"),
                      Windows.Forms.FormClosedEventHandler)
        RemoveHandler f.FormClosed, d
        f.Show()
        Windows.Forms.Application.DoEvents()
        Return f
    End Function

    ''' <summary>Shows the main menu (<see cref="ShowMenu"/>), runs a test's steps with it up and closes it afterwards.</summary>
    Public Sub WithMenu(ByVal act As Action(Of CarPrint8DB.faMainMenu))
        Dim f As CarPrint8DB.faMainMenu = ShowMenu()
        Try
            act(f)
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>Runs a test's steps with the main menu up (its start makes the tables) and closes the menu afterwards.</summary>
    Public Shared Sub WithMenu(ByVal act As Action(Of MenuFolder, CarPrint8DB.faMainMenu, Dialogs))
        Using m As New MenuFolder(), dlg As New Dialogs()
            m.WithMenu(Sub(f) act(m, f, dlg))
        End Using
    End Sub

    ''' <summary>
    ''' Runs a test's steps with a desktop opener xdg-open of this folder first on PATH, which writes each target it is
    ''' handed (a URL, a file) as a line; the steps get a reader of those lines that waits up to 5 s for as many as asked.
    ''' </summary>
    Public Sub WithOpener(ByVal act As Action(Of Func(Of Integer, String())))
        Dim opened As String = Exe("opened.txt")
        File.WriteAllText(Exe("xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & opened & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x '" & Exe("xdg-open") & "'").WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & oldPath)
        Try
            act(Function(n)
                    For i As Integer = 1 To 50
                        If File.Exists(opened) AndAlso File.ReadAllLines(opened).Length >= n Then Exit For
                        Threading.Thread.Sleep(100)
                    Next
                    Return If(File.Exists(opened), File.ReadAllLines(opened), New String() {})
                End Function)
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub

    ''' <summary>Presses a menu button as a click does (also when its tab is not the one on view).</summary>
    Public Shared Sub Press(ByVal btn As Windows.Forms.Button)
        GetType(Windows.Forms.Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(btn, New Object() {EventArgs.Empty})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjInfoField.SetValue(CarPrint8DB.My.MyProject.Application, ObjOldInfo)
        Try
            CarPrint8DB.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        ObjTmp.Dispose()
    End Sub
End Class
