' Declares a public combo box and label on this partial form; WithEvents lets handlers use Handles
' clauses.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    Public WithEvents CmbUriageKbnNum3 As System.Windows.Forms.ComboBox
    Public WithEvents Label19 As System.Windows.Forms.Label
End Class
