Partial Class fAccessories
    Inherits System.Windows.Forms.Form

    Public WithEvents txtFusokuGenkaUnitT3 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnitT2 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnitT1 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit9 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit8 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit7 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit6 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit5 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit4 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit3 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit2 As System.Windows.Forms.TextBox
    Public WithEvents txtFusokuGenkaUnit1 As System.Windows.Forms.TextBox
    Public WithEvents lblFusokuGenkaIncTotalT As System.Windows.Forms.Label
    Public WithEvents lblFusokuGenkaIncTotal As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents lblFuzokuTaxIncTotal As System.Windows.Forms.Label
    Public WithEvents lblFusokuGenkaTotal As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents lblTokubtTaxIncTotal As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents lblFusokuGenkaTotalT As System.Windows.Forms.Label
    Public WithEvents lblTaxInfo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rbtn2TabFalse As System.Windows.Forms.RadioButton
    Friend WithEvents Rbtn1TabTrue As System.Windows.Forms.RadioButton
End Class
