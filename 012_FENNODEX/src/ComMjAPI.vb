Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Text

''' <summary>
''' ComMjAPI: the Windows API helpers the shared modules call (written here; it stood nowhere).
''' P_IniRead / P_IniWrite read and write Windows-style .ini files (GetPrivateProfileString /
''' WritePrivateProfileString behaviour: [section], key=value, case-insensitive names, the default when the
''' file, section or key is missing). P_GetMachine returns this machine's name.
''' </summary>
Module ComMjAPI

    '********************************************************
    ' 機能: iniファイルの文字コード（Windows と同じ Shift_JIS、無ければ UTF-8）
    '********************************************************
    Private Function P_IniEncoding() As Encoding
        ' Code page 932 is tried first; if the runtime cannot supply it, GetEncoding throws and
        ' UTF-8 without a byte-order mark is used instead. The same encoding serves both reading
        ' and writing, so a file is rewritten in the encoding it was read with.
        Try
            Return Encoding.GetEncoding(932)
        Catch ex As Exception
            Return New UTF8Encoding(False)
        End Try
    End Function

    '********************************************************
    ' 機能: パスの区切り（\）をこの機械の区切りにする
    '********************************************************
    Private Function P_IniPath(ByVal InStrFileName As String) As String
        ' Backslashes are swapped for the platform separator only where that separator differs, so
        ' a path like "dir\file.ini" passes through unchanged on Windows.
        If Path.DirectorySeparatorChar <> "\"c Then
            Return InStrFileName.Replace("\"c, Path.DirectorySeparatorChar)
        End If
        Return InStrFileName
    End Function

    '********************************************************
    ' 機能: iniファイルから値を読む
    ' 返却: 値（ファイル・セクション・キーが無い時は InStrDefault）
    ' 引数: InStrFileName = iniファイル, InStrSection = セクション, InStrKey = キー, InStrDefault = 既定値
    '********************************************************
    Public Function P_IniRead(ByVal InStrFileName As String, _
                              ByVal InStrSection As String, _
                              ByVal InStrKey As String, _
                              ByVal InStrDefault As String) As String

        ' The result is preset to the default, with Nothing turned into "", so a missing file, a
        ' missing section or key, and any caught exception all return it.
        P_IniRead = InStrDefault & ""
        Try
            Dim StrFile As String = P_IniPath(InStrFileName & "")
            If Not File.Exists(StrFile) Then Exit Function

            ' Section and key names are trimmed here and compared ordinally without case, so "
            ' Setup " matches a header written "[SETUP]".
            Dim StrSection As String = Trim(InStrSection & "")
            Dim StrKey As String = Trim(InStrKey & "")
            Dim BlnInSection As Boolean = False
            For Each StrLine As String In File.ReadAllLines(StrFile, P_IniEncoding())
                Dim StrWork As String = Trim(StrLine)
                ' A header line switches BlnInSection on or off. A line that starts with "[" but
                ' has no "]" after it leaves the current state as it was.
                If StrWork.StartsWith("[") Then
                    Dim IntEnd As Integer = StrWork.IndexOf("]"c)
                    If IntEnd > 0 Then
                        BlnInSection = String.Equals(Trim(StrWork.Substring(1, IntEnd - 1)), StrSection, StringComparison.OrdinalIgnoreCase)
                    End If
                ElseIf BlnInSection AndAlso Not StrWork.StartsWith(";") Then
                    ' Lines starting with ";" are skipped, and "=" must sit at index 1 or later,
                    ' so a line such as "=x" never matches a key.
                    Dim IntEq As Integer = StrWork.IndexOf("="c)
                    If IntEq > 0 AndAlso String.Equals(Trim(StrWork.Substring(0, IntEq)), StrKey, StringComparison.OrdinalIgnoreCase) Then
                        Dim StrValue As String = Trim(StrWork.Substring(IntEq + 1))
                        ' GetPrivateProfileString と同じく、両端の引用符を外す
                        If StrValue.Length >= 2 AndAlso _
                           ((StrValue.StartsWith("""") AndAlso StrValue.EndsWith("""")) OrElse _
                            (StrValue.StartsWith("'") AndAlso StrValue.EndsWith("'"))) Then
                            ' For example, a stored value "abc" in double quotes, or 'abc' in
                            ' single quotes, is returned as abc. A lone quote character is shorter
                            ' than 2 and stays as it is.
                            StrValue = StrValue.Substring(1, StrValue.Length - 2)
                        End If
                        ' The first matching key in file order wins. A later duplicate of the key,
                        ' even under a repeated header of the same section, is never reached.
                        Return StrValue
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

    End Function

    '********************************************************
    ' 機能: iniファイルに値を書く（ファイル・セクションが無ければ作る）
    ' 返却: True = OK, False = NG
    ' 引数: InStrFileName = iniファイル, InStrSection = セクション, InStrKey = キー, InStrValue = 値
    '********************************************************
    Public Function P_IniWrite(ByVal InStrFileName As String, _
                               ByVal InStrSection As String, _
                               ByVal InStrKey As String, _
                               ByVal InStrValue As String) As Boolean

        P_IniWrite = False
        Try
            Dim StrFile As String = P_IniPath(InStrFileName & "")
            Dim StrSection As String = Trim(InStrSection & "")
            Dim StrKey As String = Trim(InStrKey & "")
            Dim LstLines As New List(Of String)
            If File.Exists(StrFile) Then
                LstLines.AddRange(File.ReadAllLines(StrFile, P_IniEncoding()))
            End If

            Dim IntSectionLine As Integer = -1      ' セクション見出しの行
            Dim IntLastLine As Integer = -1         ' セクション内の最後の空行でない行
            Dim IntKeyLine As Integer = -1          ' キーの行
            Dim BlnInSection As Boolean = False
            ' The scan ends at the first header that follows the target section, or at the first
            ' matching key, so only the first block of that section is searched.
            For IntI As Integer = 0 To LstLines.Count - 1
                Dim StrWork As String = Trim(LstLines(IntI))
                If StrWork.StartsWith("[") AndAlso StrWork.IndexOf("]"c) > 0 Then
                    If BlnInSection Then Exit For
                    BlnInSection = String.Equals(Trim(StrWork.Substring(1, StrWork.IndexOf("]"c) - 1)), StrSection, StringComparison.OrdinalIgnoreCase)
                    If BlnInSection Then
                        IntSectionLine = IntI
                        IntLastLine = IntI
                    End If
                ElseIf BlnInSection Then
                    ' IntLastLine follows the last non-blank line, so a new key goes right after
                    ' the section's last entry and before any blank lines. For example, with the
                    ' header at 0, entries at 1 and 2, and a blank line at 3, the insert lands at
                    ' 3.
                    If StrWork <> "" Then IntLastLine = IntI
                    Dim IntEq As Integer = StrWork.IndexOf("="c)
                    If IntEq > 0 AndAlso Not StrWork.StartsWith(";") AndAlso _
                       String.Equals(Trim(StrWork.Substring(0, IntEq)), StrKey, StringComparison.OrdinalIgnoreCase) Then
                        IntKeyLine = IntI
                        Exit For
                    End If
                End If
            Next

            ' The value is written untrimmed and without quotes, so surrounding quotes are added
            ' only if the caller includes them.
            Dim StrNewLine As String = StrKey & "=" & (InStrValue & "")
            If IntKeyLine >= 0 Then
                LstLines(IntKeyLine) = StrNewLine
            ElseIf IntSectionLine >= 0 Then
                LstLines.Insert(IntLastLine + 1, StrNewLine)
            Else
                ' A missing section is appended at the end of the file together with its key. A
                ' file that did not exist is created this way.
                LstLines.Add("[" & StrSection & "]")
                LstLines.Add(StrNewLine)
            End If

            ' The whole file is rewritten with CRLF line endings and a trailing CRLF. Any read or
            ' write failure lands in the Catch and returns False.
            File.WriteAllText(StrFile, String.Join(vbCrLf, LstLines.ToArray()) & vbCrLf, P_IniEncoding())
            P_IniWrite = True

        Catch ex As Exception
            P_IniWrite = False
        End Try

    End Function

    '********************************************************
    ' 機能: コンピュータ名を取得する
    ' 返却: コンピュータ名
    '********************************************************
    Public Function P_GetMachine() As String
        ' If the machine name cannot be read, "" is returned instead of an exception.
        Try
            Return Environment.MachineName
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module
