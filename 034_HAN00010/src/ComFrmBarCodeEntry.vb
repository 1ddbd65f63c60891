Option Strict Off
Option Explicit On

Imports System.Data.OleDb

''' <summary>
''' バーコード入力画面：読み取った販売品を一覧にため、F10 で明細設定画面へ返す
''' 戻り値 PubStrArgTable1(1..n) = 商品コード, PubStrArgTable2(1..n) = 数量 (0 件なら上限 0 のまま)
''' 同じバーコードの商品が複数ある場合は ComFrmBarCodeEntryDbl で選ぶ
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ComFrmBarCodeEntry
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblBarCode As System.Windows.Forms.Label
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents lblSuryo As System.Windows.Forms.Label
    Friend WithEvents txtSuryo As System.Windows.Forms.TextBox
    Friend WithEvents lstItems As System.Windows.Forms.ListBox
    Friend WithEvents CmdFkey7 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey10 As System.Windows.Forms.Button
    Friend WithEvents CmdFkey12 As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label

    '読み取った商品
    Private ObjListIdKey As New List(Of String)
    Private ObjListSuryo As New List(Of String)

    ''' <summary>
    ''' Lines are kept in three parallel sequences: ObjListIdKey, ObjListSuryo and the items of
    ''' lstItems. Index i in each refers to the same scanned item, so every add or remove must touch
    ''' all three at the same index.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
        Me.lblBarCode = New System.Windows.Forms.Label
        Me.txtBarCode = New System.Windows.Forms.TextBox
        Me.lblSuryo = New System.Windows.Forms.Label
        Me.txtSuryo = New System.Windows.Forms.TextBox
        Me.lstItems = New System.Windows.Forms.ListBox
        Me.CmdFkey7 = New System.Windows.Forms.Button
        Me.CmdFkey10 = New System.Windows.Forms.Button
        Me.CmdFkey12 = New System.Windows.Forms.Button
        Me.lblInfo = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.lblBarCode.Location = New System.Drawing.Point(12, 15)
        Me.lblBarCode.Size = New System.Drawing.Size(80, 20)
        Me.lblBarCode.Text = "バーコード"
        Me.txtBarCode.Location = New System.Drawing.Point(95, 12)
        Me.txtBarCode.Size = New System.Drawing.Size(200, 19)
        Me.txtBarCode.Name = "txtBarCode"
        Me.txtBarCode.TabIndex = 0
        Me.lblSuryo.Location = New System.Drawing.Point(305, 15)
        Me.lblSuryo.Size = New System.Drawing.Size(40, 20)
        Me.lblSuryo.Text = "数量"
        Me.txtSuryo.Location = New System.Drawing.Point(345, 12)
        Me.txtSuryo.Size = New System.Drawing.Size(60, 19)
        Me.txtSuryo.Name = "txtSuryo"
        Me.txtSuryo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSuryo.TabIndex = 1
        Me.lstItems.Location = New System.Drawing.Point(12, 42)
        Me.lstItems.Size = New System.Drawing.Size(393, 200)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.TabStop = False
        Me.CmdFkey7.Location = New System.Drawing.Point(12, 250)
        Me.CmdFkey7.Size = New System.Drawing.Size(90, 24)
        Me.CmdFkey7.Name = "CmdFkey7"
        Me.CmdFkey7.Text = "F7:行削除"
        Me.CmdFkey7.TabStop = False
        Me.CmdFkey10.Location = New System.Drawing.Point(215, 250)
        Me.CmdFkey10.Size = New System.Drawing.Size(90, 24)
        Me.CmdFkey10.Name = "CmdFkey10"
        Me.CmdFkey10.Text = "F10:確定"
        Me.CmdFkey10.TabStop = False
        Me.CmdFkey12.Location = New System.Drawing.Point(315, 250)
        Me.CmdFkey12.Size = New System.Drawing.Size(90, 24)
        Me.CmdFkey12.Name = "CmdFkey12"
        Me.CmdFkey12.Text = "F12:戻る"
        Me.CmdFkey12.TabStop = False
        Me.lblInfo.Location = New System.Drawing.Point(12, 280)
        Me.lblInfo.Size = New System.Drawing.Size(393, 20)
        Me.ClientSize = New System.Drawing.Size(417, 306)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblBarCode, Me.txtBarCode, Me.lblSuryo, Me.txtSuryo, Me.lstItems, _
                                                                 Me.CmdFkey7, Me.CmdFkey10, Me.CmdFkey12, Me.lblInfo})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.KeyPreview = True
        Me.Name = "ComFrmBarCodeEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub ComFrmBarCodeEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both lists are cleared on each load, so every time the form opens it starts with an
        ' empty selection.
        Me.Text = MjComFileCtrl.P_GetVersion(0) & " バーコード入力"
        ObjListIdKey.Clear()
        ObjListSuryo.Clear()
        txtSuryo.Text = "1"
        lblInfo.Text = "バーコードを読み取って下さい。"
        txtBarCode.ImeMode = ImeMode.Disable
    End Sub

    Private Sub txtBarCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarCode.KeyPress, txtSuryo.KeyPress
        ' Enter in either the barcode box or the quantity box triggers the lookup. The barcode box
        ' is then cleared and refocused even when it was blank, ready for the next scan.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            If Trim(txtBarCode.Text & Space(1)) <> "" Then
                Call S_ReadBarCode(Trim(txtBarCode.Text & Space(1)))
            End If
            txtBarCode.Text = ""
            txtBarCode.Focus()
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    '機能      : バーコードから販売品を探して一覧に加える
    '----------------------------------------------------------------------------------------------------
    Private Sub S_ReadBarCode(ByVal InStrBarCode As String)

        Dim ObjCmd As OleDbCommand
        Dim ObjRdr As OleDbDataReader
        Dim StrTable As String
        Dim ListFound As New List(Of String)
        Dim StrSuryo As String
        Dim StrIdKey As String
        Dim StrName As String
        Dim IntSel As Integer

        ' Product kind 2 reads from TblMfShohinHan. Every other kind reads from TblMfShohin.
        If PubIntProductOfKind = 2 Then
            StrTable = "TblMfShohinHan"
        Else
            StrTable = "TblMfShohin"
        End If

        ' A non-numeric quantity falls back to "1", so typing "abc" records the item with quantity
        ' 1. The quantity stays as text from here on.
        If IsNumeric(Trim(txtSuryo.Text & Space(1))) Then
            StrSuryo = Trim(txtSuryo.Text & Space(1))
        Else
            StrSuryo = "1"
        End If

        Try
            ' Only rows with DeleteFlg '0' match. ORDER BY IdKey fixes the row order, so the
            ' number returned by the selection dialog maps back to the same row of ListFound.
            ObjCmd = New OleDbCommand("SELECT * FROM " & StrTable & " WHERE BarCode = ? AND DeleteFlg = '0' ORDER BY IdKey", ComMjOLE.PubCnDat)
            ObjCmd.Parameters.Add(New OleDbParameter("BarCode", InStrBarCode))
            ObjRdr = ObjCmd.ExecuteReader()
            ' Each match becomes one tab-separated line in the field order ComFrmBarCodeEntryDbl
            ' expects. Field 1 is IdKey and field 4 is HINMEI, which the lines at the end of this
            ' method split back out.
            Do While ObjRdr.Read()
                'ComFrmBarCodeEntryDbl の項目順：バーコード,商品CD,分類1,分類2,品名,品名(印字),数量,単価,課税区分名,税処理,備考,カナ,課税区分,在庫管理,小数桁
                ListFound.Add(ObjRdr("BarCode").ToString() & vbTab & ObjRdr("IdKey").ToString() & vbTab & _
                              ObjRdr("Grp1").ToString() & vbTab & ObjRdr("Grp2").ToString() & vbTab & _
                              ObjRdr("HINMEI").ToString() & vbTab & ObjRdr("HINMEI_HIDE").ToString() & vbTab & _
                              StrSuryo & vbTab & ObjRdr("PRICE").ToString() & vbTab & _
                              P_TransComboConst_KazeiKbn(CInt(Val(ObjRdr("KazeiKbn").ToString()))) & vbTab & _
                              ObjRdr("TaxHoho").ToString() & vbTab & ObjRdr("HINMEI_NOTE").ToString() & vbTab & _
                              ObjRdr("HINMEI_KANA").ToString() & vbTab & ObjRdr("KazeiKbn").ToString() & vbTab & _
                              P_TransComboConst_ZaikoKanriKbn(CInt(Val(ObjRdr("ZikoKanriKbn").ToString()))) & vbTab & _
                              ObjRdr("MAX_SHOSU").ToString())
            Loop
            ObjRdr.Close()
            ObjCmd.Dispose()
        Catch ex As Exception
            ' On a query error nothing is added and the scan is dropped.
            ComMjMsgBox.S_MsgBox("販売品の検索に失敗しました。" & vbCrLf & ex.Message, "S", 1)
            Exit Sub
        End Try

        ' With no match the list is left unchanged and only the message and info text report it.
        If ListFound.Count = 0 Then
            ComMjMsgBox.S_MsgBox("バーコード「" & InStrBarCode & "」の販売品はありません。", "S", 1)
            lblInfo.Text = "該当する販売品がありません。"
            Exit Sub
        End If

        ' A single match is taken directly as row 1 without showing the dialog.
        IntSel = 1
        If ListFound.Count > 1 Then
            '複数該当：選択画面
            ReDim PubStrArgTable1(ListFound.Count)
            For IntSel = 1 To ListFound.Count
                PubStrArgTable1(IntSel) = ListFound(IntSel - 1)
            Next
            ' The selection is cleared before the dialog opens. If the user closes the dialog
            ' without choosing, the value stays non-numeric and the check below exits without
            ' adding anything.
            PubStrSelectIndex1 = ""
            ComFrmBarCodeEntryDbl.ShowDialog()
            ComFrmMsgDummy.ShowDialog()
            Me.Activate()
            If Not IsNumeric(Trim(PubStrSelectIndex1 & Space(1))) Then Exit Sub
            IntSel = CInt(Trim(PubStrSelectIndex1 & Space(1)))
            ' A number outside 1 to ListFound.Count is ignored as well, for example 0 or 5 when
            ' there are 3 matches.
            If IntSel < 1 Or IntSel > ListFound.Count Then Exit Sub
        End If

        StrIdKey = ListFound(IntSel - 1).Split(ControlChars.Tab)(1)
        StrName = ListFound(IntSel - 1).Split(ControlChars.Tab)(4)
        ObjListIdKey.Add(StrIdKey)
        ObjListSuryo.Add(StrSuryo)
        ' The shown line reads like "A001  name  ×2". Selecting it makes it the row that F7
        ' removes.
        lstItems.Items.Add(StrIdKey & Space(2) & StrName & Space(2) & "×" & StrSuryo)
        lstItems.SelectedIndex = lstItems.Items.Count - 1
        lblInfo.Text = StrName & " を追加しました。"
        ' The quantity resets to 1 after each added item, so a typed quantity applies to one scan
        ' only.
        txtSuryo.Text = "1"

    End Sub

    Private Sub ComFrmBarCodeEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' F7 and F12 arrive here because KeyPreview is set on the form. The KeyEventArgs
            ' passed on is not used, because CmdFkey_Click only looks at the sender's name.
            Case Keys.F7 : Call CmdFkey_Click(CmdFkey7, e) : e.Handled = True
            Case Keys.F12 : Call CmdFkey_Click(CmdFkey12, e) : e.Handled = True
        End Select
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F10 is caught in ProcessCmdKey, which runs before the focused text box sees the key.
        If keyData = Keys.F10 Then
            Call CmdFkey_Click(CmdFkey10, EventArgs.Empty)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey7.Click, CmdFkey10.Click, CmdFkey12.Click
        Dim IntIdx As Integer
        Select Case CType(sender, Button).Name
            Case CmdFkey7.Name      '選択行の削除
                ' With no row selected (SelectedIndex -1), F7 does nothing.
                If lstItems.SelectedIndex >= 0 Then
                    IntIdx = lstItems.SelectedIndex
                    ObjListIdKey.RemoveAt(IntIdx)
                    ObjListSuryo.RemoveAt(IntIdx)
                    lstItems.Items.RemoveAt(IntIdx)
                End If
            Case CmdFkey10.Name     '確定
                ' The arrays are sized to the item count and filled from index 1, leaving index 0
                ' unused. With no items the upper bound is 0.
                ReDim PubStrArgTable1(ObjListIdKey.Count)
                ReDim PubStrArgTable2(ObjListIdKey.Count)
                For IntIdx = 1 To ObjListIdKey.Count
                    PubStrArgTable1(IntIdx) = ObjListIdKey(IntIdx - 1)
                    PubStrArgTable2(IntIdx) = ObjListSuryo(IntIdx - 1)
                Next
                Me.Close()
            Case CmdFkey12.Name     '戻る(何も返さない)
                ' Going back returns arrays with upper bound 0, the same shape as confirming an
                ' empty list.
                ReDim PubStrArgTable1(0)
                ReDim PubStrArgTable2(0)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The form is disposed as soon as it closes, so each use needs a new instance.
    ''' </summary>
    Private Sub ComFrmBarCodeEntry_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

End Class
