' Lets the user edit up to ten caption strings for one of three groups of free-setting fields
' (check boxes, dates or date ranges). The group is chosen by the shared value PubStrSelectIndex5
' when the form loads. Load copies the current captions from the shared array PubStrTblArg001 into
' the text boxes and hides any boxes past the group's field count. When the form closes, by F12 or
' any other way, the edited text is copied back, blank entries get a default caption, and every
' entry is written through P_UpdateMfCommon. Both handlers depend on the mode and field count that
' Load stores in the form's fields.
Option Strict Off
Option Explicit On

Public Class frmSetSubTitle

#Region "[member]"
    ''' <summary>
    ''' Base height and width in pixels; Resize multiplies them by PubDblAdjustFactor, so a factor
    ''' of 1.2 gives 444 by 294.
    ''' </summary>
    Const ObjCnIntHeight = 370
    Const ObjCnIntWidth = 245

    ''' <summary>
    ''' Mode 1, 2 or 3 as set in Load; on close it chooses the default caption prefix and the detail
    ''' code.
    ''' </summary>
    Dim ObjIntJobMode As Integer
    ''' <summary>
    ''' The ten caption boxes in display order, so box i maps to entry i of PubStrTblArg001.
    ''' </summary>
    Dim ObjtxtData() As TextBox
    ''' <summary>
    ''' Number of boxes in use for the mode (10, 5 or 8); only these are read back on close.
    ''' </summary>
    Dim ObjIntMaxFld As Integer

#End Region

#Region "frmSetSubTitle_FormClosed"
    Private Sub frmSetSubTitle_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim ObjIntCnt As Integer
        Dim ObjIntFrmMaxIndex As Integer
        Dim ObjIntDtlCode As Integer
        ObjIntFrmMaxIndex = ObjIntMaxFld - 1
        For ObjIntCnt = 0 To ObjIntFrmMaxIndex
            ' Only boxes below the field count are read back, each cut to 25 by P_GetStringLeft;
            ' array entries past the field count keep what they held.
            PubStrTblArg001(ObjIntCnt) = P_GetStringLeft(ObjtxtData(ObjIntCnt).Text & "", 25)
        Next ObjIntCnt
        ' Runs over the whole shared array rather than just the boxes, so every blank entry gets a
        ' mode prefix plus its one-based position; for example, mode 1 with a blank entry 2 stores
        ' "CheckBox3".
        For ObjIntCnt = 0 To UBound(PubStrTblArg001)
            If Trim(PubStrTblArg001(ObjIntCnt) & "") = "" Then
                Select Case ObjIntJobMode
                    Case 1
                        PubStrTblArg001(ObjIntCnt) = "CheckBox" & (ObjIntCnt + 1)

                    Case 2
                        PubStrTblArg001(ObjIntCnt) = "日付" & (ObjIntCnt + 1)
                    Case 3
                        PubStrTblArg001(ObjIntCnt) = "日付範囲" & (ObjIntCnt + 1)
                End Select
            End If
        Next ObjIntCnt
        ' Detail code under which the captions are stored: 100, 101 or 102 for modes 1 to 3.
        Select Case ObjIntJobMode
            Case 1
                ObjIntDtlCode = 100
            Case 2
                ObjIntDtlCode = 101
            Case 3
                ObjIntDtlCode = 102
        End Select
        For ObjIntCnt = 0 To UBound(PubStrTblArg001)
            ' Each caption is keyed by the detail code and its one-based position, with 0 as the
            ' third argument.
            Call P_UpdateMfCommon(ObjIntDtlCode.ToString, (ObjIntCnt + 1).ToString, 0, PubStrTblArg001(ObjIntCnt))
        Next ObjIntCnt
        Me.Dispose()
    End Sub
#End Region

#Region "frmSetSubTitle_KeyDown"
    Private Sub frmSetSubTitle_KeyDown _
    (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown
        Dim KeyCode As Short = e.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so Shift is nonzero when
        ' Shift, Control or Alt is held; ShiftDown is 1 only when Control alone is the modifier.
        Dim Shift As Short = e.KeyData \ &H10000
        Dim ShiftDown As Short = If((e.Modifiers = Keys.Control), 1, 0)
        If ShiftDown = False Then
            If Shift = False Then
                ' Visual Basic Select Case does not fall through, so the empty cases do nothing
                ' and only F12 reaches CmdFkey_Click and closes the form; F10 never gets here
                ' because ProcessCmdKey takes it first.
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F9
                    Case System.Windows.Forms.Keys.F10
                    Case System.Windows.Forms.Keys.F11
                    Case System.Windows.Forms.Keys.F12
                        CmdFkey_Click(BackColor, e)
                End Select
            Else

                ' With any modifier held, none of these keys has an action.
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.F7
                    Case System.Windows.Forms.Keys.F8
                    Case System.Windows.Forms.Keys.F1
                    Case System.Windows.Forms.Keys.F2
                    Case System.Windows.Forms.Keys.F3
                    Case System.Windows.Forms.Keys.F4
                    Case System.Windows.Forms.Keys.F5
                    Case System.Windows.Forms.Keys.F6
                End Select
            End If
        End If
    End Sub
#End Region
    '''--------------------------------------------------------------------------------
    ''' <summary>
    '''     初期処理 </summary>
    ''' <remarks>
    ''' </remarks>
    '''--------------------------------------------------------------------------------
    Private Sub frmSetSubTitle_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles MyBase.Load

        ' KeyPreview lets the form's KeyDown see function keys even while a text box has focus.
        Me.KeyPreview = True
        ''モード設定
        ObjIntJobMode = PubStrSelectIndex5

        ''モード別処理
        Select Case ObjIntJobMode
            Case 1
                ''チェックボックス
                lblTitle.Text = "自由設定チェックボックス"
                ObjIntMaxFld = 10

            Case 2
                ''日付
                lblTitle.Text = "自由設定日付"
                ObjIntMaxFld = 5

            Case 3
                ''日付範囲
                lblTitle.Text = "自由設定日付範囲"
                ObjIntMaxFld = 8
            ' Any other mode closes the form at once.
            Case Else
                Me.Close()
        End Select

        lblTitle.Text = lblTitle.Text & "　タイトル設定"

        ' All ten boxes are set up in every mode, and TabIndex follows array order; modes 2 and 3
        ' hide the boxes past ObjIntMaxFld.
        ReDim ObjtxtData(9)

        ObjtxtData(0) = txtData01
        ObjtxtData(1) = txtData02
        ObjtxtData(2) = txtData03
        ObjtxtData(3) = txtData04
        ObjtxtData(4) = txtData05

        ObjtxtData(5) = txtData06
        ObjtxtData(6) = txtData07
        ObjtxtData(7) = txtData08
        ObjtxtData(8) = txtData09
        ObjtxtData(9) = txtData10

        Dim ObjIntFrmMaxIndex As Integer
        ObjIntFrmMaxIndex = UBound(ObjtxtData)

        Dim SPMOrder As Integer
        For SPMOrder = 0 To ObjIntFrmMaxIndex
            ObjtxtData(SPMOrder).TabIndex = SPMOrder
            Select Case ObjIntJobMode
                Case 1
                    ' Widths scale with PubDblAdjustFactor; mode 1 fills all ten boxes because its
                    ' field count is ten.
                    ObjtxtData(SPMOrder).Width = 150 * PubDblAdjustFactor
                    ObjtxtData(SPMOrder).Text = PubStrTblArg001(SPMOrder)
                Case 2
                    ObjtxtData(SPMOrder).Width = 140 * PubDblAdjustFactor
                    ' For example, mode 2 with five fields hides boxes 5 to 9 and leaves their
                    ' text empty.
                    If SPMOrder >= ObjIntMaxFld Then
                        ObjtxtData(SPMOrder).Visible = False
                    Else
                        ObjtxtData(SPMOrder).Text = PubStrTblArg001(SPMOrder)
                    End If
                Case 3
                    ObjtxtData(SPMOrder).Width = 180 * PubDblAdjustFactor
                    If SPMOrder >= ObjIntMaxFld Then
                        ObjtxtData(SPMOrder).Visible = False
                    Else
                        ObjtxtData(SPMOrder).Text = PubStrTblArg001(SPMOrder)
                    End If
            End Select
        Next SPMOrder

    End Sub
#Region "frmSetSubTitle_Resize"
    Private Sub frmSetSubTitle_Resize _
        (ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Resize
        ' Keeps the form at its scaled fixed size whatever size is requested, ignoring errors from
        ' these assignments.
        On Error Resume Next
        Me.Height = PubDblAdjustFactor * ObjCnIntHeight
        Me.Width = PubDblAdjustFactor * ObjCnIntWidth
        On Error GoTo 0

    End Sub
#End Region
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdFkey12.Click
        ' Closing raises FormClosed, which saves the captions.
        Call Me.Close()
    End Sub
#Region "★フォーカス関連処理"
    Private Sub S_SelectAllEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtData01.Enter, txtData02.Enter, txtData03.Enter, txtData04.Enter, txtData05.Enter, _
    txtData06.Enter, txtData07.Enter, txtData08.Enter, txtData09.Enter, txtData10.Enter
        ''機能: テキスト全選択
        ''引数: sender・・・操作されたコントロール
        ''   　:e・・・イベントパラメータ
        Dim ObjTxtName As System.Windows.Forms.TextBox
        ObjTxtName = CType(sender, System.Windows.Forms.TextBox)
        ' Selecting all on entry lets typing replace the whole caption.
        ObjTxtName.SelectAll()      ''全選択
    End Sub
    Private Sub txtImeControl_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtData01.GotFocus, txtData02.GotFocus, txtData03.GotFocus, txtData04.GotFocus, txtData05.GotFocus, _
    txtData06.GotFocus, txtData07.GotFocus, txtData08.GotFocus, txtData09.GotFocus, txtData10.GotFocus
        ''機能: 項目のIMEを制御する
        ''引数: sender・・・操作されたコントロール
        ''   　:e・・・イベントパラメータ
        Dim ObjTxtName As System.Windows.Forms.TextBox
        Dim ControlName As String
        ObjTxtName = CType(sender, System.Windows.Forms.TextBox)
        ControlName = CType(sender, System.Windows.Forms.TextBox).Name

        ' The IME is switched off each time a caption box gains focus.
        ObjTxtName.ImeMode = System.Windows.Forms.ImeMode.Off  ''使用不可

    End Sub
    Private Sub S_EnterKeyToNextControl(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles txtData01.KeyPress, txtData02.KeyPress, txtData03.KeyPress, txtData04.KeyPress, txtData05.KeyPress _
    , txtData06.KeyPress, txtData07.KeyPress, txtData08.KeyPress, txtData09.KeyPress, txtData10.KeyPress
        ''機能: Enter=>TAB  (Enterでフォーカス移動)
        ''引数: sender・・・操作されたコントロール
        ''   　:e・・・イベントパラメータ      
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Moves forward through tab stops in TabIndex order and wraps after the last box;
            ' setting Handled keeps the Enter character out of the text box.
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
            e.Handled = True
        End If
    End Sub
    Private Sub S_CmdF10KeyRun()
        ''機能: F10キーが押されたときの動作

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ''機能: F10キーにタスク登録した。
        Select Case keyData
            ' Returning True marks F10 as handled, so neither default processing nor KeyDown sees
            ' it.
            Case Keys.F10
                Call S_CmdF10KeyRun()
                Return True  ''メッセージ処理済み)
        End Select
        ' All other keys go through normal processing, which lets F12 reach KeyDown.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
#End Region
End Class
