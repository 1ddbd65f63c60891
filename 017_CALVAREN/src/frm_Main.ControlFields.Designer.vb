Partial Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnPaper4Delivery As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper3Estimate As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper2BillA4_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper1BillA4_1 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper7DeliveryU01 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper6EstimateU01 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnPaper5BillU01 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnDay02None0 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay01LastDay3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay04Order As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay05Est As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay03BeforePrintData3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnDay00Sys1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblBeforeInfo2 As System.Windows.Forms.Label
    Friend WithEvents lblBeforeInfo As System.Windows.Forms.Label
    Friend WithEvents lblTargetInfo0 As System.Windows.Forms.Label
    Friend WithEvents lblTargetInfo As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblInfo As System.Windows.Forms.TextBox
    Friend WithEvents GroupNyukin As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnNyukin2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnNyukin1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnMember2All As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnMember1Ken As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnNyukin3Entry As System.Windows.Forms.RadioButton
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents GrpShimeShori As System.Windows.Forms.GroupBox

#End Region

End Class
