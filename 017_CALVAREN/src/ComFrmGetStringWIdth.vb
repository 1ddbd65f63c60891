''' <summary>
''' Measures a print width through P_GetNeedPrintWIdth while the form paints, reading three shared
''' string settings and storing the result as text in PubStrCtrl007. When PubStrCtrl006 is "1" the
''' form hides itself, draws on PictureBox1 to trigger drawing, and closes itself after the first
''' paint. Otherwise it shows a waiting message and sets a 100 ms timer interval.
''' </summary>
Public Class ComFrmGetStringWIdth

    Private Sub ComFrmGetStringWIdth_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ComFrmGetStringWIdth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.ShowInTaskbar = False

        'init
        If PubStrCtrl006 = "1" Then

            'ドローイベントを発生させる
            Me.Hide()

            Dim g As Graphics = Me.PictureBox1.CreateGraphics
            g.DrawLine(Pens.AliceBlue, 0, 0, 1, 1)
            g.Dispose()


        Else
            Me.lblInfo.Text = "処理中" & vbCrLf & "お待ち下さい。"
            Me.Timer1.Interval = 100
        End If

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim g As Graphics = Me.PictureBox1.CreateGraphics
        g.DrawLine(Pens.AliceBlue, 0, 0, 1, 1)

    End Sub

    Private Sub ComFrmGetStringWIdth_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        If PubStrCtrl008 <> "" And PubStrCtrl009 <> "" And PubStrCtrl010 <> "" Then
            ' The width is computed only when all three inputs are non-empty; otherwise
            ' PubStrCtrl007 keeps its previous value.
            PubStrCtrl007 = CStr(P_GetNeedPrintWIdth(e, PubStrCtrl008, PubStrCtrl009, PubStrCtrl010))
        End If

        If PubStrCtrl006 = "1" Then
            ' Closing here raises FormClosed, which disposes the form.
            Me.Close()
        End If

    End Sub

    Private Sub S_CmdF10KeyRun()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                              ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Returning True marks F10 as handled, so the base class never processes it.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return True

        End If
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

End Class
