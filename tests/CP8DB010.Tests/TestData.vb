Option Strict Off
Imports System.Windows.Forms
Imports CP8DB010

''' <summary>
''' One test's data folder (AllData.mdb from data-schema) with the fields the caller's command line sets pointed at it
''' (under the test runner the command line holds no tab, so the program's start keeps them); answers message boxes
''' (first button) and keeps their text.
''' </summary>
Friend NotInheritable Class TestData
    Implements IDisposable

    Public ReadOnly Path As String
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly ObjTimer As New Timer()

    Public Sub New(ByVal InStrMode As String)
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TestData).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "cp8db010test_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Path)
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        ' exe\TempDat1.mdb: the template the start copies to TEMP\
        Dim StrTemp As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frm_Main).Assembly.Location), "TempDat1.mdb")
        If Not IO.File.Exists(StrTemp) Then System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, "TempDat1.sql"), StrTemp)
        ComMjVariable.PubStrDataPath = Path & "\"
        ComMjVariable.PubStrUserId = "tester"
        ComMjVariable.PubStrCtrl001 = InStrMode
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
