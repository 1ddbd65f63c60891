' Validates the vehicle entry fields of this form before they are used, collecting every problem
' into one message instead of stopping at the first. P_DataCheck first resets each checked
' control's background to white, then trims text and runs length, numeric and date checks through
' shared helper modules. Each failing control is painted red and given focus, and its message line
' is appended to a running error string. If any error text was collected, one message box shows it
' all and the function returns False; otherwise it returns True. Option Strict Off is needed
' because the controls are handled through an Object variable and late-bound BackColor, Text and
' Focus calls.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frm_SubCar
    Inherits System.Windows.Forms.Form
#Region "データチェックします。"

    '******************************************************************************
    '* 処理概要             : データチェックします。
    '* 引き数               : NON
    '* 戻り値               : True  = データ正常
    '*                      : False = データ異常
    '******************************************************************************
    Private Function P_DataCheck() As Boolean
        ' Declared as Object so one variable can point at text boxes and combo boxes alike, with
        ' members resolved at run time.
        Dim CTL_point As Object
        Dim intMapPoint As Integer
        'true:エラーなし、false:エラーあり
        P_DataCheck = False
        Dim sMsg As String
        sMsg = ""
        Dim sErrMsg As String       'エラーメッセージ
        sErrMsg = ""

        '次項目文字列チェック
        CTL_point = txtCarShamei
        ' Clearing to white first means red marks left by an earlier failed check disappear once
        ' the field is valid on this run.
        CTL_point.BackColor = System.Drawing.Color.White
        ' Appending a space before trimming makes a Nothing or whitespace-only Text reduce to an
        ' empty string; only non-blank text is written back trimmed.
        If Trim(CTL_point.Text & Space(1)) = "" Then
        Else
            CTL_point.Text = Trim(CTL_point.Text)
        End If

        '次項目文字列チェック
        CTL_point = txtCarShashu
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        Else
            CTL_point.Text = Trim(CTL_point.Text)
        End If

        '次項目文字列チェック
        CTL_point = txtKatashiki
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        Else
            CTL_point.Text = Trim(CTL_point.Text)
        End If

        '次は　コンボボックス　陸運局 
        intMapPoint = 0
        CTL_point = CmbRikuunKyoku
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If

        CTL_point = txtNumberKigo
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If

        CTL_point = txtNumber1
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If


        CTL_point = txtNumber2
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If

        CTL_point = txtShadaiBango
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If

        CTL_point = CmbRikuunKyoku
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If

        CTL_point = txtSokoKyori
        CTL_point.BackColor = System.Drawing.Color.White
        If Trim(CTL_point.Text & Space(1)) = "" Then
        End If
        ' These controls are only validated further down, but they are reset here too so every
        ' checked field starts this run without an old red mark.
        CTL_point = txtKatashikiNo
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = txtRuibetsuNo
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = txtDateToroku
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = txtShonenNen
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = CmbShonenGengo
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = CmbShonenTuki
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = txtGendokiKatashiki
        CTL_point.BackColor = System.Drawing.Color.White
        CTL_point = txtShakenYukoKigen
        CTL_point.BackColor = System.Drawing.Color.White

        '文字列
        CTL_point = txtKatashikiNo
        ' Text is trimmed and written back before measuring, so leading or trailing spaces never
        ' count toward the six-character limit.
        CTL_point.Text = Trim(CTL_point.Text)
        Dim strMst_Chk As String = ""
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '型式指定番号
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 6, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "型式指定番号 " & "は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            ' Every failing control calls Focus, so focus ends on the last failing field in check
            ' order; if both this field and the mileage fail, the mileage box keeps focus while
            ' this message still appears first.
            CTL_point.Focus()
        End If
        CTL_point = txtRuibetsuNo
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '類別区分番号
        strMst_Chk = ""
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 6, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "類別区分番号 " & "は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()
        End If

        CTL_point = txtNumberKigo
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '登録番号・記号
        strMst_Chk = ""
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 2, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "登録番号・記号" & "は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()

        End If

        Dim strMstErrMsg As String '登録エラーメッセージ受け取り
        '登録番号１
        strMstErrMsg = ""
        '２桁の数値チェック
        If Not MjComFunc.P_ChecckCarTorokuNumberPlateBunruiNo(False, Trim(txtNumber1.Text & ""), strMstErrMsg) Then
            ' When the helper fails without a reason, a fixed wording is used so the error list
            ' never gets an empty line.
            If Trim(strMstErrMsg & "") = "" Then
                strMstErrMsg = "分類番号に誤りがあります。"
            End If

            sErrMsg = sErrMsg & strMstErrMsg & vbCrLf
            txtNumber1.BackColor = System.Drawing.Color.Red
            txtNumber1.Focus()

        End If

        CTL_point = txtNumber2
        CTL_point.Text = Trim(CTL_point.Text)

        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '登録番号２
        strMst_Chk = ""
        ' The helper's reason text is discarded here and replaced by a fixed four-digit wording.
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 4, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "登録番号２は４桁以下の数値を設定して下さい。" & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()
        End If

        CTL_point = txtDateToroku
        CTL_point.Text = Trim(CTL_point.Text)
        '日付コントロールに値が有れば日付チェックを行います。
        strMst_Chk = ""
        ' Blank dates are allowed; only a non-blank entry goes to the date helper.
        If Trim(CTL_point.Text & Space(1)) <> "" Then
            '日付チェック
            If ComMjRegistEtc.P_GetLimitDateCheck(10, 0, CTL_point.Text() & "", strMst_Chk) = False Then
                'エラー処理
                CTL_point.BackColor = System.Drawing.Color.Red
                CTL_point.Focus()

                ' The field-specific line comes first, followed by the helper's own explanation on
                ' the next line.
                sErrMsg = sErrMsg & "登録/交付年月日 に誤りがあります。" & vbCrLf & _
                        strMst_Chk & vbCrLf

            End If
        End If
        ' A year without an era is rejected, and the era combo is the control marked red.
        CTL_point = CmbShonenGengo
        '元号が無い場合
        If Trim(CTL_point.Text & Space(1)) = "" Then
            '空白チェック
            If Trim(txtShonenNen.Text() & Space(1)) <> "" Then
                'エラー処理
                CTL_point.BackColor = System.Drawing.Color.Red
                CTL_point.Focus()
                sErrMsg = sErrMsg & "初年度登録年 設定時は元号を設定して下さい。" & vbCrLf
            End If
        Else
            '元号はある。年を見る。
            '空白チェック
            If Not (Trim(txtShonenNen.Text() & Space(1)) = "") Then
                '数値判定
                If IsNumeric(txtShonenNen.Text) = True Then
                    ' Only era index 1 has an upper limit: a year of 64 passes and 65 fails. Index
                    ' 2 and any other index add no check here.
                    Select Case CmbShonenGengo.SelectedIndex
                        Case 1
                            ' IsNumeric was already tested above, so CDbl here only sees numeric
                            ' text.
                            If CDbl(txtShonenNen.Text) >= 65 Then
                                ' Both the era and the year are marked because the error concerns
                                ' their combination, but focus goes to the year box.
                                CmbShonenGengo.BackColor = System.Drawing.Color.Red
                                txtShonenNen.BackColor = System.Drawing.Color.Red
                                txtShonenNen.Focus()
                                sErrMsg = sErrMsg & "初年度登録年 の元号と年の関係に誤りがあります。" & vbCrLf
                            End If
                        Case 2
                    End Select
                End If
            End If
        End If

        ' Any non-blank year must be numeric; when the era is set, a non-numeric year is reported
        ' only by this check, since the range check above is skipped for it.
        CTL_point = txtShonenNen
        CTL_point.Text = Trim(CTL_point.Text)
        '値が設定されている場合のみチェックしてエラーであればエラー
        If Trim(CTL_point.Text & Space(1)) <> "" Then
            CTL_point.Text = Trim(CTL_point.Text & Space(1))
            '数値判定
            If IsNumeric(CTL_point.Text) = False Then
                'エラー処理
                CTL_point.BackColor = System.Drawing.Color.Red
                CTL_point.Focus()
                sErrMsg = sErrMsg & "初年度登録年 は数値を設定して下さい。" & vbCrLf
            End If
        End If


        CTL_point = txtKatashiki
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '型式１
        strMst_Chk = ""
        ' Model is limited to 20 characters, vehicle type and vehicle name below to 50, and
        ' chassis number and engine model to 30.
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 20, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "型式は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()

        End If

        CTL_point = txtCarShashu
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '車種
        strMst_Chk = ""
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 50, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "車種は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()

        End If
        CTL_point = txtCarShamei
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '車名
        strMst_Chk = ""
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 50, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "車名は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()

        End If
        CTL_point = txtShadaiBango
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '車台番号
        strMst_Chk = ""
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 30, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "車台番号は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()
        End If

        CTL_point = txtGendokiKatashiki
        CTL_point.Text = Trim(CTL_point.Text)
        '数値項目桁数チェックを行います。
        '強制置き換え無し
        '原動機の型式
        strMst_Chk = ""
        If Not MjComFunc.P_CheckLengthOutMsg(CTL_point.Text(), 30, strMst_Chk) Then
            'エラー処理
            sErrMsg = sErrMsg & "原動機の型式は" & strMst_Chk & vbCrLf
            CTL_point.BackColor = System.Drawing.Color.Red
            CTL_point.Focus()

        End If
        ' Mileage may be blank; otherwise it must be numeric and below ten million.
        CTL_point = txtSokoKyori
        CTL_point.Text = Trim(CTL_point.Text)
        '走行距離
        '値が設定されている場合のみチェックしてエラーであればエラー、１０００万以上はエラー
        If Trim(CTL_point.Text & Space(1)) <> "" Then
            CTL_point.Text = Trim(CTL_point.Text & Space(1))
            '数値判定
            If IsNumeric(CTL_point.Text) = False Then
                'エラー処理
                CTL_point.BackColor = System.Drawing.Color.Red
                CTL_point.Focus()
                sErrMsg = sErrMsg & "走行距離は数値を設定して下さい。" & vbCrLf
            ElseIf CDbl(Trim(CTL_point.Text & "")) >= 10000000 Then
                'エラー処理
                CTL_point.BackColor = System.Drawing.Color.Red
                CTL_point.Focus()
                sErrMsg = sErrMsg & "走行距離は1000万未満の数値を設定して下さい。" & vbCrLf
                CTL_point.Text = Trim(CTL_point.Text & Space(1))
            End If
        End If

        CTL_point = txtShakenYukoKigen
        CTL_point.Text = Trim(CTL_point.Text)
        '日付コントロールに値が有れば日付チェックを行います。
        strMst_Chk = ""
        ' The expiry date uses the same helper as the registration date but with a different first
        ' argument, and again only non-blank text is checked.
        If Trim(CTL_point.Text & Space(1)) <> "" Then
            '日付チェック
            If ComMjRegistEtc.P_GetLimitDateCheck(1, 0, CTL_point.Text() & "", strMst_Chk) = False Then
                'エラー処理
                CTL_point.BackColor = System.Drawing.Color.Red
                CTL_point.Focus()

                sErrMsg = sErrMsg & "車検満了日に誤りがあります。" & vbCrLf & _
                        strMst_Chk & vbCrLf

            End If
        End If

        'データチェックがエラーならばメッセージを表示します。
        If sErrMsg <> "" Then
            ' All collected lines are shown together in one box, and the result stays False.
            Call ComMjMsgBox.S_MsgBox(sErrMsg, "S", 1)
        Else
            If sMsg <> "" Then
            End If
            ' Success is reported only when no check added any error text.
            P_DataCheck = True
        End If

    End Function
#End Region

End Class
