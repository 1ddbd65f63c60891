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
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtIdKey As System.Windows.Forms.TextBox
    Friend WithEvents BtnF3 As System.Windows.Forms.Button
    Public WithEvents CmbRikuunKyoku As System.Windows.Forms.ComboBox
    Public WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Public WithEvents txtNumber2 As System.Windows.Forms.TextBox
    Public WithEvents txtNumberKigo As System.Windows.Forms.TextBox
    Public WithEvents txtNumber1 As System.Windows.Forms.TextBox
    Public WithEvents txtNenshiki_KatashikiEE As System.Windows.Forms.TextBox
    Public WithEvents CmbGengo As System.Windows.Forms.ComboBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents txtDateToroku As System.Windows.Forms.TextBox
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents CmbNenshiki_KatashikiMM As System.Windows.Forms.ComboBox
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents BtnCustUrinushni As System.Windows.Forms.Button
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents lblCustomerCdUrinushi As System.Windows.Forms.Label
    Friend WithEvents Panel05 As System.Windows.Forms.Panel
    Public WithEvents txtOwnerAddress As System.Windows.Forms.TextBox

End Class
