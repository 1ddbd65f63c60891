' Lets the user pick one print form type from a list and then opens ComFrmSetPrintImg3 for it. On
' load, PubIntProductOfKind selects a pair of comma-separated name and code constants. When its
' value is 4, PubStrCtrl001 also takes part in the choice. The pair is split into two
' index-aligned arrays that fill ListBox1. Btn5, a bare F5 press and a double-click all follow one
' path: the selected item's text goes to P_GetCodeFrmComboBox9, and a nonzero result is passed on
' in PubStrCtrl003 before the dialog opens. Btn12 and a bare F12 press close the form.
Option Strict Off
Option Explicit On

Public Class Comfrm_SetPrintImgPre

    '項目定義
    Private Const ObjCnNameHHK As String = "見積書(随時),請求書(随時),納品書(随時),見積書(一括),請求書(一括),納品書(一括),複写用紙見積書(随時),複写用紙請求書(随時),複写用紙納品書(随時),複写用紙 見積書(一括請求),複写用紙 請求書(一括請求),複写用紙 納品書(一括請求)"
    ''' <summary>
    ''' Each code pairs with the name at the same position in the list above, so the two lists must
    ''' keep the same count and order; every name/code pair below follows the same rule.
    ''' </summary>
    Private Const ObjCnIDHHK As String = "101,102,104,201,202,204,121,122,124,221,222,224"
    'ADDstart 20130619 間接材取込
    Private Const ObjCnNameCP8DB As String = "見積書(一括),請求書(一括),納品書(一括),複写用紙 見積書(一括請求),複写用紙 請求書(一括請求),複写用紙 納品書(一括請求)"
    Private Const ObjCnIDCP8DB As String = "201,202,204,221,222,224"
    'ADDend 20130619

    'ADDstart 20141127
    Private Const ObjCnNameCP8DBs As String = "見積書整備,請求書整備,納品書整備"
    Private Const ObjCnIDCP8DBs As String = "12,22,32"
    Private Const ObjCnNameCP8DBi As String = "見積書一般,請求書一般,納品書一般"
    Private Const ObjCnIDCP8DBi As String = "11,21,31"
    Private Const ObjCnNameCP8DBic As String = "見積書一般車付,請求書一般車付,納品書一般車付"
    Private Const ObjCnIDCP8DBic As String = "13,23,33"
    'ADDend 20141127

    Private ObjStrNm() As String
    ''' <summary>
    ''' Filled in Load, where index i holds the code for ObjStrNm(i).
    ''' </summary>
    Private OjbStrCd() As String

    Private Sub Comfrm_SetPrintImgPre_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Me.Dispose()

    End Sub

    Private Sub Comfrm_SetPrintImgPre_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        '-----------------------------------------------------------
        'KeyDownイベント
        '-----------------------------------------------------------
        Dim intKeyCode As Short
        Dim intShift As Short
        Dim intCtrlMask As Short

        intKeyCode = e.KeyCode
        ' Keys stores modifier flags above the low 16 bits, so this quotient is nonzero whenever
        ' Shift, Ctrl or Alt is held; for Shift+F5, KeyData is &H10074, the quotient is 1, and F5
        ' is ignored.
        intCtrlMask = e.KeyData \ &H10000 '備考③　コントロールキーはビット単位

        If e.Modifiers = Keys.Control Then
            intShift = 1
        Else
            intShift = 0
        End If

        '単独キー(Fｎ)処理
        If intShift = 0 And intCtrlMask = 0 Then
            ' Only F5 and F12 do anything here; a plain F10 never arrives because ProcessCmdKey
            ' consumes it first.
            Select Case intKeyCode
                Case Keys.F1    'F1
                Case Keys.F2    'F2
                Case Keys.F3    'F3
                Case Keys.F4    'F4
                Case Keys.F5    'F5
                    ' Passing the button itself as sender lets Button_Click's name-based dispatch
                    ' treat the key press as a click.
                    Call Button_Click(Btn5, e) '備考⑨　コマンドボタンの処理をコーディングしたいときは
                Case Keys.F6    'F6
                Case Keys.F7    'F7
                Case Keys.F8    'F8
                Case Keys.F9    'F9
                Case Keys.F10   'F10

                Case Keys.F11   'F11
                Case Keys.F12   'F12
                    Call Button_Click(Btn12, e) '備考⑨　コマンドボタンの処理をコーディングしたいときは
            End Select
        End If

    End Sub

    Private Sub Comfrm_SetPrintImgPre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Flg As Integer
        'バージョン情報セット
        Me.Text = MjComFileCtrl.P_GetVersion(0)
        'サーバー選択状態
        Select Case PubIntProductOfKind
            Case 2
                Me.Text = Me.Text & Space(1) & "HHK"    '標準(HHK)
            Case 4
                Me.Text = Me.Text & Space(1) & "CP8DB"  '(CP8DB)
        End Select

        ' Lets the form's KeyDown see function keys while ListBox1 has focus.
        Me.KeyPreview = True

        ' For value 4, PubStrCtrl001 values "2", "3" and "4" each pick a three-entry set, and any
        ' other value, blank included, picks the six-entry set.
        Select Case PubIntProductOfKind
            Case 2
                ObjStrNm = (ObjCnNameHHK).Split(",")
                OjbStrCd = (ObjCnIDHHK).Split(",")

            Case 4
                Select Case Trim(PubStrCtrl001 & "")
                    Case "2"
                        ObjStrNm = (ObjCnNameCP8DBs).Split(",")
                        OjbStrCd = (ObjCnIDCP8DBs).Split(",")

                    Case "3"
                        ObjStrNm = (ObjCnNameCP8DBi).Split(",")
                        OjbStrCd = (ObjCnIDCP8DBi).Split(",")

                    Case "4"
                        ObjStrNm = (ObjCnNameCP8DBic).Split(",")
                        OjbStrCd = (ObjCnIDCP8DBic).Split(",")

                    Case Else
                        ObjStrNm = (ObjCnNameCP8DB).Split(",")
                        OjbStrCd = (ObjCnIDCP8DB).Split(",")
                End Select

        End Select

        With ListBox1
            .Items.Clear()

            For Flg = 0 To UBound(ObjStrNm)
                ' Each item's text is the name, then 100 spaces, then nine zeros, then the code,
                ' so the first entry for value 2 ends in "000000000101".
                .Items.Add(ObjStrNm(Flg) & Space(100) & "000000000" & OjbStrCd(Flg))
            Next Flg

            .TabIndex = 0
            ' Selecting index 0 gives ListBox1.Text a value, so pressing F5 right after opening
            ' acts on the first entry.
            .SelectedIndex = 0
            .Focus()

        End With

    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn5.Click, Btn12.Click
        '-----------------------------------------------------------
        'クリックイベント
        '-----------------------------------------------------------
        Dim strObjName As String
        Dim Flg As Long

        ' Both key handlers and the double-click handler pass Btn5 or Btn12, which satisfies this
        ' cast.
        strObjName = CType(sender, Button).Name '備考⑥　クリックイベントは１つにしておいて内部で判断

        Select Case strObjName
            Case Btn5.Name
                Flg = P_GetCodeFrmComboBox9(ListBox1.Text)
                ' A zero result leaves PubStrCtrl003 unchanged and opens nothing.
                If Flg <> 0 Then
                    PubStrCtrl003 = Flg.ToString
                    ComFrmSetPrintImg3.ShowInTaskbar = False
                    ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
                    ' The dialog is modal, so this form waits until it closes.
                    ComFrmSetPrintImg3.ShowDialog()
                End If

            Case Btn12.Name
                Me.Close()
        End Select

    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Call Button_Click(Btn5, e)
    End Sub

    ''' <summary>
    ''' The body is empty, so a plain F10 press is swallowed with no action.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '-----------------------------------------------------------
        'F10を押されたときに動作が必要な場合、ここにコーディング
        '-----------------------------------------------------------
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Matches only F10 with no modifiers; returning True marks the key as handled, so KeyDown
        ' does not receive it.
        If keyData = Keys.F10 Then
            Call S_CmdF10KeyRun()

            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
