' Prepares text for a printed statement form: it wraps free text and addresses into rows that fit
' a printed width, and it appends comma-separated detail records to the shared array ObjstrDat2
' while tracking lines and pages. P_MakeTmpRptHANA4WP_SubLine and
' P_MakeTmpRptHANA4WP_SubCustAdressSub find each row the same way: they measure a candidate
' substring with MjComPrinter.P_GetNeedPrintWidthTextVer and shorten it until it fits.
' P_MakeTmpRptHANA4WP_SubMeisai walks a table of text rows from index 0. Its first row carries the
' item's codes, amounts and flags, and the other rows carry only text. It also moves the caller's
' line, page and line-limit values through ByRef arguments. P_MakeTmpRptHANA4WP_SubCustAdress
' calls P_MakeTmpRptHANA4WP_SubCustAdressSub several times to lay out the address, building and
' room as rows of at most 360 width units, stored from index 1.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports Microsoft.Win32

Partial Module ComMjMakeTemp
    '---------------------------------------------------------------------------------------
    ' Module別途定数宣言
    '---------------------------------------------------------------------------------------

    '----------------------------------------------------- 
    '   請求明細書 帳票データ作成 
    '-----------------------------------------------------

    '----------------------------------------------------- 
    '   請求明細書 帳票データ作成 下請け
    '   ※印字幅を超える場合は次行を作成し、印字幅に収まった時点で文字取出しを終了する。
    '-----------------------------------------------------
    Private Function P_MakeTmpRptHANA4WP_SubLine(ByVal InStrWork As String, ByVal InDblMeisaiLengthMax As Double, ByRef OutStrTbl() As String, ByRef InIntNeedLine As Integer) As Boolean

        ' Wraps InStrWork into OutStrTbl rows, starting at index InIntNeedLine and leaving
        ' InIntNeedLine on the last row written. The caller must supply an array whose upper bound
        ' is at least InIntNeedLine, because the first row is stored without a ReDim. Each row is
        ' the longest substring whose width, in font ObjCnStrFontNameCP8Seibi at size "9", is
        ' within InDblMeisaiLengthMax. The result is True on every path that returns.
        Dim strWork As String
        Dim intWorkPoint As Integer
        Dim intWorkLegth As Integer
        Dim intWorkLegthOld As Integer
        Dim intWorkLegthOrg As Integer
        Dim blnWorkCheckLine As Boolean
        Dim blnWorkEndLine As Boolean
        Dim dblWorklegth As Double
        Dim intNewLineSearchCounter As Integer

        Dim BlnReturn As Boolean    'サブルーチン復帰値
        Dim strSplitWork() As String
        Dim strSplitWorkZen() As String
        Dim strSplitWorkHan() As String
        Dim IntSplitWorkCounter As Integer
        Dim IntSplitWorkCounterZen As Integer
        Dim IntSplitWorkCounterHan As Integer

        Dim strScholStringWork As String
        Dim strSearchKeyword As String

        Dim IntWorkKigouPosSt As Integer
        Dim IntWorkKigouPosEd As Integer
        Dim intTagPos As Integer
        Dim strTag As String

        BlnReturn = False
        strScholStringWork = InStrWork
        ' Splitting on the line break makes each segment start on its own row; the segments are
        ' then wrapped one at a time by the loop below.
        strSplitWork = strScholStringWork.Split(vbCrLf)

        '---------------------
        ' メッセージからの改行位置を探す
        '---------------------
        For IntSplitWorkCounter = 0 To UBound(strSplitWork)


            strSearchKeyword = strSplitWork(IntSplitWorkCounter).Replace(vbCrLf, "")
            strSearchKeyword = strSplitWork(IntSplitWorkCounter).Replace(vbCr, "")
            ' Each of these three assignments starts again from the raw segment, so the value used
            ' below comes from this one: the segment with line feeds removed.
            strSearchKeyword = strSplitWork(IntSplitWorkCounter).Replace(vbLf, "")

            ' intWorkPoint is where the next row starts, intWorkLegth is the candidate length,
            ' intWorkLegthOrg is the segment length and intWorkLegthOld counts the characters
            ' already placed; rows are taken left to right until intWorkLegthOld reaches
            ' intWorkLegthOrg.
            intWorkPoint = 0
            intWorkLegth = strSearchKeyword.Length      '全長を求める
            intWorkLegthOrg = intWorkLegth       'オリジナルサイズを退避
            intWorkLegthOld = 0

            blnWorkCheckLine = False   '文字終了ポインタ
            blnWorkEndLine = False
            Do While blnWorkCheckLine = False

                ' The font and size "9" are fixed here whatever the caller; a candidate that fits
                ' becomes a row, otherwise it is shortened and measured again on the next pass.
                dblWorklegth = MjComPrinter.P_GetNeedPrintWidthTextVer(ObjCnStrFontNameCP8Seibi, _
                                                         "9", _
                                                         strSearchKeyword.Substring(intWorkPoint, intWorkLegth))
                If dblWorklegth <= InDblMeisaiLengthMax Then

                    '次行生成の場合
                    OutStrTbl(InIntNeedLine) = strSearchKeyword.Substring(intWorkPoint, intWorkLegth)
                    ' Adding the stored length moves the start of the next row to the first
                    ' character not yet placed.
                    intWorkLegthOld = intWorkLegthOld + intWorkLegth

                    '最終行かチェック
                    If intWorkLegthOld >= intWorkLegthOrg Then
                        '最終行終了
                        blnWorkEndLine = True
                    Else
                        '次行を求める
                        intWorkPoint = intWorkLegthOld
                        ' The next candidate is the whole remainder, and the branch below cuts it
                        ' down if it is too wide. Example: a 150-character segment whose first 45
                        ' characters fit leaves 105 characters to try next.
                        intWorkLegth = intWorkLegthOrg - intWorkLegthOld

                        ' 次行カウンターのインクリメント
                        InIntNeedLine = InIntNeedLine + 1  '請求用


                        ' ReDim Preserve grows the table by one slot and keeps the rows already
                        ' written, so the next fitting candidate has a place to go.
                        ReDim Preserve OutStrTbl(InIntNeedLine) '請求用
                    End If
                Else

                    '印字幅オーバーで、まだ文字がある

                    '全半角を考慮し、ループ毎に長さを１づつ短くする
                    If intWorkLegth > 60 Then
                        ' A candidate longer than 60 characters drops straight to 60 before the
                        ' single-character steps, which saves width measurements on long text.
                        ' Example: 150 fails, then 60, 59 and so on are tried until one fits.
                        intWorkLegth = 60
                    Else
                        ' Shortening one character at a time lets a row end exactly where its
                        ' measured width first fits, whatever mix of full-width and half-width
                        ' characters it holds.
                        intWorkLegth = intWorkLegth - 1
                    End If
                End If

                ' Once a segment is fully placed, the last segment ends the loop. Any other
                ' segment opens a fresh row for the segment that follows, so every line break in
                ' the input produces a row break.
                If blnWorkEndLine = True Then

                    '改行位置現在位置なら終了
                    If IntSplitWorkCounter = UBound(strSplitWork) Then
                        '終了
                        blnWorkCheckLine = True
                    Else

                        blnWorkEndLine = False

                        intWorkPoint = intWorkLegthOld
                        ' At this point intWorkLegthOld equals intWorkLegthOrg, so the length
                        ' works out to zero; both values are set again when the next segment
                        ' begins.
                        intWorkLegth = intWorkLegthOrg - intWorkLegthOld

                        ' 次行カウンターのインクリメント
                        InIntNeedLine = InIntNeedLine + 1  '請求用


                        ReDim Preserve OutStrTbl(InIntNeedLine) '請求用

                        ' This leaves the Do loop, and the For loop moves to the next segment,
                        ' which writes into the row just added.
                        blnWorkCheckLine = True
                    End If

                End If

            Loop

        Next

        ' BlnReturn is set only here, after every segment has been placed.
        BlnReturn = True

        P_MakeTmpRptHANA4WP_SubLine = BlnReturn
    End Function

    '----------------------------------------------------- 
    '   請求明細書 帳票データ作成 下請け
    '-----------------------------------------------------
    Private Function P_MakeTmpRptHANA4WP_SubMeisai(ByVal InStrTbl() As String, _
                                         ByVal InIntTypeMode As Integer, _
                                         ByVal InIntOrderNo As Integer, _
                                         ByVal InIntBlcNo As Integer, _
                                         ByVal InIntMfShohinIdKey As Integer, _
                                         ByVal InStrGrp1 As String, _
                                         ByVal InStrGrp2 As String, _
                                         ByVal InDblPRICE As Double, _
                                         ByVal InIntMeisaiTankaShosu As Integer, _
                                        ByVal InDblSuryo As Double, _
                                        ByVal InIntMAX_SHOSU As Integer, _
                                        ByVal InStrUNIT_NM As String, _
                                        ByVal InDblTotalPRICE As Double, _
                                        ByVal InStrKazeiKbn As String, _
                                         ByRef InIntLineCnt As Integer, _
                                         ByRef InIntPageCnt As Integer, _
                                         ByRef InIntLastBlcNo As Integer, _
                                         ByRef InintMaxLine As Integer) As Boolean

        ' Appends one record per entry of InStrTbl to the module array ObjstrDat2, advancing
        ' ObjintDat2Cnt first so each record lands in a new last slot. The first entry carries the
        ' item id, groups, price, quantity, amounts and tax flag. Later entries repeat only the
        ' text with empty fields, so one item can span several printed lines. InIntLineCnt,
        ' InIntPageCnt and InintMaxLine keep the paging state between calls. An empty InStrTbl
        ' adds nothing.
        Dim BlnReturn As Boolean
        Dim IntDataCounter As Integer
        Dim strWork As String


        BlnReturn = False

        For IntDataCounter = 0 To UBound(InStrTbl)

            ''中身を作成する
            ObjintDat2Cnt = ObjintDat2Cnt + 1
            ' ReDim Preserve keeps every earlier record and adds one empty slot for this entry.
            ReDim Preserve ObjstrDat2(ObjintDat2Cnt)

            'ラインカウントに１を加算
            InIntLineCnt = InIntLineCnt + 1

            '改ページ判定
            If InIntLineCnt > InintMaxLine Then
                'ページカウントに１を加算
                InIntPageCnt = InIntPageCnt + 1
                '明細カウントをクリア
                InIntLineCnt = 1

                If InIntPageCnt = 2 Then
                    '２ページ目からの改行数
                    Select Case InIntTypeMode
                        ' Types 11, 21 and 31 here, and 121, 122 and 124 below, keep the limit
                        ' they came in with.
                        Case 11, 21, 31 '納品書
                            '２６行までは同じ
                        Case 101 To 104 '請求


                            ' For types 101 to 104 the limit is read from margine.ini in the
                            ' current path, under the key ObjCnAppKeyHaed followed by the type
                            ' number and the key ObjCnKeyRptType, with "0" passed as the default.
                            ' A value of "0" gives 38 lines and any other value gives 33.
                            If ComMjAPI.P_IniRead(ComMjVariable.PubStrCurrentPath & "margine.ini", _
                                                   ObjCnAppKeyHaed & InIntTypeMode.ToString, _
                                                   ObjCnKeyRptType, "0") = "0" Then
                                'かまぼこ型の場合
                                '３８行
                                InintMaxLine = 38
                            Else
                                'それ以外の場合
                                '３３行
                                InintMaxLine = 33
                            End If
                        Case 121, 122, 124 '領収書
                            '２６行までは同じ
                        Case 13, 23, 33
                            '整備明細用
                            InintMaxLine = ObjCnMaxLineSeibi
                        ' Types 13, 23 and 33, and every type not listed above, use
                        ' ObjCnMaxLineSeibi.
                        Case Else
                            '整備料金
                            InintMaxLine = ObjCnMaxLineSeibi
                    End Select
                End If
            End If

            ' The new slot starts as Nothing, and & treats Nothing as an empty string, so the
            ' record is built from scratch. It begins with the order number, the block number and
            ' the running record number ObjintDat2Cnt, which numbers records across all calls.
            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & InIntOrderNo & ", "     'ブロックNO
            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & InIntBlcNo & ", "       'ライン
            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & ObjintDat2Cnt & ", "     'ライン通番

            ' The first entry and the later entries both emit fourteen more fields in the same
            ' order, so every record has the same column layout. Every field, the last one
            ' included, is followed by ", ".
            If IntDataCounter = 0 Then
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & InIntMfShohinIdKey & ", "        '納品書項目ＩＤ
                ' Text fields are placed in single quotes after passing through
                ' MjComStringProc.P_GetForDbSetString.
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & MjComStringProc.P_GetForDbSetString(InStrGrp1) & "', "   '種別Ａ
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & MjComStringProc.P_GetForDbSetString(InStrGrp2) & "', "   '種別Ｂ
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "               '数量
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "               '単位
                ' The item text is written with one leading space inside the quotes, in both
                ' branches.
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "' " & MjComStringProc.P_GetForDbSetString(InStrTbl(IntDataCounter)) & "', " '品名
                ' A nonzero price is formatted with thousands separators and the decimal places
                ' given by InIntMeisaiTankaShosu; a zero price uses the pattern "#,###", which
                ' forces no digit.
                If InDblPRICE <> 0 Then
                    '金額
                    '小数点サイズに合わせる
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & _
                                                MjComStringProc.P_NumFormatVB(CStr(InDblPRICE), _
                                                                            "#,##0" & MjComStringProc.P_GetNumFormatShosu(InIntMeisaiTankaShosu)) & "', "
                Else
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & _
                                                MjComStringProc.P_NumFormatVB(InDblPRICE.ToString, _
                                                                            "#,###") & "', "
                End If
                ' A zero quantity leaves both the quantity field and the unit field empty.
                If InDblSuryo = 0 Then


                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '数量
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '単位
                Else
                    ' Receipt types 121, 122 and 124 put the quantity and the unit in separate
                    ' fields. Other types append the trimmed unit name directly after the
                    ' formatted quantity in the first field and leave the unit field empty.
                    If InIntTypeMode = 121 Or InIntTypeMode = 122 Or InIntTypeMode = 124 Then
                        '領収書
                        ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & _
                                                    MjComStringProc.P_NumFormatVB(CStr(InDblSuryo), _
                                                                                "#,##0" & MjComStringProc.P_GetNumFormatShosu(InIntMAX_SHOSU)) & "', "   '数量
                        ' Appending "" turns a Nothing unit name into an empty string before Trim.
                        ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & _
                                                   MjComStringProc.P_GetForDbSetString(Trim(InStrUNIT_NM & "")) & "', "    '単位

                    Else
                        '請求書,納品書

                        ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & _
                                                    "'" & MjComStringProc.P_NumFormatVB(CStr(InDblSuryo), _
                                                                                        "#,##0" & MjComStringProc.P_GetNumFormatShosu(InIntMAX_SHOSU)) & _
                                                    MjComStringProc.P_GetForDbSetString(Trim(InStrUNIT_NM & "")) & "', "    '数量＋単位
                        ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "               '単位
                    End If
                End If

                ' For types 12, 22 and 32, the total goes into one of three amount columns chosen
                ' by InStrGrp1: the first for "部品", the second for "技術料", and the third for any
                ' other group. All other types always put it in the third column.
                If InIntTypeMode = 12 Or _
                   InIntTypeMode = 22 Or _
                   InIntTypeMode = 32 Then
                    'ＶＦＰから、請求書－明細部
                    Select Case InStrGrp1
                        Case "部品"
                            '部品計
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & MjComStringProc.P_NumFormatVB(InDblTotalPRICE.ToString, "#,###") & "', "   '部品計
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '技術料
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '立替額
                        Case "技術料"
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '部品計
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & MjComStringProc.P_NumFormatVB(InDblTotalPRICE.ToString, "#,###") & "', "   '技術料
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '立替額
                        Case Else
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '部品計
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "   '技術料
                            ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & MjComStringProc.P_NumFormatVB(InDblTotalPRICE.ToString, "#,###") & "', "   '立替額
                    End Select
                Else
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "  '部品計
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "  '技術料
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'" & MjComStringProc.P_NumFormatVB(InDblTotalPRICE.ToString, "#,###") & "', "  '立替額
                End If
                ' The tax flag field gets "*" only when InStrKazeiKbn is "1" and the total is
                ' nonzero.
                If InStrKazeiKbn = "1" Then
                    If InDblTotalPRICE <> 0 Then
                        ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'*', "  '非課税区分
                    Else
                        ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "  '非課税区分
                    End If

                Else
                    ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "  '非課税区分
                End If
                ' The page number is read after the page check above, so a record that starts a
                ' new page carries the new page number.
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & InIntPageCnt & ", "      'ページ通番

            Else

                ' Continuation entries use 0 for the item id and fill only the text field, keeping
                ' the same column count as the first entry.
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "0, "        '納品書項目ＩＤ
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "          '種別Ａ
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "          '種別Ｂ
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "          '数量
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "          '単位
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "' " & MjComStringProc.P_GetForDbSetString(InStrTbl(IntDataCounter)) & "', "            '品名
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "      '金額
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "      '数量
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "      '単位
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "      '部品計
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "      '技術料
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "      '立替額
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & "'', "  '非課税区分
                ObjstrDat2(ObjintDat2Cnt) = ObjstrDat2(ObjintDat2Cnt) & InIntPageCnt & ", "      'ページ通番

            End If

            ' This is set on each pass, so after the call it holds InIntBlcNo unless InStrTbl had
            ' no entries.
            InIntLastBlcNo = InIntBlcNo
        Next

        BlnReturn = True

        P_MakeTmpRptHANA4WP_SubMeisai = BlnReturn
    End Function
    '----------------------------------------------------- 
    '   請求明細書 帳票データ作成 下請け
    '   お客様名と顧客住所のカット処理
    ' （請求時に使用するよう）
    '-----------------------------------------------------
    Private Function P_MakeTmpRptHANA4WP_SubCustAdress(ByVal InstrCutomerPrefName As String, _
                                                  ByVal InStrCutomerCityName As String, _
                                                  ByVal InStrCutomerChoikiName As String, _
                                                  ByVal InStrCutomerBanchi As String, _
                                                  ByVal InStrCutomerBuillName As String, _
                                                  ByVal InStrCutomerRoomNo As String, _
                                                  ByVal InIntMaxColBytes As Integer, _
                                                  ByVal InIntMaxLine As Integer, _
                                                  ByRef OutStrTbl() As String) As Integer

        ' Lays out the customer address in OutStrTbl from index 1, leaving index 0 empty, and
        ' returns the number of rows written. It first tries prefecture, city, district and lot
        ' number on one row of width 360. If they need more than one row, it drops the prefecture
        ' and lets the rest wrap. Building and room follow, either joined or separately. Wrapped
        ' rows other than the last are stored as they are, while single rows and last rows mostly
        ' go through MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth with mode "C" or "R", depending
        ' on the branch.
        Dim IntWorkCnt As Integer
        Dim IntWorkCnt2 As Integer
        Dim IntWorkCnt3 As Integer
        Dim strWorkTbl() As String   'アドレス確保用
        Dim strWorkTbl2() As String   'アドレス確保用
        Dim IntWorkCounter As Integer
        Dim IntWorkCounter2 As Integer
        Dim IntWorkCounter3 As Integer


        IntWorkCounter = 0
        ' ReDim discards whatever array the caller passed and starts with one empty slot at index
        ' 0.
        ReDim OutStrTbl(IntWorkCounter)

        ' ｢番地」を２行目に印字
        Dim strworkVB As String
        ' Each part is written as Trim(part & " "). The appended space is trimmed away again, so
        ' the parts join with no separator, and a Nothing part becomes an empty string. Example:
        ' "A", "B ", Nothing and "3" give "AB3".
        strworkVB = Trim(InstrCutomerPrefName & Space(1)) & Trim(InStrCutomerCityName & Space(1)) & Trim(InStrCutomerChoikiName & Space(1)) & Trim(InStrCutomerBanchi & Space(1))
        Dim strWorkNameTbl() As String
        ReDim strWorkNameTbl(0)
        ' The helper returns the number of rows it needed: 1 means the text fits a single row of
        ' width 360, and 0 means the text was empty.
        If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, _
                                               ObjCnStrFontNameCP8Seibi, _
                                               ObjCnStrFontSizeCP8Seibi, _
                                               strworkVB, _
                                               strWorkNameTbl) = 1 Then
            'ブロック単位で1行の場合
            IntWorkCounter = IntWorkCounter + 1
            ReDim Preserve OutStrTbl(IntWorkCounter)
            ' Row 1 of the helper's table holds the text, because the helper leaves its index 0
            ' unused.
            OutStrTbl(IntWorkCounter) = strWorkNameTbl(1)

            ' BF最終行に部屋番号を印字
            strworkVB = Trim(InStrCutomerBuillName & "") & Space(1) & Trim(InStrCutomerRoomNo & "")
            ReDim strWorkNameTbl(0)
            ' Building and room are joined with one space. When both are empty this is a single
            ' space, which still counts as one row and is written.
            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, _
                                                   ObjCnStrFontNameCP8Seibi, _
                                                   ObjCnStrFontSizeCP8Seibi, _
                                                   strworkVB, _
                                                   strWorkNameTbl) = 1 Then
                '２ブロックで１行の場合
                IntWorkCounter = IntWorkCounter + 1
                ReDim Preserve OutStrTbl(IntWorkCounter)
                ' When building and room fit together in this branch, the row is passed with mode
                ' "C".
                OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                ObjCnStrFontSizeCP8Seibi, _
                                                                                strWorkNameTbl(1), _
                                                                                360, _
                                                                                "C")
            Else
                ' When building and room need more than one row, the building is laid out alone
                ' first, and the room follows on its own row or rows.
                strworkVB = Trim(InStrCutomerBuillName & "")

                ReDim strWorkNameTbl(0)


                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, _
                                                       ObjCnStrFontNameCP8Seibi, _
                                                       ObjCnStrFontSizeCP8Seibi, _
                                                       strworkVB, _
                                                       strWorkNameTbl) = 1 Then
                    ' BF１行の場合
                    IntWorkCounter = IntWorkCounter + 1
                    ReDim Preserve OutStrTbl(IntWorkCounter)
                    OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                   ObjCnStrFontSizeCP8Seibi, _
                                                                                   strWorkNameTbl(1), _
                                                                                   360, _
                                                                                    "C")
                Else
                    ' When the building wraps, its earlier rows are stored unchanged and only its
                    ' last row is passed with mode "R". An empty building returns 0, so the loop
                    ' runs from 1 to 0 and adds nothing.
                    For IntWorkCnt = 1 To UBound(strWorkNameTbl)
                        IntWorkCounter = IntWorkCounter + 1
                        ReDim Preserve OutStrTbl(IntWorkCounter)
                        If IntWorkCnt = UBound(strWorkNameTbl) Then
                            OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                       ObjCnStrFontSizeCP8Seibi, _
                                                                                       strWorkNameTbl(IntWorkCnt), _
                                                                                       360, _
                                                                                       "R")
                        Else
                            OutStrTbl(IntWorkCounter) = strWorkNameTbl(IntWorkCnt)
                        End If

                    Next
                End If

                ' In this branch the room number always goes on rows after the building's rows.
                strworkVB = Trim(InStrCutomerRoomNo & "")

                ReDim strWorkNameTbl(0)


                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, _
                                                       ObjCnStrFontNameCP8Seibi, _
                                                       ObjCnStrFontSizeCP8Seibi, _
                                                       strworkVB, _
                                                       strWorkNameTbl) = 1 Then
                    ' BF１行の場合
                    IntWorkCounter = IntWorkCounter + 1
                    ReDim Preserve OutStrTbl(IntWorkCounter)
                    ' A room number that fits one row is passed with mode "R".
                    OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                   ObjCnStrFontSizeCP8Seibi, _
                                                                                   strWorkNameTbl(1), _
                                                                                   360, _
                                                                                   "R")
                Else
                    For IntWorkCnt = 1 To UBound(strWorkNameTbl)
                        IntWorkCounter = IntWorkCounter + 1
                        ReDim Preserve OutStrTbl(IntWorkCounter)
                        If IntWorkCnt = UBound(strWorkNameTbl) Then
                            OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                       ObjCnStrFontSizeCP8Seibi, _
                                                                                       strWorkNameTbl(IntWorkCnt), _
                                                                                       360, _
                                                                                       "R")
                        Else
                            OutStrTbl(IntWorkCounter) = strWorkNameTbl(IntWorkCnt)
                        End If
                    Next
                End If
            End If
        Else
            ' ｢番地」を２行目に印字
            strworkVB = Trim(InStrCutomerCityName & Space(1)) & Trim(InStrCutomerChoikiName & Space(1)) & Trim(InStrCutomerBanchi & Space(1))
            ' This branch is taken when the full first line needs more than one row or is empty.
            ' The prefecture is left out, and city, district and lot number are wrapped as needed.
            ReDim strWorkNameTbl(0)

            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, _
                                                   ObjCnStrFontNameCP8Seibi, _
                                                   ObjCnStrFontSizeCP8Seibi, _
                                                   strworkVB, _
                                                   strWorkNameTbl) = 1 Then
                'ブロック単位で1行の場合
                IntWorkCounter = IntWorkCounter + 1
                ReDim Preserve OutStrTbl(IntWorkCounter)
                OutStrTbl(IntWorkCounter) = strWorkNameTbl(1)
            Else
                ' As in the other wrapped blocks, all rows but the last are stored unchanged and
                ' the last row is passed with mode "R".
                For IntWorkCnt = 1 To UBound(strWorkNameTbl)
                    IntWorkCounter = IntWorkCounter + 1
                    ReDim Preserve OutStrTbl(IntWorkCounter)
                    If IntWorkCnt = UBound(strWorkNameTbl) Then
                        OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                   ObjCnStrFontSizeCP8Seibi, _
                                                                                   strWorkNameTbl(IntWorkCnt), _
                                                                                   360, _
                                                                                   "R")
                    Else
                        OutStrTbl(IntWorkCounter) = strWorkNameTbl(IntWorkCnt)
                    End If
                Next
            End If

            ' BF最終行に部屋番号を印字
            strworkVB = Trim(InStrCutomerBuillName & "") & Space(1) & Trim(InStrCutomerRoomNo & "")
            ReDim strWorkNameTbl(0)
            ' Here building and room stay in one string and are wrapped together, unlike the first
            ' branch, which splits them when they do not fit one row.
            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, _
                                                   ObjCnStrFontNameCP8Seibi, _
                                                   ObjCnStrFontSizeCP8Seibi, _
                                                   strworkVB, _
                                                   strWorkNameTbl) = 1 Then
                '２ブロックで１行の場合
                IntWorkCounter = IntWorkCounter + 1
                ReDim Preserve OutStrTbl(IntWorkCounter)
                ' A single row here uses mode "R", whereas the matching row in the first branch
                ' uses "C".
                OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                ObjCnStrFontSizeCP8Seibi, _
                                                                                strWorkNameTbl(1), _
                                                                                360, _
                                                                                "R")
            Else
                For IntWorkCnt = 1 To UBound(strWorkNameTbl)
                    IntWorkCounter = IntWorkCounter + 1
                    ReDim Preserve OutStrTbl(IntWorkCounter)
                    If IntWorkCnt = UBound(strWorkNameTbl) Then
                        OutStrTbl(IntWorkCounter) = MjComPrinter.P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, _
                                                                                           ObjCnStrFontSizeCP8Seibi, _
                                                                                           strWorkNameTbl(IntWorkCnt), _
                                                                                           360, _
                                                                                           "R")
                    Else
                        OutStrTbl(IntWorkCounter) = strWorkNameTbl(IntWorkCnt)
                    End If
                Next
            End If
        End If

        ' IntWorkCounter is the index of the last row written. That index equals the row count
        ' because index 0 stays empty, so 0 means nothing was written.
        P_MakeTmpRptHANA4WP_SubCustAdress = IntWorkCounter

    End Function
    '
    '----------------------------------------------------- 
    '   請求明細書 帳票データ作成 下請け
    '   お客様名と顧客住所のカット処理
    '   ※１行改行処理 に近い処理にする。
    'Ａ０４縦伝票用
    'カラムには収まらないサイズが送られている
    '＊０が入っていれば必ず収まっていることが前提なので、それを利用する
    '-----------------------------------------------------
    Private Function P_MakeTmpRptHANA4WP_SubCustAdressSub(ByVal inDblMaxSize As Double, _
                                                          ByVal InStrFornName As String, _
                                                          ByVal InStrFontSize As String, _
                                                          ByVal InString As String, _
                                                          ByRef OutStr() As String) As Integer


        ' Splits InString into rows OutStr(1) to OutStr(n), each measuring at most inDblMaxSize in
        ' the given font name and size, and returns n. OutStr(0) stays unused, and an empty string
        ' returns 0 with only slot 0 present. Unlike P_MakeTmpRptHANA4WP_SubLine, it gives line
        ' breaks no special treatment and shortens candidates one character at a time with no cap.
        ' Callers compare the result with 1 to learn whether the text fit a single row.
        Dim intWorkPoint As Integer
        Dim intWorkLegth As Integer
        Dim intWorkLegthOld As Integer
        Dim blnWorkCheckLine As Boolean
        Dim blnWorkEndLine As Boolean
        Dim intNeedLine As Integer
        Dim dblWorklegth As Double
        Dim intLenChk As Integer

        Dim intReturn As Integer    '全体の必要行数

        Dim strSearchKeyword As String

        intNeedLine = 0

        ReDim OutStr(intNeedLine)

        ' intReturn stays 0 unless the loop below places the last character, so an empty string
        ' returns 0.
        intReturn = intNeedLine
        'サブルーチン処理
        If InString.Length > 0 Then
            strSearchKeyword = InString
            '20バイト以内におさまる場合

            '全長を求める
            intLenChk = strSearchKeyword.Length
            ' Row 1 is opened before any measuring, so any non-empty string yields at least one
            ' row.
            intNeedLine = intNeedLine + 1  '請求用
            ReDim Preserve OutStr(intNeedLine) '請求用

            intWorkPoint = 0
            intWorkLegth = strSearchKeyword.Length
            intWorkLegthOld = 0

            blnWorkCheckLine = False   '文字終了ポインタ
            blnWorkEndLine = False
            Do While blnWorkCheckLine = False
                ' Each pass measures the candidate from intWorkPoint with length intWorkLegth.
                ' Starting from the whole remainder makes each row the longest prefix that fits.
                dblWorklegth = MjComPrinter.P_GetNeedPrintWidthTextVer(InStrFornName, _
                                                         InStrFontSize, _
                                                         strSearchKeyword.Substring(intWorkPoint, intWorkLegth))
                ' A candidate that is too wide loses one character from its end and is measured
                ' again on the next pass.
                If dblWorklegth <= inDblMaxSize Then

                    '次行生成の場合
                    OutStr(intNeedLine) = strSearchKeyword.Substring(intWorkPoint, intWorkLegth)
                    ' The position advances by the length of the stored row, so the next row
                    ' starts at the first character not yet placed.
                    intWorkLegthOld = intWorkLegthOld + OutStr(intNeedLine).Length

                    ' Example: for a 30-character string whose first 22 characters fit, row 1 gets
                    ' 22 characters; the remaining 8 are tried next, and if they fit, the result
                    ' is 2.
                    If intWorkLegthOld >= intLenChk Then

                        intReturn = intNeedLine
                        blnWorkCheckLine = True
                        Exit Do
                    Else
                        ' Another row is opened only while characters remain, so OutStr never ends
                        ' with an empty trailing slot.
                        intNeedLine = intNeedLine + 1  '請求用
                        ReDim Preserve OutStr(intNeedLine) '請求用
                        intWorkPoint = intWorkLegthOld
                        intWorkLegth = intLenChk - intWorkLegthOld

                    End If
                Else

                    '印字幅オーバーで、まだ文字がある
                    intWorkLegth = intWorkLegth - 1

                End If

            Loop
        End If
        ''=============================
        P_MakeTmpRptHANA4WP_SubCustAdressSub = intReturn

    End Function


End Module
