' Holds the designer-managed half of the main form: it declares the controls the form hosts and
' the private fields its other code uses for window sizing, child-form calls and spread-sheet
' styling. The constructor's only step is InitializeComponent. Dispose releases the designer
' component container before the base form's cleanup.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setup added here should come after InitializeComponent, because the WithEvents controls
    ''' below stay Nothing until that call assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees MyBase.Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only when called with disposing True and only when it was
            ' created; a False call skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Eleven function-key buttons, CmdFkey1 to CmdFkey11, are declared here, apart from the
    ''' separate BtnF5.
    ''' </summary>
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtNyuShukoDay As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CmbKubun As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCategoryId As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnF5 As System.Windows.Forms.Button
    Friend WithEvents txtSokoNo As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GrpEntryCode As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnIdKey As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RbtnBarCode As System.Windows.Forms.RadioButton

#Region "プロパテ定義"

    '初期の'ウインドーサイズ設定用
    Private ObjIntMinWidth As Integer               'ウインドーの最小幅
    ''' <summary>
    ''' The minimum width and height both start at 0 until code assigns them.
    ''' </summary>
    Private ObjIntMinHeight As Integer              'ウインドーの最小高さ

    '子画面呼び出し用
    Private ObjIntJobMode As Integer                '実行モード（０：更新、１：参照）
    Private ObjstrFrmTitla As String                '子画面タイトル
    Private ObjBlnMenteAccount As Boolean           '小分類を呼出すモード（true：メンテナンス権限有　false：メンテナンス権限無）
    Private ObjIntTargetRow As Integer              '子画面に返す代表行番号
    Private ObjIntNyuShukoKbn As Integer            '子画面に返す入出庫区分
    Private ObjStrCustomerCd As String              '子画面に返す顧客コード
    ''' <summary>
    ''' Combo is created with the form and declared WithEvents, so Handles clauses can bind to its
    ''' events from the start.
    ''' </summary>
    Private WithEvents Combo As New FarPoint.Win.FpCombo           'コンボボックス
    ''' <summary>
    ''' The six number cell types are each created at construction and are separate instances.
    ''' </summary>
    Private ObjNumCell0 As New FarPoint.Win.Spread.CellType.NumberCellType
    Private ObjNumCell1 As New FarPoint.Win.Spread.CellType.NumberCellType
    Private ObjNumCell2 As New FarPoint.Win.Spread.CellType.NumberCellType
    Private ObjNumCell3 As New FarPoint.Win.Spread.CellType.NumberCellType
    Private ObjNumCell4 As New FarPoint.Win.Spread.CellType.NumberCellType
    Private ObjNumCell5 As New FarPoint.Win.Spread.CellType.NumberCellType
    ''' <summary>
    ''' The gradient renderers and line borders have no initializer, so they stay Nothing until
    ''' something assigns them.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    ''' <summary>
    ''' The Enter-key flag starts False.
    ''' </summary>
    Private bEnterKey As Boolean               '改行選択してEnterのチェック

#End Region

End Class
