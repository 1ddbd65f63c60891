Option Strict Off
Option Explicit On

''' <summary>
''' 値引設定画面：出精値引(商品CD 2000000000)の明細を設定し、販売データ画面の合計を再計算する
''' 値引額はプラスで入力し、明細にはマイナスの金額で持つ(明細設定画面と同じ扱い)
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_SubNebiki
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblNebiki As System.Windows.Forms.Label
    ''' <summary>
    ''' The discount is typed here as a positive amount; S_SetNebikiMeisai stores it in the detail
    ''' row as a negative price.
    ''' </summary>
    Friend WithEvents txtNebikiGaku As System.Windows.Forms.TextBox
    Friend WithEvents lblNebikiName As System.Windows.Forms.Label
    Friend WithEvents txtNebikiName As System.Windows.Forms.TextBox
    Friend WithEvents lblGokeiLabel As System.Windows.Forms.Label
    Friend WithEvents lblGokei As System.Windows.Forms.Label
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label

    ''' <summary>値引明細の商品コード</summary>
    Private Const ObjCnIntNebikiIdKey As Integer = 2000000000

    Private ObjIntJobMode As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Designer components are disposed only on an explicit dispose, but the Finally makes sure the
    ''' base form is always disposed, even if that fails.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblNebikiName = New System.Windows.Forms.Label
        Me.txtNebikiName = New System.Windows.Forms.TextBox
        Me.lblNebiki = New System.Windows.Forms.Label
        Me.txtNebikiGaku = New System.Windows.Forms.TextBox
        Me.lblGokeiLabel = New System.Windows.Forms.Label
        Me.lblGokei = New System.Windows.Forms.Label
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.lblInfo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        Me.lblTitle.Location = New System.Drawing.Point(12, 12)
        Me.lblTitle.Size = New System.Drawing.Size(360, 20)
        Me.lblTitle.Text = "出精値引の額を入力して下さい。"
        '
        Me.lblNebikiName.Location = New System.Drawing.Point(12, 45)
        Me.lblNebikiName.Size = New System.Drawing.Size(90, 20)
        Me.lblNebikiName.Text = "品名"
        Me.txtNebikiName.Location = New System.Drawing.Point(110, 42)
        Me.txtNebikiName.Size = New System.Drawing.Size(250, 19)
        Me.txtNebikiName.Name = "txtNebikiName"
        Me.txtNebikiName.TabIndex = 0
        '
        Me.lblNebiki.Location = New System.Drawing.Point(12, 75)
        Me.lblNebiki.Size = New System.Drawing.Size(90, 20)
        Me.lblNebiki.Text = "値引額"
        Me.txtNebikiGaku.Location = New System.Drawing.Point(110, 72)
        Me.txtNebikiGaku.Size = New System.Drawing.Size(120, 19)
        Me.txtNebikiGaku.Name = "txtNebikiGaku"
        Me.txtNebikiGaku.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNebikiGaku.TabIndex = 1
        '
        Me.lblGokeiLabel.Location = New System.Drawing.Point(12, 105)
        Me.lblGokeiLabel.Size = New System.Drawing.Size(90, 20)
        Me.lblGokeiLabel.Text = "合計金額"
        Me.lblGokei.Location = New System.Drawing.Point(110, 105)
        Me.lblGokei.Size = New System.Drawing.Size(120, 20)
        Me.lblGokei.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        Me.CmdFkey10.Location = New System.Drawing.Point(180, 140)
        Me.CmdFkey10.Size = New System.Drawing.Size(90, 24)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Text = "F10:設定"
        Me.CmdFkey10.TabIndex = 2
        Me.CmdFkey12.Location = New System.Drawing.Point(280, 140)
        Me.CmdFkey12.Size = New System.Drawing.Size(90, 24)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Text = "F12:戻る"
        Me.CmdFkey12.TabIndex = 3
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 172)
        Me.lblInfo.Size = New System.Drawing.Size(360, 20)
        '
        Me.ClientSize = New System.Drawing.Size(384, 200)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblNebikiName, Me.txtNebikiName, Me.lblNebiki, Me.txtNebikiGaku, _
                                                                 Me.lblGokeiLabel, Me.lblGokei, Me.CmdFkey10, Me.CmdFkey12, Me.lblInfo})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.KeyPreview = True
        Me.Name = "frm_SubNebiki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Fills the two inputs from any existing discount row in the detail work arrays, shows the
    ''' main screen's current total, and locks the form outside the editable modes.
    ''' </summary>
    Private Sub frm_SubNebiki_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim IntIdx As Integer

        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 値引設定"
        ObjIntJobMode = PubIntArg0

        ' These defaults stay only when no row with the discount product code is found below.
        txtNebikiName.Text = "出精値引"
        txtNebikiGaku.Text = "0"
        '既存の値引明細を表示
        For IntIdx = 1 To UBound(PubIntMfShohinIdKey)
            ' The scan starts at index 1, and the first matching row wins.
            If PubIntMfShohinIdKey(IntIdx) = ObjCnIntNebikiIdKey Then
                txtNebikiName.Text = PubStrHINMEI(IntIdx)
                ' The stored amount is negative, so it is flipped for display: a stored -1500
                ' shows as 1500, formatted with #,##0.
                txtNebikiGaku.Text = P_NumFormatVB(CStr(PubDblTotalPRICE(IntIdx) * -1), "#,##0")
                Exit For
            End If
        Next
        ' The total is only copied from the main screen for display. It is refreshed there, not
        ' here, after a change is set.
        lblGokei.Text = frm_Main.lblTotalGokeiGaku.Text

        '入力可能モードのみ設定可
        If Not (PubIntJobMode = 2 Or PubIntJobMode = 3) Then
            ' Only job modes 2 and 3 can edit. Every other mode makes both inputs read-only and
            ' disables F10, so CmdFkey_Click exits at its Enabled check.
            txtNebikiName.ReadOnly = True
            txtNebikiGaku.ReadOnly = True
            CmdFkey10.Enabled = False
            lblInfo.Text = "照会モードでは値引の設定はできません。"
        End If

    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these keys reach the form even while a text box has focus. F10 is also
    ''' caught in ProcessCmdKey, which returns True for it.
    ''' </summary>
    Private Sub frm_SubNebiki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F10
                Call CmdFkey_Click(CmdFkey10, e)
                e.Handled = True
            Case Keys.F12
                Call CmdFkey_Click(CmdFkey12, e)
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Catching F10 here runs the set action before normal key handling. Returning True marks the
    ''' key as consumed, and every other key goes on to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.F10 Then
            Call CmdFkey_Click(CmdFkey10, EventArgs.Empty)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Both buttons and both keyboard paths come here, and the branch is chosen by the sender
    ''' button's Name.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey10.Click, CmdFkey12.Click

        ' The keyboard paths call this directly, so a disabled F10 button in view mode must still
        ' be refused here.
        If CType(sender, Button).Enabled = False Then Exit Sub

        Select Case CType(sender, Button).Name
            Case CmdFkey10.Name
                ' Appending a space and then trimming turns an empty box into "", which fails
                ' IsNumeric and shows the message.
                If Not IsNumeric(Trim(txtNebikiGaku.Text & Space(1))) Then
                    ComMjMsgBox.S_MsgBox("値引額は数字で入力して下さい。", "S", 1)
                    txtNebikiGaku.Focus()
                    Exit Sub
                End If
                ' The name is passed trimmed. When it is empty, S_SetNebikiMeisai falls back to
                ' the default name.
                Call S_SetNebikiMeisai(CDbl(Trim(txtNebikiGaku.Text & Space(1))), Trim(txtNebikiName.Text & Space(1)))
                Me.Close()

            Case CmdFkey12.Name
                Me.Close()
        End Select

    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : 値引明細を明細ワークに設定(0 のときは削除)し、販売データ画面の合計を再計算する
    '----------------------------------------------------------------------------------------------------
    Private Sub S_SetNebikiMeisai(ByVal InDblNebiki As Double, ByVal InStrName As String)

        Dim IntIdx As Integer
        Dim IntPos As Integer

        ' Zero means no discount row exists yet.
        IntPos = 0
        For IntIdx = 1 To UBound(PubIntMfShohinIdKey)
            If PubIntMfShohinIdKey(IntIdx) = ObjCnIntNebikiIdKey Then
                IntPos = IntIdx
                Exit For
            End If
        Next

        ' Zero removes the existing row, if there is one. Either way, the totals are still rebuilt
        ' at the end.
        If InDblNebiki = 0 Then
            '値引明細を外す
            If IntPos > 0 Then Call S_RemoveMeisaiWork(IntPos)
        Else
            ' When no row exists, a row is appended, and PubIntMemberMax is taken as its index.
            If IntPos = 0 Then
                Call MjMyPrj.S_AppendMeisaiWork(False)
                IntPos = PubIntMemberMax
            End If
            If InStrName = "" Then InStrName = "出精値引"
            PubIntMfShohinIdKey(IntPos) = ObjCnIntNebikiIdKey
            PubStrGrp1(IntPos) = "その他"
            PubStrGrp2(IntPos) = "なし"
            PubStrGrp3(IntPos) = ""
            PubStrGrp4(IntPos) = ""
            PubStrHINMEI(IntPos) = InStrName
            PubStrHINMEI_KANA(IntPos) = "ネビキ"
            PubStrHINMEI_HIDE(IntPos) = InStrName
            PubStrHINMEI_NOTE(IntPos) = ""
            ' Abs followed by negation stores -500 whether the user typed 500 or -500.
            PubDblPRICE(IntPos) = Math.Abs(InDblNebiki) * -1
            PubDblSP_PRICE1(IntPos) = 0
            PubDblSP_PRICE2(IntPos) = 0
            PubDblGENKA(IntPos) = 0
            ' Quantity 1 keeps the line total equal to the unit price.
            PubDblSuryo(IntPos) = 1
            PubDblTotalPRICE(IntPos) = PubDblPRICE(IntPos)
            PubDblTotalSP_PRICE1(IntPos) = 0
            PubDblTotalSP_PRICE2(IntPos) = 0
            PubDblTotalGENKA(IntPos) = 0
            PubStrUNIT_NM(IntPos) = ""
            PubDblMIN_UNIT(IntPos) = 1
            PubIntMAX_SHOSU(IntPos) = 0
            PubMyPrjIntKazeiKbn(IntPos) = 1
            ' The tax method and rate are copied from the current module-wide values at the time
            ' of setting.
            PubMyPrjIntTaxHoho(IntPos) = PubMyPrjIntZeishori
            PubMyPrjDblTaxRitsu(IntPos) = PubMyPrjDblZeiritsu
            PubIntZaikoKanriKbn(IntPos) = 0
            PubDblYobiNum1(IntPos) = 0
            PubDblYobiNum2(IntPos) = 0
            PubDblYobiNum3(IntPos) = 0
            PubStrYobiText1(IntPos) = ""
            PubStrYobiText2(IntPos) = ""
            PubStrYobiText3(IntPos) = ""
        End If

        ' The main screen's totals are rebuilt from the work arrays after every path, including
        ' removal.
        Call MjMyPrj.S_SetMainTotalFromMeisaiWork()

    End Sub

    ''' <summary>
    ''' 明細ワークから指定行を取り除く(後ろの行を詰める)
    ''' </summary>
    Private Sub S_RemoveMeisaiWork(ByVal InIntPos As Integer)

        Dim IntIdx As Integer
        Dim ObjArrays() As Array

        ' This list has to match the ReDim list below. A parallel array missing here would not be
        ' shifted and its rows would drift out of line.
        ObjArrays = New Array() {PubIntMfShohinIdKey, PubStrGrp1, PubStrGrp2, PubStrGrp3, PubStrGrp4, PubStrHINMEI, PubStrHINMEI_KANA, _
                                 PubStrHINMEI_HIDE, PubStrHINMEI_NOTE, PubDblPRICE, PubDblSP_PRICE1, PubDblSP_PRICE2, PubDblSuryo, _
                                 PubDblTotalPRICE, PubDblTotalSP_PRICE1, PubDblTotalSP_PRICE2, PubDblTotalGENKA, PubStrUNIT_NM, _
                                 PubDblMIN_UNIT, PubIntMAX_SHOSU, PubDblGENKA, PubMyPrjIntKazeiKbn, PubMyPrjIntTaxHoho, _
                                 PubMyPrjDblTaxRitsu, PubIntZaikoKanriKbn, PubDblYobiNum1, PubDblYobiNum2, PubDblYobiNum3, _
                                 PubStrYobiText1, PubStrYobiText2, PubStrYobiText3}
        ' Each array is shifted left from the removed row. For example, with max 5 and row 3
        ' removed, row 4 goes to 3 and row 5 goes to 4.
        For Each ObjAry As Array In ObjArrays
            For IntIdx = InIntPos To PubIntMemberMax - 1
                ObjAry.SetValue(ObjAry.GetValue(IntIdx + 1), IntIdx)
            Next
        Next

        ' Shrinking has to come after the shift, because ReDim Preserve makes new arrays. Each
        ' bound is assumed to equal PubIntMemberMax beforehand.
        PubIntMemberMax = PubIntMemberMax - 1
        ReDim Preserve PubIntMfShohinIdKey(PubIntMemberMax)
        ReDim Preserve PubStrGrp1(PubIntMemberMax)
        ReDim Preserve PubStrGrp2(PubIntMemberMax)
        ReDim Preserve PubStrGrp3(PubIntMemberMax)
        ReDim Preserve PubStrGrp4(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI_KANA(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI_HIDE(PubIntMemberMax)
        ReDim Preserve PubStrHINMEI_NOTE(PubIntMemberMax)
        ReDim Preserve PubDblPRICE(PubIntMemberMax)
        ReDim Preserve PubDblSP_PRICE1(PubIntMemberMax)
        ReDim Preserve PubDblSP_PRICE2(PubIntMemberMax)
        ReDim Preserve PubDblSuryo(PubIntMemberMax)
        ReDim Preserve PubDblTotalPRICE(PubIntMemberMax)
        ReDim Preserve PubDblTotalSP_PRICE1(PubIntMemberMax)
        ReDim Preserve PubDblTotalSP_PRICE2(PubIntMemberMax)
        ReDim Preserve PubDblTotalGENKA(PubIntMemberMax)
        ReDim Preserve PubStrUNIT_NM(PubIntMemberMax)
        ReDim Preserve PubDblMIN_UNIT(PubIntMemberMax)
        ReDim Preserve PubIntMAX_SHOSU(PubIntMemberMax)
        ReDim Preserve PubDblGENKA(PubIntMemberMax)
        ReDim Preserve PubMyPrjIntKazeiKbn(PubIntMemberMax)
        ReDim Preserve PubMyPrjIntTaxHoho(PubIntMemberMax)
        ReDim Preserve PubMyPrjDblTaxRitsu(PubIntMemberMax)
        ReDim Preserve PubIntZaikoKanriKbn(PubIntMemberMax)
        ReDim Preserve PubDblYobiNum1(PubIntMemberMax)
        ReDim Preserve PubDblYobiNum2(PubIntMemberMax)
        ReDim Preserve PubDblYobiNum3(PubIntMemberMax)
        ReDim Preserve PubStrYobiText1(PubIntMemberMax)
        ReDim Preserve PubStrYobiText2(PubIntMemberMax)
        ReDim Preserve PubStrYobiText3(PubIntMemberMax)

    End Sub

End Class
