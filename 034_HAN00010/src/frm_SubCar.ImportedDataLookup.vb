' Loads, checks and edits the vehicle details on the customer-car sub-form, with string
' comparisons made case-insensitive by Option Compare Text. P_GetCustomerCar splits a
' tab-separated customer-car record from MjComTranslator into the form's fields and may then set
' the customer on frm_Main. S_SetInitializeShakenYukoKigenNew picks an inspection-period radio
' button from the labels that record fills. The car-name and car-model lookup dialogs share state
' through globals: PubIntControl2 selects the dialog, and the dialog hands its choice back in
' PubStrSelectIndex1/2. S_GetKatashikiData offers to fill blank name, model and type fields from a
' designation and classification number lookup.
Option Compare Text

Partial Class frm_SubCar
    Inherits System.Windows.Forms.Form

#Region "取込済データ検索用"

#End Region

    ''' <summary>
    ''' Returns True only when the new inspection expiry text is non-blank and
    ''' P_GetLimitDateCheck(1, 0, ...) accepts it. Otherwise it shows one message box and keeps the
    ''' False set on the first line. A rejected date turns the box red; a blank one does not.
    ''' </summary>
    Private Function P_DataCheckShakenYukoKigenNew() As Boolean

        P_DataCheckShakenYukoKigenNew = False

        '   ERRORエリア初期化
        Dim strDataCheckError As String = ""
        Dim strMessageDisplay As String = ""

        With txtShakenYukoKigenNew
            ' The trimmed text is written back, so later readers of the field get it without
            ' padding, and the colour is reset before each check.
            .Text = Trim(.Text)
            .BackColor = Color.White
            Dim strMsg As String
            strMsg = ""
            ' Appending a space before Trim makes a Nothing text compare equal to "", so null and
            ' blank both take the Else branch.
            If Trim(.Text & Space(1)) <> "" Then                    '必須入力チェック
                ' strMsg is added to the message under the fixed error line, so any text the check
                ' leaves in it becomes the detail shown to the user.
                If ComMjRegistEtc.P_GetLimitDateCheck(1, 0, .Text & "", strMsg) = False Then
                    .BackColor = Color.Red
                    ' Focus moves to the field only while the manual-entry option is checked.
                    If Rbtnentry.Checked = True Then
                        .Focus()
                    End If
                    strMessageDisplay = strMessageDisplay & "新車検満了日に誤りがあります。" & vbCrLf & strMsg & vbCrLf
                End If
            Else
                strMessageDisplay = strMessageDisplay & "新車検満了日に誤りがあります。" & vbCrLf & vbCrLf
                If Rbtnentry.Checked = True Then
                    .Focus()
                End If
            End If

        End With


        ' Any accumulated message means failure: the box is shown and the function returns the
        ' False set at the top.
        If strMessageDisplay <> "" Then
            ComMjMsgBox.S_MsgBox(strMessageDisplay, "S", 1)

        Else
            If strDataCheckError <> "" Then
            End If

            P_DataCheckShakenYukoKigenNew = True
        End If

    End Function

    '****************************************************************************************
    '   機能：テキストボックスのマウスアップイヴェント
    '****************************************************************************************
    Private Sub TextBox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
                txtCarShamei.MouseUp, _
                txtCarShashu.MouseUp


        ' Reset first, so left, right and side-button clicks leave the code at 0 and open nothing.
        PubIntControl2 = 0                                                  '       0:初期化

        Select Case e.Button

            Case MouseButtons.Left

            Case MouseButtons.Right

            Case MouseButtons.Middle
                ' The sender is matched by control name. Only a middle click on the car name box
                ' (2) or the car model box (3) sets a dialog code.
                Select Case (CType(sender, TextBox)).Name

                    Case txtCarShamei.Name
                        PubIntControl2 = 2

                    Case txtCarShashu.Name
                        PubIntControl2 = 3

                End Select

            Case MouseButtons.XButton1

            Case MouseButtons.XButton2

        End Select

        If PubIntControl2 <> 0 Then
            S_SetFromNrkHojo()
        End If



    End Sub

    '****************************************************************************************
    '   返送値： なし
    '   機能：フォーカスが当たっているコントロールに応じて補助入力を表示
    '****************************************************************************************
    Private Sub S_SetFromNrkHojoPre()
        ' Does the same routing as the mouse handler, but from whichever control has focus.
        ' txtSobihin maps to code 1.
        PubIntControl2 = 0                                                  '       0:初期化

        Select Case ActiveControl.Name

            Case "txtSobihin"
                PubIntControl2 = 1

            Case "txtCarShamei"
                PubIntControl2 = 2

            Case "txtCarShashu"
                PubIntControl2 = 3

        End Select

        If PubIntControl2 <> 0 Then
            S_SetFromNrkHojo()
        End If

    End Sub

    '****************************************************************************************
    '   返送値： なし
    '   機能：各種補助入力振分処理
    '****************************************************************************************
    Private Sub S_SetFromNrkHojo()

        ' The global argument is cleared so the dialog gets no starting value.
        PubStrArg0 = ""
        '   初期値は渡さない

        Select Case PubIntControl2
            Case 2                                                                      '       2:備品保守車名
                ' A disabled field is never overwritten by a lookup.
                If txtCarShamei.Enabled = False Then Exit Sub
                ' Tells the shared dialog to search by name rather than by code.
                PubIntCtrl001 = 1                                                           '       0:コード検索 1:名称検索
                PubStrSelectIndex1 = ""
                With ComFrmShameiLine
                    .ShowInTaskbar = False
                    ' ShowDialog blocks until the lookup closes. The dummy dialog and Me.Activate
                    ' then return focus to this form before the result is read.
                    .ShowDialog()
                    ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                    ' An empty selection is treated as cancel, and the current text is kept.
                    If Trim(PubStrSelectIndex1 & Space(1)) <> "" Then
                        txtCarShamei.Text = PubStrSelectIndex1
                    End If
                End With

            Case 3
                ' Both boxes must be enabled, because a model choice also rewrites the car name.
                If txtCarShamei.Enabled = False Then Exit Sub
                If txtCarShashu.Enabled = False Then Exit Sub
                PubIntCtrl001 = 1
                ' The current car name is handed to the model dialog through PubStrCtrl003.
                PubStrCtrl003 = Trim(txtCarShamei.Text & Space(1))
                PubStrSelectIndex1 = ""
                PubStrSelectIndex2 = ""
                With ComFrmShashuLine
                    .ShowInTaskbar = False
                    .ShowDialog()
                    ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                    ' A chosen model overwrites both boxes, with the name taken from
                    ' PubStrSelectIndex1. Picking only a name in this dialog changes nothing.
                    If Trim(PubStrSelectIndex2 & Space(1)) <> "" Then
                        txtCarShamei.Text = PubStrSelectIndex1
                        txtCarShashu.Text = PubStrSelectIndex2
                    End If
                End With
        End Select

    End Sub


    '   機能：コントロール使用可能状態の切り替え（車名・車種を除く）
    '   備考：顧客車両が要選択の場合
    Private Sub S_SetEnabled(ByVal InBlnEnabled As Boolean)

        ' The vehicle fields, mileage and the F5/F7 buttons follow the argument together.
        CmdGetShadaiHead.Enabled = InBlnEnabled                         '車台番号から諸元読込
        ' The spec-read button is hidden whatever the argument is. Passing True re-enables it but
        ' does not show it.
        CmdGetShadaiHead.Visible = False                                '車台番号から諸元読込

        CmdFkey5.Enabled = InBlnEnabled
        CmdFkey7.Enabled = InBlnEnabled
        txtCarShamei.Enabled = InBlnEnabled
        txtCarShashu.Enabled = InBlnEnabled
        txtKatashiki.Enabled = InBlnEnabled
        CmbRikuunKyoku.Enabled = InBlnEnabled
        txtNumber1.Enabled = InBlnEnabled
        txtNumberKigo.Enabled = InBlnEnabled
        txtNumber2.Enabled = InBlnEnabled
        txtShadaiBango.Enabled = InBlnEnabled
        txtSokoKyori.Enabled = InBlnEnabled
        txtKatashikiNo.Enabled = InBlnEnabled
        txtRuibetsuNo.Enabled = InBlnEnabled
        txtDateToroku.Enabled = InBlnEnabled
        txtGendokiKatashiki.Enabled = InBlnEnabled
        txtShakenYukoKigen.Enabled = InBlnEnabled

        CmbShonenGengo.Enabled = InBlnEnabled
        txtShonenNen.Enabled = InBlnEnabled
        CmbShonenTuki.Enabled = InBlnEnabled
    End Sub

    '****************************************************************************************
    '   返送値： なし
    '   機能：  顧客車両選択後のコントロール使用不可設定
    '****************************************************************************************
    Private Sub S_SetEnabledAfterSelectedCustomerCar()

        ' Locks the identifying vehicle fields once a customer car is chosen. Unlike S_SetEnabled,
        ' it leaves mileage and the F5/F7 buttons as they are, so mileage stays editable.
        CmdGetShadaiHead.Enabled = False
        txtCarShamei.Enabled = False
        txtCarShashu.Enabled = False
        txtKatashiki.Enabled = False
        CmbRikuunKyoku.Enabled = False
        txtNumber1.Enabled = False
        txtNumberKigo.Enabled = False
        txtNumber2.Enabled = False
        txtShadaiBango.Enabled = False
        txtKatashikiNo.Enabled = False
        txtRuibetsuNo.Enabled = False
        txtDateToroku.Enabled = False
        txtGendokiKatashiki.Enabled = False
        txtShakenYukoKigen.Enabled = False

        CmbShonenGengo.Enabled = False
        txtShonenNen.Enabled = False
        CmbShonenTuki.Enabled = False

    End Sub

    ''' <summary>
    ''' 型式情報検索処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_GetKatashikiData()

        ' Both numbers must be numeric and non-zero after Int. For example, "0.4" gives 0, so no
        ' search runs.
        If IsNumeric(txtKatashikiNo.Text) = True And IsNumeric(txtRuibetsuNo.Text) = True Then   '型式が数値の場合のみ検索する
            If Int(txtKatashikiNo.Text) <> 0 And Int(txtRuibetsuNo.Text) <> 0 Then
                ' Runs the lookup only when all four target fields are blank, so typed values are
                ' never replaced.
                If Trim(txtCarShamei.Text & Space(1)) = "" And Trim(txtCarShashu.Text & Space(1)) = "" _
                    And Trim(txtKatashiki.Text & Space(1)) = "" And Trim(txtGendokiKatashiki.Text & Space(1)) = "" Then
                    Dim vntKatashikiData() As String
                    Dim strKatashikiData As String = MjComTranslator.P_GetTransTblMfFrmKatashikiRubetsuCode(txtKatashikiNo.Text, txtRuibetsuNo.Text)
                    If strKatashikiData <> "" Then
                        vntKatashikiData = strKatashikiData.Split(CChar(vbTab))
                        ' The record must have at least 42 tab-separated fields (indices 0 to 41).
                        ' Only fields 1, 2, 8 and 16 are used.
                        If UBound(vntKatashikiData) >= 41 Then
                            ' The variable is reused to build the confirmation summary. Blank
                            ' source fields are left out of it.
                            strKatashikiData = ""
                            '車名、車種など既存データがない場合

                            '車名
                            If Trim(vntKatashikiData(1) & Space(1)) <> "" Then
                                strKatashikiData = strKatashikiData & "車名・車種：" & vntKatashikiData(1) & Space(1) & vntKatashikiData(2) & vbCrLf & vbCrLf
                            End If

                            '型式
                            If Trim(vntKatashikiData(8) & Space(1)) <> "" Then
                                strKatashikiData = strKatashikiData & "型式：" & vntKatashikiData(8) & vbCrLf & vbCrLf
                            End If

                            '原動機型式
                            If Trim(vntKatashikiData(16) & Space(1)) <> "" Then
                                strKatashikiData = strKatashikiData & "原動機型式：" & vntKatashikiData(16) & vbCrLf & vbCrLf
                            End If

                            ' On Yes, all four fields are copied, even a source field that was
                            ' blank and left out of the summary.
                            If ComMjMsgBox.P_MsgYorN("入力された 型式番号・類別番号 を持つデータがあります。" _
                                                        & vbCrLf & vbCrLf _
                                                        & strKatashikiData _
                                                        & vbCrLf & vbCrLf _
                                                        & "画面にデータを設定しますか？", 0, 1) Then
                                txtCarShamei.Text = vntKatashikiData(1)
                                txtCarShashu.Text = vntKatashikiData(2)
                                txtKatashiki.Text = vntKatashikiData(8)
                                txtGendokiKatashiki.Text = vntKatashikiData(16)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    '   引数：InStrIndex (Key1:顧客車両CD)
    '   機能：顧客車両 読み込み処理
    '   備考：顧客車両テーブルを読込んでエリアに格納
    '   戻値: true:成功 false:失敗
    Private Function P_GetCustomerCar(ByVal InStrIndex As String) As Boolean

        ' Returns True once a record of at least 23 fields has been copied to the form. An empty
        ' or short record shows an error tagged (1) or (2) and returns False.
        P_GetCustomerCar = False
        Dim vntCustomerCar() As String
        Dim strCustomerCar As String = MjComTranslator.P_GetTransCustomerCar(InStrIndex, 5)

        If Trim(strCustomerCar & Space(1)) <> "" Then
            vntCustomerCar = strCustomerCar.Split(CChar(vbTab))
            ' Fields 0 to 22 are read by position, so a shorter record is rejected before any
            ' control is changed.
            If UBound(vntCustomerCar) >= 22 Then

                '車検証検查記録事項
                '（左側）
                '型式 及び 類別区分記号番号 のうち...

                '型式指定番号
                txtKatashikiNo.Text = vntCustomerCar(0)

                '類別区分番号
                txtRuibetsuNo.Text = vntCustomerCar(1)

                ' A blank office field leaves the combo's current selection unchanged.
                If Trim(vntCustomerCar(2) & Space(1)) <> "" Then
                    CmbRikuunKyoku.SelectedIndex = _
                        ComMjComboBox.P_SearchComboTextDelCode9(CmbRikuunKyoku, vntCustomerCar(2))
                End If

                '類別区分記号
                txtNumber1.Text = vntCustomerCar(3)

                '類別区分指定番号
                txtNumberKigo.Text = vntCustomerCar(4)

                '類別区分一連指定番号
                txtNumber2.Text = vntCustomerCar(5)

                '登録（届出）年月日
                txtDateToroku.Text = MjComStringProc.P_DateFormat2(vntCustomerCar(6), 2)


                '年式　（初年度登録年を記載）

                '初年度年月　年号
                If IsNumeric(vntCustomerCar(7)) = True Then
                    ' The numeric era value is used directly as the combo index. For example, "3"
                    ' selects item 3, and a non-numeric value selects item 0.
                    CmbShonenGengo.SelectedIndex = CInt(Int(vntCustomerCar(7)))
                Else
                    CmbShonenGengo.SelectedIndex = 0
                End If
                '初年度年月　年
                txtShonenNen.Text = vntCustomerCar(8)
                '初年度年月　月
                CmbShonenTuki.SelectedIndex = _
                    ComMjComboBox.P_SearchComboText(CmbShonenTuki, _
                                                    Trim(vntCustomerCar(9) & Space(1)))

                '（右側）

                '車名
                txtCarShamei.Text = vntCustomerCar(10)

                '車種
                txtCarShashu.Text = vntCustomerCar(11)

                '車台番号
                txtShadaiBango.Text = vntCustomerCar(12)

                '型式
                txtKatashiki.Text = vntCustomerCar(13)

                '原動機の型式
                txtGendokiKatashiki.Text = vntCustomerCar(14)

                '新車検満了日
                txtShakenYukoKigen.Text = MjComStringProc.P_DateFormat2(vntCustomerCar(15), 2)

                '走行距離
                If IsNumeric(Trim(vntCustomerCar(16) & Space(1))) Then
                    ' Mileage is shown with thousands separators. For example, "12345" becomes
                    ' "12,345", and a blank or non-numeric value becomes "0".
                    txtSokoKyori.Text = MjComStringProc.P_NumFormatVB(Trim(vntCustomerCar(16) & Space(1)), _
                                                                      "#,##0")
                Else
                    txtSokoKyori.Text = "0"
                End If

                lblCustomerCarId.Text = InStrIndex

                lblJikaJigyoKbn.Text = vntCustomerCar(18)
                lblJidoshaShubetsu.Text = vntCustomerCar(19)
                lblYouto.Text = vntCustomerCar(20)
                txtShataiKeijoCD.Text = vntCustomerCar(21)
                lblShataiKeijoV.Text = vntCustomerCar(22)

                ' Success is set before the customer step, so the outcome of that step does not
                ' change the return value.
                P_GetCustomerCar = True

                ' Field 17 holds the owning customer's code. A blank value or "0" skips the
                ' customer handling.
                If Not Trim(vntCustomerCar(17) & Space(1)) = "" And Not Trim(vntCustomerCar(17) & Space(1)) = "0" Then

                    ' When the main form has no customer name, group or staff, the record's
                    ' customer is set with False as the second argument.
                    If Trim(frm_Main.txtCutomerName.Text & "") = "" And Trim(frm_Main.txtCustomerGroupName.Text & "") = "" And Trim(frm_Main.txtCustomerStaffName.Text & "") = "" Then
                        If MjMyPrj.P_MyPrjCustomerSet(Trim(vntCustomerCar(17) & Space(1)), False) = False Then
                            '   キャンセルボタンが押された場合の処理
                        End If

                    ElseIf Trim(frm_Main.txtCustomerCd.Text & "") = Trim(vntCustomerCar(17) & "") Then
                        ' Nothing is done when the main form already shows this same customer
                        ' code.
                        GoTo END_TEXT
                    Else
                        '   現在入力されている顧客と異なる顧客の顧客車両なので自動作成を行わない
                        MjMyPrj.P_MyPrjCustomerSet(Trim(vntCustomerCar(17) & Space(1)), True)
                    End If
                End If
END_TEXT:


            Else
                ' (2) marks a record that came back with too few fields.
                ComMjMsgBox.S_MsgBox("顧客車両データ取得に失敗しました。" _
                   & "CD=" & InStrIndex _
                   & " (2)", _
                   "S", 1)
            End If

        Else
            ' (1) marks an empty result from the translator.
            ComMjMsgBox.S_MsgBox("顧客車両データ取得に失敗しました。" _
                   & "CD=" & InStrIndex _
                   & " (1)", _
                   "S", 1)
        End If

    End Function
    ''' <summary>
    ''' Chooses the inspection-period radio button from the loaded labels. A kei car gets 2 years. A
    ''' non-private car gets 1 year. A private car is decided by the first character of txtNumber1.
    ''' Any missing data falls back to manual entry.
    ''' </summary>
    Private Sub S_SetInitializeShakenYukoKigenNew()
        If Trim(lblJidoshaShubetsu.Text & "") <> "" Then
            If Trim(lblJidoshaShubetsu.Text & "") = "軽自動車" Then
                Rbtn2Year.Checked = True
            ElseIf Trim(lblJikaJigyoKbn.Text & "") <> "" Then
                If Trim(lblJikaJigyoKbn.Text & "") = "自家用" Then
                    If Trim(txtNumber1.Text & "") <> "" Then
                        ' For example, txtNumber1 "500" starts with "5", which gives 2 years. An
                        ' "8" gives 1 year only when the body-shape label contains the tank-car
                        ' text.
                        Select Case MjComStringProc.P_GetStringLeft(Trim(txtNumber1.Text & ""), 1)
                            Case "1", "2", "4", "6"
                                Rbtn1Year.Checked = True
                            Case "3", "5", "7"
                                Rbtn2Year.Checked = True
                            Case "8"
                                If Trim(lblShataiKeijoV.Text & "") <> "" Then
                                    ' InStr returns the 1-based position of the text, so any value
                                    ' above 0 means the text was found.
                                    If InStr(Trim(lblShataiKeijoV.Text & ""), "タンク車") > 0 Then
                                        Rbtn1Year.Checked = True
                                    Else
                                        Rbtn2Year.Checked = True
                                    End If
                                Else
                                    Rbtn2Year.Checked = True
                                End If
                            Case Else
                                RbtnEntry.Checked = True
                        End Select
                    Else
                        RbtnEntry.Checked = True
                    End If
                Else
                    Rbtn1Year.Checked = True
                End If
            Else
                RbtnEntry.Checked = True
            End If
        Else
            RbtnEntry.Checked = True
        End If

    End Sub

End Class
