' Declares a Windows Forms form class holding menu items, an info label, a tooltip, FarPoint
' Spread cell types, header renderers and borders, plus state for minimum size, job mode and
' Enter-key handling. The constructor calls InitializeComponent, and Dispose releases the
' component container before handing off to the base Form.
Imports System.Drawing.Color
Imports FarPoint
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SubMember

    '********************************************
    '　プロパティー
    '********************************************
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mLinkWS_HanKan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuH_CCarHanbaiData As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuH_D_JuryoZei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetHanKanGrp1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetHanKanGrp2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mGenkaView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu_GenkaView As System.Windows.Forms.ToolStripMenuItem

    Private ObjIntMinWidth As Integer                                       'フォームのサイズが変えられる最小の幅
    Private ObjIntMinHeight As Integer                                      'フォームのサイズが変えられる最小の高さ
    Dim ObjblnMyDbOpen As Boolean                                           'オープン時False
    Dim ObjIntJobMode As Integer                                            '新規登録・修正・削除 モード


    ''' <summary>
    ''' Each of the four number cell types is its own New instance, so changing the settings of one
    ''' never affects the others.
    ''' </summary>
    Dim ObjNumEntryShosu0 As New FarPoint.Win.Spread.CellType.NumberCellType    '数量用　入力少数桁 (少数第0位) 
    Dim ObjNumEntryShosu1 As New FarPoint.Win.Spread.CellType.NumberCellType    '数量用　入力少数桁 (少数第1位) 
    Dim ObjNumEntryShosu2 As New FarPoint.Win.Spread.CellType.NumberCellType    '数量用　入力少数桁 (少数第2位) 
    Dim ObjNumEntryShosu3 As New FarPoint.Win.Spread.CellType.NumberCellType    '数量用　入力少数桁 (少数第3位) 

    Dim ObjComboType As New FarPoint.Win.Spread.CellType.ComboBoxCellType

    Dim ObjBlnEnterKey As Boolean                                           'Enterキーを押した?
    ''' <summary>
    ''' WithEvents lets methods of this class handle this combo's events through Handles clauses.
    ''' </summary>
    Dim WithEvents ObjSpreadCombo As New FarPoint.Win.FpCombo              '次のセルにComboがある時、先に開くCombo
    Dim ObjDefaultWidth As Integer
    Dim ObjDefaultHeigt As Integer

    ''' <summary>
    ''' A Const, so the column count is fixed when compiled and cannot be changed at run time.
    ''' </summary>
    Const ObjSpdColMax As Integer = 40                             'スプレッドの列の数

    ''' <summary>
    ''' The renderers and borders are declared without New, so each stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Dim gc1 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc2 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim gc3 As FarPoint.Win.Spread.CellType.GradientHeaderRenderer
    Dim lBorder1 As FarPoint.Win.LineBorder
    Dim lBorder2 As FarPoint.Win.LineBorder
    Dim lBorder3 As FarPoint.Win.LineBorder

    Dim ObjStrTargetTeikeiMeisai As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form is disposed even if disposing the container throws.
        Try
            ' The container is only disposed on an explicit Dispose call (disposing True), and
            ' only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
