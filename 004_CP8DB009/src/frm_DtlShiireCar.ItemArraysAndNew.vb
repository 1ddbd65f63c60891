' Declares the form's fixed-size control and string arrays for ten purchase rows and five attached
' images, and sets up construction and disposal of the form's designer components.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

#Region "Itemの宣言"

    '仕入Item
    Private ObjtxtTaShireDate(9) As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every purchase array is declared with an upper bound of 9, so each holds ten elements at
    ''' indices 0 to 9.
    ''' </summary>
    Private ObjCmdCustT(9) As System.Windows.Forms.Button
    Private ObjCmdDel(9) As System.Windows.Forms.Button
    Private ObjlblTaShiresakiCd(9) As System.Windows.Forms.Label
    Private ObjlblTaShiresakiName(9) As System.Windows.Forms.Label
    Private ObjCmbTaShireNaiyo(9) As System.Windows.Forms.ComboBox
    Private ObjtxtTaShireMoney(9) As System.Windows.Forms.TextBox
    Private ObjCmbTaShireTaxKbn(9) As System.Windows.Forms.ComboBox
    '添付ファイルItem
    Private ObjPicImage(4) As PictureBox
    ''' <summary>
    ''' A bound of 4 gives five elements at indices 0 to 4, the same size as ObjPicImage.
    ''' </summary>
    Private ObjLblPic(4) As System.Windows.Forms.Label
    Private ObjBtnPic(4) As System.Windows.Forms.Button

    '画像File格納場所
    Private ObjStrPicDir(4) As String '画像ファイル転送元
    Private ObjStrPicFileName(4) As String '画像ファイル名
    Private ObjStrPicDirOld(4) As String '画像ファイル転送元
    Private ObjStrPicFileNamOld(4) As String '画像ファイル名

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, or the designer controls are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' Components are released only on an explicit dispose, and only if the container was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
