Partial Public Class RptCP8DB014Rpt
    Inherits Global.DataDynamics.ActiveReports.ActiveReport3

    Friend WithEvents lblTitle As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label12 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents lblDemo As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label1 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents lblBoughtDate As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label3 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label13 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label14 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label15 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label16 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label17 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label18 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label20 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label22 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label24 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label26 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents lblSaledDate As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label61 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label62 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label65 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label66 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label67 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents Label4 As Global.DataDynamics.ActiveReports.Label

    Friend WithEvents txtBoughtDate As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtKbn As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtName1 As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes1 As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSuryo As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtPrice As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtKakuninMethod As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCutomerAdrs As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCutomerName As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtAge As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtKindOfWork As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSaledDate As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSaledKbn As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSaledPrice As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSaledCutomerAdrs As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSaledCutomerName As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtDateS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtKbnS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtName1S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtName2S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtName3S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtName4S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes1S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes2S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes3S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes4S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes5S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes6S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes7S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes8S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes9S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes10S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes11S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoushtNotes12S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtSuryoS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtPriceS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtKakuninMethod1S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtKakuninMethod2S As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCustomerCd As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtKbnCustomer As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCutomerNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCustomerGroupNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCustomerStaffNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtPostNoS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtPrefNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtCityNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtChoikiNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtBanchiS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtoughtBuillNameS As Global.DataDynamics.ActiveReports.TextBox

    Friend WithEvents txtBoughtRoomNoS As Global.DataDynamics.ActiveReports.TextBox
End Class
