Option Strict Off
Option Explicit On

' fAccessories（付属品）: Load（P_FormSet）がどこにもなく、明細の配列が埋まらない。
' ここで各行のコントロールを配列に入れ、作業領域（MjVariable の 1 番）の値を画面に出す。
Partial Friend Class fAccessories

    ''' <summary>
    ''' Searches the whole control tree by name. Taking item 0 throws if nothing matches, so every
    ''' name built below must exist on the form.
    ''' </summary>
    Private Function P_Ctl(ByVal InStrName As String) As Control
        Return Me.Controls.Find(InStrName, True)(0)
    End Function

    Private Sub fAccessories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim IntCnt As Integer
        Dim StrNo As String

        Me.KeyPreview = True

        '明細行の配列
        For IntCnt = 0 To ObjCnMaxTbl
            ' Rows use two-digit numbers, so row 3 gives "lbl_03" and "txtFuzokuhinCD_03", the
            ' same suffix the Leave handler reads back as the row index.
            StrNo = Format(IntCnt, "00")
            ObjLbl(IntCnt) = CType(P_Ctl("lbl_" & StrNo), Label)
            ObjtxtMeisaiCD(IntCnt) = CType(P_Ctl("txtFuzokuhinCD_" & StrNo), TextBox)
            ObjtxtMeisaiNm(IntCnt) = CType(P_Ctl("txtFuzokuhinNm_" & StrNo), TextBox)
            ObjtxtMeisaiPrice(IntCnt) = CType(P_Ctl("txtFuzokuhinUnitPrice_" & StrNo), TextBox)
            ObjtxtMeisaiSu(IntCnt) = CType(P_Ctl("txtFuzokuhinSU_" & StrNo), TextBox)
            ObjlblMeisaiTotal(IntCnt) = CType(P_Ctl("lblFuzokuhinMeiKin_" & StrNo), Label)
            ObjCmdBtnSel(IntCnt) = CType(P_Ctl("CmdBtnSel" & StrNo), Button)
            ' Delete buttons are numbered from 1 and not padded, so row 0 maps to "CmdBtnDel1" and
            ' row 17 to "CmdBtnDel18".
            ObjCmdBtnDel(IntCnt) = CType(P_Ctl("CmdBtnDel" & (IntCnt + 1)), Button)
        Next IntCnt
        For IntCnt = 0 To 8
            ' Cost boxes are numbered 1 to 9, so index 0 maps to "txtFusokuGenkaUnit1".
            ObjTxtBoxFusokuGenkaUnit(IntCnt) = CType(P_Ctl("txtFusokuGenkaUnit" & (IntCnt + 1)), TextBox)
            ObjTxtBoxFusokuGenkaUnitT(IntCnt) = CType(P_Ctl("txtFusokuGenkaUnitT" & (IntCnt + 1)), TextBox)
        Next IntCnt

        '作業領域 → 画面
        For IntCnt = 0 To ObjCnMaxTbl
            ObjtxtMeisaiCD(IntCnt).Text = CStr(PubStrFusokuhinCD(1, IntCnt))
            ' Seeding the previous code with the shown code makes the Leave handler skip the
            ' lookup until the user types a different code.
            ObjStrOldMeisaiCD(IntCnt) = ObjtxtMeisaiCD(IntCnt).Text
            ObjtxtMeisaiNm(IntCnt).Text = PubStrFusokuhinNm(1, IntCnt) & ""
            ObjtxtMeisaiPrice(IntCnt).Text = MjComStringProc.P_NumFormatVB(PubStrFusokuhinUnitPrice(1, IntCnt), "#,##0")
            ObjtxtMeisaiSu(IntCnt).Text = CStr(PubStrFusokuhinSU(1, IntCnt))
            ObjlblMeisaiTotal(IntCnt).Text = MjComStringProc.P_NumFormatVB(PubStrFusokuhinMeisaiKin(1, IntCnt), "#,##0")
        Next IntCnt
        For IntCnt = 0 To 8
            ' Blank or non-numeric stored costs are shown as "0", so P_CheckChenge and P_Update
            ' can read every cost box as a number.
            ObjTxtBoxFusokuGenkaUnit(IntCnt).Text = P_ZeroIfBlank(PubStrFusokuGenkaUnit(1, IntCnt))
            ObjTxtBoxFusokuGenkaUnitT(IntCnt).Text = P_ZeroIfBlank(PubStrFusokuGenkaUnitT(1, IntCnt))
            ObjStrFusokuGenkaKei(IntCnt) = P_ZeroIfBlank(PubStrFusokuGenkaKei(1, IntCnt))
            ObjStrFusokuGenkaKeiT(IntCnt) = P_ZeroIfBlank(PubStrFusokuGenkaKeiT(1, IntCnt))
        Next IntCnt
        txt付属品特別仕様率.Text = MjComStringProc.P_NumFormatVB(PubDblFuzokuhinTaxRitsu(1), "#,##0.0")
        txt特別仕様率.Text = MjComStringProc.P_NumFormatVB(PubDblTokubetsuTaxRitsu(1), "#,##0.0")

        ' Totals are filled before the controls are locked or unlocked, so every total label holds
        ' a number that P_CheckChenge can compare.
        Call S_ReCalc()

        '新規・変更のときだけ入力でき、閉じるときに保存する
        If PubIntJobMode = 2 Or PubIntJobMode = 3 Then
            Call S_SetEnabled(True)
            ObjBlnCheck = True
        Else
            ' Any other job mode locks every editable control and hides Cancel.
            Call S_SetEnabled(False)
            ObjBlnCheck = False
        End If
    End Sub

    ''' <summary>
    ''' A numeric value is returned trimmed, and anything else gives "0". Appending "" turns Nothing
    ''' into an empty string, which also yields "0".
    ''' </summary>
    Private Function P_ZeroIfBlank(ByVal InStr As String) As String
        If IsNumeric(Trim(InStr & "")) Then Return Trim(InStr)
        Return "0"
    End Function

End Class
