Partial Class fAccessories
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "
    Friend WithEvents CmdBtnSel10 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel09 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel08 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel07 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel06 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel05 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel04 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel03 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel02 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel01 As System.Windows.Forms.Button
    Friend WithEvents CmdBtnSel00 As System.Windows.Forms.Button
    Public WithEvents txt特別仕様率 As System.Windows.Forms.TextBox
    Public WithEvents txt付属品特別仕様率 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_17 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_17 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_17 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_17 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_16 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_16 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_16 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_16 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_15 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_15 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_15 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_15 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_14 As System.Windows.Forms.TextBox
#End Region 
End Class
