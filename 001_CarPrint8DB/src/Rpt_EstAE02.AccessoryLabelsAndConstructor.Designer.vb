Partial Public Class Rpt_EstAE02
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Friend WithEvents lblKazeiTaishoTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuhinTax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuTax As DataDynamics.ActiveReports.Label
    Private WithEvents lblHontaiTotalTax As DataDynamics.ActiveReports.Label

    Friend WithEvents lblFuzokuNm2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuNm9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuSu9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKin9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFuzokuKinTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuNm5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuSu5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTokubetsuKin5 As DataDynamics.ActiveReports.Label

    Private WithEvents lblJidoshaShozeiTotal As DataDynamics.ActiveReports.Label
    Friend WithEvents labelHyoukabanInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblBiko2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblBiko1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblBottomBiko1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblBottomBiko2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblGenkinInfo As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenKingakuView4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblHokenryoView2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblShitadoriRecycleKin As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserName1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserName2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserAdress1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUserAdress2 As DataDynamics.ActiveReports.Label
    Private WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShuText As DataDynamics.ActiveReports.Label
    Friend WithEvents lblShuHukuReki As DataDynamics.ActiveReports.Label


    'メモ: この手順は、ActiveReports デザイナで必要です。
    '修正するには、ActiveReports デザイナを使用してください。
    'コード エディタを使って、修正しないでください。
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
