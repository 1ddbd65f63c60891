Partial Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    Public WithEvents txtTaShireDate1 As System.Windows.Forms.TextBox
    Public WithEvents txtTaShireDate0 As System.Windows.Forms.TextBox
    Public WithEvents txtTaShireDate9 As System.Windows.Forms.TextBox
    Friend WithEvents CmdCustT9 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT8 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT7 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT6 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT5 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT4 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT3 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT2 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT1 As System.Windows.Forms.Button
    Friend WithEvents CmdCustT0 As System.Windows.Forms.Button
    Public WithEvents txtTaShireDate8 As System.Windows.Forms.TextBox
    Public WithEvents txtTaShireDate7 As System.Windows.Forms.TextBox
    Public WithEvents txtTaShireDate6 As System.Windows.Forms.TextBox
    Public WithEvents txtTaShireDate5 As System.Windows.Forms.TextBox
    Public WithEvents txtTaShireMoney0 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn0 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName0 As System.Windows.Forms.Label
    Public WithEvents Label57 As System.Windows.Forms.Label
    Public WithEvents Label56 As System.Windows.Forms.Label
    Public WithEvents Label55 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney9 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn9 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName9 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney8 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn8 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName8 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney7 As System.Windows.Forms.TextBox
    Public WithEvents CmbTaShireTaxKbn7 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaShiresakiName7 As System.Windows.Forms.Label
    Public WithEvents txtTaShireMoney6 As System.Windows.Forms.TextBox
End Class
