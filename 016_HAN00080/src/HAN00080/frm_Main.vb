Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Namespace Global.HAN00080
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label25 As System.Windows.Forms.Label
    'Friend WithEvents txtBillKubun As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents lblSeikyuKbn As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    'Friend WithEvents lblDatePrintSeikyusho As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label32 As System.Windows.Forms.Label
    'Friend WithEvents lblOkaiageKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label19 As System.Windows.Forms.Label
    'Friend WithEvents lblKurikoshiKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label16 As System.Windows.Forms.Label
    'Friend WithEvents lblNukinKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label14 As System.Windows.Forms.Label
    'Friend WithEvents lblMaeSeikyuKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label10 As System.Windows.Forms.Label
    'Friend WithEvents lblSeikyuKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label21 As System.Windows.Forms.Label
    'Friend WithEvents CmbYobiTxt2 As System.Windows.Forms.ComboBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'Friend WithEvents lblKasanFlg As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label9 As System.Windows.Forms.Label

    'デフォルトの画面サイズ
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer

    'ジョブモード
    'Private ObjIntJobMode As Integer '038 の frm_Main に同じ宣言があるので外す
    '画面タイトル
    'Private ObjstrFrmTitla As String '038 の frm_Main に同じ宣言があるので外す

    'データをチェックする必要があるかどうか
    Private ObjBlnDataCheckNeed As Boolean

    'メンテナンスモード：アカウントデータ
    'Private ObjBlnMenteAccount As Boolean '038 の frm_Main に同じ宣言があるので外す

    ''' <summary>
    ''' Holds Nothing until it is assigned, so any code that reads it before then gets Nothing.
    ''' </summary>
    Private ObjStrCustomerCd As String


    'Private Const ObjSpdColMax As Integer = 20 '038 の frm_Main に同じ宣言があるので外す

    '見出しセルの色の変更
    'Private gc1, gc2, gc3 As GradientHeaderRenderer '038 の frm_Main に同じ宣言があるので外す

    'ボーダーの設定
    'Private lBorder1, lBorder2, lBorder3 As FarPoint.Win.LineBorder '038 の frm_Main に同じ宣言があるので外す

    'EnterKeyを押して移動したのかどうか
    Private bEnterKey As Boolean

    ''' <summary>
    ''' Field initialisers run before the constructor body, so Combo already exists when
    ''' InitializeComponent runs. WithEvents lets Handles clauses on Combo receive its events.
    ''' </summary>
    Dim WithEvents Combo As New FarPoint.Win.FpCombo

    ''' <summary>
    ''' Starts at 0, which is also the index of the first row, so a value of 0 alone cannot show
    ''' that no row has been chosen yet.
    ''' </summary>
    'Private ObjIntSelectedRowIndex As Integer '038 の frm_Main に同じ宣言があるので外す

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent has run, so no code may touch a
    ''' control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Tells the debugger to step over this designer-managed method when Just My Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when this is reached from the finalizer, and managed objects such
            ' as components must not be touched then. components stays Nothing when no component
            ' was added to the container, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its window handle and child controls
            ' even if disposing the components container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
