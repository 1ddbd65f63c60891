Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblDateStaEnd05 As System.Windows.Forms.Label
    Friend WithEvents lblDateStaEnd04 As System.Windows.Forms.Label
    Friend WithEvents lblDateStaEnd03 As System.Windows.Forms.Label
    Friend WithEvents lblDateStaEnd02 As System.Windows.Forms.Label
    Friend WithEvents BtnTitle3 As System.Windows.Forms.Button
    Friend WithEvents lblDateStaEnd01 As System.Windows.Forms.Label
    Friend WithEvents txtDateSta03 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd02 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta02 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd01 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtDateSta01 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtDate5 As System.Windows.Forms.Label
    Friend WithEvents lbltxtDate4 As System.Windows.Forms.Label
    Friend WithEvents lbltxtDate3 As System.Windows.Forms.Label
    Friend WithEvents lbltxtDate2 As System.Windows.Forms.Label
    Friend WithEvents txtDateEnd08 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta08 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd07 As System.Windows.Forms.TextBox
    Friend WithEvents lblDateStaEnd08 As System.Windows.Forms.Label
    Friend WithEvents lblDateStaEnd07 As System.Windows.Forms.Label
    Friend WithEvents lblDateStaEnd06 As System.Windows.Forms.Label
    Friend WithEvents txtDateSta07 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd06 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta06 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd05 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta05 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd04 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta04 As System.Windows.Forms.TextBox

End Class
