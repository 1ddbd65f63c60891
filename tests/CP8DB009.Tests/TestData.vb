Option Strict Off
Imports System.Windows.Forms
Imports CP8DB009

''' <summary>
''' One test's data folder (AllData/PrtData/PostNo from data-schema, brought to the newest layout by the program's own
''' table checks) with the program's globals pointed at it; answers the program's message boxes (first button) and
''' keeps their text. Private routines of the forms are reached by name (the start reads the process command line).
''' </summary>
Friend NotInheritable Class TestData
    Implements IDisposable

    Public ReadOnly Path As String
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' When True, the message box is answered with Button3 if it is visible, otherwise with
    ''' Button2.
    ''' </summary>
    Public AnswerNo As Boolean = False
    ''' <summary>Handed the next other modal form that opens (once).</summary>
    Public OnForm As Action(Of Form)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so it keeps running while the program's modal
    ''' loops wait.
    ''' </summary>
    Private ReadOnly ObjTimer As New Timer()

    Public Sub New()
        ' The schema folder is found three levels up from the test assembly.
        Dim StrSchema As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TestData).Assembly.Location), "..", "..", "..", "data-schema"))
        Path = IO.Path.Combine(IO.Path.GetTempPath(), "cp8db009test_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(Path, "TEMP"))
        For Each StrDb As String In New String() {"AllData", "PrtData", "PostNo"}
            System.Data.OleDb.JetData.MakeDatabase(IO.Path.Combine(StrSchema, StrDb & ".sql"), IO.Path.Combine(Path, StrDb & ".mdb"))
        Next
        ' Paths here end with "\" because the program appends file names to them directly.
        ComMjVariable.PubStrDataPath = Path & "\"
        ComMjVariable.S_InitializeGlobalGetOtherPath()
        ComMjVariable.PubStrCurrentPath = Path & "\"
        ComMjVariable.PubStrPostNoPath = Path & "\"
        ComMjVariable.PubDblAdjustFactor = 1
        ComMjVariable.PubBlnDemo = False
        ComMjVariable.PubStrUserId = "tester"
        ComMjVariable.PubStr_UserName1 = "テスト自動車"
        ComMjVariable.PubStrLimitMaxDate = "2099/12/31"
        ' Closes any connection left open by an earlier test before the new AllData.mdb is opened.
        If ComMjOLE.PubBlnOpenModeData Then ComMjOLE.S_JetMdbCloseDataMdb()
        If Not ComMjOLE.P_JetMdbOpenDataMDB() Then Throw New InvalidOperationException("AllData.mdb did not open")
        ' The table check runs on the open database and brings the new files up to the newest
        ' layout.
        ComMjTableCheck.AP_CheckMdbTableAndLayout()
        ' Reopens the database if the check left it closed.
        If Not ComMjOLE.PubBlnOpenModeData Then ComMjOLE.P_JetMdbOpenDataMDB()
        ObjTimer.Interval = 100
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If frm.Name = "ComFrmMsgBox" Then
                Messages.Add(ComMjMsgBox.PubStrMsgBoxMsgString)
                ' The first visible button in the list is clicked, and the rest are skipped.
                For Each StrName As String In If(AnswerNo, New String() {"Button3", "Button2"}, New String() {"Button1", "Button2"})
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then CType(found(0), Button).PerformClick() : Exit For
                Next
            ElseIf frm.Name = "ComFrmMsgDummy" Then
                frm.Close()
            ElseIf frm.Modal AndAlso OnForm IsNot Nothing Then
                Dim frmTarget As Form = frm
                ' OnForm is copied and cleared before posting, so a later tick cannot hand the
                ' same handler to another form.
                Dim ActTarget As Action(Of Form) = OnForm
                OnForm = Nothing
                ' BeginInvoke runs the handler after the tick returns, inside the modal form's
                ' message loop.
                frm.BeginInvoke(New Action(Sub() ActTarget(frmTarget)))
            End If
        Next
    End Sub

    ''' <summary>Calls a (private) routine of a form by name.</summary>
    Public Shared Function Run(ByVal InObj As Object, ByVal InStrName As String, ParamArray InArgs() As Object) As Object
        ' Public is included so public routines can also be called; a missing name makes GetMethod
        ' return Nothing, and Invoke then fails.
        Return InObj.GetType().GetMethod(InStrName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(InObj, InArgs)
    End Function

    Public Function Scalar(ByVal InStrSql As String) As Object
        ' The command type is taken from the program's own assembly so that it matches the type of
        ' PubCnDat; Option Strict Off lets ExecuteScalar bind late.
        Dim TypCmd As Type = GetType(ComMjOLE).Assembly.GetType("System.Data.OleDb.OleDbCommand")
        Dim cmd As Object = Activator.CreateInstance(TypCmd, New Object() {InStrSql, ComMjOLE.PubCnDat})
        Return cmd.ExecuteScalar()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first so that no tick runs while the database is closed and the
        ' folder is deleted; failures in those two steps are ignored.
        ObjTimer.Stop()
        ObjTimer.Dispose()
        Try
            ComMjOLE.S_JetMdbCloseDataMdb()
        Catch ex As Exception
        End Try
        Try
            IO.Directory.Delete(Path, True)
        Catch ex As Exception
        End Try
    End Sub
End Class
