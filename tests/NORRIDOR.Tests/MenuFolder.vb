Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' The program folder NORRIDOR starts from (WiseVeUp starts it with no arguments), made for one test: a copy of
''' NORRIDOR.exe, CP8GETE2.dll / CP8GETNTP.dll from bin/, TempDat1.mdb, an HHKEVRON.DLL that the licence reader cannot
''' decode (so the program runs as the evaluation version, as the code does), and Data\ with the databases made from
''' data-schema/*.sql. My.Application.Info points at the copy, so PubStrCurrentPath is this folder.
''' Every message box is answered with its first button (はい / OK) and its text kept in Messages.
''' </summary>
Friend NotInheritable Class MenuFolder
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "norridor_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>What to do with a modal form of the program other than a message box (by form name).</summary>
    Public ReadOnly OnForm As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly ObjTimer As New Timer() With {.Interval = 100}
    Private ReadOnly ObjOldInfo As AssemblyInfo
    Private Shared ReadOnly ObjInfoField As FieldInfo =
        GetType(ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.Instance Or BindingFlags.NonPublic)

    Public Shared ReadOnly Property RepoRoot As String
        Get
            Dim root As String = Path.GetDirectoryName(GetType(MenuFolder).Assembly.Location)
            Do Until Directory.Exists(Path.Combine(root, "data-schema"))
                root = Path.GetDirectoryName(root)
            Loop
            Return root
        End Get
    End Property

    Public Sub New(Optional ByVal withData As Boolean = True)
        Directory.CreateDirectory(Path.Combine(Folder, "Data"))
        File.Copy(GetType(NORRIDOR.frm_Main).Assembly.Location, Exe("NORRIDOR.exe"))
        For Each name As String In {"CP8GETE2.dll", "CP8GETNTP.dll", "CP8DB011.exe"}
            File.Copy(Path.Combine(RepoRoot, "bin", name), Exe(name))
        Next
        ' the HHK licence layout (hex digit pairs, stored reversed) with nothing a decoder could read
        Dim sb As New Text.StringBuilder()
        For Each c As Char In String.Concat(Enumerable.Repeat("1,2,3" & vbTab & "4,5,6" & vbCrLf, 12))
            sb.Append(StrReverse(Hex(AscW(c)).PadLeft(2, "0"c)))
        Next
        File.WriteAllText(Exe("HHKEVRON.DLL"), "31" & StrReverse(sb.ToString()) & vbCrLf)
        System.Data.OleDb.JetData.MakeDatabase(Path.Combine(RepoRoot, "data-schema", "TempDat1.sql"), Exe("TempDat1.mdb"))
        If withData Then
            For Each db As String In {"AllData", "PrtData", "ZdataLog", "PostNo"}
                System.Data.OleDb.JetData.MakeDatabase(Path.Combine(RepoRoot, "data-schema", db & ".sql"), DataFile(db & ".mdb"))
            Next
        End If
        Dim app = NORRIDOR.My.MyProject.Application
        ObjOldInfo = app.Info
        ObjInfoField.SetValue(app, New AssemblyInfo(Assembly.LoadFile(Exe("NORRIDOR.exe"))))
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If frm.Name = "ComFrmMsgBox" Then
                Messages.Add(NORRIDOR.ComMjMsgBox.PubStrMsgBoxMsgString)
                Dim btn = frm.Controls.Find("Button1", True).Concat(frm.Controls.Find("Button2", True)).FirstOrDefault(Function(b) b.Visible)
                If btn IsNot Nothing Then CType(btn, Button).PerformClick() Else frm.Close()
            ElseIf frm.GetType().Name.Contains("MessageBox") Then
                frm.Close()                                   ' the licence reader's MsgBox
            ElseIf frm.Name = "ComFrmMsgDummy" Then
                frm.Close()
            ElseIf OnForm.ContainsKey(frm.Name) AndAlso frm.Modal Then
                Dim act = OnForm(frm.Name)
                OnForm.Remove(frm.Name)
                frm.BeginInvoke(New Action(Sub() act(frm)))
            End If
        Next
    End Sub

    Public Function Exe(ByVal name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    Public Function DataFile(ByVal name As String) As String
        Return Path.Combine(Folder, "Data", name)
    End Function

    ''' <summary>Makes the menu and lets its Load run. Its FormClosed ends the process (End), so that handler is taken off.</summary>
    Public Function ShowMenu() As NORRIDOR.frm_Main
        Dim f As New NORRIDOR.frm_Main()
        RemoveHandler f.FormClosed, CType([Delegate].CreateDelegate(GetType(FormClosedEventHandler), f, "frm_Main_FormClosed"), FormClosedEventHandler)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Presses a button as a mouse click does (also when its tab is not on view).</summary>
    Public Shared Sub Press(ByVal btn As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(btn, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>The line a program started by the menu got: the program is the CP8DB011 stand-in, which logs it.</summary>
    Public Function StartedWith(ByVal exeName As String, ByVal press As Action) As String
        File.Copy(Exe("CP8DB011.exe"), Exe(exeName), True)
        press()
        Return File.ReadAllLines(Exe("CP8DB011_LOG.TXT"), Text.Encoding.UTF8).Last(Function(l) l.Contains(vbTab)).Trim(""""c)
    End Function

    Public Function Sql(ByVal db As String, ByVal text As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DataFile(db))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(text, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
        ObjInfoField.SetValue(NORRIDOR.My.MyProject.Application, ObjOldInfo)
        Try
            NORRIDOR.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            Directory.Delete(Folder, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
