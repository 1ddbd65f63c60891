Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' 自動車売買契約書データ一覧（選択）: PrtData.mdb TblDtContractOfCarBought の削除されていない契約を並べ、
' 選んだ契約の IdKey を ComMjVariable.PubStrSelectIndex1 に返す（frm_Main F1 が開く）。
' どこにも無かったフォームを最も素直な形で補ったもの。一覧・選択は ComFrmDtSelectLine（ComFrmDtZaikoCarLine.vb）。
'----------------------------------------------------------------------
Public Class ComFrmDtContractOfCarBoughtLine
    Inherits ComFrmDtSelectLine

    Public Sub New()
        MyBase.New()
        ' Only the caption differs from the shared list form; the grid, buttons and key handling
        ' all come from MyBase.New.
        Me.Text = "自動車売買契約書データ一覧"
    End Sub

    Private Sub ComFrmDtContractOfCarBoughtLine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' IdKey is listed first because the base form returns column 0 of the chosen row; "1"
        ' fills the single ? so rows with DeleteFlg 1 are left out, and the rows appear in
        ' ascending IdKey order.
        Call S_SetList(PubCnDatPrtData, "SELECT IdKey, DateContract, CarName, ShadaiBango, UrinushiName1, CurTotalPrice FROM TblDtContractOfCarBought " & _
            "WHERE DeleteFlg <> ? ORDER BY IdKey", "1")
    End Sub

End Class
