Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblBillingCd As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CmbStaff As System.Windows.Forms.ComboBox
    Friend WithEvents lblBlanch As System.Windows.Forms.Label
    Friend WithEvents CmbBlanch As System.Windows.Forms.ComboBox
    Friend WithEvents txtCityName As System.Windows.Forms.TextBox
    Friend WithEvents txtE_MailCell2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSeikyuSakiMfCd As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDemo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TSM_10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_11Hanbairireki As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_12CustomerCar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_21CustomerCarMnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_31SyriVanSight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_311LinkWS_SyriVanTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_312LinkWS_Question As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_32Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_33LinkWS_OnlineHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnlSubForm As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ChkEtcFlg01 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ChkEtcFlg10 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg09 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg08 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg07 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg06 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg05 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg04 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg03 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEtcFlg02 As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnTitle1 As System.Windows.Forms.Button
    Friend WithEvents BtnTitle2 As System.Windows.Forms.Button
    Friend WithEvents lbltxtDate1 As System.Windows.Forms.Label
    Friend WithEvents txtDate5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate3 As System.Windows.Forms.TextBox

End Class
