' Holds the program's shared global state and fills its path, location-default, label and flag
' fields at startup. S_InitializeGlobal finds the data folder from Environ.ini, or else uses a
' Data folder beside the executable and creates it if absent. It then derives the picture,
' postal-code and temporary-database paths from that folder. S_InitializeGlobalGetOtherPath
' repeats the same steps but starts from the current PubStrDataPath, so that field must be set
' before it is called. P_CheckPairPrgVersion uses PubStrCurrentPath to check companion program
' files. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices.Marshal
Imports System.Convert
Imports System.Math
Imports Microsoft.VisualBasic.FileIO

Friend Module ComMjVariable

    Public PubIntProductOfKind As Integer                   'プロダクト種別 0:世界地図、1:日本地図、2:SPｶｰﾅﾋﾞ、3:スコティアの計
    Public PubStrProductNameShort As String                 'プロダクト名称（短縮）

    Public PubStrSeihinNmJ As String 'プロダクト名称
    Public PubStrSeihinNmE As String 'プロダクト英語名称

    'ベース関連処理
    Public PubStrSeihinNmJ1 As String
    Public PubStrSeihinNmJ2 As String
    Public PubStrSeihinNmE1 As String
    Public PubStrSeihinNmE2 As String

    '選択値保管関連
    Public PubStrSelectIndex1 As String
    Public PubStrSelectIndex2 As String
    Public PubStrSelectIndex3 As String
    Public PubStrSelectIndex4 As String
    Public PubStrSelectIndex5 As String

    'コントロール上の値を保持するグローバル変数を追加 (2012/08/18)
    Public PubStrCtrl001 As String  'Control1にて選択されている項目の保持
    Public PubStrCtrl002 As String  'Control2にて選択されている項目の保持
    Public PubStrCtrl003 As String  'Control3にて選択されている項目の保持
    Public PubStrCtrl004 As String  'Control4にて選択されている項目の保持
    Public PubStrCtrl005 As String  'Control5にて選択されている項目の保持
    Public PubStrCtrl006 As String  'Control6にて選択されている項目の保持
    Public PubStrCtrl007 As String  'Control7にて選択されている項目の保持
    Public PubStrCtrl008 As String  'Control8にて選択されている項目の保持
    Public PubStrCtrl009 As String  'Control9にて選択されている項目の保持
    Public PubStrCtrl010 As String  'Control10にて選択されている項目の保持
    Public PubIntCtrl001 As Integer  'Control1にて選択されている項目の保持
    Public PubIntCtrl002 As Integer  'Control2にて選択されている項目の保持
    Public PubIntCtrl003 As Integer  'Control3にて選択されている項目の保持
    Public PubBlnCtrl001 As Boolean '_CKG002にて呼ばれたかの保持
    Public PubBlnCtrl002 As Boolean '_CKG003にて呼ばれたかの保持
    Public PubBlnCtrl003 As Boolean '_CKG004にて呼ばれたかの保持

    '中古車倉庫⇔販売管理 2011/12/21
    '文字引数 
    Public PubStrTblArg001() As String
    Public PubInJobCtrlHAN00010 As Integer '_Java_ButtonPush内子プログラム呼び出し元区分 

    Public PubIntJobModeHAN00010 As Integer '_ModeCtrl 内子プログラム呼び出し先変数

    'イメージ格納用フォルダー名
    Private Const ObjCnPicDirSaleCar As String = "PicSaleCar"
    Private Const ObjCnPicDirUserCar As String = "PicUserCar"
    Private Const ObjCnPicDirCP8Goods As String = "PicGoodsCP8"
    Private Const ObjCnPicDirHanGoods As String = "PicGoodsHHK"

    Public PubIntReportType As Integer
    Public PubBlnFurikomiComent As Boolean
    Public PubBlnCashJunbi As Boolean
    Public PubBlnRightDate As Boolean
    Public PubIntControl1 As Integer
    Public PubIntControl2 As Integer
    Public PubIntJobMode As Integer
    ''' <summary>
    ''' Set by both initializers. It is True only when P_GetTransTblMfCarEtc(4010, 1, 0) returns
    ''' "1".
    ''' </summary>
    Public PubBlnHaikiryo2 As Boolean

    '郵便番号関連
    Public PubStrPostNo As String
    Public PubStrResultPrefNm As String
    Public PubStrResultCityNm As String
    Public PubStrResultChoiki As String
    Public PubStrCITY_CD As String
    ''' <summary>
    ''' Despite the Cn in its name, this is assigned at startup. It defaults to 1 and only takes an
    ''' Environ.ini value of 47 or less.
    ''' </summary>
    Public PubCnDefaultPrefCd As Integer
    ''' <summary>
    ''' Defaults to 0 and only takes an Environ.ini value below 48000.
    ''' </summary>
    Public PubCnIntDefaultCityCd As Integer

    '印刷関連
    Public PubBlnPrintFlg As Boolean
    Public PubDblTopMargine As Double
    Public PubDblLeftMargine As Double
    Public PubStrUsingPrinter As String
    Public PubStrDefaultPrinter As String
    Public PubStrOrientation As String
    Public PubStrSagakuOver As String
    Public PubStrSagakuMinus As String
    Public PubStrTaxStringSoto As String
    Public PubStrTaxStringNaka As String
    Public PubStrTaxStringSoto2 As String
    Public PubStrTaxStringNaka2 As String

    '引数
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

    'フォント関連
    Public PubstrFontName1 As String
    Public PubDblFontSize1 As Double
    Public PubBlnFontBold1 As Boolean
    Public PubBlnFontItalic1 As Boolean
    Public PubstrFontName2 As String
    Public PubDblFontSize2 As Double
    Public PubBlnFontBold2 As Boolean
    Public PubBlnFontItalic2 As Boolean
    Public PubIntAdressImage As Integer
    Public PubIntPostNoSpace As Integer
    Public PubBlnJishaNmPrintPicture As Boolean
    Public PubStrJishaNmPrintPictureFile As String
    Public PubBlnTaxNotOut As Boolean
    Public PubStrLimitMaxDate As String

    'パス関連
    Public PubStrCurrentPath As String
    ''' <summary>
    ''' After either initializer runs, this always ends with a backslash, so file names can be
    ''' appended directly.
    ''' </summary>
    Public PubStrDataPath As String
    Public PubStrDataPathPicOfSaleCar As String
    Public PubStrDataPathPicOfUserCar As String
    Public PubStrDataPathPicOfGoodsCP8 As String
    Public PubStrDataPathPicOfGoodsHan As String
    Public PubStrPostNoPath As String
    Public PubStrCurrentPostNo As String
    ''' <summary>
    ''' Path of the working copy under the TEMP subfolder of the program folder. PubStrTmpSourceName
    ''' is the copy beside the executable. Neither initializer creates TEMP or copies the file.
    ''' </summary>
    Public PubStrTmpFullName1 As String
    Public PubStrTmpSourceName As String

    '使用者情報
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
    Public PubStrUserId As String
    Public PubStrUserAccount As String

    '税関連
    Public PubDblTaxRitsu As Double
    Public PubIntZeiShori As Integer
    Public PubIntHasuShori As Integer
    Public PubStrCustomerEntryAreaKbn As String


    ''' <summary>
    ''' Must run before any code that builds paths from PubStrCurrentPath or PubStrDataPath. It
    ''' reads Environ.ini from the executable's folder, so that folder is fixed first.
    ''' </summary>
    Public Sub S_InitializeGlobal()

        Dim WstrPathTmp001 As String                        'PubStrDataPath
        Dim WstrAppToTmp001 As String
		Dim WobjExcept As Exception

        ' カレントパス取得
        PubStrCurrentPath = My.Application.Info.DirectoryPath
        ' The trailing backslash lets every later path be built by plain concatenation, for
        ' example "C:\App" becomes "C:\App\" and then "C:\App\Environ.ini".
        If Right(PubStrCurrentPath, 1) <> "\" Then PubStrCurrentPath = PubStrCurrentPath & "\"

        '產品が起動しているディレクトリ直下のENVIRON.INIから"DATA"を取得
        WstrPathTmp001 = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", "AllData.mdb", "DB", "") '①

        ' An empty result means Environ.ini gave no data folder, because the read's default is an
        ' empty string. The program folder's Data subfolder is used instead.
        If WstrPathTmp001 = "" Then

            'データフォルダーはありません、ルートにおいてリードする

            WstrPathTmp001 = PubStrCurrentPath & "Data"

            ' Dir with vbDirectory returns an empty string when nothing of that name exists. The
            ' folder is only created in that case.
            If Dir(WstrPathTmp001, vbDirectory) = "" Then
                Try
                    ' If creation fails, the exception is caught and a message box names the path.
                    ' Startup then continues with that path regardless.
                    MkDir(WstrPathTmp001)
                Catch ex As Exception
                    WobjExcept = ex
                    MsgBox("S_InitializeGlobal ERROR" & vbCrLf & "MkDir = " & WstrPathTmp001)
                End Try
            End If

        End If

        ' A configured folder may be written without a trailing backslash, for example "D:\Work"
        ' becomes "D:\Work\".
        If Right(WstrPathTmp001, 1) <> "\" Then WstrPathTmp001 = WstrPathTmp001 & "\" '文字列の右にある\を確認

        PubStrDataPath = WstrPathTmp001                     '②
        ' 各イメージ格納用フォルダーのパス設定
        PubStrDataPathPicOfSaleCar = PubStrDataPath & "PicSaleCar\"
        ' These are only path strings. The image folders themselves are not created here.
        PubStrDataPathPicOfUserCar = PubStrDataPath & "PicUserCar\"
        PubStrDataPathPicOfGoodsCP8 = PubStrDataPath & "PicGoodsCP8\"
        PubStrDataPathPicOfGoodsHan = PubStrDataPath & "PicGoodsHHK\"

        '       郵便番号 2009/06/30
        If Dir(PubStrCurrentPath & "PostNo.mdb", Microsoft.VisualBasic.FileAttribute.Normal) <> "" Then
            ' A PostNo.mdb beside the executable takes priority. Otherwise postal-code data is
            ' expected in the data folder.
            PubStrPostNoPath = PubStrCurrentPath
        Else
            PubStrPostNoPath = PubStrDataPath
        End If

        'デフォルト都道府県設定　2009/08/31
        PubCnDefaultPrefCd = 1
        ' The value is accepted only if it is numeric and at most 47. Otherwise PubCnDefaultPrefCd
        ' keeps 1. Appending a space before Trim turns a Nothing result into "", which fails
        ' IsNumeric. There is no lower bound, so "0" is accepted.
        WstrAppToTmp001 = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P5", "1")
        If IsNumeric(Trim(WstrAppToTmp001 & Space(1))) = True Then
            If CType(WstrAppToTmp001, Integer) <= 47 Then
                PubCnDefaultPrefCd = CType(WstrAppToTmp001, Integer)
            End If
        End If

        'デフォルト市区設定　2015/05/01
        PubCnIntDefaultCityCd = 0
        ' The upper bound is exclusive. For example, "13101" is stored, but "48000" or any
        ' non-numeric text leaves 0.
        WstrAppToTmp001 = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P6", "0")
        If IsNumeric(Trim(WstrAppToTmp001 & Space(1))) = True Then
            If CType(WstrAppToTmp001, Integer) < 48000 Then
                PubCnIntDefaultCityCd = CType(WstrAppToTmp001, Integer)
            End If
        End If

        '2013/8/21
        PubStrTmpSourceName = PubStrCurrentPath & "TempDat1.mdb"
        ' The source database sits in the program folder. The working copy path points into its
        ' TEMP subfolder.
        PubStrTmpFullName1 = PubStrCurrentPath & "TEMP\TempDat1.mdb"

        'アップリケーション情報を取得
        PubStrSeihinNmJ = My.Application.Info.ProductName
        ' Both names come from the assembly's attributes: ProductName for the Japanese name and
        ' Trademark for the English one.
        PubStrSeihinNmE = My.Application.Info.Trademark

        '# 2018.05.25 消費税８％対応
        ' ※価格等は税抜金額で表示しています
        PubStrTaxStringSoto = "※価格等は税抜金額で表示しています"
        ' ※価格等は税込金額で表示しています
        PubStrTaxStringNaka = "※価格等は税込金額で表示しています"

        ' ※価格等は税抜金額で\r\n表示しています
        PubStrTaxStringSoto2 = "※価格等は税抜金額で" & vbCrLf & "表示しています"
        ' ※価格等は税込金額で\r\n表示しています
        PubStrTaxStringNaka2 = "※価格等は税込金額で" & vbCrLf & "表示しています"

        '配送料　2011/04/28
        If P_GetTransTblMfCarEtc(4010, 1, 0) <> "1" Then
            ' Any return value other than "1", including an empty string, leaves the flag False.
            PubBlnHaikiryo2 = False
        Else
            PubBlnHaikiryo2 = True
        End If

    End Sub

    '2014/11/22
    '   設定なし
    Public Sub S_InitializeGlobalGetOtherPath()
        ' Unlike S_InitializeGlobal, this does not read the data-folder entry or create any
        ' folder. It trusts PubStrDataPath as already set. If PubStrDataPath is empty, it becomes
        ' "\", and every derived path then starts at the drive root. The rest of the steps mirror
        ' S_InitializeGlobal and should be kept in step with it.
        Dim WstrAppToTmp001 As String

        ' カレントパス取得
        PubStrCurrentPath = My.Application.Info.DirectoryPath

        ' パス判定 
        If Right(PubStrCurrentPath, 1) <> "\" Then PubStrCurrentPath = PubStrCurrentPath & "\"

        ' パス判定
        If Right(PubStrDataPath, 1) <> "\" Then PubStrDataPath = PubStrDataPath & "\"

        '       郵便番号 2009/06/30
        If Dir(PubStrCurrentPath & "PostNo.mdb", Microsoft.VisualBasic.FileAttribute.Normal) <> "" Then
            ' Same PostNo.mdb rule as at startup: the program folder first, then the data folder.
            PubStrPostNoPath = PubStrCurrentPath
        Else
            PubStrPostNoPath = PubStrDataPath
        End If
        ' 各イメージ格納用フォルダーのパス設定
        PubStrDataPathPicOfSaleCar = PubStrDataPath & "PicSaleCar\"
        ' These are derived after the backslash check above, so a data path given without one
        ' still yields well-formed paths.
        PubStrDataPathPicOfUserCar = PubStrDataPath & "PicUserCar\"
        PubStrDataPathPicOfGoodsCP8 = PubStrDataPath & "PicGoodsCP8\"
        PubStrDataPathPicOfGoodsHan = PubStrDataPath & "PicGoodsHHK\"

        'デフォルト都道府県設定　2009/08/31
        PubCnDefaultPrefCd = 1
        ' Same parsing and range rule as in S_InitializeGlobal: numeric and at most 47, otherwise
        ' 1.
        WstrAppToTmp001 = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P5", "1")
        If IsNumeric(Trim(WstrAppToTmp001 & Space(1))) = True Then
            If CType(WstrAppToTmp001, Integer) <= 47 Then
                PubCnDefaultPrefCd = CType(WstrAppToTmp001, Integer)
            End If
        End If

        'デフォルト市区設定　2015/05/01
        PubCnIntDefaultCityCd = 0
        ' Same rule as in S_InitializeGlobal: numeric and below 48000, otherwise 0.
        WstrAppToTmp001 = ComMjAPI.P_IniRead(PubStrCurrentPath & "Environ.ini", "SystemKbRL_Japan", "N0P6", "0")
        If IsNumeric(Trim(WstrAppToTmp001 & Space(1))) = True Then
            If CType(WstrAppToTmp001, Integer) < 48000 Then
                PubCnIntDefaultCityCd = CType(WstrAppToTmp001, Integer)
            End If
        End If

        '2013/8/21
        PubStrTmpSourceName = PubStrCurrentPath & "TempDat1.mdb"

        ' Rebuilt from the freshly set PubStrCurrentPath, so it follows the executable's folder,
        ' not the data folder.
        PubStrTmpFullName1 = PubStrCurrentPath & "TEMP\TempDat1.mdb"


        'アップリケーション情報を取得
        PubStrSeihinNmJ = My.Application.Info.ProductName
        ' Read again from the assembly, so any earlier change to these two fields is overwritten.
        PubStrSeihinNmE = My.Application.Info.Trademark

        '# 2018.05.25 消費税８％対応
        ' ※価格等は税抜金額で表示しています
        PubStrTaxStringSoto = "※価格等は税抜金額で表示しています"
        ' ※価格等は税込金額で表示しています
        PubStrTaxStringNaka = "※価格等は税込金額で表示しています"

        ' ※価格等は税抜金額で\r\n表示しています
        PubStrTaxStringSoto2 = "※価格等は税抜金額で" & vbCrLf & "表示しています"
        ' ※価格等は税込金額で\r\n表示しています
        PubStrTaxStringNaka2 = "※価格等は税込金額で" & vbCrLf & "表示しています"

        '配送料　2011/04/28
        If P_GetTransTblMfCarEtc(4010, 1, 0) <> "1" Then
            ' Re-evaluated on each call, so this flag reflects the lookup at the time of the call.
            PubBlnHaikiryo2 = False
        Else
            PubBlnHaikiryo2 = True
        End If

    End Sub

    ''' <summary>
    ''' The target arrives as a String and, with Option Strict Off, is converted to a number when
    ''' compared with 0 to 3. Target 0 checks all three components, and 1, 2 or 3 check one each.
    ''' Any other number checks nothing, so the count stays 0 and the result is True.
    ''' </summary>
    Function P_CheckPairPrgVersion(ByVal InIntCheckTarget As String, ByVal InBlnMsg As Boolean) As Boolean
        ' Counts components that are missing or too old. Only this count decides the result, and
        ' the message text is built alongside it.
        Dim WintCountTmp As Integer = 0
        Dim WstrMsg As String = ""
        Dim WstrVerNeedTmp001 As String
        Dim WstrVerExistTmp001 As String
        Dim WstrAppToRegTmp001 As String
        Dim WstrAppToTmp001() As String


        '初期値セット
        P_CheckPairPrgVersion = False

        '販売管理系
        If InIntCheckTarget = 0 Or InIntCheckTarget = 1 Then
            '必要なバージョン(ピリオド区切り)
            WstrAppToTmp001 = "008.002.002.027".Split(CType(".", Char))
            WstrVerNeedTmp001 = WstrAppToTmp001(0) & WstrAppToTmp001(1) & WstrAppToTmp001(2) & WstrAppToTmp001(3)
            ' A missing file counts as a failure, with its own message, without reading any
            ' version.
            If Dir(PubStrCurrentPath & "HAN00010.exe", Microsoft.VisualBasic.FileAttribute.Normal) <> "" Then
                ' The comparison below reads the PubStrVer* fields, not this return value. Those
                ' fields must therefore describe the file just passed in.
                WstrAppToRegTmp001 = MjComFileCtrl.P_GetFileVersion(PubStrCurrentPath & "HAN00010.exe")
                '0埋め、連結
                WstrVerExistTmp001 = P_GetStringRight("000" & PubStrVerMajor, 3) & P_GetStringRight("000" & PubStrVerMinor, 3) _
                                  & P_GetStringRight("000" & PubStrVerBuild, 3) & P_GetStringRight("000" & PubStrVerRevision, 3)

                ' Worked example: installed parts 8, 2, 2, 15 pad to "008002002015". That is lower
                ' than "008002002027", so the check fails. An exactly equal version passes.
                If WstrVerNeedTmp001 > WstrVerExistTmp001 Then
                    WintCountTmp += 1
                    WstrMsg = WstrMsg & "販売管理系のプログラムバージョンが古すぎます。" & vbCrLf _
                                 & "プログラムをバージョンアップして下さい。" & vbCrLf & vbCrLf

                End If
            Else
                WintCountTmp += 1
                WstrMsg = WstrMsg & "販売管理系のプログラムが有りません。" & vbCrLf _
                             & "バージョンアップして下さい。" & vbCrLf & vbCrLf

            End If
        End If

        '顧客管理系
        If InIntCheckTarget = 0 Or InIntCheckTarget = 2 Then
            '必要なバージョン(ピリオド区切り)
            WstrAppToTmp001 = "008.002.002.015".Split(CType(".", Char))

            WstrVerNeedTmp001 = WstrAppToTmp001(0) & WstrAppToTmp001(1) & WstrAppToTmp001(2) & WstrAppToTmp001(3)
            ' The same missing-file rule applies to the customer-management executable. Its
            ' required version is lower, with revision 015.
            If Dir(PubStrCurrentPath & "CTM00010.exe", Microsoft.VisualBasic.FileAttribute.Normal) <> "" Then
                WstrAppToRegTmp001 = MjComFileCtrl.P_GetFileVersion(PubStrCurrentPath & "CTM00010.exe")
                '0埋め、連結
                WstrVerExistTmp001 = P_GetStringRight("000" & PubStrVerMajor, 3) & P_GetStringRight("000" & PubStrVerMinor, 3) _
                                  & P_GetStringRight("000" & PubStrVerBuild, 3) & P_GetStringRight("000" & PubStrVerRevision, 3)

                If WstrVerNeedTmp001 > WstrVerExistTmp001 Then
                    WintCountTmp += 1
                    WstrMsg = WstrMsg & "顧客管理系のプログラムバージョンが古すぎます。" & vbCrLf _
                                 & "プログラムをバージョンアップして下さい。" & vbCrLf & vbCrLf

                End If
            Else
                WintCountTmp += 1
                WstrMsg = WstrMsg & "顧客管理系のプログラムが有りません。" & vbCrLf _
                             & "バージョンアップして下さい。" & vbCrLf & vbCrLf

            End If
        End If

        '環境設定系
        If InIntCheckTarget = 0 Or InIntCheckTarget = 3 Then
            '必要なバージョン(ピリオド区切り)
            WstrAppToTmp001 = "008.020.001.005".Split(CType(".", Char))

            WstrVerNeedTmp001 = WstrAppToTmp001(0) & WstrAppToTmp001(1) & WstrAppToTmp001(2) & WstrAppToTmp001(3)
            If Dir(PubStrCurrentPath & "CP8GETE2.DLL", Microsoft.VisualBasic.FileAttribute.Normal) <> "" Then
                WstrAppToRegTmp001 = MjComFileCtrl.P_GetFileVersion(PubStrCurrentPath & "CP8GETE2.DLL")
                '0埋め、連結
                WstrVerExistTmp001 = P_GetStringRight("000" & PubStrVerMajor, 3) & P_GetStringRight("000" & PubStrVerMinor, 3) _
                                  & P_GetStringRight("000" & PubStrVerBuild, 3) & P_GetStringRight("000" & PubStrVerRevision, 3)

                If WstrVerNeedTmp001 > WstrVerExistTmp001 Then
                    WintCountTmp += 1
                    WstrMsg = WstrMsg & "環境設定系のプログラムバージョンが古すぎます。" & vbCrLf _
                                 & "プログラムをバージョンアップして下さい。" & vbCrLf & vbCrLf

                End If
            Else
                WintCountTmp += 1
                WstrMsg = WstrMsg & "環境設定系のプログラムが有りません。" & vbCrLf _
                             & "バージョンアップして下さい。" & vbCrLf & vbCrLf

            End If
        End If

        ' Several failures can add up. With target 0 and two outdated components, the message
        ' holds both texts in check order and the result is False.
        If WintCountTmp = 0 Then
            P_CheckPairPrgVersion = True
        Else
            ' When InBlnMsg is False, failures are reported only through the False return, with no
            ' message shown.
            If InBlnMsg = True Then
                If WstrMsg <> "" Then
                    Call S_MsgBox(WstrMsg, "S", 1)
                End If
            End If

        End If

    End Function

End Module
