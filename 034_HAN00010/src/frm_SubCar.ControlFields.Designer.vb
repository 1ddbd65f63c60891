Partial Class frm_SubCar
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmdGetShadaiHead As System.Windows.Forms.Button
    Public WithEvents CmbRikuunKyoku As System.Windows.Forms.ComboBox
    Public WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Public WithEvents txtNumber2 As System.Windows.Forms.TextBox
    Public WithEvents txtNumberKigo As System.Windows.Forms.TextBox
    Public WithEvents txtNumber1 As System.Windows.Forms.TextBox
    Public WithEvents txtKatashiki As System.Windows.Forms.TextBox
    Public WithEvents txtCarShamei As System.Windows.Forms.TextBox
    Public WithEvents txtCarShashu As System.Windows.Forms.TextBox
    Public WithEvents txtSokoKyori As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents mSetEtc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetCustomer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetUnit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hRecycle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hSyriVanSight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_SyriVanTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_Supply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_CaPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_Question As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetRikuunkyoku As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents txtShonenNen As System.Windows.Forms.TextBox
End Class
