Option Strict Off
Option Explicit On

'******************************************************************************
' 代替：CP8DB011.exe（利用ログ送信プログラム。リポジトリに無い）
'       本物は ComMjMenuCtrl.S_PutLogCP8DB011Control / faMainMenu などから渡されるタブ区切りの
'       1行を遠隔のサーバへ送る。そのサーバは無いので、ここでは渡された1行をこのexeのフォルダの
'       CP8DB011_LOG.TXT（UTF-8）の末尾に1行として書き足すだけ。引数が無ければ何もしない。
'******************************************************************************
Module CP8DB011Main

    Public Const CnStrLogFileName As String = "CP8DB011_LOG.TXT"

    Sub Main()
        Dim StrLine As String

        StrLine = Command()
        '1つの引数で渡された時（Mono の S_OtherExeStartWait は1行を1つの引数として囲んで渡す）はその引数が元の1行
        If Environment.GetCommandLineArgs().Length = 2 Then
            StrLine = Environment.GetCommandLineArgs()(1)
        End If
        If Trim(StrLine & Space(1)) = "" Then Exit Sub

        Try
            IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CnStrLogFileName), _
                                  StrLine & vbCrLf, New Text.UTF8Encoding(False))
        Catch ex As Exception
            '送れなかったログは捨てる（呼び出し側は結果を待たない）
        End Try
    End Sub

End Module
