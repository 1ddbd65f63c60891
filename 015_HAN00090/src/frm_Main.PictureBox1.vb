'------------------------------------------------------------------------------
' frm_Main の追加部分（元のファイルには無い）
' 共通モジュール MjComPrinter.P_GetNeedPrintWidthStart が frm_Main.PictureBox1 を名指しする
' （他のプログラムの frm_Main には有る）。この画面は印刷しないので、表示しない描画用の枠だけ置く。
'------------------------------------------------------------------------------
Partial Class frm_Main

    Friend PictureBox1 As New System.Windows.Forms.PictureBox

End Class
