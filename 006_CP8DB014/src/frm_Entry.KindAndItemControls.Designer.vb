Partial Class frm_Entry
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtSaledPostNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSaledCustomerKana As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtSaledCutomerName As System.Windows.Forms.TextBox
    Friend WithEvents BtnF8uke As System.Windows.Forms.Button
    Friend WithEvents BtnF9PostNoUke As System.Windows.Forms.Button
    Friend WithEvents txtKakuninMethod2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CmbKakuninMethod1 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBoughtKbnCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CmbSaledKbnCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtBoughtKindOfWork As System.Windows.Forms.TextBox
    Public WithEvents Label47 As System.Windows.Forms.Label
    Public WithEvents CmbSaledKbn As System.Windows.Forms.ComboBox
    Public WithEvents Label48 As System.Windows.Forms.Label
    Public WithEvents Label49 As System.Windows.Forms.Label
    Public WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtCustomerCd As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtSaledCustomerCd As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents ChkFlg1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtCarShameiBoughtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtDate As System.Windows.Forms.TextBox
    Friend WithEvents txtBoughtPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtKatashikiBoughtName4 As System.Windows.Forms.TextBox
    Friend WithEvents txtShadaiBangoBoushtNotes1 As System.Windows.Forms.TextBox
End Class
