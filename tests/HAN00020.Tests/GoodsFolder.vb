Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' One test's data folder (AllData.mdb from data-schema/AllData.sql brought to the newest layout by the table checks)
''' and the arguments the menu "mSetItem" passes (the nine common fields, then "1" admin and "1" = 販売管理 →
''' TblMfShohinHan), read through the program's own P_GetCommandLineSplit. frm_Main is the default instance, as
''' the sub-forms read frm_Main.ObjStrTargetMaster through it. Message boxes are answered with their first button
''' (はい / OK) and their text kept in Messages; other modal forms go to OnForm.
''' </summary>
Friend NotInheritable Class GoodsFolder
    Implements IDisposable

    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "han00020_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Messages As New List(Of String)
    Public OnForm As Action(Of Form)
    Private ReadOnly ObjTimer As New Timer() With {.Interval = 100}
    Private ReadOnly ObjHanded As New HashSet(Of Form)
    Public Main As HAN00020.frm_Main

    Public Sub New()
        IO.Directory.CreateDirectory(Path)
        Dim root As String = IO.Path.GetDirectoryName(GetType(GoodsFolder).Assembly.Location)
        Dim bin As String = root
        Do Until IO.Directory.Exists(IO.Path.Combine(root, "data-schema"))
            root = IO.Path.GetDirectoryName(root)
        Loop
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(root, "data-schema", "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(root, "data-schema", "PostNo.sql"), IO.Path.Combine(Path, "PostNo.mdb"))   ' the import form opens it
        ' Load copies <exe folder>\TempDat1.mdb to TEMP (S_InitializeGlobalGetOtherPath: the exe is the test runner here)
        Dim exe As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location)
        If Not IO.File.Exists(IO.Path.Combine(exe, "TempDat1.mdb")) Then
            System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(root, "data-schema", "TempDat1.sql"), IO.Path.Combine(exe, "TempDat1.mdb"))
        End If
        HAN00020.MjComStringProc.P_GetCommandLineSplit(String.Join(vbTab, {"PID", "社名１", "社名２", "100-0001", "東京都", "千代田区",
                                                                           "True", "HAN00020", Path & "\", "1", "1"}))
        HAN00020.ComMjVariable.PubStrDataPath = Path & "\"
        HAN00020.ComMjTableCheck.AP_CheckMdbTableAndLayout()
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
        Main = HAN00020.My.MyProject.Forms.frm_Main
        Main.Show()                                   ' Load: arguments, database, combos
        Application.DoEvents()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If frm.Name = "ComFrmMsgBox" Then
                Messages.Add(HAN00020.ComMjMsgBox.PubStrMsgBoxMsgString)
                For Each StrName As String In {"Button1", "Button2"}
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then CType(found(0), Button).PerformClick() : Exit For
                Next
                If frm.Visible Then frm.Close()
            ElseIf frm.Name = "ComFrmMsgDummy" Then
                frm.Close()
            ElseIf frm.Modal AndAlso OnForm IsNot Nothing AndAlso ObjHanded.Add(frm) Then
                Dim f As Form = frm
                Dim a As Action(Of Form) = OnForm
                OnForm = Nothing
                frm.BeginInvoke(New Action(Sub() a(f)))
            End If
        Next
    End Sub

    Public Shared Function [Call](ByVal f As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, args)
    End Function

    ''' <summary>An F key as the button click does it.</summary>
    Public Sub Key(ByVal btn As Button)
        [Call](Main, "CmdFkey_Click", btn, EventArgs.Empty)
    End Sub

    Public Function Scalar(ByVal sql As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
        Try
            Main.GetType().GetField("ObjShtEntryMode", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Main, CShort(0))   ' FormClosing refuses modes 2/3
        Catch ex As Exception
        End Try
        Try
            Main.Close()
            Main.Dispose()
        Catch ex As Exception
        End Try
        Try
            HAN00020.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
