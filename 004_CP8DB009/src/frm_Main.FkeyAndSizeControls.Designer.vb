Partial Class frm_Main
	Inherits System.Windows.Forms.Form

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
	Friend WithEvents txtCarShamei As System.Windows.Forms.TextBox
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents Label1x As System.Windows.Forms.Label
	Friend WithEvents txtJikuJuAtoMae As System.Windows.Forms.TextBox
	Friend WithEvents txtKatashikiNo As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents lblInfo As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtSizeNagasa As System.Windows.Forms.TextBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents txtSizeTakasa As System.Windows.Forms.TextBox
	Friend WithEvents txtSizeHaba As System.Windows.Forms.TextBox
	Friend WithEvents txtJikuJuMaeMae As System.Windows.Forms.TextBox
	Friend WithEvents txtCarIdKey As System.Windows.Forms.TextBox
	Friend WithEvents txtJoshaTeiin1 As System.Windows.Forms.TextBox
	Friend WithEvents txtSadaiSekisai1 As System.Windows.Forms.TextBox
	Friend WithEvents txtCarShashu As System.Windows.Forms.TextBox
	Friend WithEvents txtsharyoSojuryo1 As System.Windows.Forms.TextBox
	Friend WithEvents txtsharyoSojuryo2 As System.Windows.Forms.TextBox
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents txtGendokiKatashiki As System.Windows.Forms.TextBox
End Class
