Partial Class fShokeihi
    Inherits System.Windows.Forms.Form

    Public WithEvents txtJidoshaShutokuZeiGaku As System.Windows.Forms.TextBox
    Public WithEvents txtJidoshaZeigaku As System.Windows.Forms.TextBox
    Public WithEvents txtShitadoriCarAzukariHoteiHiyo As System.Windows.Forms.TextBox
    Public WithEvents txtShakoShomeiRyo As System.Windows.Forms.TextBox
    Public WithEvents txtKensaTorokuHiyou As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiKin4 As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiKin3 As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiKin2 As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiKin1 As System.Windows.Forms.TextBox
    Public WithEvents txtNiniHokenKin As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiNm4 As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiNm3 As System.Windows.Forms.TextBox
    Public WithEvents CmdJibaList As System.Windows.Forms.Button
    Public WithEvents CmdNiniHoken As System.Windows.Forms.Button
    Public WithEvents CmdTeikeiSet_Kei As System.Windows.Forms.Button
    Public WithEvents CmdTeikeiSet_Futu As System.Windows.Forms.Button
    Public WithEvents txtHikazeiYobiNm2 As System.Windows.Forms.TextBox
    Public WithEvents txtHikazeiYobiNm1 As System.Windows.Forms.TextBox
    Public WithEvents txtJibaisekiHokenMonths As System.Windows.Forms.TextBox
    Public WithEvents txtJidoshaZeiStaMM As System.Windows.Forms.TextBox
    Public WithEvents txtShohiyoTaxRitsu As System.Windows.Forms.TextBox
    Public WithEvents txtKazeiYobiKn3 As System.Windows.Forms.TextBox
End Class
