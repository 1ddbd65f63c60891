Option Strict Off
Option Explicit On

' f_SetMargineSet（見積書・注文書出力詳細及び初期値等設定）: 画面の定義だけがあり、処理がどこにもない。
' 読み書きする先は P_GetPrintMarginInfo が読む CarPrn05.dat（実行フォルダ、UTF-16、1 行 1 項目、行番号 = 欄の番号）。
' 欄の番号は各テキストボックス名の末尾の数字（txtMargineSet_01 … txt31）。ラジオボタンは同じ枠の隠しテキストに
' 値を持つ（Yes / True = 1、No / False = 0、ほかは名前の数字）。新中区分は 1 = 新車 / 2 = 中古車。終了時に保存する。
Partial Friend Class f_SetMargineSet

    '既定値（P_GetPrintMarginInfo の初期値と同じ並び。0 番は空き）
    Private Const ObjStrDefault As String = ",5.0,5.0,0,0.0,5.0,0,10.0,15.0,0,10.0,15.0,0,※お見積書※,下記の通り御見積申し上げます。,1,25,1,あと,お返しは,1,◎お支払い不足金額は,◎お支払い超過金額は,1,1,1,1,1,1,1,1"

    '枠と、その値を持つ隠しテキスト（欄の番号）
    Private Function P_GroupSlots() As Object(,)
        ' Each pair links a group box to the slot whose hidden text box holds that group's radio
        ' value. Load uses the pairs to check buttons and P_SaveMargine uses them to write the
        ' checked value back, so a new radio group needs a pair here before it is loaded or saved.
        Return New Object(,) { _
            {GroupBox1, 23}, {GroupBox2, 24}, {GroupBox3, 25}, {GroupBox4, 15}, {GroupBox5, 17}, {GroupBox6, 20}, _
            {GroupBox7, 26}, {GroupBox8, 27}, {GrpOrderRptType, 29}, {GrpZeroYenOutForm, 30}, {GrpInvoiceNoCarOrderRpt, 31}}
    End Function

    Private ReadOnly Property ObjStrFileName() As String
        Get
            ' Nothing is inserted between PubStrCurrentPath and the file name, so the path must
            ' already end with its separator.
            Return PubStrCurrentPath & "CarPrn05.dat"
        End Get
    End Property

    Private Sub f_SetMargineSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The leading comma leaves element 0 empty, so default n sits at index n and lines up with
        ' text box n. The string holds 31 defaults.
        Dim StrData() As String = ObjStrDefault.Split(","c)
        Dim IntCnt As Integer

        ' Preserve keeps the defaults while sizing the array to ObjCnTextMax, the same bound used
        ' for ObjTextBoxWork and for the loops below.
        ReDim Preserve StrData(ObjCnTextMax)

        ' The size at load becomes the lower limit that the Resize handler enforces.
        ObjIntMinWidth = Me.Width
        ObjIntMinHeight = Me.Height
        ' KeyPreview lets the form's KeyDown see F12 before the focused control does.
        Me.KeyPreview = True

        ' Index n of ObjTextBoxWork is slot n of the file, and index 0 stays empty. The radio
        ' groups and the save code reach the hidden text boxes through these indexes, so the order
        ' must match the slot numbers.
        ReDim ObjTextBoxWork(ObjCnTextMax)
        ObjTextBoxWork(1) = txtMargineSet_01 : ObjTextBoxWork(2) = txtMargineSet_02 : ObjTextBoxWork(3) = txtMargineSet_03
        ObjTextBoxWork(4) = txtMargineSet_04 : ObjTextBoxWork(5) = txtMargineSet_05 : ObjTextBoxWork(6) = txtMargineSet_06
        ObjTextBoxWork(7) = txtMargineSet_07 : ObjTextBoxWork(8) = txtMargineSet_08 : ObjTextBoxWork(9) = txtMargineSet_09
        ObjTextBoxWork(10) = txtMargineSet_10 : ObjTextBoxWork(11) = txtMargineSet_11 : ObjTextBoxWork(12) = txtMargineSet_12
        ObjTextBoxWork(13) = txtMargineSet_13 : ObjTextBoxWork(14) = txtMargineSet_14 : ObjTextBoxWork(15) = txt15
        ObjTextBoxWork(16) = txtGradeWidth16 : ObjTextBoxWork(17) = txt17 : ObjTextBoxWork(18) = txtEstSagakuMoji_0_18
        ObjTextBoxWork(19) = txtEstSagakuMoji_1_19 : ObjTextBoxWork(20) = txt20 : ObjTextBoxWork(21) = txtOdrSagakuMoji_1_21
        ObjTextBoxWork(22) = txtOdrSagakuMoji_2_22 : ObjTextBoxWork(23) = txt23 : ObjTextBoxWork(24) = txt24
        ObjTextBoxWork(25) = txt25 : ObjTextBoxWork(26) = txt26 : ObjTextBoxWork(27) = txt27 : ObjTextBoxWork(28) = txt28
        ObjTextBoxWork(29) = txt29 : ObjTextBoxWork(30) = txt30 : ObjTextBoxWork(31) = txt31

        '保存済みの値（なければ既定値）
        If System.IO.File.Exists(ObjStrFileName) Then
            Dim StrLines() As String = System.IO.File.ReadAllLines(ObjStrFileName, System.Text.Encoding.GetEncoding("unicode"))
            ' Line i of the file fills slot i + 1. Lines past the array are ignored, and a short
            ' file leaves the remaining slots at their defaults; for example, a 20-line file keeps
            ' the defaults in slots 21 to 31.
            For IntCnt = 0 To UBound(StrLines)
                If IntCnt + 1 <= UBound(StrData) Then StrData(IntCnt + 1) = StrLines(IntCnt)
            Next IntCnt
        End If
        For IntCnt = 1 To ObjCnTextMax
            ObjTextBoxWork(IntCnt).Text = StrData(IntCnt)
        Next IntCnt

        'ラジオボタンと新中区分を隠しテキストの値に合わせる
        Dim ObjGrp As Object(,) = P_GroupSlots()
        For IntCnt = 0 To ObjGrp.GetUpperBound(0)
            Dim Rbtn As RadioButton
            For Each Rbtn In CType(ObjGrp(IntCnt, 0), Control).Controls.OfType(Of RadioButton)()
                ' A button is checked only when its value equals the trimmed hidden text. A value
                ' that no button yields, such as "5" in a yes/no group, leaves the whole group
                ' unchecked.
                Rbtn.Checked = (P_RadioValue(Rbtn) = Trim(ObjTextBoxWork(ObjGrp(IntCnt, 1)).Text))
            Next Rbtn
        Next IntCnt
        ' "1" selects index 0 and "2" selects index 1; any other text leaves the combo as it is.
        If txt28.Text = "1" Or txt28.Text = "2" Then CmbShinChuKbnNm.SelectedIndex = CInt(txt28.Text) - 1

    End Sub

    'ラジオボタンの値（帳票は 1 = する と読む）：名前が Yes / True で終われば 1（RbtnDateOutEst0Yes も 1）、
    'No / False で終われば 0、ほかは名前の最後の数字（Rbtn_A4OrderNo0 は 0）
    Private Function P_RadioValue(ByVal InRbtn As RadioButton) As String
        Dim StrName As String = InRbtn.Name
        Dim IntCnt As Integer
        ' The checks run in this order, so a name ending in Yes or True never reaches the digit
        ' scan.
        If StrName.EndsWith("Yes") Or StrName.EndsWith("True") Then Return "1"
        If StrName.EndsWith("No") Or StrName.EndsWith("False") Then Return "0"
        ' The scan runs from the end and returns one character, the last digit found.
        ' Rbtn_A4OrderYes1 gives "1", and a name ending in "12" would give "2".
        For IntCnt = Len(StrName) To 1 Step -1
            If IsNumeric(Mid(StrName, IntCnt, 1)) Then Return Mid(StrName, IntCnt, 1)
        Next IntCnt
        ' A name with none of these endings and no digit counts as 0.
        Return "0"
    End Function

    '画面の値を CarPrn05.dat に書く
    Friend Function P_SaveMargine() As Boolean
        Dim IntCnt As Integer
        Dim ObjGrp As Object(,) = P_GroupSlots()
        For IntCnt = 0 To ObjGrp.GetUpperBound(0)
            Dim Rbtn As RadioButton
            For Each Rbtn In CType(ObjGrp(IntCnt, 0), Control).Controls.OfType(Of RadioButton)()
                ' Only the checked button writes, so a group with nothing checked keeps the hidden
                ' value that was loaded earlier.
                If Rbtn.Checked Then ObjTextBoxWork(ObjGrp(IntCnt, 1)).Text = P_RadioValue(Rbtn)
            Next Rbtn
        Next IntCnt
        ' Index -1, meaning nothing is chosen, leaves txt28 as it was loaded.
        If CmbShinChuKbnNm.SelectedIndex >= 0 Then txt28.Text = CStr(CmbShinChuKbnNm.SelectedIndex + 1)

        ' Slot n goes to line n - 1, the inverse of the mapping in Load, so a saved file reloads
        ' into the same boxes.
        Dim StrLines(ObjCnTextMax - 1) As String
        For IntCnt = 1 To ObjCnTextMax
            StrLines(IntCnt - 1) = ObjTextBoxWork(IntCnt).Text
        Next IntCnt
        Try
            ' WriteAllLines replaces the whole file. It uses the same UTF-16 encoding as the read,
            ' which keeps the two in step.
            System.IO.File.WriteAllLines(ObjStrFileName, StrLines, System.Text.Encoding.GetEncoding("unicode"))
        Catch ex As Exception
            Call S_MsgBox(ex.Message & vbCrLf & "P_SaveMargine", "S", 1)
            ' Returning False makes FormClosing cancel, so after a failed write the form stays
            ' open with the user's values.
            Return False
        End Try
        Return True
    End Function

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub f_SetMargineSet_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' ObjTextBoxWork is still Nothing if Load never ran, and a save would then have no boxes
        ' to read.
        If ObjTextBoxWork Is Nothing Then Exit Sub
        If P_SaveMargine() = False Then e.Cancel = True
    End Sub

    Private Sub f_SetMargineSet_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing after close means the next opening builds a fresh form and runs Load again.
        Me.Dispose()
    End Sub

    Private Sub f_SetMargineSet_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then CmdExit.PerformClick()
    End Sub

    Private Sub f_SetMargineSet_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Maximised and minimised states are left alone; only a normal window is held to the
        ' minimum size.
        If Me.WindowState <> FormWindowState.Normal Then Exit Sub
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        If Me.Height < ObjIntMinHeight Then Me.Height = ObjIntMinHeight
    End Sub

    'Enter で次の欄へ
    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles _
        RbtnDateOutEst0Yes.KeyPress, RbtnDateOutEst1No.KeyPress, RbtnDateOutOdr0Yes.KeyPress, RbtnDateOutOdr1No.KeyPress, _
        RbtnEstCashBoldFalse.KeyPress, RbtnEstCashBoldTrue.KeyPress, RbtnEstSagakuFalse.KeyPress, RbtnEstSagakuTrue.KeyPress, _
        RbtnOdrSagakuFalse.KeyPress, RbtnOdrSagakuTrue.KeyPress, RbtnOrderBoldFalse.KeyPress, RbtnOrderBoldTrue.KeyPress, _
        Rbtn_A4OrderNo0.KeyPress, Rbtn_A4OrderYes1.KeyPress, _
        txtEstSagakuMoji_0_18.KeyPress, txtEstSagakuMoji_1_19.KeyPress, txtOdrSagakuMoji_1_21.KeyPress, txtOdrSagakuMoji_2_22.KeyPress, _
        txtGradeWidth16.KeyPress, txtMargineSet_01.KeyPress, txtMargineSet_02.KeyPress, txtMargineSet_03.KeyPress, _
        txtMargineSet_04.KeyPress, txtMargineSet_05.KeyPress, txtMargineSet_06.KeyPress, txtMargineSet_07.KeyPress, _
        txtMargineSet_08.KeyPress, txtMargineSet_09.KeyPress, txtMargineSet_10.KeyPress, txtMargineSet_11.KeyPress, _
        txtMargineSet_12.KeyPress, txtMargineSet_13.KeyPress, txtMargineSet_14.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Setting Handled stops the Enter key from reaching the control. Focus then moves
            ' forward to the next tab stop, entering nested containers and wrapping at the end.
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    '欄に入ったら全選択
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtGradeWidth16.Enter, txtGradeWidth16.GotFocus, _
        txtMargineSet_01.Enter, txtMargineSet_01.GotFocus, txtMargineSet_02.Enter, txtMargineSet_02.GotFocus, _
        txtMargineSet_03.Enter, txtMargineSet_03.GotFocus, txtMargineSet_04.Enter, txtMargineSet_04.GotFocus, _
        txtMargineSet_05.Enter, txtMargineSet_05.GotFocus, txtMargineSet_06.Enter, txtMargineSet_06.GotFocus, _
        txtMargineSet_07.Enter, txtMargineSet_07.GotFocus, txtMargineSet_08.Enter, txtMargineSet_08.GotFocus, _
        txtMargineSet_09.Enter, txtMargineSet_09.GotFocus, txtMargineSet_10.Enter, txtMargineSet_10.GotFocus, _
        txtMargineSet_11.Enter, txtMargineSet_11.GotFocus, txtMargineSet_12.Enter, txtMargineSet_12.GotFocus, _
        txtMargineSet_13.Enter, txtMargineSet_13.GotFocus, txtMargineSet_14.Enter, txtMargineSet_14.GotFocus
        ' The handler is wired to both Enter and GotFocus, so the text is selected whether the box
        ' is reached by keyboard or by a click.
        CType(sender, TextBox).SelectAll()
    End Sub

    '余白（mm）は数値に直す（数値でなければ 0.0）
    Private Sub txtMargine_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtMargineSet_01.Leave, txtMargineSet_02.Leave, txtMargineSet_03.Leave, txtMargineSet_04.Leave, _
        txtMargineSet_05.Leave, txtMargineSet_06.Leave, txtMargineSet_07.Leave, txtMargineSet_08.Leave, _
        txtMargineSet_09.Leave, txtMargineSet_10.Leave, txtMargineSet_11.Leave, txtMargineSet_12.Leave
        Dim Txt As TextBox = CType(sender, TextBox)
        ' For example, "5" becomes "5.0", "12.34" becomes "12.3", and a blank or "abc" becomes
        ' "0.0". Slots 13 and 14 hold text and are not wired here.
        If IsNumeric(Txt.Text) Then
            Txt.Text = Format(CDbl(Txt.Text), "0.0")
        Else
            Txt.Text = "0.0"
        End If
    End Sub

End Class
