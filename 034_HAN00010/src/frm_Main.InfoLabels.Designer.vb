Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInfoCar As System.Windows.Forms.Label
    Friend WithEvents lblTotalTaxGakuLabel As System.Windows.Forms.Label
    Friend WithEvents lblTaxInfo As System.Windows.Forms.Label
End Class
