Imports Xunit

''' <summary>CP8DB004 社名・住所設定: the settings (TblMfCarEtc group 10) saved on close and read back.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Saves through the real closing path, then opens a second form on the same folder and checks
    ''' that each value comes back from the database.
    ''' </summary>
    <Fact>
    Public Sub SettingsSavedOnCloseAreReadBack()
        Using d As New SettingsFolder()
            Dim f = d.Open()
            f.txtAdress1.Text = "中央区銀座1-2-3"
            f.txtTel.Text = "03-1234-5678"
            f.Op_Yokintype1.Checked = True
            f.txtTorokuNoInvoice.Text = "T1234567890123"
            f.ChkInvoice02.Checked = False
            ' Close runs FormClosing (checks and saves) and then FormClosed; FormClosed closes the
            ' database, so the next Open has to reopen it.
            Assert.True(SettingsFolder.Close(f))
            ' key 18 holds the registration number (Name1) and the 9 document flags (Name2)
            Assert.Equal("101111111", d.Stored(18, "Name2"))

            ' A new form reads the stored values back; ChkInvoice01 was never touched, yet it is
            ' expected checked because its flag was saved as "1".
            Dim g = d.Open()
            Assert.Equal("中央区銀座1-2-3", g.txtAdress1.Text)
            Assert.Equal("03-1234-5678", g.txtTel.Text)
            Assert.True(g.Op_Yokintype1.Checked)
            Assert.Equal("T1234567890123", g.txtTorokuNoInvoice.Text)
            Assert.True(g.ChkInvoice01.Checked)
            Assert.False(g.ChkInvoice02.Checked)
            ' The second form is only disposed and not closed through Close, so the database stays
            ' open until SettingsFolder.Dispose closes it.
            g.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub TooLongTextKeepsTheFormOpenAndSavesNothing()
        Using d As New SettingsFolder()
            Dim f = d.Open()
            ' 21 digits is one byte over the 20-byte limit, so FormClosing cancels the close and
            ' shows the too-long message, which the timer answers and records.
            f.txtTel.Text = New String("9"c, 21)                  ' 20 bytes at most (P_CheckLength)
            Assert.False(SettingsFolder.Close(f))
            Assert.Contains(d.Messages, Function(s) s.StartsWith("入力文字数が多すぎます。"))
            f.txtTel.Text = ""
            f.txtTorokuNoInvoice.Text = New String("T"c, 31)      ' 30 characters at most (P_CheckLengthOnly)
            Assert.False(SettingsFolder.Close(f))
            ' ExecuteScalar returns Nothing only when no row matches, so this proves nothing was
            ' written for key 7.
            Assert.Null(d.Stored(7, "Name1"))
            f.Dispose()
        End Using
    End Sub

End Class
