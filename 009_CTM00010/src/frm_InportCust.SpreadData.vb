' Defines the column layout of the customer import grid and two routines that work over
' FpSpread1's active sheet by that layout. ObjSpd gives every grid column a position, counted from
' 0 in declaration order, and both routines use those positions as column indexes.
' S_ReSetSpreadData visits every cell and rewrites it in place: code and flag columns get a
' default when they are not numeric, and text columns pass through P_GetStringLeft with a limit
' set for each column. While it runs it advances ProgressBar1. S_GetMaxCustomerCdOnSpread stores
' the largest original customer code among rows marked with lblCode1Ok's colour in
' ObjLngMaxCustomerCdOnSpd.
Partial Public Class frm_InportCust
    Inherits System.Windows.Forms.Form

#Region "Enum"
    ''' <summary> スプレッド</summary>
    Enum ObjSpd
        ''' <summary> 得意先コード</summary>
        CustomerCd
        ''' <summary> 取引区分</summary>
        KbnTraide
        ''' <summary> 得意先区分</summary>
        KbnCustomer
        ''' <summary> 得意先名</summary>
        CutomerName
        ''' <summary> 得意先カナ</summary>
        CustomerKana
        ''' <summary> 得意先グループ</summary>
        CustomerGroupName
        ''' <summary> 得意先担当者</summary>
        CustomerStaffName
        ''' <summary> 得意先生年月日</summary>
        CustomerBD
        ''' <summary> 市区町村コード</summary>
        CityCd
        ''' <summary> 郵便番号</summary>
        PostNo
        ''' <summary> 都道府県</summary>
        PrefName
        ''' <summary> 市区郡町村</summary>
        CityName
        ''' <summary> 丁目区域</summary>
        ChoikiName
        ''' <summary> 番地</summary>
        Banchi
        ''' <summary> ビル名</summary>
        BuillName
        ''' <summary> 号室番号</summary>
        RoomNo
        ''' <summary> TEL 市外局番+市内局番+加入者番号</summary>
        TelNo
        ''' <summary> TEL 内線番号</summary>
        Tel_InSideNo
        ''' <summary> TEL 携帯電話</summary>
        Tel_CellNo
        ''' <summary> TEL FAX番号</summary>
        Tel_FaxNo
        ''' <summary> 所属会社</summary>
        WorkCompany
        ''' <summary> 所属部署</summary>
        WorkPlace
        ''' <summary> TEL 所属会社TEL番号</summary>
        WorkTel
        ''' <summary> E-Mail1</summary>
        E_Mail1
        ''' <summary> E-Mail1携帯</summary>
        E_MailCell1
        ''' <summary> Eメール配信区分</summary>
        E_MailKbn
        ''' <summary> 携帯メール配信区分</summary>
        E_MailCellKbn
        ''' <summary> 敬称使用区分</summary>
        AtenaKbn1
        ''' <summary> 年賀状区分</summary>
        AtenaNenga
        ''' <summary> 暑中見舞い区分</summary>
        AtenaShochu
        ''' <summary> イベント案内要否</summary>
        AtenaEvent
        ''' <summary> 注意事項</summary>
        Notes
        ''' <summary> 注意事項(社内限り)</summary>
        NotesSecret
        ''' <summary> 担当者コード(自社)</summary>
        StaffCd
        ''' <summary> 担当者名</summary>
        StaffName

        ''' <summary> 日付１</summary>
        Date1

        ''' <summary> 日付２</summary>
        Date2

        ''' <summary> 日付３</summary>
        Date3

        ''' <summary> 日付４</summary>
        Date4

        ''' <summary> 日付５</summary>
        Date5

        ''' <summary> その他のフラグ１</summary>
        EtcFlg01

        ''' <summary> その他のフラグ2</summary>
        EtcFlg02

        ''' <summary> その他のフラグ3</summary>
        EtcFlg03

        ''' <summary> その他のフラグ4</summary>
        EtcFlg04

        ''' <summary> その他のフラグ5</summary>
        EtcFlg05

        ''' <summary> その他のフラグ6</summary>
        EtcFlg06

        ''' <summary> その他のフラグ7</summary>
        EtcFlg07

        ''' <summary> その他のフラグ8</summary>
        EtcFlg08

        ''' <summary> その他のフラグ9</summary>
        EtcFlg09

        ''' <summary> その他のフラグ10</summary>
        EtcFlg10

        ''' <summary> 期間開始１</summary>
        DateSta01

        ''' <summary> 期間終了１</summary>
        DateEnd01

        ''' <summary> 期間開始2</summary>
        DateSta02

        ''' <summary> 期間終了2</summary>
        DateEnd02

        ''' <summary> 期間開始3</summary>
        DateSta03

        ''' <summary> 期間終了3</summary>
        DateEnd03

        ''' <summary> 期間開始4</summary>
        DateSta04

        ''' <summary> 期間終了4</summary>
        DateEnd04

        ''' <summary> 期間開始5</summary>
        DateSta05

        ''' <summary> 期間終了5</summary>
        DateEnd05

        ''' <summary> 期間開始6</summary>
        DateSta06

        ''' <summary> 期間終了6</summary>
        DateEnd06

        ''' <summary> 期間開始7</summary>
        DateSta07

        ''' <summary> 期間終了7</summary>
        DateEnd07

        ''' <summary> 期間開始8</summary>
        DateSta08

        ''' <summary> 期間終了8</summary>
        DateEnd08

        ''' <summary> 期間開始9</summary>
        DateSta09

        ''' <summary> 期間終了9</summary>
        DateEnd09

        ''' <summary> 期間開始10</summary>
        DateSta10

        ''' <summary> 期間終了10</summary>
        DateEnd10

        ''' <summary> 売上伝票表示区分(1.明細単位表示　2.伝票単位表示)</summary>
        BillKubun

        ''' <summary> 計上先コード</summary>
        KeiriCd

        ''' <summary> 請求先コード</summary>
        BillingCd

        ''' <summary> 個別_締め日</summary>
        BillShimeDay

        ''' <summary> テキスト予備項目</summary>
        TextYobi1

        ''' <summary> 写真</summary>
        PictureName1

        ''' <summary> 写真</summary>
        PictureName2

        ''' <summary> 写真</summary>
        PictureName3

        ''' <summary> 写真</summary>
        PictureName4

        ''' <summary> 写真</summary>
        PictureName5

        ''' <summary> 見積発行日系列</summary>
        PrintDateKbnEst

        ''' <summary> 請求書発行日系列</summary>
        PrintDateKbnBill

        ''' <summary> 納品書発行日系列</summary>
        PrintDateKbnDel

        ''' <summary> 空白不可</summary>
        BlanchNo

        ''' <summary> 変換メモ</summary>
        ConvertMemo

        ''' <summary> 生成日時</summary>
        CreateDay
        ''' <summary> 生成者</summary>
        CreateUser
        ''' <summary> 更新日時</summary>
        UpdateDay
        ''' <summary> 更新者</summary>
        UpdateUser

        ''' <summary> 削除フラグ</summary>
        DeleteFlg

        ''' <summary> 備考(得意先コード）</summary>
        CustomerCdOriginal

    End Enum

#End Region


    ''' <summary>
    ''' スプレッド再セット
    ''' </summary>
    Private Sub S_ReSetSpreadData()

        ' Normalises the whole sheet row by row. Each column gets one of three treatments: a
        ' default for non-numeric values, rewriting through P_GetStringLeft with a fixed limit, or
        ' date formatting. Columns with no matching Case keep their values, for example
        ' BillShimeDay, TextYobi1, the create and update columns, and CustomerCdOriginal.
        ' ObjBarValue keeps the bar position on entry, so this pass adds to the progress already
        ' shown rather than restarting from zero.
        Dim ObjBarValue As Integer

        ObjBarValue = ProgressBar1.Value

        ' For upper bounds are inclusive, hence the minus one. An empty sheet gives -1, so neither
        ' loop body runs. The sheet size is read only once, so rows added while the loop runs
        ' would not be visited.
        Dim MaxRow As Integer = FpSpread1.ActiveSheet.RowCount - 1
        Dim MaxCol As Integer = FpSpread1.ActiveSheet.ColumnCount - 1

        For LngRowLoop As Integer = 0 To MaxRow

            For LngCellLoop As Integer = 0 To MaxCol

                ' The column index is compared with ObjSpd members, which count from 0 in
                ' declaration order. The Nth enum member therefore governs sheet column N; for
                ' example, column 9 is PostNo and column 0 is CustomerCd. Inserting, removing or
                ' reordering an enum member shifts the rule for every column after it.
                Select Case LngCellLoop

                    '得意先コード
                    Case ObjSpd.CustomerCd
                        ' Appending "" turns a Nothing cell into an empty string before Trim.
                        ' IsNumeric returns False for an empty string, so blank customer codes
                        ' also become "0". A numeric value with surrounding spaces passes the
                        ' test, and the cell keeps its untrimmed text.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If

                    '取引区分
                    Case ObjSpd.KbnTraide
                        ' The trade and customer category cells are rewritten with a limit of 1.
                        ' Here the raw value goes to P_GetStringLeft without the & "" guard that
                        ' the numeric checks use.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 1)

                    '得意先区分
                    Case ObjSpd.KbnCustomer
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 1)

                    '得意先名
                    Case ObjSpd.CutomerName
                        ' The customer name limit is 60. The group name below also allows 60, and
                        ' the customer staff name allows 40.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 60)

                    '得意先カナ
                    Case ObjSpd.CustomerKana
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 15)

                    '得意先グループ
                    Case ObjSpd.CustomerGroupName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 60)

                    '得意先担当者
                    Case ObjSpd.CustomerStaffName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 40)

                    '得意先生年月日
                    Case ObjSpd.CustomerBD
                        ' The birth date is trimmed and passed to P_DateFormat with mode 0.
                        ' Whatever that returns replaces the cell, and this includes blank input.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_DateFormat(0, Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & ""))

                    '市区町村コード
                    Case ObjSpd.CityCd
                        ' The city code follows the same rule as the customer code: anything
                        ' non-numeric, blank included, becomes "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If

                    '郵便番号
                    Case ObjSpd.PostNo
                        ' The postal code limit is 7 and the prefecture limit is 4. The
                        ' address-part columns that follow allow 50 each, and the room number
                        ' allows 20.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 7)

                    '都道府県
                    Case ObjSpd.PrefName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 4)

                    '市区郡町村
                    Case ObjSpd.CityName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 50)

                    '丁目区域
                    Case ObjSpd.ChoikiName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 50)

                    '番地
                    Case ObjSpd.Banchi
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 50)

                    'ビル名
                    Case ObjSpd.BuillName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 50)

                    '号室番号
                    Case ObjSpd.RoomNo
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 20)

                    'TEL 市外局番+市内局番+加入者番号
                    Case ObjSpd.TelNo
                        ' Every phone-type column allows 15, and this includes the work phone
                        ' further down.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 15)

                    'TEL 内線番号
                    Case ObjSpd.Tel_InSideNo
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 15)

                    'TEL 携帯電話
                    Case ObjSpd.Tel_CellNo
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 15)

                    'TEL FAX番号
                    Case ObjSpd.Tel_FaxNo
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 15)

                    '所属会社
                    Case ObjSpd.WorkCompany
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 50)

                    '所属部署
                    Case ObjSpd.WorkPlace
                        ' The department and both e-mail columns allow 100. The company column
                        ' above allows 50.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 100)

                    'TEL 所属会社TEL番号
                    Case ObjSpd.WorkTel
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 15)

                    'E-Mail1
                    Case ObjSpd.E_Mail1
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 100)

                    'E-Mail1携帯
                    Case ObjSpd.E_MailCell1
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 100)

                    'Eメール配信区分
                    Case ObjSpd.E_MailKbn
                        ' The two mail delivery categories default to "0" when not numeric, but
                        ' the four addressing categories below default to "2". Defaults differ
                        ' from group to group, so a copied Case block must also carry the right
                        ' default.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If
                    '携帯メール配信区分
                    Case ObjSpd.E_MailCellKbn
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If
                    '敬称使用区分
                    Case ObjSpd.AtenaKbn1
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "2"
                        End If
                    '年賀状区分
                    Case ObjSpd.AtenaNenga
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "2"
                        End If
                    '暑中見舞い区分
                    Case ObjSpd.AtenaShochu
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "2"
                        End If
                    'イベント案内要否
                    Case ObjSpd.AtenaEvent
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "2"
                        End If
                    '注意事項
                    Case ObjSpd.Notes
                        ' Both notes columns allow 1024, the longest text limit on the sheet.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 1024)

                    '注意事項（社内限り）
                    Case ObjSpd.NotesSecret
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 1024)

                    '担当者コード(自社)
                    Case ObjSpd.StaffCd
                        ' The staff code defaults to "0". The staff name allows 10, the shortest
                        ' text limit apart from the one-character categories.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If
                    '担当者名
                    Case ObjSpd.StaffName
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 10)

                    '日付1～10
                    Case ObjSpd.Date1, ObjSpd.Date2, ObjSpd.Date3, ObjSpd.Date4, ObjSpd.Date5, ObjSpd.DateSta01, ObjSpd.DateEnd01, ObjSpd.DateSta02, ObjSpd.DateEnd02, ObjSpd.DateSta03, ObjSpd.DateEnd03, ObjSpd.DateSta04, ObjSpd.DateEnd04, ObjSpd.DateSta05, ObjSpd.DateEnd05, ObjSpd.DateSta06, ObjSpd.DateEnd06, ObjSpd.DateSta07, ObjSpd.DateEnd07, ObjSpd.DateSta08, ObjSpd.DateEnd08, ObjSpd.DateSta09, ObjSpd.DateEnd09, ObjSpd.DateSta10, ObjSpd.DateEnd10

                    '｢その他のフラグ｣1～10
                    Case ObjSpd.EtcFlg01, ObjSpd.EtcFlg02, ObjSpd.EtcFlg03, ObjSpd.EtcFlg04, ObjSpd.EtcFlg05, ObjSpd.EtcFlg06, ObjSpd.EtcFlg07, ObjSpd.EtcFlg08, ObjSpd.EtcFlg09, ObjSpd.EtcFlg10

                        ' VB's Select Case does not fall through, so the date and period columns
                        ' in the Case just above never reach this check; only the ten EtcFlg
                        ' columns do. A non-numeric flag becomes "2", the same default as the
                        ' addressing categories.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "2"
                        End If

                    '売上伝票表示区分(1.明細単位表示　2.伝票単位表示)
                    Case ObjSpd.BillKubun
                        ' A non-numeric sales slip display category becomes "1", the detail-unit
                        ' option described on the enum member.
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "1"
                        End If

                    '計上先コード
                    Case ObjSpd.KeiriCd
                        ' The posting code is treated as text with a limit of 20. The billing code
                        ' below is treated as numeric and defaults to "0".
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 20)

                    '請求先コード
                    Case ObjSpd.BillingCd
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If

                    '写真　1～5
                    Case ObjSpd.PictureName1, ObjSpd.PictureName2, ObjSpd.PictureName3, ObjSpd.PictureName4, ObjSpd.PictureName5
                        ' All five picture name columns allow 255, the same as the conversion memo
                        ' further down.
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 255)

                    '見積発行日系列
                    '請求書発行日系列
                    '納品書発行日系列
                    Case ObjSpd.PrintDateKbnEst, ObjSpd.PrintDateKbnBill, ObjSpd.PrintDateKbnDel
                        ' The three print-date series categories default to "1". BlanchNo, in the
                        ' next Case, defaults to "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "1"
                        End If

                    Case ObjSpd.BlanchNo
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If
                    '変換メモ
                    Case ObjSpd.ConvertMemo
                        FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = MjComStringProc.P_GetStringLeft(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value, 255)

                    '削除フラグ
                    Case ObjSpd.DeleteFlg
                        ' A blank or non-numeric delete flag becomes "0".
                        If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value & "")) = False Then
                            FpSpread1.ActiveSheet.Cells(LngRowLoop, LngCellLoop).Value = "0"
                        End If

                End Select
            Next
            ' The bar position is the entry value plus the row index. It is checked against
            ' Maximum because setting ProgressBar.Value above Maximum throws
            ' ArgumentOutOfRangeException. Example: with an entry value of 100 and a Maximum of
            ' 150, rows 0 to 50 move the bar from 100 to 150, and rows 51 onward leave it at 150.
            ' Row 0 adds nothing, so the last row adds RowCount - 1.
            If ProgressBar1.Maximum >= ObjBarValue + LngRowLoop Then
                ProgressBar1.Value = ObjBarValue + LngRowLoop
            End If
        Next
    End Sub

    ''' <summary>
    ''' スプレッドMAX得意先コード取得
    ''' </summary>
    Private Sub S_GetMaxCustomerCdOnSpread()
        ' Takes the number from the CustomerCdOriginal column, not from CustomerCd, and only for
        ' qualifying rows. Resetting the field to 0 first means the result is 0 when no row
        ' qualifies or when every qualifying original code is non-numeric. The result is kept in
        ' form-level state, ObjLngMaxCustomerCdOnSpd, rather than returned.
        ObjLngMaxCustomerCdOnSpd = 0
        For LngRowLoop As Integer = 0 To FpSpread1.ActiveSheet.RowCount - 1
            ' A row counts only when its CustomerCd cell has exactly the same background colour as
            ' lblCode1Ok. Code that colours rows must therefore use that label's BackColor for the
            ' row to be included.
            If FpSpread1.ActiveSheet.Cells(LngRowLoop, ObjSpd.CustomerCd).BackColor = lblCode1Ok.BackColor Then
                ' The & "" and Trim make blank or Nothing cells fail IsNumeric, so those rows are
                ' skipped rather than converted.
                If IsNumeric(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, ObjSpd.CustomerCdOriginal).Value & "")) Then
                    ' Example: qualifying originals "15", "abc" and "42" give 42, and the "abc"
                    ' row is skipped by the check above. CLng rounds fractional text to the
                    ' nearest whole number with halves going to even, so "8.5" counts as 8 and
                    ' "9.5" as 10.
                    If ObjLngMaxCustomerCdOnSpd < CLng(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, ObjSpd.CustomerCdOriginal).Value & "")) Then
                        ObjLngMaxCustomerCdOnSpd = CLng(Trim(FpSpread1.ActiveSheet.Cells(LngRowLoop, ObjSpd.CustomerCdOriginal).Value & ""))
                    End If
                End If
            End If
        Next
    End Sub

End Class
