' Moves the vehicle fields of this sale-car form between the screen and the shared Pub arrays at
' slot 1, and keeps three table-backed combo lists current. P_FormSet fills the controls from
' those arrays. P_Update writes them back, copies display values onto faMain, rebuilds the
' non-taxable total and asks faMain to recalculate, so edits reach faMain only through P_Update.
' MenuToolBar_Click runs the shared menu start for the settings items and, for three of them,
' reloads a combo list while keeping the current choice. Option Compare Text makes each = and
' Select Case string test below case-insensitive, including the menu-name and 元号 letter checks.
Option Compare Text

Partial Class fSalecar
    Inherits System.Windows.Forms.Form

#Region "MenuToolBar_Click "

#Region "外部設定呼び出しメソッド"
    ''' <summary>
    ''' 外部設定呼び出しメソッド
    ''' </summary>
    Private Sub MenuToolBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    mSetEtcLoan.Click, mSetEtcStaff.Click, _
    mSetEtcFuzoku.Click, mSetEtcShokeihi.Click, mSetEtcJibaiSet.Click, _
    mSetEtcSetRikuunkyoku.Click, mSetEtcSetHensokuki.Click, mSetEtcSetNiniShurui.Click, _
    mSetEtcSetNiniNenrei.Click, mSetEtcSetSobihin.Click, mSetEtcSetHaikiryoUnit.Click, _
    mSetEtcSetCarName.Click, mSetEtcShireCarMente.Click, mSetEtcCustomerCarMente.Click

        ' cBUF is scratch text, and cBUF1 holds the first combo's saved selection across the
        ' database reopen so it can be restored afterwards.
        Dim cBUF As String
        Dim cBUF1 As String
        Dim cMTID As String

        ' The menu item's Name identifies which item was clicked. The list below holds the same
        ' fourteen items as the Handles clause, so any handled click passes it.
        cMTID = CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
        If cMTID = mSetEtcLoan.Name _
        OrElse cMTID = mSetEtcStaff.Name _
        OrElse cMTID = mSetEtcFuzoku.Name _
        OrElse cMTID = mSetEtcShokeihi.Name _
        OrElse cMTID = mSetEtcSetRikuunkyoku.Name _
        OrElse cMTID = mSetEtcSetHensokuki.Name _
        OrElse cMTID = mSetEtcSetNiniShurui.Name _
        OrElse cMTID = mSetEtcSetNiniNenrei.Name _
        OrElse cMTID = mSetEtcSetSobihin.Name _
        OrElse cMTID = mSetEtcSetHaikiryoUnit.Name _
        OrElse cMTID = mSetEtcSetCarName.Name _
        OrElse cMTID = mSetEtcJibaiSet.Name _
        OrElse cMTID = mSetEtcShireCarMente.Name _
        OrElse cMTID = mSetEtcCustomerCarMente.Name _
          Then

            '★(コントロールマスタ)の初期処理(必ず書く）
            If P_GlobalMenuControlStart(sender.name.ToString, Me) = False Then Exit Sub

            ' If the shared start returns False, the method exits before this point and no combo
            ' list is touched.
            cMTID = CType(sender, System.Windows.Forms.ToolStripMenuItem).Name
            If cMTID = mSetEtcSetHaikiryoUnit.Name Then
                'メニュー遅延対策

                S_JetMdbCloseDataMdb()   '一旦CLOSE
                ' The current selection is read before the lists are rebuilt, because
                ' S_SetComboBox_TblMfCarEtc replaces the items and would lose it.
                cBUF = CmbHaikiryoUnit.Text & ""
                cBUF1 = P_GetTextFrmComboBox(cBUF)
                cBUF = CmbHaikiryoUnit2.Text & ""
                Dim cBUF2 As String = P_GetTextFrmComboBox(cBUF)
                ' If the reopen fails, the user is told, the form closes, and both unit combos
                ' keep their old items.
                If P_JetMdbOpenDataMDB() = False Then
                    cBUF = "データベースOPENエラー" & vbNewLine & "処理を中止します。"
                    S_MsgBox(cBUF, "S", 1)
                    Close()
                    Exit Sub
                End If
                ' Both unit combos are filled from the same table group (1) as DropDownList, so
                ' the user can only choose an existing entry. The saved text is therefore restored
                ' by searching for its index, not by setting Text.
                S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit, 1, 5, 0, 0, ComboBoxStyle.DropDownList)
                S_SetComboBox_TblMfCarEtc(CmbHaikiryoUnit2, 1, 5, 0, 0, ComboBoxStyle.DropDownList)
                CmbHaikiryoUnit.SelectedIndex = P_SearchComboTextDelCode9(CmbHaikiryoUnit, cBUF1)
                CmbHaikiryoUnit2.SelectedIndex = P_SearchComboTextDelCode9(CmbHaikiryoUnit2, cBUF2)

            ElseIf cMTID = mSetEtcSetHensokuki.Name Then
                ' Same close, capture and reopen order as the unit branch, but for the
                ' transmission list.
                S_JetMdbCloseDataMdb()   '一旦CLOSE
                cBUF = CmbHensokuki.Text & ""
                cBUF1 = P_GetTextFrmComboBox(cBUF)
                If P_JetMdbOpenDataMDB() = False Then
                    cBUF = "データベースOPENエラー" & vbNewLine & "処理を中止します。"
                    S_MsgBox(cBUF, "S", 1)
                    Close()
                    Exit Sub
                End If
                ' The transmission combo is DropDown, so the saved text is put straight back into
                ' Text even if the rebuilt list (group 2) no longer contains it.
                S_SetComboBox_TblMfCarEtc(CmbHensokuki, 2, 5, 0, 0, ComboBoxStyle.DropDown)
                CmbHensokuki.Text = cBUF1 & ""
            ElseIf cMTID = mSetEtcSetRikuunkyoku.Name Then        '陸運局設定
                ' Same pattern as the transmission branch: the list is rebuilt from group 8 and
                ' the free-typed text is restored.
                S_JetMdbCloseDataMdb()   '一旦CLOSE
                cBUF = CmbRikuunKyoku.Text & ""
                cBUF1 = P_GetTextFrmComboBox(cBUF)
                If P_JetMdbOpenDataMDB() = False Then
                    cBUF = "データベースOPENエラー" & vbNewLine & "処理を中止します。"
                    S_MsgBox(cBUF, "S", 1)
                    Close()
                    Exit Sub
                End If
                S_SetComboBox_TblMfCarEtc(CmbRikuunKyoku, 8, 5, 0, 0, ComboBoxStyle.DropDown)
                CmbRikuunKyoku.Text = cBUF1 & ""
            End If

        End If
    End Sub
#End Region

#End Region

#Region "KeyDown"

    Private Sub S_CmdF10KeyRun()

    End Sub

    '何かあった場合もしかしたらFormKeyBaseへの修正が必要かも。あんまり使ってなかった。2009/11/6
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        '１０キーは、テーブル参照して設定無
        Select Case keyData
            ' Returning True marks F10 as handled, so the base class never processes it. Every
            ' other key goes to MyBase unchanged.
            Case System.Windows.Forms.Keys.F10
                Call S_CmdF10KeyRun()
                Return True
        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

#End Region

#Region "画面表示設定　P_FormSet()"
    ''' <summary>
    ''' 画面表示設定
    ''' </summary>
    ''' <remarks>
    ''' ・Pub変数の初期値を見やすいように設定	     2008/10/17
    ''' ・文字列切り替えIF判定修正　Ver08.01.05　2008/11/20
    ''' </remarks>
    Private Function P_FormSet() As Boolean
        ' Only the final step sets this to True. If any earlier assignment throws, the caller gets
        ' no return value at all.
        Dim bReturn As Boolean = False
        Dim cBUF As String

        Dim cGengoHante As String


        '2008/11/18
        If IsNumeric(Trim(PubStr新中区分(1) & Space(1))) = True Then
            ' The Trim(x & Space(1)) idiom turns a Nothing entry into "" before testing. A stored
            ' index such as "1" selects item 1 directly; any non-numeric value falls back to item
            ' 2.
            CmbShinChuKbn.SelectedIndex = Fix(Trim(PubStr新中区分(1) & Space(1)))
        Else
            CmbShinChuKbn.SelectedIndex = 2
        End If

        ' 2008/09/02 車両キー追加
        lblShireSharyoKey.Text = PubInt参照車両KEY(1)

        ' Fields with no special handling are copied as they are. Numeric arrays are converted to
        ' text by assignment.
        txtHikazeiYobiNm4.Text = PubStr非課税他4名称(1)
        txtHikazeiYobiKin4.Text = PubDec非課税他4(1)

        txtKatashikiNo.Text = PubStr型式指定番号(1) & ""  '型式指定番号      2008/09/11  2008/10/06
        txtRuibetsuNo.Text = PubStrW類別(1) & ""            '類別区分番号      2008/09/11  2008/10/06
        txtCarShamei.Text = PubStr車名(1)                 '車名
        txtCarShashu.Text = PubStr車種(1)                 '車種
        txtGrade.Text = PubStrグレード(1)               'グレード
        txtColor.Text = PubStr塗色(1)                  '塗色              2008/09/12
        ' Displacement is kept in two forms, and free text wins. For example, a typed "1500" is
        ' saved by P_Update as the number 1500 with blank text, so it comes back as "1500". A
        ' non-numeric entry is saved as text with the number 0 and comes back as that text. A
        ' saved 0 with blank text shows an empty box.
        If Trim(PubStrSoHaikiryoView1(1) & Space(1)) <> "" Then
            txtHaikiryo.Text = PubStrSoHaikiryoView1(1) & ""  '総排気量(実数)   2008/09/01
        ElseIf PubDblSoHaikiryo1(1) <> 0 Then
            txtHaikiryo.Text = PubDblSoHaikiryo1(1)  '総排気量              2008/09/01
        Else
            txtHaikiryo.Text = ""
        End If


        ' The unit combo is a DropDownList, so the stored unit text is matched to an item index by
        ' P_SearchComboTextDelCode9, not assigned.
        CmbHaikiryoUnit.SelectedIndex = P_SearchComboTextDelCode9(CmbHaikiryoUnit, PubStrHaikiryoUnit1(1))

        If Trim(PubStrSoHaikiryoView2(1) & Space(1)) <> "" Then
            txtHaikiryo2.Text = PubStrSoHaikiryoView2(1)  '総排気量(実数)   2008/09/01
        ElseIf PubDblSoHaikiryo2(1) <> 0 Then
            txtHaikiryo2.Text = PubDblSoHaikiryo2(1)  '総排気量              2008/09/01
        Else
            txtHaikiryo2.Text = ""
        End If

        CmbHaikiryoUnit2.SelectedIndex = P_SearchComboTextDelCode9(CmbHaikiryoUnit2, PubStrHaikiryoUnit2(1))

        txtDoor.Text = PubIntドア(1)                    'ドア              2008/09/01
        CmbHensokuki.Text = PubStr変速器(1) & ""

        txtKatashiki.Text = PubStr型式(1)                 '型式
        txtGendokiKatashiki.Text = PubStrGendokiKatashiki(1) '原動機型式  2008/09/11
        txtSobihin.Text = PubStr装備品(1)                '装備品

        ' Money values are shown with thousands separators, e.g. 1500000 becomes "1,500,000".
        cBUF = PubDecSharyoHontaiKin(1)                       '車両本体価格      2008/09/01
        txtSharyoHontaiKin.Text = P_NumFormatVB(cBUF, "#,##0")
        cBUF = PubDec自動車取得税(1)                        '自動車取得価格    2008/09/01
        txtJidoushaShtokuTaxkin.Text = P_NumFormatVB(cBUF, "#,##0")
        ' The tax label's name is looked up again on every display, stored back into its Pub slot,
        ' and then shown.
        PubStrShutokuzeiName(1) = P_GetTransTblShutokuzeiName(P_FormSet)
        lblShutokuzeiName.Text = PubStrShutokuzeiName(1)  '自動車取得税        2008/09/01


        CmbRikuunKyoku.Text = PubStr陸運局(1) & ""           '陸運局
        txtNumber1.Text = PubStr番号1(1)                '番号1
        txtNumberKigo.Text = PubStr記号(1)                '記号
        txtNumber2.Text = PubStr番号2(1)                '番号2
        txtShadaiBango.Text = PubStr車台番号(1)              '車台番号

        '2008/09/11
        If IsNumeric(Trim(PubStr元号(1) & Space(1))) = True Then
            ' P_Update saves the era combo's SelectedIndex, so saved data takes the numeric path.
            CmbGengo.SelectedIndex = Fix(Trim(PubStr元号(1) & Space(1)))      '元号             
        Else
            ' Letter codes are also accepted: S selects 1, H selects 2, and anything else,
            ' including blank, selects 0. Option Compare Text lets lowercase letters match too.
            cGengoHante = PubStr元号(1)
            Select Case cGengoHante
                Case "S"
                    CmbGengo.SelectedIndex = 1
                Case "H"
                    CmbGengo.SelectedIndex = 2
                Case Else
                    CmbGengo.SelectedIndex = 0
            End Select

        End If

        txtNenshiki_Katashiki.Text = PubStrNenshiki_Keishiki(1)  '年式・形式        2008/09/11

        ' Only numeric distances are shown. For example, "1200" is displayed as "1,200", and
        ' non-numeric text becomes blank.
        If IsNumeric(PubStrSokoKyori(1)) = True Then
            txtSokoKyori.Text = P_NumFormatVB((PubStrSokoKyori(1)), "#,##0") '車庫距離          2008/09/01
        Else
            txtSokoKyori.Text = ""
        End If



        '日付は表示時にFormatかける
        If P_IsDate(P_DateFormat2(Trim(PubStr車検有効期限(1) & ""), 0)) = True Then
            ' The stored inspection date is shown in format 4 only when it passes the date check,
            ' and a blank box is shown otherwise.
            txtShakenYukoKigen.Text = P_DateFormat(4, PubStr車検有効期限(1)) '車検有効期限        2008/09/01
        Else
            txtShakenYukoKigen.Text = ""
        End If

        '2008/11/18
        If IsNumeric(Trim(PubStr点検記録簿有無(1) & Space(1))) = True Then
            ' Same rule as 新中区分: a numeric value is used as the index, and anything else selects
            ' item 2.
            CmbTenkenboUmu.SelectedIndex = Fix(Trim(PubStr点検記録簿有無(1) & Space(1)))
        Else
            CmbTenkenboUmu.SelectedIndex = 2
        End If

        '2008/11/18
        If IsNumeric(Trim(PubStrShuHukuUmu(1) & Space(1))) = True Then
            CmbShuHukuUmu.SelectedIndex = Fix(Trim(PubStrShuHukuUmu(1) & Space(1)))
        Else
            CmbShuHukuUmu.SelectedIndex = 2
        End If

        '2008/11/18
        If IsNumeric(Trim(PubStr仕様区分(1) & Space(1))) = True Then
            CmbSiyoKubun.SelectedIndex = Fix(Trim(PubStr仕様区分(1) & Space(1)))
        Else
            ' P_Update saves this combo's Text, not its index, so saved data normally takes this
            ' branch. "現状" maps to 1, "整備" maps to 2, and other text maps to 0.
            If Trim(PubStr仕様区分(1) & Space(1)) = "現状" Then
                CmbSiyoKubun.SelectedIndex = 1
            ElseIf Trim(PubStr仕様区分(1) & Space(1)) = "整備" Then
                CmbSiyoKubun.SelectedIndex = 2
            Else
                CmbSiyoKubun.SelectedIndex = 0
            End If
        End If
        txtYobi2Nm.Text = PubStr予備2(1)                '予備２
        txtYobi2Money.Text = PubDecYobi2Money(1)        '予備２金額

        bReturn = True


        Return bReturn

    End Function
#End Region

#Region "更新処理(P_Update())"
    ''' <summary>
    ''' 更新処理
    ''' </summary>
    Private Function P_Update() As Boolean
        ' The result stays False unless every step below completes.
        P_Update = False

        ' Indexes are stored as strings, such as "2", which P_FormSet reads back through its
        ' IsNumeric path.
        PubStr新中区分(1) = CmbShinChuKbn.SelectedIndex.ToString

        PubInt参照車両KEY(1) = lblShireSharyoKey.Text     '参照車両KEY       2008/10/30

        PubStr非課税他4名称(1) = txtHikazeiYobiNm4.Text    '非課税他4名称          2007/24  2009/02/27
        PubDec非課税他4(1) = txtHikazeiYobiKin4.Text       '非課税他4              2007/24  2009/02/27

        ' The trailing-space idiom also turns a Nothing Text into "" before trimming.
        PubStr型式指定番号(1) = Trim(txtKatashikiNo.Text & Space(1))      '型式指定番号           2008/09/11
        PubStrW類別(1) = Trim(txtRuibetsuNo.Text & Space(1))              '類別区分番号           2008/09/11
        PubStr車名(1) = txtCarShamei.Text                '車名                   2008/09/01
        PubStr車種(1) = txtCarShashu.Text                '車種                   2008/09/01
        PubStrグレード(1) = txtGrade.Text                'グレード               2008/09/01
        PubStr塗色(1) = txtColor.Text                '塗色                   2008/09/01


        '--------------------------
        '総排気量変換(置換)
        '--------------------------
        If IsNumeric(Trim(txtHaikiryo.Text & Space(1))) = True Then
            ' A numeric entry clears the free-text form so that P_FormSet shows the number. The
            ' two forms are kept mutually exclusive.
            PubDblSoHaikiryo1(1) = CDbl(txtHaikiryo.Text)
            PubStrSoHaikiryoView1(1) = ""
        Else
            ' A non-numeric entry is kept verbatim, and the number is zeroed so P_FormSet shows
            ' this text.
            PubStrSoHaikiryoView1(1) = txtHaikiryo.Text

            PubDblSoHaikiryo1(1) = 0
        End If

        ' The unit text is passed through P_GetTextFrmComboBox, the same routine the menu handler
        ' uses before restoring the unit selection.
        PubStrHaikiryoUnit1(1) = P_GetTextFrmComboBox(CmbHaikiryoUnit.Text & "")

        If IsNumeric(Trim(txtHaikiryo2.Text & Space(1))) = True Then
            PubDblSoHaikiryo2(1) = CDbl(txtHaikiryo2.Text)
            PubStrSoHaikiryoView2(1) = ""
        Else
            PubStrSoHaikiryoView2(1) = txtHaikiryo2.Text
            PubDblSoHaikiryo2(1) = 0
        End If


        PubStrHaikiryoUnit2(1) = P_GetTextFrmComboBox(CmbHaikiryoUnit2.Text & "")

        '未設定の場合 0をセット
        If Not IsNumeric(Trim(txtDoor.Text & "")) Then txtDoor.Text = "0"

        '文字列(つながった数字)を数値に変換
        PubIntドア(1) = Trim(txtDoor.Text & "")                  'ドア                   2008/09/01

        ' The transmission value is stored as the typed text, because the combo is DropDown.
        PubStr変速器(1) = CmbHensokuki.Text & ""       '変速機                 2008/09/01

        PubStr型式(1) = txtKatashiki.Text               '型式                   2008/09/01
        PubStrGendokiKatashiki(1) = txtGendokiKatashiki.Text    '原動機型式    2014/03/17 2008/09/11
        '２重に=つきで文字列があって取得する場合これに
        '2.3.4.=～と合計して取得することになる。。
        'これを[(]付けの文字列を末尾まで=つきは取得するようにする。
        'それでもNGの場合は付箋つけるか?
        'この装備品も同じ。。
        'それか取得の時に後半文字列をなくしてしまうか？？
        PubStr装備品(1) = P_GetDeleteCrCode(txtSobihin.Text & "", "")             '装備品                 2008/09/01

        ' The decimal slots receive Text by implicit conversion.
        PubDecSharyoHontaiKin(1) = txtSharyoHontaiKin.Text      '車両本体価格           2008/09/01
        PubDec自動車取得税(1) = txtJidoushaShtokuTaxkin.Text    '自動車取得価格         2008/09/01

        PubStr陸運局(1) = CmbRikuunKyoku.Text & ""                    '陸運局
        PubStr番号1(1) = txtNumber1.Text                '番号1                  2008/09/01
        PubStr記号(1) = txtNumberKigo.Text                '記号                   2008/09/01
        PubStr番号2(1) = txtNumber2.Text                '番号2                  2008/09/01
        PubStr車台番号(1) = txtShadaiBango.Text              '車台番号               2008/09/01

        ' The era is stored as an index, and P_TransComboConst_Gengo below turns it into faMain's
        ' display text.
        PubStr元号(1) = CmbGengo.SelectedIndex                '元号                   2008/09/01
        PubStrNenshiki_Keishiki(1) = Trim(txtNenshiki_Katashiki.Text & Space(1))            '年式・形式             2008/09/11

        ' A non-numeric distance is stored as blank, which matches the blank display in P_FormSet.
        If IsNumeric(txtSokoKyori.Text) = True Then
            PubStrSokoKyori(1) = txtSokoKyori.Text          '車庫距離               2008/09/01
        Else
            PubStrSokoKyori(1) = ""
        End If

        ' The inspection date is stored as typed, and P_FormSet validates and formats it on
        ' display.
        PubStr車検有効期限(1) = txtShakenYukoKigen.Text        '車検有効期限                 2008/09/01
        PubStr点検記録簿有無(1) = CmbTenkenboUmu.SelectedIndex          '点検記録簿有無   2008/09/11
        PubStrShuHukuUmu(1) = CmbShuHukuUmu.SelectedIndex          '修復暦の有無        
        ' Text is stored here rather than the index, unlike the neighbouring combos, which is why
        ' P_FormSet matches 現状 and 整備.
        PubStr仕様区分(1) = CmbSiyoKubun.Text                   '仕様区分
        PubStr予備2(1) = txtYobi2Nm.Text                    '予備２
        PubDecYobi2Money(1) = txtYobi2Money.Text            '予備２金額


        '↓↓FormNyuryoku(入力画面)のみのデータに、値を入れること
        '↓↓消さないこと  Ver08.01.07
        faMain.txtCarShamei.Text = txtCarShamei.Text
        ' These copies update only faMain's screen text. faMain reads the Pub arrays separately
        ' during the recalculation below.
        faMain.txtCarShashu.Text = txtCarShashu.Text
        faMain.txtGrade.Text = txtGrade.Text
        faMain.txtColor.Text = txtColor.Text

        faMain.txtGengo.Text = P_TransComboConst_Gengo(PubStr元号(1), 2)
        faMain.txtNenshikiKatashiki.Text = txtNenshiki_Katashiki.Text 'ver102 20161006
        faMain.txtHaikiryo.Text = txtHaikiryo.Text
        faMain.txtHaikiryoUnit.Text = CmbHaikiryoUnit.Text
        faMain.txtSokoKyori.Text = txtSokoKyori.Text
        faMain.txtShakenLimitDate.Text = txtShakenYukoKigen.Text

        faMain.txtShinChuKbnNm.Text = CmbShinChuKbn.Text 'プリント出力用　2016/05/24
        faMain.txtShadaiBango.Text = PubStr車台番号(1) 'プリント出力用　2016/05/24
        ' The registration number is built by joining four parts with no separator, e.g. "X",
        ' "300", "a" and "1234" give "X300a1234".
        faMain.txtTorokuNo.Text = PubStr陸運局(1) + PubStr番号1(1) + PubStr記号(1) + PubStr番号2(1)
        faMain.txtYobi2Nm.Text = txtYobi2Nm.Text         '予備２ 2008/09/11
        ' The spare amount is formatted as it is copied, e.g. "25000" becomes "25,000".
        faMain.txtYobi2Money.Text = P_NumFormatVB(txtYobi2Money.Text, "#,##0")
        faMain.txtSharyoHontaiKakaku.Text = P_NumFormatVB(PubDecSharyoHontaiKin(1), "#,##0")

        '------------------------
        '合計
        '------------------------
        PubDecShohiyoHikazeiTotalKin(1) = PubDec検査登録(1) + PubDec車庫証明(1) + _
                                              PubDec下取車預法定費用(1) + PubDec自動車税額(1) + PubDec自動車取得税(1) + PubDec自動車重量税(1) + _
                                              PubDec下取車未納自動車税(1) + PubDecJAF(1) + PubDec自賠責保険料(1) + _
                                              PubDecW任意保険金合計(1) + PubDec非課税他1(1) + PubDec非課税他2(1) + PubDec非課税他3(1) + PubDec非課税他4(1)
        ' The total is computed only after this method has stored 自動車取得税 and 非課税他4, so the sum
        ' includes the values just edited.
        faMain.lblShohiyouHiKazeiKinKei.Text = P_NumFormatVB(PubDecShohiyoHikazeiTotalKin(1), "#,##0")

        ' faMain recalculates only after every Pub value and copied field above is in place.
        Call S_ReCalc_fMain(False)

        ' True tells the caller that all values were written and faMain was recalculated.
        P_Update = True


    End Function
#End Region
End Class
