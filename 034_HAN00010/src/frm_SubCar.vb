' Designer-generated half of the frm_SubCar form, declaring a group box, three radio buttons, a
' panel and private state fields, with a constructor that builds the controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_SubCar
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GrpAddShakenManryobi As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnEntry As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn2Year As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn1Year As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#Region "変数定義"
    Private IntMinWidth As Integer '最少幅
    Private IntMinHeigt As Integer '最少高
    Private ObjBlnCheck As Boolean 'チェックの処理の判別
    Private ObjIntJobMode As Integer 'サブ処理の処理モード
    Private ObjLngCustomerCd As Long 'HanCustomerCarテーブル用の主キー
#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components are released only on an explicit Dispose (disposing is True), not
            ' during finalization, and components may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
