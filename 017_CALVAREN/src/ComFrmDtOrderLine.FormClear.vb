' Clears the form's date, search and plate text boxes, and on row selection passes column 2 of
' that grid row, plus the mode when it is 10 or 11, through shared variables before closing.
Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

#Region "폼 클리어"
    Private Sub S_FormClear()
        txtDateSta1.Text = ""
        txtDateEnd1.Text = ""
        txtSelString1.Text = ""
        txtSelString2.Text = ""
        txtSelStringName.Text = ""
        txtSelString4.Text = ""
        txtSelIndex.Text = ""
        txtNumPlateR.Text = ""
        txtNumPlate4N.Text = ""
        txtSelCustCd.Text = ""
    End Sub
#End Region
#Region "선택버튼 확인"

    Private Sub S_Selected(ByVal InIntRow As Integer)

        ComMjVariable.PubStrSelectIndex1 = CStr(FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value)

        ' PubStrSelectIndex2 is set only in modes 10 and 11, so other modes leave its earlier
        ' value in place.
        If ObjIntMode = 10 Or ObjIntMode = 11 Then
            ComMjVariable.PubStrSelectIndex2 = ObjIntMode.ToString
        End If
        Me.Close()
    End Sub
#End Region
End Class
