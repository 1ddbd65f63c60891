Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' One test's data folder (AllData.mdb from data-schema/AllData.sql) and the arguments the menus pass
''' ("mSetEtcMyName": the nine common fields, then "1" and the product kind), read through the program's own
''' P_GetCommandLineSplit. Message boxes (ComFrmMsgBox) are answered with OK and their text kept in Messages.
''' </summary>
Friend NotInheritable Class SettingsFolder
    Implements IDisposable

    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "cp8db004_" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly ObjTimer As New Timer() With {.Interval = 100}

    Public Sub New()
        IO.Directory.CreateDirectory(Path)
        Dim root As String = IO.Path.GetDirectoryName(GetType(SettingsFolder).Assembly.Location)
        Do Until IO.Directory.Exists(IO.Path.Combine(root, "data-schema"))
            root = IO.Path.GetDirectoryName(root)
        Loop
        System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(root, "data-schema", "AllData.sql"), IO.Path.Combine(Path, "AllData.mdb"))
        CP8DB004.MjComStringProc.P_GetCommandLineSplit(String.Join(vbTab, {"PID", "社名１", "社名２", "100-0001", "東京都", "千代田区",
                                                                           "True", "CP8DB004", Path & "\", "1", "2"}))
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.Visible AndAlso frm.Name = "ComFrmMsgBox" Then
                Messages.Add(CP8DB004.ComMjMsgBox.PubStrMsgBoxMsgString)
                frm.Close()
            End If
        Next
    End Sub

    ''' <summary>The form as Load leaves it: the database open and the stored settings read by P_FormSet.</summary>
    Public Function Open() As CP8DB004.frm_Main
        Xunit.Assert.True(CP8DB004.ComMjOLE.P_JetMdbOpenDataMDB())
        Dim f As New CP8DB004.frm_Main()
        Xunit.Assert.True(CType([Call](f, "P_FormSet"), Boolean))
        Return f
    End Function

    ''' <summary>Closing the form as F12 / CmdExit do: FormClosing checks and saves, FormClosed closes the database; returns whether the close went on.</summary>
    Public Shared Function Close(ByVal f As CP8DB004.frm_Main) As Boolean
        Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
        [Call](f, "frm_Main_FormClosing", f, e)
        If e.Cancel Then Return False
        [Call](f, "SetJisha_FormClosed", f, New FormClosedEventArgs(CloseReason.UserClosing))   ' closes the database
        Return True
    End Function

    Public Shared Function [Call](ByVal f As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, args)
    End Function

    Public Function Stored(ByVal key As Integer, ByVal col As String) As Object
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Path, "AllData.mdb"))
            cn.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand("SELECT " & col & " FROM TblMfCarEtc WHERE GrpCd = 10 AND DtlKey = " & key, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
        Try
            CP8DB004.ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
