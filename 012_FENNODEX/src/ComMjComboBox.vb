''' <summary>
''' Fills combo and list boxes with fixed choice lists, installed printers and master-table rows,
''' and maps between a selected index or item text and its stored value. Coded items are built as
''' display text, padding spaces, then "000000000" plus the code. P_GetCodeFrmComboBox9 reads the
''' number from the last nine characters, and P_GetTextFrmComboBox strips that tail off again. Fixed
''' lists are comma-separated constants split at call time, so an item's split index is its combo
''' position, its appended code and what the P_TransComboConst_ functions decode. Database fillers
''' open a shared connection only if it is closed, close only what they opened, and log failures
''' through P_GlobalMenuControlStart.
''' </summary>
Module ComMjComboBox
    ''' <summary>
    ''' The leading comma makes Split return an empty element at index 0, so the three era entries
    ''' sit at indexes 1 to 3. Those are the numbers P_TransComboConst_GengoSelectedIndex returns,
    ''' and both Trans lists below keep the same alignment for their letter-only and name-only
    ''' forms.
    ''' </summary>
    Private Const ObjCnGroupGengoData As String = ",S(昭和),H(平成),R(令和)"  '77:DropDownの必要幅
    ''' <summary>
    ''' Read by P_TransComboConst_Gengo when InIntOutType is 2; index 0 is empty here as well.
    ''' </summary>
    Private Const ObjCnGroupGengoTransData1 As String = ",昭和,平成,令和"
    ''' <summary>
    ''' Read by P_TransComboConst_Gengo when InIntOutType is 1, giving the single letter for the
    ''' same era index.
    ''' </summary>
    Private Const ObjCnGroupGengoTransData2 As String = ",S,H,R"

    ''' <summary>
    ''' Both lists begin with an empty element, so index 0 is a blank choice and the real choices
    ''' start at index 1, in the filler and in the matching P_TransComboConst_ lookup alike.
    ''' </summary>
    Private Const ObjCnGroupShinChuData As String = ",新車,中古車"    '3
    Private Const ObjCnGroupHanbanShiyoData As String = ",現状,整備"    '3

    ''' <summary>
    ''' The last element is a single space rather than empty, so Split yields three items: index 0
    ''' and 1 are the two answers and index 2 is a one-space entry.
    ''' </summary>
    Private Const ObjCnGroupTenkenboUmuData As String = "無,有, "  '4
    Private Const ObjCnGroupShuHukuUmuData As String = "無,有, "   '4

    ''' <summary>
    ''' The trailing comma yields an empty third element at index 2, after the two real choices at 0
    ''' and 1.
    ''' </summary>
    Private Const ObjCnGroupFukumuFukumanai As String = "含まない,含む,"   '4

    ''' <summary>
    ''' Leading comma gives a blank choice at index 0, with the two kinds at indexes 1 and 2.
    ''' </summary>
    Private Const ObjCnGroupNiniHokenKingakuShurui As String = ",無制限,金額"   '34:DropDownの必要幅

    Private Const ObjCnGroupKazeiKbn As String = "非課税,課税"   '7:DropDownの必要幅
    ''' <summary>
    ''' Trailing comma gives an empty third element, so index 2 is a blank choice after the two
    ''' methods at 0 and 1.
    ''' </summary>
    Private Const ObjCnGroupTaxHoho As String = "外税,内税,"   '7:DropDownの必要幅
    ''' <summary>
    ''' Three entries at indexes 0 to 2, decoded by P_TransComboConst_TaxHasuShori.
    ''' </summary>
    Private Const ObjCnGroupTaxHasuShori As String = "切捨て,四捨五入,切上げ"   '8:DropDownの必要幅

    Private Const ObjCnGroupJidoshaShubetsu As String = "軽自動車,小型,普通,特種用途,大型特殊"  '14:DropDownの必要幅

    Private Const ObjCnGroupJidoshaYouto As String = "乗用,貨物,乗合,特殊,貸渡,幼児専用,建設機械"   '14:DropDownの必要幅

    Private Const ObjCnGroupJikayoEigyoyo As String = "自家用,営業用"   '6:DropDownの必要幅

    Private Const ObjCnGroupNenryoShurui As String = "ガソリン,軽油,LPG,CNG,電気,メタノール"    '18:DropDownの必要幅

    ''' <summary>
    ''' Four entries at indexes 0 to 3, shared by S_SetComboBox_ConstNoshaKbn and
    ''' P_TransComboConst_NoshaKbn.
    ''' </summary>
    Private Const ObjCnGroupNoshaKbn As String = "自社,他社,自社他店,その他"    ''8:DropDownの必要幅

    Private Const ObjCnGroupHoshoKbn As String = "無,有,"   '3

    ''' <summary>
    ''' Eight entries with codes 0 to 7 equal to their split index. For example, index 2 becomes the
    ''' item text plus 100 spaces plus "0000000002", whose last nine characters read back as 2.
    ''' </summary>
    Private Const ObjCnGroupNyukinKbn As String = "未定,現金,振込,クレジット,手形,その他,損金(振手),損金(その他)"   '35
    ''' <summary>
    ''' Blank at index 0, then the same five entries as indexes 1 to 5 of ObjCnGroupNyukinKbn, so
    ''' codes 1 to 5 mean the same thing in both lists.
    ''' </summary>
    Private Const ObjCnGroupNyukinOnlyKbn As String = ",現金,振込,クレジット,手形,その他"  '29:DropDownの必要幅
    ''' <summary>
    ''' Blank at index 0 and two entries at 1 and 2. These carry codes 1 and 2 here, whereas the
    ''' same texts are codes 6 and 7 in ObjCnGroupNyukinKbn.
    ''' </summary>
    Private Const ObjCnGroupSonkinOnlyKbn As String = ",損金(振手),損金(その他)"  '29:DropDownの必要幅

    Private Const ObjCnGroupReportType As String = "車両整備,販売一般,販売一般(車付)" '23:DropDownの必要幅
    Private Const ObjCnGroupHanbaiKbn As String = ",物販,車検,12点検,6点検,修理,その他" '23:DropDownの必要幅

    Private Const ObjCnGroupZaikoKanriKbn As String = "しない,する" '8:DropDownの必要幅
    Public Const PubCnCarKindMisettei As String = "　未設定　"

    Private Const ObjCnGroupKazeiJgoyoKbn As String = "非課税,課税"   '7:DropDownの必要幅

    ''' <summary>
    ''' Used two ways: as the cap applied to MaxDropDownItems by the database fillers, and as the
    ''' number of trailing characters P_GetTextFrmComboBox cuts from long items. Changing it changes
    ''' both behaviours.
    ''' </summary>
    Private Const ObjCnIntMaxDropDownItems As Integer = 20

    ''' <summary>
    ''' Two entries at indexes 0 and 1; S_SetComboBox_ConstUriageKbn can append an "All" entry as
    ''' index 2.
    ''' </summary>
    Private Const ObjCnStrGrpUriageKbn As String = "売上対象,売上対象外"

    ''' <summary>
    ''' Returns the visible text of an item string by dropping the coded tail. Short strings are
    ''' returned trimmed; strings of 20 or more characters lose their last 20 characters and are
    ''' then trimmed. For a coded item made of a two-character label, 100 spaces and "000000001"
    ''' (111 characters), the first 91 characters remain and trimming leaves the label.
    ''' </summary>
    Public Function P_GetTextFrmComboBox(ByRef InStrData As String) As String
        P_GetTextFrmComboBox = ""
        ' Appending a space before Trim makes a Nothing argument behave like an empty string, so
        ' null input returns "" instead of failing; the same idiom recurs throughout the module.
        If Trim(InStrData & Space(1)) = "" Then
            Exit Function
        End If
        ' Items without a coded tail are normally shorter than 20 characters, so they pass through
        ' unchanged apart from trimming. A plain item of 20 or more characters would still lose
        ' its last 20 characters.
        If InStrData.Length < ObjCnIntMaxDropDownItems Then
            P_GetTextFrmComboBox = Trim(InStrData & Space(1))
        Else
            ' Length is at least 20 on this branch, so the Substring length is never negative; the
            ' empty Catch leaves the result as "" on any other failure.
            Try
                P_GetTextFrmComboBox = _
                    Trim(InStrData.Substring(0, InStrData.Length - ObjCnIntMaxDropDownItems) & Space(1))
            Catch ex As Exception
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns the code stored in the last nine characters of an item string as a Long, or 0 when
    ''' the string is blank, shorter than nine characters or not numeric at the tail. For example, a
    ''' label plus 100 spaces plus "00000000012" ends in "000000012", which gives 12. Codes longer
    ''' than nine digits lose their leading digits, and the leading placeholder items ending in
    ''' "000000000" give 0.
    ''' </summary>
    Public Function P_GetCodeFrmComboBox9(ByRef InStrData As String) As Long
        On Error GoTo ErrPath
        Dim StrWork As String

        P_GetCodeFrmComboBox9 = 0
        If Trim(InStrData & Space(1)) = "" Then
            Exit Function
        End If
        ' Plain items such as short list entries without padding end here with 0.
        If Len(InStrData) < 9 Then
            Exit Function
        End If
        StrWork = InStrData.Substring(InStrData.Length - 9, 9)
        ' A plain text item of nine or more characters ends in non-digits and returns 0 here
        ' rather than failing in CLng.
        If IsNumeric(StrWork) = False Then
            Exit Function
        End If
        P_GetCodeFrmComboBox9 = CLng(StrWork)
        Exit Function
ErrPath:
    End Function


    ''' <summary>
    ''' Returns the index of the first item whose last nine characters equal InSearchCode, or -1.
    ''' Nine zeros are prefixed so that short numeric items such as the month entries "1" to "12"
    ''' still have nine characters to parse. For example, "5" becomes "0000000005", whose tail
    ''' "000000005" gives 5.
    ''' </summary>
    Public Function P_SearchComboCode(ByRef InSearchCode As Integer, ByRef sObj As System.Windows.Forms.ComboBox) As Integer
        On Error GoTo ErrPath
        Dim StrWork As String
        Dim IntIdx As Integer
        P_SearchComboCode = -1
        ' Reading item 0 makes an empty combo raise an error straight away, and the handler then
        ' leaves the result at -1.
        StrWork = sObj.Items(0).ToString

        For IntIdx = 0 To sObj.Items.Count - 1
            StrWork = String.Concat("000000000", sObj.Items(IntIdx).ToString, "")
            ' CInt on nine digits always fits in an Integer. An item with a non-numeric tail, such
            ' as plain "ALL", raises an error that ends the whole search, and whatever index was
            ' found before it is kept.
            If CInt(StrWork.Substring(StrWork.Length - 9, 9)) = InSearchCode Then
                P_SearchComboCode = IntIdx
                ' Setting the counter to the last index makes Next finish the loop, so the first
                ' matching item wins.
                IntIdx = sObj.Items.Count - 1
            End If
        Next
        Exit Function
ErrPath:
    End Function
    ''' <summary>
    ''' Finds the first item whose visible text, as produced by P_GetTextFrmComboBox, equals the
    ''' trimmed InString, so a coded item can be located by its label alone; returns -1 when nothing
    ''' matches.
    ''' </summary>
    Public Function P_SearchComboTextDelCode9(ByVal sObj As System.Windows.Forms.ComboBox, ByVal InString As String) As Integer
        Dim StrWork As String
        Dim IntIdx As Integer

        P_SearchComboTextDelCode9 = -1

        For IntIdx = 0 To sObj.Items.Count - 1
            StrWork = String.Concat(sObj.Items(IntIdx).ToString, "")
            ' Both sides are trimmed, so leading or trailing spaces in InString or in the item
            ' labels do not affect the comparison.
            If P_GetTextFrmComboBox(StrWork) = Trim(InString & Space(1)) Then
                P_SearchComboTextDelCode9 = IntIdx
                ' Pushing the counter to Count makes Next step past the end, stopping at the first
                ' match.
                IntIdx = sObj.Items.Count
            End If
        Next
    End Function

    ''' <summary>
    ''' Matches the whole item string, trimmed, against the trimmed InString. Coded items therefore
    ''' match only when InString includes the padding and code, and P_SearchComboTextDelCode9 is the
    ''' label-only form.
    ''' </summary>
    Public Function P_SearchComboText(ByVal sObj As System.Windows.Forms.ComboBox, ByVal InString As String) As Integer
        Dim StrWork As String
        Dim IntIdx As Integer

        P_SearchComboText = -1

        For IntIdx = 0 To sObj.Items.Count - 1
            If Trim(sObj.Items(IntIdx).ToString & Space(1)) = Trim(InString & Space(1)) Then
                P_SearchComboText = IntIdx
                IntIdx = sObj.Items.Count
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the combo from the constant list: DropDownList stops free typing so the selection
    ''' is always one of the items, and Clear makes repeated calls replace rather than append
    ''' entries. The SelectedIndex then equals the split index that P_TransComboConst_KazeiKbn
    ''' decodes.
    ''' </summary>
    Public Sub S_SetComboBox_ConstKazeiKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupKazeiKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Same pattern for the tax-method list; index 2 is the empty entry from the trailing comma.
    ''' </summary>
    Public Sub S_SetComboBox_ConstTaxHoho(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupTaxHoho
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Same pattern for the four-entry list decoded by P_TransComboConst_NoshaKbn.
    ''' </summary>
    Public Sub S_SetComboBox_ConstNoshaKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupNoshaKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Same pattern; the trailing comma adds an empty choice at index 2, matching
    ''' P_TransComboConst_HoshoKbn.
    ''' </summary>
    Public Sub S_SetComboBox_ConstHoshoKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupHoshoKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx))
        Next
    End Sub
    ''' <summary>
    ''' Fills the two sales entries and, when InBlnAllUmu is True, appends "All" last, so it sits at
    ''' index 2 rather than at the top.
    ''' </summary>
    Public Sub S_SetComboBox_ConstUriageKbn(ByRef sObj As System.Windows.Forms.ComboBox, ByVal InBlnAllUmu As Boolean)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnStrGrpUriageKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx))
        Next
        If InBlnAllUmu = True Then
            sObj.Items.Add("All")
        End If

    End Sub
    ''' <summary>
    ''' Unlike the plain fillers, each item carries its split index as a code: text, 100 spaces,
    ''' "000000000", then the index. Reading the selection back through P_GetCodeFrmComboBox9 gives
    ''' the same 0 to 7 value that P_TransComboConst_NyukinKbn decodes.
    ''' </summary>
    Public Sub S_SetComboBox_ConstNyukinKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupNyukinKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            ' CStr of a one-digit index makes a ten-character tail, and the last nine characters
            ' still read back as the index, e.g. "0000000007" gives 7.
            sObj.Items.Add(StrAryWork(IntIdx) & Space(100) & "000000000" & CStr(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Coded like S_SetComboBox_ConstNyukinKbn, but index 0 is the blank entry, so codes 1 to 5
    ''' here match codes 1 to 5 of the full list.
    ''' </summary>
    Public Sub S_SetComboBox_ConstNyukinOnlyKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupNyukinOnlyKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx) & Space(100) & "000000000" & CStr(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Coded filler for the two-entry list with a blank at index 0. Its codes 1 and 2 differ from
    ''' the 6 and 7 the same texts have in the full list, so decode them with
    ''' P_TransComboConst_SonkinKbn.
    ''' </summary>
    Public Sub S_SetComboBox_ConstSonkinOnlyKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupSonkinOnlyKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx) & Space(100) & "000000000" & CStr(IntIdx))
        Next
    End Sub
    ''' <summary>
    ''' Builds the same payment list as a tab-separated string for grid cells instead of filling a
    ''' control. With InCodeUmu 0 each entry is the plain text; otherwise each entry has the same
    ''' padded code tail as S_SetComboBox_ConstNyukinKbn.
    ''' </summary>
    Public Function P_SetComboBox_ConstNyukinKbnForSpread(ByVal InCodeUmu As Integer) As String
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer
        Dim StrRtn As String = ""

        StrGrupp = ObjCnGroupNyukinKbn
        StrAryWork = StrGrupp.Split(",")

        P_SetComboBox_ConstNyukinKbnForSpread = ""
        Dim StrWork As String = ""
        For IntIdx = 0 To UBound(StrAryWork)
            If InCodeUmu = 0 Then
                ' The first entry is taken without a leading tab; this relies on the first list
                ' element being non-empty, which holds for this constant.
                If StrWork = "" Then
                    StrWork = StrAryWork(IntIdx)
                Else
                    StrWork = StrWork & vbTab & StrAryWork(IntIdx)
                End If
            Else
                If StrWork = "" Then
                    StrWork = StrAryWork(IntIdx) & Space(100) & "000000000" & CStr(IntIdx)
                Else
                    StrWork = StrWork & vbTab & StrAryWork(IntIdx) & Space(100) & "000000000" & CStr(IntIdx)
                End If
            End If
        Next
        StrRtn = StrWork
        Return StrRtn
    End Function

    ''' <summary>
    ''' With InIntJobType 1 the three report types are listed; any other value gives a fixed
    ''' three-entry list. In both cases entries carry codes 0 to 2 equal to their position.
    ''' </summary>
    Public Sub S_SetComboBox_ConstReportType(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                  ByVal InIntJobType As Integer)
        Dim StrGrupp() As String
        Dim IntIdx As Integer

        Select Case InIntJobType
            Case 1
                StrGrupp = ObjCnGroupReportType.Split(",")
            Case Else
                ' ReDim to upper bound 2 creates three slots, matching the three entries assigned
                ' below.
                ReDim StrGrupp(2)
                StrGrupp(0) = "0"
                StrGrupp(1) = "1"
                StrGrupp(2) = "汎用販売管理"
        End Select
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        For IntIdx = 0 To UBound(StrGrupp)
            sObj.Items.Add(StrGrupp(IntIdx) & Space(100) & "000000000" & CStr(IntIdx))
        Next

    End Sub
    ''' <summary>
    ''' Coded filler whose blank first entry gets code 0 and whose six kinds get codes 1 to 6, the
    ''' same numbers P_TransComboConst_HanbaiKbn accepts.
    ''' </summary>
    Public Sub S_SetComboBox_ConstHanbaiKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupHanbaiKbn
        StrAryWork = StrGrupp.Split(",")
        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        For IntIdx = 0 To UBound(StrAryWork)
            sObj.Items.Add(StrAryWork(IntIdx) & Space(100) & "000000000" & CStr(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Lists the months 1 to 12 as Integer items. When InIntBlank is 1 a blank entry is inserted
    ''' first, so the SelectedIndex equals the month number; otherwise the index is the month minus
    ''' one.
    ''' </summary>
    Public Sub S_SetComboBox_Const_TUKI(ByRef sObj As System.Windows.Forms.ComboBox, ByVal InIntBlank As Integer)
        Dim IntIdx As Integer

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        If InIntBlank = 1 Then
            sObj.Items.Add("")
        End If

        For IntIdx = 1 To 12
            ' Items are Integers, not strings; P_SearchComboCode handles them because it converts
            ' each item with ToString and pads it with zeros.
            sObj.Items.Add(IntIdx)
        Next
    End Sub
    ''' <summary>
    ''' Plain filler; index 0 is the blank entry from the leading comma, and indexes 1 and 2 decode
    ''' through P_TransComboConst_ShinChu.
    ''' </summary>
    Public Sub S_SetComboBox_ConstShinChu(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        StrAryHanban = ObjCnGroupShinChuData.Split(",")

        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub

    ''' <summary>
    ''' Coded version of the same list: each item ends with "000000000" and IntCnt - 1, which equals
    ''' the split index, so the codes run 0 to 2.
    ''' </summary>
    Public Sub S_SetComboBox_ConstShinChuOnCode(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        StrAryHanban = ObjCnGroupShinChuData.Split(",")
        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            ' IntCnt has already been incremented for this item, so subtracting one gives the
            ' zero-based position.
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, "", Space(100), "000000000", IntCnt - 1))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Plain filler with five entries at indexes 0 to 4 and no blank choice; the error handler
    ''' exits quietly, leaving whatever was added so far.
    ''' </summary>
    Public Sub S_SetComboBox_ConstJidoshaShubetsu(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        StrAryHanban = ObjCnGroupJidoshaShubetsu.Split(",")
        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Plain filler with seven entries at indexes 0 to 6 and no blank choice.
    ''' </summary>
    Public Sub S_SetComboBox_ConstJidoshaYouto(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        StrAryHanban = ObjCnGroupJidoshaYouto.Split(",")
        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Plain filler with two entries at indexes 0 and 1.
    ''' </summary>
    Public Sub S_SetComboBox_ConstJikayoEigyoyo(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        StrAryHanban = ObjCnGroupJikayoEigyoyo.Split(",")
        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub

    ''' <summary>
    ''' Plain filler with six entries at indexes 0 to 5.
    ''' </summary>
    Public Sub S_SetComboBox_ConstNenryoShurui(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        StrAryHanban = ObjCnGroupNenryoShurui.Split(",")
        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub

    ''' <summary>
    ''' Plain filler for the list with a blank at index 0, decoded by P_TransComboConst_ShiyouKubun.
    ''' </summary>
    Public Sub S_SetComboBox_ConstShiyouKubun(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        StrAryHanban = ObjCnGroupHanbanShiyoData.Split(",")

        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Lists installed printers with the default printer first after a leading blank item. Slot 0
    ''' of the work arrays is kept free for the default, and the installed printers fill slots 1
    ''' upward. For example, with P1, P2 (default) and P3 installed, the combo ends up as "", P2,
    ''' P1, P3.
    ''' </summary>
    Public Sub S_SetCmboBoxPrinterList(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim I As Integer
        Dim sWork As String
        Dim idxPrn As Integer
        Dim aryPrinter() As String  '共有プリンタを読込む
        Dim aryPrinterDef() As Integer  '共有プリンタのDefault-Printer情報を読込む

        ' A new PageSettings takes the default printer's settings, so its PrinterName is the name
        ' compared against each installed printer.
        Dim page As New System.Drawing.Printing.PageSettings
        idxPrn = 0
        ReDim aryPrinter(idxPrn)
        ReDim aryPrinterDef(idxPrn)

        For Each sWork In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ' Blank printer names are skipped, so slot numbers count only the named printers.
            If Trim(sWork & Space(1)) = "" Then
                ' Trim(Work)が"" のものは無視
            Else
                idxPrn = idxPrn + 1
                ReDim Preserve aryPrinter(idxPrn)
                ReDim Preserve aryPrinterDef(idxPrn)
                aryPrinter(idxPrn) = sWork
                ' Flag 0 marks the default printer and 1 every other printer.
                If sWork = page.PrinterSettings.PrinterName Then
                    aryPrinterDef(idxPrn) = 0         'この情報がDefault-Printerの情報
                Else
                    aryPrinterDef(idxPrn) = 1
                End If
            End If
        Next
        ' Moves the first printer flagged as default into slot 0 and blanks its old slot, so it is
        ' listed once and first.
        For I = 1 To idxPrn
            If aryPrinterDef(I) = 0 Then  '机上のプリンタ(デフォルト)を優先して0コードに移す
                aryPrinter(0) = aryPrinter(I)
                aryPrinter(I) = ""
                ' Setting the counter past the end makes Next finish the loop after the first
                ' default is moved.
                I = idxPrn + 1
            End If
        Next

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        ' The blank first item gives a "no printer chosen" choice at index 0, ahead of the default
        ' printer at index 1.
        sObj.Items.Add("")
        For idxPrn = 0 To UBound(aryPrinter)
            ' Skips slot 0 when no default was found, since Nothing concatenated with a space
            ' trims to "", and skips the blanked slot of the moved default.
            If Trim(aryPrinter(idxPrn) & Space(1)) = "" Then
            Else
                sObj.Items.Add(String.Concat(aryPrinter(idxPrn), ""))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills a list box with the installed printer names in installed order, without moving the
    ''' default to the top. Returns the number of items added, counting the optional leading blank.
    ''' </summary>
    Public Function P_SetListBoxBoxPrinterList(ByRef sObj As System.Windows.Forms.ListBox, ByVal InBlnStartBlank As Boolean) As Integer
        Dim ICnt As Integer
        Dim aryPrinter() As String  '共有プリンタを読込む
        Dim aryPrinterDef() As Integer  '共有プリンタのDefault-Printer情報を読込む
        Dim StrWork As String

        Dim page As New System.Drawing.Printing.PageSettings
        P_SetListBoxBoxPrinterList = 0
        Try
            ' Slot 0 is never filled here, so the array starts with an empty slot that the second
            ' loop skips.
            ICnt = 0
            ReDim aryPrinter(ICnt)
            ReDim aryPrinterDef(ICnt)

            For Each StrWork In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If Trim(StrWork & Space(1)) = "" Then
                    ' Trim(Work)が"" のものは無視
                Else
                    ICnt = ICnt + 1
                    ReDim Preserve aryPrinter(ICnt)
                    ReDim Preserve aryPrinterDef(ICnt)
                    aryPrinter(ICnt) = StrWork
                    ' The default flags are recorded but not used for ordering in this function.
                    If StrWork = page.PrinterSettings.PrinterName Then
                        aryPrinterDef(ICnt) = 0         'この情報がDefault-Printerの情報
                    Else
                        aryPrinterDef(ICnt) = 1
                    End If
                End If
            Next

            sObj.Items.Clear()
            P_SetListBoxBoxPrinterList = 0
            ' When InBlnStartBlank is True the blank item comes first and is counted in the
            ' returned total.
            If InBlnStartBlank = True Then
                P_SetListBoxBoxPrinterList = P_SetListBoxBoxPrinterList + 1
                sObj.Items.Add("")
            End If
            ' The inner Try swallows failures while adding items, so the count returned reflects
            ' the items added before the failure.
            Try
                For ICnt = 0 To UBound(aryPrinter)
                    If Trim(String.Concat(aryPrinter(ICnt), "")) = "" Then
                        ' Trim(Work)が"" のものは無視
                    Else
                        P_SetListBoxBoxPrinterList = P_SetListBoxBoxPrinterList + 1
                        sObj.Items.Add(CStr(aryPrinter(ICnt)))
                    End If
                Next
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ' Failures outside the inner block are written to the debug output and then reported
            ' through the shared log globals.
            Debug.Print(ex.Message.ToString & " P_SetListBoxBoxPrinterList ERR")
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetListBoxBoxPrinterList"

            ' PubStrCtrl001 and PubStrLogMemo must be set before this call, since
            ' P_GlobalMenuControlStart with "CP8DB_LOG" takes the log details from those globals;
            ' the same sequence follows every database error below.
            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
    End Function
    ''' <summary>
    ''' Returns installed printer names as a tab-separated string for grid cells, with the default
    ''' printer moved to the front as in S_SetCmboBoxPrinterList. Returns an empty string on
    ''' failure.
    ''' </summary>
    Public Function P_SetCmboBoxPrinterListforSpread() As String
        Dim I As Integer
        Dim StrWork As String
        Dim IntIdx As Integer
        Dim aryPrinter() As String  '共有プリンタを読込む
        Dim aryPrinterDef() As Integer  '共有プリンタのDefault-Printer情報を読込む
        Dim StrRtn As String = ""

        Dim page As New System.Drawing.Printing.PageSettings
        Try
            IntIdx = 0
            ReDim aryPrinter(IntIdx)
            ReDim aryPrinterDef(IntIdx)

            For Each StrWork In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                If Trim(StrWork & Space(1)) = "" Then
                    ' Trim(Work)が"" のものは無視
                Else
                    IntIdx = IntIdx + 1
                    ReDim Preserve aryPrinter(IntIdx)
                    ReDim Preserve aryPrinterDef(IntIdx)
                    aryPrinter(IntIdx) = StrWork
                    If StrWork = page.PrinterSettings.PrinterName Then
                        aryPrinterDef(IntIdx) = 0         'この情報がDefault-Printerの情報
                    Else
                        aryPrinterDef(IntIdx) = 1
                    End If
                End If
            Next
            ' Same default-first swap as S_SetCmboBoxPrinterList: the first printer flagged 0
            ' moves to slot 0 and its old slot is blanked.
            For I = 1 To IntIdx
                If aryPrinterDef(I) = 0 Then  '机上のプリンタ(デフォルト)を優先して0コードに移す
                    aryPrinter(0) = aryPrinter(I)
                    aryPrinter(I) = ""
                    I = IntIdx + 1
                End If
            Next

            StrWork = ""
            For IntIdx = 0 To UBound(aryPrinter)
                If Trim(aryPrinter(IntIdx) & Space(1)) = "" Then
                Else
                    ' Each name is preceded by a tab, the first one included, so the result starts
                    ' with a tab and splitting on tabs gives an empty first element. For example,
                    ' with P2 as default and P1 also installed, the result is tab, "P2", tab,
                    ' "P1".
                    StrWork = String.Concat(StrWork, vbTab, aryPrinter(IntIdx), "")
                End If
            Next
            StrRtn = StrWork
        Catch ex As Exception
            Call MjComStringProc.S_DebugPrintCommon(ex.Message.ToString & " P_SetCmboBoxPrinterListforSpread ERR")
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetCmboBoxPrinterListforSpread "

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        ' Returns "" when an exception occurred, because StrRtn is only assigned after the loop
        ' completes.
        Return (StrRtn)
    End Function
    ''' <summary>
    ''' Plain filler giving the two answers and a one-space third entry at index 2.
    ''' </summary>
    Public Sub S_SetComboBox_TenkenboUmu(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        StrAryHanban = ObjCnGroupTenkenboUmuData.Split(",")

        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Fills from the same three-element text as the inspection-book list; the contents equal
    ''' ObjCnGroupShuHukuUmuData, which P_TransComboConst_ShuHukuUmu decodes.
    ''' </summary>
    Public Sub S_SetComboBox_ShuHukuUmu(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        StrAryHanban = ObjCnGroupTenkenboUmuData.Split(",")

        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Plain filler with two choices and an empty entry at index 2.
    ''' </summary>
    Public Sub S_SetComboBox_FukumuFukumanai(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        StrAryHanban = ObjCnGroupFukumuFukumanai.Split(",")

        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub
    ''' <summary>
    ''' Plain filler with a blank at index 0 and two kinds at indexes 1 and 2.
    ''' </summary>
    Public Sub S_SetComboBox_NiniKingakuShrui(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        StrAryHanban = ObjCnGroupNiniHokenKingakuShurui.Split(",")

        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub

    ''' <summary>
    ''' Converts a selected index given as a string into the era text. InIntOutType 1 gives the
    ''' letter, 2 gives the era name, and any other value gives the combined combo text. For
    ''' example, "2" gives "H", "平成" or "H(平成)". Index 0 gives "", and blank, non-numeric or
    ''' out-of-range input also returns "".
    ''' </summary>
    Public Function P_TransComboConst_Gengo(ByVal InStrSelectedIndex As String, ByVal InIntOutType As Integer) As String
        Dim StrAryHanban() As String

        P_TransComboConst_Gengo = ""
        ' Non-numeric input is rejected before the error handler is set up, returning "" directly.
        If IsNumeric(Trim(String.Concat(InStrSelectedIndex, Space(1)))) = False Then
            Exit Function
        End If

        ' An index past the end of the list raises an error here, which returns "" instead of
        ' propagating.
        On Error GoTo ErrPath

        Select Case InIntOutType
            Case 1
                StrAryHanban = ObjCnGroupGengoTransData2.Split(",")
            Case 2
                StrAryHanban = ObjCnGroupGengoTransData1.Split(",")
            Case Else      '和暦 
                StrAryHanban = ObjCnGroupGengoData.Split(",")
        End Select
        ' Int truncates a fractional index before conversion, so "2.7" selects element 2.
        P_TransComboConst_Gengo = _
            String.Concat(StrAryHanban(CInt(String.Concat(Int(InStrSelectedIndex).ToString, ""))), "")
        Exit Function

ErrPath:
    End Function

    ''' <summary>
    ''' Maps era text back to the combo index 1, 2 or 3, or 0 for unselected or unrecognised input.
    ''' It accepts a single letter or first character, or a two-character name whose first character
    ''' decides. Longer strings such as the combined combo text return 0.
    ''' </summary>
    Public Function P_TransComboConst_GengoSelectedIndex(ByVal InStrGengo As String) As Integer
        Dim StrTrans As String


        P_TransComboConst_GengoSelectedIndex = 0
        If Trim(String.Concat(InStrGengo, "")) = "" Then    'インデックス＝０は未選択に該当
            Exit Function
        End If

        ' Only lengths 1 and 2 reach a lookup; Case 2 falls through to the first-character lookup
        ' below, and every other length exits with 0.
        Select Case Trim(String.Concat(InStrGengo, "")).Length
            Case 1
                StrTrans = Trim(String.Concat(InStrGengo, ""))
                Select Case StrTrans
                    ' Each branch of this inner Select ends at the Exit Function after it, so a
                    ' one-character input never reaches the lookup below.
                    Case "S", "昭"
                        P_TransComboConst_GengoSelectedIndex = 1
                        Exit Function
                    Case "H", "平"
                        P_TransComboConst_GengoSelectedIndex = 2
                    Case "R", "令"
                        P_TransComboConst_GengoSelectedIndex = 3
                End Select
                Exit Function
            Case 2
            Case Else
                Exit Function
        End Select

        ' Two-character input is decided by its first character alone; for example, "平成" gives
        ' "平", which maps to 2.
        StrTrans = MjComStringProc.P_GetStringLeft(Trim(String.Concat(InStrGengo, "")), 1)
        Select Case StrTrans
            Case "S", "昭"
                P_TransComboConst_GengoSelectedIndex = 1
            Case "H", "平"
                P_TransComboConst_GengoSelectedIndex = 2
            Case "R", "令"
                P_TransComboConst_GengoSelectedIndex = 3
        End Select
    End Function
    ''' <summary>
    ''' Fills the era combo with a blank at index 0 and the three combined entries at 1 to 3, so its
    ''' SelectedIndex can go straight to P_TransComboConst_Gengo or come from
    ''' P_TransComboConst_GengoSelectedIndex.
    ''' </summary>
    Public Sub S_SetComboBox_ConstGengo(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrGrupp As String
        Dim StrAryWork() As String
        Dim IntIdx As Integer


        StrGrupp = ObjCnGroupGengoData
        StrAryWork = StrGrupp.Split(",")

        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        For IntIdx = StrAryWork.GetLowerBound(0) To StrAryWork.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryWork(IntIdx).ToString, ""))
        Next

    End Sub
    ''' <summary>
    ''' Returns the sales-kind text for an index given as a string, or "" for non-numeric, negative
    ''' or too-large input. Index 0 returns the blank first element, so it also comes back as "".
    ''' </summary>
    Public Function P_TransComboConst_HanbaiKbn(ByVal InStrSelectedIndex As String) As String
        Dim StrGrupp As String
        Dim StrAryHanban() As String

        P_TransComboConst_HanbaiKbn = ""
        If IsNumeric(Trim(String.Concat(InStrSelectedIndex, ""))) = False Then
            Exit Function
        End If

        ' Int rounds toward negative infinity, so any negative value, including -0.5, returns ""
        ' here.
        If Int(InStrSelectedIndex) < 0 Then     '0リターンは未選択

            Exit Function
        End If

        StrGrupp = ObjCnGroupHanbaiKbn
        StrAryHanban = StrGrupp.Split(",")
        If IsNumeric(Int(InStrSelectedIndex) & "") Then
            ' The upper bound is 6 for this seven-element list, so index 7 and above return ""
            ' instead of raising an error.
            If Int(InStrSelectedIndex) <= UBound(StrAryHanban) Then
                P_TransComboConst_HanbaiKbn = StrAryHanban(Int(InStrSelectedIndex))
            End If
        End If
    End Function

    ''' <summary>
    ''' Same checks as P_TransComboConst_HoshoKbn's sales-kind counterpart; indexes 0 and 1 return
    ''' the two answers and index 2 returns the empty element from the trailing comma.
    ''' </summary>
    Public Function P_TransComboConst_HoshoKbn(ByVal InStrSelectedIndex As String) As String
        Dim StrGrupp As String
        Dim StrAryHanban() As String

        P_TransComboConst_HoshoKbn = ""
        If IsNumeric(Trim(String.Concat(InStrSelectedIndex, ""))) = False Then
            Exit Function
        End If

        If Int(InStrSelectedIndex) < 0 Then     '0リターンは未選択

            Exit Function
        End If

        StrGrupp = ObjCnGroupHoshoKbn
        StrAryHanban = StrGrupp.Split(",")
        If IsNumeric(Int(InStrSelectedIndex) & "") Then
            If Int(InStrSelectedIndex) <= UBound(StrAryHanban) Then
                P_TransComboConst_HoshoKbn = StrAryHanban(Int(InStrSelectedIndex))
            End If
        End If
    End Function

    ''' <summary>
    ''' With InIntTansMode 0 it turns an index string into the payment text. With any other mode it
    ''' turns a payment text into its index as a string; for example, the third entry gives "2".
    ''' Unknown text or a non-numeric index returns "".
    ''' </summary>
    Public Function P_TransComboConst_NyukinKbn(ByVal InIntTansMode As Integer, _
                                                ByVal InStrIndex As String) As String
        Dim StrGrupp As String
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        StrGrupp = ObjCnGroupNyukinKbn
        StrAryHanban = StrGrupp.Split(",")

        P_TransComboConst_NyukinKbn = ""
        If InIntTansMode = 0 Then       '入金区分変換

            If IsNumeric(String.Concat(InStrIndex, "")) = True Then

                ' There is no lower-bound check and no error handler, so a negative index raises
                ' an error to the caller.
                If Int(InStrIndex) <= UBound(StrAryHanban) Then
                    P_TransComboConst_NyukinKbn = StrAryHanban(Int(InStrIndex))
                End If
            End If
        Else        'インデックス変換
            For IntIdx = 0 To UBound(StrAryHanban)
                ' The comparison is exact, without trimming, so the text must match the list entry
                ' character for character.
                If InStrIndex = StrAryHanban(IntIdx) Then
                    P_TransComboConst_NyukinKbn = CStr(IntIdx)
                    ' Setting the counter to the upper bound lets Next finish the loop, keeping
                    ' the first match.
                    IntIdx = UBound(StrAryHanban)
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Decodes an index from the payment-only list; index 0 is blank, and 1 to 5 give the same
    ''' texts as codes 1 to 5 of the full list. A negative index raises an error to the caller.
    ''' </summary>
    Public Function P_TransComboConst_NyukinKbnOnlyN(ByVal InStrIndex As String) As String
        Dim StrGrupp As String
        Dim StrAryHanban() As String

        StrGrupp = ObjCnGroupNyukinOnlyKbn
        StrAryHanban = StrGrupp.Split(",")

        P_TransComboConst_NyukinKbnOnlyN = ""
        If IsNumeric(String.Concat(InStrIndex, "")) = True Then
            If Int(InStrIndex) <= UBound(StrAryHanban) Then
                P_TransComboConst_NyukinKbnOnlyN = StrAryHanban(Int(InStrIndex))
            End If
        End If
    End Function

    ''' <summary>
    ''' Decodes an index from the two-entry list: 0 is blank, 1 and 2 are the two texts. These are
    ''' the codes S_SetComboBox_ConstSonkinOnlyKbn assigns, not the 6 and 7 of the full list.
    ''' </summary>
    Public Function P_TransComboConst_SonkinKbn(ByVal InStrIndex As String) As String
        Dim StrGrupp As String
        Dim StrAryHanban() As String

        StrGrupp = ObjCnGroupSonkinOnlyKbn
        StrAryHanban = StrGrupp.Split(",")

        P_TransComboConst_SonkinKbn = ""
        If IsNumeric(String.Concat(InStrIndex, "")) = True Then
            If Int(InStrIndex) <= UBound(StrAryHanban) Then
                P_TransComboConst_SonkinKbn = StrAryHanban(Int(InStrIndex))
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the text at the given index, including "" for index 0; an out-of-range index is
    ''' caught by the handler and also returns "".
    ''' </summary>
    Public Function P_TransComboConst_ShinChu(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_ShinChu = ""


        StrAryHanban = ObjCnGroupShinChuData.Split(",")
        P_TransComboConst_ShinChu = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function

    ''' <summary>
    ''' Same lookup for the list with a blank first element; out-of-range indexes return "".
    ''' </summary>
    Public Function P_TransComboConst_ShiyouKubun(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_ShiyouKubun = ""


        StrAryHanban = ObjCnGroupHanbanShiyoData.Split(",")
        P_TransComboConst_ShiyouKubun = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function
    ''' <summary>
    ''' Index 2 returns the single-space entry rather than an empty string; out-of-range indexes
    ''' return "".
    ''' </summary>
    Public Function P_TransComboConst_TenkenboUmu(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_TenkenboUmu = ""

        StrAryHanban = ObjCnGroupTenkenboUmuData.Split(",")
        P_TransComboConst_TenkenboUmu = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function

    ''' <summary>
    ''' Same three-element text as the inspection-book list, so index 2 also returns a single space.
    ''' </summary>
    Public Function P_TransComboConst_ShuHukuUmu(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_ShuHukuUmu = ""

        StrAryHanban = ObjCnGroupShuHukuUmuData.Split(",")
        P_TransComboConst_ShuHukuUmu = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function
    ''' <summary>
    ''' Takes the index as a string, rejects non-numeric input and truncates fractions with Int;
    ''' index 2 returns the empty element.
    ''' </summary>
    Public Function P_TransComboConst_FukumuFukumanai(ByVal InStrSelectedIndex As String) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_FukumuFukumanai = ""
        If IsNumeric(Trim(String.Concat(InStrSelectedIndex, Space(1)))) = False Then
            Exit Function
        End If

        StrAryHanban = ObjCnGroupFukumuFukumanai.Split(",")
        P_TransComboConst_FukumuFukumanai = _
            String.Concat(StrAryHanban(Int(InStrSelectedIndex)).ToString, "")
        Exit Function

ErrPath:
    End Function

    ''' <summary>
    ''' The result comes from the four-entry list split on the second assignment; indexes 0 to 3
    ''' give its entries, and others return "".
    ''' </summary>
    Public Function P_TransComboConst_NoshaKbn(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_NoshaKbn = ""

        StrAryHanban = ObjCnGroupShuHukuUmuData.Split(",")
        StrAryHanban = ObjCnGroupNoshaKbn.Split(",")
        P_TransComboConst_NoshaKbn = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function
    ''' <summary>
    ''' Indexes 0 and 1 give the two entries; anything else is caught and returns "".
    ''' </summary>
    Public Function P_TransComboConst_KazeiKbn(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_KazeiKbn = ""

        StrAryHanban = ObjCnGroupKazeiKbn.Split(",")
        P_TransComboConst_KazeiKbn = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function
    ''' <summary>
    ''' Indexes 0 and 1 give the two entries of the stock-control list; anything else returns "".
    ''' </summary>
    Public Function P_TransComboConst_ZaikoKanriKbn(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_ZaikoKanriKbn = ""

        StrAryHanban = ObjCnGroupZaikoKanriKbn.Split(",")
        P_TransComboConst_ZaikoKanriKbn = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function

    ''' <summary>
    ''' Plain filler for the two-entry taxable-business list, whose indexes 0 and 1 hold the same
    ''' texts as ObjCnGroupKazeiKbn.
    ''' </summary>
    Public Sub S_SetComboBox_ConstKazeiJigyoKbn(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim StrAryHanban() As String
        Dim IntIdx As Integer

        On Error GoTo ErrPath
        Dim IntCnt As Integer = 0

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()
        StrAryHanban = ObjCnGroupKazeiJgoyoKbn.Split(",")
        For IntIdx = StrAryHanban.GetLowerBound(0) To StrAryHanban.GetUpperBound(0)
            IntCnt = IntCnt + 1
            sObj.Items.Add(String.Concat(StrAryHanban(IntIdx).ToString, ""))
        Next
        Exit Sub

ErrPath:
    End Sub

    ''' <summary>
    ''' Lists 0 to 31 as strings, so each item's index equals its day number.
    ''' </summary>
    Public Sub S_SetComboBox_ConstBillShimeDay(ByRef sObj As System.Windows.Forms.ComboBox)
        Dim IntIdx As Integer

        sObj.DropDownStyle = ComboBoxStyle.DropDownList
        sObj.Items.Clear()

        For IntIdx = 0 To 31    '0:末締め
            sObj.Items.Add(String.Concat(IntIdx.ToString, ""))
        Next
    End Sub
    ''' <summary>
    ''' Unlike its neighbours this lookup has no error handler, so an index outside 0 to 2 raises an
    ''' error to the caller instead of returning "".
    ''' </summary>
    Public Function P_TransComboConst_TaxHasuShori(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryWork() As String

        P_TransComboConst_TaxHasuShori = ""


        StrAryWork = ObjCnGroupTaxHasuShori.Split(",")
        P_TransComboConst_TaxHasuShori = String.Concat(StrAryWork(InIntSelectedIndex).ToString, "")
    End Function

    ''' <summary>
    ''' Indexes 0 and 1 give the two methods and index 2 the empty element; other indexes are caught
    ''' and return "".
    ''' </summary>
    Public Function P_TransComboConst_TaxHoho(ByVal InIntSelectedIndex As Integer) As String
        Dim StrAryHanban() As String

        On Error GoTo ErrPath
        P_TransComboConst_TaxHoho = ""


        StrAryHanban = ObjCnGroupTaxHoho.Split(",")
        P_TransComboConst_TaxHoho = _
            String.Concat(StrAryHanban(InIntSelectedIndex).ToString, "")
        Exit Function

ErrPath:
    End Function
    ''' <summary>
    ''' Fills a list box with prefectures as a two-digit zero-padded code, a space and the name, in
    ''' code order. Returns the number of items added, including the optional "00" entry when
    ''' InAllUmu is 1, or 0 when the connection cannot be opened.
    ''' </summary>
    Public Function P_SetListBox_Pref_FrmDB(ByRef sObj As System.Windows.Forms.ListBox, _
                                            ByVal InAllUmu As Integer) As Integer

        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        Dim IntIdx As Integer

        P_SetListBox_Pref_FrmDB = 0
        B_CNOPEN = False
        ' The postal-code connection is opened here only when it is not already open, and B_CNOPEN
        ' records that so the end of the function closes only a connection this call opened.
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT * "
        StrName = "FROM PREF "
        StrGrupp = ""
        StrOrder = "ORDER BY PREF.PREF_CD "

        StrSql = StrFld & StrName & StrGrupp & StrOrder

        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnectPostNo)
        ' The reader is created before the Try, so a failing query raises an error to the caller
        ' instead of being reported and logged by the Catch below.
        DBREAD = DBCMD.ExecuteReader()

        Try
            IntIdx = 0
            sObj.Items.Clear()
            If InAllUmu = 1 Then
                IntIdx = IntIdx + 1
                sObj.Items.Add("00 指定無し")
            End If

            While DBREAD.Read()
                IntIdx = IntIdx + 1
                ' The code is padded by prefixing "00" and keeping the right two characters; for
                ' example, PREF_CD 7 becomes "07", followed by a space and the name.
                sObj.Items.Add(MjComStringProc.P_GetStringRight("00" & _
                                                                DBREAD("PREF_CD").ToString, 2) & _
                               Space(1) & _
                               DBREAD("PREF_NM").ToString)
            End While
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_SetListBox_Pref_FrmDB", _
                               "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetListBox_Pref_FrmDB" & " SQL=" & StrSql

            ' On an error the items read so far stay in the list, and the count still reflects
            ' them.
            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try

        ' The reader is closed before the connection may be closed, since an open reader would
        ' otherwise keep the connection busy.
        DBREAD.Close()
        DBCMD.Dispose()
        If B_CNOPEN = True Then
            Call S_JetMdbClosePostNoMdb()
        End If

        P_SetListBox_Pref_FrmDB = IntIdx
    End Function
    ''' <summary>
    ''' Same as P_SetListBox_Pref_FrmDB for the cities of one prefecture: the code is padded to five
    ''' digits, and the optional first entry is "00000".
    ''' </summary>
    Public Function P_SetListBox_City_FrmDB(ByRef sObj As System.Windows.Forms.ListBox, _
                                            ByVal InPrefCd As Integer, _
                                            ByVal InAllUmu As Integer) As Integer

        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        Dim IntIdx As Integer

        P_SetListBox_City_FrmDB = 0
        B_CNOPEN = False
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT * "
        StrName = "FROM CITY "
        StrGrupp = "WHERE (CITY.PREF_CD=?) "
        StrOrder = "ORDER BY CITY.CITY_CD "

        StrSql = StrFld & StrName & StrGrupp & StrOrder

        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnectPostNo)
        ' OleDb binds "?" placeholders by position, so this single parameter fills the one
        ' placeholder in the WHERE clause whatever its name.
        DBCMD.Parameters.AddWithValue("@PREF_CD", InPrefCd)
        DBREAD = DBCMD.ExecuteReader()

        Try
            IntIdx = 0
            sObj.Items.Clear()
            If InAllUmu = 1 Then
                IntIdx = IntIdx + 1
                sObj.Items.Add("00000 指定無し")
            End If

            While DBREAD.Read()
                IntIdx = IntIdx + 1
                ' For example, CITY_CD 1234 becomes "01234", followed by a space and the city
                ' name.
                sObj.Items.Add(MjComStringProc.P_GetStringRight("00000" & _
                                                                DBREAD("CITY_CD").ToString, 5) & _
                               Space(1) & _
                               DBREAD("CITY_NM").ToString)
            End While
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_SetListBox_Pref_FrmDB", _
                               "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetListBox_Pref_FrmDB" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try

        DBREAD.Close()
        DBCMD.Dispose()
        If B_CNOPEN = True Then
            Call S_JetMdbClosePostNoMdb()
        End If

        P_SetListBox_City_FrmDB = IntIdx
    End Function

    ''' <summary>
    ''' Fills a combo with the detail rows of one group from TblMfCommon, each coded with DTL_CD,
    ''' optionally after a leading placeholder item. InDeleteUmu 0 hides deleted rows. Returns the
    ''' number of items added, or 0 if the connection cannot be opened.
    ''' </summary>
    Public Function P_SetComboBox_MF_COMMON(ByRef sObj As System.Windows.Forms.ComboBox, _
                                            ByVal InGroupCd As Integer, _
                                            ByVal InZeroShiteiUmu As Integer, _
                                            ByVal InDeleteUmu As Integer) As Integer

        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        P_SetComboBox_MF_COMMON = 0
        B_CNOPEN = False
        ' Opens the read-only data connection only when it is closed; B_CNOPEN makes sure only a
        ' connection opened by this call is closed at the end. The same arrangement is repeated in
        ' every read-only filler below.
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT * "
        StrName = "FROM TblMfCommon "
        StrGrupp = "WHERE GRP_CD=? "
        ' Any non-zero InDeleteUmu includes rows flagged as deleted.
        If InDeleteUmu = 0 Then
            StrGrupp = StrGrupp & "and DeleteFlg='0' "
        End If
        StrOrder = "ORDER BY "
        StrOrder = StrOrder & "TblMfCommon.SORT_ID, "
        StrOrder = StrOrder & "TblMfCommon.DTL_KN, "
        StrOrder = StrOrder & "TblMfCommon.DTL_NM, "
        StrOrder = StrOrder & "TblMfCommon.DTL_CD "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        ' Command creation, execution and reader cleanup are all inside the Try, so query failures
        ' here are shown and logged rather than raised to the caller.
        Try
            DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
            DBCMD.Parameters.AddWithValue("@GRP_CD", InGroupCd)
            DBREAD = DBCMD.ExecuteReader()

            P_SetComboBox_MF_COMMON = 0
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            ' InZeroShiteiUmu 1 to 5 puts one placeholder item first with code 0, because its tail
            ' "000000000" reads back as 0; any other value adds no placeholder. The same choices
            ' recur in the fillers below.
            Select Case InZeroShiteiUmu
                Case 1
                    P_SetComboBox_MF_COMMON = P_SetComboBox_MF_COMMON + 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    P_SetComboBox_MF_COMMON = P_SetComboBox_MF_COMMON + 1
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    P_SetComboBox_MF_COMMON = P_SetComboBox_MF_COMMON + 1
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    P_SetComboBox_MF_COMMON = P_SetComboBox_MF_COMMON + 1
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    P_SetComboBox_MF_COMMON = P_SetComboBox_MF_COMMON + 1
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select
            Do While DBREAD.Read()
                P_SetComboBox_MF_COMMON = P_SetComboBox_MF_COMMON + 1
                ' For example, DTL_CD 15 gives a tail of "00000000015", whose last nine characters
                ' read back as 15.
                sObj.Items.Add( _
                             DBREAD("DTL_NM").ToString & Space(100) & "000000000" & DBREAD("DTL_CD"))

            Loop
            DBREAD.Close()
            DBCMD.Dispose()
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_SetComboBox_MF_COMMON", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetComboBox_MF_COMMON" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

    ''' <summary>
    ''' Variant of P_SetComboBox_MF_COMMON fixed to group 12. InMode 1 also leaves out the row with
    ''' DTL_CD 3, and the return value counts the items added in the same way.
    ''' </summary>
    Public Function P_SetComboBox_MF_COMMON_BillKubunOnly(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                          ByVal InMode As Integer, _
                                                          ByVal InZeroShiteiUmu As Integer, _
                                                          ByVal InDeleteUmu As Integer) As Integer

        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        P_SetComboBox_MF_COMMON_BillKubunOnly = 0
        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT * "
        StrName = "FROM TblMfCommon "
        ' The group number is written into the SQL text, so unlike P_SetComboBox_MF_COMMON this
        ' query takes no parameters.
        Select Case InMode
            Case 1
                StrGrupp = "WHERE (GRP_CD=12) and (DTL_CD<>3) "
            Case Else
                StrGrupp = "WHERE GRP_CD=12 "
        End Select
        If InDeleteUmu = 0 Then
            StrGrupp = StrGrupp & "and DeleteFlg='0' "
        End If
        StrOrder = "ORDER BY "
        StrOrder = StrOrder & "TblMfCommon.SORT_ID, "
        StrOrder = StrOrder & "TblMfCommon.DTL_KN, "
        StrOrder = StrOrder & "TblMfCommon.DTL_NM, "
        StrOrder = StrOrder & "TblMfCommon.DTL_CD "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        ' The reader is created before the Try, so a query failure raises an error to the caller
        ' instead of being logged here.
        DBREAD = DBCMD.ExecuteReader()

        Try
            P_SetComboBox_MF_COMMON_BillKubunOnly = 0
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    P_SetComboBox_MF_COMMON_BillKubunOnly = P_SetComboBox_MF_COMMON_BillKubunOnly + 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    P_SetComboBox_MF_COMMON_BillKubunOnly = P_SetComboBox_MF_COMMON_BillKubunOnly + 1
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    P_SetComboBox_MF_COMMON_BillKubunOnly = P_SetComboBox_MF_COMMON_BillKubunOnly + 1
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    P_SetComboBox_MF_COMMON_BillKubunOnly = P_SetComboBox_MF_COMMON_BillKubunOnly + 1
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    P_SetComboBox_MF_COMMON_BillKubunOnly = P_SetComboBox_MF_COMMON_BillKubunOnly + 1
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select
            Do While DBREAD.Read()
                P_SetComboBox_MF_COMMON_BillKubunOnly = P_SetComboBox_MF_COMMON_BillKubunOnly + 1
                sObj.Items.Add( _
                             DBREAD("DTL_NM").ToString & Space(100) & "000000000" & DBREAD("DTL_CD"))

            Loop
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_SetComboBox_MF_COMMON", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetComboBox_MF_COMMON" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Function

    ''' <summary>
    ''' Fills a combo with staff names, Name1 and Name2 joined, each coded with StaffIndex. A
    ''' non-zero InBlanchShitei restricts the list to that branch number, InDeleteUmu 0 hides
    ''' deleted staff, and InZeroShiteiUmu adds a code-0 placeholder first.
    ''' </summary>
    Public Sub S_SetComboBox_MfStaff(ByRef sObj As System.Windows.Forms.ComboBox, _
                                     ByVal InBlanchShitei As Integer, _
                                     ByVal InZeroShiteiUmu As Integer, _
                                     ByVal InDeleteUmu As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        ' TblMfStaff	
        StrFld = "SELECT * "
        StrName = "FROM TblMfStaff "
        ' The WHERE clause is built up in steps, so the branch filter must know whether a deletion
        ' filter already started it and use AND or WHERE accordingly.
        If InDeleteUmu = 0 Then
            StrGrupp = "WHERE DeleteFlg= '0' "
        Else
            StrGrupp = ""
        End If
        If InBlanchShitei = 0 Then
            StrGrupp = StrGrupp & " "
        Else
            If StrGrupp = "" Then
                StrGrupp = "WHERE BlanchNo=? "
            Else
                StrGrupp = StrGrupp & "AND  BlanchNo=? "
            End If
        End If
        StrOrder = "ORDER BY "

        ' When all branches are listed the rows are grouped by branch number first; with one
        ' branch that key would be constant, so it is left out.
        If InBlanchShitei = 0 Then
            StrOrder = StrOrder & "TblMfStaff.BlanchNo, "
        End If
        StrOrder = StrOrder & "TblMfStaff.SortId, "
        StrOrder = StrOrder & "TblMfStaff.NickName, "
        StrOrder = StrOrder & "TblMfStaff.Name1, "
        StrOrder = StrOrder & "TblMfStaff.Name2 "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        ' The parameter is added only when the SQL contains the BlanchNo placeholder, keeping the
        ' placeholder and parameter counts equal.
        If InBlanchShitei <> 0 Then
            DBCMD.Parameters.AddWithValue("@BlanchNo", InBlanchShitei)
        End If
        DBREAD = DBCMD.ExecuteReader()


        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select

            Do While DBREAD.Read()
                ' Name1 and Name2 are joined without a separator before the padding; for example,
                ' StaffIndex 3 gives a tail that reads back as 3.
                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString & _
                                             DBREAD("Name2").ToString, _
                                             Space(100), "000000000") & _
                                             DBREAD("StaffIndex"))
            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_MfStaff", _
                          "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_MfStaff" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

    ''' <summary>
    ''' Fills a combo with the fixed product names of block 0 from one of two tables, each coded
    ''' with TeikeiNo and ordered by name. InIntTargetTable 1 picks TblMfHanbaiTeikeiMem, and any
    ''' other value picks TblMfHanbaiTeikeiMemHan.
    ''' </summary>
    Public Sub S_SetComboBox_MfHanbaiTeikeiMem(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                ByVal InIntTargetTable As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        ' TblMfHanbaiTeikeiMem
        ' TblMfHanbaiTeikeiMemHan	
        StrFld = "SELECT TeikeiNo, HINMEI "
        If InIntTargetTable = 1 Then
            StrName = "FROM TblMfHanbaiTeikeiMem "
        Else
            StrName = "FROM TblMfHanbaiTeikeiMemHan "
        End If
        StrGrupp = "WHERE BlcNo=0 "
        StrOrder = "ORDER BY HINMEI, TeikeiNo;"

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBREAD = DBCMD.ExecuteReader()


        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Do While DBREAD.Read()
                ' The padding here is 200 spaces; P_GetTextFrmComboBox still recovers the name
                ' because it removes only the last 20 characters before trimming.
                sObj.Items.Add(String.Concat(DBREAD("HINMEI").ToString & _
                                             Space(200), "000000000") & _
                                             DBREAD("TeikeiNo"))
            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_MfHanbaiTeikeiMem", _
                          "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_MfHanbaiTeikeiMem" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub
    ''' <summary>
    ''' Fills a combo with staff entries kept in TblMfCarEtc group 5, each coded with DtlKey. A
    ''' non-zero InBlanchShitei is matched against the YobiDbl column, InDeleteUmu 0 hides deleted
    ''' rows, and InZeroShiteiUmu adds a code-0 placeholder first.
    ''' </summary>
    Public Sub S_SetComboBox_MfStaff_TblMfCarEtc(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                 ByVal InBlanchShitei As Integer, _
                                                 ByVal InZeroShiteiUmu As Integer, _
                                                 ByVal InDeleteUmu As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        ' TblMfCarEtc
        StrFld = "SELECT * "
        StrName = "FROM TblMfCarEtc "
        StrGrupp = "WHERE (GrpCd = 5) "
        If InBlanchShitei = 0 Then

        Else
            ' The group condition always starts the WHERE clause, so the branch and deletion
            ' conditions can always be appended with AND.
            StrGrupp = StrGrupp & "AND (YobiDbl= ?) "
        End If

        If InDeleteUmu = 0 Then
            StrGrupp = StrGrupp & "AND (DeleteFlg= '0') "
        End If
        StrOrder = "ORDER BY "

        StrOrder = StrOrder & "TblMfCarEtc.SORT_ID, "
        StrOrder = StrOrder & "TblMfCarEtc.Name1, "
        StrOrder = StrOrder & "TblMfCarEtc.Name2 "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        If InBlanchShitei <> 0 Then
            ' Added only when the YobiDbl placeholder is present, so the parameter count matches
            ' the SQL.
            DBCMD.Parameters.AddWithValue("@YobiDbl", InBlanchShitei)
        End If
        DBREAD = DBCMD.ExecuteReader()


        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    sObj.Items.Add("その他" & Space(100) & "000000000")
                Case 5
                    ' Option 5 gives a blank placeholder: 110 spaces then the zero code, so its
                    ' label trims to "" and its code reads as 0.
                    sObj.Items.Add(Space(110) & "000000000")
            End Select

            Do While DBREAD.Read()
                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString & _
                                             Space(100), "000000000") & _
                                             DBREAD("DtlKey"))
            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_TblMfCarEtc", _
                          "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_TblMfCarEtc" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

    ''' <summary>
    ''' Fills a combo with car names only, with no code tail, so the selection is read by text.
    ''' InIntTopMode 1 adds "ALL", 2 adds the unset entry, and 3 adds both with "ALL" first.
    ''' </summary>
    Public Sub S_SetComboBox_TblMfCarNameNonCode(ByRef sObj As System.Windows.Forms.ComboBox, _
                                           ByVal InIntTopMode As Integer, _
                                                 ByVal InDeleteUmu As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If


        ' データを読み込む
        StrFld = "SELECT * "
        StrName = "FROM TblMfCarName "
        If InDeleteUmu = 0 Then
            StrGrupp = "WHERE DeleteFlg= '0' "
        Else
            StrGrupp = ""
        End If
        StrOrder = "ORDER BY "
        StrOrder = StrOrder & "TblMfCarName.SortId, "
        StrOrder = StrOrder & "TblMfCarName.CarName "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBREAD = DBCMD.ExecuteReader()


        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            If InIntTopMode = 1 Or _
               InIntTopMode = 3 Then
                sObj.Items.Add("ALL")
            End If
            If InIntTopMode = 2 Or _
               InIntTopMode = 3 Then
                sObj.Items.Add("未設定")
            End If
            Do While DBREAD.Read()
                sObj.Items.Add(String.Concat(DBREAD("CarName").ToString))
            Loop
            ' The list can only be empty when InIntTopMode adds no top entry and the query returns
            ' no rows; a single message item is then shown instead of an empty list.
            If sObj.Items.Count = 0 Then
                sObj.Items.Add(String.Concat("設定済車名データ０件"))
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_TblMfCarNameNonCode", _
                          "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_TblMfCarNameNonCode" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

    ''' <summary>
    ''' Fills a combo with branch short names, each coded with BlanchNo, ordered by sort id, kana
    ''' name and name. InDeleteUmu 0 hides deleted branches, and InZeroShiteiUmu adds a code-0
    ''' placeholder first.
    ''' </summary>
    Public Sub S_SetComboBox_MF_Blanch(ByRef sObj As System.Windows.Forms.ComboBox, _
                                            ByVal InZeroShiteiUmu As Integer, ByVal InDeleteUmu As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT * "
        StrName = "FROM TblMfBlanch "
        ' A single space keeps the SQL valid when no filter is used, since the ORDER BY clause
        ' follows directly.
        If InDeleteUmu = 0 Then
            StrGrupp = "WHERE DeleteFlg= '0' "
        Else
            StrGrupp = " "
        End If
        StrOrder = "ORDER BY "

        StrOrder = StrOrder & "TblMfBlanch.SortId, "
        StrOrder = StrOrder & "TblMfBlanch.BlanchNameKana, "
        StrOrder = StrOrder & "TblMfBlanch.BlanchName "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBREAD = DBCMD.ExecuteReader()

        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select
            Do While DBREAD.Read()
                ' The short-name column BlanchNameS is shown, while the code tail carries BlanchNo
                ' for P_GetCodeFrmComboBox9.
                sObj.Items.Add(String.Concat(DBREAD("BlanchNameS").ToString & Space(100), "000000000") & DBREAD("BlanchNo"))

            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_MF_Blanch", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_MF_Blanch" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub
    ''' <summary>
    ''' Lists distinct GrpCd and Name1 pairs from TblMfCarEtc within a GrpCd range chosen by
    ''' InIntNendoKbn, each coded with its GrpCd. The code read back with P_GetCodeFrmComboBox9 can
    ''' be passed as InIntGrpCd to S_SetComboBox_MfCarEtcJuryoZeiCarType.
    ''' </summary>
    Public Sub S_SetComboBox_MfCarEtcJuryoZeiGenmen(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                    ByVal InZeroShiteiUmu As Integer, _
                                                    ByVal InIntNendoKbn As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT TblMfCarEtc.GrpCd, TblMfCarEtc.Name1 "
        StrFld = StrFld & "FROM TblMfCarEtc "
        StrFld = StrFld & "GROUP BY TblMfCarEtc.GrpCd, TblMfCarEtc.Name1 "

        ' InIntNendoKbn 1, 2 and 3 pick the 15000, 16000 and 16100 ranges, and any other value
        ' picks 5000 to 5050. The bounds are inclusive, and HAVING filters the grouped rows.
        Select Case InIntNendoKbn
            Case 1
                StrFld = StrFld & "HAVING (((TblMfCarEtc.GrpCd)>=15000 And (TblMfCarEtc.GrpCd)<=15070)) "
            Case 2
                StrFld = StrFld & "HAVING (((TblMfCarEtc.GrpCd)>=16000 And (TblMfCarEtc.GrpCd)<=16050)) "
            Case 3
                StrFld = StrFld & "HAVING (((TblMfCarEtc.GrpCd)>=16100 And (TblMfCarEtc.GrpCd)<=16150)) "
            Case Else
                StrFld = StrFld & "HAVING (((TblMfCarEtc.GrpCd)>=5000 And (TblMfCarEtc.GrpCd)<=5050)) "

        End Select

        StrFld = StrFld & "ORDER BY TblMfCarEtc.GrpCd;"


        StrSql = StrFld
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBREAD = DBCMD.ExecuteReader()

        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select
            Do While DBREAD.Read()
                ' For example, GrpCd 15010 gives a tail of "00000000015010", whose last nine
                ' characters "000015010" read back as 15010.
                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString & Space(100), "000000000") & DBREAD("GrpCd"))

            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_MfCarEtcJuryoZeiGenmen", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_MfCarEtcJuryoZeiGenmen" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

    ''' <summary>
    ''' Lists the distinct Name2 values of one GrpCd in descending order, as plain text without a
    ''' code tail. A coded placeholder from InZeroShiteiUmu can therefore precede uncoded rows, so
    ''' read the selection by text.
    ''' </summary>
    Public Sub S_SetComboBox_MfCarEtcJuryoZeiCarType(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                     ByVal InIntGrpCd As Integer, _
                                                     ByVal InZeroShiteiUmu As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT  TblMfCarEtc.Name2 "
        StrFld = StrFld & "FROM TblMfCarEtc "
        ' The single "?" receives InIntGrpCd by position.
        StrFld = StrFld & "WHERE (((TblMfCarEtc.GrpCd)=?)) "
        StrFld = StrFld & "GROUP BY TblMfCarEtc.Name2 "
        StrFld = StrFld & "ORDER BY TblMfCarEtc.Name2 DESC;"


        StrSql = StrFld
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBCMD.Parameters.AddWithValue("@GrpCd", InIntGrpCd)
        DBREAD = DBCMD.ExecuteReader()

        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select
            Do While DBREAD.Read()
                ' No code tail is added, so P_GetCodeFrmComboBox9 returns 0 for these items unless
                ' the name itself ends in nine digits.
                sObj.Items.Add(String.Concat(DBREAD("Name2").ToString, ""))

            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_MfCarEtcJuryoZeiCarType", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_MfCarEtcJuryoZeiCarType" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub
    ''' <summary>
    ''' Fills a combo with stock movement kinds from TblMfZaikoNyuShuKbn, each shown as its name
    ''' plus a note on which stock count changes, and coded with IdKey. Only the IdKeys listed in
    ''' the first Select are shown. Kinds 3 and 503 appear only when InIntOmittKubun is 1.
    ''' </summary>
    Public Sub S_SetComboBox_TblMfZaikoNyuShuKbn(ByRef sObj As System.Windows.Forms.ComboBox, _
                                                 ByVal InZeroShiteiUmu As Integer, _
                                                 ByVal InIntOmittKubun As Integer)
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String
        Dim StrWork As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        StrFld = "SELECT * "
        StrName = "FROM TblMfZaikoNyuShuKbn "
        StrGrupp = " "
        StrOrder = "ORDER BY "
        StrOrder = StrOrder & "TblMfZaikoNyuShuKbn.IdKey "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBREAD = DBCMD.ExecuteReader()

        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL" & Space(100) & "000000000")
                Case 2
                    sObj.Items.Add("無し" & Space(100) & "000000000")
                Case 3
                    sObj.Items.Add("未設定" & Space(100) & "000000000")
                Case 4
                    sObj.Items.Add("その他)" & Space(100) & "000000000")
                Case 5
                    sObj.Items.Add("その他(MEMO)" & Space(100) & "000000000")
            End Select
            Do While DBREAD.Read()
                ' The first Select acts as a filter: listed IdKeys continue to the label step, and
                ' any other row jumps to NextPoint and is skipped.
                Select Case CInt(DBREAD("IdKey").ToString)
                    Case 1, 3, 4, 11, 12, 501, 503, 504, 511, 512
                    Case Else
                        GoTo NextPoint
                End Select
                '4.01工場仕掛り品対応
                '0:ダミー 1：入庫＆現在庫増(在庫入庫) 
                '3:交換品庫仮戻し(戻入)and現在庫増、
                '4:付属品戻入 and 現在庫増
                'IdKey NyuShukkoName 
                '11:不良品庫戻入 and 不良数増、現在庫減 
                '12：不良品戻入 and 不良品数増
                '501:出荷(工事の取付け) and 現在庫減
                '503:交換品庫出 and 現在庫減 (通常は売上入力で自動引落します） 
                '504;付属品庫出and現在庫減
                '511:不良品庫出し and 不良品数減 
                '512:不良品庫出し and 不良品数減 
                ':Idkey=1 :現在庫増 
                ':Idkey=3 :交換品庫 ※消し可能体制展開時は消去
                ':Idkey=4 :付属品庫
                ':Idkey=11 :不良品庫 
                ':Idkey=12 :不良品庫 
                ':Idkey= 501 :現在庫減 
                ':Idkey= 503 :交換品庫 ※消去可能体制展開時は消去
                ':Idkey= 504 :付属品庫 
                ':Idkey= 511 :不良品庫 
                ':Idkey= 512 :不良品庫 
                StrWork = ""
                ' Each allowed IdKey gets a fixed note appended after a full-width space; the
                ' notes tell the user which count rises or falls.
                Select Case CInt(DBREAD("IdKey").ToString)
                    Case 1
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(現在庫が増)"
                    Case 3
                        ' When InIntOmittKubun is not 1, StrWork stays empty for this kind and the
                        ' check below skips it.
                        If InIntOmittKubun = 1 Then
                            StrWork = DBREAD("NyuShukkoName").ToString & "　(現在庫が増)"
                        End If
                    Case 4
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(現在庫が増)"
                    Case 11
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(不良品在庫数が増、現在庫が減)"
                    Case 12
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(不良品在庫数が増)"
                    Case 501
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(現在庫が減)"
                    Case 503
                        If InIntOmittKubun = 1 Then
                            StrWork = DBREAD("NyuShukkoName").ToString & "　(現在庫が減 ※通常は売上入力で自動引落します)"
                        End If
                    Case 504
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(現在庫が減)"
                    Case 511
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(不良品在庫数が減)"
                    Case 512
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(不良品在庫数が減)"
                    Case Else
                        StrWork = DBREAD("NyuShukkoName").ToString & "　(？？？)"
                End Select
                ' An empty label means the kind was left out, so no item is added for it.
                If StrWork = "" Then
                    GoTo NextPoint
                End If
                sObj.Items.Add(String.Concat(StrWork & Space(100), "000000000") & DBREAD("IdKey"))

NextPoint:
            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_TblMfZaikoNyuShuKbn　ERR", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_TblMfZaikoNyuShuKbn" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If

        ' MaxDropDownItems is capped at 20 and kept at least 1, since the control does not accept
        ' values below 1, which an empty list would otherwise give.
        If sObj.Items.Count > ObjCnIntMaxDropDownItems Then
            sObj.MaxDropDownItems = ObjCnIntMaxDropDownItems
        Else
            sObj.MaxDropDownItems = Math.Max(sObj.Items.Count, 1)
        End If
    End Sub
    ''' <summary>
    ''' Fills a combo with one group of TblMfCarEtc, reading through the update connection when it
    ''' is open and otherwise through the read-only one. InIntRightCodeUmu 1 appends the DtlKey code
    ''' tail, and the drop-down style comes from the caller. Group 3100 shows Name2 in brackets
    ''' after Name1.
    ''' </summary>
    Public Sub S_SetComboBox_TblMfCarEtc(ByRef sObj As System.Windows.Forms.ComboBox, _
                                         ByVal InIntGrpCd As Integer, _
                                         ByVal InZeroShiteiUmu As Integer, _
                                         ByVal InDeleteUmu As Integer, _
                                         ByVal InIntRightCodeUmu As Integer, _
                                         ByVal InObjDropDownStyle As System.Windows.Forms.ComboBoxStyle)
        Dim B_CNOPEN As Boolean
        Dim B_OPENFLG_DAT As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String
        Dim DBCMD_DAT As System.Data.OleDb.OleDbCommand
        Dim DBREAD_DAT As System.Data.OleDb.OleDbDataReader


        B_CNOPEN = False
        B_OPENFLG_DAT = False

        ' B_OPENFLG_DAT becomes True whenever the update connection is not open, so rows are read
        ' through the read-only connection, whether this call or the caller opened it. Otherwise
        ' rows are read through PubCnDat.
        If PubBlnOpenModeData = True Then       '更新中
            B_OPENFLG_DAT = False
        Else
            If PubBlnOpenModeDataRo = False Then
                If P_JetMdbOpenDataMDBRO(True) = False Then
                    Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                  "処理を中止します。", "S", 1)
                    Exit Sub
                End If
                B_CNOPEN = True
            End If
            B_OPENFLG_DAT = True
        End If

        ' データを読み込み
        StrFld = "SELECT * "
        StrName = "FROM TblMfCarEtc "
        StrGrupp = "WHERE (GrpCd = ?) "
        If InDeleteUmu = 0 Then
            StrGrupp = StrGrupp & "AND (DeleteFlg= '0') "
        End If
        StrOrder = "ORDER BY "

        StrOrder = StrOrder & "TblMfCarEtc.SORT_ID, "
        StrOrder = StrOrder & "TblMfCarEtc.Name1, "
        StrOrder = StrOrder & "TblMfCarEtc.Name2 "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        Try
            ' The caller chooses the style, so a DropDown style allows typed text that may match
            ' no item.
            sObj.DropDownStyle = InObjDropDownStyle
            sObj.Items.Clear()

            ' Placeholders get the zero code tail only when InIntRightCodeUmu is 1, keeping them
            ' in the same format as the rows that follow.
            Select Case InZeroShiteiUmu
                Case 1
                    If InIntRightCodeUmu = 1 Then
                        sObj.Items.Add("ALL" & Space(100) & "000000000")
                    Else
                        sObj.Items.Add("ALL")
                    End If
                Case 2
                    If InIntRightCodeUmu = 1 Then
                        sObj.Items.Add("無し" & Space(100) & "000000000")
                    Else
                        sObj.Items.Add("無し")
                    End If
                Case 3
                    If InIntRightCodeUmu = 1 Then
                        sObj.Items.Add("未設定" & Space(100) & "000000000")
                    Else
                        sObj.Items.Add("未設定")
                    End If
                Case 4
                    If InIntRightCodeUmu = 1 Then
                        sObj.Items.Add("その他" & Space(100) & "000000000")
                    Else
                        sObj.Items.Add("その他")
                    End If
                Case 5
                    If InIntRightCodeUmu = 1 Then
                        ' Option 5 is a blank placeholder: coded as 110 spaces plus zeros, or as
                        ' an empty string when uncoded.
                        sObj.Items.Add(Space(110) & "000000000")
                    Else
                        sObj.Items.Add("")
                    End If
            End Select
            ' Both branches run the same query and build the same items; they differ only in the
            ' connection and command objects used.
            If B_OPENFLG_DAT = True Then
                DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
                DBCMD.Parameters.AddWithValue("@GrpCd", InIntGrpCd)
                DBREAD = DBCMD.ExecuteReader()
                Do While DBREAD.Read()


                    ' Group 0 and any group other than 3100 produce the same format; only 3100
                    ' adds Name2.
                    Select Case InIntGrpCd
                        Case 0
                            If InIntRightCodeUmu = 1 Then
                                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString & Space(100), "000000000") & DBREAD("DtlKey"))
                            Else
                                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString, ""))
                            End If
                        Case 3100
                            If InIntRightCodeUmu = 1 Then
                                ' For example, with code tails on, a 3100 row shows Name1, two
                                ' spaces and Name2 in brackets, then the padding and the DtlKey
                                ' tail.
                                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString & _
                                                          "  (", DBREAD("Name2").ToString, ")", Space(100), "000000000") & DBREAD("DtlKey"))
                            Else
                                sObj.Items.Add(DBREAD("Name1").ToString & "  (" & DBREAD("Name2").ToString & ")")
                            End If

                        Case Else
                            If InIntRightCodeUmu = 1 Then
                                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString & Space(100), "000000000") & DBREAD("DtlKey"))
                            Else
                                sObj.Items.Add(String.Concat(DBREAD("Name1").ToString, ""))
                            End If

                    End Select

                Loop
                DBREAD.Close()
                DBCMD.Dispose()
            Else
                ' Reached only while PubBlnOpenModeData is True, so the caller's update connection
                ' is used and left open.
                DBCMD_DAT = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
                DBCMD_DAT.Parameters.AddWithValue("@GrpCd", InIntGrpCd)
                DBREAD_DAT = DBCMD_DAT.ExecuteReader()
                Do While DBREAD_DAT.Read()

                    Select Case InIntGrpCd
                        Case 0
                            If InIntRightCodeUmu = 1 Then
                                sObj.Items.Add(String.Concat(DBREAD_DAT("Name1").ToString & Space(100), "000000000") & DBREAD_DAT("DtlKey"))
                            Else
                                sObj.Items.Add(String.Concat(DBREAD_DAT("Name1").ToString, ""))
                            End If
                        Case 3100
                            If InIntRightCodeUmu = 1 Then
                                sObj.Items.Add(String.Concat(DBREAD_DAT("Name1").ToString & _
                                                          "  (", DBREAD_DAT("Name2").ToString, ")", Space(100), "000000000") & DBREAD_DAT("DtlKey"))
                            Else
                                sObj.Items.Add(DBREAD_DAT("Name1").ToString & "  (" & DBREAD_DAT("Name2").ToString & ")")
                            End If

                        Case Else
                            If InIntRightCodeUmu = 1 Then
                                sObj.Items.Add(String.Concat(DBREAD_DAT("Name1").ToString & Space(100), "000000000") & DBREAD_DAT("DtlKey"))
                            Else
                                sObj.Items.Add(String.Concat(DBREAD_DAT("Name1").ToString, ""))
                            End If

                    End Select
                Loop
                DBREAD_DAT.Close()
                DBCMD_DAT.Dispose()
            End If

            ' Same drop-down height rule as the other fillers: at most 20 rows shown and never
            ' fewer than 1.
            If sObj.Items.Count > ObjCnIntMaxDropDownItems Then
                sObj.MaxDropDownItems = ObjCnIntMaxDropDownItems
            Else
                sObj.MaxDropDownItems = Math.Max(sObj.Items.Count, 1)
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & _
                          "S_SetComboBox_TblMfCarEtc", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_TblMfCarEtc" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try


        ' Only a read-only connection opened by this call is closed; the update connection always
        ' belongs to the caller.
        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

    ''' <summary>
    ''' Builds a tab-separated string of TblMfCarEtc entries for grid cells. The optional
    ''' placeholder comes first, then Name1 of each row, with the DtlKey code tail when InCodeUmu is
    ''' not 0. Rows are appended only for GrpCd 1 to 9 and only when InZeroShiteiUmu is not 0;
    ''' otherwise the result is just the placeholder or "".
    ''' </summary>
    Public Function P_SetComboBox_TblMfCarEtcForSpread(ByVal InIntGrpCd As Integer, _
                                                         ByVal InZeroShiteiUmu As Integer, _
                                                         ByVal InDeleteUmu As Integer, _
                                                         ByVal InCodeUmu As Integer) As String
        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String
        Dim StrWork As String
        P_SetComboBox_TblMfCarEtcForSpread = ""
        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Function
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrWork = ""
        StrFld = "SELECT * "
        StrName = "FROM TblMfCarEtc "
        StrGrupp = "WHERE (GrpCd = ?) "
        If InDeleteUmu = 0 Then
            StrGrupp = StrGrupp & "AND (DeleteFlg= '0') "
        End If
        StrOrder = "ORDER BY "

        StrOrder = StrOrder & "TblMfCarEtc.SORT_ID, "
        StrOrder = StrOrder & "TblMfCarEtc.Name1, "
        StrOrder = StrOrder & "TblMfCarEtc.Name2 "

        StrSql = StrFld & StrName & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBCMD.Parameters.AddWithValue("@GrpCd", InIntGrpCd)
        ' The reader is created before the Try, so a query failure raises an error to the caller
        ' instead of being logged here.
        DBREAD = DBCMD.ExecuteReader()


        Try
            Select Case InZeroShiteiUmu
                Case 1
                    If InCodeUmu = 0 Then
                        StrWork = "ALL"
                    Else
                        StrWork = "ALL" & Space(100) & "000000000"
                    End If
                Case 2
                    If InCodeUmu = 0 Then
                        StrWork = "無し"
                    Else
                        StrWork = "無し" & Space(100) & "000000000"
                    End If
                Case 3
                    If InCodeUmu = 0 Then
                        StrWork = "未設定"
                    Else
                        StrWork = "未設定" & Space(100) & "000000000"
                    End If
                Case 4
                    If InCodeUmu = 0 Then
                        StrWork = "その他"
                    Else
                        StrWork = "その他" & Space(100) & "000000000"
                    End If
                Case 5
                    ' A single space, not "", is used so that the tab checks below see a non-empty
                    ' string and place a tab after the blank entry. Splitting the result then
                    ' keeps a blank first element.
                    If InCodeUmu = 0 Then
                        StrWork = Space(1)
                    Else
                        StrWork = Space(110) & "000000000"
                    End If
            End Select

            Do While DBREAD.Read()
                Select Case InIntGrpCd
                    Case 1, _
                       2, _
                       3, 4, 5, 6, 7, 8, 9    '「社内」「社外」「陸運」「業種」「その他」
                        ' When InZeroShiteiUmu is 0 the rows are read but nothing is appended.
                        If InZeroShiteiUmu = 0 Then

                        Else
                            If InCodeUmu = 0 Then
                                ' A tab separates entries only once the string is non-empty, so
                                ' the first appended row never gets a leading tab.
                                If StrWork <> "" Then
                                    StrWork = StrWork & vbTab & DBREAD("Name1").ToString
                                Else
                                    StrWork = DBREAD("Name1").ToString
                                End If
                            Else
                                If StrWork <> "" Then
                                    ' For example, with code tails on, a row with DtlKey 4 is
                                    ' appended as a tab, Name1, 100 spaces and "0000000004".
                                    StrWork = StrWork & vbTab & DBREAD("Name1").ToString & Space(100) & "000000000" & DBREAD("DtlKey")
                                Else
                                    StrWork = DBREAD("Name1").ToString & Space(100) & "000000000" & DBREAD("DtlKey")
                                End If
                            End If
                        End If

                    Case Else
                End Select
            Loop

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "P_SetSpreadComboBox_TblMfCarEtc", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "P_SetSpreadComboBox_TblMfCarEtc" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)

        End Try
        DBREAD.Close()
        DBCMD.Dispose()

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
        ' On an error the entries collected before it are still returned.
        P_SetComboBox_TblMfCarEtcForSpread = StrWork
    End Function

    ''' <summary>
    ''' Fills a combo with GrpName values from TblMfGrp1 when InIntGrp is 1, or from TblMfGrp2
    ''' otherwise, as plain text without code tails. It chooses the update or read-only connection
    ''' in the same way as S_SetComboBox_TblMfCarEtc.
    ''' </summary>
    Public Sub S_SetComboBox_TblMfGrp(ByRef sObj As System.Windows.Forms.ComboBox, _
                                      ByVal InIntGrp As Integer, _
                                         ByVal InZeroShiteiUmu As Integer, _
                                         ByVal InDeleteUmu As Integer)
        Dim B_CNOPEN As Boolean
        Dim B_OPENFLG_DAT As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String
        Dim StrTbl As String
        Dim DBCMD_DAT As System.Data.OleDb.OleDbCommand
        Dim DBREAD_DAT As System.Data.OleDb.OleDbDataReader

        ' The table name is one of two literals, so the name concatenated into the SQL below can
        ' only be one of those two tables.
        Select Case InIntGrp
            Case 1
                StrTbl = "TblMfGrp1"
            Case Else
                StrTbl = "TblMfGrp2"
        End Select

        B_CNOPEN = False
        B_OPENFLG_DAT = False

        ' While the update connection is open it is used as is; otherwise the read-only connection
        ' is used, opened here if needed and closed at the end only in that case.
        If PubBlnOpenModeData = True Then       '更新中
            B_OPENFLG_DAT = False
        Else
            If PubBlnOpenModeDataRo = False Then
                If P_JetMdbOpenDataMDBRO(True) = False Then
                    Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                                  "処理を中止します。", "S", 1)
                    Exit Sub
                End If
                B_CNOPEN = True
            End If
            B_OPENFLG_DAT = True
        End If

        ' データを読み込む	

        StrFld = "SELECT * "
        StrName = "FROM " & StrTbl & " "
        StrGrupp = ""
        If InDeleteUmu = 0 Then
            StrGrupp = "WHERE (DeleteFlg= '0') "
        End If
        StrOrder = "ORDER BY "
        StrOrder = StrOrder & StrTbl & ".SortId, "
        StrOrder = StrOrder & StrTbl & ".GrpName "

        StrSql = StrFld & StrName & StrGrupp & StrOrder

        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            ' Placeholders here are plain text, matching the uncoded group names; option 5 adds a
            ' single space.
            Select Case InZeroShiteiUmu
                Case 1
                    sObj.Items.Add("ALL")
                Case 2
                    sObj.Items.Add("無し")
                Case 3
                    sObj.Items.Add("未設定")
                Case 4
                    sObj.Items.Add("その他")
                Case 5
                    sObj.Items.Add(Space(1))
            End Select
            ' Both branches add the same GrpName items, differing only in the connection used.
            If B_OPENFLG_DAT = True Then
                DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
                DBREAD = DBCMD.ExecuteReader()
                Do While DBREAD.Read()
                    sObj.Items.Add(String.Concat(DBREAD("GrpName").ToString))
                Loop
                DBREAD.Close()
                DBCMD.Dispose()
            Else
                DBCMD_DAT = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDat)
                DBREAD_DAT = DBCMD_DAT.ExecuteReader()
                Do While DBREAD_DAT.Read()
                    sObj.Items.Add(String.Concat(DBREAD_DAT("GrpName").ToString))
                Loop
                DBREAD_DAT.Close()
                DBCMD_DAT.Dispose()
            End If

            If sObj.Items.Count > ObjCnIntMaxDropDownItems Then
                sObj.MaxDropDownItems = ObjCnIntMaxDropDownItems
            Else
                sObj.MaxDropDownItems = Math.Max(sObj.Items.Count, 1)
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_TblMfGrp", "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_TblMfGrp" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

    ''' <summary>
    ''' Lists distinct IdKey, CarType and Years rows from TblMfJuryoZei in IdKey order, each coded
    ''' with IdKey. A non-zero Years is shown in brackets after the car type. The list always ends
    ''' with at least one item.
    ''' </summary>
    Public Sub S_SetComboBox_TblMfJuryoZeiCarType(ByRef sObj As System.Windows.Forms.ComboBox)

        Dim B_CNOPEN As Boolean
        Dim DBCMD As System.Data.OleDb.OleDbCommand
        Dim DBREAD As System.Data.OleDb.OleDbDataReader
        Dim StrGrupp As String
        Dim StrName As String
        Dim StrGroupBy As String
        Dim StrOrder As String
        Dim StrFld As String
        Dim StrSql As String

        B_CNOPEN = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & _
                              "処理を中止します。", "S", 1)
                Exit Sub
            End If
            B_CNOPEN = True
        End If

        ' データを読み込む
        StrFld = "SELECT TblMfJuryoZei.IdKey, TblMfJuryoZei.CarType, TblMfJuryoZei.Years "
        StrName = "FROM TblMfJuryoZei "
        StrGrupp = ""
        StrGroupBy = "GROUP BY TblMfJuryoZei.IdKey, TblMfJuryoZei.CarType, TblMfJuryoZei.Years "
        StrOrder = "ORDER BY TblMfJuryoZei.IdKey "

        ' StrGrupp is empty, so the SQL is the SELECT, FROM, GROUP BY and ORDER BY parts in that
        ' order.
        StrSql = StrFld & StrName & StrGroupBy & StrGrupp & StrOrder
        DBCMD = New System.Data.OleDb.OleDbCommand(StrSql, PubCnDatRo)
        DBREAD = DBCMD.ExecuteReader()

        Try
            sObj.DropDownStyle = ComboBoxStyle.DropDownList
            sObj.Items.Clear()

            Do While DBREAD.Read()
                ' A Years value that does not convert to a number raises an error that is caught
                ' below, leaving the items added before it.
                If CDbl(DBREAD("Years").ToString) <> 0 Then
                    sObj.Items.Add(String.Concat(DBREAD("CarType").ToString & _
                                                 "(", DBREAD("Years").ToString, "年)", _
                                                 Space(100), "000000000") & _
                                                 DBREAD("IdKey"))
                Else
                    sObj.Items.Add(String.Concat(DBREAD("CarType").ToString & _
                                                 Space(100), "000000000") & _
                                                 DBREAD("IdKey"))
                End If

            Loop
            If sObj.Items.Count > ObjCnIntMaxDropDownItems Then
                sObj.MaxDropDownItems = ObjCnIntMaxDropDownItems
            Else
                sObj.MaxDropDownItems = Math.Max(sObj.Items.Count, 1)
            End If

        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf & "S_SetComboBox_TblMfJuryoZeiCarType", _
                          "S", 1)
            'ログへの出力処理
            PubStrCtrl001 = "ER"
            PubStrLogMemo = MjComFileCtrl.P_GetVersion(0) & " " & ex.Message.ToString & " " & "S_SetComboBox_TblMfJuryoZeiCarType" & " SQL=" & StrSql

            Call P_GlobalMenuControlStart("CP8DB_LOG", Nothing)
        End Try
        DBREAD.Close()
        DBCMD.Dispose()
        ' A blank item is added when nothing was listed, so the combo is never left empty even
        ' after a query error.
        If sObj.Items.Count = 0 Then
            sObj.Items.Add(Space(1))
        End If

        If B_CNOPEN = True Then
            Call S_JetMdbCloseDataMdbRO()
        End If
    End Sub

End Module
