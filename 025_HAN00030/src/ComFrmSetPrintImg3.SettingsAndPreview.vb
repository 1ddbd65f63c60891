' Loads the print settings held in the shared Pub* values into this form's controls, lets the user
' change them, and writes them back. P_FormSet fills textboxes, labels, check boxes, radio buttons
' and the printer list from those values, and P_Update copies the controls back and saves them
' through MjComPrinter.P_PrinterPutOfSetting. Font choices are kept as text in name, size, bold
' and italic labels, and S_ChangeFontImage turns those labels into Font objects on the preview
' labels. The address-kind radio buttons and the postal-code space check box call
' S_ChangeAdrsImage to rebuild the sample address. TextBox_Leave and P_DataCheck check the same
' three number boxes and colour bad ones red.
Option Explicit On

Partial Class ComFrmSetPrintImg3
    Inherits System.Windows.Forms.Form

    '太字の表記
    Private Const CnObjFontBoldTrue As String = "太字"
    '斜体の表記
    Private Const CnObjFontItalicTrue As String = "斜体"
    ''' <summary>
    ''' Address-kind radio buttons looked up by position; both loops over it start at index 1, so
    ''' the position of the checked button becomes the address kind number stored in
    ''' PubIntPutStyleAdrs.
    ''' </summary>
    Private ObjRbtnKbnAdrs() As RadioButton
    ''' <summary>
    ''' Filled by P_PrinterGetOfSetting when the form loads and passed again to
    ''' P_PrinterPutOfSetting on save, so both calls see the same flag.
    ''' </summary>
    Private ObjBlnWakutsuki As Boolean

    Public WithEvents lblFontImage1 As System.Windows.Forms.Label

    ''' <summary>
    ''' TEXTBOX使用可能な数値ではない場合に背景が赤くなります
    ''' （請求書のcontrolとは直接関係ありません)
    ''' </summary>
    Private Sub TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTop.Leave, txtLeft.Leave, txtStartPmm.Leave

        ' Only the three boxes listed in Handles reach this handler, so the cast cannot meet
        ' another control type.
        Dim ObjTxtOfData As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)

        Select Case CType(sender, System.Windows.Forms.TextBox).Name
            Case txtLeft.Name, txtTop.Name, txtStartPmm.Name 'コントロール名のチェック

                ' Appending "" turns a Nothing Text into an empty string before Trim, so a blank
                ' box falls into the non-numeric branch below.
                ObjTxtOfData.Text = Trim(ObjTxtOfData.Text & "")

                ' An empty box counts as non-numeric and only turns red; the text is left as typed
                ' so the user can correct it.
                If IsNumeric(ObjTxtOfData.Text) = False Then
                    '未入力や入力値が数字以外の場合
                    ObjTxtOfData.BackColor = System.Drawing.Color.Red  '背景色を赤

                Else
                    ObjTxtOfData.BackColor = System.Drawing.Color.White    '背景色を白
                    ' A valid number is rewritten with the pattern "0.0", so the box shows the
                    ' formatted value after focus leaves.
                    ObjTxtOfData.Text = MjComStringProc.P_NumFormatVB(ObjTxtOfData.Text, "0.0")    '数字のフォーマットチェック

                End If

            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' 住所区分ラジオボタン変更時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnKbn3.CheckedChanged, RbtnKbn4.CheckedChanged, RbtnKbn1.CheckedChanged, RbtnKbn2.CheckedChanged, RbtnKbn7.CheckedChanged, RbtnKbn8.CheckedChanged, RbtnKbn5.CheckedChanged, RbtnKbn6.CheckedChanged, RbtnKbn9.CheckedChanged, RbtnKbn12.CheckedChanged, RbtnKbn13.CheckedChanged, RbtnKbn10.CheckedChanged, RbtnKbn11.CheckedChanged, RbtnKbn15.CheckedChanged, RbtnKbn14.CheckedChanged, RbtnKbn17.CheckedChanged, RbtnKbn16.CheckedChanged
        ' CheckedChanged fires twice on each click, for the button losing its check and for the
        ' button gaining it; returning on the unchecked one rebuilds the sample only once.
        Dim ObjRbt As RadioButton = TryCast(sender, RadioButton)
        If ObjRbt Is Nothing Then Return
        If ObjRbt.Checked = False Then Return
        S_ChangeAdrsImage()
    End Sub


    ''' <summary>
    ''' 郵便番号間スペースを開ける場合変更時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChkPostNoSpace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPostNoSpace.CheckedChanged
        ' Toggling the space option rebuilds the sample address with the address kind that is
        ' currently selected.
        S_ChangeAdrsImage()
    End Sub

    ''' <summary>
    ''' 郵便番号間スペースを開ける場合、住所区分ｸﾘｯｸ時にサンプル住所の表示を変更する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub S_ChangeAdrsImage()
        ' IntAdrsKbn stays 0 when no button in the array is checked, and that 0 is what
        ' P_GetAddressFormat then receives.
        Dim IntLoop As Integer, IntAdrsKbn As Integer
        For IntLoop = 1 To UBound(ObjRbtnKbnAdrs)
            If ObjRbtnKbnAdrs(IntLoop).Checked = True Then
                IntAdrsKbn = IntLoop
                Exit For
            End If
        Next

        ' The check box is turned into the 1 or 0 flag that P_GetAddressFormat expects.
        Dim IntPnSpace As Integer
        If ChkPostNoSpace.Checked = True Then
            IntPnSpace = 1
        Else
            IntPnSpace = 0
        End If

        ' The sample is rebuilt only while the address preview label is shown; a hidden label
        ' keeps its old text.
        If lblFontImage4.Visible = True Then
            ' A one-element array is passed only to satisfy the call; this method reads back only
            ' the returned string.
            Dim StrArray(0) As String
            lblFontImage4.Text = MjComFunc.P_GetAddressFormat(IntAdrsKbn, IntPnSpace, StrArray)
        End If
    End Sub

    ''' <summary>
    ''' フォントイメージ書式変更処理（画像変更はサブプログラムへ）
    ''' </summary>
    Public Sub S_ChangeFontImage()
        Dim SngTmpFontSize As Single
        Dim StrTmpFontName As String
        Dim OpnTmpFontStyle As System.Drawing.FontStyle

        ' Each of the five preview labels is restyled only if it holds text; an empty preview
        ' keeps its current font. P_FormSet sets previews 0 and 3 to empty, so they are skipped
        ' unless their text is filled in elsewhere.
        If Trim(lblFontImage0.Text & "") <> "" Then
            '法人格フォントイメージあり（書式変更）
            StrTmpFontName = lblFontName0.Text
            ' The size label must hold a numeric string, or this conversion throws. P_FormSet
            ' fills it from a Double, for example 10.5 becomes "10.5".
            SngTmpFontSize = CType(lblFontSize0.Text, Single)
            If lblFontBold0.Text = CnObjFontBoldTrue Then
                '太字の場合

                If lblFontItalic0.Text = CnObjFontItalicTrue Then
                    '太字 かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    '太字の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold
                End If

            Else
                '太字でない場合

                If lblFontItalic0.Text = CnObjFontItalicTrue Then
                    '太字無し かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Italic
                Else
                    '標準（太字，斜体ともに無し）の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Regular
                End If
            End If
            ' The two label words combine into one FontStyle by Or-ing the flags, for example bold
            ' plus italic gives Bold Or Italic. Any word other than the CnObjFont* constants
            ' counts as not set.
            lblFontImage0.Font = New System.Drawing.Font(StrTmpFontName, SngTmpFontSize, OpnTmpFontStyle)
        End If

        If Trim(lblFontImage1.Text & "") <> "" Then
            '自社名フォントイメージあり（更新）

            StrTmpFontName = lblFontName1.Text
            SngTmpFontSize = CType(lblFontSize1.Text, Single)

            If lblFontBold1.Text = CnObjFontBoldTrue Then
                '太字の場合

                If lblFontItalic1.Text = CnObjFontItalicTrue Then
                    '太字 かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    '太字の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold
                End If

            Else
                '太字でない場合

                If lblFontItalic1.Text = CnObjFontItalicTrue Then
                    '太字無し かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Italic
                Else
                    '標準（太字，斜体ともに無し）の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Regular
                End If

            End If
            ' Same rule as the corporate-type preview, using the set 1 labels.
            lblFontImage1.Font = New System.Drawing.Font(StrTmpFontName, SngTmpFontSize, OpnTmpFontStyle)
        End If

        If Trim(lblFontImage2.Text & "") <> "" Then
            '部署名1フォントイメージあり（更新）

            StrTmpFontName = lblFontName2.Text
            SngTmpFontSize = CType(lblFontSize2.Text, Single)

            If lblFontBold2.Text = CnObjFontBoldTrue Then
                '太字の場合

                If lblFontItalic2.Text = CnObjFontItalicTrue Then
                    '太字 かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    '太字の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold
                End If

            Else
                '太字でない場合

                If lblFontItalic2.Text = CnObjFontItalicTrue Then
                    '太字無し かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Italic
                Else
                    '標準（太字，斜体ともに無し）の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Regular
                End If

            End If
            ' Same rule, using the set 2 labels.
            lblFontImage2.Font = New System.Drawing.Font(StrTmpFontName, SngTmpFontSize, OpnTmpFontStyle)
        End If

        If Trim(lblFontImage3.Text & "") <> "" Then
            '代表者名フォントイメージあり（書式変更）

            StrTmpFontName = lblFontName3.Text
            SngTmpFontSize = CType(lblFontSize3.Text, Single)

            If lblFontBold3.Text = CnObjFontBoldTrue Then
                '太字の場合

                If lblFontItalic3.Text = CnObjFontItalicTrue Then
                    '太字 かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    '太字の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold
                End If

            Else
                '太字でない場合

                If lblFontItalic3.Text = CnObjFontItalicTrue Then
                    '太字無し かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Italic
                Else
                    '標準（太字，斜体ともに無し）の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Regular
                End If

            End If
            ' Same rule, using the set 3 labels.
            lblFontImage3.Font = New System.Drawing.Font(StrTmpFontName, SngTmpFontSize, OpnTmpFontStyle)
        End If

        If Trim(lblFontImage4.Text & "") <> "" Then
            '住所フォントイメージあり（書式変更）

            StrTmpFontName = lblFontName4.Text
            SngTmpFontSize = CType(lblFontSize4.Text, Single)

            If lblFontBold4.Text = CnObjFontBoldTrue Then
                '太字の場合

                If lblFontItalic4.Text = CnObjFontItalicTrue Then
                    '太字 かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic
                Else
                    '太字の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Bold
                End If

            Else
                '太字でない場合

                If lblFontItalic4.Text = CnObjFontItalicTrue Then
                    '太字無し かつ 斜体の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Italic
                Else
                    '標準（太字，斜体ともに無し）の場合
                    OpnTmpFontStyle = System.Drawing.FontStyle.Regular
                End If

            End If
            ' Same rule for the address sample, whose text comes from P_GetAddressFormat rather
            ' than from a user name.
            lblFontImage4.Font = New System.Drawing.Font(StrTmpFontName, SngTmpFontSize, OpnTmpFontStyle)
        End If

    End Sub

    ''' <summary>
    ''' フォームロード時
    ''' </summary>
    ''' <param name="InStgrReportKey">複数帳票時、データ部分を変える時に必要</param>
    ''' <returns></returns>
    Private Function P_FormSet(ByVal InStgrReportKey As String) As Boolean
        ' Only the last statement sets the result to True and nothing returns early, so the
        ' function returns True unless a call throws.
        Dim BlnFunction As Boolean = False
        ' Runs first because the Pub* values read below are what this call fills for the report
        ' key.
        MjComPrinter.P_PrinterGetOfSetting(ObjStrReportKey, ObjBlnWakutsuki)


        ' Margins are shown unformatted here; TextBox_Leave applies the "0.0" format only once the
        ' user leaves a box.
        txtTop.Text = CType(PubDblTopMargine, String)
        txtLeft.Text = CType(PubDblLeftMargine, String)

        '法人格データイメージ
        lblFontImage0.Text = ""
        ' For each font set, bold and italic are stored as label words: the CnObjFont* word when
        ' on and "標準" when off. P_Update and S_ChangeFontImage compare against these words.
        lblFontName0.Text = PubStrFontNameHojinkaku
        lblFontSize0.Text = CType(PubDblFontSizeHojinkaku, String)
        If PubBlnFontBoldHojinkaku = True Then
            lblFontBold0.Text = CnObjFontBoldTrue
        Else
            lblFontBold0.Text = "標準"
        End If

        If PubBlnFontItalicHojinkaku = True Then
            lblFontItalic0.Text = CnObjFontItalicTrue
        Else
            lblFontItalic0.Text = "標準"
        End If

        '自社名1データイメージ
        lblFontImage1.Text = PubStr_UserName1
        lblFontName1.Text = PubStrFontNameJisha1
        lblFontSize1.Text = CType(PubDblFontSizeJisha1, String)

        If PubBlnFontBoldJisha1 = True Then
            lblFontBold1.Text = CnObjFontBoldTrue
        Else
            lblFontBold1.Text = "標準"
        End If

        If PubBlnFontItalicJisha1 = True Then
            lblFontItalic1.Text = CnObjFontItalicTrue
        Else
            lblFontItalic1.Text = "標準"
        End If

        '自社名2データイメージ
        lblFontImage2.Text = PubStr_UserName2
        lblFontName2.Text = PubStrFontNameJisha2
        lblFontSize2.Text = CType(PubDblFontSizeJisha2, String)

        If PubBlnFontBoldJisha2 = True Then
            lblFontBold2.Text = CnObjFontBoldTrue
        Else
            lblFontBold2.Text = "標準"
        End If

        If PubBlnFontItalicJisha2 = True Then
            lblFontItalic2.Text = CnObjFontItalicTrue
        Else
            lblFontItalic2.Text = "標準"
        End If

        '代表者データイメージ
        lblFontImage3.Text = ""
        lblFontName3.Text = PubStrFontNameDaihyosha
        lblFontSize3.Text = CType(PubDblFontSizeDaihyosha, String)

        If PubBlnFontBoldDaihyosha = True Then
            lblFontBold3.Text = CnObjFontBoldTrue
        Else
            lblFontBold3.Text = "標準"
        End If

        If PubBlnFontItalicDaihyosha = True Then
            lblFontItalic3.Text = CnObjFontItalicTrue
        Else
            lblFontItalic3.Text = "標準"
        End If

        '住所データイメージ
        lblFontName4.Text = PubStrFontNameAdrs
        lblFontSize4.Text = CType(PubDblFontSizeAdrs, String)

        If PubBlnFontBoldAdrs = True Then
            lblFontBold4.Text = CnObjFontBoldTrue
        Else
            lblFontBold4.Text = "標準"
        End If

        If PubBlnFontItalicAdrs = True Then
            lblFontItalic4.Text = CnObjFontItalicTrue
        Else
            lblFontItalic4.Text = "標準"
        End If

        ' Setting Checked raises ChkPostNoSpace_CheckedChanged, which can rebuild the sample
        ' before the radio button below is restored; the explicit rebuild at the end gives the
        ' final text.
        ChkPostNoSpace.Checked = PubBlnAdrsPnSpace
        ' The stored address kind is applied only if it fits in the button array; a larger value
        ' leaves every button as it was.
        If PubIntPutStyleAdrs <= UBound(ObjRbtnKbnAdrs) Then
            ObjRbtnKbnAdrs(PubIntPutStyleAdrs).Checked = True
        End If
        ' The sample is built from the stored values rather than from the controls, so it is
        ' correct even when the radio button above was not set.
        Dim StrArray(0) As String
        lblFontImage4.Text = MjComFunc.P_GetAddressFormat(PubIntPutStyleAdrs, CType(PubBlnAdrsPnSpace, Integer), StrArray)

        ' With no saved printer, the printer name from P_PrinterGetUsing is used instead, and only
        ' when it is not blank.
        If Trim(PubStrUsingPrinter & "") = "" Then
            PubStrDefaultPrinter = MjComPrinter.P_PrinterGetUsing
            If Trim(PubStrDefaultPrinter & "") <> "" Then
                PubStrUsingPrinter = PubStrDefaultPrinter
            End If
        End If

        ' Starting the search at -1 makes FindStringExact scan from the first item. If the name is
        ' not found, nothing is selected, which P_Update then treats as using P_PrinterGetUsing.
        Dim IntListIdx As Integer = 0
        ListBoxPrinter.ClearSelected()
        If Trim(PubStrUsingPrinter & "") <> "" Then
            IntListIdx = -1
            IntListIdx = ListBoxPrinter.FindStringExact(PubStrUsingPrinter, IntListIdx)

            If IntListIdx <> -1 Then
                ListBoxPrinter.SetSelected(IntListIdx, True)
            End If

        End If


        'チェックボックス ON OFF 
        Check1TopInfo.Checked = PubBlnTopInfomation
        Check2CustomerTel.Checked = PubBlnCustomerTel
        Check3DaihyoNm.Checked = PubBlnDaihyousha

        'ラジオボタン 選択
        If PubIntStartPositionKbn = 1 Then
            RbtnStartP1Top.Checked = True
        Else
            RbtnStartP2Btm.Checked = True
        End If

        'DB 保持値 pubDoble でString に変換
        txtStartPmm.Text = MjComStringProc.P_NumFormatVB(PubDblStrrtPositonMM, "#0.0")

        '文字数調整のための部分は請求書より削除

        lblInfoCaution.Text = "変更結果により文字落ちや想定外の改行また日本語が正しく表示できない場合があるので必ずテスト印刷を行って下さい。"
        ' The caution text is set on every load and tells the user to run a test print after
        ' changes.
        BlnFunction = True


        Return BlnFunction
    End Function

    ''' <summary>
    ''' 終了（閉じる）クリック時
    ''' </summary>
    ''' <param name="InStgrReportKey">複数帳票時、データ部分を変える時に必要</param>
    ''' <returns></returns>
    Private Function P_Update(ByVal InStgrReportKey As String) As Boolean

        ' A margin that is not numeric is saved as 10 by P_CheckDobuleString, for example "abc"
        ' gives 10.0 and " 12.5 " gives 12.5.
        PubDblTopMargine = P_CheckDobuleString(txtTop.Text)
        PubDblLeftMargine = P_CheckDobuleString(txtLeft.Text)

        '法人格データイメージ
        PubStrFontNameHojinkaku = lblFontName0.Text
        ' Font sizes go through the same fallback, so an unreadable size label saves as 10.
        PubDblFontSizeHojinkaku = P_CheckDobuleString(lblFontSize0.Text)

        If lblFontBold0.Text = CnObjFontBoldTrue Then
            PubBlnFontBoldHojinkaku = True
        Else
            PubBlnFontBoldHojinkaku = False
        End If

        If lblFontItalic0.Text = CnObjFontItalicTrue Then
            PubBlnFontItalicHojinkaku = True
        Else
            PubBlnFontItalicHojinkaku = False
        End If

        '自社名1データイメージ
        lblFontImage1.Text = PubStr_UserName1
        ' Bold and italic flags are True only when the label holds exactly the CnObjFont* word;
        ' "標準" or any other text gives False.
        PubStrFontNameJisha1 = lblFontName1.Text
        PubDblFontSizeJisha1 = P_CheckDobuleString(lblFontSize1.Text)

        If lblFontBold1.Text = CnObjFontBoldTrue Then
            PubBlnFontBoldJisha1 = True
        Else
            PubBlnFontBoldJisha1 = False
        End If

        If lblFontItalic1.Text = CnObjFontItalicTrue Then
            PubBlnFontItalicJisha1 = True
        Else
            PubBlnFontItalicJisha1 = False
        End If

        '自社名2データイメージ
        PubStrFontNameJisha2 = lblFontName2.Text
        PubDblFontSizeJisha2 = P_CheckDobuleString(lblFontSize2.Text)

        If lblFontBold2.Text = CnObjFontBoldTrue Then
            PubBlnFontBoldJisha2 = True
        Else
            PubBlnFontBoldJisha2 = False
        End If

        If lblFontItalic2.Text = CnObjFontItalicTrue Then
            PubBlnFontItalicJisha2 = True
        Else
            PubBlnFontItalicJisha2 = False
        End If

        '代表者データイメージ
        PubStrFontNameDaihyosha = lblFontName3.Text
        PubDblFontSizeDaihyosha = P_CheckDobuleString(lblFontSize3.Text)

        If lblFontBold3.Text = CnObjFontBoldTrue Then
            PubBlnFontBoldDaihyosha = True
        Else
            PubBlnFontBoldDaihyosha = False
        End If

        If lblFontItalic3.Text = CnObjFontItalicTrue Then
            PubBlnFontItalicDaihyosha = True
        Else
            PubBlnFontItalicDaihyosha = False
        End If

        '住所データイメージ
        PubStrFontNameAdrs = lblFontName4.Text
        PubDblFontSizeAdrs = P_CheckDobuleString(lblFontSize4.Text)

        If lblFontBold4.Text = CnObjFontBoldTrue Then
            PubBlnFontBoldAdrs = True
        Else
            PubBlnFontBoldAdrs = False
        End If

        If lblFontItalic4.Text = CnObjFontItalicTrue Then
            PubBlnFontItalicAdrs = True
        Else
            PubBlnFontItalicAdrs = False
        End If

        If ChkPostNoSpace.Checked = True Then
            PubBlnAdrsPnSpace = True
        Else
            PubBlnAdrsPnSpace = False
        End If

        ' If no address button is checked, the loop exits without a match and PubIntPutStyleAdrs
        ' keeps its previous value.
        Dim IntLoop As Integer
        For IntLoop = 1 To UBound(ObjRbtnKbnAdrs)
            If ObjRbtnKbnAdrs(IntLoop).Checked = True Then
                PubIntPutStyleAdrs = IntLoop
                Exit For
            End If
        Next

        ' With no list selection, the printer name comes from P_PrinterGetUsing rather than being
        ' left empty.
        If ListBoxPrinter.SelectedItem Is Nothing = True Then
            PubStrUsingPrinter = MjComPrinter.P_PrinterGetUsing
        Else
            PubStrUsingPrinter = ListBoxPrinter.SelectedItem.ToString
        End If

        If Check1TopInfo.Checked = True Then
            PubBlnTopInfomation = True
        Else
            PubBlnTopInfomation = False
        End If

        If Check2CustomerTel.Checked = True Then
            PubBlnCustomerTel = True
        Else
            PubBlnCustomerTel = False
        End If

        If Check3DaihyoNm.Checked = True Then
            PubBlnDaihyousha = True
        Else
            PubBlnDaihyousha = False
        End If

        ' Any state other than RbtnStartP1Top checked is stored as 2, which matches the else
        ' branch P_FormSet uses when restoring.
        If RbtnStartP1Top.Checked = True Then
            PubIntStartPositionKbn = 1
        Else
            PubIntStartPositionKbn = 2
        End If

        ' Unlike the margins, a non-numeric start position is not replaced with 10; the previous
        ' value is kept.
        If IsNumeric(Trim(txtStartPmm.Text & "")) = True Then
            PubDblStrrtPositonMM = CDbl(Trim(txtStartPmm.Text & ""))
        End If

        '文字数調整のための部分は請求書より削除

        P_Update = MjComPrinter.P_PrinterPutOfSetting(InStgrReportKey, ObjBlnWakutsuki)

        '開発元の場合画像更新
        If PubStr_UserName1 = "見本商事株式会社" And PubStr_PostNo = "100-0000" Then
            ' Runs after the settings are saved, and only when both the user name and the postal
            ' code match the fixed values in the condition.
            S_UpdateJishaImage()
        End If

    End Function

    ''' <summary>
    ''' 中央データ、座標データの型チェック
    ''' </summary>
    ''' <param name="InStrData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function P_CheckDobuleString(ByVal InStrData As String) As Double
        Dim DblData As Double

        ' 10 is the fallback for blank or non-numeric input, and callers cannot tell it apart from
        ' a typed 10.
        DblData = 10
        ' Trimming and appending "" lets blank or Nothing input reach the fallback instead of
        ' throwing in CDbl.
        If IsNumeric(Trim(InStrData & "")) = True Then
            DblData = CDbl(Trim(InStrData & ""))
        End If
        Return DblData
    End Function

    ''' <summary>
    ''' レイアウトチェック
    ''' </summary>
    ''' <returns>OK:true NG:false</returns>
    Private Function P_DataCheck() As Boolean
        ' BlnFunction stays False on every early Exit Function, so the first failed box makes the
        ' whole check return False.
        Dim BlnFunction As Boolean = False

        Dim StrMessage As String = ""

        ' CObj makes the With block late-bound, which is why the lower-case .text and .backcolor
        ' members still resolve at run time.
        With CObj(txtTop)

            If .Visible = True Then
                .text = Trim(.text & "")
                .backcolor = System.Drawing.Color.White
                ' The colour is reset to white before each test, so a box that was red from an
                ' earlier failure clears once its value passes.
                If MjComStringProc.P_CheckNumericWithName("上余白", .text, 100, 0, 1, 1, StrMessage) = False Then
                    .Focus()
                    .backcolor = System.Drawing.Color.Red
                    ' Checking stops at the first failure, in the order top, left, start position,
                    ' and focus moves to that box; later boxes are not checked or recoloured.
                    Exit Function
                End If
            End If
        End With

        With CObj(txtLeft)

            If .Visible = True Then
                .text = Trim(.text & "")
                .backcolor = System.Drawing.Color.White
                If MjComStringProc.P_CheckNumericWithName("左余白", .text, 100, 0, 1, 1, StrMessage) = False Then
                    .Focus()
                    .backcolor = System.Drawing.Color.Red
                    Exit Function
                End If
            End If
        End With

        ' The start position goes through the same check with 50 in place of 100; a hidden box is
        ' skipped, as with the margins.
        With CObj(txtStartPmm)
            If .Visible = True Then
                .text = Trim(.text & "")
                .backcolor = System.Drawing.Color.White
                If MjComStringProc.P_CheckNumericWithName("出力開始位置", .text, 50, 0, 1, 1, StrMessage) = False Then
                    .Focus()
                    .backcolor = System.Drawing.Color.Red
                    Exit Function
                End If
            End If
        End With

        ' Reached only when every visible box has passed.
        BlnFunction = True

        Return BlnFunction

    End Function

    ''' <summary>
    ''' 自社名画像選択ボタンクリック時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnSelPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelPic.Click

        '初期処理
        PubBlnCtrl001 = True             '初期処理を行なう
        ' These shared Pub* values are the input to ComFrmPicSelect and must be set before
        ' ShowDialog opens it.
        PubStrCtrl001 = "" '親フォルダ
        PubStrCtrl002 = "" '子フォルダ
        PubStrCtrl003 = "自社名出力用 画像選択"         '表題
        ' Reset to 0 so that leaving the dialog without a choice reads as a cancel below.
        PubIntCtrl001 = 0                '選択されたラジオボタンの返り値

        'フォームを開く
        My.Forms.ComFrmPicSelect.ShowDialog()

        '選択がキャンセルされた場合は、処理終了
        If PubIntCtrl001 = 0 Then
            ' A value of 0 after the modal dialog closes means nothing was chosen, so the current
            ' picture setting is left unchanged.
            Exit Sub
        End If

        ' A result of 1 passes mode 2 and a path joined from the two folder values the dialog
        ' returned.
        If PubIntCtrl001 = 1 Then
            S_PicControlChange(2, PubStrCtrl001 & PubStrCtrl002)

        Else
            ' Any other non-zero result passes mode 1 with an empty path.
            S_PicControlChange(1, "")
        End If

    End Sub

End Class
