Imports System.Windows.Forms

''' <summary>
''' Answers the program's own modal dialogs while a test runs: every ComFrmMsgBox that opens is answered with its
''' first button (はい / OK) or, for <see cref="AnswerNo"/>, its second one, and its message is kept in
''' <see cref="Messages"/> (a system MessageBox is kept and closed too). Other modal forms named in <see cref="CloseForms"/> are closed as soon as they show.
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public AnswerNo As Boolean = False
    Public ReadOnly CloseForms As New List(Of String)
    ''' <summary>What to do, one step per tick, with a modal form of the named class while it is on view.</summary>
    Public ReadOnly Steps As New Dictionary(Of String, Queue(Of Action(Of Form)))
    Private ReadOnly ObjTimer As Timer
    Private ReadOnly ObjAnswered As New HashSet(Of Form)

    Public Sub New()
        ObjTimer = New Timer()
        ObjTimer.Interval = 100
        AddHandler ObjTimer.Tick, AddressOf S_Tick
        ObjTimer.Start()
    End Sub

    Private Sub S_Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not frm.Visible Then Continue For
            If ObjAnswered.Contains(frm) Then Continue For
            If frm.GetType().Name = "ComFrmMsgBox" Then
                ObjAnswered.Add(frm)
                Messages.Add(CarPrint8DB.ComMjMsgBox.PubStrMsgBoxMsgString)
                ' the buttons the message shows (the others are hidden or blank), in their tab order
                Dim btns = frm.Controls.Find("Button", True).Concat(
                           Enumerable.Range(1, 13).SelectMany(Function(i) frm.Controls.Find("Button" & i, True))) _
                           .OfType(Of Button)().Where(Function(b) b.Visible AndAlso b.Text <> "").OrderBy(Function(b) b.TabIndex).ToList()
                If btns.Count > 0 Then
                    Dim btn As Button = If(AnswerNo, btns.Last(), btns.First())
                    frm.BeginInvoke(New MethodInvoker(Sub() Click(btn)))
                Else
                    frm.Close()
                End If
            ElseIf frm.GetType().Name = "MessageBoxForm" Then
                ObjAnswered.Add(frm)
                ' System MessageBox (the programs show one on a database error): kept, then closed
                Messages.Add("MessageBox: " & frm.Text & ": " & String.Join(" ", frm.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
                frm.Close()
            ElseIf Steps.ContainsKey(frm.GetType().Name) AndAlso Steps(frm.GetType().Name).Count > 0 AndAlso
                   Not Application.OpenForms.Cast(Of Form)().Any(Function(o) o.Visible AndAlso
                       (o.GetType().Name = "ComFrmMsgBox" OrElse o.GetType().Name = "MessageBoxForm")) Then
                ' (only while no message of that step is still open)
                ' run from the message queue, not inside Tick: Mono's timer does not tick again while its handler runs,
                ' and the step may open further dialogs that need answering
                Dim stepNow As Action(Of Form) = Steps(frm.GetType().Name).Dequeue()
                Dim target As Form = frm
                frm.BeginInvoke(New MethodInvoker(Sub() stepNow(target)))
            ElseIf CloseForms.Contains(frm.GetType().Name) Then
                frm.Close()
            End If
        Next
    End Sub

    ''' <summary>Presses a button (or calls a private method) of a form as the user's click would.</summary>
    Public Shared Sub Click(ByVal btn As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(btn, New Object() {EventArgs.Empty})
    End Sub

    Public Shared Sub CallPrivate(ByVal frm As Form, ByVal name As String, ParamArray args As Object())
        frm.GetType().GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, args)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
    End Sub
End Class
