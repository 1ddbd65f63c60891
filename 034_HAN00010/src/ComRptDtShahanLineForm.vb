Option Strict Off
Option Explicit On

''' <summary>
''' 車販データ一覧のプレビュー画面：ComRptDtShahanLineT2 を PubStrCtrl002 の SQL
''' (ComFrmDtShahanLine.S_MakeSqlForRptDtShahanLine で作成) で出力する
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class ComRptDtShahanLineForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Viewer1 shows the report document: Load assigns the document to it, and Resize keeps it
    ''' sized to the form.
    ''' </summary>
    Friend WithEvents Viewer1 As DataDynamics.ActiveReports.Viewer.Viewer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Viewer1 = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.SuspendLayout()
        Me.Viewer1.Location = New System.Drawing.Point(0, 0)
        Me.Viewer1.Name = "Viewer1"
        Me.Viewer1.Size = New System.Drawing.Size(1014, 728)
        Me.Viewer1.TabIndex = 0
        Me.ClientSize = New System.Drawing.Size(1016, 734)
        Me.Controls.Add(Me.Viewer1)
        Me.Name = "ComRptDtShahanLineForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ComRptDtShahanLineForm"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' The document is attached to the viewer before Run is called. If creating or running the
    ''' report throws an exception, the message is shown in a message box and the form stays open.
    ''' </summary>
    Private Sub ComRptDtShahanLineForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rpt As ComRptDtShahanLineT2

        ' KeyPreview lets the form's KeyDown handler see F12 even while the viewer has focus.
        Me.KeyPreview = True
        Me.Text = "Preview"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Try
            rpt = New ComRptDtShahanLineT2()
            Me.Viewer1.Document = rpt.Document
            rpt.Run(True)
            Me.Viewer1.ReportViewer.Zoom = CType(-2, Single)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text)
        End Try
    End Sub

    Private Sub ComRptDtShahanLineForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Only F12 with no Shift, Ctrl or Alt asks to close the form, and answering no keeps the
        ' preview open.
        If e.Modifiers = Keys.None And e.KeyCode = Keys.F12 Then
            If ComMjMsgBox.P_MsgYorN("画面を閉じてよろしいですか？", 0, 1) = False Then Exit Sub
            Me.Close()
        End If
    End Sub

    Private Sub ComRptDtShahanLineForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The viewer follows the form's outer size less fixed margins. For example, a form 1016
        ' wide gives a viewer 1006 wide.
        Me.Viewer1.Height = Me.Height - 40
        Me.Viewer1.Width = Me.Width - 10
    End Sub

    ''' <summary>
    ''' Disposing when the form closes also releases components through the Dispose override.
    ''' </summary>
    Private Sub ComRptDtShahanLineForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
