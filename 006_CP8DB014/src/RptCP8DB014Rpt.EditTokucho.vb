Option Strict Off
Option Explicit On
'----------------------------------------------------------------------
' RptCP8DB014Rpt（古物台帳）の欠けていた部分（どこにも宣言・定義がなかったもの）
'   lngFetchCnt : FetchData が数える取得行数（余白行を含む）
'   intStep     : Detail_Format が数える行番号（1～CnIntMaxLine、奇数行白・偶数行灰色）
'   P_EditTokucho : 特徴欄（BoushtNotes1～12）を指定バイト数で折り返して txtBoushtNotes1 に入れ、行数を返す
'                   （P_EditHinmoku と同じ形）
'----------------------------------------------------------------------
Partial Public Class RptCP8DB014Rpt

    Dim lngFetchCnt As Long             '取得行数
    Dim intStep As Integer              '明細の行番号

    Private Function P_EditTokucho(ByVal InIntLengthBytes As Integer) As Integer
        Dim Str As String = ""
        Dim wkstring As String = ""
        ' Joins the twelve source boxes in order, skipping any that are blank after trimming, with
        ' one space between kept values; for example "A", "", " B " becomes "A B".
        For Each ObjText As DataDynamics.ActiveReports.TextBox In New DataDynamics.ActiveReports.TextBox() { _
            txtBoushtNotes1S, txtBoushtNotes2S, txtBoushtNotes3S, txtBoushtNotes4S, txtBoushtNotes5S, txtBoushtNotes6S, _
            txtBoushtNotes7S, txtBoushtNotes8S, txtBoushtNotes9S, txtBoushtNotes10S, txtBoushtNotes11S, txtBoushtNotes12S}
            If Trim(ObjText.Value & "") <> "" Then
                If wkstring <> "" Then
                    wkstring = wkstring & Space(1)
                End If
                wkstring = wkstring & Trim(ObjText.Value & "")
            End If
        Next
        ' When every box is blank, the wrapping is skipped and txtBoushtNotes1 is set to empty
        ' text.
        If wkstring <> "" Then
            Str = P_InsertCrLf(wkstring, InIntLengthBytes)
        End If
        txtBoushtNotes1.Text = Str
        ' The line count is the number of vbCrLf breaks in the wrapped text plus one, so text with
        ' two breaks reports three lines.
        P_EditTokucho = P_CountString(Str, vbCrLf) + 1
    End Function

End Class
