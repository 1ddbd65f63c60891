<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class fTradein
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナーで生成されたコード "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtShitadoriCarTax As System.Windows.Forms.TextBox
    Public WithEvents txtShidaroriCarShashu As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarKatashiki As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarShiyosha As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarZansaiPayHoho As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarZansaigaku As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarJidoshaZeiZan As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarJibaisekiZan As System.Windows.Forms.TextBox

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmdGetShadaiHead As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mSetEtcSetRikuunkyoku As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetHensokuki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetNiniShurui As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetNiniNenrei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetSobihin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetHaikiryoUnit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetCarName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcShireCarMente As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcCustomerCarMente As System.Windows.Forms.ToolStripMenuItem
#End Region

    Private ObjBlnCheck As Boolean
    Private ObjLngCustomerCd As Long
End Class
