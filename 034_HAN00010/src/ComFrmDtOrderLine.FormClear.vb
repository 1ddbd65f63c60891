' Clears the search input boxes, and on row selection publishes the grid row's column-2 value
' (plus the mode, for modes 10 and 11) to shared variables before closing the form.
Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    Private Sub S_FormClear()
        txtDateSta1.Text = "" : txtDateEnd1.Text = ""
        txtSelString1.Text = "" : txtSelString2.Text = ""
        txtSelStringName.Text = "" : txtSelString4.Text = ""
        txtSelIndex.Text = ""

        txtNumPlateR.Text = "" : txtNumPlate4N.Text = ""
        txtSelCustCd.Text = ""
    End Sub

    Private Sub S_Selected(ByVal InIntRow As Integer)
        ComMjVariable.PubStrSelectIndex1 = CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value)

        ' Other modes leave PubStrSelectIndex2 holding whatever value it already had.
        If ObjIntMode = 10 Or ObjIntMode = 11 Then
            ComMjVariable.PubStrSelectIndex2 = ObjIntMode.ToString
        End If

        Me.Close()
    End Sub
End Class
