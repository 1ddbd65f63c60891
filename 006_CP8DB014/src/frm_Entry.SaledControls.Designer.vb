Partial Class frm_Entry
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtChoikiName As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtPrefName As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtPostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtCustomerKana As System.Windows.Forms.TextBox
    Friend WithEvents Label1x As System.Windows.Forms.Label
    Friend WithEvents txtBoughtCutomerName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel03HaraidashiAite As System.Windows.Forms.Panel
    Friend WithEvents txtSaledCityName As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledTel_InSideNo As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtSaledTel_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtSaledCustomerStaffName As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledCityCd As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtSaledCustomerGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledTel_FaxNo As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtSaledTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledRoomNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledBuillName As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledBanchi As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtSaledChoikiName As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledPrefName As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
End Class
