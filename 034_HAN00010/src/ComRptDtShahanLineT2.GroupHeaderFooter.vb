' Formats the staff group header and footer of the report, but only when ObjGrpBrakeUmu is True.
' The header builds a title from the staff code and name. The footer builds a subtotal label,
' prints the group's running amount fields, then zeroes them so the next group starts from
' nothing. The header also resets m_iRow at every group start.
Option Strict Off
Option Explicit On
Partial Public Class ComRptDtShahanLineT2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

        If ObjGrpBrakeUmu = True Then

            ' IsNumeric is checked first so the comparison with 0 below cannot fail. That
            ' comparison relies on Option Strict Off converting the trimmed text to a number, so a
            ' code such as "000" counts as zero and shows the name alone.
            If IsNumeric(Trim(txtStaffCdGF.Value & "")) = True Then

                If Trim(txtStaffCdGF.Value & "") = 0 Then

                    lblGrpFotInfo.Text = "小計 " & Trim(txtStaffNameGF.Value & "")
                Else

                    lblGrpFotInfo.Text = "小計 " & "(" & MjComStringProc.P_NumFormatVB(Trim(txtStaffCdGF.Value & ""), "#") & ")" & " " & Trim(txtStaffNameGF.Value & "")
                End If
            Else

                lblGrpFotInfo.Text = "小計 " & Trim(txtStaffNameGF.Value & "")
            End If

            ' Each amount is prefixed with 11 spaces before P_GetStringRight takes 11 characters,
            ' keeping the columns aligned. The tax-included figure comes first, with the
            ' tax-excluded one in parentheses.
            lblShirePriceGF.Text = MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblShirePriceIncTaxGrp.ToString, "#,###"), 11)
            lblShirePriceGF.Text = lblShirePriceGF.Text & "(" & MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblShirePriceNonTaxGrp.ToString, "#,###"), 11) & ")"
            lblShahanPriceGF.Text = MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblSaledPriceIncTaxGrp.ToString, "#,###"), 11)
            lblShahanPriceGF.Text = lblShahanPriceGF.Text & "(" & MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblSaledPriceNonTaxGrp.ToString, "#,###"), 11) & ")"
            lblShohiyoHiKazeiTotalKinGF.Text = MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblShohiyoHiKazeiTotalKinGrp.ToString, "#,###"), 11)
            lblArariGF.Text = MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblArariPriceIncTaxGrp.ToString, "#,###"), 11)
            lblArariGF.Text = lblArariGF.Text & "(" & MjComStringProc.P_GetStringRight(Space(11) & MjComStringProc.P_NumFormatVB(ObjDblArariPriceNonTaxGrp.ToString, "#,###"), 11) & ")"

            ' Totals are cleared only after they are printed; clearing them before the labels
            ' would show zero subtotals.
            ObjDblShirePriceIncTaxGrp = 0
            ObjDblShirePriceNonTaxGrp = 0
            ObjDblSaledPriceIncTaxGrp = 0
            ObjDblSaledPriceNonTaxGrp = 0
            ObjDblArariPriceIncTaxGrp = 0
            ObjDblArariPriceNonTaxGrp = 0
            ObjDblArariPriceNonTaxGrp = 0
            ObjDblShohiyoHiKazeiTotalKinGrp = 0
        End If
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

        If ObjGrpBrakeUmu = True Then
            If IsNumeric(Trim(txtStaffCdGH.Value & "")) = True Then

                If Trim(txtStaffCdGH.Value & "") = 0 Then

                    lblTitleGH.Text = Trim(txtStaffNameGH.Value & "")
                Else

                    lblTitleGH.Text = "(" & MjComStringProc.P_NumFormatVB(Trim(txtStaffCdGH.Value & ""), "#") & ")" & " " & Trim(txtStaffNameGH.Value & "")
                End If
            Else

                lblTitleGH.Text = Trim(txtStaffNameGH.Value & "")
            End If
        End If

        ' This runs even when group breaks are off, so the row counter restarts with each group
        ' header.
        m_iRow = 0
    End Sub
End Class
