' Lays out and drives the function-key bar and search fields of a form that searches records and
' lists them in FpSpread1. Resize keeps the form above its minimum size, stretches the spread and
' places twelve equal-width buttons in a row. CmdFkey_Click routes each button, by the sender's
' Name, to search, copy, print, export, sort or close. Most of these talk to other forms through
' shared Pub* variables that are set before a modal dialog opens and read after it closes. The
' text and combo boxes share Enter, GotFocus, KeyPress and Leave handlers that select text, set
' the IME mode, move focus on Enter and normalise input, while the F10 key and the F10 button both
' pass through S_CmdF10KeyRun's guard.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every resize. All offsets are design pixels scaled by PubDblAdjustFactor and stored
    ''' in Integer, so under Option Strict Off each product is rounded when it is assigned.
    ''' </summary>
    Private Sub ComFrmDtOrderLine_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim LngAryWork(11) As Button

        ' LngGamenAdHig is the height that every function-key button receives.
        Dim LngGamenAdHig As Integer = 20 * PubDblAdjustFactor    '初期ホーム・前画面

        ' LngMergin_Top serves as the buttons' top offset and also as the horizontal gap between
        ' buttons and at both panel edges.
        Dim LngMergin_Top As Integer = 5 * PubDblAdjustFactor
        Dim LngPanel_Top As Integer = 33 * PubDblAdjustFactor

        Dim LngPanelLeft As Integer = 2 * PubDblAdjustFactor
        Dim LngPanelWid As Integer
        Dim LngPanelWidAdjust As Integer = 14 * PubDblAdjustFactor

        Dim LngPanel1Top As Integer = 80 * PubDblAdjustFactor

        'フォームの下限決め--------------------------------------------------------------------------------------------
        If Me.Width < ObjIntMinWidth Then Me.Width = ObjIntMinWidth
        ' Assigning Width or Height here raises Resize again. The nested call sees a size already
        ' at the minimum, so it passes these checks and lays the form out once more.
        If Me.Height < ObjIntMinHeigt Then Me.Height = ObjIntMinHeigt
        '-------------------------------------------------------------------------------------------------------------

        'スプレッドのサイズ変更(360度上下左右に引っ張って大きくする)==================================================
        FpSpread1.Height = Me.Height - 185 * PubDblAdjustFactor
        ' The spread keeps fixed margins of 185 and 30 scaled units, which leaves room below it
        ' for the key panel.
        FpSpread1.Width = Me.Width - 30 * PubDblAdjustFactor
        '===============================================================================================================

        '作成済み通常見積データショートカットキーラベルのサイズ変更----------------------------------------------------
        Panel1.Height = LngPanel_Top
        Panel1.Left = LngPanelLeft
        LngPanelWid = Me.Width - LngPanelWidAdjust
        Panel1.Width = LngPanelWid
        ' Panel1 sits a fixed 80 scaled units above the form's bottom edge, so it moves when the
        ' form is resized but keeps its height.
        Panel1.Top = Me.Height - LngPanel1Top
        '拡張版像ラベルのサイズ変更--------------------------------------------------------------------------------------
        Dim LngWorkHorizontal As Integer

        Dim i As Integer

        ' The buttons are gathered in display order so that the loop below can place each one
        ' relative to its left neighbour.
        LngAryWork(0) = CmdFkey1
        LngAryWork(1) = CmdFkey2
        LngAryWork(2) = CmdFkey3
        LngAryWork(3) = CmdFkey4
        LngAryWork(4) = CmdFkey5
        LngAryWork(5) = CmdFkey6
        LngAryWork(6) = CmdFkey7
        LngAryWork(7) = CmdFkey8
        LngAryWork(8) = CmdFkey9
        LngAryWork(9) = CmdFkey10
        LngAryWork(10) = CmdFkey11
        LngAryWork(11) = CmdFkey12
        ' Twelve buttons and thirteen gaps share the panel width, and Int drops the remainder.
        ' With factor 1 and a 1014-pixel form, the panel is 1000 wide and (1000 - 65) / 12 = 77.9
        ' becomes 77, so the buttons sit at Left 5, 87, 169 … 907 and the last one ends at 984.
        LngWorkHorizontal = Int((Panel1.Width - (LngMergin_Top * 13)) / 12)
        LngAryWork(0).Left = LngMergin_Top
        LngAryWork(0).Top = LngMergin_Top
        LngAryWork(0).Width = LngWorkHorizontal
        LngAryWork(0).Height = LngGamenAdHig
        LngAryWork(0).TabStop = False   'ラベルはフォーカス移動しないようにする

        ' The loop stops one short of the last index because it writes element i + 1. It copies
        ' Top, Width and Height from the previous button and sets Left one gap past that button's
        ' right edge.
        For i = 0 To (LngAryWork.Length - 2)
            LngAryWork(i + 1).Left = LngAryWork(i).Left + LngAryWork(i).Width + LngMergin_Top
            LngAryWork(i + 1).Top = LngAryWork(i).Top
            LngAryWork(i + 1).Width = LngAryWork(i).Width
            LngAryWork(i + 1).Height = LngAryWork(i).Height

        Next i

    End Sub

    '################################################################################
    '機能      : ヘルプボタン押下処理
    '返り値    : 無し
    '################################################################################
    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click

        ' Help opens only in mode 6 when PubIntJobModeHAN00010 is 1; in any other mode or job mode
        ' the click has no effect.
        Select Case ObjIntMode
            Case 6
                If PubIntJobModeHAN00010 = 1 Then   '1:事務所
                    S_OpenInterNetURL("cp8dbhelp0001-06b.html")
                End If
        End Select

    End Sub
    ''' <summary>
    ''' All twelve buttons share this handler, and the case is chosen by comparing the sender's Name
    ''' with each button's Name. Buttons without a case of their own (F2, F4, F6, F7, F11) fall to
    ''' Case Else and do nothing.
    ''' </summary>
    Private Sub CmdFkey_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFkey1.Click, _
                                                                       CmdFkey2.Click, _
                                                                       CmdFkey3.Click, _
                                                                       CmdFkey4.Click, _
                                                                       CmdFkey5.Click, _
                                                                       CmdFkey6.Click, _
                                                                       CmdFkey7.Click, _
                                                                       CmdFkey8.Click, _
                                                                       CmdFkey9.Click, _
                                                                       CmdFkey10.Click, _
                                                                       CmdFkey11.Click, _
                                                                       CmdFkey12.Click

        Dim strMsg As String
        '---<< Rev.20130306 >>---
        Dim ret As Integer
        '------------------------
        Select Case CType(sender, Button).Name

            ' The spread is cleared before validation, so a failed P_DataCheck leaves it empty.
            ' P_FormSet returns the number of rows it loaded; when that is zero, a red message
            ' appears in lblInfo and focus stays where it was.
            Case CmdFkey1.Name          '検　索   /実行
                Cursor.Current = Cursors.WaitCursor
                S_SpdInit()                          'スプレッドをクリア
                If Not P_DataCheck() Then Exit Sub   'データの正当性チェック
                If P_FormSet() = 0 Then
                    lblInfo.Text = "対象データは０件です。"
                    lblInfo.ForeColor = Color.Red
                Else
                    FpSpread1.Focus()                    'フォーカスをスプレッドに移す
                End If
                Cursor.Current = Cursors.Default

            Case CmdFkey3.Name          '赤　一覧　
                ' Appending a space before Trim lets a caption of any length be tested the same
                ' way, so F3 with no visible caption does nothing.
                If Trim(CmdFkey3.Text & Space(1)) = "" Then Exit Sub

                ' Only modes 24, 34, 3 and 5 build strMsg. Every other mode exits here, so the
                ' dialog below is always given a prepared message.
                Select Case ObjIntMode
                    Case 23, 33                           '"請求処理"
                        Exit Sub

                    Case 24                           '"受注処理"
                        strMsg = "既存データを参照して新規受注データを作成しますか？" & vbCrLf & vbCrLf
                        strMsg = strMsg & _
                                 "[コピー]：既存データを参照して新規に 受注 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[入　力]：既存データを参照せずに新規に 受注 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[選　択]：新規作成せずに 作成済の見積データを選択して受注データを作成します。"

                    Case 34
                        strMsg = "既存データを参照して新規売上データを作成しますか？" & vbCrLf & vbCrLf
                        strMsg = strMsg & _
                                 "[コピー]：既存データを参照して新規に 売上 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[入　力]：既存データを参照せずに新規に 売上 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[選　択]：新規作成せずに 作成済の受注データを選択して受注データを作成します。"


                    Case 3        '"見積依頼書発行"
                        strMsg = "既存データを参照して新規受注データを作成しますか？" & vbCrLf & vbCrLf
                        strMsg = strMsg & _
                                 "[コピー]：既存データを参照して新規に 受注 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[入　力]：既存データを参照せずに新規に 受注 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[選　択]：新規作成せずに 作成済の見積データを選択して受注データを作成します。"

                    Case Is = 5        '"見積依頼書発行"
                        strMsg = "既存データを参照して新規売上データを作成しますか？" & vbCrLf & vbCrLf
                        strMsg = strMsg & _
                                 "[コピー]：既存データを参照して新規に 売上 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[入　力]：既存データを参照せずに新規に 売上 データ作成します。" & vbCrLf & vbCrLf & _
                                 "[選　択]：新規作成せずに 作成済の受注データを選択して受注データを作成します。"


                    Case Else
                        Exit Sub
                End Select

                ' The three captions become the dialog's buttons; the Case labels below read the
                ' results 1, 2 and 3 as copy, input and select.
                ret = P_MsgYorN_ARG(strMsg, "コピー", "入　力", "選　択", 3, 1)
                Select Case ret
                    Case 1, 2   'Yes(コピー), No(入力)
                        '---<< Rev.20130306 >>---------------------------------------
                        '見積、受注、売上により処理モードを変更
                        If ObjIntMode = 3 Then
                            ' Mode 3 stores "10" and every other mode that reaches this point
                            ' stores "11". The same value is also copied into PubStrSelectIndex2.
                            PubStrCtrl001 = "10"
                        Else
                            PubStrCtrl001 = "11"
                        End If
                        PubStrSelectIndex2 = PubStrCtrl001
                        ' Copy calls this form's Load handler directly to restart it with the new
                        ' setting, while input closes the form. Select (3) leaves the form
                        ' unchanged.
                        If ret = 1 Then
                            ComFrmDtOrderLine_Load(sender, e)
                            Exit Sub
                        Else
                            Me.Close()
                        End If
                    Case 3  'No(選択)

                End Select

            Case CmdFkey5.Name          '黄　印刷
                ' Printing requires at least one listed row.
                If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub      '2014.10.16 追加
                ' The listed modes print with their own mode value. The paired modes print two
                ' documents in turn; for example, 105 or 115 prints as 102 and then as 104.
                Select Case ObjIntMode
                    Case 101, 102, 103, 104, 121, 122, 124, 111, 112, 113, 114, 131, 132, 134 '種別見積計上/受注/売上
                        S_PrintingBillZuiji(ObjIntMode, ObjintDateMode, ObjintModeAtena)
                    Case 105, 115   '差分計上
                        S_PrintingBillZuiji(102, ObjintDateMode, ObjintModeAtena)
                        S_PrintingBillZuiji(104, ObjintDateMode, ObjintModeAtena)
                    Case 125, 135   '2011/11/10 売上を二回印字するように修正
                        S_PrintingBillZuiji(122, ObjintDateMode, ObjintModeAtena)
                        S_PrintingBillZuiji(124, ObjintDateMode, ObjintModeAtena)
                    Case 106, 116   '追加ORDER/追加売上
                        S_PrintingBillZuiji(103, ObjintDateMode, ObjintModeAtena)
                        S_PrintingBillZuiji(104, ObjintDateMode, ObjintModeAtena)
                    Case 401, 411
                        S_DeletePrintedSeikyuDay()
                    ' Any other mode treats F5 as choosing the active row and exits without
                    ' reloading the list.
                    Case Else   '左記以外の帳票を計上した場合
                        If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                            S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)          'データの選択処理
                        End If
                        Exit Sub
                End Select
                ' After printing, the list is cleared and reloaded, and focus moves to the spread
                ' only if rows came back.
                Cursor.Current = Cursors.WaitCursor
                S_SpdInit()                          'スプレッドをクリア
                If P_FormSet() <> 0 Then
                    FpSpread1.Focus()                    'フォーカスをスプレッドに移す
                End If

                Cursor.Current = Cursors.Default

            Case CmdFkey8.Name          '茶　その他
                ' Export also requires listed rows.
                If Me.FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub      '2014.10.16 追加
                '2002/9/13 出力データ作成
                PubStrCtrl001 = ""
                ' PubStrCtrl001 is cleared and PubIntCtrl001 is set to 4 before the modal
                ' ComFrmEtcSelect opens. The user's choice is read back from PubStrCtrl001
                ' afterwards and compared with numbers under Option Strict Off.
                PubIntCtrl001 = 4
                ComFrmEtcSelect.ShowInTaskbar = False
                ComFrmEtcSelect.ShowDialog()

                Select Case PubStrCtrl001
                    Case 1       'CSV
                        ' CSV output falls back to the C:\ root when PubStrCtrl002 holds no
                        ' folder, and it stops here if P_PutTextData returns False.
                        If PubStrCtrl002 = "" Then
                            PubStrCtrl002 = "C:\"
                        End If

                        If Not P_PutTextData(PubStrCtrl002) Then Exit Sub

                    Case 2, 3, 4   '2002/09/13   Ａ表問合せ発行 , 2002/12/16
                        ' Choice 4 builds its temporary data with P_MakeTmpDtOrderLineC, while
                        ' choices 2 and 3 use P_MakeTmpDtOrderLine, each receiving the choice as a
                        ' number. A result of zero or less means there is nothing to show.
                        Select Case PubStrCtrl001

                            Case 4 : ret = P_MakeTmpDtOrderLineC(Int(PubStrCtrl001))

                            Case Else : ret = P_MakeTmpDtOrderLine(Int(PubStrCtrl001)) 'Ａ表問合せ発行

                        End Select

                        If ret <= 0 Then
                            ComMjMsgBox.S_MsgBox("出力対象データは０件です。", "I", 1)
                            Exit Sub
                        End If

                        ' Each choice has its own report form, which is shown modally and kept out
                        ' of the taskbar.
                        Select Case PubStrCtrl001
                            Case 2 : ComRptDtOrderLineForm.ShowInTaskbar = False : ComRptDtOrderLineForm.ShowDialog()
                            Case 3 : ComRptDtOrderLineBForm.ShowInTaskbar = False : ComRptDtOrderLineBForm.ShowDialog()
                            Case 4 : ComRptDtOrderLineCForm.ShowInTaskbar = False : ComRptDtOrderLineCForm.ShowDialog()

                        End Select

                    Case Else : Exit Sub  'キー割り当てと印刷データ作成を同一フォームで行っている。
                End Select

            Case CmdFkey9.Name          '白　並替え
                '画面起動
                PubIntCtrl001 = 1000 + ObjIntMode
                ' Sort reuses ComFrmEtcSelect and passes it 1000 plus the mode, the current
                ' date-range mode, the path to FormSize.ini, a name built from the application
                ' title twice plus this form's Name, and a key such as "INIDATESTA-24". For mode
                ' 24, PubIntCtrl001 then holds 1024.
                PubIntCtrl002 = ObjIntNowStaDayMode
                PubStrCtrl001 = PubStrCurrentPath & "FormSize.ini"
                PubStrCtrl002 = My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name
                PubStrCtrl003 = "INIDATESTA" & "-" & CStr(ObjIntMode)
                ComFrmEtcSelect.ShowDialog()
            Case CmdFkey10.Name
                ' S_CmdF10KeyRun repeats the Enabled test and also checks that the button is
                ' visible and has a caption.
                If CmdFkey10.Enabled = True Then S_CmdF10KeyRun()
            Case CmdFkey12.Name         '緑　を閉じる
                Me.Close()
                Exit Sub
            Case Else
                '処理なし
        End Select

    End Sub
    ''' <summary>
    ''' Entering any of these boxes selects all of its text, so typing replaces the old value.
    ''' </summary>
    Private Sub S_SelectAllEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
          Handles _
            txtDateSta1.Enter, _
            txtDateEnd1.Enter, _
            txtSelIndex.Enter, _
            txtNumPlateR.Enter, _
            txtNumPlate4N.Enter, _
            txtSelStringName.Enter, _
            txtSelString1.Enter, _
            txtSelString2.Enter, _
            txtSelString4.Enter, _
            txtSelCustCd.Enter

        '機能      : SelectAllEnter


        Dim txtSelAllEnter As TextBox

        txtSelAllEnter = CType(sender, TextBox)

        txtSelAllEnter.SelectAll()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////
    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtDateSta1.KeyPress, _
            txtDateEnd1.KeyPress, _
            txtSelIndex.KeyPress, _
            txtNumPlateR.KeyPress, _
            txtNumPlate4N.KeyPress, _
            txtSelStringName.KeyPress, _
            txtSelString1.KeyPress, _
            txtSelString2.KeyPress, _
            txtSelString4.KeyPress, _
            txtSelCustCd.KeyPress, _
            CmbSelDateType.KeyPress, _
            CmbSelTxtFld.KeyPress


        'Enter key
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Enter moves focus forward in tab order. It skips controls without TabStop, descends
            ' into containers and wraps past the last control, and marking the key as handled
            ' stops the control from acting on it.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            e.Handled = True
        End If


    End Sub

    Private Sub txtImeControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtDateSta1.GotFocus, _
            txtDateEnd1.GotFocus, _
            txtSelIndex.GotFocus, _
            txtNumPlateR.GotFocus, _
            txtNumPlate4N.GotFocus, _
            txtSelStringName.GotFocus, _
            txtSelString1.GotFocus, _
            txtSelString2.GotFocus, _
            txtSelString4.GotFocus, _
            txtSelCustCd.GotFocus, _
            CmbSelDateType.GotFocus, _
            CmbSelTxtFld.GotFocus


        Dim cmb As ComboBox
        Dim txt As TextBox

        Dim typeName As String

        ' The branch is chosen by the exact runtime type name, so a control of a class derived
        ' from TextBox or ComboBox matches neither branch and keeps its current IME mode.
        typeName = sender.GetType().Name

        If typeName = "ComboBox" Then
            cmb = CType(sender, ComboBox)
            Select Case CType(sender, ComboBox).Name
                Case CmbSelDateType.Name
                    ' Disable prevents the input method from being switched on, Off starts it off
                    ' but lets the user turn it on, and Hiragana starts it in hiragana input.
                    cmb.ImeMode = Windows.Forms.ImeMode.Disable
                Case CmbSelTxtFld.Name
                    cmb.ImeMode = Windows.Forms.ImeMode.Off
                Case Else
                    '処理なし
            End Select
        ElseIf typeName = "TextBox" Then
            txt = CType(sender, TextBox)

            Select Case CType(sender, TextBox).Name
                Case txtDateSta1.Name, _
                      txtDateEnd1.Name, _
                      txtSelIndex.Name, _
                      txtNumPlate4N.Name, _
                      txtSelCustCd.Name
                    ' Dates, index, plate digits and customer code are limited to direct input.
                    txt.ImeMode = Windows.Forms.ImeMode.Disable

                Case txtSelString1.Name
                    txt.ImeMode = Windows.Forms.ImeMode.Off

                Case txtSelString2.Name, _
                     txtSelStringName.Name, _
                     txtSelString4.Name, _
                     txtNumPlateR.Name

                    ' These name-like fields open with hiragana input.
                    txt.ImeMode = Windows.Forms.ImeMode.Hiragana

            End Select
        Else
            '処理なし
        End If
    End Sub

    Private Sub Control_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles txtDateSta1.Leave, _
            txtDateEnd1.Leave, _
            txtSelIndex.Leave, _
            txtNumPlateR.Leave, _
            txtNumPlate4N.Leave, _
            txtSelStringName.Leave, _
            txtSelString1.Leave, _
            txtSelString2.Leave, _
            txtSelString4.Leave, _
            txtSelCustCd.Leave, _
            CmbSelDateType.Leave, _
            CmbSelTxtFld.Leave

        Dim cmb As ComboBox
        Dim txt As TextBox
        Dim typeName As String

        typeName = sender.GetType().Name

        If typeName = "ComboBox" Then
            ' The combo-box branch changes nothing, so only text boxes are normalised on leaving.
            cmb = CType(sender, ComboBox)
            Select Case CType(sender, ComboBox).Name
                '処理なし
                Case CmbSelDateType.Name
                Case Else
            End Select
        ElseIf typeName = "TextBox" Then
            txt = CType(sender, TextBox)
            Select Case CType(sender, TextBox).Name
                Case txtDateSta1.Name, txtDateEnd1.Name
                    ' Each time focus leaves a date box, its text is rewritten through
                    ' P_DateFormat2 with option 0, whatever was typed.
                    txt.Text = P_DateFormat2(txt.Text, 0)
                Case txtSelIndex.Name, txtSelCustCd.Name
                    ' Index and customer code must be numeric. Any text that IsNumeric rejects
                    ' after trimming is cleared.
                    If Not IsNumeric(Trim(txt.Text + Space(1))) Then
                        txt.Text = ""
                    End If

                Case txtSelString1.Name

                Case txtSelString2.Name, txtSelStringName.Name, txtSelString4.Name

                Case Else
                    '処理なし
            End Select
        Else
            '処理なし
        End If

    End Sub
    ''' <summary>
    ''' Column 0 holds the select buttons. A click there passes its row to S_Selected, the same
    ''' routine F5 uses for modes that are not listed.
    ''' </summary>
    Private Sub FpSpread1_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles FpSpread1.ButtonClicked
        If e.Column = 0 Then '「選択」列
            If e.Row >= 0 Then
                S_Selected(e.Row)          'データの選択処理
            End If
        End If
    End Sub

    Private Sub FpSpread1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FpSpread1.GotFocus
        ' An empty list cannot be worked in, so focus is sent back to the start-date box. On Error
        ' Resume Next keeps a failing Focus call from raising an error.
        If FpSpread1.ActiveSheet.RowCount <= 0 Then

            On Error Resume Next
            txtDateSta1.Focus()
            On Error GoTo 0

        End If
    End Sub

    ''' <summary>
    ''' The F10 button and the F10 key both arrive here. The guard requires the button to be
    ''' enabled, visible and captioned, so disabling, hiding or blanking the button also disables
    ''' the key, and Or evaluates all three tests without stopping early.
    ''' </summary>
    Private Sub S_CmdF10KeyRun()
        '2008/01/29 
        ' F10ボタン実行（登録・更新）

        '「F10」が非表示なら実行しない。
        '「F10」が使用不可なら実行しない。
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False _
            Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub

        '処理省略

    End Sub

    ''' <summary>
    ''' This runs before the focused control receives the key. Plain F10 is consumed by returning
    ''' True, which also stops Windows from using F10 to activate a menu; F10 with a modifier gives
    ''' a different keyData and, like every other key, goes to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, _
                                        ByVal keyData As System.Windows.Forms.Keys) As Boolean
        'マスターメンテキー(F10)	10	010	「更新」


        Select Case keyData
            Case Keys.F10
                S_CmdF10KeyRun()
                Return True

            Case Else
        End Select

        ProcessCmdKey = MyBase.ProcessCmdKey(msg, keyData)

    End Function

End Class
