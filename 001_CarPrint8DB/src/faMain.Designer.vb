<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class faMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'faMain
        '
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Name = "faMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "車販データ作成"
        Me.ResumeLayout(False)

    End Sub
End Class
