Partial Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで必要です。"
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Public WithEvents Label58 As System.Windows.Forms.Label
    Public WithEvents Label53 As System.Windows.Forms.Label
    Public WithEvents txtCustomerAdress2 As System.Windows.Forms.TextBox
    Public WithEvents txtCustomerTel As System.Windows.Forms.TextBox
    Public WithEvents txtCustomerFax As System.Windows.Forms.TextBox
    Public WithEvents txtCustomerPostNo As System.Windows.Forms.TextBox
    Public WithEvents txtCustomerName As System.Windows.Forms.TextBox
    Public WithEvents txtCustomerAdress1 As System.Windows.Forms.TextBox
    Public WithEvents txtCarShashu As System.Windows.Forms.TextBox
    Public WithEvents txtCarShamei As System.Windows.Forms.TextBox
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Public WithEvents txtPayShitadoriCarKin As System.Windows.Forms.TextBox
    Public WithEvents txtPayGenkin As System.Windows.Forms.TextBox
    Public WithEvents txtDatePayMoshikomi As System.Windows.Forms.TextBox
    Public WithEvents txtPayMousikomiKin As System.Windows.Forms.TextBox
    Public WithEvents lblPayKappuKin As System.Windows.Forms.Label
    Public WithEvents lblPayTotalKin As System.Windows.Forms.Label
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents Label67 As System.Windows.Forms.Label
    Public WithEvents lblPayAtamaKin As System.Windows.Forms.Label
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents Label62 As System.Windows.Forms.Label
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents txtDateKapuNyukin As System.Windows.Forms.TextBox
    Public WithEvents txtDateShitadoriHikitori As System.Windows.Forms.TextBox
    Public WithEvents txtDateGenkinNyukin As System.Windows.Forms.TextBox
    Public WithEvents lblDateNyukinComplete As System.Windows.Forms.Label
#End Region

End Class
