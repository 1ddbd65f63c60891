Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class InvoiceReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Friend WithEvents txtFurikomi5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesPF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMaxPagesPF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTotalMoneyInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalMoneyView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblKazeiTaishoGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShohizeiTou As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHikazeiTaishogaku As DataDynamics.ActiveReports.Label
    Friend WithEvents txtHikazeiTotalView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShohizeiMoneyView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKazeiTotalView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents LineHdYoko1 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdYoko3 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdYoko2 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdTate1 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdTate2 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdTate3 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdTate4 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdTate5 As DataDynamics.ActiveReports.Line
    Friend WithEvents LineHdTate6 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtShohizeiMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHikazeiTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShohiyoMoneyTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGijutsuMoneyTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuhinMoneyTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKazeiTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFurikomiInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents PF_Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents PF_Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents PF_Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtTaxInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents PF_Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPF_Notes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblReportTypeInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtBlcNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGH_OrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo0 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemo5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents picJisha As DataDynamics.ActiveReports.Picture
    Friend WithEvents labelHyoukabanInfoDtl As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTaxNoneInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTaxKbn As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGH_Brake As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDtlGhBrake As DataDynamics.ActiveReports.TextBox
    Friend WithEvents RtbCustomerTelEtc As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserTelFax As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbStaffNm As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress4 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress1 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress2 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserAdress3 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserName1 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserName2 As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents RtbUserNmTopInfo As DataDynamics.ActiveReports.RichTextBox
    Friend WithEvents txtCutomerAddress4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents RtbUserBillTorokuNo As DataDynamics.ActiveReports.RichTextBox

End Class
