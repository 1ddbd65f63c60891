Option Strict Off
Option Explicit On

''' <summary>
''' f_SetTax: the consumption-tax settings form that the main menu opens (Btn3_11 → P_MyMenuControlStart("mSetEtcTaxSet")).
''' It stands nowhere in the source; this is its plainest form: the default rate (PubCDbl税率), the tax method
''' (PubPubIntC税処理) and the rounding (PubIntPubIntC端数処理: 0 切捨て, 1 四捨五入, 2 切り上げ) that S_WorkInit copies
''' into each new deal, kept in CarPrnTax.ini beside the program.
''' </summary>
Public Class f_SetTax
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtTaxRitsu As System.Windows.Forms.TextBox
    Friend WithEvents CmbTaxShori As System.Windows.Forms.ComboBox
    Friend WithEvents CmbHasuShori As System.Windows.Forms.ComboBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button

    ''' <summary>
    ''' The file is read and written beside the program through PubStrCurrentPath, in section Tax
    ''' with the keys Ritsu, Shori and Hasu.
    ''' </summary>
    Private Const ObjStrIni As String = "CarPrnTax.ini"

    ''' <summary>
    ''' The controls are created and laid out in code. The three rows sit 28 pixels apart, and the
    ''' exit button is at the lower right.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        txtTaxRitsu = New System.Windows.Forms.TextBox()
        CmbTaxShori = New System.Windows.Forms.ComboBox()
        CmbHasuShori = New System.Windows.Forms.ComboBox()
        CmdExit = New System.Windows.Forms.Button()
        S_AddRow("消費税率(%)", txtTaxRitsu, 12)
        S_AddRow("税処理", CmbTaxShori, 40)
        S_AddRow("端数処理", CmbHasuShori, 68)
        ' DropDownList allows only the listed items, so the SelectedIndex is what gets saved: 0 or
        ' 1 for the tax method and 0 to 2 for rounding.
        CmbTaxShori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbTaxShori.Items.AddRange(New Object() {"外税", "内税"})
        CmbHasuShori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CmbHasuShori.Items.AddRange(New Object() {"切捨て", "四捨五入", "切り上げ"})
        CmdExit.Location = New System.Drawing.Point(360, 190)
        CmdExit.Size = New System.Drawing.Size(100, 30)
        CmdExit.Text = "F12:終了"
        Me.Controls.Add(CmdExit)
        Me.ClientSize = New System.Drawing.Size(480, 240)
        Me.KeyPreview = True
        Me.Name = "f_SetTax"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "消費税等設定"
    End Sub

    ''' <summary>
    ''' The caption sits 3 pixels lower than its control so their text lines up. Captions go at x 12
    ''' and controls at x 140.
    ''' </summary>
    Private Sub S_AddRow(ByVal InStrCaption As String, ByVal InCtl As System.Windows.Forms.Control, ByVal InY As Integer)
        Dim LblCap As New System.Windows.Forms.Label()
        LblCap.Text = InStrCaption
        LblCap.Location = New System.Drawing.Point(12, InY + 3)
        LblCap.Size = New System.Drawing.Size(120, 18)
        InCtl.Location = New System.Drawing.Point(140, InY)
        InCtl.Size = New System.Drawing.Size(120, 21)
        Me.Controls.Add(LblCap)
        Me.Controls.Add(InCtl)
    End Sub

    ''' <summary>保存された消費税設定を読み込む（なければ 10%、外税、切捨て）</summary>
    Public Shared Sub S_LoadTaxSetting()
        ' The method is Shared, so other forms can call it without an instance, as faMain does on
        ' load. The last argument of each read is the default passed to P_IniRead, and a stored
        ' value that is not numeric is replaced by that same default: 10, 0 and 0.
        Dim StrWork As String
        StrWork = P_IniRead(PubStrCurrentPath & ObjStrIni, "Tax", "Ritsu", "10")
        If IsNumeric(StrWork) Then PubCDbl税率 = CDbl(StrWork) Else PubCDbl税率 = 10
        StrWork = P_IniRead(PubStrCurrentPath & ObjStrIni, "Tax", "Shori", "0")
        If IsNumeric(StrWork) Then PubPubIntC税処理 = CInt(StrWork) Else PubPubIntC税処理 = 0
        StrWork = P_IniRead(PubStrCurrentPath & ObjStrIni, "Tax", "Hasu", "0")
        If IsNumeric(StrWork) Then PubIntPubIntC端数処理 = CInt(StrWork) Else PubIntPubIntC端数処理 = 0
    End Sub

    Private Sub f_SetTax_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call S_LoadTaxSetting()
        txtTaxRitsu.Text = CStr(PubCDbl税率)
        ' The stored value is clamped into the list's range, so a rounding value of 5 shows as
        ' index 2 and a negative value as index 0.
        CmbTaxShori.SelectedIndex = Math.Max(0, Math.Min(1, PubPubIntC税処理))
        CmbHasuShori.SelectedIndex = Math.Max(0, Math.Min(2, PubIntPubIntC端数処理))
    End Sub

    Private Sub f_SetTax_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim StrRitsu As String = Trim(txtTaxRitsu.Text)
        ' A nonzero result cancels the close and nothing is written, so the form stays open until
        ' the rate passes the check.
        If P_ZeirituCheck(StrRitsu, "1") <> 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' Saving happens on every close that passes the check, whether by F12, the button or the
        ' window's close box.
        Call P_IniWrite(PubStrCurrentPath & ObjStrIni, "Tax", "Ritsu", StrRitsu)
        Call P_IniWrite(PubStrCurrentPath & ObjStrIni, "Tax", "Shori", CStr(CmbTaxShori.SelectedIndex))
        Call P_IniWrite(PubStrCurrentPath & ObjStrIni, "Tax", "Hasu", CStr(CmbHasuShori.SelectedIndex))
        ' Reloading puts the just-saved values into the globals at once, so any code that reads
        ' them afterwards gets the new settings.
        Call S_LoadTaxSetting()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub f_SetTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview, set in New, lets F12 reach this handler from any control.
        If e.KeyCode = System.Windows.Forms.Keys.F12 Then CmdExit.PerformClick()
    End Sub

End Class
