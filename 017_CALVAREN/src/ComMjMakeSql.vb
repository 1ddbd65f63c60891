Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Builds a 53-slot string array that mirrors one row of the receivables summary table, and turns
''' that array into an INSERT or UPDATE statement. Slot 0 is the customer code. Slots 1-12, 13-24
''' and 25-36 hold the current, previous and before-previous period blocks, with the same twelve
''' fields in the same order. Slots 37-52 hold the opening balance, the spare fields, the create and
''' update fields, and the delete flag. P_MakeStringDtUrikakeDataInit fills a blank row,
''' P_MakeStringDtUrikakeDataIdou shifts the blocks back one period in place, and
''' P_MakeSqlStringDtUrikakeData reads the array by position. All three therefore depend on the same
''' index layout. The target table is chosen from the global PubIntProductOfKind.
''' </summary>
Module ComMjMakeSql

    ''' <summary>
    ''' Any mode other than 1 builds an UPDATE. InStrDataTbl must reach index 52, because every slot
    ''' from 0 to 52 is read. Values are pasted into the SQL text by position, so the array order
    ''' must match the column list below.
    ''' </summary>
    Public Function P_MakeSqlStringDtUrikakeData(ByVal InIntMode As Integer, ByVal InStrDataTbl() As String) As String

        '' Purpose        :売上掛金集計テーブル追加・更新用SQL文を作成する
        ''                :
        '' Parameter      :InIntMode         ⇒  (INPUT)作成モード(1:insert,2:update)
        ''                :InStrDataTbl()    ⇒  (INPUT)ExecuteSQL1文字列配列
        '' Return         :P_MakeSqlStringDtUrikakeData⇒（OUTPUT)追加・更新用SQL

        Dim IntCount As Integer
        Dim StrTable As String
        Dim StrSql As String
        Dim StrWork1 As String
        Dim StrWork2 As String
        Dim StrItem() As String
        Dim StrColmItem As String

        ' Product kind 2 writes to the Han table and any other kind to the CP8 table; the trailing
        ' space in each name keeps the next SQL word separated.
        If PubIntProductOfKind = 2 Then
            StrTable = "TblDtUrikakeDataHan "
        Else
            StrTable = "TblDtUrikakeDataCP8 "
        End If

        P_MakeSqlStringDtUrikakeData = ""

        ' These 53 names, in this order, define what each array index means. Splitting on commas
        ' works because no name contains a comma or a space. Adding a column means changing this
        ' list, the loop bound 52 and the quoting lists below together.
        StrColmItem = "CustomerCd," & _
                        "KonkaiTargetYYYY," & _
                        "KonkaiTargetMM," & _
                        "KonkaiMaeSeikyuKin," & _
                        "KonkaiNukinKin," & _
                        "KonkaiKurikoshiKin," & _
                        "KonkaiOkaiageKin," & _
                        "KonkaiSeikyuTaxKin," & _
                        "KonkaiSeikyuKin," & _
                        "KonkaiTaxRitsu," & _
                        "KonkaiTaxKbn," & _
                        "KonkaiTaxHasuShori," & _
                        "KonkaiBillDay," & _
                        "ZenkaiTargetYYYY," & _
                        "ZenkaiTargetMM," & _
                        "ZenkaiMaeSeikyuKin," & _
                        "ZenkaiNukinKin," & _
                        "ZenkaiKurikoshiKin," & _
                        "ZenkaiOkaiageKin," & _
                        "ZenkaiSeikyuTaxKin," & _
                        "ZenkaiSeikyuKin," & _
                        "ZenkaiTaxRitsu," & _
                        "ZenkaiTaxKbn," & _
                        "ZenkaiTaxHasuShori," & _
                        "ZenkaiBillDay," & _
                        "ZzenkaiTargetYYYY," & _
                        "ZzenkaiTargetMM," & _
                        "ZzenkaiMaeSeikyuKin," & _
                        "ZzenkaiNukinKin," & _
                        "ZzenkaiKurikoshiKin," & _
                        "ZzenkaiOkaiageKin," & _
                        "ZzenkaiSeikyuTaxKin," & _
                        "ZzenkaiSeikyuKin," & _
                        "ZzenkaiTaxRitsu," & _
                        "ZzenkaiTaxKbn," & _
                        "ZzenkaiTaxHasuShori," & _
                        "ZzenkaiBillDay," & _
                        "StartZankin," & _
                        "YobiDbl1," & _
                        "YobiDbl2," & _
                        "YobiDbl3," & _
                        "YobiDbl4," & _
                        "YobiDbl5," & _
                        "YobiTxt1," & _
                        "YobiTxt2," & _
                        "YobiTxt3," & _
                        "YobiTxt4," & _
                        "YobiTxt5," & _
                        "CreateDay," & _
                        "CreateUser," & _
                        "UpdateDay," & _
                        "UpdateUser," & _
                        "DeleteFlg"

        ' StrItem(0) is CustomerCd and StrItem(52) is DeleteFlg.
        StrItem = StrColmItem.Split(",")

        If InIntMode = 1 Then
            StrSql = "INSERT INTO " & StrTable
            StrSql = StrSql & " ("
            ' Index 52 closes the column list with ") " instead of a trailing comma.
            For IntCount = 0 To 52
                If IntCount = 52 Then
                    StrSql = StrSql & StrItem(IntCount) & ") "
                Else
                    StrSql = StrSql & StrItem(IntCount) & ", "
                End If
            Next IntCount
            StrSql = StrSql & "values ("

            StrWork2 = ""
            For IntCount = 0 To 52
                Select Case IntCount
                    ' The year, month and bill-day fields of each period block, the text spare
                    ' fields and the create/update fields are quoted after passing through
                    ' P_GetForDbSetString. Every other index is written bare, so its slot must
                    ' already hold numeric SQL text.
                    Case 1, 2, 12, 13, 14, 24, 25, 26, 36, 43, 44, 45, 46, 47, 48, 49, 50, 51
                        StrWork2 = StrWork2 & "'" & P_GetForDbSetString(InStrDataTbl(IntCount)) & "', "
                    ' DeleteFlg is quoted without going through P_GetForDbSetString, and it closes
                    ' the value list.
                    Case 52
                        StrWork2 = StrWork2 & "'" & InStrDataTbl(IntCount) & "') "
                    Case Else
                        StrWork2 = StrWork2 & InStrDataTbl(IntCount) & ", "
                End Select
            Next IntCount
            ' Example: for product kind 2 the result begins "INSERT INTO TblDtUrikakeDataHan
            ' (CustomerCd, KonkaiTargetYYYY, ", then continues with "values (" and the 53 values
            ' in the same order.
            P_MakeSqlStringDtUrikakeData = StrSql & StrWork2
        Else
            StrWork1 = "UPDATE " & StrTable & " "
            StrWork1 = StrWork1 & "SET "

            ' Each column becomes "name=value" using the same quoting rules as the INSERT;
            ' CustomerCd itself is part of the SET list.
            For IntCount = 0 To 52
                StrWork1 = StrWork1 & StrItem(IntCount) & "="
                Select Case IntCount
                    Case 1, 2, 12, 13, 14, 24, 25, 26, 36, 43, 44, 45, 46, 47, 48, 49, 50, 51
                        StrWork1 = StrWork1 & "'" & P_GetForDbSetString(InStrDataTbl(IntCount)) & "', "
                    Case 52
                        ' The last assignment has no comma, so the WHERE clause can follow
                        ' directly.
                        StrWork1 = StrWork1 & "'" & InStrDataTbl(IntCount) & "' "
                    Case Else
                        StrWork1 = StrWork1 & InStrDataTbl(IntCount) & ", "
                End Select
            Next IntCount

            ' The row is matched on CustomerCd using the slot at PubConConstZero, written without
            ' quotes.
            StrWork2 = "WHERE (CustomerCd=" & InStrDataTbl(PubConConstZero) & ") "

            P_MakeSqlStringDtUrikakeData = StrWork1 & StrWork2
        End If
    End Function

    ''' <summary>
    ''' ByRef, so the caller's array is changed in place; it must reach index 36, because slots up
    ''' to 36 are written.
    ''' </summary>
    Public Function P_MakeStringDtUrikakeDataIdou(ByRef InStrDataTbl() As String) As Boolean

        '' Purpose        :今回集計データ⇒前回・前々回集計データ転送処理
        ''                :
        '' Parameter      :InstrDataTbl()    ⇒ （I N P U T)今回集計データ
        '' Return         :P_MakeStringDtUrikakeDataIdou⇒（OUTPUT)集計データセット

        Dim IntCount As Integer
        Dim BlnRtn As Boolean

        P_MakeStringDtUrikakeDataIdou = False

        BlnRtn = False

        '前回データ-->前々回データへセット
        For IntCount = 13 To 24
            ' The previous block (13-24) must move to before-previous (25-36) first. Copying
            ' current to previous first would overwrite 13-24 and lose the previous period.
            InStrDataTbl(IntCount + 12) = InStrDataTbl(IntCount)
        Next IntCount

        '今回データ-->前回データへセット後、今回データクリア
        For IntCount = 1 To 12
            ' Each current field i is copied to i+12. Year and month (1, 2) are then blanked, and
            ' fields 3-12, including the bill day, are set to PubConZero. Example: KonkaiSeikyuKin
            ' at 8 moves to 20 (ZenkaiSeikyuKin), and slot 8 becomes PubConZero.
            InStrDataTbl(IntCount + 12) = InStrDataTbl(IntCount)
            Select Case IntCount
                Case 1, 2
                    InStrDataTbl(IntCount) = ""
                Case Else
                    InStrDataTbl(IntCount) = PubConZero
            End Select
        Next IntCount

        BlnRtn = True

        ' The result is True once both loops have finished.
        P_MakeStringDtUrikakeDataIdou = BlnRtn

    End Function

    Public Function P_MakeStringDtUrikakeDataInit(ByRef InStrDataTbl() As String) As Boolean

        '' Purpose        :売上掛金集計テーブルレコードセット
        ''                :集計テーブル構造体初期化
        '' Parameter      :
        ''                :
        '' Return         :P_MakeStringDtUrikakeDataInit⇒（OUTPUT)集計データセット
        ''                :True  :正常
        ''                :False :エラー

        Dim IntCount As Integer
        Dim BlnRtn As Boolean

        BlnRtn = False

        P_MakeStringDtUrikakeDataInit = False
        ' ReDim without Preserve replaces a shorter array with a new 53-slot one. An array already
        ' reaching 52 keeps its size, and any slots past 52 keep their values.
        If UBound(InStrDataTbl) < 52 Then ReDim InStrDataTbl(52)

        '集計テーブルデータセット
        For IntCount = 0 To 52
            ' Slot 0 and the fields the SQL builder quotes become empty strings, DeleteFlg becomes
            ' "0", and the remaining numeric fields become PubConZero.
            Select Case IntCount
                Case 0, 1, 2, 12, 13, 14, 24, 25, 26, 36, 43, 44, 45, 46, 47, 48, 49, 50, 51
                    InStrDataTbl(IntCount) = ""
                Case 52
                    InStrDataTbl(IntCount) = "0"
                Case Else
                    InStrDataTbl(IntCount) = PubConZero
            End Select
        Next IntCount

        For IntCount = 1 To 12
            ' After this copy, slots 13-24 equal slots 1-12; the before-previous block keeps the
            ' values set by the loop above.
            InStrDataTbl(IntCount + 12) = InStrDataTbl(IntCount)
        Next IntCount

        BlnRtn = True

        P_MakeStringDtUrikakeDataInit = BlnRtn

    End Function
End Module
