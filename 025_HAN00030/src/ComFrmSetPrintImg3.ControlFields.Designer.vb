Option Strict Off
Option Explicit On

Partial Class ComFrmSetPrintImg3
	Inherits System.Windows.Forms.Form
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents Btn2 As System.Windows.Forms.Button
    Public WithEvents lblFontName1 As System.Windows.Forms.Label
    Public WithEvents lblFontSize1 As System.Windows.Forms.Label
    Public WithEvents lblFontBold1 As System.Windows.Forms.Label
    Public WithEvents lblFontItalic1 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents lblFontImage2 As System.Windows.Forms.Label
    Public WithEvents lblFontItalic2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblFontBold2 As System.Windows.Forms.Label
    Public WithEvents lblFontSize2 As System.Windows.Forms.Label
    Public WithEvents lblFontName2 As System.Windows.Forms.Label
    Friend WithEvents Btn3 As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents GrpAdress As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents RbtnKbn3 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn4 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn1 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn2 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn7 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn8 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn5 As System.Windows.Forms.RadioButton
    Public WithEvents RbtnKbn6 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkPostNoSpace As System.Windows.Forms.CheckBox
    Public WithEvents lblFontImage0 As System.Windows.Forms.Label
    Public WithEvents lblFontItalic0 As System.Windows.Forms.Label
    Public WithEvents lblBtn1_4 As System.Windows.Forms.Label
    Public WithEvents lblFontBold0 As System.Windows.Forms.Label
    Public WithEvents lblFontSize0 As System.Windows.Forms.Label
    Public WithEvents lblFontName0 As System.Windows.Forms.Label
    Friend WithEvents Btn1 As System.Windows.Forms.Button
    Public WithEvents lblBtn1_3 As System.Windows.Forms.Label
    Public WithEvents lblBtn1_2 As System.Windows.Forms.Label
    Public WithEvents lblBtn1_1 As System.Windows.Forms.Label
    Public WithEvents txtTop As System.Windows.Forms.TextBox
    Public WithEvents txtLeft As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents lblIniPrinter As System.Windows.Forms.Label
    Friend WithEvents ListBoxPrinter As System.Windows.Forms.ListBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PnlJishaNmFont As System.Windows.Forms.Panel
    Friend WithEvents PnlJishaNmFontView As System.Windows.Forms.Panel
    Public WithEvents lblFontItalic4 As System.Windows.Forms.Label
    Public WithEvents lblBtn5_4 As System.Windows.Forms.Label
    Public WithEvents lblFontBold4 As System.Windows.Forms.Label
    Public WithEvents lblBtn5_3 As System.Windows.Forms.Label
    Public WithEvents lblFontSize4 As System.Windows.Forms.Label
    Public WithEvents lblFontName4 As System.Windows.Forms.Label
    Public WithEvents lblBtn5_1 As System.Windows.Forms.Label
    Public WithEvents lblBtn5_2 As System.Windows.Forms.Label
    Friend WithEvents Btn5 As System.Windows.Forms.Button
End Class
