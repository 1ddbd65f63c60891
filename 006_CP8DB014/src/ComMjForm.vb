' Remembers a form's size in an INI section under the keys H and W, and centers forms on the
' primary screen. P_GetBeforeFormSizeData reads the stored size through P_IniRead, keeps the
' larger of each stored value and the given minimum, then limits the result to the screen.
' P_PutFormSizeData writes the size back through P_IniWrite under the same keys, so both calls
' must use the same file and section for a size to carry over. S_MoveFormCenter works on its own
' and sets a form's top-left corner.
Option Strict Off
Option Explicit On

Imports CP8DB014.ComMjAPI

Module ComMjForm

    '******************************************************************************
    '	機能｜初期サイズパラメータの取得
    '	書式｜P_GetBeforeFormSizeData (IniFIleName, Key1, IntMinHeight, IntMinWidth, _
    '	　　｜IntHeight, IntWidth)
    '	説明｜Win.iniから初期フォームのサイズを取得する。
    '	　　｜フォームサイズが画面に対して大きい場合には、画面サイズをフォームサイズとする。
    '	引数｜InStrIniFIleName		| (I)	| Win.iniを含むパスを指定
    '	　　｜InStrKey1			| (I)	| Win.iniのセクション名を指定
    '	　　｜InIntMinHeight	| (I)	| ﾌｫｰﾑの最少の高さ
    '	　　｜InIntMinWidth	| (I)	| ﾌｫｰﾑの最少の幅
    '	　　｜OutIntHeight		| (O)	| ﾌｫｰﾑの高さ
    '	　　｜OutIntWidth		| (O)	| ﾌｫｰﾑの幅
    '	戻値｜True:正常 / False:異常
    '******************************************************************************
    Public Function P_GetBeforeFormSizeData( _
                                    ByVal InStrIniFIleName As String, _
                                    ByVal InStrKey1 As String, _
                                    ByVal InIntMinHeight As Integer, _
                                    ByVal InIntMinWIdth As Integer, _
                                    ByRef OutIntHeight As Integer, _
                                    ByRef OutIntWidth As Integer) _
                                                          As Boolean

        Dim flgRet As Boolean           ' ﾘﾀｰﾝ値
        Dim sKey1 As String             ' ｾｸｼｮﾝ
        Dim sKey2 As String             ' ｷｰ
        Dim sWork As String             ' ﾜｰｸｴﾘｱ
        Dim Height As Integer
        Dim Width As Integer
        Dim scnHeight As Integer
        Dim scnWidth As Integer
        Dim P As System.Drawing.Point

        flgRet = True                       ' 関数戻値:正常
        Width = InIntMinWIdth               ' ﾌｫｰﾑの最少の幅
        Height = InIntMinHeight             ' ﾌｫｰﾑの最少の高さ

        '--------------------------------------------------------------------
        '   ｼｽﾃﾑﾌｧｲﾙ(win.ini)よりフォームサイズパラメータを読み込む
        '--------------------------------------------------------------------

        '|----------------------------------------|
        '|   デフォルト値とiniを比較し大きい方を   |
        '|----------------------------------------|
        sKey2 = "H"
        ' The default "X" is not numeric, so if P_IniRead returns it, the IsNumeric test fails and
        ' the minimum height stays.
        sWork = P_IniRead(InStrIniFIleName, InStrKey1, sKey2, "X")
        ' Appending text before Trim turns a Nothing result into a string. A stored value only
        ' replaces the minimum when it is larger: with a minimum of 400, "300" keeps 400 and "900"
        ' raises the height to 900. CInt rounds fractional text to a whole number.
        If IsNumeric(Trim(sWork & Space(1))) Then
            If Height < CInt(Trim(sWork & "")) Then
                Height = CInt(Trim(sWork & ""))
            End If
        End If
        sKey2 = "W"
        sWork = P_IniRead(InStrIniFIleName, InStrKey1, sKey2, "X")
        If IsNumeric(Trim(sWork & Space(1))) Then
            If Width < CInt(Trim(sWork & "")) Then
                Width = CInt(Trim(sWork & ""))
            End If
        End If

        '|----------------------------------------|
        '|   いま画面サイズ        　　　　　  　　|
        '|----------------------------------------|
        '  画面サイズの取得
        scnHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        ' Bounds is the whole primary display, so the taskbar area is included in the limit.
        scnWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

        '|----------------------------------------|
        '|   画面サイズより大きい場合には          |
        '|   画面サイズをフォームサイズとする      |
        '|----------------------------------------|

        '  高さのチェック
        If scnHeight < Height Then
            ' フォームの高さを補正する
            Height = scnHeight
        End If

        '  幅のチェック
        If scnWidth < Width Then
            ' フォームの幅を補正する
            Width = scnWidth
        End If

        '  画面サイズと同じ場合には終了フラグを下げる
        If (scnHeight = Height) Or (scnWidth = Width) Then
            ' False is returned when either dimension equals the screen size, whether it was cut
            ' down or was stored at exactly that size. The output sizes are still set. For
            ' example, on a 1024x768 screen a stored H of 900 becomes 768 and the function returns
            ' False.
            flgRet = False
        End If

        ' フォームサイズの取得
        OutIntHeight = Height
        ' Both outputs are set on every path, so callers can use them even when the result is
        ' False.
        OutIntWidth = Width

        P_GetBeforeFormSizeData = flgRet

    End Function

    '******************************************************************************
    '	機能｜初期フォームサイズの終了パラメータの設定
    '	書式｜P_PutFormSizeData (IniFIleName, Key1, IntHeight, IntWIdth)
    '	説明｜終了時のフォームサイズをWin.iniに設定する。
    '	引数｜InStrIniFIleName		| (I)	| Win.iniを含むパスを指定
    '	　　｜InStrKey1			| (I)	| Win.iniのセクション名を指定
    '	　　｜InIntHeight		| (I)	| ﾌｫｰﾑの高さ
    '	　　｜InIntWIdth		| (I)	| 　　　　　幅
    '	戻値｜True:正常 / False:異常
    '******************************************************************************
    Public Function P_PutFormSizeData( _
                                    ByVal InStrIniFIleName As String, _
                                    ByVal InStrKey1 As String, _
                                    ByVal InIntHeight As Integer, _
                                    ByVal InIntWIdth As Integer _
                                    ) _
                                                          As Boolean

        Dim flgRet As Boolean           ' ﾘﾀｰﾝ値
        Dim sKey1 As String             ' ｾｸｼｮﾝ

        ' The result becomes True only if both writes finish. Any exception is swallowed and gives
        ' False; if only the W write fails, the new H value has already been written.
        flgRet = False                      ' 関数戻値:異常

        '--------------------------------------------------------------------
        '   ｼｽﾃﾑﾌｧｲﾙ(win.ini)へフォームサイズパラメータをセットする
        '--------------------------------------------------------------------
        Try
            '|----------------------------------------|
            '|   iniに書込み　          |
            '|----------------------------------------|
            P_IniWrite(InStrIniFIleName, InStrKey1, "H", CStr(InIntHeight))
            P_IniWrite(InStrIniFIleName, InStrKey1, "W", CStr(InIntWIdth))
            flgRet = True
        Catch ex As Exception

        End Try

        P_PutFormSizeData = flgRet

    End Function

    ' 機能      : フォームを画面中央に移動するFunction
    '
    ' 返り値    : なし
    Public Sub S_MoveFormCenter(ByVal InForm As System.Windows.Forms.Form)

        Dim wID As Integer                  ' ﾌｫｰﾑのHeight最大値
        Dim wIW As Integer                  ' ﾌｫｰﾑのWidth最大値
        Dim scnHeight As Integer
        Dim scnWidth As Integer
        Dim FH As Integer
        Dim FW As Integer
        Dim P As System.Drawing.Point

        '  画面サイズの取得
        scnHeight = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        scnWidth = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

        '  フォームの最大値を計算
        wID = scnHeight - InForm.Height
        ' A negative difference means the form is larger than the screen in that direction.
        wIW = scnWidth - InForm.Width

        '  フォームの左上座標位置を計算　→　Form.Top,Form.Left
        If wID < 0 Then
            FH = 0
        Else
            ' Int rounds the half difference down. For example, a 768-pixel screen and a 500-pixel
            ' form leave 268, which puts the top at 134. An oversized form is pinned to 0 instead.
            FH = Int(wID / 2)
        End If

        If wIW < 0 Then
            FW = 0
        Else
            FW = Int(wIW / 2)
        End If

        ' フォームを移動
        Try
            ' The point takes the horizontal offset first, then the vertical one. Any exception
            ' from setting Location is ignored and the form stays where it was.
            InForm.Location = New System.Drawing.Point(FW, FH)
        Catch ex As Exception

        End Try

    End Sub

End Module
