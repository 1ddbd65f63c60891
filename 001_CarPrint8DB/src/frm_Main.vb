' Catches F10 on the main form and sends it to S_CmdF10KeyRun.
Imports System.Windows.Forms

Public Class frm_Main

    Private Sub S_CmdF10KeyRun()

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            ' Returning True marks F10 as handled.
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)


    End Function

   
End Class
