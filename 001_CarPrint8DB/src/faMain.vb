Option Strict Off
Option Explicit On

''' <summary>
''' faMain: the car-sale estimate/order data form the main menu opens (Btn1_01 with PubIntCtrl002 = 1, Btn1_02S with 32).
''' It stands nowhere in the source; this is only the empty form so that the menu compiles and its buttons act.
''' Issue #16 writes the form itself (its fields, sub-forms, saving and printing) here.
''' </summary>
Public Class faMain

    Private Sub faMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'メニューは開く前に隠れているので、閉じたらメニューに戻る
        My.Forms.faMainMenu.Show()
    End Sub

End Class
