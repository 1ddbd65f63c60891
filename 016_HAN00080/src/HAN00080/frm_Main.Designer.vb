Namespace Global.HAN00080
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView

    'Friend WithEvents txtAddress As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtTel_InSideNo As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label24 As System.Windows.Forms.Label
    'Friend WithEvents txtTel_FaxNo As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label17 As System.Windows.Forms.Label
    'Friend WithEvents txtTelNo As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtKbnCustomer As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtKbnTraide As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    'Friend WithEvents txtPostNo As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label1x As System.Windows.Forms.Label
    'Friend WithEvents txtCutomerName As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtNotesSecret As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    'Friend WithEvents txtNotes As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    'Friend WithEvents txtCustomerCd As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    'Friend WithEvents CmdFkey12 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey11 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey10 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey9 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey8 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey7 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    'Friend WithEvents CmdFkey5 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    'Friend WithEvents CmdFkey3 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey2 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents CmdFkey1 As System.Windows.Forms.Button '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblAtenaOutKbn2 As System.Windows.Forms.Label
    'Friend WithEvents CmbJishaFutanKbn As System.Windows.Forms.ComboBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label28 As System.Windows.Forms.Label
    'Friend WithEvents txtJishaFutanKin As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'Friend WithEvents txtNyukinGaku As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label22 As System.Windows.Forms.Label
    'Friend WithEvents txtNyukinDay As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label7 As System.Windows.Forms.Label
    'Friend WithEvents lblTotalKin As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblBlcNo As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents lblNyukinDay As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    'Friend WithEvents txtYobiTxt1 As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label8 As System.Windows.Forms.Label
    'Friend WithEvents lblNyukinTotalTemp As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label27 As System.Windows.Forms.Label
    'Friend WithEvents lblZanTotalTemp As System.Windows.Forms.Label '038 の frm_Main に同じ宣言があるので外す
    Friend WithEvents Label30 As System.Windows.Forms.Label
    'Friend WithEvents txtTel_CellNo As System.Windows.Forms.TextBox '038 の frm_Main に同じ宣言があるので外す

End Class
End Namespace
