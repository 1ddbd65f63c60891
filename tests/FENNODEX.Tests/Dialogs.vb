Imports System.Windows.Forms

''' <summary>
''' Answers the program's own modal dialogs while a test runs: every ComFrmMsgBox is answered with its first button
''' (はい / OK) or, with <see cref="AnswerNo"/>, its second; its message is kept in <see cref="Messages"/>. Other modal
''' forms are handed once to <see cref="OnForm"/> (which may fill and close them).
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Exceptions thrown by <see cref="OnForm"/> (the form is closed then).</summary>
    Public ReadOnly Errors As New List(Of Exception)
    Public AnswerNo As Boolean = False
    Public OnForm As Action(Of Form)
    Private ReadOnly ObjTimer As Timer
    Private ReadOnly ObjSeen As New Dictionary(Of Form, DateTime)
    Private ReadOnly ObjPending As New Dictionary(Of Form, DateTime)

    Public Sub New()
        ObjTimer = New Timer()
        ObjTimer.Interval = 100
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If frm.Name = "ComFrmMsgBox" Then
                Messages.Add(FENNODEX.ComMjMsgBox.PubStrMsgBoxMsgString)
                Dim btn As Control() = frm.Controls.Find(If(AnswerNo, "Button3", "Button1"), True)
                If btn.Length > 0 AndAlso btn(0).Visible Then
                    CType(btn(0), Button).PerformClick()
                End If
                If frm.Visible Then frm.Close()
            ElseIf frm.GetType().FullName.Contains("MessageBox") Then
                Dim StrBoxText As String = String.Join(" ", frm.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) CStr(fi.GetValue(frm))))
                Messages.Add("MessageBox: " & frm.Text & ": " & StrBoxText)
                frm.Close()
            ElseIf frm.Modal AndAlso OnForm IsNot Nothing AndAlso Not ObjSeen.ContainsKey(frm) AndAlso frm.Name <> "ComFrmMsgDummy" AndAlso frm.IsHandleCreated AndAlso Not frm.IsDisposed Then
                ' Handed over a second after it first shows, when its Load (which may pump messages) is over.
                If Not ObjPending.ContainsKey(frm) Then ObjPending.Add(frm, DateTime.Now)
                If DateTime.Now - ObjPending(frm) < TimeSpan.FromSeconds(1) Then Continue For
                ObjSeen.Add(frm, DateTime.Now)
                ' Run after this tick returns, so that dialogs the handler opens are answered by later ticks.
                Dim f As Form = frm
                frm.BeginInvoke(New MethodInvoker(Sub()
                                                      Try
                                                          OnForm(f)
                                                          ' The handler is done with the form: one it left open would hold the test for ever.
                                                          If Not f.IsDisposed AndAlso f.Visible Then
                                                              Messages.Add("left open: " & f.Name)
                                                              f.Close()
                                                          End If
                                                      Catch ex As Exception
                                                          Errors.Add(ex)
                                                          f.Close()
                                                      End Try
                                                  End Sub))
            ElseIf ObjSeen.ContainsKey(frm) AndAlso DateTime.Now - ObjSeen(frm) > TimeSpan.FromSeconds(20) Then
                ' A form its handler could not close (e.g. closed while it was still loading) would hold the run.
                Messages.Add("stuck: " & frm.Name)
                frm.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
    End Sub
End Class
