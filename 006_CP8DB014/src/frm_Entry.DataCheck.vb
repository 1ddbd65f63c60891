' Validates the entry form's fields in one fixed order before registration, covering the received
' vehicle, the party it was received from and the party it was paid out to. When the ChkFlg1 check
' box is off, every check is skipped and the result is True. Otherwise each field is normalized,
' its background reset to white, and checked. The first failure usually paints the control red,
' moves focus to it and returns False, so later fields are not examined. The tab control is
' switched between groups of checks, and the first tab is selected again once all checks pass.
Imports System
Imports System.Math
Imports System.Data.SqlClient

Imports CP8DB014.MjCommon
Imports CP8DB014.MjComTranslator
Imports CP8DB014.MjComFunc
Imports CP8DB014.MjComStringProc
Imports CP8DB014.ComMjCmbFunc
Imports CP8DB014.ComMjDspFunc
Imports CP8DB014.ComMjMsgBox
Imports CP8DB014.ComMjCtrlFunc
Imports CP8DB014.ComMjExecDB
Imports CP8DB014.ComMjTxtFileOut8
Imports CP8DB014.ComMjExcelFileOut8
Imports CP8DB014.ComMjSearchFunc


Partial Public Class frm_Entry
    Inherits Form

#Region " データチェック処理 "

    ''' <summary>
    ''' データチェック処理
    ''' </summary>
    ''' <returns>True:正常、False:エラー</returns>
    ''' <remarks></remarks>
    Private Function P_DataCheck() As Boolean
        ' Holds the message text for the checks that show their own message through S_MsgBox; the
        ' other checks leave the message to the shared helper they call.
        Dim wkS As String           'ワーク用
        ' Typed as Object, so .text, .BackColor and .Focus are resolved late at run time. One
        ' variable can then serve both text boxes and combo boxes, and the casing of the property
        ' names does not matter.
        Dim wkObj As Object         'チェック対象コントロール
        ' The result starts as False, so every Exit Function below reports an error; only the
        ' skipped-check branch and the final assignment turn it True.
        P_DataCheck = False         'データチェック結果(False:エラー)

        '>>>ＣＨＥＣＫ区分がＯＦＦ
        If ChkFlg1.Checked = False Then
            ' With the check box off, no field is trimmed or recolored, and the data goes on
            ' exactly as entered.
            P_DataCheck = True
            Exit Function
            '>>>ＣＨＥＣＫ区分がＯＮ
        Else

            '受入日付 チェック
            wkObj = txtBoughtDate
            ' Appending a space and then trimming turns Nothing or blank text into an empty
            ' string. The trimmed value is written back into the control, so later code reads the
            ' normalized text.
            wkObj.text = Trim(wkObj.text & Space(1))
            ' Resetting to white first clears a red mark left by an earlier failed run of this
            ' check.
            wkObj.BackColor = Color.White
            ' A filled-in date is passed to P_GetLimitDateCheckForSubPrj with the arguments 10 and
            ' 1; on False the field is marked red and no message is shown from this method. An
            ' empty date is rejected here as required, with a message.
            If Trim(wkObj.Text & Space(1)) <> "" Then
                '未来日付チェック
                If MjComFunc.P_GetLimitDateCheckForSubPrj(10, 1, wkObj.Text & "", "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            Else
                wkS = "受入日付 は必須入力です。"
                ' Every S_MsgBox call in this method passes "S" and 1 along with the text.
                Call S_MsgBox(wkS, "S", 1)
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入区分 チェック
            wkObj = CmbBoughtKbn
            ' The combo's text is tested, not its SelectedIndex, so any non-empty typed text
            ' satisfies this required check.
            wkObj.text = Trim(wkObj.text & "")

            wkObj.BackColor = Color.White
            If wkObj.text = "" Then
                wkS = "受入区分 は必須入力です。"
                Call S_MsgBox(wkS, "S", 1)
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入代価 チェック
            wkObj = txtBoughtPrice
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Trim(wkObj.text & Space(1)) <> "" Then
                ' A filled-in amount must pass P_CheckNumericWithName with the bounds 999999999
                ' and -999999999, so negative amounts get through this step. An empty price is not
                ' checked at all.
                If MjComStringProc.P_CheckNumericWithName("受入代価", wkObj.text, 999999999, -999999999, 0, 1, "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If

                ' CDbl runs only after the numeric check has passed. A negative amount such as
                ' -5000 raises a Yes/No question. Answering No refocuses the box and returns False
                ' without painting it red, while Yes continues to the next check.
                If CDbl(wkObj.text) < 0 Then
                    If ComMjMsgBox.P_MsgYorN("受入代価 がマイナス金額です。" & vbNewLine & "このまま登録して宜しいですか？", 0, 1) = False Then
                        wkObj.Focus()
                        Exit Function
                    End If
                End If
            End If


            '数量 チェック
            wkObj = txtSuryo
            wkObj.text = Trim(wkObj.text & "")

            wkObj.BackColor = Color.White
            ' Quantity never fails. Any text that IsNumeric rejects, including an empty box or
            ' "abc", is replaced by "1". A numeric value such as "3" or "2.5" is kept as it is,
            ' with no range check.
            If IsNumeric(Trim(wkObj.text & "")) = False Then
                wkObj.text = "1"
            End If

            '車名(購入) チェック
            wkObj = txtCarShameiBoughtName1
            wkObj.text = Trim(wkObj.text & Space(1))

            wkObj.BackColor = Color.White
            ' Among the P_CheckString calls in this method, only the car name and the receiving
            ' party's name pass True as the last argument; all the others pass False. The fourth
            ' argument is the per-field limit handed to the helper, 50 here.
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "車名", 50, True) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If


            '車種(購入) チェック
            wkObj = txtCarShashuBoughtName2
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            ' Car type, model code, chassis number, grade and color use the same optional text
            ' check and differ only in the limit passed: 50, 20, 30, 30 and 20.
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "車種", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '型式(購入) チェック
            wkObj = txtKatashikiBoughtName4
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "型式", 20, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '車台番号(購入) チェック
            wkObj = txtShadaiBangoBoushtNotes1
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "車台番号", 30, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            'グレード(購入) チェック
            wkObj = txtGradeTypeBoughtName3
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "グレード", 30, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '塗色(購入) チェック
            wkObj = txtColorBoushtNotes2
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "塗色", 20, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '走行距離(購入) チェック
            wkObj = txtSokoKyoriBoushtNotes5
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Trim(wkObj.text & "") <> "" Then
                ' Mileage is checked only when filled, with bounds 9999999 and 0, so a negative
                ' distance fails.
                If MjComStringProc.P_CheckNumericWithName("走行距離", wkObj.text, 9999999, 0, 0, 1, "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '初登録年(年)(購入)
            wkObj = txtNenshiki_KatashikiEEBoushtNotes4
            ' Unlike most fields, the year text is not trimmed back into the box; the tests below
            ' trim only for their comparisons.
            wkObj.BackColor = Color.White
            wkObj.BackColor = Color.White
            ' A filled-in year must be numeric and above zero. "abc" fails the first test, "0" or
            ' "-3" fail the second, and "5" passes both before the era is checked.
            If Trim(wkObj.Text & "") <> "" Then
                '入力あり
                '年に数値以外を入力可能であった不具合を対応
                If IsNumeric(Trim(wkObj.Text & Space(1))) = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    wkS = "初登録年" & " に誤りがあります。 " & "数値外エラー"
                    Call S_MsgBox(wkS, "S", 1)
                    Exit Function
                End If

                '0が入力されるとエラーとならない不具合対応
                If CDbl(wkObj.Text) <= 0 Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    wkS = "初登録年" & " に誤りがあります。 " & "数値エラー"
                    Call S_MsgBox(wkS, "S", 1)
                    Exit Function
                End If

                ' A valid year still needs the era combo filled. On failure, focus goes to the era
                ' combo while the red mark goes on the year box.
                If Trim(CmbGengoBoushtNotes3.Text & "") = "" Then
                    '年だけ入力エラー
                    Call CmbGengoBoushtNotes3.Focus()
                    wkS = "初登録年" & " 設定時は " & "初登録年の元号を設定して下さい。"
                    Call S_MsgBox(wkS, "S", 1)
                    wkObj.BackColor = Color.Red
                    Exit Function
                End If
            Else
                ' The reverse pairing: an era chosen with no year is also an error. The year and
                ' era therefore pass only when both are empty or both are set.
                If Trim(CmbGengoBoushtNotes3.Text & "") <> "" Then
                    '元号入力あり 年が未入力の場合エラー
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    wkS = "初登録年" & " に誤りがあります。 " & "元号設定時 は 年" _
                    & " を設定して下さい。"
                    Call S_MsgBox(wkS, "S", 1)
                    Exit Function
                End If
            End If

            '陸運局等登録事務所の名称(登録)
            wkObj = CmbRikuunKyokuBoushtNotes6
            wkObj.text = Trim(wkObj.text & Space(1))

            wkObj.BackColor = Color.White
            ' The registration office name is checked with a limit of 4.
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "陸運局等登録事務所の名称", 4, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '登録番号種別(登録) チェック
            wkObj = txtNumber1BoushtNotes8
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Trim(wkObj.text & Space(1)) <> "" Then
                ' The registration class number accepts 0 to 999 when filled; a blank box passes.
                If MjComStringProc.P_CheckNumericWithName("登録番号種別(3桁)", wkObj.text, 999, 0, 0, 1, "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '登録番号記号(登録) チェック
            wkObj = txtNumberKigoBoushtNotes7
            ' Trimming with & "" gives the same result as the & Space(1) form used elsewhere.
            wkObj.text = Trim(wkObj.text & "")
            wkObj.BackColor = Color.White
            ' The registration letter is checked with a limit of 1.
            If MjComStringProc.P_CheckString(wkObj.text, 1, "登録番号記号", 1, False) = False Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '登録番号(登録) チェック
            wkObj = txtNumber2BoushtNotes9
            wkObj.text = Trim(wkObj.text & "")
            wkObj.BackColor = Color.White
            If Trim(wkObj.text & Space(1)) <> "" Then
                ' The registration number accepts 0 to 9999 when filled; blank passes.
                If MjComStringProc.P_CheckNumericWithName("登録番号(4桁)", wkObj.text, 9999, 0, 0, 1, "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '装備品(その他事項) チェック
            wkObj = txtSobihinBoushtNotes10
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            ' Equipment, damage notes and remarks each use a limit of 200.
            If MjComStringProc.P_CheckString(wkObj.text, 1, "装備品", 200, False) = False Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If


            '傷等(その他事項) チェック
            wkObj = txtKizuBoushtNotes11
            wkObj.text = Trim(wkObj.text & "")
            wkObj.BackColor = Color.White
            If MjComStringProc.P_CheckString(wkObj.text, 1, "傷等", 200, False) = False Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '備考(その他事項) チェック
            wkObj = txtNotesBoushtNotes12
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If MjComStringProc.P_CheckString(wkObj.text, 1, "その他", 200, False) = False Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            ' Selecting the first tab page here means a failure in any check up to the next switch
            ' leaves that page showing. The vehicle checks above run with whichever page was
            ' already selected.
            TabControl1.SelectedIndex = 0

            '受入相手 顧客区分 チェック
            If CmbBoughtKbnCustomer.SelectedIndex < 0 Then
                ' A SelectedIndex below zero means no list item is chosen, so typed text that
                ' matches no item still fails this check.
                wkS = "受入相手の顧客区分は必ず選択して下さい。"
                Call S_MsgBox(wkS, "S", 1)
                CmbBoughtKbnCustomer.BackColor = Color.Red
                CmbBoughtKbnCustomer.Focus()
                Exit Function
            End If

            '受入相手名 チェック
            wkObj = txtBoughtCutomerName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            ' The receiving party's name passes True as the last argument, unlike its group name,
            ' which passes False.
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手名", 60, True) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手の所属名 チェック
            wkObj = txtBoughtCustomerGroupName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手の所属名", 60, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手 フリガナ
            wkObj = txtBoughtCustomerKana
            ' Kana is never rejected. It is converted by P_GetFuriganaString and then cut by
            ' P_GetStringLeft with 15, so overlong input is shortened silently.
            wkObj.text = MjComStringProc.P_GetFuriganaString(wkObj.text)
            wkObj.text = MjComStringProc.P_GetStringLeft(wkObj.text, 15)
            wkObj.BackColor = Color.White

            '受入相手の担当者名 チェック
            wkObj = txtBoughtCustomerStaffName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手の担当者名", 40, False) Then
                wkObj.Focus()
                Exit Function
            End If

            '受入相手の年齢 チェック
            wkObj = txtBoughtAge
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Trim(wkObj.text & "") <> "" Then
                ' Age is checked only when filled, with bounds 149 and 10. An ideographic space
                ' (ChrW(12288)) and a normal space are appended to the label passed to the helper.
                If MjComStringProc.P_CheckNumericWithName("受入相手の年齢" & ChrW(12288) & " ", wkObj.text, 149, 10, 0, 1, "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '受入相手の職業 チェック
            wkObj = txtBoughtKindOfWork
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手の職業", 50, False) Then
                wkObj.Focus()
                Exit Function
            End If

            '受入相手の郵便番号 チェック
            wkObj = txtBoughtPostNo
            wkObj.text = Trim(wkObj.text & "")
            wkObj.BackColor = Color.White
            ' An empty postal code skips both checks. Otherwise more than 7 characters is
            ' rejected, so "1234567" passes but a hyphenated "123-4567" (8 characters) fails.
            If wkObj.text = "" Then
            Else
                If Len(wkObj.text) <> 0 Then
                    If Len(wkObj.text) > 7 Then
                        wkS = "受入相手の郵便番号" & " は " & CStr(7) & " 文字までしか入力できません。"
                        Call S_MsgBox(wkS, "S", 1)
                        wkObj.BackColor = Color.Red
                        wkObj.Focus()
                        Exit Function
                    End If
                End If

                '都道府県・市区町村名漢字の取得
                If MjComTranslator.P_GetTransPostNoPrefCityNm(Trim(wkObj.Text & Space(1)), Trim(txtBoughtCityCd.Text & ""), 0) = "" Then
                    ' This message follows an empty result from P_GetTransPostNoPrefCityNm, which
                    ' is called with the trimmed postal code and the text of txtBoughtCityCd. The
                    ' lookup runs only after the length check has passed.
                    wkS = "入力された 受入相手の郵便番号 は辞書に存在しません。"
                    Call S_MsgBox(wkS, "S", 1)
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '受入相手住所 地域名(町域名) チェック
            wkObj = txtBoughtChoikiName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手住所の町域名", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手住所 番地等 チェック
            wkObj = txtBoughtBanchi
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手住所の番地等", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手住所 ビル名 チェック
            wkObj = txtBoughtBuillName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手住所のビル名", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手住所 部屋番号 チェック
            wkObj = txtBoughtRoomNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手住所の部屋番号", 20, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手の電話番号 チェック
            wkObj = txtBoughtTelNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            ' Phone, fax and mobile numbers go through P_CheckTelephoneString, while the extension
            ' number uses plain P_CheckString; all four pass 15.
            If Not MjComStringProc.P_CheckTelephoneString(wkObj.text, 1, "受入相手の電話番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If


            '受入相手の内線番号 チェック
            wkObj = txtBoughtTel_InSideNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手の内線番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手のFAX番号 チェック
            wkObj = txtBoughtTel_FaxNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckTelephoneString(wkObj.text, 1, "受入相手のFAX番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '受入相手の携帯電話番号 チェック
            wkObj = txtBoughtTel_CellNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckTelephoneString(wkObj.text, 1, "受入相手の携帯電話番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If


            '受入相手の確認方法 チェック
            CmbKakuninMethod1.BackColor = Color.White
            txtKakuninMethod2.BackColor = Color.White
            ' At least one of the confirmation method combo and its spare text box must be
            ' non-empty. When both are empty, both are painted red and focus goes to the combo.
            If Trim(CmbKakuninMethod1.Text & "") = "" And Trim(txtKakuninMethod2.Text & "") = "" Then
                wkS = "受入相手の確認方法または確認方法予備は" _
                & "必ず選択または入力して下さい。"
                Call S_MsgBox(wkS, "S", 1)
                CmbKakuninMethod1.BackColor = Color.Red
                txtKakuninMethod2.BackColor = Color.Red
                CmbKakuninMethod1.Focus()
                Exit Function
            End If

            '確認方法
            wkObj = CmbKakuninMethod1
            wkObj.text = Trim(wkObj.text & "")

            wkObj.BackColor = Color.White
            ' Each confirmation field is then checked on its own with a limit of 30, so a filled
            ' combo does not excuse an overlong spare text.
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手確認方法", 30, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '確認方法ほか memo
            wkObj = txtKakuninMethod2
            wkObj.text = Trim(wkObj.text & "")

            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "受入相手確認方法予備", 30, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            ' Index 1 shows the second page while the paying-out party's fields are checked.
            TabControl1.SelectedIndex = 1

            '払出相手 名称
            wkObj = txtSaledCutomerName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            ' Unlike the receiving party, the paying-out party's name passes False, the same as
            ' the optional fields.
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手名", 60, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手の所属名 チェック
            wkObj = txtSaledCustomerGroupName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手の所属名", 60, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手 フリガナ
            wkObj = txtSaledCustomerKana
            ' Same silent conversion and cut to 15 as the receiving party's kana.
            wkObj.text = MjComStringProc.P_GetFuriganaString(wkObj.text)
            wkObj.text = MjComStringProc.P_GetStringLeft(wkObj.text, 15)
            wkObj.BackColor = Color.White

            '払出相手の担当者名 チェック
            wkObj = txtSaledCustomerStaffName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手の担当者名", 40, False) Then
                wkObj.Focus()
                Exit Function
            End If

            '払出相手の郵便番号 チェック
            wkObj = txtSaledPostNo
            wkObj.text = Trim(wkObj.text & "")
            wkObj.BackColor = Color.White
            ' Same rules as the receiving postal code, but the lookup uses txtSaledCityCd.
            If wkObj.text = "" Then
            Else
                If Len(wkObj.text) <> 0 Then
                    If Len(wkObj.text) > 7 Then
                        wkS = "払出相手の郵便番号" & " は " & CStr(7) & " 文字までしか入力できません。"
                        Call S_MsgBox(wkS, "S", 1)
                        wkObj.BackColor = Color.Red
                        wkObj.Focus()
                        Exit Function
                    End If
                End If

                '都道府県・市区町村名漢字の取得
                If MjComTranslator.P_GetTransPostNoPrefCityNm(Trim(wkObj.Text & Space(1)), Trim(txtSaledCityCd.Text & ""), 0) = "" Then
                    wkS = "入力された 払出相手の郵便番号 は辞書に存在しません。"
                    Call S_MsgBox(wkS, "S", 1)
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '払出相手住所 地域名(町域名) チェック
            wkObj = txtSaledChoikiName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手住所の町域名", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手住所 番地等 チェック
            wkObj = txtSaledBanchi
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手住所の番地等", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手住所 ビル名 チェック
            wkObj = txtSaledBuillName
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手住所のビル名", 50, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手住所 部屋番号 チェック
            wkObj = txtSaledRoomNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手住所の部屋番号", 20, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手の電話番号 チェック
            wkObj = txtSaledTelNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            ' The paying-out phone, fax and mobile numbers mirror the receiving side, with 15 for
            ' each.
            If Not MjComStringProc.P_CheckTelephoneString(wkObj.text, 1, "払出相手の電話番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If


            '払出相手の内線番号 チェック
            wkObj = txtSaledTel_InSideNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckString(wkObj.text, 1, "払出相手の内線番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手のFAX番号 チェック
            wkObj = txtSaledTel_FaxNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckTelephoneString(wkObj.text, 1, "払出相手のFAX番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出相手の携帯電話番号 チェック
            wkObj = txtSaledTel_CellNo
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Not MjComStringProc.P_CheckTelephoneString(wkObj.text, 1, "払出相手の携帯電話番号", 15, False) Then
                wkObj.BackColor = Color.Red
                wkObj.Focus()
                Exit Function
            End If

            '払出日付 チェック
            wkObj = txtSaledDate
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Trim(wkObj.Text & Space(1)) <> "" Then
                ' The paying-out date is optional. When filled, it goes through the same helper as
                ' the receiving date, but with 13 instead of 10 as the first argument.
                If MjComFunc.P_GetLimitDateCheckForSubPrj(13, 1, wkObj.Text & "", "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '払出区分 チェック
            wkObj = CmbSaledKbn
            wkObj.text = Trim(wkObj.text & "")

            wkObj.BackColor = Color.White
            ' The category is needed only together with a date. A filled date with an empty
            ' category fails, while a category with no date, or both empty, passes.
            If wkObj.text = "" Then
                If Trim(txtSaledDate.Text & "") <> "" Then
                    wkS = "払出日付 設定時は 払出区分 も入力して下さい。"
                    Call S_MsgBox(wkS, "S", 1)
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If
            End If

            '払出代価 チェック
            wkObj = txtSaledPrice
            wkObj.text = Trim(wkObj.text & Space(1))
            wkObj.BackColor = Color.White
            If Trim(wkObj.text & Space(1)) <> "" Then
                ' Same bounds and negative-amount confirmation as the receiving price, and
                ' likewise skipped when empty.
                If MjComStringProc.P_CheckNumericWithName("払出代価", wkObj.text, 999999999, -999999999, 0, 1, "") = False Then
                    wkObj.BackColor = Color.Red
                    wkObj.Focus()
                    Exit Function
                End If

                If CDbl(wkObj.text) < 0 Then
                    If ComMjMsgBox.P_MsgYorN("払出代価 がマイナス金額です。" & vbNewLine & "このまま登録して宜しいですか？", 0, 1) = False Then
                        wkObj.Focus()
                        Exit Function
                    End If
                End If

            End If
            ' All checks have passed, so the first tab page is shown again before success is
            ' reported.
            TabControl1.SelectedIndex = 0
            P_DataCheck = True          '正常

        End If
    End Function

#End Region

End Class
