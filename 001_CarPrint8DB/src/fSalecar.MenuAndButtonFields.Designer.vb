Partial Class fSalecar
    Inherits System.Windows.Forms.Form

    Public WithEvents CmbRikuunKyoku As System.Windows.Forms.ComboBox
    Public WithEvents CmbHaikiryoUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents CmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CmdGetShadaiHead As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents mSetEtc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcLoan As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcStaff As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcFuzoku As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcShokeihi As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcJibaiSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetRikuunkyoku As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetHensokuki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetNiniShurui As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetNiniNenrei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetSobihin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetHaikiryoUnit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mSetEtcSetCarName As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents txtRuibetsuNo As System.Windows.Forms.TextBox
    Public WithEvents txtKatashikiNo As System.Windows.Forms.TextBox
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents CmbHaikiryoUnit2 As System.Windows.Forms.ComboBox
    Public WithEvents txtHaikiryo2 As System.Windows.Forms.TextBox
    Public WithEvents lblHaikiryo2 As System.Windows.Forms.Label
    Public WithEvents txtGendokiKatashiki As System.Windows.Forms.TextBox
    Public WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents CmdGetZaikoCar As System.Windows.Forms.Button
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents lblShireSharyoKey As System.Windows.Forms.Label
    Public WithEvents txtHikazeiYobiKin4 As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiNm4 As System.Windows.Forms.TextBox
    Public WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents hRecycle As System.Windows.Forms.ToolStripMenuItem
End Class
