' Declares the sections and controls of an ActiveReports 3 report. Besides page, detail and group
' sections, it holds thirty barcode controls, thirty bar-data text boxes and thirty numbered
' labels, each in its own WithEvents field. Arrays of the same three control types, plus a string
' array, give a way to reach these controls by index instead of by name. Two OLE DB connection
' fields are declared as well. Disposal is handed straight to the ActiveReport3 base class.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComRptShohinBarCode30
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Passing the same disposing flag keeps the base class's split between managed and
        ' unmanaged cleanup. Because nothing is released here, the controls and connections in
        ' this class go through whatever the base Dispose does with them.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The three band fields are Private, so only this class can reach them. The Detail band is
    ''' rendered once per record of the report's data source, and the page bands once per page.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' The label series is numbered 00 to 29, while the barcode and text-box series run 1 to 30. A
    ''' single counter that fills all three therefore needs an offset of one. For example, counter 1
    ''' gives txtBarData01 and Barcode1 but labelHyoukabanInfo00.
    ''' </summary>
    Friend WithEvents labelHyoukabanInfo01 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo02 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo03 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo04 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo05 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo06 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo07 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo08 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo09 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo10 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo11 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo00 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Barcode2 through Barcode30 are declared here and Barcode1 much further down. Declaration
    ''' order has no effect on where a control prints, which is set by its location within its
    ''' section.
    ''' </summary>
    Friend WithEvents Barcode2 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode3 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode4 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode5 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode6 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode7 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode8 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode9 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode10 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode11 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode12 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode13 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode14 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode15 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode16 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode17 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode18 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode19 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode20 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode21 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode22 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode23 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode24 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode25 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode26 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode27 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode28 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode29 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents Barcode30 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents labelHyoukabanInfo12 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo13 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo14 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo15 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo16 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo17 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo18 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo19 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo20 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo21 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo22 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo23 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo24 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo25 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo26 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo27 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo28 As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo29 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Friend access makes these text boxes reachable from any code in the same assembly.
    ''' WithEvents lets handlers bind to them through Handles clauses.
    ''' </summary>
    Friend WithEvents txtBarData01 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData02 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData03 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData04 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData05 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData06 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData07 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData08 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData09 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData13 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData14 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData15 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData16 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' TextBox16 sits among the txtBarData fields but does not follow their naming pattern, so code
    ''' that builds the name "txtBarData" plus a number never reaches it.
    ''' </summary>
    Friend WithEvents TextBox16 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData17 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData18 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData19 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData20 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData21 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData22 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData23 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData24 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData25 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData26 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData27 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData28 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData29 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBarData30 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Barcode1 is the first member of the barcode series even though it is declared after all
    ''' thirty text boxes.
    ''' </summary>
    Friend WithEvents Barcode1 As DataDynamics.ActiveReports.Barcode
    Friend WithEvents txtSortID As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' In ActiveReports, a group header and footer form a pair. The header's data field decides
    ''' where one group ends and the next begins.
    ''' </summary>
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter

    ''' <summary>
    ''' Objm_cnn and Obj_m_cnn at the end of the class are separate fields, so assigning or closing
    ''' one has no effect on the other.
    ''' </summary>
    Private Objm_cnn As OleDbConnection                                     'DBコネクション 
    ''' <summary>
    ''' These arrays are declared without a size, so each is Nothing until it is assigned or
    ''' ReDim'd. Indexing one before that throws a NullReferenceException rather than returning an
    ''' empty slot.
    ''' </summary>
    Private ObjBarCodeCtrl() As DataDynamics.ActiveReports.Barcode          'バーコードコントロール
    Private ObjTxtBarData() As DataDynamics.ActiveReports.TextBox           'バーコードテキストボックス
    Private ObjlabelHyoukabanInfo() As DataDynamics.ActiveReports.Label     '表価番号用ラベル
    ''' <summary>
    ''' Like the control arrays, this string array has no length until it is allocated.
    ''' </summary>
    Private ObjStrTbl() As String                                           '表価番号格納用配列
    ''' <summary>
    ''' This field is distinct from Objm_cnn despite the near-identical name; each must be opened
    ''' and closed on its own.
    ''' </summary>
    Private Obj_m_cnn As OleDbConnection
End Class
