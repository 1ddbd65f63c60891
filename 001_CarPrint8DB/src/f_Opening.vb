Option Strict Off
Option Explicit On

''' <summary>
''' f_Opening: the opening screen the main menu shows while it starts (faMainMenu_Load shows it, hides the menu, and
''' closes it when the menu is shown). Written here: it stood nowhere.
''' </summary>
Public Class f_Opening

    Private Sub f_Opening_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '製品名を表示
        lblTitle.Text = PubStrSeihinNmJ1 & vbNewLine & PubStrSeihinNmJ2
        lblInfo.Text = "起動しています。しばらくお待ちください。"
    End Sub

End Class
