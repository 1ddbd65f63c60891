Partial Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    Friend WithEvents ChkEtcFlg09 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg08 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg07 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg06 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg05 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg04 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg03 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg02 As System.Windows.Forms.CheckBox
	Friend WithEvents ChkEtcFlg01 As System.Windows.Forms.CheckBox
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents CmbSelFldDateSE2 As System.Windows.Forms.ComboBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtDateSEend2 As System.Windows.Forms.TextBox
	Friend WithEvents txtDateSEsta2 As System.Windows.Forms.TextBox
	Friend WithEvents CmbSelFldDate2 As System.Windows.Forms.ComboBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtDateEnd2 As System.Windows.Forms.TextBox
	Friend WithEvents txtDateSta2 As System.Windows.Forms.TextBox
	Friend WithEvents CmbSelFldDate1 As System.Windows.Forms.ComboBox
	Friend WithEvents CmbSelFldDateSE1 As System.Windows.Forms.ComboBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtDateSEend1 As System.Windows.Forms.TextBox
	Friend WithEvents txtDateSEsta1 As System.Windows.Forms.TextBox
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents txtDateEnd1 As System.Windows.Forms.TextBox
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents txtDateSta1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbSelFldDateSEType1 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSelFldDateSEType2 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkJyokenRec As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents CmbBillKubun As System.Windows.Forms.ComboBox
    Friend WithEvents lblBillKubun As System.Windows.Forms.Label
    Friend WithEvents GrpAndOr As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnAndOr2Or As System.Windows.Forms.RadioButton
#End Region
End Class
