' Looks up one product row by its IdKey in one of two product master tables and returns chosen
' columns as a single tab-separated string whose layout depends on an output-mode code. The caller
' either names the table directly or lets the module-wide product-kind setting choose it. In
' full-output mode, reserved indexes from 2000000000 up return fixed text, and under the base
' table they return without any query. The read-only connection is opened here only when it is not
' already open, and only a connection opened here is closed at the end. An empty string comes back
' when the index check fails, the open fails, no row matches or the mode is outside 0 to 7.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Partial Module MjComTranslator
    '========================================================================================
    'Module    : 共通関数
    '
    'Content   : TblMfShohinトランレーション
    '　　　　　　　InIntTargetTable・・・0=品目区分による/1=TblMfShohin/2=TblMfShohinHan
    '          : InIntOutField     
    '              0=全項目出力,1=HinmeiOnly,2=一括設定画面,
    '              3=読込み実行処理_全商品,
    '              4=読込み実行処理_自己管理区分,5=詳細設定画面
    '              6=読込実行処理_装飾,7=読込実行処理_複数品番
    '
    'Argument  : 
    '        ：InIntIndex     入力インデックス
    '        : InIntOutField  出力項目区分
    '        : InIntTargetTable 対象テーブル区分
    '
    'Return    : 出力文字列
    '
    '
    '   Date  : 2011.08.19 : 品目マスタの二品目化対応
    '                      : TblMfShohinとTblMfShohinHan を切り替える
    '========================================================================================

    '機能：インデックスから商品情報を取得
    Public Function P_GetTransTblMfShohin(ByVal InIntIndex As Integer, ByVal InIntOutField As Integer, ByVal InIntTargetTable As Integer) As String

        ' Setting the empty default first means every early Exit Function and every unmatched case
        ' returns "" rather than Nothing.
        P_GetTransTblMfShohin = ""

        '数字かどうか
        If Not IsNumeric(Trim(InIntIndex & Space(1))) Then Exit Function
        '整数数字かどうか
        If Not P_CheckLongNumber(Trim(InIntIndex & "")) Then Exit Function


        '取り込み時の品目マスタの区分
        Dim LngTnpKbn As Integer
        ' Holds the table name as text, later pasted into the SQL; LngTnpKbn records the same
        ' choice as 1 for TblMfShohin or 2 for TblMfShohinHan and is used only by the
        ' reserved-index branch.
        Dim LngShohinTable As String

        Dim StrsqlSelect As String  'SQL index
        Dim StrsqlFrom As String    'SQL index
        Dim StrsqlWhere As String   'SQL index
        Dim StrsqlAll As String     'SQL ALL
        Dim myOleDbCommand As OleDbCommand
        Dim myOleDbDataReader As OleDbDataReader
        Dim blnClosedFlg As Boolean

        '対象テーブルの決定
        If InIntTargetTable = 0 Then
            ' With target 0 the shared product-kind value decides: exactly 2 picks TblMfShohinHan,
            ' and any other value, for example 3, falls to TblMfShohin with kind 1.
            If ComMjVariable.PubIntProductOfKind = 2 Then
                '品目区分2の時
                LngShohinTable = "TblMfShohinHan"  'TblMfShohinテーブル名
                LngTnpKbn = 2
            Else

                LngShohinTable = "TblMfShohin"  'TblMfShohinテーブル名
                LngTnpKbn = 1
            End If
            '
        ElseIf InIntTargetTable = 1 Then
            LngShohinTable = "TblMfShohin"  'TblMfShohinテーブル名
            LngTnpKbn = 1

        Else
            ' Every target value other than 0 or 1, such as 2 or 5, lands here and selects
            ' TblMfShohinHan.
            LngShohinTable = "TblMfShohinHan"  'TblMfShohinテーブル名
            LngTnpKbn = 2

        End If

        '全項目出力時の固定品目
        If InIntOutField = 0 And InIntIndex >= 2000000000 Then
            ' Only full-output mode gets these fixed rows. This row has the same 31 tab-separated
            ' columns as Case 0 below, with the group, kana, price and flag columns filled and the
            ' date and user columns empty, so callers can split it the same way.
            If InIntIndex = 2000000000 Then
                P_GetTransTblMfShohin = "その他" & vbTab & "なし" & vbTab & vbTab & vbTab & "出精値引" & vbTab & _
                    "ネビキ" & vbTab & "出精値引" & vbTab & "出精値引" & vbTab & "0" & vbTab & "0" & _
                     vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" & vbTab & "0" & vbTab & _
                     "1" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                     "0" & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & vbTab & "0"
                Exit Function
            Else
                ' Under TblMfShohinHan the reserved indexes above 2000000000 skip this block and
                ' are looked up in the database like any other IdKey.
                If LngTnpKbn = 1 Then
                    Select Case InIntIndex
                        Case 2000000001
                            P_GetTransTblMfShohin = "税金・保険" & vbTab & "なし" & vbTab & vbTab & vbTab & "自賠責保険料" & vbTab & _
                                "ジバイセキホケン" & vbTab & "自賠責保険料" & vbTab & "自賠責保険料" & vbTab & "0" & vbTab & "0" & _
                                 vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" & vbTab & "0" & vbTab & _
                                 "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                 "0" & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & vbTab & "0"
                            Exit Function
                        Case 2000000002
                            P_GetTransTblMfShohin = "税金・保険" & vbTab & "なし" & vbTab & vbTab & vbTab & "自動車税" & vbTab & _
                                "ジドウシャゼイ" & vbTab & "自動車税" & vbTab & "自動車税" & vbTab & "0" & vbTab & "0" & _
                                 vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" & vbTab & "0" & vbTab & _
                                 "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                 "0" & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & vbTab & "0"

                            Exit Function
                        ' Indexes 2000000003 to 2000000011 match this empty case and assign
                        ' nothing. Together with any index above 2000000012, they reach the Exit
                        ' Function below and return "".
                        Case 2000000003 To 2000000011
                        Case 2000000012
                            P_GetTransTblMfShohin = "税金・保険" & vbTab & "なし" & vbTab & vbTab & vbTab & "自動車重量税" & vbTab & _
                                "ジドウジュウリョウゼイ" & vbTab & "自動車重量税" & vbTab & "自動車重量税" & vbTab & "0" & vbTab & "0" & _
                                 vbTab & "0" & vbTab & "0" & vbTab & vbTab & "1" & vbTab & "0" & vbTab & _
                                 "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & _
                                 "0" & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & "0" & vbTab & vbTab & vbTab & vbTab & vbTab & "0"
                    End Select
                    ' Under the base table this exit keeps every reserved index from reaching the
                    ' query, whether or not a fixed row was produced.
                    Exit Function

                End If

            End If

        End If

        'オープン状況を記録
        blnClosedFlg = False

        '接続して
        If Not PubBlnOpenModeDataRo Then
            ' The connection is opened only when the read-only-open flag is false. If the open
            ' fails, a message box is shown and "" is returned without setting blnClosedFlg, so
            ' nothing is closed later.
            If Not P_JetMdbOpenDataMDBRO() Then
                ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If

            'オープン状況の記録
            blnClosedFlg = True
        End If

        'SELECT文
        StrsqlSelect = "SELECT " & LngShohinTable & ".* "

        'FROM文
        StrsqlFrom = "FROM " & LngShohinTable & " "

        'WHERE文
        StrsqlWhere = "WHERE IdKey = " & InIntIndex & " "
        ' The index is an Integer and the table name comes from fixed literals, so the text is
        ' always of one shape. For example, target 1 and index 123 give "SELECT TblMfShohin.* FROM
        ' TblMfShohin WHERE IdKey = 123 ".
        StrsqlAll = StrsqlSelect & StrsqlFrom & StrsqlWhere




        'コマンドを生成して
        myOleDbCommand = New OleDbCommand(StrsqlAll, PubCnDatRo)

        'リーダを生成して
        Try
            ' If the query fails, the command is disposed and a connection opened by this call is
            ' closed before rethrowing. The caller sees the original exception and no connection
            ' opened here is left open.
            myOleDbDataReader = myOleDbCommand.ExecuteReader()
        Catch
            myOleDbCommand.Dispose()
            If blnClosedFlg = True Then
                S_JetMdbCloseDataMdbRO()
            End If
            Throw
        End Try

        ' Only the first row is read, so if IdKey matched several rows the rest are ignored.
        ' HasRows is false for an empty result, which leaves the "" default.
        Try
            'データを読み込んで
            myOleDbDataReader.Read()

            'データがあるか
            If myOleDbDataReader.HasRows Then

                ' There is no Case Else, so a mode code outside 0 to 7 reads the row but still
                ' returns "".
                Select Case InIntOutField
                    Case 0  '全項目

                        ' Every value has its tab characters replaced with a space, so each column
                        ' stays one field when the caller splits on tabs. A null column gives an
                        ' empty field, and the result always has 31 fields.
                        P_GetTransTblMfShohin = myOleDbDataReader("Grp1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("Grp2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("Grp3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("Grp4").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("HINMEI_KANA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("HINMEI_NOTE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("SP_PRICE1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("SP_PRICE2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("UNIT_NM").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("MIN_UNIT").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("MAX_SHOSU").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("KazeiKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("TaxHoho").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("TaxRitsu").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("ZikoKanriKbn").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("YobiNum1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("YobiNum2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("YobiNum3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("YobiText1").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("YobiText2").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("YobiText3").ToString.Replace(vbTab, Space(1)) & vbTab & _
                        myOleDbDataReader("SortId").ToString.Replace(vbTab, Space(1)) & vbTab & myOleDbDataReader("CreateDay").ToString.Replace(vbTab, Space(1)) & vbTab & myOleDbDataReader("CreateUser").ToString.Replace(vbTab, Space(1)) & vbTab & _
                        myOleDbDataReader("UpdateDay").ToString.Replace(vbTab, Space(1)) & vbTab & myOleDbDataReader("UpdateUser").ToString.Replace(vbTab, Space(1)) & vbTab & myOleDbDataReader("DeleteFlg").ToString.Replace(vbTab, Space(1)) & ""
                    ' Mode 1 returns only a trimmed name. Unlike the other modes, tabs inside it
                    ' are not replaced.
                    Case 1 'HinmeiOnly
                        '印字用品名が入っていたら印字用のものにする
                        If Trim(myOleDbDataReader("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            ' Appending a space and then trimming makes a print name that is
                            ' empty, null or all spaces count as missing, so HINMEI is used
                            ' instead.
                            P_GetTransTblMfShohin = Trim(myOleDbDataReader("HINMEI_HIDE").ToString & Space(1))
                        Else
                            P_GetTransTblMfShohin = Trim(myOleDbDataReader("HINMEI").ToString & Space(1))
                        End If

                    ' Mode 2 gives three fields: display name (print name preferred), PRICE and
                    ' GENKA.
                    Case 2  '一括設定画面


                        If Trim(myOleDbDataReader("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                              myOleDbDataReader("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("GENKA").ToString.Replace(vbTab, Space(1))

                    ' Mode 3 is mode 2 plus MAX_SHOSU as a fourth field.
                    Case 3  '読込み実行処理_全商品

                        If Trim(myOleDbDataReader("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                              myOleDbDataReader("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                             myOleDbDataReader("MAX_SHOSU").ToString.Replace(vbTab, Space(1))

                    Case 4  '読込み実行処理_自己管理区分

                        ' ZikoKanriKbn is normalised to "0" or "1". Any other value, for example
                        ' "2", an empty value or a null, becomes "0".
                        If Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "0" Or Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "1" Then
                            P_GetTransTblMfShohin = Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1))
                        Else
                            P_GetTransTblMfShohin = "0"
                        End If
                        ' MAX_SHOSU is added here without tab replacement or trimming, giving two
                        ' fields in all.
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & myOleDbDataReader("MAX_SHOSU").ToString

                    ' Mode 5 is mode 3 followed by the normalised ZikoKanriKbn, giving five
                    ' fields.
                    Case 5 '詳細設定画面
                        If Trim(myOleDbDataReader("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If


                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                                 myOleDbDataReader("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                myOleDbDataReader("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                                myOleDbDataReader("MAX_SHOSU").ToString.Replace(vbTab, Space(1))

                        If Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "0" Or Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "1" Then

                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1))

                        Else
                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & "0"
                        End If

                    ' Mode 6 returns only the normalised ZikoKanriKbn, with no other field.
                    Case 6 '読込実行処理_装飾
                        If Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "0" Or Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "1" Then

                            P_GetTransTblMfShohin = Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1))
                        Else
                            P_GetTransTblMfShohin = "0"
                        End If

                    ' Mode 7 builds the same five fields as mode 5, then adds IdKey and BarCode,
                    ' giving seven fields.
                    Case 7  '読込実行処理_複数品番

                        If Trim(myOleDbDataReader("HINMEI_HIDE").ToString & Space(1)) <> "" Then
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI_HIDE").ToString.Replace(vbTab, Space(1)) & vbTab
                        Else
                            P_GetTransTblMfShohin = myOleDbDataReader("HINMEI").ToString.Replace(vbTab, Space(1)) & vbTab
                        End If

                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & _
                              myOleDbDataReader("PRICE").ToString.Replace(vbTab, Space(1)) & vbTab & _
                              myOleDbDataReader("GENKA").ToString.Replace(vbTab, Space(1)) & vbTab & _
                            myOleDbDataReader("MAX_SHOSU").ToString.Replace(vbTab, Space(1))

                        If Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "0" Or Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1)) = "1" Then

                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(myOleDbDataReader("ZikoKanriKbn").ToString & Space(1))

                        Else
                            P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & "0"
                        End If
                        ' IdKey and BarCode are trimmed but, unlike the fields before them, are
                        ' not cleared of tab characters.
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(myOleDbDataReader("IdKey").ToString & "")
                        P_GetTransTblMfShohin = P_GetTransTblMfShohin & vbTab & Trim(myOleDbDataReader("BarCode").ToString & "")
                End Select

            End If
        Catch Exception As Exception
            ' Errors while reading are shown in a message box instead of thrown. Execution then
            ' carries on to the cleanup, and the function returns whatever had been assigned
            ' before the error.
            ComMjMsgBox.S_MsgBox(Exception.Message.ToString & vbCrLf & "P_GetTransTblMfShohin", "S", 1)
        End Try

        'リーダを閉じて/解放して
        myOleDbDataReader.Close()
        ' Cleanup runs in this order: reader, then command, then the connection. The connection is
        ' closed only if this call opened it.
        myOleDbCommand.Dispose()

        'ここで接続したときはDBを閉じる
        If blnClosedFlg = True Then
            ' A connection that the caller already held open is left open, so many lookups can
            ' share one open.
            S_JetMdbCloseDataMdbRO()
        End If

    End Function

End Module
