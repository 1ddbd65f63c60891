' Loads a chosen stock vehicle into the car-sale form, and can later unlink it or reset what was
' loaded. S_GetZaikoCarInformation uses the shared PubStrSelectIndex1 to pass the key in and out
' of the modal selection dialog. It then fetches the vehicle as a tab-separated record and copies
' fields, by fixed position, into the form's controls. It asks the user before overwriting charges
' already entered. The key is kept in lblShireSharyoKey, and S_ClearGetZaikoCar reads it to decide
' whether there is anything to clear. Option Compare Text makes the string = and <> tests below
' compare as text rather than binary.
Option Compare Text

Partial Friend Class fSalecar
    Inherits System.Windows.Forms.Form

    ''======================================================================================================================================================
    '''<summary>仕入車両情報を検索画面で表示する関数</summary>
    Private Sub S_GetZaikoCarInformation()

        Dim strMsg As String

        ' Holds the fields of the fetched stock-car record, addressed by their fixed position in
        ' the tab-separated string.
        Dim AryList() As String

        ' Holds the recycling deposit as a whole-number string after Fix has dropped any fraction.
        Dim strBuff As String


        '仕入車両へのデータ受取画面起動
        PubStrSelectIndex1 = "0"   '車両選択キーのクリア
        ' PubStrSelectIndex1 is reset to "0" first so that closing the dialog without a choice
        ' leaves "0", and the check after the dialog then loads nothing. The chosen key is read
        ' back from the same shared variable.
        PubStrArg0 = "1"  'データ受取り時にのみ為に起動


        '未選択(0)
        ComFrmDtZaikoCarLine.ShowInTaskbar = False
        ComFrmDtZaikoCarLine.ImeMode = Windows.Forms.ImeMode.Off
        ' ShowDialog is modal, so the code below runs only after the selection dialog closes. The
        ' dummy dialog follows, and Me.Activate then gives focus back to this form.
        ComFrmDtZaikoCarLine.ShowDialog()
        ComFrmMsgDummy.ShowDialog()
        Me.Activate()

        If PubStrSelectIndex1 <> "0" Then
            ' Fetches the selected vehicle in mode 1. An empty result means the fetch failed and
            ' leads to the failure message at the end.
            Dim strCar As String = MjComTranslator.P_GetTransMfZaikoCar(PubStrSelectIndex1, 1)

            If strCar <> "" Then

                '車販売情報に選択した仕入車両を設定する

                '取得した仕入車両参照

                AryList = strCar.Split(CChar(vbTab))
                '２重売りチェック
                '既に選択した仕入車両は売上済になっています　はい　いいえ
                If Trim(AryList(40) & Space(1)) <> "" Or Trim(AryList(41) & Space(1)) <> "" Then
                    '追加 or コピー追加の時のみ　注文No.が違ってる仕入れ車両
                    If PubIntJobMode = 3 Or PubIntJobMode = 2 And MjVariable.PubStr_OrderNo(1) <> Trim(AryList(2) & Space(1)) Then
                        ' A non-empty field 40 or 41 marks the vehicle as already ordered or sold.
                        ' And binds tighter than Or, so in mode 3 the warning always appears,
                        ' while in mode 2 it appears only when field 2 differs from
                        ' PubStr_OrderNo(1). Field 41 decides whether the message says sold or
                        ' ordered.
                        strMsg = "選択した仕入車両は他の車販データ NO=" & Trim(AryList(2) & Space(1)) & "で既に"
                        If Trim(AryList(41) & Space(1)) <> "" Then
                            strMsg = strMsg & "売上済になっています。"
                        Else
                            strMsg = strMsg & "注文済になっています。"
                        End If
                        strMsg = strMsg & vbCrLf & "このまま選択した車両情報を販売対象車両に設定してよろしいですか？"
                        ' Answering No exits before any control is written, so the form keeps its
                        ' earlier contents.
                        If ComMjMsgBox.P_MsgYorN(strMsg, 1, 1) = False Then Exit Sub
                    End If
                End If

                '選択キー保持
                lblShireSharyoKey.Text = PubStrSelectIndex1

                '車両区分
                Try
                    ' Field 3 becomes the combo index directly. The empty Catch swallows the
                    ' exception an out-of-range index raises, leaving the selection as it was.
                    If IsNumeric(AryList(3)) = True Then
                        CmbShinChuKbn.SelectedIndex = Int(AryList(3))
                    End If
                Catch ex As Exception
                End Try
                ' The highest position read is 91, so the record must split into at least 92
                ' fields.
                txtKatashikiNo.Text = AryList(49)
                txtRuibetsuNo.Text = AryList(50)
                txtCarShamei.Text = AryList(42)
                txtCarShashu.Text = AryList(43)
                txtGrade.Text = AryList(44)
                txtHaikiryo.Text = AryList(52)
                ' Unit combos are positioned by matching the record's unit text against the combo
                ' items, not by index.
                CmbHaikiryoUnit.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbHaikiryoUnit, (AryList(53)))
                txtHaikiryo2.Text = AryList(55)
                CmbHaikiryoUnit2.SelectedIndex = ComMjComboBox.P_SearchComboText(CmbHaikiryoUnit2, (AryList(56)))
                txtColor.Text = AryList(45)

                ' A non-numeric door count keeps whatever the field already held.
                If IsNumeric(AryList(48) & "") Then
                    txtDoor.Text = AryList(48)
                End If
                CmbHensokuki.Text = AryList(57)
                txtKatashiki.Text = AryList(46)
                txtGendokiKatashiki.Text = AryList(47)
                txtSobihin.Text = AryList(58)
                '車両本体価格
                If IsNumeric(AryList(20)) Then
                    ' The list price from field 20 is shown with the #,##0 pattern. Field 17 may
                    ' replace it in the maintenance-cost handling below.
                    txtSharyoHontaiKin.Text = MjComStringProc.P_NumFormatVB((AryList(20)), "#,##0")
                Else
                    txtSharyoHontaiKin.Text = "0"
                End If
                '------------------------------------------------------------------------
                '  整備費用が設定されている場合は予備(2)に置き換えるか確認する
                '------------------------------------------------------------------------
                '車両本体価格に整備費用が含まれているかチェック
                If AryList(21) = "0" Then   '車両本体価格に整備費用を含む 
                    ' Applies only when field 21 is "0" and field 22 is a non-zero number. For
                    ' example, with field 22 = "50000" and the (ニ) spare name blank, 50000 goes
                    ' into txtYobi2Money, the name becomes 整備費用, and the body price switches from
                    ' field 20 to field 17. If the (ニ) slot holds some other item, the user is
                    ' asked first. Answering No keeps the field 20 price.
                    If IsNumeric(AryList(22)) = True Then   '整備費用が数値なら
                        '整備費用が設定されている
                        If AryList(22) = 0 Then
                            '整備費用がＯ
                        Else

                            '(ﾆ)の購入オプション　又は　下代をチェックする
                            If Trim(txtYobi2Nm.Text & "") = "整備費用" Or Trim(txtYobi2Nm.Text & "") = "" Then
                                '購入オプションに”整備費用”が記載されていたら
                                '値を上書ﾓｰﾄﾞにする
                                txtYobi2Money.Text = CDbl(AryList(22))
                                txtYobi2Nm.Text = "整備費用"
                                ' Field 17 replaces field 20 as the body price whenever the
                                ' maintenance cost is moved into its own slot.
                                If IsNumeric(AryList(17)) Then
                                    txtSharyoHontaiKin.Text = MjComStringProc.P_NumFormatVB((AryList(17)), "#,##0")
                                Else
                                    txtSharyoHontaiKin.Text = "0"
                                End If

                            Else

                                '購入オプションの(ﾆ)と「下代になんか」が　設定されている場合
                                If ComMjMsgBox.P_MsgYorN("販売価格に整備費用(" & MjComStringProc.P_NumFormatVB(AryList(22), "#,##0") & ")が含まれていません。" & vbCrLf & vbCrLf & _
                                "通常整備費用に設定する「(ﾆ)予備」の項目は既に下記の項目が設定されています。" & vbCrLf & txtYobi2Nm.Text & "(" & MjComStringProc.P_NumFormatVB(txtYobi2Money.Text, "#,##0") & ")" & vbCrLf & _
                                "整備費用を「(ﾆ)予備」の項目に上書き設定してよろしいですか？" & vbCrLf & vbCrLf & _
                                "[はい]:整備費用を「(ﾆ)予備」の項目に上書きします" & vbCrLf & vbCrLf & _
                                    "[いいえ]:整備費用を車両本体価格に加算します。", 0, 1) = True Then
                                    '上書きか
                                    'YES なら
                                    txtYobi2Money.Text = CDbl(AryList(22))
                                    txtYobi2Nm.Text = "整備費用"
                                    If IsNumeric(AryList(17)) Then
                                        txtSharyoHontaiKin.Text = MjComStringProc.P_NumFormatVB((AryList(17)), "#,##0")
                                    Else
                                        txtSharyoHontaiKin.Text = "0"
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If

                '自動車取得税     
                If IsNumeric(AryList(19)) = True Then
                    ' Acquisition tax comes from field 19. A non-numeric value shows "0".
                    txtJidoushaShtokuTaxkin.Text = MjComStringProc.P_NumFormatVB((AryList(19)), "#,##0")
                Else
                    txtJidoushaShtokuTaxkin.Text = "0"
                End If

                'リサイクル区分
                If IsNumeric(Trim(AryList(36) & Space(1))) = True Then
                    ' Fix drops any fraction, so "12345.6" becomes 12345, and a zero deposit
                    ' changes nothing. The slot is overwritten silently when its name is blank,
                    ' its name is already the deposit, or its amount is 0. Otherwise the user is
                    ' asked.
                    strBuff = Fix(Trim(AryList(36) & Space(1)))
                    If Fix(strBuff) <> 0 Then
                        '「(4)非課税予備」に項目がない又は「(4)非課税予備」に設定している項目が"リサイクル預託金"の場合
                        If (Trim(txtHikazeiYobiNm4.Text & "") = "リサイクル預託金" Or Trim(txtHikazeiYobiNm4.Text & "") = "") Or _
                            Fix(txtHikazeiYobiKin4.Text) = 0 Then
                            '「(4)非課税本体」にリサイクル預託金を設定
                            txtHikazeiYobiNm4.Text = "リサイクル預託金"
                            txtHikazeiYobiKin4.Text = MjComStringProc.P_NumFormatVB((strBuff), "#,##0")
                        Else    '「(4)非課税予備」に既に他の項目が設定されている場合
                            strMsg = "選択した仕入車両にはリサイクル預託金が " & vbCrLf
                            strMsg = strMsg & MjComStringProc.P_NumFormatVB(strBuff, "#,##0") & " 円設定されています。" & vbCrLf
                            strMsg = strMsg & "この金額を諸費用の非課税予備４の項目に" & vbCrLf & _
                                           "設定してよろしいですか？"
                            If ComMjMsgBox.P_MsgYorN(strMsg, 0, 1) = True Then
                                '仕入車両のリサイクル料を「非課税料金予備４」にセット
                                txtHikazeiYobiNm4.Text = "リサイクル預託金"
                                txtHikazeiYobiKin4.Text = MjComStringProc.P_NumFormatVB((strBuff), "#,##0")
                            End If
                        End If
                    End If
                Else
                    ' The resource category is set again further down from field 4, so this value
                    ' does not survive to the end of the method.
                    CmbSiyoKubun.SelectedIndex = 0 '車販売の課税区分
                End If

                '陸運局
                CmbRikuunKyoku.Text = AryList(84)


                '番号
                txtNumber1.Text = AryList(85)
                ' Plate number parts come from fields 85–87, and the chassis number from field 83.
                txtNumberKigo.Text = AryList(86)
                txtNumber2.Text = AryList(87)
                txtShadaiBango.Text = AryList(83)

                '初年度_年式型
                If IsNumeric(Trim(AryList(79) & Space(1))) = True Then
                    ' Field 79 is used directly as the era combo index. A non-numeric value falls
                    ' back to the first entry.
                    CmbGengo.SelectedIndex = Fix(AryList(79))   '改元対応
                Else
                    CmbGengo.SelectedIndex = 0
                End If
                ' A value of "0" in field 80 leaves the existing year/model text untouched.
                If AryList(80) <> "0" Then
                    txtNenshiki_Katashiki.Text = AryList(80)
                End If

                '保管場所距離
                If IsNumeric(AryList(91)) = True Then
                    ' Storage distance comes from field 91 and is left blank when that field is
                    ' not numeric.
                    txtSokoKyori.Text = MjComStringProc.P_NumFormatVB((AryList(91)), "#,##0")
                Else
                    txtSokoKyori.Text = ""
                End If

                Dim strdate As String

                ' The normalised date is used only to test validity. The displayed text is
                ' formatted from the raw field 90 using mode 4.
                strdate = MjComStringProc.P_DateFormat2(Trim(AryList(90) & Space(1)), 0)
                If MjComStringProc.P_IsDate(strdate) = True Then
                    txtShakenYukoKigen.Text = MjComStringProc.P_DateFormat(4, AryList(90))
                Else
                    txtShakenYukoKigen.Text = ""
                End If

                '点検簿区分
                If IsNumeric(Trim(AryList(5) & Space(1))) = True Then
                    ' Non-numeric values fall back to index 2 for the inspection-book and manual
                    ' combos, and to 0 for the resource category. These are the same defaults that
                    ' the full clear sets.
                    CmbTenkenboUmu.SelectedIndex = Fix(Trim(AryList(5) & Space(1)))
                Else
                    CmbTenkenboUmu.SelectedIndex = 2
                End If
                '資源区分
                If IsNumeric(Trim(AryList(4) & Space(1))) = True Then
                    CmbSiyoKubun.SelectedIndex = Fix(Trim(AryList(4) & Space(1)))
                Else
                    CmbSiyoKubun.SelectedIndex = 0
                End If
                '取扱説明書区分
                If IsNumeric(Trim(AryList(6) & Space(1))) = True Then
                    CmbShuHukuUmu.SelectedIndex = Fix(Trim(AryList(6) & Space(1)))
                Else
                    CmbShuHukuUmu.SelectedIndex = 2
                End If
            Else
                ' Reached when the record fetch returned an empty string. Nothing on the form has
                ' been changed at this point.
                ComMjMsgBox.S_MsgBox("データ取得に失敗しました。", "S", 1)
            End If
        End If
    End Sub

    ''======================================================================================================================================================
    '''<summary>リセットした仕入車両選択キーをクリアする関数</summary>
    Private Sub S_ClearGetZaikoCar()

        Dim strMsg As String
        ' A blank key or "0" both mean no stock vehicle is linked, so there is nothing to clear.
        If (Trim(lblShireSharyoKey.Text & Space(1)) = "") Or (Trim(lblShireSharyoKey.Text & Space(1)) = "0") Then
            ComMjMsgBox.S_MsgBox("設定している販売車両は仕入車両との関連付けはありません。", "S", 1)
            Return
        End If
            ' The three choices map to return values 1, 2 and 3 of P_MsgYorN_ARG, in button order.
            strMsg = "仕入車両から参照している情報をクリアします。" & vbCrLf & vbCrLf
            strMsg = strMsg & "[Ｃ　Ｄ]:参照仕入車両CD だけクリアする(他の情報はクリアしません)" & vbCrLf
            strMsg = strMsg & "[ＡＬＬ]:この画面の情報全てをクリアします" & vbCrLf
            strMsg = strMsg & "[中　止]:情報クリアを中止します" & vbCrLf

        'P_MsgYorN_ARG    3 ボタン対応関数
        Select Case ComMjMsgBox.P_MsgYorN_ARG(strMsg, "Ｃ　Ｄ", "ＡＬＬ", "中　止", 3, 1)

            ' The first button only breaks the link. Every value copied from the vehicle stays on
            ' the form.
            Case 1
                '参照情報のリセット(参照仕入車両のCDだけクリア)
                lblShireSharyoKey.Text = "0"

            ' Resets each control that S_GetZaikoCarInformation fills, and resets the link key to
            ' "0".
            Case 2      '全クリア
                CmbShinChuKbn.SelectedIndex = MjComTranslator.P_TransGetDefaultFile(1)          '車両区分;新
                lblShireSharyoKey.Text = "0"     '車両選択キー
                txtHikazeiYobiNm4.Text = ""    '非課税料金予備４ 項目
                txtHikazeiYobiKin4.Text = "0"    '非課税料金予備４
                txtKatashikiNo.Text = ""         '型式番号
                txtRuibetsuNo.Text = ""            '類別番号
                txtCarShamei.Text = ""              '車名
                txtCarShashu.Text = ""              '車種
                txtGrade.Text = ""                    'グレード
                txtColor.Text = ""                      '色番
                txtHaikiryo.Text = "0.00"              '排気量 
                ' The displacement unit is reset by matching a value from the initial table
                ' against the combo items.
                CmbHaikiryoUnit.SelectedIndex = ComMjComboBox.P_SearchComboTextDelCode9(CmbHaikiryoUnit, (MjComTranslator.P_TransGetInitTblMfCarEtc(1)))  '排気量単位
                txtHaikiryo2.Text = ""           '排気量2
                CmbHaikiryoUnit2.SelectedIndex = 0   '排気量単位2
                txtDoor.Text = "0"                     '車室(ﾄﾞｱ)
                CmbHensokuki.Text = ""            '変速機
                txtKatashiki.Text = ""              '型式
                txtGendokiKatashiki.Text = ""  '原動機型式
                txtSobihin.Text = ""                   '装備品 
                txtSharyoHontaiKin.Text = "0"  '車両本体価格
                txtJidoushaShtokuTaxkin.Text = "0"    '自動車取得税
                CmbRikuunKyoku.Text = ""           '陸運局
                txtNumber1.Text = ""                   '番号1
                txtNumberKigo.Text = ""            '記号
                txtNumber2.Text = ""                  '番号2
                txtShadaiBango.Text = ""          '車台番号
                CmbGengo.SelectedIndex = 0            '元号
                txtNenshiki_Katashiki.Text = ""  '年式・型式
                txtSokoKyori.Text = ""  '保管場所距離
                txtShakenYukoKigen.Text = ""  '車検有効期限
                CmbTenkenboUmu.SelectedIndex = 2  '点検簿区分
                CmbSiyoKubun.SelectedIndex = 0  '資源区分
                CmbShuHukuUmu.SelectedIndex = 2  '取扱説明書区分
            ' Any other result, including the third button, returns without changing the form.
            Case Else   '中止
                Return
        End Select
    End Sub

End Class
