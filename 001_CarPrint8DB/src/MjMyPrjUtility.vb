Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text

''' <summary>
''' What the main menu's start calls and stood nowhere: the start log P_PutTextDataUtility with its flag
''' Pub_PutTextDataUtility, and the logon user and machine names for PubStrUserId.
''' </summary>
Partial Module MjMyPrj

    'ログ書込みでエラーが出た時 True（メニュー起動時に False に戻す）
    Public Pub_PutTextDataUtility As Boolean

    '************************************************************************************************
    '* プロシージャ名 : P_PutTextDataUtility
    '* 説明 : テキストファイル（ログ）に1行書込む
    '* 引数 : InStrDir       = 書込むフォルダ
    '*        InStrFileName  = ファイル名
    '*        InBlnAppend    = True:追記 False:新しく作り直す
    '*        InBlnMakeDir   = True:フォルダが無ければ作る
    '*        InStrText      = 書込む文字列（先頭に日時を付ける）
    '*        InBlnSeparator = True:書込む前に区切り行を入れる
    '* 返却 : True = OK, False = NG
    '************************************************************************************************
    Public Function P_PutTextDataUtility(ByVal InStrDir As String, _
                                         ByVal InStrFileName As String, _
                                         ByVal InBlnAppend As Boolean, _
                                         ByVal InBlnMakeDir As Boolean, _
                                         ByVal InStrText As String, _
                                         ByVal InBlnSeparator As Boolean) As Boolean
        P_PutTextDataUtility = False
        Try
            Dim StrDir As String = InStrDir & ""
            If Path.DirectorySeparatorChar <> "\"c Then StrDir = StrDir.Replace("\"c, Path.DirectorySeparatorChar)
            If InBlnMakeDir AndAlso Not Directory.Exists(StrDir) Then
                Directory.CreateDirectory(StrDir)
            End If
            Dim StrText As String = ""
            If InBlnSeparator Then
                StrText = New String("-"c, 60) & vbCrLf
            End If
            StrText = StrText & Format(Now, "yyyy/MM/dd HH:mm:ss") & " " & InStrText & vbCrLf
            Dim StrFile As String = Path.Combine(StrDir, InStrFileName)
            If InBlnAppend Then
                File.AppendAllText(StrFile, StrText, Encoding.UTF8)
            Else
                File.WriteAllText(StrFile, StrText, Encoding.UTF8)
            End If
            P_PutTextDataUtility = True
        Catch ex As Exception
            Pub_PutTextDataUtility = True
        End Try
    End Function

    '************************************************************************************************
    '* プロシージャ名 : P_GetUserNameNew
    '* 説明 : ログオンユーザー名を得る
    '************************************************************************************************
    Public Function P_GetUserNameNew() As String
        Return Environment.UserName
    End Function

    '************************************************************************************************
    '* プロシージャ名 : P_GetMachineNew
    '* 説明 : コンピュータ名を得る
    '************************************************************************************************
    Public Function P_GetMachineNew() As String
        Return Environment.MachineName
    End Function

End Module
