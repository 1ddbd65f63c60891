' Form whose constructor builds its controls through InitializeComponent and whose Dispose
' releases the designer's components container; private fields hold size limits and editing state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the managed container is left untouched and only the base
            ' form is released.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this is in Finally, the base form is still released if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Dim IntMinWidth As Integer  'このフォームの最小幅
    Dim IntMinHeigt As Integer  'このフォームの最小高さ
    Dim IntMaxDTL_NM As Integer
    Dim IntMaxtxtDTL_KN As Integer
    Dim IntMaxtxtSORT_ID As Integer

    Dim ObjStrFrmTitle As String            'フォーム表示名称
    Dim ObjTargetOrderNo As String          '編集対象受注ID
    Dim ObjIntJobMode As Integer
End Class
