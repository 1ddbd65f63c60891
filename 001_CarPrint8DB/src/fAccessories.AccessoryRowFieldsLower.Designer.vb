Partial Class fAccessories
    Inherits System.Windows.Forms.Form

    Public WithEvents txtFuzokuhinUnitPrice_04 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_04 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_04 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_03 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_03 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_03 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_03 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_02 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_02 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_02 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_02 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_01 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_01 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_01 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_01 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_00 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_00 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_00 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_00 As System.Windows.Forms.TextBox
    Public WithEvents lblFuzokuhinMeiKin_17 As System.Windows.Forms.Label
    Public WithEvents lblFuzokuhinMeiKin_16 As System.Windows.Forms.Label
    Public WithEvents lblFuzokuhinMeiKin_15 As System.Windows.Forms.Label
End Class
