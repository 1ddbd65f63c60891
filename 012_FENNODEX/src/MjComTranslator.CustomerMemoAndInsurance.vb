' Two lookups against the read-only data database: one finds a customer code in TblMfCustomer by
' its ConvertMemo text, the other turns a numeric optional-insurance type into text through
' TblMfCarEtc. Each opens the read-only connection only when ComMjOLE.PubBlnOpenModeDataRo shows
' it closed, and closes it afterwards only if it opened it, so a caller's open connection stays
' open.
Imports System.Data.OleDb

Partial Module MjComTranslator

    ''' <summary>
    ''' 変換メモから得意先コードを取得
    ''' </summary>
    Function P_GetTransCustomerFrmConvertMemo(ByVal InStrIndex As String, ByVal InIntWildCard As Integer) As Integer
        ' The result stays -1 on blank input, open failure, no matching row or a caught exception.
        P_GetTransCustomerFrmConvertMemo = -1
        Dim mblnOpenMode As Boolean
        Dim mcmdDataRO As OleDbCommand
        Dim mrdDataRO As OleDbDataReader
        Dim mstrSql As String
        Dim mstrSqlSel As String
        Dim mstrSqlFrom As String
        Dim mstrSqlWhere As String
        If Trim(InStrIndex & "") = "" Then Exit Function

        mblnOpenMode = False
        If ComMjOLE.PubBlnOpenModeDataRo = False Then
            If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            mblnOpenMode = True
        End If
        mstrSqlSel = "SELECT TblMfCustomer.* "
        mstrSqlFrom = "FROM TblMfCustomer "
        mstrSqlWhere = "WHERE ("
        ' Match mode: 0 is exact, 1 is starts-with, 2 is ends-with, any other value is contains;
        ' for example "ABC" with mode 1 gives Like 'ABC%'.
        Select Case InIntWildCard
            Case 0
                mstrSqlWhere = mstrSqlWhere & "TblMfCustomer.ConvertMemo='" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "')"
            Case 1
                mstrSqlWhere = mstrSqlWhere & "TblMfCustomer.ConvertMemo Like '" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "%')"
            Case 2
                mstrSqlWhere = mstrSqlWhere & "TblMfCustomer.ConvertMemo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "')"
            Case Else
                mstrSqlWhere = mstrSqlWhere & "TblMfCustomer.ConvertMemo Like '%" & MjComStringProc.P_GetForDbSetString(Trim(InStrIndex & "")) & "%')"
        End Select
        mstrSql = mstrSqlSel & mstrSqlFrom & mstrSqlWhere
        mcmdDataRO = New OleDbCommand(mstrSql, ComMjOLE.PubCnDatRo)
        mrdDataRO = mcmdDataRO.ExecuteReader()
        Try
            ' Only the first row is read, so when several customers match, the first one the
            ' reader returns decides the code.
            mrdDataRO.Read()
            If mrdDataRO.HasRows Then
                ' If CustomerCd cannot be converted, the exception is caught below and -1 is kept.
                P_GetTransCustomerFrmConvertMemo = Int(Trim(mrdDataRO.Item("CustomerCd").ToString() & ""))
            End If
        Catch ex As Exception
            Call ComMjMsgBox.S_MsgBox(ex.Message.ToString & vbCrLf & "P_GetTransCustomerFrmConvertMemo", "S", 1)
        End Try
        mrdDataRO.Close()
        mcmdDataRO.Dispose()
        If mblnOpenMode = True Then ComMjOLE.S_JetMdbCloseDataMdbRO()
    End Function

    ''' <summary>
    ''' 任意保険の種類を変換
    ''' </summary>
    Function P_GetTransNiniHokenShurui(ByVal InStrIndex As String, ByVal InIntType As Integer) As String
        ' The input is returned unchanged unless it is a numeric code that maps to a name.
        P_GetTransNiniHokenShurui = InStrIndex
        Dim mblnOpenMode As Boolean
        Dim mWhereSub As String
        Dim mstrRtn As String

        ' 1から数字を変換
        If IsNumeric(Trim(InStrIndex & Space(1))) = True Then
            If Trim(InStrIndex & Space(1)) = "0" Then
                P_GetTransNiniHokenShurui = ""
            Else
                ' データロード
                mblnOpenMode = False
                If ComMjOLE.PubBlnOpenModeDataRo = False Then
                    If ComMjOLE.P_JetMdbOpenDataMDBRO(True) = False Then
                        Call ComMjMsgBox.S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                        Exit Function
                    End If
                    mblnOpenMode = True
                End If

                ' 存在チェック
                mWhereSub = "WHERE (GrpCd = " & InIntType & ") and (Name1 ='" & InStrIndex & "') "
                ' If no row in group InIntType already has this value as Name1, it is treated as a
                ' code, and the lookup's result replaces it only when non-empty.
                If ComMjOLE.P_GetRecCount("TblMfCarEtc", mWhereSub) <= 0 Then
                    mstrRtn = P_GetTransTblMfCarEtc(InIntType, Int(InStrIndex), 0)
                    If mstrRtn <> "" Then
                        P_GetTransNiniHokenShurui = mstrRtn
                    End If

                End If


                If mblnOpenMode = True Then ComMjOLE.S_JetMdbCloseDataMdbRO()
            End If
        End If

    End Function

End Module
