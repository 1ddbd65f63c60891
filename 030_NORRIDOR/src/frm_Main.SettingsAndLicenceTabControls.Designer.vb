Partial Class frm_Main
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Btn3_11S As System.Windows.Forms.Button
    Friend WithEvents Btn3_10S As System.Windows.Forms.Button
    Friend WithEvents Btn3_09S As System.Windows.Forms.Button
    Friend WithEvents Btn3_08S As System.Windows.Forms.Button
    Friend WithEvents Btn3_07S As System.Windows.Forms.Button
    Friend WithEvents Btn3_06S As System.Windows.Forms.Button
    Friend WithEvents Btn3_05S As System.Windows.Forms.Button
    Friend WithEvents Btn3_04S As System.Windows.Forms.Button
    Friend WithEvents Btn3_03S As System.Windows.Forms.Button
    Friend WithEvents Btn3_02S As System.Windows.Forms.Button
    Friend WithEvents Btn3_01S As System.Windows.Forms.Button
    Friend WithEvents Btn3_12 As System.Windows.Forms.Button
    Friend WithEvents Btn3_11 As System.Windows.Forms.Button
    Friend WithEvents Btn3_10 As System.Windows.Forms.Button
    Friend WithEvents Btn3_09 As System.Windows.Forms.Button
    Friend WithEvents Btn3_08 As System.Windows.Forms.Button
    Friend WithEvents Btn3_07 As System.Windows.Forms.Button
    Friend WithEvents Btn3_06 As System.Windows.Forms.Button
    Friend WithEvents Btn3_05 As System.Windows.Forms.Button
    Friend WithEvents Btn3_04 As System.Windows.Forms.Button
    Friend WithEvents Btn3_03 As System.Windows.Forms.Button
    Friend WithEvents Btn3_02 As System.Windows.Forms.Button
    Friend WithEvents Btn3_01 As System.Windows.Forms.Button
	Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Btn6_11S As System.Windows.Forms.Button
    Friend WithEvents Btn6_10S As System.Windows.Forms.Button
    Friend WithEvents Btn6_09S As System.Windows.Forms.Button
    Friend WithEvents Btn6_08S As System.Windows.Forms.Button
    Friend WithEvents Btn6_07S As System.Windows.Forms.Button
    Friend WithEvents Btn6_06S As System.Windows.Forms.Button
    Friend WithEvents Btn6_05S As System.Windows.Forms.Button
    Friend WithEvents Btn6_04S As System.Windows.Forms.Button
    Friend WithEvents Btn6_03S As System.Windows.Forms.Button
    Friend WithEvents Btn6_02S As System.Windows.Forms.Button
    Friend WithEvents Btn6_01S As System.Windows.Forms.Button
    Friend WithEvents Btn6_12 As System.Windows.Forms.Button
    Friend WithEvents Btn6_11 As System.Windows.Forms.Button
    Friend WithEvents Btn6_10 As System.Windows.Forms.Button
    Friend WithEvents Btn6_09 As System.Windows.Forms.Button
    Friend WithEvents Btn6_08 As System.Windows.Forms.Button
    Friend WithEvents Btn6_07 As System.Windows.Forms.Button
    Friend WithEvents Btn6_06 As System.Windows.Forms.Button
    Friend WithEvents Btn6_05 As System.Windows.Forms.Button
    Friend WithEvents Btn6_04 As System.Windows.Forms.Button
    Friend WithEvents Btn6_03 As System.Windows.Forms.Button
    Friend WithEvents Btn6_02 As System.Windows.Forms.Button
    Friend WithEvents Btn6_01 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region
End Class
