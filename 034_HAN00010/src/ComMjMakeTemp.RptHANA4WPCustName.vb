' Splits a customer name, an optional group name and an optional staff name into rows for the A4
' landscape report, so that each row fits a print width of 360 in the report font. A name may
' carry an honorific: 御中 when the customer kind is not "1", otherwise 様, and always 様 for a staff
' name. Forms of each name with fewer and fewer trailing spaces are tried in order, and the first
' that P_MakeTmpRptHANA4WP_SubCustAdressSub reports as one row is kept; if none fits, the rows it
' wrapped for the last form are copied. Results go into three output arrays whose slot 0 stays
' unused, and the final row of some names is then passed through P_GetAddHeadSpaceFrmPrintWidth
' with width 360 and mode "C". Which arrays get filled depends on whether the group and staff
' names are blank, and the Boolean result is True only when no array holds more than one row.
Partial Module ComMjMakeTemp

    '------------------------------------------------------------------------------------------------------
    ' 機能：客先名を折り返し設定する関数 - A4横帳票用
    '
    ' 引数：ByVal  InStrCutomerName          As String   ,I:客先名称(例：NNNあアNiNNNあアNiNNNあアあNiNNNあアNiNNNあアあ)
    '       ByRef OutStrTblCutomerName()    As String    ,O:客先名折り返し配列(例：NNNあアNiNNNあアNi,NNNあアあ)
    '
    ' 戻値：True=1行、False=2行以上
    '
    ' 備考：帳票出力に使用するフォントは、ObjCnStrFontNameCP8Seibi、
    '     ：ObjCnStrFontSizeCP8Seibi に宣言された物限定で使用可能
    '------------------------------------------------------------------------------------------------------
    Private Function P_MakeTmpRptHANA4WP_SubCustName(ByVal InStrCutomerName As String, ByVal InStrCustomerGroupName As String, ByVal InStrCustomerStaffName As String, _
                                                     ByVal InStrKbnCustomer As String, _
                                                     ByRef OutStrTblCutomerName() As String, _
                                                     ByRef OutStrTblGroupName() As String, _
                                                     ByRef OutStrTblStaffName() As String) As Boolean
        '--- 定義
        Dim iCnt As Integer
        ' There is one row counter per output array. Each counter equals the highest used index of
        ' its array, because every added row first bumps the counter and then ReDim Preserve grows
        ' the array to that index.
        Dim iRowCust As Integer
        Dim iRowGroup As Integer
        Dim iRowStaff As Integer

        ' Each output array starts as a single slot 0 that is never written. Real rows sit at
        ' indexes 1..n, so UBound equals the row count, and an array left untouched keeps UBound
        ' 0.
        iRowCust = 0
        ReDim OutStrTblCutomerName(iRowCust)

        iRowGroup = 0
        ReDim OutStrTblGroupName(iRowGroup)

        iRowStaff = 0
        ReDim OutStrTblStaffName(iRowStaff)

        Dim bolansTable As Boolean
        ' This array is shared by every call to P_MakeTmpRptHANA4WP_SubCustAdressSub below.
        ' Whenever a call does not return 1, the code reads the wrapped rows from it, starting at
        ' index 1 to match the output arrays.
        Dim w_TblWork(0) As String
        bolansTable = False

        '--- 処理
        Dim work_Str As String
        ' Appending Space(1) before Trim makes a Nothing name compare as blank, as well as an
        ' empty or all-space one. The staff name is tested the same way below.
        If Trim(InStrCustomerGroupName & Space(1)) = "" Then  'グループ名の入力がない場合

            If Trim(InStrCustomerStaffName & Space(1)) = "" Then '社員名の入力がない場合

                ' Any customer kind other than "1" takes the 御中 honorific, and kind "1" takes 様.
                If InStrKbnCustomer <> "1" Then     '個人様以外
                    '第1候補(NNNあアNiNNNあアNiNNNあアあNiNNNあアNiNNNあアあ)

                    work_Str = Trim(InStrCutomerName & "") & " 御中　　"
                    If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                        iRowCust = iRowCust + 1
                        ReDim Preserve OutStrTblCutomerName(iRowCust)
                        OutStrTblCutomerName(iRowCust) = work_Str
                    Else
                        '第2候補(NNNあアNiNNNあアNiNNNあア　あNiNNNあアNiNNNあアあ)

                        work_Str = Trim(InStrCutomerName & "") & " 御中　"
                        If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                            iRowCust = iRowCust + 1
                            ReDim Preserve OutStrTblCutomerName(iRowCust)
                            OutStrTblCutomerName(iRowCust) = work_Str
                        Else
                            '第3候補(NNNあアNiNNNあアNiNNNあア　　あNiNNNあアNiNNNあア　　あ)

                            work_Str = Trim(InStrCutomerName & "") & " 御中"
                            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                                iRowCust = iRowCust + 1
                                ReDim Preserve OutStrTblCutomerName(iRowCust)
                                OutStrTblCutomerName(iRowCust) = work_Str
                            Else
                                '第4候補(NNNあアNiNNNあアNiNNNあア　　あNiNNNあアNiNNNあア　　あ)

                                work_Str = Trim(InStrCutomerName & "") & "御中"
                                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                                    iRowCust = iRowCust + 1
                                    ReDim Preserve OutStrTblCutomerName(iRowCust)
                                    OutStrTblCutomerName(iRowCust) = work_Str
                                Else
                                    '第5候補=F_ReturnTblRowsCnt( "NNNあアNiNNNあアNiNNNあア　　あNiNNNあアNiNNNあア　　あ")があて

                                    For iCnt = 1 To UBound(w_TblWork)
                                        ' No form fits on one row, so the rows wrapped for the
                                        ' last form tried ("御中" with no space) are copied from
                                        ' w_TblWork(1) onward. If only slot 0 is present, no row
                                        ' is added and the array keeps UBound 0.
                                        iRowCust = iRowCust + 1
                                        ReDim Preserve OutStrTblCutomerName(iRowCust)
                                        OutStrTblCutomerName(iRowCust) = w_TblWork(iCnt)
                                    Next
                                End If
                            End If
                        End If
                    End If
                Else
                    '第1候補(NNNあアNiNNNあアNiNNNあ　アあNiNNNあアNiNNNあアあ)

                    work_Str = Trim(InStrCutomerName & "") & " 様　　"

                    ' A fresh one-element array is passed to the first 様 attempt.
                    w_TblWork = New String(0) {}
                    ' This branch follows the same fallback order as the 御中 branch: " 様" followed
                    ' by two, one and no full-width spaces, then "様", ending with the wrapped rows
                    ' of the last form.
                    If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                        iRowCust = iRowCust + 1
                        ReDim Preserve OutStrTblCutomerName(iRowCust)
                        OutStrTblCutomerName(iRowCust) = work_Str
                    Else
                        '第2候補(NNNあアNiNNNあアNiNNNアあNiNNNアNiあNiNNNあアあ)

                        work_Str = Trim(InStrCutomerName & "") & " 様　"
                        If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                            iRowCust = iRowCust + 1
                            ReDim Preserve OutStrTblCutomerName(iRowCust)
                            OutStrTblCutomerName(iRowCust) = work_Str
                        Else
                            '第3候補(NNNあアNiNNNあアNiNNNアあNiNNNアNiあNiNNNあアあNiNNNアNiあ)

                            work_Str = Trim(InStrCutomerName & "") & " 様"
                            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                                iRowCust = iRowCust + 1
                                ReDim Preserve OutStrTblCutomerName(iRowCust)
                                OutStrTblCutomerName(iRowCust) = work_Str
                            Else
                                '第4候補(NNNあアNiNNNあアNiNNNアあNiNNNアNiあ　Niあ,NNNあアNiNNNあアNiNNNあ　アあNiNNNあア)

                                work_Str = Trim(InStrCutomerName & "") & "様"
                                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                                    iRowCust = iRowCust + 1
                                    ReDim Preserve OutStrTblCutomerName(iRowCust)
                                    OutStrTblCutomerName(iRowCust) = work_Str
                                Else
                                    '第5候補=F_ReturnTblRowsCnt( "NNNあアNiNNNあアNiNNNあ　アあNiNNNあア")があて

                                    For iCnt = 1 To UBound(w_TblWork)
                                        ' Copies the rows wrapped for the plain "様" form.
                                        iRowCust = iRowCust + 1
                                        ReDim Preserve OutStrTblCutomerName(iRowCust)
                                        OutStrTblCutomerName(iRowCust) = w_TblWork(iCnt)
                                    Next
                                End If
                            End If
                        End If
                    End If
                End If

                ' The loop runs over every row, but the test keeps only iCnt = UBound, so just the
                ' final row is changed. A one-row name and the last row of a wrapped name both go
                ' through P_GetAddHeadSpaceFrmPrintWidth with width 360 and mode "C". When UBound
                ' is 0 the body never runs.
                For iCnt = 1 To UBound(OutStrTblCutomerName)
                    If UBound(OutStrTblCutomerName) = iCnt Then
                        OutStrTblCutomerName(iCnt) = P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, OutStrTblCutomerName(iCnt), 360, "C")
                    End If
                Next
            Else    '（社員名が入力されている場合）

                '第1候補(NNNあアNiNNNあアNiNNNあア　転アあNiNNNあアNiNNNあアあ)

                work_Str = Trim(InStrCutomerName & "")
                ' With a staff name present, the customer name carries no honorific and is tried
                ' only once. It is stored whole if it fits, otherwise as wrapped rows, and in this
                ' path none of its rows is passed to P_GetAddHeadSpaceFrmPrintWidth.
                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                    iRowCust = iRowCust + 1
                    ReDim Preserve OutStrTblCutomerName(iRowCust)
                    OutStrTblCutomerName(iRowCust) = work_Str
                Else
                    For iCnt = 1 To UBound(w_TblWork)
                        iRowCust = iRowCust + 1
                        ReDim Preserve OutStrTblCutomerName(iRowCust)
                        OutStrTblCutomerName(iRowCust) = w_TblWork(iCnt)
                    Next
                End If

                '第1候補(NNNあアNiNNNあ様　アあNiNNNあア)

                work_Str = Trim(InStrCustomerStaffName & "") & " 様　　"
                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                    iRowStaff = iRowStaff + 1
                    ReDim Preserve OutStrTblStaffName(iRowStaff)
                    OutStrTblStaffName(iRowStaff) = work_Str
                Else
                    '第2候補(NNNあア　Niア　Niア　Niア様　アあNiNNNあア)

                    work_Str = Trim(InStrCustomerStaffName & "") & " 様"
                    If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                        iRowStaff = iRowStaff + 1
                        ReDim Preserve OutStrTblStaffName(iRowStaff)
                        OutStrTblStaffName(iRowStaff) = work_Str
                    Else
                        '第3候補(NNNあア　Niア　Niア　Niア様　アあNiNNNあア)

                        work_Str = Trim(InStrCustomerStaffName & "") & "様"
                        If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                            iRowStaff = iRowStaff + 1
                            ReDim Preserve OutStrTblStaffName(iRowStaff)
                            OutStrTblStaffName(iRowStaff) = work_Str

                        Else
                            '第4候補=F_ReturnTblRowsCnt( "NNNあア　Niア　Niア　Niア様　アあNiNNNあア")があて

                            For iCnt = 1 To UBound(w_TblWork)
                                ' Falls back to the rows wrapped for the plain "様" form.
                                iRowStaff = iRowStaff + 1
                                ReDim Preserve OutStrTblStaffName(iRowStaff)
                                OutStrTblStaffName(iRowStaff) = w_TblWork(iCnt)
                            Next
                        End If
                    End If
                End If

                ' Pads only the last staff row, in the same way as the customer rows above.
                For iCnt = 1 To UBound(OutStrTblStaffName)
                    If UBound(OutStrTblStaffName) = iCnt Then
                        OutStrTblStaffName(iCnt) = P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, OutStrTblStaffName(iCnt), 360, "C")
                    End If
                Next
            End If
        Else    '（グループ名が入力されている場合）

            '第1候補(NNNあアNiNNNあアNiNNNあア　転アあNiNNNあアNiNNNあアあ)
            work_Str = Trim(InStrCutomerName & "")
            ' With a group name present, the customer name again has no honorific. Unlike the
            ' staff-only path, a wrapped name has its final row passed to
            ' P_GetAddHeadSpaceFrmPrintWidth, while a name that fits on one row is stored as is.
            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                iRowCust = iRowCust + 1
                ReDim Preserve OutStrTblCutomerName(iRowCust)
                OutStrTblCutomerName(iRowCust) = work_Str
            Else
                '第4候補=F_ReturnTblRowsCnt( "NNNあアNiNNNあアNiNNNあア　　あNiNNNあアNiNNNあア　　あ")があて

                For iCnt = 1 To UBound(w_TblWork)
                    iRowCust = iRowCust + 1
                    ReDim Preserve OutStrTblCutomerName(iRowCust)
                    ' iCnt equal to UBound marks the last wrapped row. iRowCust matches iCnt here
                    ' because the customer array is still empty when this loop starts.
                    If UBound(w_TblWork) = iCnt Then
                        OutStrTblCutomerName(iRowCust) = P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, w_TblWork(iCnt), 360, "C")
                    Else
                        OutStrTblCutomerName(iRowCust) = w_TblWork(iCnt)
                    End If
                Next
            End If

            ' When both group and staff are present, the group name is printed without an
            ' honorific and the staff name takes 様. With only a group, the group name takes 御中
            ' instead.
            If Trim(InStrCustomerStaffName & Space(1)) <> "" Then '社員名の入力がある場合

                '第1候補(NNNあアNiNNNあアNiNNNあア　あNiNNNあアNiNNNあアあ)

                work_Str = Trim(InStrCustomerGroupName & "")

                ' The group name is tried once. A wrapped group name gets its last row padded
                ' inside the loop, while a single-row group name is stored unpadded.
                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                    iRowGroup = iRowGroup + 1
                    ReDim Preserve OutStrTblGroupName(iRowGroup)
                    OutStrTblGroupName(iRowGroup) = work_Str
                Else
                    For iCnt = 1 To UBound(w_TblWork)
                        iRowGroup = iRowGroup + 1
                        ReDim Preserve OutStrTblGroupName(iRowGroup)
                        If UBound(w_TblWork) = iCnt Then
                            OutStrTblGroupName(iRowGroup) = P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, w_TblWork(iCnt), 360, "C")
                        Else
                            OutStrTblGroupName(iRowGroup) = w_TblWork(iCnt)
                        End If
                    Next
                End If

                '第1候補(NNNあアNiNNNあ様　アあNiNNNあア)

                work_Str = Trim(InStrCustomerStaffName & "") & " 様　　"

                ' A fresh one-element array is passed before the staff attempts, since w_TblWork
                ' was already used for the customer and group names.
                w_TblWork = New String(0) {}
                ' Four staff forms are tried: " 様" followed by two, one and no full-width spaces,
                ' then "様".
                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                    iRowStaff = iRowStaff + 1
                    ReDim Preserve OutStrTblStaffName(iRowStaff)
                    OutStrTblStaffName(iRowStaff) = work_Str
                Else
                    '第2候補(NNNあア　Niア　Niア　Niア様　アあNiNNNあア)

                    work_Str = Trim(InStrCustomerStaffName & "") & " 様　"
                    If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                        iRowStaff = iRowStaff + 1
                        ReDim Preserve OutStrTblStaffName(iRowStaff)
                        OutStrTblStaffName(iRowStaff) = work_Str
                    Else
                        '第3候補(NNNあア　Niア　Niア　Niア様　アあNiNNNあア)

                        work_Str = Trim(InStrCustomerStaffName & "") & " 様"
                        If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                            iRowStaff = iRowStaff + 1
                            ReDim Preserve OutStrTblStaffName(iRowStaff)
                            OutStrTblStaffName(iRowStaff) = work_Str
                        Else
                            '第4候補(NNNあア　Niア　Niア　Niア様　アあNiNNNあア)

                            work_Str = Trim(InStrCustomerStaffName & "") & "様"
                            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                                iRowStaff = iRowStaff + 1
                                ReDim Preserve OutStrTblStaffName(iRowStaff)
                                OutStrTblStaffName(iRowStaff) = work_Str
                            Else
                                '第5候補=F_ReturnTblRowsCnt( "NNNあア　Niア　Niア　Niア様　アあNiNNNあア")があて

                                For iCnt = 1 To UBound(w_TblWork)
                                    ' Copies the rows wrapped for the plain "様" form.
                                    iRowStaff = iRowStaff + 1
                                    ReDim Preserve OutStrTblStaffName(iRowStaff)
                                    OutStrTblStaffName(iRowStaff) = w_TblWork(iCnt)
                                Next
                            End If
                        End If
                    End If
                End If

                ' Pads only the final staff row, as in the other paths.
                For iCnt = 1 To UBound(OutStrTblStaffName)
                    If UBound(OutStrTblStaffName) = iCnt Then
                        OutStrTblStaffName(iCnt) = P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, OutStrTblStaffName(iCnt), 360, "C")
                    End If
                Next
            Else    '（社員名の入力がない場合）

                '第1候補(NNNあアNiNNNあア　Niあ,NNNあアNiNNNあアNiNNNアあNiNNNあアNiNNNアあ)

                work_Str = Trim(InStrCustomerGroupName & "") & " 御中　　"
                ' The group name with 御中 follows the same four-form order as the customer name in
                ' the no-group path: two, one and no trailing full-width spaces, then no leading
                ' space.
                If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                    iRowGroup = iRowGroup + 1
                    ReDim Preserve OutStrTblGroupName(iRowGroup)
                    OutStrTblGroupName(iRowGroup) = work_Str
                Else
                    '第2候補(NNNあア　Niア　Niア　Niア御中　アあNiNNNあア)

                    work_Str = Trim(InStrCustomerGroupName & "") & " 御中　"
                    If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                        iRowGroup = iRowGroup + 1
                        ReDim Preserve OutStrTblGroupName(iRowGroup)
                        OutStrTblGroupName(iRowGroup) = work_Str
                    Else
                        '第3候補(NNNあア　Niア　Niア　Niア御中　アあNiNNNあア)

                        work_Str = Trim(InStrCustomerGroupName & "") & " 御中"
                        If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                            iRowGroup = iRowGroup + 1
                            ReDim Preserve OutStrTblGroupName(iRowGroup)
                            OutStrTblGroupName(iRowGroup) = work_Str
                        Else
                            '第4候補(NNNあア　Niア　Niア　Niア御中　アあNiNNNあア)

                            work_Str = Trim(InStrCustomerGroupName & "") & "御中"
                            If P_MakeTmpRptHANA4WP_SubCustAdressSub(360, ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, work_Str, w_TblWork) = 1 Then
                                iRowGroup = iRowGroup + 1
                                ReDim Preserve OutStrTblGroupName(iRowGroup)
                                OutStrTblGroupName(iRowGroup) = work_Str
                            Else
                                '第5候補=F_ReturnTblRowsCnt( "NNNあア　Niア　Niア　Niア御中　アあNiNNNあア")があて

                                For iCnt = 1 To UBound(w_TblWork)
                                    ' Copies the rows wrapped for the plain "御中" form.
                                    iRowGroup = iRowGroup + 1
                                    ReDim Preserve OutStrTblGroupName(iRowGroup)
                                    OutStrTblGroupName(iRowGroup) = w_TblWork(iCnt)
                                Next
                            End If
                        End If
                    End If
                End If

                ' Pads only the last group row, so a one-row group name is padded as well.
                For iCnt = 1 To UBound(OutStrTblGroupName)
                    If UBound(OutStrTblGroupName) = iCnt Then
                        OutStrTblGroupName(iCnt) = P_GetAddHeadSpaceFrmPrintWidth(ObjCnStrFontNameCP8Seibi, ObjCnStrFontSizeCP8Seibi, OutStrTblGroupName(iCnt), 360, "C")
                    End If
                Next
            End If
        End If

        ' Each UBound equals its row count, so the result is True only when every array has at
        ' most one row, and arrays never filled (UBound 0) pass the test. Example: if the customer
        ' fits on one row but the group wraps into two, UBound(OutStrTblGroupName) is 2 and the
        ' result is False.
        If UBound(OutStrTblCutomerName) <= 1 And UBound(OutStrTblGroupName) <= 1 And UBound(OutStrTblStaffName) <= 1 Then
            bolansTable = True
        End If

        ' The caller gets the row check, while the rows themselves come back through the three
        ' ByRef arrays.
        P_MakeTmpRptHANA4WP_SubCustName = bolansTable

    End Function
End Module
