' Builds a fixed-layout block of address and addressee lines for one customer, and looks up the
' name or notes of one stock in/out category. Each function opens its database only when the
' relevant open-mode flag is not set. It then closes the database at the end only if this call
' opened it, so a connection a caller keeps open stays open. Each runs one SELECT with the key
' concatenated into the SQL text and uses only the first row read. If the open fails, both return
' an empty string.
Option Explicit On

Imports System.Data.OleDb
Imports CP8DB004.MjComStringProc

Partial Module MjComTranslator
  '########################################################################################
  '##
  '## 顧客給湯明細進捗管理票Rpt12用データ作成
  '## 　顧客CD/ｺｰﾄﾞ有無区分を渡し、顧客マスタ/拠点マスタ/他マスタより
  '##　必要なデータを取得し文字列を返す
  '##
  '##　戻り　⇒　編集した文字列
  '########################################################################################
  Public Function P_GetTransMakeDataForReportCstRpt12(ByVal InIntCustomerCd As Integer, _
                                            ByVal InIntMaxLength As Integer, _
                                            ByVal InBlnCodeUmu As Boolean) As String
    ' After a successful open the result is always eleven lines, array slots 0 to 10 joined by
    ' CRLF. Slots 0 and 1 stay empty, slot 2 is the postal line, slots 3 to 5 the address, slots 6
    ' to 9 the addressee and slot 10 the optional code. A slot no branch fills stays empty, so
    ' line positions never shift.
    Dim PmStrReturn As String
    Dim PmStrSQL As String
    Dim PmStrSQL1 As String
    Dim PmStrSQL2 As String
    Dim PmStrWHERE As String
    Dim PmCmd As OleDbCommand
    Dim PmDr As OleDbDataReader
    Dim PmIntL As Integer
    Dim PmStrWork As String
    Dim PmBlnJetOpenDao As Boolean
    Dim PmStrAddress1 As String
    Dim PmStrAddress2 As String
    Dim PmStrAddress() As String
    '初期処理
    P_GetTransMakeDataForReportCstRpt12 = ""
    '入力チェック
    If Not IsNumeric(Trim(InIntCustomerCd & Space(1))) Then
      Exit Function
    End If
    ' All eleven slots are cleared first because each branch below assigns only some of them; for
    ' example, the one-line address case never sets slot 5.
    ReDim PmStrAddress(10)
    For PmIntL = 0 To UBound(PmStrAddress)
      PmStrAddress(PmIntL) = ""
    Next
    '前処理
    If PubBlnOpenModeData = True Then
      '何もしない・オープンしたままにしておく
    Else
      ' The read-write data database is opened only when neither open-mode flag is set;
      ' PmBlnJetOpenDao records that this call opened it, so the close at the end runs only then.
      If PubBlnOpenModeDataRo = True Then
        '何もしない・オープンしたままにしておく
      Else
        If P_JetMdbOpenDataMDB() = False Then
          Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
          Exit Function
        End If
        PmBlnJetOpenDao = True
      End If
    End If
    '----------------------------------------------------------------------------------------------------
    '顧客マスタ＆拠点マスタ(住所表示用)
    'SQL作成
    '----------------------------------------------------------------------------------------------------
    'SELECT
    PmStrSQL1 = "SELECT "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.CustomerCd, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.CutomerName, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.CustomerGroupName, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.CustomerStaffName, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.CityCd, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.PostNo, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.PrefName, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.CityName, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.ChoikiName,"
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.Banchi, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.BuillName, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.RoomNo, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.TelNo, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.Tel_FaxNo, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.Tel_CellNo, "
    PmStrSQL1 = PmStrSQL1 & "TblMfCustomer.StaffCd, "
    PmStrSQL1 = PmStrSQL1 & PubCnViewViewMfCarEtc5Staff & ".Name1"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.E_MailKbn"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.E_MailCellKbn"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.CustomerKana"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.CustomerBD"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.Tel_InSideNo"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.WorkCompany"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.WorkPlace"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.WorkTel"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.E_Mail1"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.E_Mail2"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.E_MailCell1"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.E_MailCell2"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.Notes"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.NotesSecret"
    PmStrSQL1 = PmStrSQL1 & ", " & PubCnViewViewMfCommon15KbnTraide & ".DTL_NM as TorihikiKbnName"
    PmStrSQL1 = PmStrSQL1 & ", " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_NM as CustomerKbnName "
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.KbnCustomer"
    PmStrSQL1 = PmStrSQL1 & ", TblMfCustomer.DeleteFlg "
    'FROM
    PmStrSQL2 = "FROM ((((TblMfCustomer LEFT JOIN TblMfBlanch ON "
    PmStrSQL2 = PmStrSQL2 & "TblMfCustomer.BlanchNo = TblMfBlanch.BlanchNo)"
    PmStrSQL2 = PmStrSQL2 & " LEFT JOIN " & PubCnViewViewMfCarEtc5Staff & " ON "
    PmStrSQL2 = PmStrSQL2 & "TblMfCustomer.StaffCd = " & PubCnViewViewMfCarEtc5Staff & ".DtlKey)"
    PmStrSQL2 = PmStrSQL2 & " LEFT JOIN TblMfCustomer AS TblMfCustomer_1 ON TblMfCustomer.BillingCd = TblMfCustomer_1.CustomerCd)"
    PmStrSQL2 = PmStrSQL2 & " LEFT JOIN " & PubCnViewViewMfCommon15KbnTraide & " ON "
    ' KbnTraide and KbnCustomer are converted with CINT before being compared with DTL_CD. All
    ' joins are LEFT JOINs, so a customer with no matching branch, staff or category row still
    ' returns its own columns.
    PmStrSQL2 = PmStrSQL2 & "CINT(TblMfCustomer.KbnTraide) = " & PubCnViewViewMfCommon15KbnTraide & ".DTL_CD)"
    PmStrSQL2 = PmStrSQL2 & " LEFT JOIN " & PubCnViewViewMfCommon16KbnCustomer & " ON "
    PmStrSQL2 = PmStrSQL2 & "CINT(TblMfCustomer.KbnCustomer) = " & PubCnViewViewMfCommon16KbnCustomer & ".DTL_CD "
    'WHERE
    PmStrWHERE = "WHERE (TblMfCustomer.CustomerCd=" & InIntCustomerCd & ") "
    'SQL文完成
    PmStrSQL = PmStrSQL1 & PmStrSQL2 & PmStrWHERE
    '
    'レコードセット取得
    PmCmd = New OleDbCommand(PmStrSQL, PubCnDat)
    ' Only the first row read is used.
    PmDr = PmCmd.ExecuteReader
    '
    Try
      PmDr.Read()
      ' HasRows is tested after Read; when no customer matches, every slot except the code line
      ' stays empty.
      If PmDr.HasRows = True Then
        '表示項目作成

        '郵便番号
        PmStrAddress(1) = ""

        '住所(1)-郵便番号
        PmStrAddress(2) = "〒" & P_GetPostNoFormat(PmDr("PostNo").ToString & "")

        '住所(2)-都道府県、市区町村
        PmStrWork = P_GetTransPostNoPrefCityNm(PmDr("PostNo").ToString & "", PmDr("CityCd").ToString & "", 1)
        ' Prefecture and city come from the postal-code/city-code lookup first; the stored
        ' PrefName and CityName are used only when that lookup returns blank.
        If Trim(PmStrWork & "") <> "" Then
          PmStrAddress1 = PmStrWork
        Else
          PmStrAddress1 = PmDr("PrefName").ToString & PmDr("CityName").ToString
        End If

        '住所(3)-丁目、番地、号、建物名、室番号
        PmStrAddress2 = PmDr("ChoikiName").ToString & Space(1) & PmDr("Banchi").ToString
        ' Length counts characters, not display width, so a full-width character counts as one.
        ' Example with InIntMaxLength 20: a 12-character prefecture/city part plus an 8-character
        ' block part totals 20, so it fits in slot 3 and building/room go to slot 4. At 21 the
        ' parts split across slots 3, 4 and 5.
        If (PmStrAddress1 & PmStrAddress2).Length <= InIntMaxLength Then

          '住所が１行で表示できる場合
          PmStrAddress(3) = PmStrAddress1 & PmStrAddress2
          ''２行目編集作成
          If (PmDr("BuillName").ToString & Space(1) & PmDr("RoomNo").ToString).Length <= (InIntMaxLength - 2) Then

            ' A continuation line gets a two-character full-width indent only if it fits in
            ' InIntMaxLength-2 characters, so indenting never pushes it past the limit; longer
            ' text stays unindented. A customer with no building or room still gets a line holding
            ' the indent and one space.
            PmStrAddress(4) = StrConv(Space(2), VbStrConv.Wide, 0) & PmDr("BuillName").ToString & Space(1) & PmDr("RoomNo").ToString

          Else

            PmStrAddress(4) = PmDr("BuillName").ToString & Space(1) & PmDr("RoomNo").ToString

          End If

        Else

          '住所が１行で表示できない場合
          ''１行目編集
          PmStrAddress(3) = PmStrAddress1

          ''２行目編集作成
          PmStrAddress(4) = PmStrAddress2
          If PmStrAddress(4).Length <= (InIntMaxLength - 2) Then

            PmStrAddress(4) = StrConv(Space(2), VbStrConv.Wide, 0) & PmStrAddress(4)
          End If

          ''３行目編集作成
          PmStrAddress(5) = PmDr("BuillName").ToString & Space(1) & PmDr("RoomNo").ToString
          If PmStrAddress(5).Length <= (InIntMaxLength - 2) Then

            PmStrAddress(5) = StrConv(Space(2), VbStrConv.Wide, 0) & PmStrAddress(5)

          End If

        End If

        '住所(4)
        If PmDr("KbnCustomer").ToString = "1" Then

          '　⑤２段目に表示
          PmStrAddress(6) = ""

          '　⑥顧客名の後に　”様”　を　付けて表示する
          PmStrAddress(7) = PmDr("CutomerName").ToString & Space(3) & "様"
          ' For KbnCustomer "1" only the customer name is printed, followed by three spaces and 様,
          ' with a four-character full-width indent when it fits in InIntMaxLength-4. Group and
          ' staff names are ignored for this category.
          If PmStrAddress(7).Length <= (InIntMaxLength - 4) Then

            PmStrAddress(7) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(7)

          End If

          '　⑦～⑨表示なし
          PmStrAddress(8) = ""
          PmStrAddress(9) = ""

        Else

          '（顧客名１、２、４の場合）
          If Trim(PmDr("CutomerName").ToString & "") <> "" Then

            ' For other categories the lines depend on which of customer, group and staff names
            ' are non-blank. A non-blank staff name always ends in 様 on slot 8; otherwise the last
            ' filled name ends in 御中. Example: customer and group set, staff blank gives slot 7
            ' customer and slot 8 group plus 御中.
            If Trim(PmDr("CustomerGroupName").ToString & "") <> "" Then

              ' Only when all three names are present does the customer name move up to slot 6,
              ' leaving slots 7 and 8 for group and staff.
              If Trim(PmDr("CustomerStaffName").ToString & "") <> "" Then

                '　⑤２段目に表示
                PmStrAddress(6) = PmDr("CutomerName").ToString & ""

                '　⑥～⑨
                PmStrAddress(7) = PmDr("CustomerGroupName").ToString & ""
                If PmStrAddress(7).Length <= (InIntMaxLength - 2) Then

                  PmStrAddress(7) = StrConv(Space(2), VbStrConv.Wide, 0) & PmStrAddress(7)

                End If

                PmStrAddress(8) = PmDr("CustomerStaffName").ToString & Space(3) & "様"
                If PmStrAddress(8).Length <= (InIntMaxLength - 4) Then

                  PmStrAddress(8) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(8)

                End If

                PmStrAddress(9) = ""

              Else

                '　⑤２段目に表示
                PmStrAddress(6) = ""

                '　⑥～⑨
                PmStrAddress(7) = PmDr("CutomerName").ToString
                PmStrAddress(8) = PmDr("CustomerGroupName").ToString & Space(3) & "御中"
                ' This 御中 line uses a two-character indent and the InIntMaxLength-2 test, while
                ' the other 様 and 御中 lines use four.
                If PmStrAddress(8).Length <= (InIntMaxLength - 2) Then

                  PmStrAddress(8) = StrConv(Space(2), VbStrConv.Wide, 0) & PmStrAddress(8)

                End If

                PmStrAddress(9) = ""

              End If

            Else

              If Trim(PmDr("CustomerStaffName").ToString & "") <> "" Then

                '　⑤２段目に表示
                PmStrAddress(6) = ""

                '　⑥～⑨
                PmStrAddress(7) = PmDr("CutomerName").ToString
                PmStrAddress(8) = PmDr("CustomerStaffName").ToString & Space(3) & "様"
                If PmStrAddress(8).Length <= (InIntMaxLength - 4) Then

                  PmStrAddress(8) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(8)

                End If

                PmStrAddress(9) = ""

              Else

                '　⑤２段目に表示
                PmStrAddress(6) = ""

                '　⑥～⑨
                PmStrAddress(7) = PmDr("CutomerName").ToString & Space(3) & "御中"
                If PmStrAddress(7).Length <= (InIntMaxLength - 4) Then

                  PmStrAddress(7) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(7)

                End If

                PmStrAddress(8) = ""
                PmStrAddress(9) = ""

              End If

            End If

          Else

            '（顧客名が空の場合）
            If Trim(PmDr("CustomerGroupName").ToString & PmDr("CustomerStaffName").ToString & "") <> "" Then

              ' With a blank customer name, the group name takes slot 7 in its place.
              If Trim(PmDr("CustomerGroupName").ToString & "") <> "" Then

                If Trim(PmDr("CustomerStaffName").ToString & "") <> "" Then

                  '　⑤２段目に表示
                  PmStrAddress(6) = ""

                  '　⑥～⑨
                  PmStrAddress(7) = PmDr("CustomerGroupName").ToString
                  PmStrAddress(8) = PmDr("CustomerStaffName").ToString & Space(3) & "様"
                  If PmStrAddress(8).Length <= (InIntMaxLength - 4) Then

                    PmStrAddress(8) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(8)

                  End If

                  PmStrAddress(9) = ""

                Else

                  '　⑤２段目に表示
                  PmStrAddress(6) = ""

                  '　⑥～⑨
                  PmStrAddress(7) = PmDr("CustomerGroupName").ToString & Space(3) & "御中"
                  If PmStrAddress(7).Length <= (InIntMaxLength - 4) Then

                    PmStrAddress(7) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(7)

                  End If

                  PmStrAddress(8) = ""
                  PmStrAddress(9) = ""

                End If

              Else

                ' A staff name alone leaves slot 7 empty, so the staff line still prints on slot
                ' 8.
                If Trim(PmDr("CustomerStaffName").ToString & "") <> "" Then

                  '　⑤２段目に表示
                  PmStrAddress(6) = ""

                  '　⑥～⑨
                  PmStrAddress(7) = ""
                  PmStrAddress(8) = PmDr("CustomerStaffName").ToString & Space(3) & "様"
                  If PmStrAddress(8).Length <= (InIntMaxLength - 4) Then

                    PmStrAddress(8) = StrConv(Space(4), VbStrConv.Wide, 0) & PmStrAddress(8)

                  End If

                  PmStrAddress(9) = ""

                Else

                  '　⑤２段目に表示
                  PmStrAddress(6) = ""

                  '　⑥～⑨
                  PmStrAddress(7) = ""
                  PmStrAddress(8) = ""
                  PmStrAddress(9) = ""

                End If

              End If

            End If

          End If

        End If
      End If
    Catch ex As Exception
      ' A read error is shown in a message box and swallowed. Slots filled before it are still
      ' returned, and the reader and command are released below in either case.
      Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_MakeTmpMfCustomerA4 Error", "S", 1)
    End Try
    PmDr.Close()
    PmCmd.Dispose()

    '⑩コード番号
    If InBlnCodeUmu = True Then
      ' The code is right-aligned: InIntMaxLength*2 spaces are put in front and the rightmost
      ' (InIntMaxLength*2)-1 characters are kept. Example with InIntMaxLength 20 and code 123: 40
      ' spaces plus "123", keeping 39 characters, gives 36 spaces then "123".
      PmStrAddress(10) = P_GetStringRight(Space(InIntMaxLength * 2) & InIntCustomerCd.ToString & "", (InIntMaxLength * 2) - 1)
    Else
      PmStrAddress(10) = ""
    End If

    '文字列作成
    For PmIntL = 0 To UBound(PmStrAddress)
      ' The last slot gets no trailing CRLF, so the text has exactly ten line breaks.
      If UBound(PmStrAddress) = PmIntL Then
        PmStrReturn = PmStrReturn & PmStrAddress(PmIntL) & ""
      Else
        PmStrReturn = PmStrReturn & PmStrAddress(PmIntL) & vbCrLf
      End If
    Next
    P_GetTransMakeDataForReportCstRpt12 = PmStrReturn

    '後処理
    If PmBlnJetOpenDao = True Then
      Call S_JetMdbCloseDataMdb()
    End If
  End Function

  '########################################################################################
  '##
  '## 在庫入出庫区分マスタより名称を取得
  '## 　インデックス/取得項目を渡し、在庫入出庫区分マスタより
  '##　必要なデータを取得し文字列を返す
  '##
  '##　戻り　⇒　取得した文字列
  '########################################################################################
  Public Function P_GetTransTblMfZaikoNyuShuKbn(ByVal InStrIndex As String, _
                                            ByVal InIntGetField As Integer) As String
    ' Returns one field of the TblMfZaikoNyuShuKbn row whose IdKey equals the index. Selector 1
    ' gives NyuShukkoName, 2 gives Notes and 3 gives "name(notes)". Any other selector, no
    ' matching row or a read error returns an empty string.
    Dim PmStrSQL As String
    Dim PmStrSELECT As String
    Dim PmStrFROM As String
    Dim PmStrWHERE As String
    Dim PmCmd As OleDbCommand
    Dim PmDr As OleDbDataReader
    Dim PmBlnJetOpenDao As Boolean
    '初期処理
    P_GetTransTblMfZaikoNyuShuKbn = ""
    '入力チェック
    If Not IsNumeric(Trim(InStrIndex & Space(1))) Then
      ' Trim removes the added space, so a blank index fails IsNumeric and returns "" without
      ' touching the database.
      Exit Function
    End If
    '前処理
    PmBlnJetOpenDao = False
    ' This lookup uses the read-only connection, opening it only when the read-only flag is not
    ' set and recording that in PmBlnJetOpenDao for the close at the end.
    If PubBlnOpenModeDataRo = True Then
      '何もしない・オープンしたままにしておく
    Else
      If P_JetMdbOpenDataMDBRO() = False Then
        Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
        Exit Function
      End If
      PmBlnJetOpenDao = True
    End If
    '----------------------------------------------------------------------------------------------------
    'SQL作成
    '----------------------------------------------------------------------------------------------------
    'SELECT
    PmStrSELECT = "SELECT TblMfZaikoNyuShuKbn.* "
    'FROM
    PmStrFROM = "FROM TblMfZaikoNyuShuKbn "
    'WHERE
    PmStrWHERE = "WHERE ("
    ' IsNumeric also accepts decimals, which CInt rounds to even, so "2.5" becomes 2 and "3.5"
    ' becomes 4.
    PmStrWHERE = PmStrWHERE & "TblMfZaikoNyuShuKbn.IdKey=" & CInt(InStrIndex.ToString) & ""
    PmStrWHERE = PmStrWHERE & ") "
    'SQL文完成
    PmStrSQL = PmStrSELECT & PmStrFROM & PmStrWHERE
    '
    'レコードセット取得
    PmCmd = New OleDbCommand(PmStrSQL, PubCnDatRo)
    PmDr = PmCmd.ExecuteReader
    '
    Try
      PmDr.Read()
      If PmDr.HasRows = True Then
        Select Case InIntGetField
          Case 1
            '名称
            P_GetTransTblMfZaikoNyuShuKbn = PmDr("NyuShukkoName").ToString
          Case 2
            '備考
            P_GetTransTblMfZaikoNyuShuKbn = PmDr("Notes").ToString
          Case 3
            '名称(備考)
            P_GetTransTblMfZaikoNyuShuKbn = PmDr("NyuShukkoName").ToString & "(" & PmDr("Notes").ToString & ")"
        End Select
      End If
    Catch ex As Exception
      Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransTblMfZaikoNyuShuKbn", "S", 1)
    End Try
    PmDr.Close()
    PmCmd.Dispose()

    '後処理
    If PmBlnJetOpenDao = True Then
      Call S_JetMdbCloseDataMdbRO()
    End If
  End Function
End Module
