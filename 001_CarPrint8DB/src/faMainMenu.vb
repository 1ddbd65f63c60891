' Partial Windows Forms main-menu form whose constructor builds controls through
' InitializeComponent, whose Dispose frees the designer component container before base cleanup,
' and which declares three private fields.
Imports CP8GETE2.Cls_Chk
Imports CP8GETE2.RDCn
Imports CP8GETE2.Cls_Sync
Imports CP8GETE2.RefData
Imports System.Drawing.Text
Imports CP8GETE2.MainFrom.faMainMenu

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class faMainMenu
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is still disposed if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, not during finalization, and the
            ' container may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Dim ObjBlnNoCheckEnd As Boolean
    Dim ObjIntMinWidth As Integer
    Dim ObjIntMinHeight As Integer
End Class
