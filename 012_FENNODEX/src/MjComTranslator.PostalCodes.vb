' Looks up postal-code records in the POST_NO table of a Jet database through OleDb and turns them
' into city codes, prefecture codes, address names, counts and a data version. It also reads
' settings from TblMfCarEtc through a second, read-only database connection. Each postal lookup
' uses the shared connection PubCnectPostNo: when PubBlnOpenModePostNo says it is not open, the
' function opens it, records that in BlnClose and closes it again before returning, so a caller
' that keeps it open can run many lookups without reopening. Input codes pass through
' P_GetPostNoString before the query, and most failures are shown through S_MsgBox while the
' function falls back to a zero or empty default. Option Strict Off lets strings and field values
' be assigned to numeric results by implicit conversion.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Module MjComTranslator
	
	'************************************************************************************************
	' 機能      : 郵便番号マスタより存在するデータに対して、都道府県コード、市区町村コードを返す関数
	'
	' 返り   値 : 市区町村コード
	'
	' 機能説明  : 郵便番号の前方一致を行う
	' 　　　　    （例）郵便番号が982-0000 と入力された場合 　982 ・・・ 仙台市の一部
	'
	' 引き数    : InStrPostNo : 郵便番号
	'             OutPrefCD   : 都道府県コード
	'
	' 備考      : 郵便番号ファイルにはハイフンが含まれていないが、入力データとしてハイフンが
	'             付いて渡されても対応できるようにした。
	'             (2015/03/09)
	'************************************************************************************************
    Function P_GetTransPostNoPrefCity(ByVal InStrPostNo As String, ByRef OutPrefCD As Integer) As Integer
		' 戻り 値 : 市区町村コード
		Dim BlnClose As Boolean

		Dim CmdPostNO As OleDbCommand
		Dim DtrPostNO As OleDbDataReader
		Dim StrSQL As String
		Dim StrSelect As String
		Dim StrFROM As String
		Dim StrWhere As String

		Dim IntCityCd As Integer = 0

		' 初期化
		OutPrefCD = 0
        ' Appending "" turns a Nothing argument into an empty string before normalization, and the
        ' normalized code, not the raw input, is what the prefix match below uses.
        InStrPostNo = P_GetPostNoString(InStrPostNo & "")
		' Padding with a space before trimming lets the blank test work even for Nothing; a blank
		' code returns 0 without touching the database, with OutPrefCD already reset to 0.
		If Trim(InStrPostNo & Space(1)) = "" Then Exit Function

		BlnClose = False
		' The shared postal connection is opened only when no caller already holds it open;
		' BlnClose marks that this call owns the open, so the close at the end runs only then. If
		' opening fails, the message is shown and 0 is returned.
		If PubBlnOpenModePostNo = False Then
			If P_JetMdbOpenPostNoMDB() = False Then
				Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
				Exit Function
			End If
			BlnClose = True
		End If

		StrSelect = "SELECT POST_NO.* "
		StrFROM = "FROM POST_NO "
		StrWhere = "WHERE POST_NO LIKE ? "

		StrSQL = StrSelect & StrFROM & StrWhere

		CmdPostNO = New OleDbCommand(StrSQL, PubCnectPostNo)
		' Appending % makes LIKE a prefix match, so a partial code such as 982 matches every code
		' that starts with 982. OleDb binds the value to the ? by position, not by the parameter
		' name.
		CmdPostNO.Parameters.AddWithValue("@POST_NO", InStrPostNo & "%")
		DtrPostNO = CmdPostNO.ExecuteReader

		Try
			' Only the first matching row is used. When nothing matches, Read returns False, the
			' Item access below throws, and the empty Catch leaves both results at 0.
			DtrPostNO.Read()
			If Trim(DtrPostNO.Item("CITY_CD").ToString & Space(1)) <> "" Then
				' The prefecture code is the city code with its last three digits removed,
				' converted implicitly: a CITY_CD of 13101 gives OutPrefCD 13 and a return value
				' of 13101.
				OutPrefCD = DtrPostNO.Item("CITY_CD").ToString.Substring(0, DtrPostNO.Item("CITY_CD").ToString.Length - 3)
				IntCityCd = DtrPostNO.Item("CITY_CD").ToString
			End If

		Catch ex As Exception
		End Try
		DtrPostNO.Close()
		CmdPostNO.Dispose()

		' Closing only a connection this call opened leaves a connection held by the caller open
		' for its next lookup.
		If BlnClose = True Then
			S_JetMdbClosePostNoMdb()
		End If

		P_GetTransPostNoPrefCity = IntCityCd
	End Function

	'************************************************************************************************
	' 機能      : 郵便番号マスタの該当件数を返す関数
	'
	' 返り   値 : 該当件数
	'
	' 機能説明  : 郵便番号より該当件数を検索する
	'
	' 引き数    : InStrPostNo : 郵便番号
	'************************************************************************************************
    Function P_GetTransPostNoCount(ByVal InStrPostNo As String) As Integer
		Dim BlnClose As Boolean

		Dim CmdPostNO As OleDbCommand
		Dim DtrPostNO As OleDbDataReader
		Dim StrSQL As String
		Dim StrSelect As String
		Dim StrFROM As String
		Dim StrWhere As String

		Dim IntCount As Integer = 0

		' 初期化
        InStrPostNo = P_GetPostNoString(InStrPostNo & "")
		' A normalized code shorter than three characters returns 0 without a query, so every
		' count runs on a prefix of at least three characters; for 982 it counts all codes
		' beginning with 982.
		If Trim(InStrPostNo & "").Length() < 3 Then Exit Function

		BlnClose = False
		If PubBlnOpenModePostNo = False Then
			If P_JetMdbOpenPostNoMDB() = False Then
				Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
				Exit Function
			End If
			BlnClose = True
		End If

		StrSelect = "SELECT COUNT(*) as Result1 "
		StrFROM = "FROM POST_NO "
		StrWhere = "WHERE POST_NO LIKE ? "

		StrSQL = StrSelect & StrFROM & StrWhere

		CmdPostNO = New OleDbCommand(StrSQL, PubCnectPostNo)
		CmdPostNO.Parameters.AddWithValue("@POST_NO", InStrPostNo & "%")
		DtrPostNO = CmdPostNO.ExecuteReader

		Try
			DtrPostNO.Read()
			' COUNT(*) returns a single row, whose value is read as text and converted with Int;
			' any failure is swallowed and the count stays 0.
			IntCount = Int(DtrPostNO.Item("Result1").ToString)
		Catch ex As Exception
		End Try
		DtrPostNO.Close()
		CmdPostNO.Dispose()

		If BlnClose = True Then
			S_JetMdbClosePostNoMdb()
		End If

		P_GetTransPostNoCount = IntCount
	End Function

    ''' <summary>
    ''' Builds an address string from one POST_NO row matched exactly on both postal code and city
    ''' code, and InOutMode chooses which of the prefecture, city and area names are joined. Returns
    ''' "" for blank or unusable input, no match, a blank prefecture name, an unknown mode or an
    ''' error.
    ''' </summary>
    Function P_GetTransPostNoPrefCityNm(ByVal InStrPostNo As String, _
                                        ByVal InStrCityCd As String, _
                                        ByVal InOutMode As Integer) As String
        '************************************************************************************************
        ' 機能      : 郵便番号マスタより存在するデータに対して、住所情報を返す関数
        '
        ' 返り   値 : 住所
        '
        ' 引き数    : InStrPostNo : 郵便番号
        '             InStrCityCd : 市区町村コード
        '             InOutMode   : 0 : 都道府県+市区町村+地域名+""
        '                         : 1 : 都道府県+市区町村+""
        '                         : 2 : 都道府県+""
        '                         : 3 : 　　市区町村+""
        '                         : 4 : 　　　　　地域名+""
        '                         : 5 : 　　市区町村+地域名+""
        '                         : 6 : 都道府県+TAB+市区町村+TAB+地域名+""
        '************************************************************************************************

        Dim BlnClose As Boolean

        Dim CmdPostNO As OleDbCommand
        Dim DtrPostNO As OleDbDataReader
        Dim StrSelect As String
        Dim StrFROM As String
        Dim StrWhere As String
        Dim StrSQL As String

        Dim StrWork As String

        ' 初期化
        P_GetTransPostNoPrefCityNm = ""

        ' This blank test is on the raw input; the length check on the normalized code comes after
        ' the connection is opened, so input that fails it still opens and closes the connection.
        If Trim(InStrPostNo & Space(1)) = "" Then
            Exit Function
        End If

        BlnClose = False
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnClose = True
        End If

        StrWork = P_GetPostNoString(InStrPostNo)
        ' Only a seven-character normalized code with a numeric city code of at least four
        ' characters is looked up; otherwise the result stays "".
        If Len(StrWork) = 7 AndAlso Len(InStrCityCd) >= 4 AndAlso IsNumeric(InStrCityCd) Then
            StrSelect = "SELECT POST_NO.* "
            StrFROM = "FROM POST_NO "
            StrWhere = "WHERE "
            StrWhere = StrWhere & "(POST_NO = ?) AND "
            StrWhere = StrWhere & "(CITY_CD = ?) "

            StrSQL = StrSelect & StrFROM & StrWhere

            CmdPostNO = New OleDbCommand(StrSQL, PubCnectPostNo)
            CmdPostNO.Parameters.AddWithValue("@POST_NO", StrWork)
            ' The city code is sent as a Double, so the match is on its numeric value and leading
            ' zeros in the text play no part; the IsNumeric test above comes before this
            ' conversion.
            CmdPostNO.Parameters.AddWithValue("@CITY_CD", CDbl(InStrCityCd))
            DtrPostNO = CmdPostNO.ExecuteReader

            Try
                DtrPostNO.Read()
                ' HasRows is tested after Read so that an empty result leaves "" instead of
                ' throwing on Item.
                If DtrPostNO.HasRows = True Then
                    ' A row with a blank prefecture name counts as no match, whatever the mode.
                    If Trim(DtrPostNO.Item("PREF_NM") & Space(1)) <> "" Then

                        ' Each name is joined with & and ending in "", so a null field joins as
                        ' empty text. For example, mode 6 on a row with prefecture A, city B and
                        ' area C returns A, tab, B, tab, C, which a caller can split on tabs. A
                        ' mode outside 0 to 6 matches no case and leaves "".
                        Select Case InOutMode
                            Case 0
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("PREF_NM") & DtrPostNO.Item("CITY_NM") & DtrPostNO.Item("CHOIKI_NM") & ""
                            Case 1
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("PREF_NM") & DtrPostNO.Item("CITY_NM") & ""
                            Case 2
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("PREF_NM") & ""
                            Case 3
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("CITY_NM") & ""
                            Case 4
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("CHOIKI_NM") & ""
                            Case 5
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("CITY_NM") & DtrPostNO.Item("CHOIKI_NM") & ""
                            Case 6
                                P_GetTransPostNoPrefCityNm = DtrPostNO.Item("PREF_NM") & vbTab & DtrPostNO.Item("CITY_NM") & vbTab & DtrPostNO.Item("CHOIKI_NM") & ""
                        End Select
                    End If
                End If
            Catch ex As Exception
                ' The error text is shown with the function name appended, and the return value
                ' keeps whatever was set before the error, normally "".
                Call S_MsgBox(ex.Message.ToString & vbCrLf _
                            & "P_GetTransPostNoPrefCityNm", _
                              "S", 1)
            End Try

            DtrPostNO.Close()
            CmdPostNO.Dispose()

        End If

        If BlnClose = True Then
            S_JetMdbClosePostNoMdb()
        End If

    End Function

    ''' <summary>
    ''' Fills the five outputs from the first POST_NO row whose code equals the normalized input,
    ''' and returns True only when that row is read without error. Every output is reset first, so
    ''' on False the outputs are empty or 0 unless an error struck partway through the row.
    ''' </summary>
    Function P_GetTransPostNoOnlyPrefCityNm(ByVal InStrPostNo As String, _
                                            ByRef OutStrPostNo As String, ByRef OutStrPrefName As String, _
                                            ByRef OutStrCityName As String, ByRef OutStrChoikiName As String, _
                                            ByRef OutIntCityCd As Integer) As Boolean
        '************************************************************************************************
        ' 機能      : 郵便番号マスタより存在するデータに対して、住所情報を返す関数
        '
        ' 返り   値 : True : 該当データあり
        '
        ' 引き数    : InStrPostNo      : 郵便番号
        '             OutStrPostNo     : 郵便番号
        '             OutStrPrefName   : 都道府県名
        '             OutStrCityName   : 市区町村名
        '             OutStrChoikiName : 地域名
        '             OutIntCityCd     : 市区町村CD
        '************************************************************************************************

        Dim BlnClose As Boolean

        Dim CmdPostNO As OleDbCommand
        Dim DtrPostNO As OleDbDataReader
        Dim StrSelect As String
        Dim StrFROM As String
        Dim StrWhere As String
        Dim StrSQL As String
        Dim StrWork As String

        ' 初期化
        P_GetTransPostNoOnlyPrefCityNm = False
        OutStrPostNo = ""
        OutStrPrefName = ""
        OutStrCityName = ""
        OutStrChoikiName = ""
        OutIntCityCd = 0

        If Trim(InStrPostNo & Space(1)) = "" Then
            Exit Function
        End If

        BlnClose = False
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnClose = True
        End If

        ' Unlike the other exact lookups, this one has no length check: whatever P_GetPostNoString
        ' returns is compared for equality, and a partial code simply finds no row.
        StrWork = P_GetPostNoString(InStrPostNo)

        StrSelect = "SELECT POST_NO.* "
        StrFROM = "FROM POST_NO "

        StrWhere = "WHERE "
        StrWhere = StrWhere & "(POST_NO = ?) "

        StrSQL = StrSelect & StrFROM & StrWhere
        CmdPostNO = New OleDbCommand(StrSQL, PubCnectPostNo)
        CmdPostNO.Parameters.AddWithValue("@POST_NO", StrWork)
        DtrPostNO = CmdPostNO.ExecuteReader

        Try
            DtrPostNO.Read()
            If DtrPostNO.HasRows = True Then
                ' Appending "" turns a null field into empty text before trimming.
                OutStrPostNo = Trim(DtrPostNO.Item("POST_NO") & "")
                OutStrPrefName = Trim(DtrPostNO.Item("PREF_NM") & "")
                OutStrCityName = Trim(DtrPostNO.Item("CITY_NM") & "")
                OutStrChoikiName = Trim(DtrPostNO.Item("CHOIKI_NM") & "")
                ' CITY_CD is trimmed and converted with Int. A blank or non-numeric value throws,
                ' so the message below is shown, the four name outputs already filled keep their
                ' values, and the result stays False.
                OutIntCityCd = Int(Trim(DtrPostNO.Item("CITY_CD") & ""))
                P_GetTransPostNoOnlyPrefCityNm = True
            End If
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf _
                        & "P_GetTransPostNoOnlyPrefCityNm", _
                          "S", 1)
        End Try

        DtrPostNO.Close()
        CmdPostNO.Dispose()

        If BlnClose = True Then
            S_JetMdbClosePostNoMdb()
        End If

    End Function

    ''' <summary>
    ''' Returns the CITY_CD of the first POST_NO row whose code equals the normalized input. The
    ''' normalized input must be seven characters long. It returns 0 for blank input, any other
    ''' length, no match, an open failure or an error.
    ''' </summary>
    Function P_GetTransPostNoPrefCityCd(ByVal InStrPostNo As String) As Integer
        '************************************************************************************************
        ' 機能      : 郵便番号マスタより存在するデータに対して、市区町村コードを返す関数
        '
        ' 返り   値 : 市区町村コード
        '
        ' 引き数    : InStrPostNo      : 郵便番号
        '************************************************************************************************

        ' 戻り 値 : 市区町村コード
        Dim BlnClose As Boolean

        Dim CmdPostNO As OleDbCommand
        Dim DtrPostNO As OleDbDataReader
        Dim StrSelect As String
        Dim StrFROM As String
        Dim StrWhere As String
        Dim StrSQL As String
        Dim StrWork As String

        ' 初期化
        P_GetTransPostNoPrefCityCd = 0

        If Trim(InStrPostNo & Space(1)) = "" Then
            Exit Function
        End If

        BlnClose = False
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnClose = True
        End If

        StrWork = P_GetPostNoString(InStrPostNo)
        If Len(StrWork) = 7 Then
            StrSelect = "SELECT POST_NO.* "
            StrFROM = "FROM POST_NO "
            StrWhere = "WHERE "
            StrWhere = StrWhere & "(POST_NO = ?) "

            StrSQL = StrSelect & StrFROM & StrWhere
            CmdPostNO = New OleDbCommand(StrSQL, PubCnectPostNo)
            CmdPostNO.Parameters.AddWithValue("@POST_NO", StrWork)
            DtrPostNO = CmdPostNO.ExecuteReader

            Try
                DtrPostNO.Read()
                If DtrPostNO.HasRows = True Then
                    ' The field value is assigned to the Integer result by implicit conversion.
                    P_GetTransPostNoPrefCityCd = DtrPostNO.Item("CITY_CD")
                End If
            Catch ex As Exception
                Call S_MsgBox(ex.Message.ToString & vbCrLf _
                            & "P_GetTransPostNoPrefCityCd", _
                              "S", 1)
            End Try

            DtrPostNO.Close()
            CmdPostNO.Dispose()

        End If

        If BlnClose = True Then
            S_JetMdbClosePostNoMdb()
        End If
    End Function
    ''' <summary>
    ''' Reads the Version column of the POST_PARA row with IdKey '1' and returns it as text, or ""
    ''' on any failure. InIntDataBaseType 0 reads through the shared postal connection with the
    ''' usual open-if-needed handling. Any other value opens a private connection to the file
    ''' InStrFileName and closes it at the end. The same test picks the branch at three points,
    ''' which must stay in step.
    ''' </summary>
    Function P_GetTransPostNoVersion(ByVal InIntDataBaseType As Integer, _
                                     ByVal InStrFileName As String) As String
        Dim RtVersion As String

        Dim Sql_Version As String
        Dim Sql_Select_Version As String
        Dim Sql_From_Version As String


        '****************************************************
        '  名みやび（民間）版パスワードロック解除用 20061123
        '****************************************************
        Dim CnDatRo10 As New OleDb.OleDbConnection
        Dim CmDatRo10 As OleDb.OleDbCommand
        Dim DrDatRo10 As OleDb.OleDbDataReader

        RtVersion = ""

        '****************************************************

        Dim BlnClose As Boolean
        Dim CmdPostNO As OleDbCommand
        Dim DtrPostNO As OleDbDataReader

        '課償報対応（地方）2011/08/08
        '【内容】DSWのライセンス情報*.mdvをCP8が使用する拡張子.mdbに移すのを回避
        If InIntDataBaseType = 0 Then
            '名みやび（民間）以外 2011/08/08
            '処理内容に変更なし
            BlnClose = False
            If PubBlnOpenModePostNo = False Then
                If P_JetMdbOpenPostNoMDB() = False Then
                    Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                    ' An open failure returns "" before any query is built.
                    Return RtVersion
                End If
                BlnClose = True
            End If
        Else
            '******************************
            '  名みやび（民間）版    20061127　
            '******************************
            CnDatRo10.ConnectionString = _
                "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                "Data Source=" & InStrFileName & ";" & _
                "Jet OLEDB:Database Password=" & P_StringDecode("DB_PASSWORD_CODES_PLACEHOLDER") & ";"
            Try
                ' If opening fails, the error is shown but execution continues. The query below
                ' then fails on the closed connection, its error is reported by the outer Catch,
                ' and the result stays "".
                CnDatRo10.Open()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If

        Sql_Select_Version = "SELECT POST_PARA.* "
        Sql_From_Version = "FROM POST_PARA "
        ' IdKey is compared with the text '1', so the key is matched as a string.
        Sql_Version = Sql_Select_Version & Sql_From_Version & "WHERE (IdKey='1') "


        '課償報対応（地方）2011/08/08
        '【内容】DSWのライセンス情報*.mdvをCP8が使用する拡張子.mdbに移すのを回避
        If InIntDataBaseType = 0 Then
            '名みやび（民間）以外 2011/08/08
            '処理内容に変更なし
            Try
                CmdPostNO = New OleDbCommand(Sql_Version, PubCnectPostNo)
                DtrPostNO = CmdPostNO.ExecuteReader

                Try
                    DtrPostNO.Read()
                    If DtrPostNO.HasRows = True Then
                        RtVersion = DtrPostNO.Item("Version") & ""
                    End If
                Catch ex As Exception
                    ' The inner Try reports read errors and still lets the reader and command be
                    ' closed, while the outer Try catches failures in creating or executing the
                    ' command. The numbers 1 to 4 at the end of the messages tell the four Catch
                    ' blocks apart.
                    Call S_MsgBox(ex.Message.ToString & vbCrLf _
                                & "P_GetTransPostNoPrefCityNm 1", _
                                  "S", 1)
                End Try

                DtrPostNO.Close()
                CmdPostNO.Dispose()

            Catch ex As Exception
                Call S_MsgBox(ex.Message.ToString & vbCrLf _
                            & "P_GetTransPostNoPrefCityNm 2", _
                              "S", 1)
            End Try
        Else
            '【内容】DSWのライセンス情報*.mdvをCP8が使用する拡張子.mdbに移すのを回避
            '******************************
            '  名みやび（民間）版    20061124　
            '******************************
            Try
                CmDatRo10 = New OleDb.OleDbCommand(Sql_Version, CnDatRo10)
                DrDatRo10 = CmDatRo10.ExecuteReader

                Try
                    DrDatRo10.Read()
                    If DrDatRo10.HasRows = True Then
                        RtVersion = DrDatRo10.Item("Version") & ""
                    End If
                Catch ex As Exception
                    Call S_MsgBox(ex.Message.ToString & vbCrLf _
                                & "P_GetTransPostNoPrefCityNm 3", _
                                  "S", 1)
                End Try

                DrDatRo10.Close()
                CmDatRo10.Dispose()

            Catch ex As Exception
                Call S_MsgBox(ex.Message.ToString & vbCrLf _
                            & "P_GetTransPostNoPrefCityNm 4", _
                              "S", 1)
            End Try
        End If
        '****************************************************

        '課償報対応（地方）2011/08/08
        '【内容】DSWのライセンス情報*.mdvをCP8が使用する拡張子.mdbに移すのを回避
        If InIntDataBaseType = 0 Then
            '名みやび（民間）以外 2011/08/08
            '処理内容に変更なし
            If BlnClose = True Then
                S_JetMdbClosePostNoMdb()
            End If
        Else
            '******************************
            '  名みやび（民間）版    20061127　
            '******************************
            Try
                ' The private connection is closed and disposed whether or not it opened; a
                ' failure here is only shown in a message box.
                CnDatRo10.Close()
                CnDatRo10.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "エラー")
            End Try
        End If


        P_GetTransPostNoVersion = RtVersion

    End Function
    ''' <summary>
    ''' Lists every postal code that appears in POST_NO with more than one CITY_CD, so the code
    ''' alone does not fix a single city code, and returns how many there are. Results fill
    ''' OutStrPostNo from index 1 upward and index 0 stays unused, so for two codes the array has
    ''' upper bound 2 and the return value is 2.
    ''' </summary>
    Function P_TransPostNoGetCanNotGetCityCdPostNo(ByRef OutStrPostNo() As String) As Integer
        Dim CntRet As Integer = 0
        Dim CntData As Integer = 0

        Dim Sql_Select_PostNo As String
        Dim Sql_From_PostNo As String
        Dim Sql_Where_PostNo As String
        Dim Sql_GroupBy_PostNo As String
        Dim Sql_OrderBy_PostNo As String
        Dim Sql_PostNo As String

        Dim BlnClose As Boolean
        Dim CmdPostNO As OleDbCommand
        Dim DtrPostNO As OleDbDataReader

        ' The array is first reset to one unused element, so on an open failure the caller gets
        ' upper bound 0 and a return value of 0.
        ReDim OutStrPostNo(CntData)

        BlnClose = False
        If PubBlnOpenModePostNo = False Then
            If P_JetMdbOpenPostNoMDB() = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Exit Function
            End If
            BlnClose = True
        End If

        Sql_Select_PostNo = "SELECT POST_NO.POST_NO "
        ' The table is joined to itself on POST_NO, and the WHERE clause keeps pairs whose CITY_CD
        ' differ, which leaves only codes shared by rows of different cities. GROUP BY collapses
        ' the repeated pairs to one row per code. For example, a code listed with city codes 4101
        ' and 4102 yields a pair in each direction but appears once.
        Sql_From_PostNo = "FROM POST_NO LEFT JOIN POST_NO AS POST_NO_1 ON POST_NO.POST_NO = POST_NO_1.POST_NO "
        Sql_Where_PostNo = "WHERE(((POST_NO.CITY_CD) <> POST_NO_1.CITY_CD))"
        Sql_GroupBy_PostNo = "GROUP BY POST_NO.POST_NO "
        Sql_OrderBy_PostNo = "ORDER BY POST_NO.POST_NO;"

        Sql_PostNo = _
            Sql_Select_PostNo & _
            Sql_From_PostNo & _
            Sql_Where_PostNo & _
            Sql_GroupBy_PostNo & _
            Sql_OrderBy_PostNo

        CmdPostNO = New OleDbCommand(Sql_PostNo, PubCnectPostNo)
        DtrPostNO = CmdPostNO.ExecuteReader

        Try
            While DtrPostNO.Read
                If DtrPostNO.HasRows = True Then
                    CntData += 1
                    ' ReDim Preserve grows the array by one element per row and keeps the earlier
                    ' codes, which is why filling starts at index 1.
                    ReDim Preserve OutStrPostNo(CntData)

                    OutStrPostNo(CntData) = DtrPostNO.Item("POST_NO").ToString
                End If
            End While

            DtrPostNO.Read()


        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf _
                        & "P_TransPostNoGetCanNotGetCityCdPostNo", _
                          "S", 1)

        End Try

        DtrPostNO.Close()
        CmdPostNO.Dispose()

        ' If reading fails partway through, the count and array hold the codes gathered before the
        ' error.
        CntRet = CntData

        If BlnClose = True Then
            S_JetMdbClosePostNoMdb()
        End If

        P_TransPostNoGetCanNotGetCityCdPostNo = CntRet
    End Function
    ''' <summary>
    ''' Returns Name1 of the first TblMfCarEtc row in group InIntGrpCd, ordered by SORT_ID, then
    ''' Name1, then Name2, or "" when the group is empty or an error occurs. It uses the read-only
    ''' data connection PubCnDatRo with the same open-if-needed pattern, keyed on
    ''' PubBlnOpenModeDataRo.
    ''' </summary>
    Function P_TransGetInitTblMfCarEtc(ByVal InIntGrpCd As Integer) As String

        Dim RtStrWork As String = ""

        Dim BlnClose As Boolean

        Dim StrSql As String
        Dim CmdDatRo As OleDbCommand
        Dim DrDatRo As OleDbDataReader
        Dim StrSqlSelect As String
        Dim StrSqlFrom As String
        Dim StrSqlWhere As String
        Dim StrSqlOrderBy As String

        BlnClose = False
        If PubBlnOpenModeDataRo = False Then
            If P_JetMdbOpenDataMDBRO(True) = False Then
                Call S_MsgBox("データベースOPENエラー" & vbCrLf & "処理を中止します。", "S", 1)
                Return RtStrWork
            End If
            BlnClose = True
        End If


        '========================================================
        StrSqlSelect = "SELECT * "
        StrSqlFrom = "FROM TblMfCarEtc "
        ' The group code enters the SQL text through CStr on an Integer, so the clause holds a
        ' plain number.
        StrSqlWhere = "WHERE (GrpCd = " & CStr(InIntGrpCd) & ") "
        StrSqlOrderBy = "ORDER BY "
        StrSqlOrderBy = StrSqlOrderBy & "TblMfCarEtc.SORT_ID, "
        StrSqlOrderBy = StrSqlOrderBy & "TblMfCarEtc.Name1, "
        StrSqlOrderBy = StrSqlOrderBy & "TblMfCarEtc.Name2 "
        StrSql = StrSqlSelect & StrSqlFrom & StrSqlWhere & StrSqlOrderBy

        CmdDatRo = New OleDbCommand(StrSql, PubCnDatRo)

        DrDatRo = CmdDatRo.ExecuteReader
        Try
            DrDatRo.Read()
            If DrDatRo.HasRows = True Then
                RtStrWork = DrDatRo.Item("Name1").ToString()
            End If
        Catch ex As Exception
            Call S_MsgBox(ex.Message.ToString & vbCrLf _
                        & "P_TransGetInitTblMfCarEtc", _
                          "S", 1)
        End Try

        DrDatRo.Close()
        CmdDatRo.Dispose()

        If BlnClose = True Then
            S_JetMdbCloseDataMdbRO()
        End If

        P_TransGetInitTblMfCarEtc = RtStrWork
    End Function
    ''' <summary>
    ''' Splits a tab-separated record from P_GetTransTblMfCarEtc(6, InCode, 7) into a name, a unit
    ''' price and a unit value. Returns True once at least three fields exist and the first is not
    ''' blank, even when a numeric field is unusable and therefore left at 0.
    ''' </summary>
    Function P_GetTransAccessries(ByVal InCode As Integer, _
                                  ByRef OutStrName As String, _
                                  ByRef OutDblUnit As Double, _
                                  ByRef OutDblUnitPrice As Double) As Boolean
        Dim RtBln As Boolean = False
        Dim RtStrWork As String = ""


        Dim StrWork As String
        Dim StrWorkSplit() As String

        OutStrName = ""
        OutDblUnit = 0
        OutDblUnitPrice = 0

        StrWork = P_GetTransTblMfCarEtc(6, InCode, 7)
        StrWorkSplit = StrWork.Split(vbTab)
        ' Fewer than three fields leaves every output at its default and returns False. For
        ' example, Wheel, 1200 and 4 separated by tabs give OutStrName Wheel, OutDblUnitPrice 1200
        ' and OutDblUnit 4; the second field feeds the price and the third feeds the unit.
        If UBound(StrWorkSplit) >= 2 Then
            If Trim(StrWorkSplit(0) & Space(1)) = "" Then
                Exit Function
            End If

            OutStrName = StrWorkSplit(0)

            StrWork = StrWorkSplit(1)
            If IsNumeric(Trim(StrWork & Space(1))) Then
                ' The string is assigned to a Double by implicit conversion, after IsNumeric has
                ' accepted the trimmed text.
                OutDblUnitPrice = StrWork
            End If

            StrWork = StrWorkSplit(2)
            If IsNumeric(Trim(StrWork & Space(1))) Then
                OutDblUnit = StrWork
            End If

            RtBln = True
        End If

        P_GetTransAccessries = RtBln
    End Function
    ''' <summary>
    ''' Returns the consumption tax rate from the first tab-separated field of
    ''' P_GetTransTblMfCarEtc(2000, InGetType, 8), and passes the tax-processing and rounding codes
    ''' from the second and third fields through the ByRef outputs. A missing or non-numeric rate
    ''' gives the default 5, and missing or non-numeric codes stay 0. For example, 10, 1 and 2
    ''' separated by tabs return 10 with OutIntZeiShori 1 and OutIntHasuuShori 2, and a blank record
    ''' returns 5, 0, 0.
    ''' </summary>
    Function P_GetZeiritu(ByVal InGetType As Integer, _
                          ByRef OutIntZeiShori As Integer, _
                          ByRef OutIntHasuuShori As Integer) As Double
        ' 機能      : 消費税率を取得する関数
        ' 返り値    : Double (消費税率)
        '           : 既定の消費税率を５とする (0.05)
        Const CDblDefZeiritu As Double = 5
        Dim RtDblZeiRitu As Double

        Dim StrSTCarEtcValue As String
        Dim WorkSplit() As String
        Dim WorkStr As String

        OutIntZeiShori = 0
        OutIntHasuuShori = 0

        StrSTCarEtcValue = P_GetTransTblMfCarEtc(2000, InGetType, 8)

        RtDblZeiRitu = CDblDefZeiritu

        If Trim(StrSTCarEtcValue & Space(1)) <> "" Then
            WorkSplit = StrSTCarEtcValue.Split(vbTab)
            If UBound(WorkSplit) >= 0 Then

                ' 消費税率
                WorkStr = WorkSplit(0)
                If IsNumeric(WorkStr) = False Then
                    RtDblZeiRitu = CDblDefZeiritu
                Else
                    RtDblZeiRitu = CDbl(WorkStr)
                End If

            End If


            ' A later field is read only when the split produced it, so a record holding just a
            ' rate leaves both codes at 0.
            If UBound(WorkSplit) >= 1 Then

                ' 消費税処理
                WorkStr = WorkSplit(1)
                If IsNumeric(WorkStr) = True Then
                    OutIntZeiShori = CInt(WorkStr)
                End If

            End If


            If UBound(WorkSplit) >= 2 Then

                ' 端数処理
                WorkStr = WorkSplit(2)
                If IsNumeric(WorkStr) = True Then
                    OutIntHasuuShori = CInt(WorkStr)
                End If

            End If
        End If

        P_GetZeiritu = RtDblZeiRitu
    End Function

End Module
