' Fills and styles report controls as each section is formatted. The page footer shows the joined
' txtFurikomi fields only on a one-page report with paper type 202, then resets the shared row
' counter ObjIntLineCnt. Each detail row increments that counter, formats its amount and sets its
' background colour. The group footer builds the tax text.
Imports MyMjComPrint.ComPrint
Imports UFCom
Imports UFParameter

Partial Public Class InvoiceReport3
    Inherits DataDynamics.ActiveReports.ActiveReport3

    ''' <summary>
    ''' Reportのページフッターイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' The label is cleared first, so a footer never keeps text from an earlier page and stays
        ' empty for other paper types.
        Me.lblFurikomiInfo.Text = ""
        '--総ページ＝１時のみ表示を行う
        If Me.txtPagesPH.Value = 1 Then
            Me.lblFurikomiInfo.Alignment = 0
            If ObjIntPaperType = 202 Then
                Me.lblFurikomiInfo.Text = Me.txtFurikomi1.Value & vbCrLf & _
                                              Me.txtFurikomi2.Value & Space(1) & _
                                              Me.txtFurikomi3.Value & vbCrLf & _
                                              Me.txtFurikomi4.Value & Space(1) & _
                                              Me.txtFurikomi5.Value & ""
            End If

        Else
            Me.lblFurikomiInfo.Text = ""
        End If

        '--PageFooter_Format入り時に行数のカウンタをリセットする
        ObjIntLineCnt = 0

    End Sub
    ''' <summary>
    ''' Reportのデータ追加イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' The counter counts detail rows within the current page, because PageFooter_Format sets
        ' it back to 0.
        ObjIntLineCnt = ObjIntLineCnt + 1  '行をアップする
        '--１行目
        '■JBPK行金額の編集
        Me.txtLineTotalMoney.Value = MjComStringProc.P_NumFormatVB(Me.txtMemSeikyu.Value, "#,###")
        '非単価行背景色
        If MjComStringProc.P_GetNumJudgeGusuKisu(Me.BalanceNumberBox.Value) = 1 Then
            Me.lblBackColor.BackColor = System.Drawing.Color.White
        Else
            Me.lblBackColor.BackColor = System.Drawing.Color.Gainsboro
        End If
        '---未定稿
        If PubBlnDemo Then
            ' Position and size are set again for every row while PubBlnDemo is on.
            Me.labelHyoukabanInfoDtl.Visible = True
            Me.labelHyoukabanInfoDtl.Left = 0.2
            Me.labelHyoukabanInfoDtl.Top = 0
            Me.labelHyoukabanInfoDtl.Width = 6.6
            Me.labelHyoukabanInfoDtl.Height = 0.2
        Else
            Me.labelHyoukabanInfoDtl.Visible = False
        End If
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' When the first tax field is blank, only the second is shown, with no leading separator.
        ' For example, "A" and "B" give "A  B", while "" and "B" give "B".
        If Trim(Me.txtTaxInfoGF.Value & Space(1)) <> "" Then
            Me.lblTaxInfo.Text = Me.txtTaxInfoGF.Value & "  " & Me.txtTaxInfoGF2.Value & ""
        Else
            Me.lblTaxInfo.Text = Me.txtTaxInfoGF2.Value & ""

        End If

    End Sub
End Class
