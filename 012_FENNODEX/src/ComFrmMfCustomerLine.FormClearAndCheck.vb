' Resets the extraction-condition controls to their stored defaults and counts how many conditions
' the user has actually set. S_FormClear first gives every combo a base index. It then calls
' S_GetDefaultSelField and applies each stored ObjIntDefault/ObjStrDefault value, keeping the base
' index when a stored index is out of range. Finally it blanks the text boxes and unchecks the
' flag boxes. P_DataCheck walks ObjCmbSel and ObjTxtSel in step by index, so both methods need
' those arrays filled, and equal in length, before they run.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win

Partial Public Class ComFrmMfCustomerLine
    Inherits System.Windows.Forms.Form

    Friend WithEvents RbtnAndOr1And As System.Windows.Forms.RadioButton
    Friend WithEvents RbtnAndOr2Or As System.Windows.Forms.RadioButton
    Friend WithEvents CmbSelField4 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString4 As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelField3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString3 As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelField2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString2 As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelField1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtSelString1 As System.Windows.Forms.TextBox
    Friend WithEvents CmbKbnCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents CmbKbnTraide As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSelFldDateSE2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDateSEend2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSEsta2 As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelFldDate2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDateEnd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta2 As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelFldDate1 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSelFldDateSE1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDateSEend1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSEsta1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateEnd1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDateSta1 As System.Windows.Forms.TextBox
    Friend WithEvents CmbSelFldDateSEType1 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbSelFldDateSEType2 As System.Windows.Forms.ComboBox
    Friend WithEvents ChkJyokenRec As System.Windows.Forms.CheckBox
    Friend WithEvents CmbBillKubun As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Field-combo, value-text and flag-checkbox arrays that are shared by both methods.
    ''' ObjCmbSel(i) and ObjTxtSel(i) are read together as one condition.
    ''' </summary>
    Private ObjCmbSel() As ComboBox
    Private ObjTxtSel() As TextBox
    Private ObjChkEtcFlg() As CheckBox
    ''' <summary>
    ''' Default selections that S_FormClear applies after S_GetDefaultSelField. An index is applied
    ''' only if it is below the matching combo's item count.
    ''' </summary>
    Private ObjIntDefaultIndexCmbSelFldDate1 As Integer
    Private ObjIntDefaultIndexCmbSelFldDate2 As Integer
    Private ObjIntDefaultIndexCmbSelFldDateSE1 As Integer
    Private ObjIntDefaultIndexCmbSelFldDateSE2 As Integer
    Private ObjIntDefaultIndexCmbSelFldDateSEType1 As Integer
    Private ObjIntDefaultIndexCmbSelFldDateSEType2 As Integer
    Private ObjIntDefaultIndexCmbSelField1 As Integer
    Private ObjIntDefaultIndexCmbSelField2 As Integer
    Private ObjIntDefaultIndexCmbSelField3 As Integer
    Private ObjIntDefaultIndexCmbSelField4 As Integer
    Private ObjIntDefaultIndexCmbKbnTraide As Integer
    Private ObjIntDefaultIndexCmbKbnCustomer As Integer
    ''' <summary>
    ''' The value "1" selects the And button. Any other value, including Nothing, selects Or.
    ''' </summary>
    Private ObjStrDefaultRbtnAndOr As String
    ''' <summary>
    ''' The value "1" checks ChkJyokenRec. Any other value unchecks it.
    ''' </summary>
    Private ObjStrDefaultJokenRecJobEnd As String
    Private ObjIntDefaultIndexCmbBillKubun As Integer


    ''' --------------------------------------------------------------------------------------
    ''' <summary>
    ''' 画面のコントロールを初期化する
    ''' </summary>
    ''' --------------------------------------------------------------------------------------
    Private Sub S_FormClear()

        Dim IntCombCount As Integer

        '条件フィールド
        For IntCombCount = 0 To UBound(ObjCmbSel)
            ' Element i gets index i+1, so four entries show items 1 to 4. Index 0 is what
            ' P_DataCheck treats as "no field chosen", so every condition row starts out selected.
            ObjCmbSel(IntCombCount).SelectedIndex = IntCombCount + 1
        Next IntCombCount

        '条件期間(以降)
        CmbSelFldDateSE1.SelectedIndex = 0
        ' These base indexes are the fallback: the guarded blocks below only overwrite them when
        ' the stored default fits.
        CmbSelFldDateSE2.SelectedIndex = 0
        '条件期間(以降)区分
        CmbSelFldDateSEType1.SelectedIndex = 0
        CmbSelFldDateSEType2.SelectedIndex = 0
        '条件期間
        CmbSelFldDate1.SelectedIndex = 0
        CmbSelFldDate2.SelectedIndex = 0

        ' The stored defaults are read only after this call, so any values it assigns to them take
        ' effect in the blocks below.
        Call S_GetDefaultSelField()

        '条件フィールド
        If CmbSelField1.Items.Count > ObjIntDefaultIndexCmbSelField1 Then
            ' Example: a combo with 3 items and a stored default of 5 fails 3 > 5 and keeps its
            ' earlier selection. This avoids the exception an out-of-range SelectedIndex would
            ' raise.
            CmbSelField1.SelectedIndex = ObjIntDefaultIndexCmbSelField1
        End If
        If CmbSelField2.Items.Count > ObjIntDefaultIndexCmbSelField2 Then
            CmbSelField2.SelectedIndex = ObjIntDefaultIndexCmbSelField2
        End If
        If CmbSelField3.Items.Count > ObjIntDefaultIndexCmbSelField3 Then
            CmbSelField3.SelectedIndex = ObjIntDefaultIndexCmbSelField3
        End If
        If CmbSelField4.Items.Count > ObjIntDefaultIndexCmbSelField4 Then
            CmbSelField4.SelectedIndex = ObjIntDefaultIndexCmbSelField4
        End If

        If CmbKbnTraide.Items.Count > ObjIntDefaultIndexCmbKbnTraide Then
            CmbKbnTraide.SelectedIndex = ObjIntDefaultIndexCmbKbnTraide
        End If
        If CmbKbnCustomer.Items.Count > ObjIntDefaultIndexCmbKbnCustomer Then
            CmbKbnCustomer.SelectedIndex = ObjIntDefaultIndexCmbKbnCustomer
        End If
        If CmbBillKubun.Items.Count > ObjIntDefaultIndexCmbBillKubun Then
            CmbBillKubun.SelectedIndex = ObjIntDefaultIndexCmbBillKubun
        End If

        '条件期間
        If CmbSelFldDate1.Items.Count > ObjIntDefaultIndexCmbSelFldDate1 Then
            CmbSelFldDate1.SelectedIndex = ObjIntDefaultIndexCmbSelFldDate1
        End If
        If CmbSelFldDate2.Items.Count > ObjIntDefaultIndexCmbSelFldDate2 Then
            CmbSelFldDate2.SelectedIndex = ObjIntDefaultIndexCmbSelFldDate2
        End If

        '条件期間(以降)
        If CmbSelFldDateSE1.Items.Count > ObjIntDefaultIndexCmbSelFldDateSE1 Then
            CmbSelFldDateSE1.SelectedIndex = ObjIntDefaultIndexCmbSelFldDateSE1
        End If
        If CmbSelFldDateSE2.Items.Count > ObjIntDefaultIndexCmbSelFldDateSE2 Then
            CmbSelFldDateSE2.SelectedIndex = ObjIntDefaultIndexCmbSelFldDateSE2
        End If
        '条件期間(以降)区分
        If CmbSelFldDateSEType1.Items.Count > ObjIntDefaultIndexCmbSelFldDateSEType1 Then
            CmbSelFldDateSEType1.SelectedIndex = ObjIntDefaultIndexCmbSelFldDateSEType1
        End If
        If CmbSelFldDateSEType2.Items.Count > ObjIntDefaultIndexCmbSelFldDateSEType2 Then
            CmbSelFldDateSEType2.SelectedIndex = ObjIntDefaultIndexCmbSelFldDateSEType2
        End If

        ' Setting one radio button's Checked to True clears the other button in the same
        ' container, so only one assignment is needed.
        If ObjStrDefaultRbtnAndOr = "1" Then
            RbtnAndOr1And.Checked = True
        Else
            RbtnAndOr2Or.Checked = True
        End If


        If ObjStrDefaultJokenRecJobEnd = "1" Then
            ChkJyokenRec.Checked = True
        Else
            ChkJyokenRec.Checked = False
        End If

        ' Condition texts are cleared from index 0, which matches the combo loop above.
        For IntCombCount = 0 To UBound(ObjTxtSel)
            ObjTxtSel(IntCombCount).Text = ""
        Next IntCombCount

        ' This loop starts at 1, so ObjChkEtcFlg(0) keeps whatever state it had.
        For IntCombCount = 1 To UBound(ObjChkEtcFlg)
            ObjChkEtcFlg(IntCombCount).Checked = False
        Next IntCombCount

        ' The date range boxes are blanked, while their selector combos keep the defaults applied
        ' above.
        txtDateSta1.Text = ""
        txtDateEnd1.Text = ""
        txtDateSta2.Text = ""
        txtDateEnd2.Text = ""
        txtDateSEsta1.Text = ""
        txtDateSEend1.Text = ""
        txtDateSEsta2.Text = ""
        txtDateSEend2.Text = ""

    End Sub

    ''' --------------------------------------------------------------------------------------
    ''' <summary>
    ''' 入力項目の検証
    ''' </summary>
    ''' --------------------------------------------------------------------------------------
    Private Function P_DataCheck() As Boolean

        Dim BlnRet As Boolean = False           'チェック結果
        Dim StrMsgText As String                'メッセージ

        '==================================================
        '抽出条件の設定チェック
        '==================================================
        Dim CmbObjSel() As ComboBox             '条件フィールドコントロール配列
        Dim TxtObjSel() As TextBox              '抽出条件コントロール配列
        Dim StrCmbSelField As String
        Dim IntCount As Integer
        Dim ShtIndex As Short

        ReDim CmbObjSel(3)
        CmbObjSel(0) = CmbSelField1
        CmbObjSel(1) = CmbSelField2
        CmbObjSel(2) = CmbSelField3
        CmbObjSel(3) = CmbSelField4

        ReDim TxtObjSel(3)
        TxtObjSel(0) = txtSelString1
        TxtObjSel(1) = txtSelString2
        TxtObjSel(2) = txtSelString3
        TxtObjSel(3) = txtSelString4

        IntCount = 0

        ' Counts the rows whose field combo is past index 0 and which really carry a condition.
        For ShtIndex = 0 To UBound(ObjCmbSel)
            If ObjCmbSel(ShtIndex).SelectedIndex <> 0 Then

                ' The field key is taken from the combo's display text rather than from an item
                ' value.
                StrCmbSelField = ObjCmbSel(ShtIndex).Text
                ' Appending a space before Trim turns Nothing or blank text into "", so the Left
                ' call below always gets a string.
                StrCmbSelField = Trim(MjComStringProc.P_GetStringRight(StrCmbSelField, 100) & Space(1))
                ' The last character of the trimmed text is dropped. The result is then compared
                ' with the flag-style names below.
                StrCmbSelField = MjComStringProc.P_GetStringLeft(StrCmbSelField, Len(StrCmbSelField) - 1)

                ' The same append-and-trim turns a Nothing or whitespace-only entry into "", so it
                ' counts as empty.
                If Trim(ObjTxtSel(ShtIndex).Text & Space(1)) <> "" Then
                    IntCount = IntCount + 1
                Else
                    ' These twelve flag-style fields count as a condition even with empty text.
                    ' Example: row 1 is field X with text "abc", and row 2 is "MailPC_ON" with no
                    ' text. That gives IntCount = 2, while a row with another field and blank text
                    ' adds nothing.
                    If StrCmbSelField = "MailPC_ON" Or
                       StrCmbSelField = "MailPC_OFF" Or
                       StrCmbSelField = "MailMobile_ON" Or
                       StrCmbSelField = "MailMobile_OFF" Or
                       StrCmbSelField = "AtenaIppanON" Or
                       StrCmbSelField = "AtenaIppanOFF" Or
                       StrCmbSelField = "AtenaNengaON" Or
                       StrCmbSelField = "AtenaNengaOFF" Or
                       StrCmbSelField = "AtenaShochuON" Or
                       StrCmbSelField = "AtenaShochuOFF" Or
                       StrCmbSelField = "AtenaEventON" Or
                       StrCmbSelField = "AtenaEventOFF" Then
                        IntCount = IntCount + 1
                    End If
                End If
            End If
        Next ShtIndex

        '警告メッセージの設定
        If IntCount = 0 Then
            ' The warning says there are too few extraction conditions and asks whether to start
            ' anyway. It is composed only when no row counted.
            StrMsgText = "抽出条件の設定が少なすぎます。" & vbCrLf & vbCrLf
            StrMsgText = StrMsgText & "抽出条件の設定が少ない場合と結果が表示されるまでに" & "時間が必要な場合があります。" & vbCrLf & vbCrLf
            StrMsgText = StrMsgText & "現在の抽出条件で抽出を開始してよろしいですか？"
        End If

        ' The function returns True in every path, whatever IntCount is.
        BlnRet = True
        Return BlnRet

    End Function


End Class
