' Checks and menu handling for the accessories form. One function compares every accessory detail
' row, the nine cost rows and the totals and tax-rate fields against stored values held at index 1
' of the Pub arrays, to tell whether anything changed. Another function validates the same inputs,
' colours each bad control red and shows one combined warning. Both walk detail rows 0 through
' ObjCnMaxTbl and cost rows 0 through 8 through the Obj control arrays, so those arrays must be
' filled before either runs. With Option Compare Text, string comparisons such as the name check
' ignore case.
Option Compare Text
Imports System.Drawing.Printing
Imports System.Math
Partial Friend Class fAccessories
	Inherits System.Windows.Forms.Form
	
	'付属品・原価最大行数の定数

    '付属品明細行表示データ（変更前の付属品CD）

    '表示用コントロールをオブジェクト変数化
#Region "フォーム変数"
    'オブジェクト変数：付属品CDテキストボックス

    'オブジェクト変数：付属品名称テキスト

    'オブジェクト変数：付属品価格テキストボックス

    'オブジェクト変数：付属品数量テキストボックス

    'オブジェクト変数：付属品明細単位計ラベル

    '---------2006 02/15 InsertStart -------------------------------------------------------------
    'オブジェクト変数：付属品選択ボタン

    'オブジェクト変数：付属品削除ボタン
    '---------2006 02/15 InsertEnd ---------------------------------------------------------------

    'オブジェクト変数：付属品・原価単位テキストボックス

    'オブジェクト変数：付属品・原価計

    'オブジェクト変数：付属品・原価（単位ラベル）テキストボックス

    'オブジェクト変数：付属品・原価（計ラベル）
#End Region

    '=========================================================================================
    '処 理 名：付属品品名チェック関数
    '
    '関 数 名：P_CheckChenge()
    '
    '引    数：　
    '
    '戻 り 値：True  = データ変更有り
    '　　　　　False = データ変更無し
    '
    '処理説明：表示内容の変更チェック
    '　　　　　各コントロールの値をモジュール内変数と比較し、異なれば変更有と判断する
    '=========================================================================================
    Private Function P_CheckChenge() As Boolean

        Dim IntCnt As Integer '件数用
        Dim BlnChenge As Boolean

        ' Starts as True so that every early Return reports a change; it is set to False only once
        ' every comparison below has matched.
        BlnChenge = True

        With Me

            ' Detail rows run from 0 through ObjCnMaxTbl inclusive. The first row whose code,
            ' name, price, quantity or row total is non-numeric or differs from its stored value
            ' ends the check with True, and later rows are not examined. For example, a row 0 code
            ' of "A1" returns True at once.
            For IntCnt = 0 To ObjCnMaxTbl
                '1.付属品CDの変更チェック
                If IsNumeric(ObjtxtMeisaiCD(IntCnt).Text) = False Then Return BlnChenge
                '変更前と後で値が違うか確定
                If PubStrFusokuhinCD(1, IntCnt) <> CInt(ObjtxtMeisaiCD(IntCnt).Text) Then Return BlnChenge
                '2.付属品　品名の変更チェック
                '変更前と後で値が違うか確定
                If PubStrFusokuhinNm(1, IntCnt) <> (ObjtxtMeisaiNm(IntCnt).Text) Then Return BlnChenge
                '3.付属品　単価の変更チェック
                If IsNumeric(ObjtxtMeisaiPrice(IntCnt).Text) = False Then Return BlnChenge
                '変更前と後で値が違うか確定
                If PubStrFusokuhinUnitPrice(1, IntCnt) <> CDbl(ObjtxtMeisaiPrice(IntCnt).Text) Then Return BlnChenge
                '4.付属品　数量の変更チェック
                If IsNumeric(ObjtxtMeisaiSu(IntCnt).Text) = False Then Return BlnChenge
                If PubStrFusokuhinSU(1, IntCnt) <> CInt(ObjtxtMeisaiSu(IntCnt).Text) Then Return BlnChenge
                '5.付属品　単位合計額の変更 （一応）
                If IsNumeric(ObjlblMeisaiTotal(IntCnt).Text) = False Then Return BlnChenge
                ' The row total label is compared as Decimal, while price is compared as Double
                ' and code and quantity as Integer.
                If PubStrFusokuhinMeisaiKin(1, IntCnt) <> CDec(ObjlblMeisaiTotal(IntCnt).Text) Then Return BlnChenge
                '次へ
            Next IntCnt

            ' The nine cost rows, 0 through 8, are checked the same way. Each row has a unit field
            ' and a unit-label field, plus the matching entries of the ObjStr total arrays, which
            ' are read directly as values rather than from control text.
            For IntCnt = 0 To 8
                '6.付属品　原価（単価）の変更
                If IsNumeric(ObjTxtBoxFusokuGenkaUnit(IntCnt).Text) = False Then Return BlnChenge
                ' Appending an empty string turns a Nothing stored value into a string before
                ' Trim. The comparison then sets that text against the parsed Double.
                If Trim(PubStrFusokuGenkaUnit(1, IntCnt) & "") <> CDbl(ObjTxtBoxFusokuGenkaUnit(IntCnt).Text) Then Return BlnChenge
                '7.付属品　原価（単位ラベル）テキストボックス
                If IsNumeric(ObjTxtBoxFusokuGenkaUnitT(IntCnt).Text) = False Then Return BlnChenge
                If Trim(PubStrFusokuGenkaUnitT(1, IntCnt) & "") <> CDbl(ObjTxtBoxFusokuGenkaUnitT(IntCnt).Text) Then Return BlnChenge
                '8.付属品　原価（計）
                If IsNumeric(ObjStrFusokuGenkaKei(IntCnt)) = False Then Return BlnChenge
                If Trim(PubStrFusokuGenkaKei(1, IntCnt) & "") <> CDbl(ObjStrFusokuGenkaKei(IntCnt)) Then Return BlnChenge
                '9.付属品　原価（計_単位ラベル）
                If IsNumeric(ObjStrFusokuGenkaKeiT(IntCnt)) = False Then Return BlnChenge
                If Trim(PubStrFusokuGenkaKeiT(1, IntCnt) & "") <> CDbl(ObjStrFusokuGenkaKeiT(IntCnt)) Then Return BlnChenge
            Next IntCnt

            '原価計
            '6.付属品・原価・計
            If IsNumeric(Trim(.lblFusokuGenkaIncTotal.Text & "")) = True Then
                '変更前と後で値が違うか確定
                If Trim(PubStrFusokuGenkaTotal(1) & "") <> CDec(Trim(.lblFusokuGenkaIncTotal.Text & "")) Then Return BlnChenge
                '7.付属品・原価(計_単位)
                If IsNumeric(Trim(.lblFusokuGenkaIncTotalT.Text & "")) = True Then
                    '変更前と後で値が違うか確定
                    If Trim(PubStrFusokuGenkaTotalT(1) & "") <> CDec(Trim(.lblFusokuGenkaIncTotalT.Text & "")) Then Return BlnChenge
                    '8.付属品　合計額（消費税別）の変更
                    If IsNumeric(.lblFuzokuKin.Text) = True Then
                        If PubDecFuzokuhinKin(1) <> CDec(.lblFuzokuKin.Text) Then Return BlnChenge
                        '9.付属品　付属品・消費税率の変更
                        If IsNumeric(.txt付属品特別仕様率.Text) = True Then
                            If PubDblFuzokuhinTaxRitsu(1) <> CDbl(.txt付属品特別仕様率.Text) Then Return BlnChenge
                            '10.付属品　消費税合計額の変更
                            If IsNumeric(.lbl付属品消費税.Text) = True Then
                                If PubDecFuzokuhinTaxKin(1) <> CDec(.lbl付属品消費税.Text) Then Return BlnChenge
                                '11.付属品　特別仕様書価格の変更
                                If IsNumeric(.lblFuzokuTokubetsuKin.Text) = True Then
                                    If PubDecTokubetsuKin(1) <> CDec(.lblFuzokuTokubetsuKin.Text) Then Return BlnChenge
                                    '12.特別仕様率の変更
                                    If IsNumeric(.txt特別仕様率.Text) = True Then
                                        If PubDblTokubetsuTaxRitsu(1) <> CDbl(.txt特別仕様率.Text) Then Return BlnChenge
                                        '13.特別消費税額の変更
                                        If IsNumeric(Me.lbl特別仕様消費税.Text) = True Then
                                            If PubDecTokubetsuTaxKin(1) <> CDec(Me.lbl特別仕様消費税.Text) Then Return BlnChenge
                                            ' This line is reached only if the cost totals,
                                            ' accessory amount, both tax rates, both tax amounts
                                            ' and the special price are all numeric and equal to
                                            ' their stored values. If any of those labels is
                                            ' non-numeric, the nesting is skipped and the function
                                            ' still returns True.
                                            BlnChenge = False
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

        End With
        ' Returns True when a nested IsNumeric test failed and False when everything matched.
        Return BlnChenge

    End Function

    '=========================================================================================
    '処 理 名：付属品品名チェック関数
    '
    '関 数 名：P_DataCheck()
    '
    '引    数：
    '
    '戻 り 値：True=OK False=NG
    '
    '処理説明：
    '　入力されたデータをチェックする
    '=========================================================================================
    Private Function P_DataCheck() As Boolean

        Dim IntCnt As Integer '件数用
        Dim StrMsg As String '警告メッセージ用
        Dim StrMsg_CD As String '警告メッセージ用
        Dim StrMsg_Name As String '警告メッセージ用
        Dim StrMsg_Price As String '警告メッセージ用
        Dim StrMsg_Su As String '警告メッセージ用
        Dim StrMsg_Genka As String '警告メッセージ用
        Dim StrMsg_Tax As String

        '警告メッセージ初期化
        StrMsg_Name = ""
        ' Each category keeps only the first message found, so the warning shows one line per
        ' category however many rows fail.
        StrMsg_CD = ""
        StrMsg_Price = ""
        StrMsg_Su = ""
        StrMsg_Tax = ""

        'フォームコントロール初期化
        With Me

            ' Every detail row is checked, and each failing control turns red and takes focus in
            ' turn. After the whole method, the last failing control in check order, ending with
            ' the tax boxes, holds the focus.
            For IntCnt = 0 To ObjCnMaxTbl
                ObjtxtMeisaiNm(IntCnt).BackColor = Color.White
                ObjtxtMeisaiCD(IntCnt).BackColor = Color.White
                ' A blank or non-numeric code is not an error. It is rewritten to "000", the
                ' manual-entry code, and the previous code kept in ObjStrOldMeisaiCD is reset to
                ' match.
                If IsNumeric(ObjtxtMeisaiCD(IntCnt).Text) = False Then
                    ObjtxtMeisaiCD(IntCnt).Text = "000"
                    ObjStrOldMeisaiCD(IntCnt) = "000"
                ElseIf CDbl(ObjtxtMeisaiCD(IntCnt).Text) > 999 Then
                    ' A numeric code above 999, such as 1000, is flagged; 999 and below pass,
                    ' keeping the code to three digits.
                    If StrMsg_CD = "" Then
                        StrMsg_CD = "付属品CDは３桁以下の数値を設定して下さい。" & vbNewLine & "名称を手入力する場合は「000」を設定して下さい。"
                    End If
                    ObjtxtMeisaiCD(IntCnt).BackColor = Color.Red
                    ObjtxtMeisaiCD(IntCnt).Focus()
                End If

                Dim StrReturn As String = ""
                ' The name is limited to 28 as measured by P_CheckLengthOutMsg. On failure, the
                ' text left in StrReturn, which starts empty, completes the name message.
                If P_CheckLengthOutMsg(ObjtxtMeisaiNm(IntCnt).Text, 28, StrReturn) = False Then
                    If StrMsg_Name = "" Then
                        StrMsg_Name = "付属品名称は " & StrReturn
                    End If
                    ObjtxtMeisaiNm(IntCnt).BackColor = Color.Red
                    ObjtxtMeisaiNm(IntCnt).Focus()
                End If

                ' Price here and the nine cost fields below all use P_CurrencyCheck with the same
                ' arguments.
                If P_CurrencyCheck(ObjtxtMeisaiPrice(IntCnt).Text & "", 1, 1, 0) = False Then
                    If StrMsg_Price = "" Then
                        StrMsg_Price = "付属品単価に誤りがあります。 "
                    End If
                    ObjtxtMeisaiPrice(IntCnt).BackColor = Color.Red
                    ObjtxtMeisaiPrice(IntCnt).Focus()
                End If

                ' Quantity only has to be numeric; no range is enforced here.
                If IsNumeric(ObjtxtMeisaiSu(IntCnt).Text) = False Then
                    If StrMsg_Su = "" Then
                        StrMsg_Su = "付属品数量に誤りがあります。 "
                    End If
                    ObjtxtMeisaiSu(IntCnt).BackColor = Color.Red
                    ObjtxtMeisaiSu(IntCnt).Focus()
                End If
            Next IntCnt

            StrMsg_Genka = ""
            ' Both cost fields of each of the nine rows share one message.
            For IntCnt = 0 To 8
                If P_CurrencyCheck(ObjTxtBoxFusokuGenkaUnit(IntCnt).Text & "", 1, 1, 0) = False Then
                    If StrMsg_Genka = "" Then
                        StrMsg_Genka = "原価は数値を設定して下さい。入力しない場合は0を設定して下さい。"
                    End If
                    ObjTxtBoxFusokuGenkaUnit(IntCnt).BackColor = Color.Red
                    ObjTxtBoxFusokuGenkaUnit(IntCnt).Focus()
                End If
                If P_CurrencyCheck(ObjTxtBoxFusokuGenkaUnitT(IntCnt).Text & "", 1, 1, 0) = False Then
                    If StrMsg_Genka = "" Then
                        StrMsg_Genka = "原価は数値を設定して下さい。入力しない場合は0を設定して下さい。"
                    End If
                    ObjTxtBoxFusokuGenkaUnitT(IntCnt).BackColor = Color.Red
                    ObjTxtBoxFusokuGenkaUnitT(IntCnt).Focus()
                End If
            Next

            ' A numeric rate is passed to P_ZeirituCheck only when it differs from the stored rate
            ' at index 1, so an unchanged rate is accepted as is; any nonzero result is an error.
            ' Text that is not numeric is always an error.
            If IsNumeric(Trim(.txt付属品特別仕様率.Text & "")) = True Then
                If PubDblFuzokuhinTaxRitsu(1) <> CDbl(.txt付属品特別仕様率.Text) Then
                    If P_ZeirituCheck(.txt付属品特別仕様率.Text & "", 0) <> 0 Then
                        If StrMsg_Tax = "" Then
                            StrMsg_Tax = "税率に誤りがあります。"
                        End If
                        .txt付属品特別仕様率.BackColor = Color.Red
                        .txt付属品特別仕様率.Focus()
                    End If
                End If
            Else
                StrMsg_Tax = "税率に誤りがあります。"
                .txt付属品特別仕様率.BackColor = Color.Red
                .txt付属品特別仕様率.Focus()
            End If

            ' The special-specification rate follows the same rule against
            ' PubDblTokubetsuTaxRitsu(1).
            If IsNumeric(Trim(.txt特別仕様率.Text & "")) = True Then
                If PubDblTokubetsuTaxRitsu(1) <> CDbl(.txt特別仕様率.Text) Then
                    If P_ZeirituCheck(.txt特別仕様率.Text & "", 0) <> 0 Then
                        If StrMsg_Tax = "" Then
                            StrMsg_Tax = "税率に誤りがあります。"
                        End If
                        .txt特別仕様率.BackColor = Color.Red
                        .txt特別仕様率.Focus()
                    End If
                End If
            Else
                StrMsg_Tax = "税率に誤りがあります。"
                .txt特別仕様率.BackColor = Color.Red
                .txt特別仕様率.Focus()
            End If

            ' With no message, the result is True. Otherwise the function value is never assigned,
            ' so it stays False, the Boolean default.
            If StrMsg_Name = "" And StrMsg_CD = "" And StrMsg_Price = "" And StrMsg_Su = "" And StrMsg_Genka = "" And StrMsg_Tax = "" Then
                '全て問題なし
                P_DataCheck = True
            Else
                'どこか問題あり
                StrMsg = ""
                ' Messages are joined in a fixed order: code, name, price, quantity, cost, tax.
                ' Each is followed by a line break except the tax message, which always comes
                ' last.
                If StrMsg_CD <> "" Then
                    StrMsg = StrMsg & StrMsg_CD & vbNewLine
                End If
                If StrMsg_Name <> "" Then
                    StrMsg = StrMsg & StrMsg_Name & vbNewLine
                End If
                If StrMsg_Price <> "" Then
                    StrMsg = StrMsg & StrMsg_Price & vbNewLine
                End If
                If StrMsg_Su <> "" Then
                    StrMsg = StrMsg & StrMsg_Su & vbNewLine
                End If
                If StrMsg_Genka <> "" Then
                    StrMsg = StrMsg & StrMsg_Genka & vbNewLine
                End If
                If StrMsg_Tax <> "" Then
                    StrMsg = StrMsg & StrMsg_Tax
                End If
                '警告メッセージを表示
                '処理コード "S":正常終了
                '          "C":処理中止
                '          "E":異常終了
                Call S_MsgBox(StrMsg, "S", 1)
            End If
        End With

    End Function

#Region "fOptionControl-Designerから手移動"
#End Region

    ''' <summary>
    ''' Runs as the mSetEtc menu opens. The type name must be exactly "TextBox", so a control of a
    ''' derived class with another name keeps its IME mode. On Error Resume Next lets any failure
    ''' here pass silently.
    ''' </summary>
    Private Sub ToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSetEtc.DropDownOpening

        ' 現在のコントロールがテキストボックスだったらIME無効
        On Error Resume Next
        If ActiveControl Is Nothing Then
            ' 何もしない
        ElseIf ActiveControl.GetType.Name = "TextBox" Then
            ActiveControl.ImeMode = System.Windows.Forms.ImeMode.Disable
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' All twelve items are routed here. The outer Select lists the same twelve names, so Case Else
    ''' exits only for any other sender.
    ''' </summary>
    Private Sub MenuToolBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    mSetEtcLoan.Click, _
    mSetEtcStaff.Click, _
    mSetEtcFuzoku.Click, _
    mSetEtcShokeihi.Click, _
    mSetEtcJibaiSet.Click, _
    mSetEtcSetRikuunkyoku.Click, _
     mSetEtcSetHensokuki.Click, _
    mSetEtcSetNiniShurui.Click, _
    mSetEtcSetNiniNenrei.Click, _
    mSetEtcSetSobihin.Click, _
    mSetEtcSetHaikiryoUnit.Click, _
    mSetEtcSetCarName.Click

        Dim StrBtn As String
        StrBtn = CType(sender, ToolStripMenuItem).Name

        Select Case StrBtn
            Case mSetEtcLoan.Name, mSetEtcStaff.Name, mSetEtcFuzoku.Name, mSetEtcShokeihi.Name, _
                 mSetEtcSetRikuunkyoku.Name, mSetEtcSetHensokuki.Name, mSetEtcSetNiniShurui.Name, mSetEtcSetNiniNenrei.Name, _
                 mSetEtcSetSobihin.Name, mSetEtcSetHaikiryoUnit.Name, mSetEtcSetCarName.Name, mSetEtcJibaiSet.Name

                ' The item's name and this form are handed to
                ' ComMjMenuCtrl.P_GlobalMenuControlStart; the inner Select runs only when it
                ' returns True.
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.name.ToString, Me) = True Then

                    Select Case CType(sender, ToolStripMenuItem).Name

                        Case mSetEtcSetHaikiryoUnit.Name


                        Case Else

                    End Select

                End If

            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Switches every input on the form between editable and locked with one flag.
    ''' </summary>
    Private Sub S_SetEnabled(ByVal InBlnEnabled As Boolean)

        Dim IntCnt As Integer '件数用

        'フォームコントロール初期化
        '明細部
        With Me

            ' Detail rows here are bounded by UBound of the code array rather than ObjCnMaxTbl, so
            ' every element of that array is covered, including each row's select and delete
            ' buttons.
            For IntCnt = 0 To UBound(ObjtxtMeisaiCD)
                ObjtxtMeisaiCD(IntCnt).Enabled = InBlnEnabled '付属品CD
                ObjtxtMeisaiNm(IntCnt).Enabled = InBlnEnabled '付属品名称
                ObjtxtMeisaiPrice(IntCnt).Enabled = InBlnEnabled '付属品単価
                ObjtxtMeisaiSu(IntCnt).Enabled = InBlnEnabled '付属品数量
                '------------------------2004/10/26 edit start-----------------------------
                ObjtxtMeisaiCD(IntCnt).Enabled = InBlnEnabled '付属品CD
                '------------------------2004/10/26 edit end-------------------------------
                ObjtxtMeisaiCD(IntCnt).Enabled = InBlnEnabled '付属品CD
                ObjCmdBtnSel(IntCnt).Enabled = InBlnEnabled '付属品選択ボタン
                ObjCmdBtnDel(IntCnt).Enabled = InBlnEnabled '付属品削除ボタン
            Next IntCnt


            ' Covers both unit fields of each of the nine cost rows.
            For IntCnt = 0 To 8
                ObjTxtBoxFusokuGenkaUnit(IntCnt).Enabled = InBlnEnabled
                ObjTxtBoxFusokuGenkaUnitT(IntCnt).Enabled = InBlnEnabled
            Next IntCnt

            GroupBox1.Enabled = InBlnEnabled
            .txt付属品特別仕様率.Enabled = InBlnEnabled
            .txt特別仕様率.Enabled = InBlnEnabled

            ' Disabling also hides CmdCancel, but enabling never shows it again, so it stays
            ' hidden until other code sets Visible.
            If InBlnEnabled = False Then
                CmdCancel.Visible = False
            End If

        End With

    End Sub

End Class
