Partial Friend Class fAccessories
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナによって生成されたコード "

    Public WithEvents txtFuzokuhinUnitPrice_14 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_14 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_14 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_13 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_13 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_13 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_13 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_12 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_12 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_12 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_12 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_11 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_11 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_11 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_11 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_10 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinUnitPrice_10 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinNm_10 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinCD_10 As System.Windows.Forms.TextBox
    Public WithEvents txtFuzokuhinSU_09 As System.Windows.Forms.TextBox
#End Region
End Class
