Partial Class frm_Main
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblVerInfo As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblLicenseInfo As System.Windows.Forms.Label
    Friend WithEvents lblBack1_3 As System.Windows.Forms.Label
    Friend WithEvents lblBack1_2 As System.Windows.Forms.Label
    Friend WithEvents lblBack1_1 As System.Windows.Forms.Label
    Friend WithEvents lblBack1_4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnN2_11S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_10S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_09S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_12 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_11 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_10 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_09 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnN2_08S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_07S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_06S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_08 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_07 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_06 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnN2_05S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_05 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_04S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_04 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_03S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_02S As System.Windows.Forms.Button
    Friend WithEvents BtnN2_01S As System.Windows.Forms.Button
#End Region 
End Class
