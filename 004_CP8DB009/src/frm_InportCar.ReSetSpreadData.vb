' Normalizes every row of the import grid on FpSpread1's active sheet in one pass before the rows
' are used. For each cell, the column index picks a rule: trim, limit the text, check a numeric
' range, format a date, or map a code. Input that fails the rule is replaced by a fixed default
' for that column. Columns 86 to 93 receive lookup results and display labels derived from earlier
' columns, and several code columns are then overwritten with their label text. Column 0 of each
' row collects a running text of every correction, which decides the cell's yellow highlight and
' note at row end. Option Strict Off is what lets the Object cell values be concatenated with ""
' and passed straight to Int and CInt.
Option Strict Off
Option Explicit On

Partial Public Class frm_InportCar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each row, walks the columns from 0 upward, so a rule that reads another column (case 94
    ''' reads 61 and 68) sees it already normalized only when that column's index is lower. Columns
    ''' with no Case, such as 0, 83 and 86 to 93, are not touched by the column loop itself, which
    ''' is why values written into 86 to 93 by earlier cases survive the pass. After each row it
    ''' updates progress, lets window events run and checks ObjBlnStop so the run can be abandoned.
    ''' </summary>
    Private Sub S_ReSetSpreadData()
        '※※※データ最終変換（日付、数字補正、必須データチェック 等）※※※'

        Dim LineCnt As Integer
        Dim i As Integer
        Dim WkShashu As String                                                  '自動車種別  
        Dim WkYoto As String                                                    '用途  
        Dim WkShiyou As String                                                  '自家事業用別 
        Dim WkNenryou As String                                                 '燃料  
        ' Besides the body-shape lookup result, StrTyp is reused in cases 78 to 82 to hold the
        ' image slot number "1" to "5" for the missing-file note, so its value means nothing from
        ' one case to the next.
        Dim StrTyp As String                                                    '車体形状 
        ' Holds the customer code returned by P_GetTransCustomerFrmConvertMemo; the code treats -1
        ' as "no match", and any other value is written into column 2.
        Dim wkNo As Integer


        '****************************************
        '画面表示行ループ
        '****************************************
        For LineCnt = 0 To FpSpread1.ActiveSheet.RowCount - 1
            '****************************************
            '列ループ
            '****************************************
            'ただし、未処理列もあり'
            For i = 0 To FpSpread1.ActiveSheet.ColumnCount - 1


                ' The column position alone fixes which rule applies, so inserting or moving a
                ' sheet column shifts every rule after it, including the hard-coded targets 0, 83,
                ' 86 to 93 and 94.
                Select Case i
                    Case 1      '処理ｽﾃｰﾀｽ"
                        ' Column 1 is replaced by what P_GetStringLeft returns for a limit of 30;
                        ' correction notes go to column 0, not here.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 30)
                    Case 2      '得意先略称"
                        ' Text that is not numeric is looked up as a name or old code; a numeric
                        ' value is first tried directly as a customer code in the Else branch.
                        ' Trim with & "" turns a Nothing cell into an empty string, which
                        ' IsNumeric rejects, so an empty cell also takes this lookup path.
                        If Not IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then

                            'ver2.0.0.5 インポート元プログラムでコードが読み込める場合もあり'
                            wkNo = MjComTranslator.P_GetTransCustomerFrmConvertMemo((Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") + vbTab), 1)
                            ' On no match the cell takes lblCustCode2's back colour, and the note
                            ' is appended to column 0 before the cell is overwritten with "0", so
                            ' the note keeps the value read. Example: "ABC" with no match leaves
                            ' "...読込値=ABC" in column 0 and "0" in column 2.
                            If wkNo = -1 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Me.lblCustCode2.BackColor
                                FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "関連顧客データ無し0を設定します 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            Else
                                ' On a match the cell takes lblCustCode3's colour and the found
                                ' code, and column 86 is filled from P_GetTransCustomer with that
                                ' new code and argument 3. Here too the note is written before the
                                ' overwrite, so it records the original text.
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Me.lblCustCode3.BackColor
                                FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "関連顧客データ旧コードで有り新コードを設定します 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = wkNo
                                FpSpread1.ActiveSheet.Cells(LineCnt, 86).Value = MjComTranslator.P_GetTransCustomer(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""), 3)
                            End If

                        Else

                            ' A numeric value is resolved directly first, filling column 86 from
                            ' P_GetTransCustomer(code, 3). Only an empty result sends the value on
                            ' to the fallback lookup below.
                            FpSpread1.ActiveSheet.Cells(LineCnt, 86).Value = MjComTranslator.P_GetTransCustomer(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""), 3)
                            If Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 86).Value & "") = "" Then

                                'ver2.0.0.5 インポート元プログラムでコードが読み込める場合もあり'
                                wkNo = MjComTranslator.P_GetTransCustomerFrmConvertMemo((Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") + vbTab), 1)
                                ' The fallback repeats the non-numeric branch, so a numeric old
                                ' code can still be mapped to a new one. When both lookups fail,
                                ' the cell becomes "0" and column 86 keeps the empty direct
                                ' result.
                                If wkNo = -1 Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Me.lblCustCode2.BackColor
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "関連顧客データ無し0を設定します 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf
                                    FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                                Else
                                    FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Me.lblCustCode3.BackColor
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "関連顧客データ旧コードで有り新コードを設定します 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf
                                    FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = wkNo
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 86).Value = MjComTranslator.P_GetTransCustomer(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""), 3)
                                End If

                            End If
                        End If

                    Case 3      '車番''
                        ' Columns 3 and 4 are limited by the field ObjCnIntRecUp rather than a
                        ' literal, so their length follows whatever that field holds when this
                        ' runs.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, ObjCnIntRecUp)
                    Case 4      '勤怠No   '
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, ObjCnIntRecUp)
                    ' Accepted codes are compared as exact trimmed strings, so "01" or "1.0" count
                    ' as out of range and become "1". The note appended for column 5 carries no
                    ' read value, unlike those for columns 6 and 7.
                    Case 5      '自動車種別'
                        '--- Start Adds 2009.04.30 その他の車種は非対応の為、範囲以外の場合は小型と設定
                        '01小型  02普通  03軽自動車  04特種用途  05大型特殊
                        If ((Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "1")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "2")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "3")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "4")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "5"))) Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "1"
                            FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "自動車種別範囲外の為、小型を設定" & vbCrLf
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                        End If

                        ' WkShashu reads the already normalized code, so it is one of "1" to "5",
                        ' and the Else branch is reached only for "1". Example: " 3 " is trimmed
                        ' to "3", column 88 becomes "軽自動車", and column 5 then holds "軽自動車".
                        WkShashu = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                        If WkShashu = "2" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 88).Value = "普通"
                        ElseIf WkShashu = "3" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 88).Value = "軽自動車"
                        ElseIf WkShashu = "4" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 88).Value = "特種用途"
                        ElseIf WkShashu = "5" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 88).Value = "大型特殊"
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, 88).Value = "小型"
                        End If

                        ' After this line neither column 5 nor column 88 holds the digit, only the
                        ' label text, so anything reading column 5 later must expect a label.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 88).Value

                    ' Uses the same pattern as column 5 with codes "1" to "7" and default "1".
                    ' Here the note is appended before the overwrite, so it records the rejected
                    ' input: "9" gives "...読込値=9", then "乗用" in columns 89 and 6.
                    Case 6      '用途'
                        '--- Start Adds 2009.04.30 その他の車種は非対応の為、範囲以外の場合は乗用と設定
                        '01乗用  02貨物  03乗合  04特殊  05貸渡  06幼児専用  07建設機械 
                        If ((Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "1")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "2")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "3")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "4")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "5")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "6")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "7"))) Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "用途範囲外の為、乗用を設定 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "1"
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                        End If

                        WkYoto = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                        If WkYoto = "2" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "貨物"
                        ElseIf WkYoto = "3" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "乗合"
                        ElseIf WkYoto = "4" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "特殊"
                        ElseIf WkYoto = "5" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "貸渡"
                        ElseIf WkYoto = "6" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "幼児専用"
                        ElseIf WkYoto = "7" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "建設機械"
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value = "乗用"
                        End If

                        ' Column 6 now holds the label from column 89 instead of its code.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 89).Value

                    ' Only "1" and "2" are accepted; anything else, including a blank cell,
                    ' becomes "1" with a note. An empty input therefore ends as "自家用" in columns
                    ' 90 and 7.
                    Case 7      '自家事業用別'
                        '--- Start Adds 2009.04.30 その他の車種は非対応の為、範囲以外の場合は自家用と設定
                        '01自家  02事業  空白(Not空白＝事業)
                        If ((Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "1")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "2"))) Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "自家・事業用の別範囲外の為、自家用を設定 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "1"
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                        End If

                        WkShiyou = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                        If WkShiyou = "2" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 90).Value = "事業用"
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, 90).Value = "自家用"
                        End If

                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 90).Value

                    ' Column 8 keeps its numeric code, and only column 87 receives the looked-up
                    ' text. Int rounds the value down before CInt, so "2.7" looks up 2 while the
                    ' cell still shows "2.7". A value outside the Integer range makes CInt raise
                    ' OverflowException.
                    Case 8      '車体形状'
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            StrTyp = MjComTranslator.P_GetTransTblMfCarEtc(3100, CInt(Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))), 0)                              '変換
                            ' An empty result from P_GetTransTblMfCarEtc counts as an unknown
                            ' code: the note records the original value, the cell is reset to "1",
                            ' and column 87 is looked up again with 1. The fallback text therefore
                            ' depends on code 1 existing in table 3100.
                            If StrTyp <> "" Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, 87).Value = StrTyp
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "車体形状範囲外の為、箱型を設定 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf                 '処理ｽﾃｰﾀｽ（Note）
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "1"
                                FpSpread1.ActiveSheet.Cells(LineCnt, 87).Value = MjComTranslator.P_GetTransTblMfCarEtc(3100, CInt(Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))), 0)                              '変換
                            End If
                        Else
                            ' Non-numeric input, including an empty cell, takes the same fallback
                            ' as an unknown code, so a blank column 8 always ends as "1" with a
                            ' note.
                            FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "車体形状範囲外の為、箱型を設定 読込値=" & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") & vbCrLf                 '処理ｽﾃｰﾀｽ（Note）
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "1"
                            FpSpread1.ActiveSheet.Cells(LineCnt, 87).Value = MjComTranslator.P_GetTransTblMfCarEtc(3100, CInt(Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))), 0)                              '変換
                        End If

                    Case 9      '類別区分番号'
                        ' Column 9 is replaced by what P_GetStringLeft returns for a limit of 4.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 4)
                    Case 10     '有効期間_月
                        ' The range test runs on Int of the text, but the stored value is the
                        ' trimmed text itself. So "12.9" passes (Int gives 12) and is kept as
                        ' "12.9", while "-0.5" fails because Int rounds down to -1. Failing input
                        ' becomes an empty string here, not "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999 Then                      '有効期間_月
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End If
                    Case 11     '有効期間_年  '
                        ' Column 11 is limited to 1 through P_GetStringLeft on the raw cell value.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 1)
                    Case 12     '有効期間終了_月'
                        ' Column 12 uses the same check as column 10 but with an upper bound of
                        ' 9999; failures again become an empty string.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999 Then                   '有効期間_月
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End If
                    Case 13     '使用者''
                        ' Columns 13 to 16 pass the raw cell Object to P_GetStringLeft with limits
                        ' 30, 20, 20 and 40, without the Trim that the numeric and date columns
                        ' apply first.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 30)
                    Case 14     '使用者郵便番号''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 20)
                    Case 15     '使用者電話番号''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 20)
                    Case 16     '使用者住  所''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 40)
                    Case 17     'ナンバープレート区分'
                        ' From column 17 on, most numeric columns reset failures to "0" rather
                        ' than "", so an empty or non-numeric cell in any of them is stored as
                        ' "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 99 Then                    'ナンバープレート区分
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 18     '自動車の大きさの特例項目　１''
                        ' Size fields 18 to 24 share one pattern; only the upper bound differs:
                        ' 99999 for 18 and 19, 999999 for 20, 21 and 24, and 999 for 22 and 23.
                        ' Example: "1234" in column 22 exceeds 999 and becomes "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 99999 Then          '自動車の大きさの特例項目　１
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If

                    Case 19     '自動車の大きさの特例項目　２''
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 99999 Then          '自動車の大きさの特例項目　２
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 20     '自動車の大きさの特例項目　３''
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then         '自動車の大きさの特例項目　３
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 21     '自動車の大きさの特例項目　４'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then         '自動車の大きさの特例項目　４
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 22     '自動車の大きさ・長さ項目 ''
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999 Then              '自動車の大きさ・長さ項目 
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 23     '自動車の大きさ・幅項目 '
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999 Then              '自動車の大きさ・幅項目 
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 24     '自動車の大きさ・高さ項目''
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then            '自動車の大きさ・高さ項目
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 25     '車両総重量''
                        ' Columns 25 to 31 repeat the pattern with a bound of 999999 through
                        ' column 28 and 9999 for 29 to 31. For example, "12000" is kept in column
                        ' 28 but becomes "0" in column 29.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then      '車両総重量
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 26     '車両総重量マルチ項目'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then            'インプレ用'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 27     '車両総重量マルチ項目'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then            'インプレ用'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 28     '車両総重量マルチ項目'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then            'インプレ用'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 29     '車両総重量マルチ項目'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then            'インプレ用'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 30     '車両総重量マルチ項目'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then            'インプレ用'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 31     '車両総重量マルチ項目'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then            'インプレ用'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If

                    ' Codes outside "1" to "6", including a blank, clear the cell instead of
                    ' choosing a default, and no note is added. Column 91 then gets the fuel label
                    ' and column 32 is overwritten by it, so a cleared cell stays empty in both.
                    Case 32     '燃料バインド用''
                        'Mod Start 2009.01.30
                        '1、2、3、4、5、6 以外の場合はクリアする
                        '01ガソリン 02軽油 03LPG 04CNG 05電気 06メタノール 空白

                        If ((Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "1")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "2")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "3")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "4")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "5")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "6"))) Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                        End If
                        'Mod End 2009.01.30

                        WkNenryou = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")

                        ' The cell now holds either "" or one of "1" to "6", so the final Else
                        ' only handles the cleared case.
                        If WkNenryou = "1" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = "ガソリン"
                        ElseIf WkNenryou = "2" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = "軽油"
                        ElseIf WkNenryou = "3" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = "LPG"
                        ElseIf WkNenryou = "4" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = "CNG"
                        ElseIf WkNenryou = "5" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = "電気"
                        ElseIf WkNenryou = "6" Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = "メタノール"
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value = ""
                        End If

                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 91).Value

                    ' Column 33 keeps only "1" or "2" and clears anything else; it has no label
                    ' column, so the digit itself stays in the cell.
                    Case 33     '燃料'
                        'Mod Start 2009.01.30
                        '1、2 以外の場合はクリアする
                        '01ガソリン 02軽油 空白

                        If ((Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "1")) And
                            (Not (Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "2"))) Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                        End If
                        'Mod End 2009.01.30

                    Case 34     '不明時キロ0006007(半角)'
                        ' Column 34 accepts whole parts from 1 to 99 and column 35 from 1 to 12;
                        ' zero, blank and out-of-range values become an empty string, so 0 is not
                        ' valid in either.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 1 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 99 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End If
                    Case 35     '不明時キロ0006007(全角)'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 1 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 12 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End If
                    Case 36     '基準有効期間開始_年月日'
                        ' Date columns 36, 37, 46, 71, 72, 75 and 76 all pass the trimmed text to
                        ' P_DateFormat with mode 0; the handling of empty or unparseable text is
                        ' left entirely to that function.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 37     '基準有効期間終了_年月日''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 38     '型式指定番号            '
                        ' Columns 38 and 39 accept 0 to 999999 and store the result of
                        ' P_NumFormatVB with "000000", the usual six-digit zero-padding pattern.
                        ' Failures become "", not "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""), "000000")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End If
                    Case 39     '類別区分番号            '
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_NumFormatVB(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""), "000000")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End If
                    Case 40, 84     '車名（文字）'
                        ' The text is trimmed and limited to 20 first, and only then converted to
                        ' narrow characters by StrConv, so the limit applies to the text as read
                        ' rather than as converted.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = StrConv(MjComStringProc.P_GetStringLeft(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""), 20), VbStrConv.Narrow)
                    Case 41, 85     '単位1単位軸数'
                        ' Values outside 1 to 4 fall back to "4", which the unit mapping below
                        ' does not list. An invalid or blank entry therefore ends as an empty unit
                        ' in both this column and its label column.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 1 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 4 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "4"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "4"
                        End If
                        ' Column 41 writes its unit label to column 92 and column 85 writes to
                        ' column 93; WkNenryou is only a scratch string here. Example: "2" gives
                        ' "cc" in column 92, and column 41 becomes "cc".
                        Select Case i
                            Case 41                                                                                                                             '単位
                                WkNenryou = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                                If WkNenryou = "1" Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 92).Value = "ℓ"
                                ElseIf WkNenryou = "2" Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 92).Value = "cc"
                                ElseIf WkNenryou = "3" Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 92).Value = "Kw"
                                Else
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 92).Value = ""
                                End If
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 92).Value

                            Case Else                                                                                                                           '単位'
                                WkNenryou = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                                If WkNenryou = "1" Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 93).Value = "ℓ"
                                ElseIf WkNenryou = "2" Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 93).Value = "cc"
                                ElseIf WkNenryou = "3" Then
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 93).Value = "Kw"
                                Else
                                    FpSpread1.ActiveSheet.Cells(LineCnt, 93).Value = ""
                                End If
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 93).Value
                        End Select

                    Case 42     '自動車検査証番号''
                        ' Column 42 is limited to 10 and column 43 to 200, each on the raw cell
                        ' value.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 10)
                    Case 43     '備考欄'
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 200)
                    Case 44     '任意自動車保険契約種別'
                        ' The coded columns 44, 45 and 48 each have their own default on failure:
                        ' "0" for 44, "3" for 45 and "2" for 48. For example, "5" in column 45
                        ' exceeds 3 and becomes "3".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 2 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 45     '債務保証等使用窓口および使用地''
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 3 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "3"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "3"
                        End If
                    Case 46     '自動車検査証交付年月日'
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 47     '自動車検査証の交付事務所名'
                        ' Column 47 accepts 0 to 99999999; Int works on the Double value, so
                        ' values this large do not overflow the check.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 99999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 48     '備考欄年月日　変換区分'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 2 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "2"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "2"
                        End If
                    Case 49     '自家用（総重量区分）'
                        ' Column 49 accepts 0 to 399, and anything else, including a blank,
                        ' becomes "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 399 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 50     '（空）備考欄部署数'
                        ' Columns 50 and 51 have bounds of 99999999 and 9999999, each with "0" on
                        ' failure.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 99999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 51     '（空）備考欄数'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 52     '（空）列''
                        ' Columns 52 to 56 are limited to 200, column 57 to 1000 and column 58 to
                        ' 10.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 200)
                    Case 53     '（空）列''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 200)
                    Case 54     '（空）列''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 200)
                    Case 55     '（空）列''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 200)
                    Case 56     '（空）列''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 200)
                    Case 57     '（空）列''
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 1000)
                    Case 58     '（空）１０文字'
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 10)
                    Case 59     '（空）数'
                        ' Columns 59 to 61 repeat the numeric rule, with 61 allowed up to 9999999.
                        ' Column 61's normalized value is read again by case 94.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 60     '（空）数'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 61     '（空）数'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then        '自家用（自動車の大きさ・長さ項目）+事業用::'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 62     '（空）１０文字'
                        ' Despite its label, column 62 is limited to 20.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 20)
                    ' Columns 63 and 65 map "1" to "無制限" and "2" to "金額" directly in the cell. Any
                    ' other value, including "01" or a blank, becomes empty, and the digit is kept
                    ' nowhere else.
                    Case 63     '他人使用条件'
                        'Mod Start 2009.01.31
                        Select Case Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Case "1"
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "無制限"
                            Case "2"
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "金額"
                            Case Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End Select
                        'Mod End 2009.01.31
                    Case 64     '（空）1桁'
                        ' Columns 64 and 66 to 68 repeat the numeric rule with "0" on failure.
                        ' Column 68 allows up to 9999999 and, like 61, feeds case 94.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 65     '（空）1桁  2009.02.03'
                        'Mod Start 2009.01.31
                        Select Case Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Case "1"
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "無制限"
                            Case "2"
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "金額"
                            Case Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = ""
                        End Select
                        'Mod End 2009.01.31
                    Case 66     '（空）特別指定　2009.02.10'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 67     '(空）数  2009.02.10'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then        '(空）数'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 68     '（空）数  2009.02.10'
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) Then        '(空）数'
                            If Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) >= 0 And Int(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) <= 9999999 Then
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")
                            Else
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                            End If
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                    Case 69
                        ' Columns 69 to 77 have no inline label: 69 and 73 are limited to 30, 70
                        ' and 74 to 20, 77 to 1000, and 71, 72, 75 and 76 are date-formatted as in
                        ' column 36.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 30)
                    Case 70
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 20)
                    Case 71
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 72
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 73
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 30)
                    Case 74
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 20)
                    Case 75
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 76
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & ""))
                    Case 77
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 1000)
                    ' Columns 78 to 82 hold image file names that are checked against the path
                    ' prefix in column 83; StrTyp numbers the five slots 1 to 5 for the note.
                    Case 78, 79, 80, 81, 82 '宅／ローカル無

                        Select Case i
                            Case 78 : StrTyp = "1"
                            Case 79 : StrTyp = "2"
                            Case 80 : StrTyp = "3"
                            Case 81 : StrTyp = "4"
                            Case Else : StrTyp = "5"
                        End Select

                        ' The name is limited to 125 first, then the back colour is reset before
                        ' striping. This clears a red mark from an earlier pass and sets it again
                        ' only if the file is still missing.
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value, 125)
                        FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Color.White
                        ' P_GetGusuKisu receives the row index as text; True keeps white and False
                        ' gives LightCyan, so consecutive rows alternate colours.
                        If MjComStringProc.P_GetGusuKisu(LineCnt.ToString) = True Then '"True" = 奇数
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Color.White
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Color.LightCyan
                        End If
                        ' An empty file name is accepted with no file check and keeps its stripe
                        ' colour.
                        If Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "") = "" Then
                            'OK
                        Else

                            ' Dir returns an empty string when no file matches. The path is column
                            ' 83's text joined directly to the name, so any folder separator has
                            ' to be part of column 83.
                            If Dir(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 83).Value & "") & Trim(FpSpread1.ActiveSheet.Cells(LineCnt, i).Value & "")) = "" Then
                                ' This note ends with "：" and no line break, so the next note
                                ' appended to column 0 continues on the same line.
                                FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "画像ファイル" & StrTyp & "が見つかりません："     '処理ｽﾃｰﾀｽ（Note）
                                FpSpread1.ActiveSheet.Cells(LineCnt, i).BackColor = Color.Red
                            End If
                        End If
                    Case 94 '仮
                        ' Sums columns 68 and 61 as Double. Because the column loop ascends, both
                        ' have already been normalized earlier in this row. Example: 61 = "1200"
                        ' and 68 = "300" give 1500. If the sheet has fewer than 95 columns, this
                        ' case never runs.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 68).Value & "")) And IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 61).Value & "")) Then
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = CDbl(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 68).Value & "")) + CDbl(Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 61).Value & ""))
                        Else
                            FpSpread1.ActiveSheet.Cells(LineCnt, i).Value = "0"
                        End If
                End Select
            Next
            ' Column 0 is never cleared by this method, so a non-empty cell means a correction was
            ' logged this pass or text was already there. The cell turns yellow and its whole text
            ' is copied into the cell note for hover display.
            If Trim(FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value & "") = "" Then
                FpSpread1.ActiveSheet.Cells(LineCnt, 0).BackColor = System.Drawing.Color.White
            Else
                FpSpread1.ActiveSheet.Cells(LineCnt, 0).BackColor = System.Drawing.Color.Yellow
                FpSpread1.ActiveSheet.Cells(LineCnt, 0).Note = FpSpread1.ActiveSheet.Cells(LineCnt, 0).Value
            End If

            '進行状態表示
            ProgressBar1.Value = FpSpread1.ActiveSheet.RowCount + LineCnt
            ' The progress value set above is RowCount plus the row index, running from RowCount
            ' to 2 * RowCount - 1. A ProgressBar throws when Value exceeds its Maximum, so the
            ' bar's range must cover that span. DoEvents then lets queued window messages run,
            ' repainting the grid and letting events be handled mid-loop.
            System.Windows.Forms.Application.DoEvents()                     '画面描画

            ' The wait cursor is set again on every row, after the queued events have been
            ' processed.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' ObjBlnStop is polled only here, once per row, so a stop request takes effect after
            ' the current row is fully normalized.
            If ObjBlnStop = True Then                                       '中止?
                '中止'
                If ComMjMsgBox.P_MsgYorN("処理を中止しますか？", 1, 1) = True Then
                    ' When P_MsgYorN returns True, setting RowCount to 0 removes every row,
                    ' including those already normalized, and the method leaves at once. Otherwise
                    ' the flag is reset and the next row is processed.
                    FpSpread1.ActiveSheet.RowCount = 0
                    Exit Sub
                Else
                    ObjBlnStop = False
                End If
            End If

        Next
    End Sub

End Class
