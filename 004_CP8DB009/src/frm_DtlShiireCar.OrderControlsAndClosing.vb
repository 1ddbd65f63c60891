' Holds control fields of the purchase-car detail form and its closing logic. When the form closes
' with the update flag set, the closing handler runs the data check and then the update, and
' cancels the close if either returns False. Only after a close goes through does the closed
' handler dispose the picture images and then the form itself.
Imports System.Data.OleDb

Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    '中での処理を記述しないでください。

    Public WithEvents txtDateSaled As System.Windows.Forms.TextBox
    Public WithEvents txtDateOrder As System.Windows.Forms.TextBox
    Public WithEvents txtDateEstimate As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label

    Public WithEvents CmbConfirmDoc As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo0 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo9 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo8 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo7 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo6 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo5 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo4 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo3 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo2 As System.Windows.Forms.ComboBox
    Public WithEvents CmbTaShireNaiyo1 As System.Windows.Forms.ComboBox
#End Region

    Private Sub frm_DtlShiireCar_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim ObjLoop As Integer

        ' Disposes every element from index 0 through the array's upper bound.
        For ObjLoop = 0 To UBound(ObjPicImage)
            ObjPicImage(ObjLoop).Dispose()
        Next

        Me.Dispose()

    End Sub

    Private Sub frm_DtlShiireCar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With the flag clear, the form closes without checking or saving.
        If ObjBlnNeedUpdate Then
            On Error Resume Next

            ' The surrounding On Error Resume Next ignores any error from moving focus here or
            ' from sending the Tab keystroke.
            txtSokoKyoriShiire.Focus()
            System.Windows.Forms.SendKeys.Send("{TAB}")

            On Error GoTo 0

            ' The check runs before the update, so a failed check stops the close before anything
            ' is saved.
            If P_DataCheck() = False Then
                e.Cancel = True
                Exit Sub
            End If

            '更新

            If P_Update() = False Then
                e.Cancel = True
                Exit Sub
            End If

        End If
    End Sub
End Class
