' Declares a designer-generated Windows Forms form: its controls, plus private fields for form
' state, Spread cell formats, header renderers and borders. The controls are declared WithEvents
' so that any Handles clause in the class stays attached to whichever instance the field holds.
' The constructor runs InitializeComponent before anything else. Dispose releases the components
' container and then always hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new Button to one detaches the
    ''' Handles-bound handlers from the old instance and attaches them to the new one.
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

    '-------------------------------------------------------------------------------
    '   定数定義
    '-------------------------------------------------------------------------------
#Region "定数定義"

    ''' <summary>
    ''' The width and height fields start at 0 and stay there until something assigns them.
    ''' </summary>
    Private ObjIntMinWidth As Integer      'フォームの横幅規定値(初期値)
    Private ObjIntMinHeight As Integer     'フォームの高さ規定値(初期値)
    Private ObjIntJobMode As Integer       '処理区分
    ''' <summary>
    ''' As a String field, the default title starts as Nothing, not an empty string.
    ''' </summary>
    Private ObjstrFrmTitla As String       'フォームの規定タイトル(初期値)
    Private ObjBlnMenteAccount As Boolean  'メンテアカウント:True
    Private ObjIntTargetRow As Integer      'ターゲット行

    Private ObjintNyuShukoKbn As Integer    '入出庫区分
    Private ObjStrCustomerCd As String      '荷主コード
#End Region

    '-------------------------------------------------------------------------------
    '   変数定義
    '-------------------------------------------------------------------------------

#Region "変数定義"

    '変数定義
    Private ObjNumCell0 As New FarPoint.Win.Spread.CellType.NumberCellType                           'Spread書式設定 整数
    ''' <summary>
    ''' Each NumberCellType is its own instance, created by its field initializer before the
    ''' constructor body runs. Changing one instance's settings therefore does not alter cells that
    ''' use another.
    ''' </summary>
    Private ObjNumCell1 As New FarPoint.Win.Spread.CellType.NumberCellType                           'Spread書式設定 整数(1)
    Private ObjNumCell2 As New FarPoint.Win.Spread.CellType.NumberCellType                           'Spread書式設定 整数(2)
    Private ObjNumCell3 As New FarPoint.Win.Spread.CellType.NumberCellType                           'Spread書式設定 整数(3)
    Private ObjNumCell4 As New FarPoint.Win.Spread.CellType.NumberCellType                           'Spread書式設定 整数(4)
    Private ObjNumCell5 As New FarPoint.Win.Spread.CellType.NumberCellType                           'Spread書式設定 整数(5)

    ''' <summary>
    ''' The three header renderers are declared without New, so each is Nothing until it is
    ''' assigned.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer                       'Spread 列見出しの設定
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer                       'Spread 列見出しの設定
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer                       'Spread 列見出しの設定

    ''' <summary>
    ''' The borders are also Nothing until assigned, so reading one before that raises a
    ''' NullReferenceException.
    ''' </summary>
    Private lBorder1 As FarPoint.Win.LineBorder                                      ' 罫線の設定
    Private lBorder2 As FarPoint.Win.LineBorder                                      ' 罫線の設定
    Private lBorder3 As FarPoint.Win.LineBorder                                      ' 罫線の設定

    ''' <summary>
    ''' Starts as False, the default for Boolean.
    ''' </summary>
    Private bEnterKey As Boolean                                              'Enter KEY 制御（True:ON False:OFF

    ''' <summary>
    ''' Created at field initialization and declared WithEvents, so Handles clauses for this combo
    ''' are bound from the start.
    ''' </summary>
    Private WithEvents Combo As New FarPoint.Win.FpCombo                               'コンボボックスオブジェクト生成

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any code reads the control fields, which are Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base form's Dispose even if disposing the container throws.
        Try
            ' When disposing is False, as on the finalizer path, managed components are not
            ' touched. The check on components also skips the call when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
