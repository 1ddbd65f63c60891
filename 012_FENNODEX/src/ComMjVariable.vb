' Public module fields hold state that other code reads and writes: product names, printer and
' font settings, tax notices, argument slots for passing values, license items and resolved folder
' paths. S_InitializeGlobal works out the program, data, picture and postcode paths from the
' executable location and Environ.ini. It then fills the default prefecture and city codes and the
' fixed tax notices. S_InitializeGlobalGetOtherPath repeats this for a data path that is already
' set, and also reads a flag from a table lookup. P_CheckPairPrgVersion checks two companion
' executables and a library against minimum versions, and S_SetDpiAdjustmentFactor scales the
' current DPI against the 96 DPI design value.
Option Compare Text
Imports System.IO
Module ComMjVariable
    'ダミー
    Public PubIntProductOfKind As Integer
    Public PubStrProductNameShort As String

    Public PubStrSeihinNmJ1 As String
    Public PubStrSeihinNmJ2 As String
    Public PubStrSeihinNmE1 As String
    Public PubStrSeihinNmE2 As String

    Public PubStrSelectIndex1 As String
    Public PubStrSelectIndex2 As String
    Public PubStrSelectIndex3 As String
    Public PubStrSelectIndex4 As String
    Public PubStrSelectIndex5 As String

    Public PubStrCtrl001 As String
    Public PubStrCtrl002 As String
    Public PubStrCtrl003 As String
    Public PubStrCtrl004 As String
    Public PubStrCtrl005 As String
    Public PubStrCtrl006 As String
    Public PubStrCtrl007 As String
    Public PubStrCtrl008 As String
    Public PubStrCtrl009 As String
    Public PubStrCtrl010 As String

    Public PubIntCtrl001 As Integer
    Public PubIntCtrl002 As Integer
    Public PubIntCtrl003 As Integer
    Public PubIntCtrl005 As Integer

    Public PubBlnCtrl001 As Boolean
    Public PubBlnCtrl002 As Boolean
    Public PubBlnCtrl003 As Boolean

    Public PubStrTblArg001() As String

    Public PubInJobCtrlHAN00010 As Integer
    Public PubIntJobModeHAN00010 As Integer

    ''' <summary>
    ''' Folder names that both initializers append to PubStrDataPath to build the four picture
    ''' paths, each ending in a backslash.
    ''' </summary>
    Private Const ObjCnPicDirSaleCar As String = "PicSaleCar"
    Private Const ObjCnPicDirUserCar As String = "PicUserCar"
    Private Const ObjCnPicDirCP8Goods As String = "PicGoodsCP8"
    Private Const ObjCnPicDirHanGoods As String = "PicGoodsHHK"

    Public PubClnSqlDatabaseConnection As Boolean
    Public PubIntReportType As Integer
    Public PubBlnFurikomiComent As Boolean
    Public PubBlnCashJunbi As Boolean
    Public PubBlnRightDate As Boolean
    Public PubIntControl1 As Integer
    Public PubIntControl2 As Integer

    'JOB-CONTROL対応
    Public PubIntJobMode As Integer
    'プログラム固有対応
    Public PubBlnHaikiryo2 As Boolean
    ''' <summary>
    ''' Both initializers fill these from the assembly ProductName and Trademark attributes.
    ''' </summary>
    Public PubStrSeihinNmJ As String
    Public PubStrSeihinNmE As String

    Public PubStrPostNo As String
    Public PubStrResultPrefNm As String
    Public PubStrResultCityNm As String
    Public PubStrResultChoiki As String
    Public PubStrCITY_CD As String
    ''' <summary>
    ''' Both initializers set these from Environ.ini. The prefecture code falls back to 1 and the
    ''' city code to 0 when the value is missing, non-numeric or too large.
    ''' </summary>
    Public PubCnDefaultPrefCd As Integer
    Public PubCnIntDefaultCityCd As Integer

    Public PubBlnPrintFlg As Boolean        'プリント可・（不可）

    Public PubStrDefaultPrinter As String   'デフォルトプリンタ名

    Public PubDblTopMargine As Double       '上余白
    Public PubDblLeftMargine As Double      '左余白

    Public PubStrUsingPrinter As String     '使用するプリンタドライバ名
    Public PubStrOrientation As String      '給紙方向

    Public PubStrFontNameHojinkaku As String
    Public PubStrFontNameJisha1 As String
    Public PubStrFontNameJisha2 As String
    Public PubStrFontNameDaihyosha As String
    Public PubStrFontNameAdrs As String

    Public PubDblFontSizeHojinkaku As Double
    Public PubDblFontSizeJisha1 As Double
    Public PubDblFontSizeJisha2 As Double
    Public PubDblFontSizeDaihyosha As Double
    Public PubDblFontSizeAdrs As Double

    Public PubBlnFontBoldHojinkaku As Boolean
    Public PubBlnFontBoldJisha1 As Boolean
    Public PubBlnFontBoldJisha2 As Boolean
    Public PubBlnFontBoldDaihyosha As Boolean
    Public PubBlnFontBoldAdrs As Boolean
    Public PubBlnFontItalicHojinkaku As Boolean
    Public PubBlnFontItalicJisha1 As Boolean
    Public PubBlnFontItalicJisha2 As Boolean
    Public PubBlnFontItalicDaihyosha As Boolean
    Public PubBlnFontItalicAdrs As Boolean

    Public PubBlnTopInfomation As Boolean

    Public PubBlnCustomerTel As Boolean

    Public PubBlnDaihyousha As Boolean
    Public PubBlnAdrsPnSpace As Boolean
    Public PubIntPutStyleAdrs As Integer
    Public PubIntStartPositionKbn As Integer
    Public PubDblStrrtPositonMM As Double

    Public PubStrSagakuOver As String
    Public PubStrSagakuMinus As String

    ''' <summary>
    ''' Both initializers set these tax notices; the 2 variants split the same sentence over two
    ''' lines with vbCrLf.
    ''' </summary>
    Public PubStrTaxStringSoto As String
    Public PubStrTaxStringNaka As String

    Public PubStrTaxStringSoto2 As String
    Public PubStrTaxStringNaka2 As String

    ''' <summary>
    ''' Generic argument slots; this module never assigns them, so callers set and read them.
    ''' </summary>
    Public PubStrArg0 As String
    Public PubStrArg1 As String
    Public PubStrArg2 As String
    Public PubStrArg3 As String
    Public PubStrArg4 As String
    Public PubStrArg5 As String

    Public PubStrArgTable1() As String
    Public PubStrArgTable2() As String
    Public PubStrArgTable3() As String

    Public PubIntArg0 As Integer
    Public PubIntArg1 As Integer
    Public PubIntArg2 As Integer
    Public PubIntArg3 As Integer
    Public PubIntArg4 As Integer
    Public PubIntArg5 As Integer

    Public PubDblArg0 As Double
    Public PubDblArg1 As Double
    Public PubDblArg2 As Double

    Public PubStrLogMemo As String

    Public PubStrShimeDay As String

    Public PubBlnJishaNmPrintPicture As Boolean         '自社名を画像で印刷するtrue.
    Public PubStrJishaNmPrintPictureFile As String      '自社名印刷用ファイル名

    Public PubBlnTaxNotOut As Boolean

    Public PubStrLimitMaxDate As String

    '（Module共通）カレントパス項目の初期設定

    '    ※　ライトシステムにて設定

    Public PubStrCurrentPath As String      '　作成時パス

    ''' <summary>
    ''' Once either initializer has run, PubStrDataPath and the four picture paths end in a
    ''' backslash.
    ''' </summary>
    Public PubStrDataPath As String         '　データパス
    Public PubStrDataPathPicOfSaleCar As String
    Public PubStrDataPathPicOfUserCar As String
    Public PubStrDataPathPicOfGoodsCP8 As String
    Public PubStrDataPathPicOfGoodsHan As String

    ''' <summary>
    ''' Set to the program folder when PostNo.mdb exists there, otherwise to the data folder.
    ''' </summary>
    Public PubStrPostNoPath As String       '　データパス

    Public PubStrCurrentPostNo As String    '　郵便番号

    ''' <summary>
    ''' Only PubStrTmpFullName1 and PubStrTmpSourceName are assigned here, to TEMP\TempDat1.mdb and
    ''' TempDat1.mdb under the program folder.
    ''' </summary>
    Public PubStrTmpFullName1 As String     '　テンポラリーフォルダーファイルフルネームパス
    Public PubStrTmpFullName2 As String     '　テンポラリーフォルダーファイルフルネームパス
    Public PubStrTmpFullName3 As String     '　テンポラリーフォルダーファイルフルネームパス
    Public PubStrTmpSourceName As String    '　テンポラリーフォルダーファイルフルネームパス

    'システム環境ファイル秘密項目（起動時チェック）
    Public PubStr_ProductID As String

    Public PubStr_UseStart As String
    Public PubStr_UseFinish As String
    Public PubStr_UserName1 As String
    Public PubStr_UserName2 As String
    Public PubStr_PostNo As String
    Public PubStr_Pref As String
    Public PubStr_City As String
    Public PubStr_UseStart_2 As String
    Public PubStr_UseFinish_2 As String
    Public PubStr_UserName1_2 As String
    Public PubStr_UserName2_2 As String
    Public PubStr_PostNo_2 As String
    Public PubStr_Pref_2 As String
    Public PubStr_City_2 As String

    Public PubBlnDemo As Boolean
    Public PubBlnKigenOver As Boolean
    'システム環境ファイル項目
    Public PubStrUserId As String
    Public PubStrUserAccount As String

    Public PubBlnGetPrgE3 As Boolean

    'DBより取得
    Public PubDblTaxRitsu As Double         '設定される消費税率（％）
    Public PubIntZeiShori As Integer        '設定される税処理（１＝内税　２＝外税　３＝非課税）
    Public PubIntHasuShori As Integer       '設定される端数処理（１＝切り捨て　２＝四捨五入　３＝切り上げ）
    Public PubDblZeiritsu As Double         '消費税率（NORRIDOR MjMyPrj から移す：HAN00020 と共用）

    Public PubStrCustomerEntryAreaKbn As String

    ''' <summary>
    ''' PubDblAdjustFactor is the current DPI divided by this value.
    ''' </summary>
    Public Const CnIntDevDpiValue As Integer = 96   '　開発DPI初期設定
    Public PubIntNowDpiValue As Integer             '　現在DPI設定
    Public PubDblAdjustFactor As Double             '　調整比率

    ''' <summary>
    ''' PubStrCurrentPath is set first because every later INI read and file probe is built from it.
    ''' </summary>
    Public Sub S_InitializeGlobal()
        Dim strTmp As String

        PubStrCurrentPath = My.Application.Info.DirectoryPath
        If Right(PubStrCurrentPath, 1) <> "\" Then
            PubStrCurrentPath = PubStrCurrentPath & "\"
        End If

        ' The DB value in the AllData.mdb section of Environ.ini names the data folder. An empty
        ' result, which is also the passed fallback, selects the Data folder under the program
        ' folder instead.
        strTmp = P_IniRead(PubStrCurrentPath & "Environ.ini", "AllData.mdb", "DB", "")
        If strTmp = "" Then
            strTmp = PubStrCurrentPath & "Data"
            ' Dir returns "" when the folder does not exist. A failed MkDir only shows a message,
            ' and initialization still goes on with that path.
            If Dir(strTmp, FileAttribute.Directory) = "" Then
                Try
                    MkDir(strTmp)
                Catch ex As Exception
                    MsgBox("S_InitializeGlobal ERROR" & vbCrLf & "MkDir = " & strTmp, MsgBoxStyle.OkOnly)
                End Try
            End If
        End If
        ' Adds the trailing backslash to a configured path, e.g. D:\Work becomes D:\Work\, so
        ' later concatenations need no separator.
        If Right(strTmp, 1) <> "\" Then
            PubStrDataPath = strTmp & "\"
        Else
            PubStrDataPath = strTmp
        End If

        PubStrDataPathPicOfSaleCar = PubStrDataPath & ObjCnPicDirSaleCar & "\"
        PubStrDataPathPicOfUserCar = PubStrDataPath & ObjCnPicDirUserCar & "\"
        PubStrDataPathPicOfGoodsCP8 = PubStrDataPath & ObjCnPicDirCP8Goods & "\"
        PubStrDataPathPicOfGoodsHan = PubStrDataPath & ObjCnPicDirHanGoods & "\"

        If Dir(PubStrCurrentPath & "PostNo.mdb", FileAttribute.Normal) <> "" Then
            PubStrPostNoPath = PubStrCurrentPath
        Else
            PubStrPostNoPath = PubStrDataPath
        End If

        PubCnDefaultPrefCd = 1
        strTmp = P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P5", "1")
        ' Appending a space before Trim keeps IsNumeric from seeing Nothing. "13" passes and
        ' becomes 13, while "48" or "abc" leave the default 1; only the upper bound is tested.
        If IsNumeric(Trim(strTmp & Space(1))) AndAlso CInt(strTmp) <= 47 Then
            PubCnDefaultPrefCd = CInt(strTmp)
        End If

        PubCnIntDefaultCityCd = 0
        strTmp = P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P6", "0")
        ' Same pattern for the city code: "13101" is accepted, while 48000 or more keeps 0.
        If IsNumeric(Trim(strTmp & Space(1))) AndAlso CInt(strTmp) < 48000 Then
            PubCnIntDefaultCityCd = CInt(strTmp)
        End If

        PubStrTmpSourceName = PubStrCurrentPath & "TempDat1.mdb"
        PubStrTmpFullName1 = PubStrCurrentPath & "TEMP\TempDat1.mdb"

        PubStrSeihinNmJ = My.Application.Info.ProductName
        PubStrSeihinNmE = My.Application.Info.Trademark

        PubStrTaxStringSoto = "※価格等は税抜金額で表示しています"
        PubStrTaxStringNaka = "※価格等は税込金額で表示しています"
        PubStrTaxStringSoto2 = "※価格等は税抜金額で" & vbCrLf & "表示しています"
        PubStrTaxStringNaka2 = "※価格等は税込金額で" & vbCrLf & "表示しています"

        ' Always cleared here; only S_InitializeGlobalGetOtherPath sets it from the table lookup.
        PubBlnHaikiryo2 = False
    End Sub

    ''' <summary>
    ''' Used when PubStrDataPath was already assigned elsewhere. It does not read the data folder
    ''' from Environ.ini or create it; it only adds the trailing backslash, so PubStrDataPath must
    ''' be set before the call.
    ''' </summary>
    Public Sub S_InitializeGlobalGetOtherPath()
        Dim strTmp As String

        PubStrCurrentPath = My.Application.Info.DirectoryPath
        If Right(PubStrCurrentPath, 1) <> "\" Then
            PubStrCurrentPath = PubStrCurrentPath & "\"
        End If
        If Right(PubStrDataPath, 1) <> "\" Then
            PubStrDataPath = PubStrDataPath & "\"
        End If

        If Dir(PubStrCurrentPath & "PostNo.mdb", FileAttribute.Normal) <> "" Then
            PubStrPostNoPath = PubStrCurrentPath
        Else
            PubStrPostNoPath = PubStrDataPath
        End If

        PubStrDataPathPicOfSaleCar = PubStrDataPath & ObjCnPicDirSaleCar & "\"
        PubStrDataPathPicOfUserCar = PubStrDataPath & ObjCnPicDirUserCar & "\"
        PubStrDataPathPicOfGoodsCP8 = PubStrDataPath & ObjCnPicDirCP8Goods & "\"
        PubStrDataPathPicOfGoodsHan = PubStrDataPath & ObjCnPicDirHanGoods & "\"

        PubCnDefaultPrefCd = 1
        strTmp = P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P5", "1")
        If IsNumeric(Trim(strTmp & Space(1))) AndAlso CInt(strTmp) <= 47 Then
            PubCnDefaultPrefCd = CInt(strTmp)
        End If

        PubCnIntDefaultCityCd = 0
        strTmp = P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P6", "0")
        If IsNumeric(Trim(strTmp & Space(1))) AndAlso CInt(strTmp) < 48000 Then
            PubCnIntDefaultCityCd = CInt(strTmp)
        End If

        PubStrTmpSourceName = PubStrCurrentPath & "TempDat1.mdb"
        PubStrTmpFullName1 = PubStrCurrentPath & "TEMP\TempDat1.mdb"

        PubStrSeihinNmJ = My.Application.Info.ProductName
        PubStrSeihinNmE = My.Application.Info.Trademark

        PubStrTaxStringSoto = "※価格等は税抜金額で表示しています"
        PubStrTaxStringNaka = "※価格等は税込金額で表示しています"
        PubStrTaxStringSoto2 = "※価格等は税抜金額で" & vbCrLf & "表示しています"
        PubStrTaxStringNaka2 = "※価格等は税込金額で" & vbCrLf & "表示しています"

        ' True only when the lookup returns exactly "1"; any other value, including empty, gives
        ' False.
        If P_GetTransTblMfCarEtc(4010, 1, 0) <> "1" Then
            PubBlnHaikiryo2 = False
        Else
            PubBlnHaikiryo2 = True
        End If
    End Sub

    ''' <summary>
    ''' InIntCheckTarget 0 checks all three components, and 1, 2 or 3 checks one. The function
    ''' returns True only when none is missing or too old. Otherwise it returns False, and when
    ''' InBlnMsg is True it shows every collected message in one box.
    ''' </summary>
    Public Function P_CheckPairPrgVersion(ByVal InIntCheckTarget As String, ByVal InBlnMsg As Boolean) As Boolean
        Dim intErrCnt As Integer
        Dim strMsg As String
        Dim strNeedVer As String
        Dim strNowVer As String
        Dim strVerArray() As String
        Dim strFileVer As String

        P_CheckPairPrgVersion = False
        intErrCnt = 0
        strMsg = ""

        ' The string argument is converted for the comparison with the numbers, so a non-numeric
        ' value raises a conversion error.
        If InIntCheckTarget = 0 Or InIntCheckTarget = 1 Then
            strVerArray = "008.002.002.051".Split(".")
            strNeedVer = strVerArray(0) & strVerArray(1) & strVerArray(2) & strVerArray(3)
            If Dir(PubStrCurrentPath & "HAN00010.exe", FileAttribute.Normal) <> "" Then
                strFileVer = P_GetFileVersion(PubStrCurrentPath & "HAN00010.exe")
                ' strNowVer joins the shared PubStrVer fields, each prefixed with 000 and cut by
                ' P_GetStringRight. The > test is a plain string comparison, which orders versions
                ' field by field only while every field has three digits.
                strNowVer = P_GetStringRight("000" & PubStrVerMajor, 3) & P_GetStringRight("000" & PubStrVerMinor, 3) & P_GetStringRight("000" & PubStrVerBuild, 3) & P_GetStringRight("000" & PubStrVerRevision, 3)
                If strNeedVer > strNowVer Then
                    intErrCnt = intErrCnt + 1
                    strMsg = strMsg & "販売管理系のプログラムバージョンが古すぎます。" & vbCrLf & "プログラムをバージョンアップして下さい。" & vbCrLf & vbCrLf
                End If
            Else
                ' A missing file counts as an error, just as an old version does.
                intErrCnt = intErrCnt + 1
                strMsg = strMsg & "販売管理系のプログラムが有りません。" & vbCrLf & "バージョンアップして下さい。" & vbCrLf & vbCrLf
            End If
        End If

        If InIntCheckTarget = 0 Or InIntCheckTarget = 2 Then
            strVerArray = "008.002.002.032".Split(".")
            strNeedVer = strVerArray(0) & strVerArray(1) & strVerArray(2) & strVerArray(3)
            If Dir(PubStrCurrentPath & "CTM00010.exe", FileAttribute.Normal) <> "" Then
                strFileVer = P_GetFileVersion(PubStrCurrentPath & "CTM00010.exe")
                strNowVer = P_GetStringRight("000" & PubStrVerMajor, 3) & P_GetStringRight("000" & PubStrVerMinor, 3) & P_GetStringRight("000" & PubStrVerBuild, 3) & P_GetStringRight("000" & PubStrVerRevision, 3)
                If strNeedVer > strNowVer Then
                    intErrCnt = intErrCnt + 1
                    strMsg = strMsg & "顧客管理系のプログラムバージョンが古すぎます。" & vbCrLf & "プログラムをバージョンアップして下さい。" & vbCrLf & vbCrLf
                End If
            Else
                ' Each failed check adds to the same counter and message, so with target 0 all
                ' problems are reported together.
                intErrCnt = intErrCnt + 1
                strMsg = strMsg & "顧客管理系のプログラムが有りません。" & vbCrLf & "バージョンアップして下さい。" & vbCrLf & vbCrLf
            End If
        End If

        If InIntCheckTarget = 0 Or InIntCheckTarget = 3 Then
            strVerArray = "008.020.001.005".Split(".")
            strNeedVer = strVerArray(0) & strVerArray(1) & strVerArray(2) & strVerArray(3)
            If Dir(PubStrCurrentPath & "CP8GETE2.DLL", FileAttribute.Normal) <> "" Then
                strFileVer = P_GetFileVersion(PubStrCurrentPath & "CP8GETE2.DLL")
                strNowVer = P_GetStringRight("000" & PubStrVerMajor, 3) & P_GetStringRight("000" & PubStrVerMinor, 3) & P_GetStringRight("000" & PubStrVerBuild, 3) & P_GetStringRight("000" & PubStrVerRevision, 3)
                If strNeedVer > strNowVer Then
                    intErrCnt = intErrCnt + 1
                    strMsg = strMsg & "環境設定系のプログラムバージョンが古すぎます。" & vbCrLf & "プログラムをバージョンアップして下さい。" & vbCrLf & vbCrLf
                End If
            Else
                intErrCnt = intErrCnt + 1
                strMsg = strMsg & "環境設定系のプログラムが有りません。" & vbCrLf & "バージョンアップして下さい。" & vbCrLf & vbCrLf
            End If
        End If

        If intErrCnt = 0 Then
            P_CheckPairPrgVersion = True
        ElseIf InBlnMsg And Not (strMsg = "") Then
            S_MsgBox(strMsg, "S", 1)
        End If
    End Function

    ''' <summary>
    ''' Empty or non-numeric input falls back to 96, giving a factor of 1.0. "144" gives 144 / 96 =
    ''' 1.5, and "120" gives 1.25.
    ''' </summary>
    Public Sub S_SetDpiAdjustmentFactor(ByVal InStrNowDPI As String)
        If IsNumeric(Trim(InStrNowDPI & "")) Then
            PubIntNowDpiValue = CInt(Trim(InStrNowDPI & ""))
        Else
            PubIntNowDpiValue = CnIntDevDpiValue
        End If
        PubDblAdjustFactor = PubIntNowDpiValue / CnIntDevDpiValue
    End Sub

End Module
