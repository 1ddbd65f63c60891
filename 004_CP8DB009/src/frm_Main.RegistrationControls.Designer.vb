Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtKatashiki As System.Windows.Forms.TextBox
    Friend WithEvents CmbJidoshaShubetsu As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtJoshaTeiin2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSadaiSekisai2 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSharyoJuryo As System.Windows.Forms.TextBox
    Friend WithEvents txtJikuJuAtoAto As System.Windows.Forms.TextBox
    Friend WithEvents CmbYouto As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn1 As System.Windows.Forms.Label
    Friend WithEvents lblAtenaOutKbn2 As System.Windows.Forms.Label
    Friend WithEvents CmbJikaJigyoKbn As System.Windows.Forms.ComboBox
    Friend WithEvents lblAtenaOutKbn3 As System.Windows.Forms.Label
    Friend WithEvents CmbShataiKeijo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbNenryoShurui As System.Windows.Forms.ComboBox
    Friend WithEvents txtJikuJuMaeAto As System.Windows.Forms.TextBox
    Friend WithEvents lblSeikyuSakiMfCd As System.Windows.Forms.Label
    Public WithEvents txtRuibetsuNo As System.Windows.Forms.TextBox
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CmdGetShadaiHead As System.Windows.Forms.Button
    Public WithEvents CmbRikuunKyoku As System.Windows.Forms.ComboBox
    Public WithEvents txtShadaiBango As System.Windows.Forms.TextBox
    Public WithEvents txtNumber2 As System.Windows.Forms.TextBox
    Public WithEvents txtNumberKigo As System.Windows.Forms.TextBox
    Public WithEvents txtNumber1 As System.Windows.Forms.TextBox
    Public WithEvents txtNenshiki_KatashikiEE As System.Windows.Forms.TextBox
    Public WithEvents CmbGengo As System.Windows.Forms.ComboBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents Label38 As System.Windows.Forms.Label
End Class
