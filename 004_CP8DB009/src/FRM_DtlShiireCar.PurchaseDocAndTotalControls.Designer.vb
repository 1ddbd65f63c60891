Partial Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    Public WithEvents CmbTaShireTaxKbn6 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName6 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney5 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn5 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName5 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney4 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn4 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName4 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney3 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn3 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName3 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney2 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn2 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName2 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney1 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn1 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName1 As System.Windows.Forms.Label
    Friend WithEvents Panel002 As System.Windows.Forms.Panel
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents CmbTenkenboUmu As System.Windows.Forms.ComboBox
    Public WithEvents Label68 As System.Windows.Forms.Label
    Public WithEvents CmbShuriRekiUmu As System.Windows.Forms.ComboBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents CmbHoshoDocUmu As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents CmbManualUmu As System.Windows.Forms.ComboBox
    Friend WithEvents txtSecretNotes As System.Windows.Forms.TextBox
    Friend WithEvents Panel003 As System.Windows.Forms.Panel
    Public WithEvents lblShirePrice As System.Windows.Forms.Label
    Public WithEvents lblTotalPrice As System.Windows.Forms.Label
    Public WithEvents txtRakusatsuRyo As System.Windows.Forms.TextBox
    Public WithEvents txtHokenRyo As System.Windows.Forms.TextBox
    Public WithEvents txtRecycleDepoMoney As System.Windows.Forms.TextBox
    Public WithEvents txtMichokaJidoshaZei As System.Windows.Forms.TextBox

End Class
