Option Strict Off
Imports System.Windows.Forms

''' <summary>
''' One test's data folder (AllData.mdb from data-schema) with the fields the caller's command line sets pointed at it
''' (under the test runner the command line holds no tab, so the program's start keeps them); answers message boxes
''' (first button) and keeps their text. Shared by the tests of CP8DB002, CP8DB003, CP8DB010 and CP8DB015 (linked):
''' frm_Main, ComMjVariable, ComMjMsgBox and ComMjOLE are the program's own (the test project's parent namespace).
''' </summary>
Friend NotInheritable Class TestData
    Implements IDisposable

    Public ReadOnly Path As String
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Handed the next other modal form that opens (once).</summary>
    Public OnForm As Action(Of Form)
    Private ReadOnly ObjTimer As New Timer()

    ''' <summary>InStrCtrl001/InStrCtrl002: the program's own arguments (command-line fields 10 and 11).</summary>
    Public Sub New(ByVal InStrCtrl001 As String, ByVal InStrCtrl002 As String)
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TestData).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), GetType(frm_Main).Assembly.GetName().Name.ToLower() & "test_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Path)
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        ' exe\TempDat1.mdb: the template the start copies to TEMP\ (the exe's folder is the runner's, Application.StartupPath)
        Dim StrTemp As String = IO.Path.Combine(Application.StartupPath, "TempDat1.mdb")
        If Not IO.File.Exists(StrTemp) Then System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), StrTemp)
        ComMjVariable.PubStrDataPath = Path & "\"
        ComMjVariable.PubStrUserId = "tester"
        ComMjVariable.PubStrCtrl001 = InStrCtrl001
        ComMjVariable.PubStrCtrl002 = InStrCtrl002
        ObjTimer.Interval = 100
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.Visible AndAlso frm.Name = "ComFrmMsgBox" Then
                Messages.Add(ComMjMsgBox.PubStrMsgBoxMsgString)
                For Each StrName As String In New String() {"Button1", "Button2"}
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then CType(found(0), Button).PerformClick() : Exit For
                Next
            ElseIf frm.Visible AndAlso frm.Modal AndAlso OnForm IsNot Nothing Then
                Dim frmTarget As Form = frm
                Dim act As Action(Of Form) = OnForm
                OnForm = Nothing
                frm.BeginInvoke(New Action(Sub() act(frmTarget)))
            End If
        Next
    End Sub

    Public Function Scalar(ByVal InStrSql As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(InStrSql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Exec(ByVal InStrSql As String)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(InStrSql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Starts the program's start form as the caller does (Load reads the fields set above).</summary>
    Public Shared Function ShowMain() As frm_Main
        Dim frm As New frm_Main
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Types a value into a grid cell as the user does (current cell, edit, leave the cell).</summary>
    Public Shared Sub TypeCell(ByVal InGrid As DataGridView, ByVal InIntCol As Integer, ByVal InIntRow As Integer, ByVal InStrValue As String)
        InGrid.CurrentCell = InGrid(InIntCol, InIntRow)
        InGrid.BeginEdit(True)
        InGrid.EditingControl.Text = InStrValue
        InGrid.NotifyCurrentCellDirty(True)
        InGrid.EndEdit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
        If ComMjOLE.PubBlnOpenModeData Then ComMjOLE.S_JetMdbCloseDataMdb()
    End Sub
End Class
