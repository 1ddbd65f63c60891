' Declares the controls and shared state of a Windows Forms screen for bringing vehicle data into
' a FarPoint spread sheet, and disposes of the form's components. The form's methods share these
' fields: flags, file and directory names, message text, size limits and column bookkeeping. The
' worksheet heading array is built once per instance by splitting a comma-separated constant. The
' constructor only creates the controls, so every other field keeps its default value until code
' assigns it.
Imports System.Data.OleDb
Imports JRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_InportCar
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the components container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, and nothing happens when the container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form then releases its window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses stay attached to whichever Button object is assigned to each
    ''' field later.
    ''' </summary>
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
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' The spread control and its sheet view are declared separately, so code can address the sheet
    ''' directly.
    ''' </summary>
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lblInfoSpd As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn1Skip As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCode1Ok As System.Windows.Forms.Label
    Friend WithEvents PnlCustCarNoResult As System.Windows.Forms.Panel
    Friend WithEvents lblCode2Out As System.Windows.Forms.Label
    Friend WithEvents lblCode4DblImpData As System.Windows.Forms.Label
    Friend WithEvents lblCode3DblMf As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnDbl2_2NewCd As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDbl2_1Skip As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn2NewCd As System.Windows.Forms.RadioButton
    Friend WithEvents PnlCustCdResult As System.Windows.Forms.Panel
    Friend WithEvents lblCustCode3 As System.Windows.Forms.Label
    Friend WithEvents lblCustCode2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCustCode1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The progress bar is declared next to the stop flag below, which lets a long run show
    ''' progress and be interrupted.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    '----------------------------------------------------------------------
    '車両データをエクセルからインポートするためのフォーム
    '----------------------------------------------------------------------
    '----------------------------------------------------------------------
    '定数定義
    '----------------------------------------------------------------------
    Private Const ObjCnIntRecUp As Integer = 50 'Updateするレコード数

    '----------------------------------------------------------------------
    '変数定義
    '----------------------------------------------------------------------
    Private ObjBlnStop As Boolean 'プロセス中止フラグ

    '使用しているテーブルのフィールド名定数宣言
    ' frm_InportCar.SpreadAndFileRead.vb:12 declares the same constant with the same value (kept there)
    'Const CnStrFldNm As String = "メッセージ,車台番号,関連顧客コード,車名,車種名,自動車種別,用途,自家事業の別,車体形状CD,登録陸運等,登録分類No,登録記号,登録指定No,グレード等,塗色,型式,原動機型式,ドア数,積載量1(Kg),積載量2(Kg),車総重量1(Kg),車総重量2(Kg),乗車定員1,乗車定員2,車重量(Kg),前前軸重(Kg),前後軸重(Kg),後前軸重(Kg),後後軸重(Kg),長(Cm),幅(Cm),高(Cm),燃料種類,初登録年月元号,初登録年,初登録月,登録交付日,車検満了日,型式指定,類別区分,総排気量,排気量単位,変速器,装備品,納車時新-中古区分,販売元,納車日付,納車時走行距離,保証有無,保証月数,保証距離,最終確認走行距離,所有者名,所有者住所,使用者名,使用者住所,使用本拠地,備考欄,任意保種類,任意保車両免責額,任意保車両保険額,任意保車両保険料,任意保限定等種類,任意保対人賠償種類,任意保対人賠償額,任意保対物賠償種類,任意保対物賠償額,任意保搭乗者保険額,任意保料(車両以外),任意保引受会社,任意保証書番号,任意保開始日,任意保終了日,自賠責引受会社,自賠責証書番号,自賠責開始日,自賠責終了日,保険備考,画像ファイル名1,画像ファイル名2,画像ファイル名3,画像ファイル名4,画像ファイル名5,画像フォルダ,総排気量2,排気量単位2,顧客名,車体形状"

    'ワークシートの見出し配列
    Const CnStrHeadMk As String = "MSG,M001,M002,M003,M004,M005,M006,M007,M008,M009,M010,M011,M012,M013,M014,M015,M016,M017,M018,M019,M020,M021,M022,M023,M024,M025,M026,M027,M028,M029,M030,M031,M032,M033,M034,M035,M036,M037,M038,M039,M040,M041,M042,M043,M044,M045,M046,M047,M048,M049,M050,M051,M052,M053,M054,M055,M056,M057,M058,M059,M060,M061,M062,M063,M064,M065,M066,M067,M068,M069,M070,M071,M072,M073,M074,M075,M076,M077,M078,M079,M080,M081,M082,M083,M084,M085"
    ''' <summary>
    ''' The array stays Nothing until it is sized, so code must ReDim it before indexing.
    ''' </summary>
    Private ObjBlnYukoCol() As Boolean
    ''' <summary>
    ''' Splitting the heading constant on commas gives 86 entries: index 0 is "MSG" and indexes 1 to
    ''' 85 are "M001" to "M085". The initializer runs before the constructor body, so the array
    ''' exists before InitializeComponent is called.
    ''' </summary>
    Private ObjstrTblHD() As String = CnStrHeadMk.Split(","c)
    ''' <summary>
    ''' Like the Boolean array above, this stays Nothing until it is sized.
    ''' </summary>
    Private ObjIntTblID() As Integer
    ''' <summary>
    ''' These two counters start at 0 for each new form instance.
    ''' </summary>
    Private ObjIntDblIndexCnt As Integer
    Private ObjIntDblIndexCntImpData As Integer

    ''' <summary>
    ''' The renderers and borders declared here hold no objects until code assigns them.
    ''' </summary>
    Private gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Private lBorder1 As FarPoint.Win.LineBorder
    Private lBorder2 As FarPoint.Win.LineBorder
    Private lBorder3 As FarPoint.Win.LineBorder

    Private ObjStrDefaultDir As String 'デフォルトのディレクトリ
    Private ObjStrFileName As String 'Openしているエクセルファイル名
    Private ObjStrUpdMsg As String 'エラーメッセージ
    Private ObjIntMinWidth As Integer '最小幅
    Private ObjIntMinHeigt As Integer '最小高さ
    Private ObjShtEntryMode As Short 'どこのフォームから呼ばれたか判定用
    ''' <summary>
    ''' These limits default to 0 until they are set.
    ''' </summary>
    Private IntMaxDTL_NM As Integer '登録詳細名称最大バイト数
    Private IntMaxtxtDTL_KN As Integer
    Private IntMaxtxtSORT_ID As Integer

    Private strFrmTitla As String 'フォームタイトル
    Private ObjintUpdAddNewAcc As Integer '追加アカウント新規追加時Update件数

    Private ObjstrOldPOST_NO As String 'エリアコードサーチ用
    ''' <summary>
    ''' This status starts False because Boolean fields default to False.
    ''' </summary>
    Private ObjblnPostNoMdbMyOpen As Boolean '郵便番号Jet マネージャーオープンステータス

    Private ObjStrEntryAreaKbn As String '録地域区分
    Private ObjStrBillKubunOLD As String '請求区分旧データ保管
    Private ObjIntCmbKbnCustomerOldIndex As Integer '得意先区分の旧Index

    ''' <summary>
    ''' Calling InitializeComponent creates the controls, so they exist once New returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
