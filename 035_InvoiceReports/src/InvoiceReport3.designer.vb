<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoiceReport3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCustomerTelEtc As DataDynamics.ActiveReports.Label
    Friend WithEvents lblToAdrs As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTopRight1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line11 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line13 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line17 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line18 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTopRight2 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOrderNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTopRight1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCarNameCarKindNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTopRight2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShonenTorokuGEEMM As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShadaiBango As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSokoKyori As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtKatashikiRuibetsuNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateShaken As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGendokiKatashiki As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerCd As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateToroku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerPostNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerGroupName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCustomerStaffName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerAddress3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCutomerTelNoView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCodeView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtStaffName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHanbaiKbnNm As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaTelFax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaAdress3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaAdress2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaAdress1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaPostNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaNm1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtJishaNm2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUserNmTopInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesPH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMaxPagesPH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesGH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNaiyo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLineTotalMoney As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line20 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line21 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line22 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line26 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line28 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtMaxPages As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPages As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFurikomi5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPagesPF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMaxPagesPF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtTotalMoneyView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblZenkaiSeikyuGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblGonyukinGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents lblKurikoshiGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKurikoshiGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGonyukinGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZenkaiSeikyuGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line5 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line6 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line7 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line8 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line9 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line10 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line12 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtZan As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNyukin As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtShohiyoMoneyTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGijutsuMoneyTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuhinMoneyTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtZenkai As DataDynamics.ActiveReports.TextBox
    Friend WithEvents BilledAmountBox As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFurikomiInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents PF_Line2 As DataDynamics.ActiveReports.Line
    Friend WithEvents PF_Line4 As DataDynamics.ActiveReports.Line
    Friend WithEvents PF_Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtTaxInfo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents PF_Line3 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTaxInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPF_Notes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblReportTypeInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents BalanceNumberBox As DataDynamics.ActiveReports.TextBox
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
    Friend WithEvents lblKonkaiOkaiageGaku As DataDynamics.ActiveReports.Label
    Friend WithEvents txtKonkaiOkaiageGaku As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTotalMoneyInfo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtUri As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMemSeikyu As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalTaxView As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTotalTax As DataDynamics.ActiveReports.Label
    Friend WithEvents Line14 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line16 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line19 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtSuryo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line25 As DataDynamics.ActiveReports.Line
    Friend WithEvents Line24 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtUriTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxInfoGF As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblBackColor As DataDynamics.ActiveReports.Label
    Friend WithEvents Line30 As DataDynamics.ActiveReports.Line
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line27 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtTaxInfoGF2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYobiMemoA As DataDynamics.ActiveReports.TextBox
    Friend WithEvents picJisha As DataDynamics.ActiveReports.Picture
    Friend WithEvents labelHyoukabanInfoDtl As DataDynamics.ActiveReports.Label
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
    Friend WithEvents lblBillTorokuNo As DataDynamics.ActiveReports.Label

    Private Obj_m_cnn As System.Data.OleDb.OleDbConnection
    Private ObjIntLineCnt As Integer
    Private ObjIntPaperType As Integer
    Private ObjBlnTopStirngUmu As Boolean
    Private ObjStrPrintedOrderNoOld As String
    Private ObjRT_JishaJoho() As DataDynamics.ActiveReports.RichTextBox
    Private ObjIntCntJishaLine As Integer
    Private Const ObjCnDblOneMillimeter As Double = 0.03937

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
