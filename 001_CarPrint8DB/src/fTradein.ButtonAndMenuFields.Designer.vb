Partial Class fTradein
    Inherits System.Windows.Forms.Form

    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Public WithEvents CmdExit As System.Windows.Forms.Button
    Public WithEvents CmbShitadoriCarNoRikuun As System.Windows.Forms.ComboBox
    Public WithEvents CmdSateiryo1 As System.Windows.Forms.Button
    Public WithEvents CmdSateiryo2 As System.Windows.Forms.Button
    Public WithEvents CmdShitadoriDaiko1 As System.Windows.Forms.Button
    Public WithEvents CmdShitadoriDaiko2 As System.Windows.Forms.Button
    Public WithEvents mSetEtc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcLoan As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcStaff As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcFuzoku As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcShokeihi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcJibaiSet As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CmdShitadoriHoteiHiyo1 As System.Windows.Forms.Button
    Public WithEvents CmdShitadoriHoteiHiyo2 As System.Windows.Forms.Button
    Public WithEvents txtShitadoriCarAzukariHoteiHiyo As System.Windows.Forms.TextBox
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents txtRuibetsuNo As System.Windows.Forms.TextBox
    Public WithEvents txtKatashikiNo As System.Windows.Forms.TextBox
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents CmdGetCustomerCar As System.Windows.Forms.Button
    Public WithEvents txtShitadoriRecycleKin As System.Windows.Forms.TextBox
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents txtShitadoriOperatorAddress As System.Windows.Forms.TextBox

End Class
