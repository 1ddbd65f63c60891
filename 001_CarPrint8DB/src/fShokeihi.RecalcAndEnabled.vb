Option Strict Off
Option Explicit On

' fShokeihi（諸経費）: 呼ばれているがどこにもない S_Recalc / S_SetEnabled / P_CheckChenge。
' 画面の値だけで合計を出し直す素朴な形（保存時は P_Update が S_ReCalc_ShokeihiWork で計算し直す）。
Partial Friend Class fShokeihi

    '課税・非課税の合計と消費税額を画面上で再計算する
    Private Sub S_Recalc()
        ' Totals are rebuilt from what the amount boxes hold now, so unsaved edits count. Blank or
        ' non-numeric boxes add nothing.
        Dim DecKazei As Decimal = 0
        Dim DecHiKazei As Decimal = 0
        Dim DblTax As Double = 0
        Dim IntCnt As Integer

        ' Slots holding Nothing are skipped, so both arrays may have unfilled indexes, including
        ' index 0.
        For IntCnt = 0 To UBound(ObjTextBoxKazeiMoeny)
            If Not ObjTextBoxKazeiMoeny(IntCnt) Is Nothing Then
                If IsNumeric(ObjTextBoxKazeiMoeny(IntCnt).Text) Then DecKazei += CDec(ObjTextBoxKazeiMoeny(IntCnt).Text)
            End If
        Next IntCnt
        For IntCnt = 0 To UBound(ObjTextBoxHiKazeiMoeny)
            If Not ObjTextBoxHiKazeiMoeny(IntCnt) Is Nothing Then
                If IsNumeric(ObjTextBoxHiKazeiMoeny(IntCnt).Text) Then DecHiKazei += CDec(ObjTextBoxHiKazeiMoeny(IntCnt).Text)
            End If
        Next IntCnt
        ' Tax is the taxable total times the rate as a percent, with the fraction dropped by Int.
        ' For example, 12,345 at 10 gives 1234.5 and shows 1,234. A non-numeric rate leaves the
        ' tax at 0.
        If IsNumeric(txtShohiyoTaxRitsu.Text) Then DblTax = Int(DecKazei * CDbl(txtShohiyoTaxRitsu.Text) / 100)

        lblShohiyoKazeiTotalKin.Text = MjComStringProc.P_NumFormatVB(DecKazei, "#,##0")
        lblShohiyoKazeiTazKin.Text = MjComStringProc.P_NumFormatVB(DblTax, "#,##0")
        lblShohiyoHikazeiTotalKin.Text = MjComStringProc.P_NumFormatVB(DecHiKazei, "#,##0")
    End Sub

    '入力コントロールの使用可否
    Private Sub S_SetEnabled(ByVal InBlnEnabled As Boolean)
        ' Only the amount boxes, the custom item-name boxes and the tax rate are switched. Every
        ' other control keeps its state.
        Dim IntCnt As Integer
        For IntCnt = 0 To UBound(ObjTextBoxKazeiMoeny)
            If Not ObjTextBoxKazeiMoeny(IntCnt) Is Nothing Then ObjTextBoxKazeiMoeny(IntCnt).Enabled = InBlnEnabled
        Next IntCnt
        For IntCnt = 0 To UBound(ObjTextBoxHiKazeiMoeny)
            If Not ObjTextBoxHiKazeiMoeny(IntCnt) Is Nothing Then ObjTextBoxHiKazeiMoeny(IntCnt).Enabled = InBlnEnabled
        Next IntCnt
        For IntCnt = 0 To UBound(ObjTextBoxKazeiYobiNm)
            If Not ObjTextBoxKazeiYobiNm(IntCnt) Is Nothing Then ObjTextBoxKazeiYobiNm(IntCnt).Enabled = InBlnEnabled
        Next IntCnt
        For IntCnt = 0 To UBound(ObjTextBoxHiKazeiYobiNm)
            If Not ObjTextBoxHiKazeiYobiNm(IntCnt) Is Nothing Then ObjTextBoxHiKazeiYobiNm(IntCnt).Enabled = InBlnEnabled
        Next IntCnt
        txtShohiyoTaxRitsu.Enabled = InBlnEnabled
    End Sub

    '記録変更チェック（True = 終了時のチェック・更新へ進む）
    Private Function P_CheckChenge() As Boolean
        ' Always returns True, so the close check and update always go ahead.
        Return True
    End Function

End Class

Partial Friend Class fShokeihi

    'リサイクルシステムサイト（メインメニューの Btn1_10 と同じ）
    Private Sub hRecycle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles hRecycle.Click
        ' The click is handed to the shared menu routine with the key "hRecycle" and this form.
        Call P_GlobalMenuControlStart("hRecycle", Me)
    End Sub

End Class
