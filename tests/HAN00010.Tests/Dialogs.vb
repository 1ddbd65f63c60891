Imports System.Windows.Forms

''' <summary>
''' Answers the program's own modal dialogs while a test runs: every ComFrmMsgBox that opens is answered with its
''' first button (はい / OK) or, with <see cref="AnswerNo"/>, its second one; its message is kept in
''' <see cref="Messages"/>. Other modal forms are handed to <see cref="OnForm"/> (which may fill and close them).
''' </summary>
Friend NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public AnswerNo As Boolean = False
    Public OnForm As Action(Of Form)
    Private ReadOnly ObjTimer As Timer
    Private ReadOnly ObjBusy As New HashSet(Of Form)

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
                Messages.Add(HAN00010.ComMjMsgBox.PubStrMsgBoxMsgString)
                'OK だけのときは Button2、はい/いいえ は Button1 / Button3
                Dim btn As Control = Nothing
                For Each StrName As String In If(AnswerNo, New String() {"Button3", "Button2"}, New String() {"Button1", "Button2"})
                    Dim found As Control() = frm.Controls.Find(StrName, True)
                    If found.Length > 0 AndAlso found(0).Visible Then btn = found(0) : Exit For
                Next
                If btn IsNot Nothing Then
                    CType(btn, Button).PerformClick()
                Else
                    frm.Close()
                End If
            ElseIf frm.Name = "ComFrmMsgDummy" Then
                'closes itself when shown; a second showing of the same instance is closed here
                frm.Close()
            ElseIf frm.Modal AndAlso OnForm IsNot Nothing AndAlso Not ObjBusy.Contains(frm) Then
                'run outside this Tick, so that dialogs the form opens while closing are answered by later ticks
                ObjBusy.Add(frm)
                Dim frmTarget As Form = frm
                frm.BeginInvoke(New Action(Sub()
                                               Try
                                                   OnForm(frmTarget)
                                               Finally
                                                   ObjBusy.Remove(frmTarget)
                                               End Try
                                           End Sub))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ObjTimer.Stop()
        ObjTimer.Dispose()
    End Sub
End Class
