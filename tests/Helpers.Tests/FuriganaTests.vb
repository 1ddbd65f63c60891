Imports System.Windows.Forms
Imports Xunit

Public Class FuriganaTests

    Private Const WM_CHAR As Integer = &H102

    ' Mono の TextBox は打たれた文字（IME の確定文字も）を1文字ずつ WM_CHAR で受け取る。その形で打つ。
    Private Shared Sub S_Type(ByVal txt As TextBox, ByVal InStr As String)
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each c As Char In InStr
            wndProc.Invoke(txt, New Object() {Message.Create(txt.Handle, WM_CHAR, New IntPtr(AscW(c)), New IntPtr(1))})
            Application.DoEvents()
        Next
    End Sub

    ' 名前欄にかなを打つと、その読み（半角カナ）が名前欄を sender に Converted で届く。
    ' プログラムからの Text 設定や英字の入力では届かない。
    <Fact>
    Public Sub TypingKanaRaisesConvertedWithReading()
        Dim got As New List(Of String)
        Dim senders As New List(Of Object)
        Using frm As New Form(), txt As New TextBox()
            frm.Controls.Add(txt)
            Dim furi As New ClsComMjIMEcontrol.Furigana(txt)
            AddHandler furi.Converted, Sub(s As Object, e As ClsComMjIMEcontrol.ConvertedEventArgs)
                                           senders.Add(s)
                                           got.Add(e.FuriganaString & "|" & e.ResultString)
                                       End Sub
            frm.Show()
            txt.Text = "ヤマダ"
            txt.Select()
            ' The caret goes to the end so typed characters append after ヤマダ, which was set
            ' through Text and raised no event.
            txt.SelectionStart = txt.TextLength
            Application.DoEvents()
            S_Type(txt, "aがく")
            Assert.Equal("ヤマダaがく", txt.Text)
        End Using
        ' "a" raises nothing, and each kana raises one event, so there are two entries: the
        ' half-width reading, then the typed character.
        Assert.Equal(New String() {"ｶﾞ|が", "ｸ|く"}, got.ToArray())
        Assert.All(senders, Sub(s) Assert.IsType(Of TextBox)(s))
    End Sub

End Class
