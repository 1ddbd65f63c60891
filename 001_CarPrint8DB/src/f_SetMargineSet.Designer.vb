Partial Class f_SetMargineSet
    Inherits System.Windows.Forms.Form

    Public WithEvents txtMargineSet_05 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_04 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_03 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_02 As System.Windows.Forms.TextBox
    Public WithEvents txtMargineSet_01 As System.Windows.Forms.TextBox
    Public WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents lbl14 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents lbl18 As System.Windows.Forms.Label
    Public WithEvents lbl18_2 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LabelX As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbl18_3 As System.Windows.Forms.Label
    Public WithEvents lbl13 As System.Windows.Forms.Label
End Class
