''' <summary>
''' Lets the user choose the default values used when new records are created, held in twelve combo
''' boxes and saved as a list of their selected indices in the application's ini file. Load fills
''' each combo's list, registers the combos in ObjCmbWork, and then calls P_FormSet to apply
''' built-in defaults followed by any saved indices. F10 (key or button) runs S_CmdF10KeyRun, which
''' checks the data, writes the indices through P_Update and closes. F12 closes without saving. The
''' order of ObjCmbWork is shared by saving and restoring, so position N in the stored list always
''' refers to the same combo.
''' </summary>
Public Class frmSetInitial

    ''' <summary>
    ''' Minimum size scaled by PubDblAdjustFactor at load; the Resize handler enforces it.
    ''' </summary>
    Private ObjIntMinWidth As Integer        '最小幅(親フォーム基準)
    Private ObjIntMinHeigt As Integer        '最小高さ(親フォーム基準)

    ''' <summary>
    ''' Fixed order of the twelve combos; saved and restored values are matched by position in this
    ''' array, so reordering it misreads existing ini values.
    ''' </summary>
    Private ObjCmbWork() As ComboBox     'コンボボックス

#Region " FormLoad 機能終了"
    Private Sub frmSetInitial_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Dim key As Short = e.KeyCode
        ' Dividing KeyData by &H10000 leaves only the modifier bits, so the value is nonzero
        ' whenever Shift, Ctrl or Alt is held, and the function keys below act only when pressed
        ' alone.
        Dim shift As Short = e.KeyData \ &H10000
        Dim ctrl As Short

        Const KEY_Control As Short = &H1

        '[Ctrl]:1  [Alt]:2  [Shift]:4
        If e.Modifiers = System.Windows.Forms.Keys.Control Then
            ctrl = 1
        Else
            ctrl = 0
        End If

        ' Ctrl combinations are ignored.
        If ctrl = KEY_Control Then

        Else
            If shift = 0 Then
                '単独ファンクションキー
                Select Case key

                    Case System.Windows.Forms.Keys.F10
                        If CmdFkey10.Enabled = True Then S_CmdF10KeyRun()

                    Case System.Windows.Forms.Keys.F12
                        '戻る
                        If CmdFkey12.Enabled = True Then
                            CmdFkey_Click(CmdFkey12, e)
                        End If

                End Select
            End If
        End If

    End Sub

    Private Sub frmSetInitial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Index As Integer

        Me.KeyPreview = True

        Me.Text = P_GetVersion(0) & " 新規作成時の初期値設定"

        ' For example, with a factor of 1.5 the minimum size is 1200 x 465.
        ObjIntMinWidth = 800 * PubDblAdjustFactor
        ObjIntMinHeigt = 310 * PubDblAdjustFactor

        Me.Width = ObjIntMinWidth
        Me.Height = ObjIntMinHeigt

        '***TOOLTIP処理　ここから
        ToolTip1.InitialDelay = 500   '500ミリ秒後にTOOLTIPを表示
        ToolTip1.ReshowDelay = 500
        ToolTip1.AutoPopDelay = 10000  '10秒間表示
        ToolTip1.ShowAlways = True

        CmdFkey10.Text = "F10:設定値記憶"
        ToolTip1.SetToolTip(CmdFkey10, "F10:設定値記憶　設定値記憶して前画面に戻ります。")
        CmdFkey12.Text = "F12:戻る"
        ToolTip1.SetToolTip(CmdFkey12, "F12:戻る　設定値を記憶せずに前画面に戻ります。")

        '***TOOLTIP処理　ここまで

        ReDim ObjCmbWork(11)
        ObjCmbWork(0) = CmbKbnTraide
        ObjCmbWork(1) = CmbKbnCustomer
        ObjCmbWork(2) = CmbE_MailKbn
        ObjCmbWork(3) = CmbE_MailCellKbn
        ObjCmbWork(4) = CmbAtenaKbn1
        ObjCmbWork(5) = CmbAtenaNenga
        ObjCmbWork(6) = CmbAtenaShochu
        ObjCmbWork(7) = CmbAtenaEvent
        ObjCmbWork(8) = CmbBillKubun
        ObjCmbWork(9) = CmbBillShimeDay
        ObjCmbWork(10) = CmbNyukinKbn
        ObjCmbWork(11) = CmbStaff

        'コントロールのタブ順序を整える
        For Index = 0 To UBound(ObjCmbWork)
            ' The tab order matches the array order, so Enter (see S_EnterKeyToNextControl) moves
            ' through the combos in the same order as the saved values.
            ObjCmbWork(Index).TabIndex = Index
        Next

        ' The second argument selects which list is loaded; the trailing comments name each list.
        P_SetComboBox_MF_COMMON(CmbKbnTraide, 15, 0, 0)             '15:取引区分

        P_SetComboBox_MF_COMMON(CmbKbnCustomer, 16, 0, 0)           '16:顧客区分

        P_SetComboBox_MF_COMMON(CmbE_MailKbn, 11, 0, 0)             '11:配信区分(B_Eは４桁)

        P_SetComboBox_MF_COMMON(CmbE_MailCellKbn, 11, 0, 0)         '11:配信区分(B_EC_Kbnは2桁)

        P_SetComboBox_MF_COMMON(CmbAtenaKbn1, 10, 0, 0)             '10:宛名出力区分(Atena_kbn1:一般区分)

        P_SetComboBox_MF_COMMON(CmbAtenaNenga, 10, 0, 0)            '10:宛名出力区分(atena_nenga_kbn年賀区分)

        P_SetComboBox_MF_COMMON(CmbAtenaShochu, 10, 0, 0)           '10:宛名出力区分(atena_shochu_kbn暑中区分)

        P_SetComboBox_MF_COMMON(CmbAtenaEvent, 10, 0, 0)            '10:宛名出力区分(atena_event_kbn　催事案内区分)

        S_SetComboBox_MfStaff_TblMfCarEtc(CmbStaff, 0, 3, 0)                     '担当者

        P_SetComboBox_MF_COMMON(CmbBillKubun, 12, 0, 0)             '12:請求区分

        S_SetComboBox_ConstBillShimeDay(CmbBillShimeDay)      '定数:MjConstant	請求締日

        S_SetComboBox_ConstNyukinOnlyKbn(CmbNyukinKbn)            '定数:入金制限区分

        '画面表示
        P_FormSet()
    End Sub

    '最小サイズ制限
    Private Sub frmSetInitial_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeigt Then
            Me.Height = ObjIntMinHeigt
        End If
    End Sub

#End Region

#Region " CONTROL ACTION "
    'コマンドボタン押下時処理
    Private Sub CmdFkey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFkey10.Click, CmdFkey12.Click

        ' Appending a space before trimming still tests for a blank caption; a blank or disabled
        ' F10 button is turned into an Esc keystroke instead of saving.
        If Trim(DirectCast(sender, Button).Text & Space(1)) = "" Or _
               DirectCast(sender, Button).Enabled = False Then
            If DirectCast(sender, Button).Name = CmdFkey10.Name Then
                SendKeys.Send("{ESC}") 'VBだとESC押すことと同じ
            End If
            Exit Sub
        End If

        Select Case DirectCast(sender, Button).Name
            Case CmdFkey10.Name
                S_CmdF10KeyRun()
            Case CmdFkey12.Name
                Me.Close()
        End Select
    End Sub

    Private Sub S_CmdF10KeyRun()

        ' The same guard protects every route into saving: the button, the KeyDown handler and
        ' ProcessCmdKey.
        If CmdFkey10.Enabled = False Or CmdFkey10.Visible = False Or Trim(CmdFkey10.Text & "") = "" Then Exit Sub
        '★データチェック
        If P_DataCheck() = False Then
            lblInfo.Text = "エラーがあります。"
            lblInfo.ForeColor = Color.Red
            Exit Sub
        Else
            lblInfo.Text = ""
        End If
        ' On a write failure the form stays open with its current selections, so the user can
        ' retry with F10 or leave with F12.
        If P_Update() = False Then
            lblInfo.Text = "更新エラーが発生しました。 再度更新要求するか中止終了して下さい。"
            lblInfo.ForeColor = Color.Red
            Exit Sub
        Else
            lblInfo.Text = ""
        End If
        ' The form closes only after both the check and the write have succeeded.
        S_MsgBox("設定値を記憶しました。", "I", 1)
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Only bare F10 matches; returning True consumes the key so no other handling runs for it.
        If keyData = Keys.F10 Then
            S_CmdF10KeyRun()
            Return (True)
        Else
            Return (MyBase.ProcessCmdKey(msg, keyData))
        End If
    End Function

    Private Sub S_EnterKeyToNextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles CmbKbnTraide.KeyPress, CmbKbnCustomer.KeyPress, CmbE_MailKbn.KeyPress, CmbE_MailCellKbn.KeyPress _
        , CmbAtenaKbn1.KeyPress, CmbAtenaNenga.KeyPress, CmbAtenaShochu.KeyPress, CmbAtenaEvent.KeyPress _
        , CmbStaff.KeyPress, CmbBillKubun.KeyPress, CmbBillShimeDay.KeyPress, CmbNyukinKbn.KeyPress

        ' Enter moves to the next control in tab order, wrapping after the last, and is marked
        ' handled so the combo does not process it.
        If e.KeyChar = Chr(13) Then
            Me.SelectNextControl(sender, True, True, True, True)
            e.Handled = True
        End If

    End Sub
    '<機能>　データチェック
    Private Function P_DataCheck() As Boolean
        '変数宣言
        Dim PwBlnRtn As Boolean = False             'サブ用戻り値

        ' No checks are made yet, so the result is always True.
        PwBlnRtn = True
        P_DataCheck = PwBlnRtn
    End Function

    Private Function P_FormSet() As Boolean
        Dim PwBlnRtn As Boolean = False
        Dim PwStrSearchSet() As String
        Dim PwStrComboSelectNo As String
        Dim Index As Integer

        '***** カレントのコンボボックスを取得
        '１．最初に初期範囲内のインデックス値をセットする
        CmbKbnTraide.SelectedIndex = 0
        CmbKbnCustomer.SelectedIndex = 0
        CmbE_MailKbn.SelectedIndex = 1
        CmbE_MailCellKbn.SelectedIndex = 1
        CmbAtenaKbn1.SelectedIndex = 0
        CmbAtenaNenga.SelectedIndex = 0
        CmbAtenaShochu.SelectedIndex = 0
        CmbAtenaEvent.SelectedIndex = 0
        CmbBillKubun.SelectedIndex = 0
        CmbBillShimeDay.SelectedIndex = 0
        CmbNyukinKbn.SelectedIndex = 0
        CmbStaff.SelectedIndex = 0

        '２．ワークファイル（INI)にセットされているインデックス値をセットする
        PwStrComboSelectNo = P_GetCTM00010InitialValue("CTM00010INITAIL", "frmSetInitail")

        ' The stored list is tab-separated, and its Nth field belongs to ObjCmbWork(N).
        If PwStrComboSelectNo <> "" Then
            PwStrSearchSet = PwStrComboSelectNo.Split(Chr(9))

            For Index = 0 To UBound(PwStrSearchSet)

                ' The trailing tab written by P_Update leaves an empty last field, which IsNumeric
                ' rejects. An index larger than the list is skipped and keeps its default. A saved
                ' -1 passes both tests and clears the selection.
                If IsNumeric(PwStrSearchSet(Index)) = True Then
                    ' For example, a field of "2" is applied only if that combo has at least three
                    ' items.
                    If ObjCmbWork(Index).Items.Count - 1 >= Int(PwStrSearchSet(Index)) Then
                        ObjCmbWork(Index).SelectedIndex = Int(PwStrSearchSet(Index))
                    End If
                End If

            Next
        End If

        PwBlnRtn = True
        P_FormSet = PwBlnRtn
    End Function


    'データ更新処理
    '<機能> 	　	Ini項目値の更新
    '<戻り値>	True:更新完了   False:更新未完了
    '<機能説明>	「ini.」ファイルを開き、内容を更新、または空き領域に設定追加する
    '			該当する項目名が存在する場合は、内容を書き換える
    '			存在しない場合は空き欄に書き込む
    Private Function P_Update() As Boolean
        Dim PwBlnRtn As Boolean = False
        Dim PwStrSetValue As String
        Dim Index As Integer

        PwStrSetValue = ""

        '*** セットする値を取得
        For Index = 0 To UBound(ObjCmbWork)
            ' For example, the result is "0" & Tab & "3" & Tab & … with one field per combo and a
            ' tab after each, including the last.
            PwStrSetValue = PwStrSetValue & CStr(ObjCmbWork(Index).SelectedIndex) & Chr(9)
        Next

        ' The section and key names must match those read in P_FormSet, or saved values will not
        ' be found.
        If P_IniWrite(PubStrCurrentPath & My.Application.Info.Title & ".ini", "CTM00010INITAIL", "frmSetInitail", PwStrSetValue) = False Then
            ' Leaving here returns the default False, which makes the caller show the update
            ' error.
            Exit Function
        End If

        PwBlnRtn = True

        P_Update = PwBlnRtn
        Exit Function

    End Function

#End Region

End Class   '初期データセット
