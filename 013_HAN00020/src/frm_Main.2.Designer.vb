Partial Class frm_Main
    Inherits System.Windows.Forms.Form

End Class
