' Declares the Windows Forms part of a partial form class: function-key buttons, labels, a
' FarPoint Spread grid with its sheet, two groups of radio buttons, a progress bar and a tooltip.
' It also declares private form-level fields: arrays, counters, strings, and header renderers and
' borders. The constructor builds the controls through InitializeComponent. Dispose releases the
' component container before handing off to the base form. Because the fields are form-level
' state, every method of the class reads and writes the same values.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_InportCust
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドして破棄リストをクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the component container throws,
        ' so the form's own handle and controls are still released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), since
            ' during finalization other managed objects may already be gone; the Nothing check
            ' covers a form without designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses, and reassigning one of these fields
    ''' moves those handlers to the new control.
    ''' </summary>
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

    ''' <summary>
    ''' Declared without a size, so it stays Nothing until a ReDim, and indexing it earlier throws.
    ''' </summary>
    Dim ObjBlnYukoCol() As Boolean
    ''' <summary>
    ''' Splitting the comma list gives 84 entries, "C001" at index 0 through "C084" at index 83;
    ''' Option Strict Off lets the "," string serve as the Char separator.
    ''' </summary>
    Dim ObjstrTblHD As String() = "C001,C002,C003,C004,C005,C006,C007,C008,C009,C010,C011,C012,C013,C014,C015,C016,C017,C018,C019,C020,C021,C022,C023,C024,C025,C026,C027,C028,C029,C030,C031,C032,C033,C034,C035,C036,C037,C038,C039,C040,C041,C042,C043,C044,C045,C046,C047,C048,C049,C050,C051,C052,C053,C054,C055,C056,C057,C058,C059,C060,C061,C062,C063,C064,C065,C066,C067,C068,C069,C070,C071,C072,C073,C074,C075,C076,C077,C078,C079,C080,C081,C082,C083,C084".Split(",")
    Dim ObjIntTblID() As Integer

    Dim ObjIntDblIndexCnt As Integer ' 2重データ時のデータ数

    Dim ObjIntDblIndexCntImpData As Integer

    Dim ObjStrUpdMsg As String
    Dim gc1 As GradientHeaderRenderer
    Dim gc2 As GradientHeaderRenderer
    Dim gc3 As GradientHeaderRenderer

    Dim lBorder1 As LineBorder
    Dim lBorder2 As LineBorder
    Dim lBorder3 As LineBorder

    Dim ObjStrDefaultDir As String
    Dim ObjStrFileName As String
    Dim ObjIntMinWidth As Integer
    Dim ObjIntMinHeigt As Integer
    Dim ObjShtEntryMode As Short
    Dim IntMaxDTL_NM As Integer
    Dim IntMaxtxtDTL_KN As Integer
    Dim IntMaxtxtSORT_ID As Integer
    Dim strFrmTitla As String
    Dim ObjintUpdAddNewAcc As Integer
    Dim ObjstrOldPOST_NO As String

    Dim ObjblnPostNoMdbMyOpen As Boolean

    Dim ObjStrEntryAreaKbn As String
    Dim ObjStrBillKubunOLD As String

    Dim ObjIntCmbKbnCustomerOldIndex As Integer
    Dim ObjIntMaxRec As Integer

    Dim ObjLngMaxCustomerCdOnSpd As Long

    ''' <summary>
    ''' Controls come into existence inside InitializeComponent, so any setup that touches them must
    ''' follow this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
