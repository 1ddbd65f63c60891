Option Strict Off
Option Explicit On

''' <summary>
''' fNiniHoken（任意保険）: 諸経費画面の CmdNiniHoken が開くが、どこにもない。
''' 任意保険の金額は諸経費画面の各欄（txt任意…）で入力するため、ここは案内だけの素朴なダイアログ。
''' </summary>
Friend Class fNiniHoken
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        lblInfo = New System.Windows.Forms.Label()
        CmdExit = New System.Windows.Forms.Button()
        lblInfo.Location = New System.Drawing.Point(12, 12)
        lblInfo.Size = New System.Drawing.Size(360, 40)
        lblInfo.Text = "任意保険の金額は諸経費画面の任意保険欄で入力して下さい。"
        CmdExit.Location = New System.Drawing.Point(272, 60)
        CmdExit.Size = New System.Drawing.Size(100, 28)
        CmdExit.Text = "閉じる"
        Me.Controls.Add(lblInfo)
        Me.Controls.Add(CmdExit)
        ' Esc presses CmdExit, so its Click handler closes the form the same way a mouse click
        ' does.
        Me.CancelButton = CmdExit
        ' A width of 384 leaves a 12-pixel margin on each side: the label spans 12 to 372, and the
        ' button spans 272 to 372, ending at the same edge.
        Me.ClientSize = New System.Drawing.Size(384, 100)
        ' The fixed dialog border stops the user from resizing the form, so the hard-coded
        ' positions above stay aligned.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "任意保険"
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

End Class
