Partial Class fSalecar
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	Public WithEvents txtCarShamei As System.Windows.Forms.TextBox
	Public WithEvents txtCarShashu As System.Windows.Forms.TextBox
	Public WithEvents txtGrade As System.Windows.Forms.TextBox
	Public WithEvents txtHaikiryo As System.Windows.Forms.TextBox
	Public WithEvents txtNenshiki_Katashiki As System.Windows.Forms.TextBox
	Public WithEvents txtColor As System.Windows.Forms.TextBox
	Public WithEvents txtShakenYukoKigen As System.Windows.Forms.TextBox
	Public WithEvents txtSokoKyori As System.Windows.Forms.TextBox
	Public WithEvents txtSharyoHontaiKin As System.Windows.Forms.TextBox
	Public WithEvents CmbGengo As System.Windows.Forms.ComboBox
	Public WithEvents CmbShinChuKbn As System.Windows.Forms.ComboBox
	Public WithEvents CmdExit As System.Windows.Forms.Button
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents lbltestinfo As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents lblShutokuzeiName As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label36 As System.Windows.Forms.Label
#End Region
End Class
