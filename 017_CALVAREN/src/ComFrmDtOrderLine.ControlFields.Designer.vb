Partial Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSelIndex As System.Windows.Forms.TextBox
    Friend WithEvents lblDataNo As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtSelStringName As System.Windows.Forms.TextBox
    Friend WithEvents txtSelString2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSelString1 As System.Windows.Forms.TextBox
    Friend WithEvents lblKokyakuName As System.Windows.Forms.Label
    Friend WithEvents lblShameiShashu As System.Windows.Forms.Label
    Friend WithEvents lblTilda1 As System.Windows.Forms.Label
    Friend WithEvents txtDateEnd1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSelView As System.Windows.Forms.Label
    Friend WithEvents lblShadaiNo As System.Windows.Forms.Label
    Friend WithEvents txtDateSta1 As System.Windows.Forms.TextBox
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
    Friend WithEvents FpSpread1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents CmbSelDateType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString4 As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ChkPrintedOmit As System.Windows.Forms.CheckBox
    Friend WithEvents lblTorokuNo2 As System.Windows.Forms.Label
    Friend WithEvents txtNumPlate4N As System.Windows.Forms.TextBox
    Friend WithEvents lblTorokuNo3 As System.Windows.Forms.Label
    Friend WithEvents txtNumPlateR As System.Windows.Forms.TextBox
    Friend WithEvents lblTorokuNo1 As System.Windows.Forms.Label
    Friend WithEvents txtSelCustCd As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkFurikomiComent As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CmbUriageKbnNum3 As System.Windows.Forms.ComboBox
    Public WithEvents Label19 As System.Windows.Forms.Label

End Class
