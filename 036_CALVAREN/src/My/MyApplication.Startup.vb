Option Strict Off
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        '' 起動時: 作業フォルダを EXE のフォルダにする。
        '' 請求書印刷の HAN00040.exe は名前だけで起動される (frm_Main.CmdF10KeyRun S_CmdF10KeyRun, frm_RePrint S_Selected) ため、
        '' Windows でメニューのショートカットから起動されたとき (作業フォルダ = プログラムのフォルダ) と同じく
        '' ここでも見つかるようにする (./start.sh やテストは別のフォルダから起動する)。
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            System.IO.Directory.SetCurrentDirectory(My.Application.Info.DirectoryPath)
        End Sub

    End Class

End Namespace
