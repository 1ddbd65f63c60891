Option Strict Off
Option Explicit On

Imports System
Imports System.Data.SqlClient

Imports Microsoft.VisualBasic.FileIO

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

#Region "変数定義"
    ''' <summary>
    ''' Zero returns only the customer code on selection; any other value also returns the
    ''' closing-day data. It is also the suffix of every settings key, so each mode keeps its own
    ''' saved search settings.
    ''' </summary>
    Private ObjIntJobMode As Integer

#Region "前回値"
    '前回値

#End Region

#End Region

#Region "スプレッドセル選択"
    ''' <summary>
    ''' Mode 1 hands the picked row back to the caller and closes the form. Mode 2 opens the row's
    ''' address on the map and leaves the form open.
    ''' </summary>
    Private Sub S_Selected(ByVal InIntRow As Integer, ByVal InIntMode As Integer)
        Select Case InIntMode
            Case 1
                ' A negative row still reaches the close below without setting any return value,
                ' so the caller's Pub variables keep their earlier contents.
                If InIntRow >= 0 Then
                    If ObjIntJobMode = 0 Then
                        ' Column 1 holds the customer code. An empty cell gives Nothing here,
                        ' because no empty string is appended.
                        PubStrSelectIndex1 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value, String)
                    Else
                        PubStrSelectIndex2 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 1).Value, String)
                        PubStrCtrl001 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 2).Value, String)
                        ' Appending "" turns an empty cell into an empty string instead of
                        ' Nothing. Columns 15 and 81 get this, but columns 1 and 2 do not.
                        PubStrCtrl002 = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 15).Value & "", String)
                        PubStrShimeDay = CType(FpSpread1.ActiveSheet.Cells(InIntRow, 81).Value & "", String)
                    End If
                    Me.Close()
                End If

                Me.Close()
            Case 2
                '地図呼び出し
                ComMjMenuCtrl.S_OpenGoogleMap(CType(FpSpread1.ActiveSheet.Cells(InIntRow, 29).Value &
                                                FpSpread1.ActiveSheet.Cells(InIntRow, 30).Value &
                                                FpSpread1.ActiveSheet.Cells(InIntRow, 31).Value &
                                                FpSpread1.ActiveSheet.Cells(InIntRow, 32).Value, String))
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Each combo index comes from the section named after the form, under "&lt;control&gt;-&lt;job
    ''' mode&gt;". A missing or non-numeric entry falls back to a fixed default.
    ''' </summary>
    Private Sub S_GetDefaultSelField()
        Dim StrKeyRet As String

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField1-" & ObjIntJobMode, "")
        ' Int truncates any fractional part, so "2.7" gives 2. A stored -1, which is what
        ' S_PutDefaultSelFiled writes when nothing is selected, comes back unchanged.
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelField1 = Int(Trim(StrKeyRet & ""))
        Else
            ' The four field selectors default to 1, 2, 3 and 4, so that each one starts on a
            ' different field.
            ObjIntDefaultIndexCmbSelField1 = 1
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelField2 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelField2 = 2
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField3-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelField3 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelField3 = 3
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField4-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelField4 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelField4 = 4
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbKbnTraide-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbKbnTraide = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbKbnTraide = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbKbnCustomer-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbKbnCustomer = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbKbnCustomer = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbBillKubun-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbBillKubun = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbBillKubun = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDate1-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelFldDate1 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDate1 = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDate2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelFldDate2 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDate2 = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSE1-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelFldDateSE1 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSE1 = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSE2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelFldDateSE2 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSE2 = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSEType1-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelFldDateSEType1 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSEType1 = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSEType2-" & ObjIntJobMode, "")
        If IsNumeric(Trim(StrKeyRet & "")) = True Then
            ObjIntDefaultIndexCmbSelFldDateSEType2 = Int(Trim(StrKeyRet & ""))
        Else
            ObjIntDefaultIndexCmbSelFldDateSEType2 = 0
        End If

        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "AndOr-" & ObjIntJobMode, "")
        ' Only "1" and "2" are accepted. Anything else, including a missing key, becomes "1".
        If Not (StrKeyRet = "1") And Not (StrKeyRet = "2") Then
            StrKeyRet = "1"
        End If
        ObjStrDefaultRbtnAndOr = StrKeyRet

        ' This key also carries the application title, so other applications that share this form
        ' name and settings file keep separate values.
        StrKeyRet = P_IniRead(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "0")
        If Not (StrKeyRet = "1") And Not (StrKeyRet = "0") Then
            StrKeyRet = "0"
        End If
        ObjStrDefaultJokenRecJobEnd = StrKeyRet

    End Sub

    ''' <summary>
    ''' Key names here must match S_GetDefaultSelField exactly, or the saved values are never read
    ''' back.
    ''' </summary>
    Private Sub S_PutDefaultSelFiled()
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField1-" & ObjIntJobMode, CmbSelField1.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField2-" & ObjIntJobMode, CmbSelField2.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField3-" & ObjIntJobMode, CmbSelField3.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelField4-" & ObjIntJobMode, CmbSelField4.SelectedIndex)

        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbKbnTraide-" & ObjIntJobMode, CmbKbnTraide.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbKbnCustomer-" & ObjIntJobMode, CmbKbnCustomer.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbBillKubun-" & ObjIntJobMode, CmbBillKubun.SelectedIndex)

        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDate1-" & ObjIntJobMode, CmbSelFldDate1.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDate2-" & ObjIntJobMode, CmbSelFldDate2.SelectedIndex)

        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSE1-" & ObjIntJobMode, CmbSelFldDateSE1.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSE2-" & ObjIntJobMode, CmbSelFldDateSE2.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSEType1-" & ObjIntJobMode, CmbSelFldDateSEType1.SelectedIndex)
        P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "CmbSelFldDateSEType2-" & ObjIntJobMode, CmbSelFldDateSEType2.SelectedIndex)

        ' Every state other than the And button being checked is stored as "2".
        If RbtnAndOr1And.Checked = True Then
            P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "AndOr-" & ObjIntJobMode, "1")
        Else
            P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, "AndOr-" & ObjIntJobMode, "2")
        End If

        If ChkJyokenRec.Checked = True Then
            P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "1")
        Else
            P_IniWrite(PubStrCurrentPath & "Environ.ini", Me.Name.ToString, My.Application.Info.Title & "-ChkJyokenRec-" & ObjIntJobMode, "0")
        End If


    End Sub

End Class
