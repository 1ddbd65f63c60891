Option Strict Off
Option Explicit On

Partial Public Class ComRptDtOrderLineB

    ''' <summary>
    ''' レポートの部品(セクション・コントロール)を作成する
    ''' </summary>
    Public Sub New()
        ' The base report is constructed first, then InitializeComponent builds this report's
        ' sections and controls.
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
