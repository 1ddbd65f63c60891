' Declares the controls of a Windows Forms window, with its construction and disposal. The
' constructor builds the controls through InitializeComponent, and Dispose releases the components
' container before the base form cleans up. Text boxes, labels, a button array and menu items are
' WithEvents fields, so event handlers in the class can bind to them. Four TextBox arrays let code
' reach groups of text boxes by index instead of by field name.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class fShokeihi
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
	''' <summary>
	''' MyBase.New runs before InitializeComponent, so the base Form exists before child controls,
	''' the menu strip and the button array are created and attached to it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Managed components are released only when Disposing is True, which means an explicit
		' Dispose call; during finalization other managed objects may already be gone.
		If Disposing Then
			' components stays Nothing when no component needed the container, and this check
			' avoids a NullReferenceException in that case.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs whatever Disposing is, so the form's window handle and child controls
		' are still released.
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtKazeiYobiNm1 As System.Windows.Forms.TextBox
	Public WithEvents txtKazeiYobiNm4 As System.Windows.Forms.TextBox
	Public WithEvents txtKazeiYobiKn4 As System.Windows.Forms.TextBox
	Public WithEvents txtJidoshaJibaisekiHokenKin As System.Windows.Forms.TextBox
	Public WithEvents txtJAF_Kanyuryo As System.Windows.Forms.TextBox
	Public WithEvents txtShitadoriCarMinouJidoushaZeiGaku As System.Windows.Forms.TextBox
	Public WithEvents txtJidoshaJuryoZeiGaku As System.Windows.Forms.TextBox
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	''' <summary>
	''' ButtonArray from the VB6 compatibility library groups several buttons under one field, and
	''' GetIndex on it gives the index of the button that raised an event.
	''' </summary>
	Friend WithEvents CmdTeikeiSet As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mSetEtcSetRikuunkyoku As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetHensokuki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetNiniShurui As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetNiniNenrei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetSobihin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetHaikiryoUnit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetCarName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcJidoshaZeigaku As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents lblHikazeiYobi4Info As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents hRecycle As System.Windows.Forms.ToolStripMenuItem
#End Region
    Dim ObjBlnCheck As Boolean
    
    'コントロールの配列化
    Dim ObjTextBoxKazeiMoeny(9) As TextBox
    ''' <summary>
    ''' A VB array bound is the upper index, so the array above has ten slots (0 to 9) and this one
    ''' has nine (0 to 8). Every slot is Nothing until code assigns a text box to it.
    ''' </summary>
    Dim ObjTextBoxHiKazeiMoeny(8) As TextBox

    'コントロールの配列化
    Dim ObjTextBoxKazeiYobiNm(4) As TextBox
    ''' <summary>
    ''' Both name arrays have five slots, indices 0 to 4, and any index outside that range throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim ObjTextBoxHiKazeiYobiNm(4) As TextBox
End Class
