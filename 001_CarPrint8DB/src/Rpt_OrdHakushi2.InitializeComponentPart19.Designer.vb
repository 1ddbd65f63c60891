Option Strict Off
Option Explicit On

' Rpt_OrdHakushi2: InitializeComponentPart19 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_OrdHakushi1（なければ Rpt_EstHakushi1） で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
Partial Public Class Rpt_OrdHakushi2

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart19()
        S_Place(Me.Label111, "Label111", 4.21!, 6.29!, 0.24!, 0.18!)
        S_Place(Me.Label128, "Label128", 0!, 8.905!, 0.15!, 0.225!)
        S_Place(Me.Label107, "Label107", 0!, 9.58!, 1.5!, 0.22!)
        S_Place(Me.lblShitadori1, "lblShitadori1", 0!, 7.94!, 0.15!, 0.185!)
        S_Place(Me.Label93, "Label93", 2.6!, 8.12!, 0.9!, 0.18!)
        '下の備考：枠（Shape2）の中
        S_Place(Me.lblBottomBiko1, "lblBottomBiko1", 0.188!, 10.5!, 7!, 0.25!)
        S_Place(Me.Label152, "Label152", 5.65!, 5.75!, 0.31!, 0.18!)
        S_Place(Me.Label156, "Label156", 5.65!, 6.29!, 0.31!, 0.18!)
        S_Place(Me.Label88, "Label88", 3.85!, 3.62!, 2.36!, 0.2!)
        '売主の郵便番号：売主住所（lblUserAdress1）の左
        S_Place(Me.lblUserPostNo, "lblUserPostNo", 0.15!, 0.66!, 0.5!, 0.23!)
        '注文日・納車希望日：売主欄の最下行（Line16–18 で区切られた 見出し｜値｜見出し｜値）
        S_Place(Me.Label3, "Label3", 0!, 1.05!, 0.45!, 0.16!)
        S_Place(Me.lblOrderDay, "lblOrderDay", 0.45!, 1.05!, 1.3!, 0.16!)
        S_Place(Me.Label2, "Label2", 0!, 0!, 0!, 0!)
        S_Place(Me.Label75, "Label75", 1.5!, 2.95!, 0.15!, 0.15!)
        S_Place(Me.Label122, "Label122", 1.5!, 2.8!, 0.15!, 0.15!)
        S_Place(Me.lblPageInfo, "lblPageInfo", 6.2!, 0.12!, 1.2!, 0.15!)
        S_Place(Me.Label201, "Label201", 0.4!, 10.09!, 0.3!, 0.26!)
        S_Place(Me.Line202, "Line202", 0!, 10.09!, 7.4!, 0!)
        S_Place(Me.Line205, "Line205", 0.4!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line208, "Line208", 2!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line211, "Line211", 7.4!, 10.09!, 0!, 0.26!)
        S_Place(Me.Line4, "Line4", 0!, 1.21!, 7.4!, 0!)
        '税区の行の縦線
        S_Place(Me.Line183, "Line183", 3.55!, 9.85!, 0!, 0.15!)
        S_Place(Me.Line192, "Line192", 5.55!, 9.85!, 0!, 0.15!)
        S_Place(Me.Line75, "Line75", 3.55!, 9.83!, 0!, 0!)
        S_Place(Me.Line180, "Line180", 5.35!, 8.13!, 2.05!, 0!)
        S_Place(Me.Line121, "Line121", 5.35!, 7.77!, 0!, 0.72!)
        S_Place(Me.Line54, "Line54", 3.7!, 2.12!, 3.7!, 0!)
    End Sub

End Class
