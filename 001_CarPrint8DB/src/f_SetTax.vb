Option Strict Off
Option Explicit On

''' <summary>
''' f_SetTax: the consumption-tax settings form that the main menu opens (Btn3_11 → P_MyMenuControlStart("mSetEtcTaxSet")).
''' It stands nowhere in the source; this is only the empty form so that Module1 compiles and the button acts.
''' Issue #16 writes the form itself here.
''' </summary>
Public Class f_SetTax
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New System.Drawing.Size(480, 240)
        Me.Name = "f_SetTax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "消費税等設定"
    End Sub

End Class
