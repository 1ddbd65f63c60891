Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Public WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents BtnCustOwner As System.Windows.Forms.Button
    Friend WithEvents BtnPostOwner As System.Windows.Forms.Button
    Friend WithEvents BtnSameUriOwner As System.Windows.Forms.Button
    Public WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel06 As System.Windows.Forms.Panel
    Public WithEvents Label62 As System.Windows.Forms.Label
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents BtnCustOperator As System.Windows.Forms.Button
    Friend WithEvents BtnPostOperator As System.Windows.Forms.Button
    Friend WithEvents BtnSameUriOperator As System.Windows.Forms.Button
    Public WithEvents txtOperaterAddress As System.Windows.Forms.TextBox
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents txtOperaterName As System.Windows.Forms.TextBox
    Friend WithEvents BtnSameOwnerOperator As System.Windows.Forms.Button
    Public WithEvents txtShakenYukoKigen As System.Windows.Forms.TextBox
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents txtDateContract As System.Windows.Forms.TextBox
    Public WithEvents lblNoshaDay As System.Windows.Forms.Label
    Friend WithEvents Panel01 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtSokoKyori As System.Windows.Forms.TextBox
    Public WithEvents lblSokoKyori As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel07 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTokuyakuJiko As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel03 As System.Windows.Forms.Panel
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnPostUrinushi As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnF6 As System.Windows.Forms.Button
    Friend WithEvents BtnF5 As System.Windows.Forms.Button
End Class
