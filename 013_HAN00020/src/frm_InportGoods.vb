' Declares the controls, counters and constants of a Windows Forms form that imports sales-item
' (販売品) rows into a FarPoint spread grid. The shown code only builds and disposes the form. Each
' imported sales-item code falls into one of four outcome classes: added as is, out of the allowed
' range, already present in the target, or repeated within the import. Each class has a result
' label, a tooltip and a counter, and radio-button groups select how out-of-range or duplicate
' codes are handled (skip, assign a new code, or overwrite).
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.io.File
Imports System.io.StreamReader
Imports System.data.SqlClient
Imports Microsoft
Imports System.Math
Imports ADODB
Imports System.Type
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_InportGoods

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it creates and wires the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの後処理をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' disposing is False when the call comes from the finalizer, so managed components are
            ' released only on an explicit Dispose; components is Nothing when no designer
            ' components exist.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lblInfoSpd As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn3OW As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn2NewCd As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn1Skip As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCode1Ok As System.Windows.Forms.Label
    Friend WithEvents PnlCustCdResult As System.Windows.Forms.Panel
    Friend WithEvents lblCode2Out As System.Windows.Forms.Label
    Friend WithEvents lblCode4DblImpData As System.Windows.Forms.Label
    Friend WithEvents lblCode3DblMf As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnDbl2_2NewCd As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDbl2_1Skip As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ChkTopRowNonGet As System.Windows.Forms.CheckBox
    Friend WithEvents BtnHelp As System.Windows.Forms.Button

    '使用可否フラグ
    Private ObjBlnFirst As Boolean
    ''' <summary>
    ''' Declared without a size, so this array is Nothing until it is dimensioned.
    ''' </summary>
    Private ObjBlnYukoCol() As Boolean
    ''' <summary>
    ''' Splitting on commas gives 24 entries, so "H001" sits at index 2 and "H022" at index 23,
    ''' which offsets each header code by two from its position in the list.
    ''' </summary>
    Private ObjstrTblHD() As String = ",,H001,H002,H003,H004,H005,H006,H007,H008,H009,H010,H011,H012,H013,H014,H015,H016,H017,H018,H019,H020,H021,H022".Split(","c)
    Private ObjIntTblID() As Integer

    '正常データカウント
    Private ObjIntNormalCnt As Integer

    '販売品CDが範囲外のデータカウント
    Private ObjIntDblIndexOutCnt As Integer

    '送信データ内で販売品CDが被るデータカウント
    Private ObjIntDblIndexCnt As Integer

    '送信DataとSpread内で販売品CDが被るデータカウント
    Private ObjIntDblIndexCntImpData As Integer

    '送信データ、項目内容、Spread内で販売品CDが被るデータカウント
    Private ObjIntDblAndKizonIndexCntImpData As Integer

    ''' <summary>
    ''' Holds the update message text built during processing.
    ''' </summary>
    Private ObjStrUpdMsg As String


    ''' <summary>
    ''' The three header renderers and three line borders are kept as fields so the same instances
    ''' can be reused for styling.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder
    Private ObjStrDefaultDir As String
    Private ObjStrFileName As String
    Private ObjIoStream As IO.Stream
    Private ObjIntAddCnt As Integer
    Private ObjIntAddUpd As Integer
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeigt As Integer
    Private ObjShtEntryMode As Short

    Private IntMaxDTL_NM As Integer
    Private IntMaxtxtDTL_KN As Integer
    Private IntMaxtxtSORT_ID As Integer

    Private strFrmTitla As String

    Private ObjintUpdAddNewAcc As Integer
    Private ObjstrOldPOST_NO As String
    Private ObjblnPostNoMdbMyOpen As Boolean
    Private ObjStrEntryAreaKbn As String
    Private ObjStrBillKubunOLD As String
    Private ObjIntCmbKbnCustomerOldIndex As Integer
    Private ObjIntMaxRec As Integer
    Private ObjLngMaxIdKeyOnSpd As Long

    ''' <summary>
    ''' Tooltip for lblCode1Ok: the row is added under its imported sales-item code.
    ''' </summary>
    Private Const ObjCnStrToolTiplblCode1Ok As String = "取込んだ販売品CDで追加します。"
    ''' <summary>
    ''' Tooltip for lblCode2Out: the code is outside the specified range, and handling is chosen in
    ''' the light-blue group.
    ''' </summary>
    Private Const ObjCnStrToolTiplblCode2Out As String = "取込んだ販売品CDは仕様範囲外です。処理方法を" & vbCrLf & "[販売品CDが範囲外の場合の処理](背景が空色)をから指定して下さい。"
    ''' <summary>
    ''' Tooltip for lblCode3DblMf: the code already exists in the target, and handling is chosen in
    ''' the red group.
    ''' </summary>
    Private Const ObjCnStrToolTiplblCode3DblMf As String = "取込んだ販売品CDは追加先に既に存在してます。処理方法を" & vbCrLf & "[同一販売品CDが既存データに存在する場合の処理](背景が赤色)から指定して下さい。"
    ''' <summary>
    ''' Tooltip for lblCode4DblImpData: the code appears several times in the imported data, so only
    ''' its first row can be added.
    ''' </summary>
    Private Const ObjCnStrToolTiplblCode4DblImpData As String = "取込んだ販売品CDは取込データ内に複数存在しているので最初のデータしか追加できません。"

End Class
