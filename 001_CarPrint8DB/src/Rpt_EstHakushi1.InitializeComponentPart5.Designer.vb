Option Strict Off
Option Explicit On

' Rpt_EstHakushi1: InitializeComponentPart5 は呼ばれているがどこにもない。ここでその項目の名前・位置・大きさを決める（値は各 Format 処理が入れる）。
' 元の位置は分からないので、同じ様式の Rpt_OrdHakushi1 で同じ名前の項目が置かれた位置に、行の高さの違いを合わせて置く。
' それで決まらない項目は見出しの隣か空いた所に置き（注記あり）、置き場所の分からない線は長さ 0、役目の分からない空の見出しは大きさ 0 にする。
Partial Public Class Rpt_EstHakushi1

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        S_Place(Me.lblTenkenBo, "lblTenkenBo", 4.9!, 1.95!, 0.45!, 0.15!)
        S_Place(Me.lblShiyou, "lblShiyou", 5.85!, 1.95!, 0.6!, 0.15!)
        S_Place(Me.lblTaxInfo, "lblTaxInfo", 0.2!, 2.1!, 4!, 0.15!)
        S_Place(Me.Label37, "Label37", 3.85!, 2.25!, 2.36!, 0.15!)
        S_Place(Me.lblFuzokuNm1, "lblFuzokuNm1", 3.9!, 2.4!, 2.31!, 0.15!)
        S_Place(Me.lblShitadoriCarName, "lblShitadoriCarName", 4.21!, 5.55!, 3.19!, 0.15!)
        S_Place(Me.Label35, "Label35", 0.35!, 2.25!, 1.15!, 0.15!)
        S_Place(Me.Label36, "Label36", 0.35!, 2.4!, 1.15!, 0.15!)
        S_Place(Me.Label40, "Label40", 0!, 2.513!, 0.15!, 0.263!)
        S_Place(Me.Label43, "Label43", 0!, 3.3!, 0.15!, 1.3!)
        S_Place(Me.Label44, "Label44", 0.15!, 2.25!, 0.15!, 0.225!)
        S_Place(Me.Label45, "Label45", 0.15!, 2.515!, 0.15!, 0.185!)
        S_Place(Me.Label46, "Label46", 0.3!, 2.55!, 0.7!, 0.15!)
        S_Place(Me.Label47, "Label47", 0.15!, 2.7!, 0.85!, 0.15!)
        S_Place(Me.Label48, "Label48", 0.15!, 2.85!, 0.85!, 0.15!)
        S_Place(Me.Label49, "Label49", 1.3!, 2.55!, 0.2!, 0.15!)
        S_Place(Me.Label50, "Label50", 1.3!, 2.7!, 0.2!, 0.15!)
        S_Place(Me.lblKazeitaishoRitsu, "lblKazeitaishoRitsu", 1!, 2.55!, 0.3!, 0.15!)
        S_Place(Me.lblFuzokuhinRitsu, "lblFuzokuhinRitsu", 1!, 2.7!, 0.3!, 0.15!)
        S_Place(Me.lblTokubetsuShiyouRitsu, "lblTokubetsuShiyouRitsu", 1!, 2.85!, 0.3!, 0.15!)
        S_Place(Me.lblHontaiYobi, "lblHontaiYobi", 0.2!, 3!, 1.3!, 0.15!)
        S_Place(Me.Label52, "Label52", 0.15!, 3.15!, 1.35!, 0.15!)
        'お客様欄の枠（Rpt_OrdHakushi1 で同じ名前の線が引く 売主・購入者欄の枠にならう）
        S_Place(Me.Line1, "Line1", 0!, 0.27!, 4.25!, 0!)
        S_Place(Me.Line2, "Line2", 0.15!, 0.58!, 4.1!, 0!)
        S_Place(Me.Line3, "Line3", 0!, 1.2!, 4.25!, 0!)
        S_Place(Me.Line4, "Line4", 0!, 1.37!, 4.25!, 0!)
        '置き場所の分からない線：長さ 0（既にある線の上の点）
        S_Place(Me.Line5, "Line5", 3.85!, 6.9!, 0!, 0!)
        S_Place(Me.Line6, "Line6", 0!, 0.27!, 0!, 1.1!)
        S_Place(Me.Line7, "Line7", 0.15!, 0.27!, 0!, 0.93!)
        S_Place(Me.Line8, "Line8", 0.45!, 0.27!, 0!, 1.1!)
        S_Place(Me.Line9, "Line9", 4.25!, 0.27!, 0!, 1.1!)
        S_Place(Me.Line10, "Line10", 3.85!, 6.9!, 0!, 0!)
        S_Place(Me.Line11, "Line11", 0.15!, 1.03!, 4.1!, 0!)
        S_Place(Me.Line12, "Line12", 3.85!, 6.9!, 0!, 0!)
        S_Place(Me.Line13, "Line13", 7.4!, 1.5!, 0!, 0.6!)
        S_Place(Me.Line14, "Line14", 0!, 1.45!, 0!, 0.65!)
        S_Place(Me.Line15, "Line15", 0!, 1.45!, 7.4!, 0!)
        S_Place(Me.Line16, "Line16", 2.15!, 1.03!, 0!, 0.34!)
        S_Place(Me.Line17, "Line17", 2.45!, 1.03!, 0!, 0.34!)
    End Sub

    ''' <summary>項目に名前・位置・大きさ（インチ）を付ける。線は (Left, Top) から幅・高さだけ伸びる</summary>
    Private Shared Sub S_Place(ByVal c As DataDynamics.ActiveReports.ARControl, ByVal name As String, ByVal l As Single, ByVal t As Single, ByVal w As Single, ByVal h As Single)
        c.Name = name : c.Left = l : c.Top = t : c.Width = w : c.Height = h
    End Sub

End Class
