' Designer-side half of the main form: it releases the form's component container on disposal and
' declares the state that the form's other code shares. The image fields are five-slot arrays,
' indexed 0 to 4, with each slot's directory and file name also held in a second pair of arrays.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, and the Nothing check covers a
            ' form that created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です

#Region "クラス内変数"
    '画面の初期状態
    Private IntMinWidth As Integer        '最小幅Width
    Private IntMinHeigt As Integer        '最小幅Height
    Private ObjShtEntryMode As Short    'Mode (1:MENTEIN) (9:Search)
    Private IntMaxDTL_NM As Integer    'CI-Attributeの最大文字数
    Private IntMaxtxtDTL_KN As Integer
    Private IntMaxtxtSORT_ID As Integer
    ''' <summary>
    ''' WithEvents lets methods handle this object's events through Handles clauses.
    ''' </summary>
    Private WithEvents clsTextBox1Furi As ClsComMjIMEcontrol.Furigana
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' InitializeComponent must run first, so any setup added after it can use the controls.
    ''' </summary>
    Public Sub New()

        '  この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        '  InitializeComponent() の呼び出しの後で、なんらかの初期化を行ってください。

    End Sub
#End Region

    Private strFrmTitla As String
    Private ObjintUpdAddNewAcc As Integer
    Public ObjStrTargetMaster As String 'ターゲットのマスタ 
    Private ObjStrEntryAreaKbn As String 'ユーザー区分 1:MITHRAS 2:まいどっと 3:倉庫在庫
    Private ObjBlnMenteAccount As Boolean 'アカウントメンテナンスが使用できる(True) 使用できない(False)

#Region "画像領域"
    '・画像配列
    Private ObjPicImage(4) As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Index i here lines up with the same index in the picture box and button arrays.
    ''' </summary>
    Private ObjLblPic(4) As System.Windows.Forms.Label
    Private ObjBtnPic(4) As System.Windows.Forms.Button
    '・各画像パス・・配列の各番号のビットで制御
    Private ObjStrPicDir(4) As String

    '更新対象データの特定に使用する画像ディレクトリ情報
    Public ObjStrTargetPicDir As String

    '・各画像ファイル名・配列の各番号のビットで制御
    Private ObjStrPicFileName(4) As String

    '・元々の各画像パス・・配列の各番号のビットで制御
    Private ObjStrPicDirOld(4) As String

    '・元々の各画像ファイル名・配列の各番号のビットで制御
    Private ObjStrPicFileNamOld(4) As String
#End Region

End Class
