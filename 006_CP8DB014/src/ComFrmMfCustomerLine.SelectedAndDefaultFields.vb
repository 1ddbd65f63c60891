' Remembers this form's search settings per job mode in the INI file Environ.ini, and passes a
' chosen grid row back to the caller through shared public strings. S_GetDefaultSelField reads
' each combo index, the And/Or choice and the condition flag into the ObjIntDefault/ObjStrDefault
' fields. S_PutDefaultSelFiled writes the current control states back under the same keys, which
' are the control name plus "-" plus ObjIntJobMode, in the section named by Me.Name. ObjIntJobMode
' must therefore hold the right value before either method runs, and the two methods must use
' matching key names. S_Selected copies columns of the picked spread row into public variables and
' closes the form, or passes four joined columns to S_OpenGoogleMap.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only this button's state is saved. Checked is stored as "1" under the AndOr key, and
    ''' anything else is stored as "2".
    ''' </summary>
    Friend WithEvents RbtnAndOr1And As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Sets the key suffix for every INI read and write. It also decides what S_Selected fills: 0
    ''' fills only PubStrSelectIndex1, and any other value fills PubStrSelectIndex2, PubStrCtrl001,
    ''' PubStrCtrl002 and PubStrShimeDay.
    ''' </summary>
    Dim ObjIntJobMode As Integer

    ''' <summary>
    ''' The six range-date defaults fall back to index 0 when their INI value is missing or not
    ''' numeric.
    ''' </summary>
    Dim ObjIntDefaultIndexCmbSelFldDate1 As Integer
    Dim ObjIntDefaultIndexCmbSelFldDate2 As Integer
    Dim ObjIntDefaultIndexCmbSelFldDateSE1 As Integer
    Dim ObjIntDefaultIndexCmbSelFldDateSE2 As Integer
    Dim ObjIntDefaultIndexCmbSelFldDateSEType1 As Integer
    Dim ObjIntDefaultIndexCmbSelFldDateSEType2 As Integer
    ''' <summary>
    ''' When nothing valid is stored, SelField1 to SelField4 fall back to indexes 1, 2, 3 and 4, so
    ''' each combo still starts on a different entry.
    ''' </summary>
    Dim ObjIntDefaultIndexCmbSelField1 As Integer
    Dim ObjIntDefaultIndexCmbSelField2 As Integer
    Dim ObjIntDefaultIndexCmbSelField3 As Integer
    Dim ObjIntDefaultIndexCmbSelField4 As Integer
    '2018/08/27 ADD START
    Dim ObjIntDefaultIndexCmbKbnTraide As Integer
    '2018/08/27 ADD END

    Dim ObjIntDefaultIndexCmbKbnCustomer As Integer

    '2015/03/31 SET START
    Dim ObjStrDefaultRbtnAndOr As String
    '2015/03/31 SET END
    Dim ObjStrDefaultJokenRecJobEnd As String

    '2016/11/22 ADD START
    Dim ObjIntDefaultIndexCmbBillKubun As Integer
    '2016/11/22 ADD END

    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntMode As Integer)
        ' Mode 1 returns the row to the caller. Mode 2 leaves the form open and hands the row's
        ' joined text to S_OpenGoogleMap.
        Select Case InIntMode
            Case 1
                ' A negative row, such as -1 when no row is hit, skips copying any values.
                If InIntRow >= 0 Then
                    If ObjIntJobMode = 0 Then
                        ' Column 1 of the row becomes the selected key for job mode 0.
                        PubStrSelectIndex1 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value, String)
                    Else
                        PubStrSelectIndex2 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value, String)
                        PubStrCtrl001 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value, String)
                        ' Appending "" turns an empty (Nothing) cell into an empty string, so
                        ' PubStrCtrl002 and PubStrShimeDay are never Nothing. The CType lines
                        ' above can yield Nothing for an empty cell.
                        PubStrCtrl002 = FpSpread1.ActiveSheet.Cells(InIntRow, 15).Value & ""
                        '2016.10.11 ADD START
                        PubStrShimeDay = FpSpread1.ActiveSheet.Cells(InIntRow, 81).Value & ""
                        '2016.10.11 ADD END
                    End If
                    ' Closing the form is how the caller learns the selection is ready, because
                    ' the results live only in the public variables.
                    Me.Close()
                End If
                '20190716 add start
                Me.Close()

            Case 2
                ' The & operator treats Nothing as empty text, so blank cells simply drop out. For
                ' example, "A", empty, "B", "C" in columns 29 to 32 join to "ABC".
                S_OpenGoogleMap(CType(FpSpread1.ActiveSheet.Cells(InIntRow, 29).Value & FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value & FpSpread1.ActiveSheet.Cells(InIntRow, 31).Value & FpSpread1.ActiveSheet.Cells(InIntRow, 32).Value, String))
        End Select

    End Sub

    ''' <summary>
    ''' Loads the saved defaults for the current job mode into the default fields. Each value is
    ''' checked before use, so a missing key or bad text gives a fixed fallback instead of an error.
    ''' </summary>
    Private Sub S_GetDefaultSelField()
        Dim StrEnvironWork As String

        '初期値取得(地区コード)
        '2010/07/06～ START
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField1-" & ObjIntJobMode, "")
        '2010/07/06～ END

        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ' Trim removes surrounding spaces and Int truncates, so " 2 " gives 2 and "2.7" gives
            ' 2. A missing key returns "", which fails IsNumeric and takes the fallback below.
            ObjIntDefaultIndexCmbSelField1 = Int(Trim(StrEnvironWork & ""))
        Else
            ' The fallback is used only when the stored text is not numeric; a stored "-1" passes
            ' the check and is kept as -1.
            ObjIntDefaultIndexCmbSelField1 = 1
        End If

        '初期値取得(納品先コード)
        '2010/07/06～ START
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField2-" & ObjIntJobMode, "")
        '2010/07/06～ END

        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelField2 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelField2 = 2
        End If

        '初期値取得(日付)
        '2010/07/06～ START
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField3-" & ObjIntJobMode, "")
        '2010/07/06～ END
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelField3 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelField3 = 3
        End If

        '初期値取得(納品確定区分)
        '2010/07/06～ START
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField4-" & ObjIntJobMode, "")
        '2010/07/06～ END
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelField4 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelField4 = 4
        End If

        '初期値取得(取引先区分)
        '2018/08/27 UPD START
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbKbnTraide-" & ObjIntJobMode, "")
        ' The key is spelled "Traide" here and in S_PutDefaultSelFiled; both must stay identical,
        ' or the saved value is never found.
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbKbnTraide = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbKbnTraide = 0
        End If
        '2018/08/27 UPD END

        '初期値取得(客先区分)
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbKbnCustomer-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbKbnCustomer = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbKbnCustomer = 0
        End If

        '2016/11/22 ADD START
        '納品外請求ラインの初期値取得
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbBillKubun-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbBillKubun = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbBillKubun = 0
        End If
        '2016/11/22 ADD END

        '初期値取得(日付(範囲指定))
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDate1-" & ObjIntJobMode, "")
        ' The same read, check and fallback pattern repeats for the two date fields, the two
        ' start/end fields and the two type fields.
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelFldDate1 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDate1 = 0
        End If

        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDate2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelFldDate2 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDate2 = 0
        End If

        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSE1-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelFldDateSE1 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSE1 = 0
        End If

        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSE2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelFldDateSE2 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSE2 = 0
        End If

        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSEType1-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelFldDateSEType1 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSEType1 = 0
        End If

        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSEType2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrEnvironWork & "")) Then
            ObjIntDefaultIndexCmbSelFldDateSEType2 = Int(Trim(StrEnvironWork & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSEType2 = 0
        End If

        '2015/03/31 SET START
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "AndOr-" & ObjIntJobMode, "")
        ' Only the exact text "1" or "2" is accepted. Blank, "01" or " 1" all become "1", which is
        ' the And choice.
        If StrEnvironWork <> "1" And
            StrEnvironWork <> "2" Then
            StrEnvironWork = "1"
        End If
        ObjStrDefaultRbtnAndOr = StrEnvironWork
        '2015/03/31 SET END

        'ワーク（Enviro）の初期表示条件を読み込む
        StrEnvironWork = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "0")
        ' The key carries My.Application.Info.Title, so applications that share this INI file and
        ' form name keep separate values. The read defaults to "0", and anything other than "1" or
        ' "0" is treated as "0".
        If StrEnvironWork <> "1" And
               StrEnvironWork <> "0" Then
            StrEnvironWork = "0"
        End If
        ObjStrDefaultJokenRecJobEnd = StrEnvironWork

    End Sub

    ''' <summary>
    ''' Saves the current state of each control under the same keys that S_GetDefaultSelField reads.
    ''' A combo with no selection writes SelectedIndex -1, and the reader will later load that back
    ''' as -1.
    ''' </summary>
    Private Sub S_PutDefaultSelFiled()

        '2010/07/06 ADD START =================================================
        '初期値設定(地区コード)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbSelField1-" & ObjIntJobMode, CmbSelField1.SelectedIndex)
        '初期値設定(納品先コード)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbSelField2-" & ObjIntJobMode, CmbSelField2.SelectedIndex)
        '初期値設定(日付)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbSelField3-" & ObjIntJobMode, CmbSelField3.SelectedIndex)

        '初期値設定(納品確定区分)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbSelField4-" & ObjIntJobMode, CmbSelField4.SelectedIndex)
        '2010/07/06 ADD END   =================================================

        '2018/08/27 ADD START
        '初期値設定(取引先区分)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbKbnTraide-" & ObjIntJobMode, CmbKbnTraide.SelectedIndex)
        '2018/08/27 ADD END

        '初期値設定(客先区分)
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbKbnCustomer-" & ObjIntJobMode, CmbKbnCustomer.SelectedIndex)

        '2016/11/22 ADD START
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                        "CmbBillKubun-" & ObjIntJobMode, CmbBillKubun.SelectedIndex)
        '2016/11/22 ADD END

        '初期値設定(日付(範囲指定))
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                          "CmbSelFldDate1-" & ObjIntJobMode, CmbSelFldDate1.SelectedIndex)

        ' Each key is written independently, so the order of these writes does not affect the
        ' result.
        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                          "CmbSelFldDate2-" & ObjIntJobMode, CmbSelFldDate2.SelectedIndex)

        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                          "CmbSelFldDateSE1-" & ObjIntJobMode, CmbSelFldDateSE1.SelectedIndex)

        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                          "CmbSelFldDateSE2-" & ObjIntJobMode, CmbSelFldDateSE2.SelectedIndex)

        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                          "CmbSelFldDateSEType1-" & ObjIntJobMode, CmbSelFldDateSEType1.SelectedIndex)

        Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                          "CmbSelFldDateSEType2-" & ObjIntJobMode, CmbSelFldDateSEType2.SelectedIndex)

        '2015/03/31 SET START
        If (RbtnAndOr1And.Checked = True) Then
            ' The values written are exactly "1" and "2", the only values the reader accepts
            ' without replacing them.
            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                            "AndOr-" & ObjIntJobMode, "1")
        Else
            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                            "AndOr-" & ObjIntJobMode, "2")
        End If
        '2015/03/31 SET END

        '初期表示条件
        '2018.03.16 ADD START
        If (ChkJyokenRec.Checked = True) Then
            ' This key must include the same Title prefix as the reader, or the saved flag would
            ' be stored under a different key and ignored.
            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                            My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "1")
        Else
            Call P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, _
                            My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "0")
        End If
        '2018.03.16 ADD END
    End Sub

End Class
