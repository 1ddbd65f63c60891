Partial Class frm_Entry
    Inherits System.Windows.Forms.Form

    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtCarShashuBoughtName2 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtShireSharyoKey As System.Windows.Forms.TextBox
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents CmbBoughtKbn As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtSuryo As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel02UkeAite As System.Windows.Forms.Panel
    Friend WithEvents txtBoughtCityName As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtTel_InSideNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtTel_CellNo As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtAge As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtCustomerStaffName As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtCityCd As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtCustomerGroupName As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtTel_FaxNo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtTelNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtRoomNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtBuillName As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtBanchi As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
