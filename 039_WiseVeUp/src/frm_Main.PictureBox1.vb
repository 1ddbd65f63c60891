'------------------------------------------------------------------------------
' 元のファイルには無い部分。共通モジュール MjComPrinter が frm_Main.PictureBox1 を名指しする
' （他のプログラムの起動フォーム frm_Main には有る）。WiseVeUp の起動フォームは frmMain で、印刷しないので、
' 表示しない描画用の枠だけをこの名前で置く。
'------------------------------------------------------------------------------
Friend Module frm_Main

    Friend PictureBox1 As New System.Windows.Forms.PictureBox

End Module
