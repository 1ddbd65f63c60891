Imports System.ComponentModel.TypeConverter
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Common.CM
Imports Common.MF

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

End Class
