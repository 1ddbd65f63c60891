Option Strict Off
Option Explicit On

''' <summary>
''' faMainMenu: the pictures of the five data-entry buttons that show only a picture (Btn1_01, Btn1_01S, Btn1_02S,
''' Btn1_03, Btn1_03S) stand nowhere (no .resx in the source; the empty resource set comes from EmptyResources.targets). Button_Click ignores a
''' button with neither text nor picture, so each missing picture becomes a blank placeholder of the button's size
''' before Load runs, and the buttons act.
''' </summary>
Partial Public Class faMainMenu

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        For Each BtnWork As System.Windows.Forms.Button In New System.Windows.Forms.Button() {Btn1_01, Btn1_01S, Btn1_02S, Btn1_03, Btn1_03S}
            If BtnWork.Image Is Nothing Then
                BtnWork.Image = New System.Drawing.Bitmap(Math.Max(1, BtnWork.Width - 8), Math.Max(1, BtnWork.Height - 8))
            End If
        Next
        MyBase.OnLoad(e)
    End Sub

End Class
