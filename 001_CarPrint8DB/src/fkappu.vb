' Windows Forms dialog class that declares WithEvents radio buttons, text boxes, labels, a combo
' box and a group box, plus private arrays and scalars for later state. The constructor builds the
' controls, and Dispose frees the components container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class fKappu
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Rbtn_Type1A As System.Windows.Forms.RadioButton
    Public WithEvents Rbtn_Type2B As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents GrpTargetHyo As System.Windows.Forms.GroupBox
    Public WithEvents CmbPayRound As System.Windows.Forms.ComboBox
    Public WithEvents txtPayRoundBonus As System.Windows.Forms.TextBox
    Public WithEvents txtBankName As System.Windows.Forms.TextBox
    Public WithEvents txtPayStaDate As System.Windows.Forms.TextBox
    Public WithEvents txtPayDay As System.Windows.Forms.TextBox
    Public WithEvents txtKappuTesuryoKin As System.Windows.Forms.TextBox
    Public WithEvents txtPayBonus2 As System.Windows.Forms.TextBox
    Public WithEvents txtPayBonus1 As System.Windows.Forms.TextBox
    Public WithEvents txtPayKinBonus As System.Windows.Forms.TextBox
    Public WithEvents txtPayKin2 As System.Windows.Forms.TextBox
    Public WithEvents txtPayKappuKin As System.Windows.Forms.TextBox
    Public WithEvents txtPayKin1 As System.Windows.Forms.TextBox
    Public WithEvents lbl割賦計算区分0 As System.Windows.Forms.Label
    Public WithEvents lblPayEndDate As System.Windows.Forms.Label
    Friend WithEvents lblInfoErrMsg As System.Windows.Forms.Label

    ''' <summary>
    ''' These arrays stay Nothing until assigned, so indexing them first throws
    ''' NullReferenceException.
    ''' </summary>
    Private ObjTblIntKappuRound() As Integer
    Private ObjTblDblKappuRitsu() As Double
    Private ObjTblIntBonusRound() As Integer
    Private ObjdblTesuryoRitsu As Double

    Const cnDataHead1 As String = "CarPrn01_200505"     '流用初期　05.05 add

    ''' <summary>
    ''' Scalars like this keep their defaults (0, Nothing, False) until assigned, so a first
    ''' comparison sees those defaults.
    ''' </summary>
    Private OldKappuCalckKbn As Integer


    Private OldStrKindOfLone As String

    Private ObjOldIntRound As Integer
    Private ObjBlnFirstFlg As Boolean
    Private ObjOldDblKappuMotoKin As Double
    Private ObjBlnCheck As Boolean

    '定数宣言
    Const ObjCnWkMax As Short = 35
    ''' <summary>
    ''' Start and end bounds: read inclusively, 1 to 18 spans 18 codes and 101 to 102 spans two.
    ''' </summary>
    Private Const ObjCnIntDtlCdSta As Integer = 1
    Private Const ObjCnIntDtlCdEnd As Integer = 18
    Private Const ObjCnIntGrpSta As Integer = 101
    Private Const ObjCnIntGrpEnd As Integer = 102

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent creates it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. The null check covers a
        ' form with no component container.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
