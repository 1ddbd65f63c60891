Partial Class faMainMenu
	Inherits System.Windows.Forms.Form

	Friend WithEvents Btn6_05 As System.Windows.Forms.Button
	Friend WithEvents Btn6_04 As System.Windows.Forms.Button
	Friend WithEvents Btn6_03 As System.Windows.Forms.Button
	Friend WithEvents Btn6_02 As System.Windows.Forms.Button
	Friend WithEvents Btn6_01 As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
	Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
	Friend WithEvents Btn1_11S As System.Windows.Forms.Button
	Friend WithEvents Btn1_10S As System.Windows.Forms.Button
	Friend WithEvents Btn1_09S As System.Windows.Forms.Button
	Friend WithEvents Btn1_08S As System.Windows.Forms.Button
	Friend WithEvents Btn1_07S As System.Windows.Forms.Button
	Friend WithEvents Btn1_06S As System.Windows.Forms.Button
	Friend WithEvents Btn1_05S As System.Windows.Forms.Button
	Friend WithEvents Btn1_04S As System.Windows.Forms.Button
	Friend WithEvents Btn1_03S As System.Windows.Forms.Button
	Friend WithEvents Btn1_02S As System.Windows.Forms.Button
	Friend WithEvents Btn1_01S As System.Windows.Forms.Button
	Friend WithEvents Btn2_11S As System.Windows.Forms.Button
	Friend WithEvents Btn2_10S As System.Windows.Forms.Button
	Friend WithEvents Btn2_09S As System.Windows.Forms.Button
	Friend WithEvents Btn2_08S As System.Windows.Forms.Button
	Friend WithEvents Btn2_07S As System.Windows.Forms.Button
	Friend WithEvents Btn2_06S As System.Windows.Forms.Button
	Friend WithEvents Btn2_05S As System.Windows.Forms.Button
	Friend WithEvents Btn2_04S As System.Windows.Forms.Button
	Friend WithEvents Btn2_03S As System.Windows.Forms.Button
	Friend WithEvents Btn2_02S As System.Windows.Forms.Button
	Friend WithEvents Btn2_01S As System.Windows.Forms.Button
	Friend WithEvents Btn3_11S As System.Windows.Forms.Button
End Class
