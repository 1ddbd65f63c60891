Option Strict Off
Option Explicit On

''' <summary>
''' 販売データ一覧(出力 4 の帳票)：ComRptDtOrderLineCForm で表示する。
''' ComRptDtOrderLineB と同じ一時テーブル TmpRptDtOrderLine (P_MakeTmpDtOrderLineC で作成) を
''' 同じレイアウトで出力する(ComRptDtOrderLineB のプレビュー制御は ComRptDtOrderLineCForm を対象にしている)。
''' </summary>
Public Class ComRptDtOrderLineC
    Inherits ComRptDtOrderLineB

    Public Sub New()
        MyBase.New()
    End Sub

End Class
