Partial Class fAccessories
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    Public WithEvents txtFuzokuhinUnitPrice_09 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_09 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_09 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_08 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_08 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_08 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_08 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_07 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_07 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_07 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_07 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_06 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_06 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_06 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_06 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_05 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_05 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_05 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_05 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_04 As System.Windows.Forms.TextBox
#End Region 
End Class
