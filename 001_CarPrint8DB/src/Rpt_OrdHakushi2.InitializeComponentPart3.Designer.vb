Option Strict Off
Option Explicit On

' Rpt_OrdHakushi2: InitializeComponentPart3 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_OrdHakushi1（なければ Rpt_EstHakushi1） で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
Partial Public Class Rpt_OrdHakushi2

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '修復歴：車両欄の仕様の右（見出し｜値）
        S_Place(Me.Label206, "Label206", 6.5!, 1.95!, 0.45!, 0.15!)
        '支払条件の縦見出し：頭金の欄の左
        S_Place(Me.Label126, "Label126", 0!, 8.68!, 0.15!, 0.225!)
        S_Place(Me.Label130, "Label130", 0!, 9.355!, 0.15!, 0.225!)
        S_Place(Me.Label87, "Label87", 0!, 0!, 0!, 0!)
        S_Place(Me.lblShitadori3, "lblShitadori3", 0!, 8.3!, 0.15!, 0.18!)
        '用紙の版：右下の空いた所
        S_Place(Me.lblPaperVesion, "lblPaperVesion", 7!, 10.35!, 0.4!, 0.14!)
        S_Place(Me.lblShitadoriTorokuNo, "lblShitadoriTorokuNo", 6.01!, 5.57!, 1.39!, 0.18!)
        S_Place(Me.Label151, "Label151", 5.65!, 5.57!, 0.31!, 0.18!)
        S_Place(Me.Label195, "Label195", 0!, 0!, 0!, 0!)
        '役目の分からない空の見出し：大きさ 0
        S_Place(Me.Label14, "Label14", 0!, 0!, 0!, 0!)
        S_Place(Me.Label155, "Label155", 1.75!, 1.05!, 0.45!, 0.16!)
        S_Place(Me.lblKiboNokiDay, "lblKiboNokiDay", 2.2!, 1.05!, 1.3!, 0.16!)
        '表題：上端の空いた所（左）
        S_Place(Me.lblTitle, "lblTitle", 0!, 0!, 2.35!, 0.26!)
        '評価版の表示：Rpt_EstHakushi1 の Format が置くのと同じ、本文に重ねる位置
        S_Place(Me.labelHyoukabanInfo, "labelHyoukabanInfo", 2!, 0!, 4!, 10.75!)
        S_Place(Me.lblTokubetsu, "lblTokubetsu", 1.65!, 2.95!, 0.9!, 0.15!)
        S_Place(Me.lblHokenryoView4, "lblHokenryoView4", 6.36!, 8.31!, 0.18!, 0.18!)
        '登録名義人の行：税区の行と下の備考の枠の間
        S_Place(Me.Label196, "Label196", 0!, 10.09!, 0.4!, 0.26!)
        S_Place(Me.Label203, "Label203", 3.6!, 10.09!, 0.3!, 0.26!)
        S_Place(Me.Line204, "Line204", 0!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line207, "Line207", 2.3!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line210, "Line210", 3.9!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line212, "Line212", 6.35!, 7.57!, 0!, 0.18!)
        S_Place(Me.Line19, "Line19", 3.55!, 10!, 3.85!, 0!)
        S_Place(Me.Line191, "Line191", 5.95!, 9.85!, 0!, 0.15!)
        S_Place(Me.Line24, "Line24", 0!, 2.1!, 7.4!, 0!)
        S_Place(Me.Line116, "Line116", 3.85!, 8.31!, 3.55!, 0!)
        S_Place(Me.Line113, "Line113", 3.55!, 9.83!, 0!, 0!)
        S_Place(Me.Line37, "Line37", 0!, 2.12!, 2.6!, 0!)
    End Sub

End Class
