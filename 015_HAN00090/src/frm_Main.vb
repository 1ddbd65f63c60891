' Designer-maintained half of a Windows Forms form class that declares its label, text box, group
' box and radio button controls and holds private per-form state: minimum size, job mode, a title
' string and several flags. The constructor builds the controls through InitializeComponent, and
' Dispose releases the components container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls'
    ''' events; assigning a different control to one of these fields moves its handlers to the new
    ''' control.
    ''' </summary>
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblChoseiGaku As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblChoseigoTemp As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtYobiTxt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblBlcNo As System.Windows.Forms.Label
    Friend WithEvents lblUrikakeDatUmu As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKonkaiMaeSeikyuKin As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtKonkaiNukinKin As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtKonkaiOkaiageKin As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblKonkaiSeikyuTaxKin As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtKonkaiSeikyuTaxKin As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTaxInfo As System.Windows.Forms.Label
    Friend WithEvents lblKonkaiTaxKbn As System.Windows.Forms.Label
    Friend WithEvents lblMaeSeikyuKinOLD As System.Windows.Forms.Label
    Friend WithEvents lblNukinKinOLD As System.Windows.Forms.Label
    Friend WithEvents lblOkaiageKinOLD As System.Windows.Forms.Label
    Friend WithEvents lblKonkaiSeikyuTaxKinOLD As System.Windows.Forms.Label
    Friend WithEvents lblKurikoshiKinOLD As System.Windows.Forms.Label
    Friend WithEvents lblSeikyuKinOLD As System.Windows.Forms.Label
    Friend WithEvents lblKonkaiTaxHasuShori As System.Windows.Forms.Label
    Friend WithEvents lblKonkaiTaxRitsu As System.Windows.Forms.Label

    Private ObjIntMinWidth As Integer           '最低枠の幅
    Private ObjIntMinHeight As Integer          '最低枠の高さ

    ''' <summary>
    ''' These private fields start at the language defaults (0, Nothing, False) and keep those
    ''' values until some other code assigns them.
    ''' </summary>
    Private ObjIntJobMode As Integer
    Private ObjstrFrmTitla As String
    Private ObjBlnDataCheckNeed As Boolean
    Private ObjBlnMenteAccount As Boolean   'マスタメンテから起動したかどうかを保持する為のフラグ
    Private ObjStrEntryAreaKbn As String    '入力区分（一覧表示されたもの（＝既存データ）か、新規に入力したのか）
    Private ObjBlnFirst As Boolean          '対象レコード存在チェック用

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs, so any constructor code that
    ''' touches controls must come after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose runs even if disposing the container throws, so
        ' the form's own resources are still released.
        Try
            ' The container is released only on explicit disposal (disposing is True) and only
            ' when it exists, because components stays Nothing if no component was ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
