Option Strict Off
Option Explicit On

''' <summary>
''' 顧客車両一覧：デザイナーが作る部品の宣言と、起動・キー操作・ファンクションキー処理
''' PubStrArg0 = "1" で選択モード(選んだ車両キーを PubStrSelectIndex1 に返す)、PubStrArg1 = 顧客コード
''' </summary>
Partial Public Class ComFrmMfCustomerCarLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the designer-created components. Dispose releases them only when disposing is True.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Function-key buttons. Load blanks their captions, then labels only the keys this form uses.
    ''' CmdFkey_Click ignores any button left without a caption.
    ''' </summary>
    Friend WithEvents CmdFkey1 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey2 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey3 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey4 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey5 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey6 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey8 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey9 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey11 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents lblShadaiNo As System.Windows.Forms.Label
    Friend WithEvents lblCustomerCd As System.Windows.Forms.Label
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents lblTilda1 As System.Windows.Forms.Label
    Friend WithEvents lblTilda2 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' P_PutTextData uses this dialog to choose the output file name and folder.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' InitializeComponent must run before Load, because Load reads and rewires the controls it
    ''' creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' During finalization disposing is False, so only the base class cleans up.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally, so the form's own resources are released even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub ComFrmMfCustomerCarLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim CmdKey() As System.Windows.Forms.Button
        Dim IntIdx As Integer

        ' With KeyPreview on, the form's KeyDown sees F-keys before the focused text box or grid.
        Me.KeyPreview = True
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " 顧客車両一覧"

        '抽出条件の入力欄 (0,1 = 日付範囲 … 12,13 = コード)
        ObjSelectStringBox = New TextBox() {txtDateSta, txtDateEnd, txtDateNoshaSta, txtDateNoshaEnd, _
                                            txtNiniHokenEndSta, txtNiniHokenEndEnd, txtShadaiBango, txtNameOfCar, _
                                            txtNumPlateR, txtNumPlate4N, txtCustomerName, txtCustomerAdress, _
                                            txtCustomerCd, txtCustCarIdKey}
        ' These handlers are added at run time rather than through Handles, so every box in
        ' ObjSelectStringBox gets the same focus and leave behaviour.
        For IntIdx = 0 To UBound(ObjSelectStringBox)
            AddHandler ObjSelectStringBox(IntIdx).GotFocus, AddressOf txtImeControl_GotFocus
            AddHandler ObjSelectStringBox(IntIdx).Leave, AddressOf Control_Leave
        Next
        AddHandler CmbDateType.GotFocus, AddressOf txtImeControl_GotFocus
        AddHandler FpSpread1.ButtonClicked, AddressOf FpSpread1_ButtonClicked

        ' DropDownList allows only the three listed date types, and index 0 selects the first by
        ' default.
        CmbDateType.DropDownStyle = ComboBoxStyle.DropDownList
        CmbDateType.Items.Clear()
        CmbDateType.Items.Add("車検日")
        CmbDateType.Items.Add("６ケ月点検")
        CmbDateType.Items.Add("１２ケ月点検")
        CmbDateType.SelectedIndex = 0

        CmdKey = New System.Windows.Forms.Button() {CmdFkey1, CmdFkey2, CmdFkey3, CmdFkey4, CmdFkey5, CmdFkey6, _
                                                    CmdFkey7, CmdFkey8, CmdFkey9, CmdFkey10, CmdFkey11, CmdFkey12}
        ' Clearing every caption first means an unused key such as F5 stays inert: CmdFkey_Click
        ' exits when a caption is empty.
        For IntIdx = 0 To UBound(CmdKey)
            CmdKey(IntIdx).Text = ""
            CmdKey(IntIdx).TabStop = False
        Next
        CmdFkey1.Text = "F1:表示"
        CmdFkey3.Text = "F3:ｸﾘｱ"
        CmdFkey8.Text = "F8:出力"
        CmdFkey12.Text = "F12:戻る"

        '選択モード
        If Trim(PubStrArg0 & Space(1)) = "1" Then
            ObjIntTargetJob = 0
            CmdFkey5.Text = "F5:選択"
        Else
            ObjIntTargetJob = 1
        End If

        ' The form is cleared before the passed customer code is put in, so the clear does not
        ' wipe it. A code of "" or "0" is ignored.
        Call S_FormClear()
        If Trim(PubStrArg1 & Space(1)) <> "" And Trim(PubStrArg1 & Space(1)) <> "0" Then
            txtCustomerCd.Text = Trim(PubStrArg1 & Space(1))
        End If

        ' The grid is prepared before any fill. The list loads automatically only when a customer
        ' code arrived through PubStrArg1.
        Call S_SpdInit()
        If Trim(txtCustomerCd.Text & Space(1)) <> "" Then
            Call P_FormSet()
        End If

    End Sub

    Private Sub ComFrmMfCustomerCarLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Shift, Ctrl or Alt combinations are ignored, so only bare F-keys act.
        If e.Modifiers <> Keys.None Then Exit Sub
        Select Case e.KeyCode
            ' Keys go through the same handler as clicks, so the enabled and caption checks apply
            ' to both.
            Case Keys.F1 : Call CmdFkey_Click(CmdFkey1, e)
            Case Keys.F3 : Call CmdFkey_Click(CmdFkey3, e)
            Case Keys.F5 : Call CmdFkey_Click(CmdFkey5, e)
            Case Keys.F8 : Call CmdFkey_Click(CmdFkey8, e)
            Case Keys.F12 : Call CmdFkey_Click(CmdFkey12, e)
            Case Else : Exit Sub
        End Select
        ' Only keys mapped above are marked handled. Other keys reach the focused control as
        ' usual.
        e.Handled = True
    End Sub

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CmdFkey1.Click, CmdFkey3.Click, CmdFkey5.Click, CmdFkey8.Click, CmdFkey12.Click

        If CType(sender, Button).Enabled = False Or CType(sender, Button).Text = "" Then Exit Sub

        ' Matching is done on Name, because KeyDown passes the button object itself as sender.
        Select Case CType(sender, Button).Name
            Case CmdFkey1.Name      '表示
                ' If the input check fails, the grid is left untouched. Otherwise it is reset
                ' before refilling, and a result of 0 from P_FormSet shows the no-data message.
                If P_DataCheck() = False Then Exit Sub
                Call S_SpdInit()
                If P_FormSet() = 0 Then
                    lblInfo.Text = "該当するデータはありません。"
                Else
                    lblInfo.Text = ""
                End If

            Case CmdFkey3.Name      'クリア
                Call S_FormClear()

            Case CmdFkey5.Name      '選択
                ' Selection needs at least one row and a valid active row. ActiveRowIndex can be
                ' -1 when no row is active.
                If FpSpread1.ActiveSheet.RowCount > 0 AndAlso FpSpread1.ActiveSheet.ActiveRowIndex >= 0 Then
                    Call S_Selected(FpSpread1.ActiveSheet.ActiveRowIndex, 1)
                End If

            Case CmdFkey8.Name      '出力(CSV)
                ' With an empty grid nothing is exported and no dialog opens. Argument 1 selects
                ' the CSV layout.
                If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                Call P_PutTextData(1)

            Case CmdFkey12.Name
                Me.Close()
        End Select

    End Sub

End Class
