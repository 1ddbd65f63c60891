''' <summary>
''' Remembers a form's size in an ini file and places a form on the primary screen.
''' P_PutFormSizeData stores height and width under the entries "H" and "W" of the given key, and
''' P_GetBeforeFormSizeData reads those same entries back through P_IniRead. A stored size is kept
''' within the caller's minimum and the screen size. S_MoveFormCenter positions the form only from
''' the form's current size, so a restored size should be applied before it is called.
''' </summary>
Module ComMjForm

#Region "Window Form管理"

    '********************************************************
    ' 機能: Formの前回サイズをIniファイルから取得する
    ' 返却:found(Boolean)
    '*******************************************************
    Public Function P_GetBeforeFormSizeData(ByVal InStrIniFIleName As String, _
                                            ByVal InStrKey1 As String, _
                                            ByVal InIntMinHeight As Integer, _
                                            ByVal InIntMinWIdth As Integer, _
                                            ByRef OutIntHeight As Integer, _
                                            ByRef OutIntWidth As Integer) As Boolean

        ' The result stays True unless the size reaches the screen edge.
        P_GetBeforeFormSizeData = True

        Dim IntWorkHeight As Integer = InIntMinHeight
        Dim IntWorkWIdth As Integer = InIntMinWIdth

        '前回のFormサイズを取得
        Dim StrBeforeSize As String = P_IniRead(InStrIniFIleName, _
                                                InStrKey1, _
                                                "H", _
                                                "X")
        ' Appending a space and trimming turns a Nothing result into an empty string, which fails
        ' IsNumeric, so the minimum is kept.
        If IsNumeric(Trim(StrBeforeSize & Space(1))) Then
            ' The minimum acts as a floor: with a minimum of 400, a stored 300 gives 400 and a
            ' stored 650 gives 650.
            If IntWorkHeight < CInt(Trim(StrBeforeSize & "")) Then
                IntWorkHeight = CInt(Trim(StrBeforeSize & ""))
            End If
        End If

        StrBeforeSize = P_IniRead(InStrIniFIleName, _
                                  InStrKey1, _
                                  "W", _
                                  "X")
        If IsNumeric(Trim(StrBeforeSize & Space(1))) Then
            If IntWorkWIdth < CInt(Trim(StrBeforeSize & "")) Then
                IntWorkWIdth = CInt(Trim(StrBeforeSize & ""))
            End If
        End If

        '現在のモニタのサイズを取得
        Dim IntScreenHeight As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        Dim IntScreenWidth As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

        ' Clamps to the primary screen: a height of 1200 on a 1080-pixel screen becomes 1080.
        If IntScreenHeight < IntWorkHeight Then
            IntWorkHeight = IntScreenHeight
        End If
        If IntScreenWidth < IntWorkWIdth Then
            IntWorkWIdth = IntScreenWidth
        End If

        '前回のFormサイズとモニタのサイズが同じ
        If IntScreenHeight = IntWorkHeight _
           Or IntScreenWidth = IntWorkWIdth Then
            ' The result is False when either side equals the screen size, whether it was clamped
            ' or stored that way. The out values are still set.
            P_GetBeforeFormSizeData = False
        End If

        OutIntHeight = IntWorkHeight
        OutIntWidth = IntWorkWIdth

    End Function

    '********************************************************
    '機能:iniファイルにFormサイズを書き込む
    '返却:Boolean
    '    :True = OK, False = NG
    '引数:なし
    '********************************************************
    Public Function P_PutFormSizeData(ByVal InStrIniFIleName As String, _
                                      ByVal InStrKey1 As String, _
                                      ByVal InIntHeight As Integer, _
                                      ByVal InIntWIdth As Integer) As Boolean

        ' The result stays False unless both writes finish. Any exception is caught here, so the
        ' caller sees only False.
        P_PutFormSizeData = False
        Try
            P_IniWrite(InStrIniFIleName, _
                       InStrKey1, _
                       "H", _
                       CStr(InIntHeight))
            P_IniWrite(InStrIniFIleName, _
                       InStrKey1, _
                       "W", _
                       CStr(InIntWIdth))
            P_PutFormSizeData = True

        Catch oExcept As Exception

        End Try

    End Function

    '********************************************************
    ' 機能: Form表示位置を中央に
    ' 引数: InForm 対象フォーム
    ' 戻値: なし
    ' 備考: なし
    '*******************************************************
    Public Sub S_MoveFormCenter(ByVal InForm As System.Windows.Forms.Form)

        Dim dblJ As Integer     'Temp変数 上
        Dim dblK As Integer     'Temp変数 左
        Dim j As Integer        '表示位置 上
        Dim k As Integer        '表示位置 左

        ' A negative difference means the form is larger than the screen, and that edge is pinned
        ' to 0.
        dblJ = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - InForm.Height
        dblK = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - InForm.Width

        If dblJ < 0 Then
            j = 0
        Else
            ' Int rounds the halved gap down: a screen of 1080 and a form of 599 give 481, then
            ' 240.5, then 240.
            j = CInt(Int(dblJ / 2))
        End If

        If dblK < 0 Then
            k = 0
        Else
            k = CInt(Int(dblK / 2))
        End If

        ' If setting Location throws, the exception is caught and the form stays where it was.
        Try
            'Formの位置を変更
            InForm.Location = New System.Drawing.Point(k, j)
        Catch ex As Exception

        End Try

    End Sub

#End Region

End Module
