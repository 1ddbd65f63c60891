Option Strict Off
Option Explicit On

' Rpt_EstAE02: InitializeComponentPart7 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_EstAO02 で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
Partial Public Class Rpt_EstAE02

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        S_Place(Me.lblTokubetsuNm2, "lblTokubetsuNm2", 4.06!, 4.693!, 2.31!, 0.16!)
        S_Place(Me.lblTokubetsuNm3, "lblTokubetsuNm3", 4.06!, 4.86!, 2.31!, 0.16!)
        S_Place(Me.lblTokubetsuNm4, "lblTokubetsuNm4", 4.06!, 5.026!, 2.31!, 0.16!)
        S_Place(Me.lblTokubetsuNm5, "lblTokubetsuNm5", 4.06!, 5.193!, 2.31!, 0.16!)
        S_Place(Me.lblTokubetsuSu1, "lblTokubetsuSu1", 6.37!, 4.527!, 0.26!, 0.16!)
        S_Place(Me.lblTokubetsuSu2, "lblTokubetsuSu2", 6.37!, 4.693!, 0.26!, 0.16!)
        S_Place(Me.lblTokubetsuSu3, "lblTokubetsuSu3", 6.37!, 4.86!, 0.26!, 0.16!)
        S_Place(Me.lblTokubetsuSu4, "lblTokubetsuSu4", 6.37!, 5.026!, 0.26!, 0.16!)
        S_Place(Me.lblTokubetsuSu5, "lblTokubetsuSu5", 6.37!, 5.193!, 0.26!, 0.16!)
        S_Place(Me.lblTokubetsuKin1, "lblTokubetsuKin1", 6.7!, 4.527!, 0.8!, 0.16!)
        S_Place(Me.lblTokubetsuKin2, "lblTokubetsuKin2", 6.7!, 4.693!, 0.8!, 0.16!)
        S_Place(Me.lblTokubetsuKin3, "lblTokubetsuKin3", 6.7!, 4.86!, 0.8!, 0.16!)
        S_Place(Me.lblTokubetsuKin4, "lblTokubetsuKin4", 6.7!, 5.026!, 0.8!, 0.16!)
        S_Place(Me.lblTokubetsuKin5, "lblTokubetsuKin5", 6.7!, 5.193!, 0.8!, 0.16!)
        S_Place(Me.lblJidoshaShozeiTotal, "lblJidoshaShozeiTotal", 1.5!, 6.183!, 1.1!, 0.16!)
        '評価版の表示：Format が評価版のときに置く位置と同じ
        S_Place(Me.labelHyoukabanInfo, "labelHyoukabanInfo", 2!, 0!, 4!, 10.9!)
        '担当者：自社住所の下
        S_Place(Me.lblBiko2, "lblBiko2", 4.86!, 1.69!, 2.8!, 0.16!)
        '用意する現金：差額（lblSagaku）の右
        S_Place(Me.lblBiko1, "lblBiko1", 3!, 10.03!, 4.05!, 0.2!)
        '下の備考：用紙の下端の空いた所
        S_Place(Me.lblBottomBiko1, "lblBottomBiko1", 0.2!, 10.41!, 7!, 0.25!)
        S_Place(Me.lblBottomBiko2, "lblBottomBiko2", 0.2!, 10.66!, 7!, 0.24!)
        S_Place(Me.lblGenkinInfo, "lblGenkinInfo", 2.7!, 8.34!, 0.9!, 0.16!)
        S_Place(Me.lblHokenKingakuView1, "lblHokenKingakuView1", 5.75!, 8.64!, 0.18!, 0.17!)
        S_Place(Me.lblHokenKingakuView2, "lblHokenKingakuView2", 5.75!, 8.828!, 0.18!, 0.17!)
        S_Place(Me.lblHokenKingakuView3, "lblHokenKingakuView3", 5.75!, 9.014!, 0.18!, 0.17!)
        S_Place(Me.lblHokenKingakuView4, "lblHokenKingakuView4", 5.76!, 9.168!, 0.18!, 0.17!)
        S_Place(Me.lblHokenryoView1, "lblHokenryoView1", 6.67!, 8.668!, 0.18!, 0.17!)
        S_Place(Me.lblHokenryoView3, "lblHokenryoView3", 6.67!, 9!, 0.18!, 0.17!)
        S_Place(Me.lblHokenryoView4, "lblHokenryoView4", 6.67!, 9.17!, 0.18!, 0.17!)
        S_Place(Me.lblHokenryoView2, "lblHokenryoView2", 6.67!, 8.84!, 0.18!, 0.17!)
        S_Place(Me.Label1, "Label1", 6.76!, 7.015!, 0.2!, 0.16!)
        S_Place(Me.lblShitadoriRecycleKin, "lblShitadoriRecycleKin", 6.96!, 7.015!, 0.6!, 0.16!)
        S_Place(Me.Label2, "Label2", 3.8!, 8.498!, 1.313!, 0.168!)
        S_Place(Me.Label4, "Label4", 7.56!, 7.015!, 0.2!, 0.15!)
        S_Place(Me.lblShuText, "lblShuText", 6.52!, 2.532!, 0.6!, 0.16!)
    End Sub

    ''' <summary>項目に名前・位置・大きさ（インチ）を付ける。線は (Left, Top) から幅・高さだけ伸びる</summary>
    Private Shared Sub S_Place(ByVal c As DataDynamics.ActiveReports.ARControl, ByVal name As String, ByVal l As Single, ByVal t As Single, ByVal w As Single, ByVal h As Single)
        c.Name = name : c.Left = l : c.Top = t : c.Width = w : c.Height = h
    End Sub

End Class
