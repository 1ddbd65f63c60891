Partial Public Class RptHANA4WP2
    Inherits DataDynamics.ActiveReports.ActiveReport3

    '欠落していた設計部分：他の部分や同種の帳票と同じ位置に、コードとDataFieldが名指すコントロールを置く
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPagesGH})
        Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTaxInfo})
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupFooter1.Height = 0.2!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtPagesGH
        '
        Me.txtPagesGH.Height = 0.2!
        Me.txtPagesGH.Left = 0!
        Me.txtPagesGH.Top = 0!
        Me.txtPagesGH.Width = 0.2!
        Me.txtPagesGH.Name = "txtPagesGH"
        Me.txtPagesGH.Style = "color: Red; "
        Me.txtPagesGH.Text = "TextBox3"
        Me.txtPagesGH.Visible = False
        '
        'Line33
        '
        Me.Line33.Height = 0.8!
        Me.Line33.Left = 4.4!
        Me.Line33.Top = 0.5!
        Me.Line33.Width = 0.0!
        Me.Line33.Name = "Line33"
        Me.Line33.LineWeight = 1.0!
        Me.Line33.X1 = 4.4!
        Me.Line33.X2 = 4.4!
        Me.Line33.Y1 = 0.5!
        Me.Line33.Y2 = 1.3!
        '
        'Line35
        '
        Me.Line35.Height = 0.8!
        Me.Line35.Left = 6.0!
        Me.Line35.Top = 0.5!
        Me.Line35.Width = 0.0!
        Me.Line35.Name = "Line35"
        Me.Line35.LineWeight = 1.0!
        Me.Line35.X1 = 6.0!
        Me.Line35.X2 = 6.0!
        Me.Line35.Y1 = 0.5!
        Me.Line35.Y2 = 1.3!
        '
        'Line36
        '
        Me.Line36.Height = 0.8!
        Me.Line36.Left = 6.8!
        Me.Line36.Top = 0.5!
        Me.Line36.Width = 0.0!
        Me.Line36.Name = "Line36"
        Me.Line36.LineWeight = 1.0!
        Me.Line36.X1 = 6.8!
        Me.Line36.X2 = 6.8!
        Me.Line36.Y1 = 0.5!
        Me.Line36.Y2 = 1.3!
        '
        'Line37
        '
        Me.Line37.Height = 0.2!
        Me.Line37.Left = 0!
        Me.Line37.Name = "Line37"
        Me.Line37.Top = 0!
        Me.Line37.Visible = False
        Me.Line37.Width = 0.2!
        '
        'txtTaxInfo
        '
        Me.txtTaxInfo.Height = 0.2!
        Me.txtTaxInfo.Left = 1.25!
        Me.txtTaxInfo.Top = 1.8125!
        Me.txtTaxInfo.Width = 0.2!
        Me.txtTaxInfo.Name = "txtTaxInfo"
        Me.txtTaxInfo.Style = "color: Blue; "
        Me.txtTaxInfo.Text = "TextBox3"
        Me.txtTaxInfo.Visible = False
        '
        'txtFurikomi1
        '
        Me.txtFurikomi1.Height = 0.2!
        Me.txtFurikomi1.Left = 3.8125!
        Me.txtFurikomi1.Top = 0!
        Me.txtFurikomi1.Width = 0.2!
        Me.txtFurikomi1.Name = "txtFurikomi1"
        Me.txtFurikomi1.Style = "color: Red; "
        Me.txtFurikomi1.Text = "TextBox3"
        Me.txtFurikomi1.Visible = False
        '
        'txtFurikomi3
        '
        Me.txtFurikomi3.Height = 0.2!
        Me.txtFurikomi3.Left = 4.3125!
        Me.txtFurikomi3.Top = 0!
        Me.txtFurikomi3.Width = 0.2!
        Me.txtFurikomi3.Name = "txtFurikomi3"
        Me.txtFurikomi3.Style = "color: Red; "
        Me.txtFurikomi3.Text = "TextBox3"
        Me.txtFurikomi3.Visible = False
        '
        'txtFurikomi2
        '
        Me.txtFurikomi2.Height = 0.2!
        Me.txtFurikomi2.Left = 4.0625!
        Me.txtFurikomi2.Top = 0!
        Me.txtFurikomi2.Width = 0.2!
        Me.txtFurikomi2.Name = "txtFurikomi2"
        Me.txtFurikomi2.Style = "color: Red; "
        Me.txtFurikomi2.Text = "TextBox3"
        Me.txtFurikomi2.Visible = False
        '
        'txtFurikomi4
        '
        Me.txtFurikomi4.Height = 0.2!
        Me.txtFurikomi4.Left = 4.5625!
        Me.txtFurikomi4.Top = 0!
        Me.txtFurikomi4.Width = 0.2!
        Me.txtFurikomi4.Name = "txtFurikomi4"
        Me.txtFurikomi4.Style = "color: Red; "
        Me.txtFurikomi4.Text = "TextBox3"
        Me.txtFurikomi4.Visible = False
        '
        'txtFurikomi5
        '
        Me.txtFurikomi5.Height = 0.2!
        Me.txtFurikomi5.Left = 4.8125!
        Me.txtFurikomi5.Top = 0!
        Me.txtFurikomi5.Width = 0.2!
        Me.txtFurikomi5.Name = "txtFurikomi5"
        Me.txtFurikomi5.Style = "color: Red; "
        Me.txtFurikomi5.Text = "TextBox3"
        Me.txtFurikomi5.Visible = False
        '
        'Line41
        '
        Me.Line41.Height = 0.2!
        Me.Line41.Left = 0!
        Me.Line41.Name = "Line41"
        Me.Line41.Top = 0!
        Me.Line41.Visible = False
        Me.Line41.Width = 0.2!
        '
        'txtShohizeiMoney
        '
        Me.txtShohizeiMoney.Height = 0.2!
        Me.txtShohizeiMoney.Left = 2.9375!
        Me.txtShohizeiMoney.Top = 1.875!
        Me.txtShohizeiMoney.Width = 0.2!
        Me.txtShohizeiMoney.Name = "txtShohizeiMoney"
        Me.txtShohizeiMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-famil" & "y: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtShohizeiMoney.Text = "\4,761,904"
        Me.txtShohizeiMoney.Visible = False
        Me.txtShohizeiMoney.CanGrow = False
        Me.txtShohizeiMoney.MultiLine = False
        '
        'txtHikazeiTotal
        '
        Me.txtHikazeiTotal.Height = 0.2!
        Me.txtHikazeiTotal.Left = 2.625!
        Me.txtHikazeiTotal.Top = 1.875!
        Me.txtHikazeiTotal.Width = 0.2!
        Me.txtHikazeiTotal.Name = "txtHikazeiTotal"
        Me.txtHikazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtHikazeiTotal.Text = "34,567,890"
        Me.txtHikazeiTotal.Visible = False
        Me.txtHikazeiTotal.CanGrow = False
        Me.txtHikazeiTotal.MultiLine = False
        '
        'txtShohiyoMoneyTotal
        '
        Me.txtShohiyoMoneyTotal.Height = 0.2!
        Me.txtShohiyoMoneyTotal.Left = 2.0!
        Me.txtShohiyoMoneyTotal.Top = 1.875!
        Me.txtShohiyoMoneyTotal.Width = 0.2!
        Me.txtShohiyoMoneyTotal.Name = "txtShohiyoMoneyTotal"
        Me.txtShohiyoMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtShohiyoMoneyTotal.Text = "34,567,890"
        Me.txtShohiyoMoneyTotal.Visible = False
        Me.txtShohiyoMoneyTotal.CanGrow = False
        Me.txtShohiyoMoneyTotal.MultiLine = False
        '
        'txtGijutsuMoneyTotal
        '
        Me.txtGijutsuMoneyTotal.Height = 0.2!
        Me.txtGijutsuMoneyTotal.Left = 1.75!
        Me.txtGijutsuMoneyTotal.Top = 1.875!
        Me.txtGijutsuMoneyTotal.Width = 0.2!
        Me.txtGijutsuMoneyTotal.Name = "txtGijutsuMoneyTotal"
        Me.txtGijutsuMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtGijutsuMoneyTotal.Text = "34,567,890"
        Me.txtGijutsuMoneyTotal.Visible = False
        Me.txtGijutsuMoneyTotal.CanGrow = False
        Me.txtGijutsuMoneyTotal.MultiLine = False
        '
        'txtBuhinMoneyTotal
        '
        Me.txtBuhinMoneyTotal.Height = 0.2!
        Me.txtBuhinMoneyTotal.Left = 1.4375!
        Me.txtBuhinMoneyTotal.Top = 1.75!
        Me.txtBuhinMoneyTotal.Width = 0.2!
        Me.txtBuhinMoneyTotal.Name = "txtBuhinMoneyTotal"
        Me.txtBuhinMoneyTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtBuhinMoneyTotal.Text = "34,567,890"
        Me.txtBuhinMoneyTotal.Visible = False
        Me.txtBuhinMoneyTotal.CanGrow = False
        Me.txtBuhinMoneyTotal.MultiLine = False
        '
        'txtKazeiTotal
        '
        Me.txtKazeiTotal.Height = 0.2!
        Me.txtKazeiTotal.Left = 2.375!
        Me.txtKazeiTotal.Top = 2.0!
        Me.txtKazeiTotal.Width = 0.2!
        Me.txtKazeiTotal.Name = "txtKazeiTotal"
        Me.txtKazeiTotal.Style = "color: Blue; text-align: right; font-size: 9pt; font-family: ＭＳ ゴシック; white-spa" & "ce: nowrap; vertical-align: middle; "
        Me.txtKazeiTotal.Text = "34,567,890"
        Me.txtKazeiTotal.Visible = False
        Me.txtKazeiTotal.CanGrow = False
        Me.txtKazeiTotal.MultiLine = False
        '
        'txtTotalMoney
        '
        Me.txtTotalMoney.Height = 0.2!
        Me.txtTotalMoney.Left = 3.1875!
        Me.txtTotalMoney.Top = 2.0!
        Me.txtTotalMoney.Width = 0.2!
        Me.txtTotalMoney.Name = "txtTotalMoney"
        Me.txtTotalMoney.Style = "color: Blue; text-align: center; font-weight: normal; font-size: 9pt; font-famil" & "y: ＭＳ ゴシック; white-space: nowrap; vertical-align: middle; "
        Me.txtTotalMoney.Text = "\34,567,890-"
        Me.txtTotalMoney.Visible = False
        Me.txtTotalMoney.CanGrow = False
        Me.txtTotalMoney.MultiLine = False
        '
        'txtPagesPF
        '
        Me.txtPagesPF.Height = 0.2!
        Me.txtPagesPF.Left = 3.5625!
        Me.txtPagesPF.Top = 0!
        Me.txtPagesPF.Width = 0.2!
        Me.txtPagesPF.Name = "txtPagesPF"
        Me.txtPagesPF.Style = "color: Red; "
        Me.txtPagesPF.Text = "TextBox3"
        Me.txtPagesPF.Visible = False
        '
        'txtMaxPagesPF
        '
        Me.txtMaxPagesPF.Height = 0.2!
        Me.txtMaxPagesPF.Left = 3.375!
        Me.txtMaxPagesPF.Top = 0!
        Me.txtMaxPagesPF.Width = 0.2!
        Me.txtMaxPagesPF.Name = "txtMaxPagesPF"
        Me.txtMaxPagesPF.Style = "color: Red; "
        Me.txtMaxPagesPF.Text = "TextBox3"
        Me.txtMaxPagesPF.Visible = False
        '
        'Line44
        '
        Me.Line44.Height = 0.2!
        Me.Line44.Left = 0!
        Me.Line44.Name = "Line44"
        Me.Line44.Top = 0!
        Me.Line44.Visible = False
        Me.Line44.Width = 0.2!
        '
        'Line45
        '
        Me.Line45.Height = 0.2!
        Me.Line45.Left = 0!
        Me.Line45.Name = "Line45"
        Me.Line45.Top = 0!
        Me.Line45.Visible = False
        Me.Line45.Width = 0.2!
        '
        'Line1
        '
        Me.Line1.Height = 0.2!
        Me.Line1.Left = 0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Visible = False
        Me.Line1.Width = 0.2!
        '
        'lblTaxInfo
        '
        Me.lblTaxInfo.Height = 0.18!
        Me.lblTaxInfo.Left = 0.1!
        Me.lblTaxInfo.Top = 0!
        Me.lblTaxInfo.Width = 6.9!
        Me.lblTaxInfo.Name = "lblTaxInfo"
        Me.lblTaxInfo.Style = "font-size: 9pt; font-family: ＭＳ 明朝; vertical-align: middle; "
        Me.lblTaxInfo.Text = "lblTaxInfo"
        '
        'txtYobiMemoA
        '
        Me.txtYobiMemoA.Height = 0.2!
        Me.txtYobiMemoA.Left = 3.25!
        Me.txtYobiMemoA.Top = 0.1875!
        Me.txtYobiMemoA.Width = 0.2!
        Me.txtYobiMemoA.Name = "txtYobiMemoA"
        Me.txtYobiMemoA.Style = "color: Red; "
        Me.txtYobiMemoA.Text = "TextBox3"
        Me.txtYobiMemoA.Visible = False
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.1!
        Me.Line3.Top = 2.65!
        Me.Line3.Width = 6.8!
        Me.Line3.Name = "Line3"
        Me.Line3.LineWeight = 1.0!
        Me.Line3.X1 = 0.1!
        Me.Line3.X2 = 6.9!
        Me.Line3.Y1 = 2.65!
        Me.Line3.Y2 = 2.65!
        '
        'txtYobiMemo1
        '
        Me.txtYobiMemo1.Height = 0.2!
        Me.txtYobiMemo1.Left = 3.9375!
        Me.txtYobiMemo1.Top = 0.0625!
        Me.txtYobiMemo1.Width = 0.2!
        Me.txtYobiMemo1.Name = "txtYobiMemo1"
        Me.txtYobiMemo1.Style = "color: Red; "
        Me.txtYobiMemo1.Text = "TextBox3"
        Me.txtYobiMemo1.Visible = False
        '
        'txtNotes
        '
        Me.txtNotes.Height = 0.2!
        Me.txtNotes.Left = 2.8!
        Me.txtNotes.Top = 0.2625!
        Me.txtNotes.Width = 0.2!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Style = "color: Red; "
        Me.txtNotes.Text = "TextBox3"
        Me.txtNotes.Visible = False
        '
        'lblBillTorokuNo
        '
        Me.lblBillTorokuNo.Height = 0.1875!
        Me.lblBillTorokuNo.Left = 3.8
        Me.lblBillTorokuNo.Width = 1.9!
        Me.lblBillTorokuNo.Name = "lblBillTorokuNo"
        Me.lblBillTorokuNo.Style = "ddo-char-set: 1; text-align: left; font-size: 9pt; font-family: ＭＳ 明朝; vertica" & "l-align: top; "
        Me.lblBillTorokuNo.Text = ""
        Me.lblBillTorokuNo.Visible = False
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.95!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
    End Sub

End Class
