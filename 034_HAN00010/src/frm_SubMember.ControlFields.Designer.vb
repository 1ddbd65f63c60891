Partial Class frm_SubMember
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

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
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents mSetEtc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetEtcCustomerMente As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetUnit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hRecycle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hSyriVanSight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_SyriVanTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_Supply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_CaPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_Question As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hHelpOffLineHAN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLinkWS_OnlineHelpCP8DBHAN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuT_A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuH_A_JibaisekiHokenItitan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuH_BJidoshaZeiItiran As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTaxInfo As System.Windows.Forms.Label
    Friend WithEvents lblTotalNebiki As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblTotalTaxGaku As System.Windows.Forms.Label
    Friend WithEvents lblTotalGokeiGaku As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonota As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhin As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsu As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHoken As System.Windows.Forms.Label
    Friend WithEvents lblTotalZeiHoken2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalSonota2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalBuhin2 As System.Windows.Forms.Label
    Friend WithEvents lblTotalGijutsu2 As System.Windows.Forms.Label
    Friend WithEvents menu_TM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_TM_A As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu_TM_B As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
