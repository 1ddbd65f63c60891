' Measures how wide text will print, pads strings with leading spaces to fit a width, and loads
' and saves per-report print settings (margins, printer, top-title flag, fonts, address style,
' start position). Settings move between INI files in the current path and a set of public
' globals. P_GetNeedPrintWidthTextVer does the measuring that P_GetAddHeadSpaceFrmPrintWidth
' repeats step by step, while the two dialog-based width functions pass their input and result
' through ComMjVariable fields. P_PrinterGetOfSetting fills the globals that P_PrinterPutOfSetting
' writes back under the same section and key names, so the two must keep their naming and type
' renaming in step. Option Compare Text makes every string comparison here, including mode, type
' and printer-name checks, case-insensitive.
Option Compare Text
Option Explicit On

Module MjComPrinter

    ''' <summary>
    ''' In margine.ini a section name is this prefix plus the report type code, then "W" for the
    ''' framed variant; the customer-phone setting puts "_CustTel" between the type and the "W".
    ''' </summary>
    Private Const ObjCnAppKeyHaed As String = "HAN-MARGINE-"
    ''' <summary>
    ''' UPPER and LEFT hold the top and left margins as numeric text, PRINTER holds a printer name,
    ''' and TOP_STRING holds "0" or another number that turns the top title on.
    ''' </summary>
    Private Const ObjCnKeyUeYohaku As String = "UPPER"
    Private Const ObjCnKeyUeHidari As String = "LEFT"
    Private Const ObjCnKeyPrinter As String = "PRINTER"
    Private Const ObjCnKeyTopStringUmu As String = "TOP_STRING"
    ''' <summary>
    ''' Section prefix in CarPrn08.ini: the report type (invoice types first renamed to 1–4), then
    ''' "_1", "_2", "_Adrs" or "_SP", then the optional "W" complete the name. The four font keys
    ''' below are read under "_1", "_2" and "_Adrs".
    ''' </summary>
    Private Const ObjCnKeyFontInfoHD As String = "JnStyle_"
    Private Const ObjCnKeyFontName As String = "FontName"
    Private Const ObjCnKeyFontSize As String = "FontSize"
    Private Const ObjCnKeyFontBold As String = "FontBold"
    Private Const ObjCnKeyFontItalic As String = "FontItalic"
    ''' <summary>
    ''' RPT_TYPE lives in the "_CustTel" section of margine.ini; only the value "1" turns the
    ''' customer phone flag on.
    ''' </summary>
    Private Const ObjCnKeyRptType As String = "RPT_TYPE"
    ''' <summary>
    ''' AddressStyle and PostNoFollowingSpace are stored in the "_2" section, the two StartPosition
    ''' keys in the "_SP" section.
    ''' </summary>
    Private Const ObjCnKeyAddressStyle As String = "AddressStyle"
    Private Const ObjCnKeyPostNoFollowingSpace As String = "PostNoFollowingSpace"
    Private Const ObjCnKeyStartPositionKbn As String = "StartPositionKbn"
    Private Const ObjCnKeyStartPositionSize As String = "StartPositionSize"

    Public PubBlnFrmSelectRptHHkBtnOutPutNotes As Boolean
    Public PubBlnFrmSelectRptHHkChkOutPutNotes As Boolean
    Public PubBlnFrmSelectRptHHkBtnOutPutCode As Boolean

    '==========================================================================================
    '   機能：文字列の開始位置を返す
    '   引数：InFormObject      :   フォームオブジェクト
    '       ：InString          :   処理対象文字列（必須）
    '   戻値：文字列
    '==========================================================================================
    Public Function P_GetNeedPrintWidthStart(ByVal InFormObject As Object, _
                                             ByVal InStrFontName As String, _
                                             ByVal InStrFontSize As String, _
                                             ByVal InString As String) As Double

        '----------------------------------
        'フォームの表示
        '----------------------------------
        ComMjVariable.PubStrCtrl006 = "0"
        ' PubStrCtrl007 is the result slot, so it is cleared before the dialog runs; the wait loop
        ' below treats any non-empty value as the answer. PubStrCtrl006 is "0" here and "1" in
        ' P_GetNeedPrintWidthStart2, and 008–010 carry the font name, size and text.
        ComMjVariable.PubStrCtrl007 = ""
        ComMjVariable.PubStrCtrl008 = InStrFontName
        ComMjVariable.PubStrCtrl009 = InStrFontSize
        ComMjVariable.PubStrCtrl010 = InString
        ' ShowDialog is modal, so execution continues here only after the dialog has closed.
        ComFrmGetStringWIdth.ShowDialog()

        '----------------------------------
        '取得した文字幅をペイントして返す
        '----------------------------------
        Dim MPG As System.Drawing.Graphics
        ' Draws a single-pixel line on frm_Main.PictureBox1 with a short-lived Graphics that is
        ' disposed at once; the width returned does not come from this drawing.
        MPG = frm_Main.PictureBox1.CreateGraphics()
        MPG.DrawLine(Pens.AliceBlue, 0, 0, 1, 1)
        MPG.Dispose()

PRE_CHK_ANS:

        ' Nothing inside this loop changes PubStrCtrl007, so the value has to be in place before
        ' control reaches it.
        Do Until ComMjVariable.PubStrCtrl007 <> ""
        Loop

        ' CDbl throws InvalidCastException if the slot holds text that is not a number.
        P_GetNeedPrintWidthStart = CDbl(ComMjVariable.PubStrCtrl007)

    End Function

    ''' <summary>
    ''' Same hand-off through ComMjVariable as P_GetNeedPrintWidthStart, but with "1" in
    ''' PubStrCtrl006 and without the drawing step or the wait loop. The result is read straight
    ''' after ShowDialog returns, so PubStrCtrl007 must already hold a number by then or CDbl
    ''' throws.
    ''' </summary>
    Public Function P_GetNeedPrintWidthStart2(ByVal InStrFontName As String, _
                                              ByVal InStrFontSize As String, _
                                              ByVal InString As String) As Double

        '----------------------------------
        'フォームの表示
        '----------------------------------
        ComMjVariable.PubStrCtrl006 = "1"
        ComMjVariable.PubStrCtrl007 = ""
        ComMjVariable.PubStrCtrl008 = InStrFontName
        ComMjVariable.PubStrCtrl009 = InStrFontSize
        ComMjVariable.PubStrCtrl010 = InString
        ComFrmGetStringWIdth.ShowDialog()

        P_GetNeedPrintWidthStart2 = CDbl(ComMjVariable.PubStrCtrl007)

    End Function

    '==========================================================================================
    '   機能：文字列の開始位置を返す
    '   引数：PEA               :   ペイントイベント引数(e)を渡す
    '       ：InStrFontName     :   フォント名
    '       ：InStrFontSize     :   フォントサイズ
    '       ：InString          :   処理対象文字列（必須）
    '   戻値：文字列
    '==========================================================================================
    Public Function P_GetNeedPrintWIdth(ByVal PEA As System.Windows.Forms.PaintEventArgs, _
                                        ByVal InStrFontName As String, _
                                        ByVal InStrFontSize As String, _
                                        ByVal InString As String) As Double

        Dim wFont As System.Drawing.Font
        Dim wSizeF As New SizeF()
        Dim wSingleRet As Double

        ' An empty string returns 0 without creating a font. InString must not be Nothing, because
        ' its Length is read.
        P_GetNeedPrintWIdth = 0

        If InString.Length = 0 Then
        Else
            ' CSng keeps a fractional size such as "10.5", and a non-numeric size throws. The font
            ' is disposed right after measuring because only the width is needed.
            wFont = New System.Drawing.Font(InStrFontName, CSng(InStrFontSize))
            ' MeasureString runs on the caller's paint Graphics with the default StringFormat, so
            ' the width is in that surface's page units and depends on its resolution.
            wSizeF = PEA.Graphics.MeasureString(InString, wFont)
            wFont.Dispose()
            wSingleRet = wSizeF.Width
            P_GetNeedPrintWIdth = wSingleRet
        End If

    End Function

    '==========================================================================================
    '   機能：文字列の開始位置を返す
    '   引数：InStrFontName     :   フォント名
    '       ：InStrFontSize     :   フォントサイズ
    '       ：InString          :   処理対象文字列（必須）
    '   戻値：文字列
    '==========================================================================================
    Public Function P_GetNeedPrintWidthTextVer(ByVal InStrFontName As String, _
                                               ByVal InStrFontSize As String, _
                                               ByVal InString As String) As Double

        Dim MPG As System.Drawing.Graphics
        Dim MPF As System.Drawing.Font
        ' Measured on a 1x1 bitmap's Graphics (96 dpi, as the display under Xvfb): under Mono the picture box's
        ' CreateGraphics (GdipCreateFromXDrawable) never returned when called from a dialog (HAN00010 printing).
        MPG = System.Drawing.Graphics.FromImage(New System.Drawing.Bitmap(1, 1))
        ' Int truncates the size before the font is built: "10.5" gives a 10-point font, unlike
        ' P_GetNeedPrintWIdth, which keeps the fraction.
        MPF = New System.Drawing.Font(InStrFontName, CSng(Int(InStrFontSize)))
        ' The text is drawn onto the 1x1 bitmap and the pixels are never read; the width comes
        ' from the MeasureText call below.
        System.Windows.Forms.TextRenderer.DrawText( _
            MPG, _
            InString, _
            MPF, _
            New System.Drawing.Point(0, 0), _
            System.Drawing.Color.Black)

        Dim stWidth As Double
        Dim rSize As System.Drawing.Size
        ' TextRenderer works with GDI text metrics and returns an integer Size, so outside the
        ' Mono branch the width is a whole number of pixels and can differ from the GDI+ result of
        ' P_GetNeedPrintWIdth for the same text.
        rSize = System.Windows.Forms.TextRenderer.MeasureText( _
                                        MPG, _
                                        InString, _
                                        MPF _
                                        )
        stWidth = rSize.Width
        ' Mono's TextRenderer gives a string of spaces only one fixed width however long it is (GDI on Windows counts
        ' each space), so the padding loop below never ended for a blank string: measure spaces with their advance.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso InString <> "" AndAlso Trim(InString) = "" Then
            ' GenericTypographic drops the extra GDI+ padding and MeasureTrailingSpaces makes
            ' every space count, so the width grows with the number of spaces; 10000 is only a
            ' layout width large enough to keep the spaces on one line.
            Dim SF As New System.Drawing.StringFormat(System.Drawing.StringFormat.GenericTypographic)
            SF.FormatFlags = SF.FormatFlags Or System.Drawing.StringFormatFlags.MeasureTrailingSpaces
            stWidth = MPG.MeasureString(InString, MPF, 10000, SF).Width
            SF.Dispose()
        End If

        MPF.Dispose()
        MPG.Dispose()

        ' The result is in pixels at the bitmap's resolution, so any limit compared against it
        ' must use the same units.
        P_GetNeedPrintWidthTextVer = stWidth

    End Function

    ''' <summary>
    ''' Finds how many leading spaces fit before InString while the padded text stays no wider than
    ''' inDblMaxSize, measured with P_GetNeedPrintWidthTextVer. Mode "C" grows padding on both sides
    ''' to centre the text but returns only the left part; any other mode grows left padding only.
    ''' Every step re-measures the whole padded string, so the cost rises with the number of spaces
    ''' tried.
    ''' </summary>
    Public Function P_GetAddHeadSpaceFrmPrintWidth(ByVal InStrFontName As String, _
                                                   ByVal InStrFontSize As String, _
                                                   ByVal InString As String, _
                                                   ByVal inDblMaxSize As Double, _
                                                   ByVal InStrMode As String) As String

        Dim IntCount As Integer

        Dim BlnLoopEnd As Boolean
        Dim IntStartPosition As Integer
        Dim StrRetData As String = ""
        Dim StrSpace1 As String = ""

        ' Under Option Compare Text, "c" also selects the centring mode.
        If InStrMode = "C" Then
            '---------------------------------
            '---戻り値が欲しい場合（Compare）
            '---------------------------------
            BlnLoopEnd = False
            IntCount = 1
            Do Until BlnLoopEnd
                ' Int(IntCount / 2) halves the step count. Taking the helper's 1 as odd, as the
                ' branch comments mark it, count 1 gives " s", 2 gives " s ", 3 gives "  s " and 4
                ' gives "  s  ", so each step adds one space, alternately on the left and on the
                ' right.
                IntStartPosition = CInt(Int(IntCount / 2))
                If MjComStringProc.P_GetNumJudgeGusuKisu(IntCount) = 1 Then
                    '---奇数
                    StrSpace1 = Space(IntStartPosition + 1) & InString & Space(IntStartPosition)
                Else
                    '---偶数
                    StrSpace1 = Space(IntStartPosition) & InString & Space(IntStartPosition)
                End If
                ' The first padded string wider than the limit ends the loop, and the result keeps
                ' only IntStartPosition left spaces. If count 4 ("  s  ") is too wide, start is 2
                ' and "  s" is returned. If count 1 (" s") is already too wide, start is 0 and
                ' InString comes back unpadded.
                If MjComPrinter.P_GetNeedPrintWidthTextVer(InStrFontName, InStrFontSize, StrSpace1) > inDblMaxSize Then
                    StrRetData = Space(IntStartPosition) & InString

                    BlnLoopEnd = True
                    Exit Do
                Else
                    IntCount = IntCount + 1
                End If
            Loop
        Else
            '---------------------------------
            '---戻り値が欲しい場合（Compare）
            '---------------------------------
            BlnLoopEnd = False
            IntCount = 1
            Do Until BlnLoopEnd
                ' Count n measures n spaces plus the text. When that is too wide, n-1 spaces are
                ' returned, which is the longest padding that still fitted; if a single space
                ' already overflows, InString is returned unchanged.
                StrSpace1 = Space(IntCount) & InString
                If MjComPrinter.P_GetNeedPrintWidthTextVer(InStrFontName, InStrFontSize, StrSpace1) > inDblMaxSize Then
                    StrRetData = Space(IntCount - 1) & InString

                    BlnLoopEnd = True
                    Exit Do
                Else
                    IntCount = IntCount + 1
                End If
            Loop
        End If

        ' StrRetData is assigned only together with an Exit Do, so the returned text always ends
        ' with InString itself.
        P_GetAddHeadSpaceFrmPrintWidth = StrRetData

    End Function

    '==========================================================================================
    '   機能:   帳票用紙・印刷位置を取得する(INIファイルから)
    '   引数:   InStrPaperType      ：処理に対象の帳票区分
    '       :   OutDblYohakuUpper   ：処理対象の上余白(mm)
    '       :   OutDblYohakuLeft    ：処理対象の左余白(mm)
    '       : 　OutBlnTopStringUmu  :   上に帳票名を入れるか否か(Truクルー)
    '   備考:   
    '==========================================================================================
    Public Function P_PrinterGetOfPaper( _
                    ByVal InStrPaperType As String, _
                    ByRef OutDblYohakuUpper As Double, _
                    ByRef OutDblYohakuLeft As Double, _
                    ByRef OutBlnTopStringUmu As Boolean _
                    ) As String

        Dim StrPrinterUsing As String
        Dim StrRetData As String

        Dim StrYohakuUpper As String
        Dim StrYohakuLeft As String
        Dim StrDefaultPrinter As String
        Dim StrTOP_STRING As String

        Dim StrFWakuUmu As String
        Dim StrStatcola() As String
        Dim StartPosition As Integer
        Dim DefaultFile As Integer

        ' The current default printer name ("" when it is not valid) is the fallback for the
        ' PRINTER key read below.
        StrPrinterUsing = P_PrinterGetUsing()
        StrRetData = ""

        ' InStrPaperType must be numeric text here: it is compared with numbers, so VB converts it
        ' to Double first, and "041" therefore also matches 41.
        If InStrPaperType = 41 Or _
            InStrPaperType = 42 Or _
            InStrPaperType = 51 Or _
            InStrPaperType = 52 Then
            '----------------------------------------------
            '---請求請求書のとき（左・上・フラグを取得する）
            '----------------------------------------------
            StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType, _
                                                ObjCnKeyUeYohaku, "X")
            ' The "X" default means the UPPER key is absent, so margins, printer and the top-title
            ' flag come from built-in values instead. A UPPER value that is present but not
            ' numeric takes the Else path and becomes 10.
            If StrYohakuUpper = "X" Then
                ' The top title starts off and is switched on only for types 41 and 51 in the
                ' Select below.
                StrTOP_STRING = "0"
                Select Case InStrPaperType
                    Case "41"            '---05：請求書（請求内訳部分払１）---
                        '---払い金額部分払い項目部分払いを含む---
                        StartPosition = 2
                        DefaultFile = 2
                        StrTOP_STRING = "1"
                    Case "42"            '---05：請求書（請求内訳部分払２）---
                        '---払い金額部分払い項目部分払いを含む---
                        StartPosition = 4
                        DefaultFile = 3
                    Case "51"            '---05：請求書（請求内訳通常払１）---
                        '---払い金額通常払い項目部分払いを含まない---
                        StartPosition = 1
                        DefaultFile = 4
                        StrTOP_STRING = "1"
                    Case "52"            '---05：請求書（請求内訳通常払２）---
                        '---払い金額通常払い項目部分払いを含まない---
                        StartPosition = 3
                        DefaultFile = 5
                    Case "61"            '---06：請求内訳書---
                        '---払い金額通常払い項目部分払いを含む---
                        StartPosition = 5
                        DefaultFile = 5
                    Case "101"            '---整備請求書---
                        '---先―修・車検問わず---
                        StartPosition = 5
                        DefaultFile = 5
                    Case "102"          '---賃貸請求書---
                        StartPosition = 5
                        DefaultFile = 5
                    Case "103"            '---整備請求書---
                        '---先―修・車検問わず---
                        StartPosition = 5
                        DefaultFile = 5
                    Case "104"            '---賃貸請求書---
                        StartPosition = 5
                        DefaultFile = 5
                    Case "301"            '---見積書見積書---
                        StartPosition = 5
                        DefaultFile = 5
                    Case "311", "312"            '---事故見積書---
                        StartPosition = 5
                        DefaultFile = 5
                End Select

                ' P_GetPrintMarginInfo returns tab-separated text whose first two fields become
                ' the top and left margins; it needs at least two fields, or reading index 1
                ' fails.
                StrFWakuUmu = P_GetPrintMarginInfo(StartPosition)
                StrStatcola = StrFWakuUmu.Split(CChar(vbTab))
                StrYohakuUpper = StrStatcola(0)
                StrYohakuLeft = StrStatcola(1)
                ' In this built-in case the printer name comes from
                ' MjComTranslator.P_TransGetDefaultFile with DefaultFile, not from the current
                ' default printer.
                StrDefaultPrinter = MjComTranslator.P_TransGetDefaultFile(DefaultFile)
            Else
                ' Appending a space and trimming turns Nothing into "" before IsNumeric, so a
                ' missing or blank value falls back to 10 like any other non-number.
                If Not IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
                    StrYohakuUpper = "10"
                End If
                StrYohakuLeft = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                    ObjCnAppKeyHaed & InStrPaperType, _
                                                    ObjCnKeyUeHidari, "X")
                If Not IsNumeric(Trim(StrYohakuLeft & Space(1))) Then
                    StrYohakuLeft = "10"
                End If
                ' When the PRINTER key is missing, the default printer name found by
                ' P_PrinterGetUsing is used.
                StrDefaultPrinter = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                        ObjCnAppKeyHaed & InStrPaperType, _
                                                        ObjCnKeyPrinter, _
                                                        StrPrinterUsing)
                StrTOP_STRING = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                    ObjCnAppKeyHaed & InStrPaperType, _
                                                    ObjCnKeyTopStringUmu, "X")
                ' A non-numeric TOP_STRING is forced to "0", which later means no title at the
                ' top.
                If Not IsNumeric(Trim(StrTOP_STRING & Space(1))) Then
                    StrTOP_STRING = "0"
                End If
            End If
        Else
            '---------------------------------
            '---請求書以外
            '---------------------------------
            StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType, _
                                                ObjCnKeyUeYohaku, "X")
            ' A missing or non-numeric UPPER takes a per-type default in millimetres: for example
            ' 401 gives 27 top (and 22 left below), 311 or 312 gives 7, and unlisted types get 10.
            If Not IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
                Select Case InStrPaperType       '---- 印刷 ----
                    '### 60 #### 調査・参考資料
                    Case "61"            '---06：請求内訳書---
                        '---払い金額通常払い項目部分払いを含む---
                        StrYohakuUpper = "20"       '20110613
                    Case "62"          ' Rpt_Sys_62  修正点　賃貸見積書
                        StrYohakuUpper = "20"
                        '### 63 #### 均等表
                    Case "63"         ' Rpt_Sys_63 修正点
                        StrYohakuUpper = "20"       '20110626
                        '### 100 #### 整備
                    Case "101"          ' Rpt_Sys_101  修正点　整備請求書
                        StrYohakuUpper = "10"       '照会番号欄の追加対応(2013/11/6)
                    Case "102"          ' Rpt_Sys_102  修正点
                        StrYohakuUpper = "10"       '照会番号欄の追加対応(2013/11/6)
                    Case "103"          ' Rpt_Sys_103  修正点整備請求一覧見積書
                        StrYohakuUpper = "10"
                    Case "104"          ' Rpt_Sys_104  修正点 整備預り書
                        StrYohakuUpper = "10"     '照会番号欄の追加対応(2013/11/6)
                        '### 300 #### 鈑金
                    Case "301"          '---15：見積書依頼書---
                        '---先―修・車検問わず---
                        StrYohakuUpper = "20"
                    Case "311", "312"          '---15：事故見積書---20180403 追加（事故見積書）
                        '---先―修・車検問わず---
                        StrYohakuUpper = "7"
                        '---- ※ <<400>> 追加(2013-01-23)
                    Case "401"          '--- <400> rpt_Sys401 ご入金のお願い
                        StrYohakuUpper = "27"
                    Case "402"          '--- <400> rpt_Sys402 残額領収書（詳細）
                        StrYohakuUpper = "23"
                    Case "403"          '--- <400> rpt_Sys403 残額領収書（サマリー）
                        StrYohakuUpper = "30"
                    Case "404"          '--- <400> rpt_Sys404 請求書（保険会社別）
                        StrYohakuUpper = "30"
                    Case Else
                        StrYohakuUpper = "10"
                End Select
            End If
            ' The left margin is read and checked on its own, so an INI section can set one margin
            ' and leave the other to the type default.
            StrYohakuLeft = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType, _
                                                ObjCnKeyUeHidari, "X")
            If Not IsNumeric(Trim(StrYohakuLeft & Space(1))) Then
                Select Case InStrPaperType       '---- 印刷 ----
                    '### 60 #### 調査・参考資料
                    Case "61"            '---06：請求内訳書---
                        '---払い金額通常払い項目部分払いを含む---
                        StrYohakuLeft = "20"       '20110613
                    Case "62"          ' Rpt_Sys_62  修正点　賃貸見積書
                        StrYohakuLeft = "20"
                    Case "63"          ' Rpt_Sys_63 均等表  20110626
                        StrYohakuLeft = "20"
                        '### 100 #### 整備
                    Case "101"          ' Rpt_Sys_101  修正点　整備請求書
                        StrYohakuLeft = "10"       '照会番号欄の追加対応(2013/11/6)
                    Case "102"          ' Rpt_Sys_102  修正点
                        StrYohakuLeft = "10"       '照会番号欄の追加対応(2013/11/6)
                    Case "103"          ' Rpt_Sys_103  修正点整備請求一覧見積書
                        StrYohakuLeft = "10"
                    Case "104"          ' Rpt_Sys_104  修正点 整備預り書
                        StrYohakuLeft = "10"       '照会番号欄の追加対応(2013/11/6)
                        '### 300 #### 鈑金
                    Case "301"          '---15：見積書依頼書---
                        '---先―修・車検問わず---
                        StrYohakuLeft = "25"
                    Case "311", "312"          '---15：事故見積書---20180624
                        '---先―修・車検問わず---
                        StrYohakuLeft = "6"
                        '---- ※ <<400>> 追加(2013-01-23)
                    Case "401"          '--- <400> rpt_Sys401 ご入金のお願い
                        StrYohakuLeft = "22"
                    Case "402"          '--- <400> rpt_Sys402 残額領収書（詳細）
                        StrYohakuLeft = "23"
                    Case "403"          '--- <400> rpt_Sys403 残額領収書（サマリー）
                        StrYohakuLeft = "33"
                    Case "404"          '--- <400> rpt_Sys404 請求書（保険会社別）
                        StrYohakuLeft = "28"
                    Case Else
                        StrYohakuLeft = "10"
                End Select
            End If
            ' Outside the invoice types the printer and top-title keys are always read from the
            ' INI file, each with its own fallback.
            StrDefaultPrinter = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                    ObjCnAppKeyHaed & InStrPaperType, _
                                                    ObjCnKeyPrinter, _
                                                    StrPrinterUsing)
            StrTOP_STRING = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType, _
                                                ObjCnKeyTopStringUmu, "X")
            If Not IsNumeric(Trim(StrTOP_STRING & Space(1))) Then
                StrTOP_STRING = "0"
            End If
        End If

        ' Both margins go back to the caller through the ByRef parameters, and the printer name is
        ' the function result.
        OutDblYohakuUpper = CDbl(StrYohakuUpper)
        OutDblYohakuLeft = CDbl(StrYohakuLeft)
        P_PrinterGetOfPaper = StrDefaultPrinter
        '--------------------------------------------------------------------------
        '----2013-09-30  見積時、上に印刷内容を入れるか否か（上から印字）
        '----    Default True　false = 中央印字　て事になる（１行空く）
        '--------------------------------------------------------------------------
        If StrTOP_STRING = "0" Then
            OutBlnTopStringUmu = False
        Else
            OutBlnTopStringUmu = True
        End If

    End Function

    '==========================================================================================
    '   機能:   帳票設定の照会
    '   引数:   InStrPaperType      ：帳票設定取得区分
    '       :   InBlnWakuUmu        ：罫線あり（true）
    '   備考:   
    '   更新：2010-04-01，INIファイルへの書き込みフォーマット修正
    '==========================================================================================
    Public Function P_PrinterGetOfSetting( _
                    ByVal InStrPaperType As String, _
                    ByVal InBlnWakuUmu As Boolean _
                    ) As Boolean
        Dim StrFWakuUmu As String
        Dim StrPrinterUsing As String
        Dim StrDefaultPrinter As String
        '------------------------------------------------
        '---見積書（元見積書）用處理（請求請求書を除く）
        '------------------------------------------------
        Dim StrYohakuUpper As String
        Dim StrYohakuLeft As String
        Dim StrTOP_STRING As String

        Dim StrStatcola() As String
        Dim StartPosition As Integer
        Dim DefaultFile As Integer

        ' The framed variant gets "W" appended to every section name, so settings with and without
        ' frame lines are stored apart and never share values.
        If InBlnWakuUmu Then
            StrFWakuUmu = "W"
        Else
            StrFWakuUmu = ""
        End If

        StrPrinterUsing = P_PrinterGetUsing()

        '-----初期値設定
        P_PrinterGetOfSetting = True

        ' This check compares strings, unlike P_PrinterGetOfPaper, so only the exact texts "41",
        ' "42", "51" and "52" take the built-in path.
        If InStrPaperType = "41" Or _
            InStrPaperType = "42" Or _
            InStrPaperType = "51" Or _
            InStrPaperType = "52" Then
            '----------------------------------------------
            '---請求請求書のとき（左・上・フラグを取得する）
            '----------------------------------------------
            StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                ObjCnKeyUeYohaku, "X")
            ' A missing UPPER key in the type's section, including its "W" suffix, switches to the
            ' built-in margins; as in P_PrinterGetOfPaper, types 41 and 51 get the top title.
            If StrYohakuUpper = "X" Then
                StrTOP_STRING = "0"
                Select Case InStrPaperType
                    Case "41"            '---05：請求書（請求内訳部分払１）---
                        '---払い金額部分払い項目部分払いを含む---
                        StartPosition = 2
                        DefaultFile = 2
                        StrTOP_STRING = "1"
                    Case "42"            '---05：請求書（請求内訳部分払２）---
                        '---払い金額部分払い項目部分払いを含む---
                        StartPosition = 4
                        DefaultFile = 3
                    Case "51"            '---05：請求書（請求内訳通常払１）---
                        '---払い金額通常払い項目部分払いを含まない---
                        StartPosition = 1
                        DefaultFile = 4
                        StrTOP_STRING = "1"
                    Case "52"            '---05：請求書（請求内訳通常払２）---
                        '---払い金額通常払い項目部分払いを含まない---
                        StartPosition = 3
                        DefaultFile = 5
                End Select

                ' Same tab-separated margin source as P_PrinterGetOfPaper: field 0 is the top
                ' margin and field 1 the left margin.
                StrStatcola = P_GetPrintMarginInfo(StartPosition).Split(CChar(vbTab))
                StrYohakuUpper = StrStatcola(0)
                StrYohakuLeft = StrStatcola(1)
                StrDefaultPrinter = MjComTranslator.P_TransGetDefaultFile(DefaultFile)
            Else
                If Not IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
                    StrYohakuUpper = "10"
                End If
                StrYohakuLeft = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                    ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                    ObjCnKeyUeHidari, "X")
                If Not IsNumeric(Trim(StrYohakuLeft & Space(1))) Then
                    StrYohakuLeft = "10"
                End If
                StrDefaultPrinter = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                        ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                        ObjCnKeyPrinter, _
                                                        StrPrinterUsing)
                StrTOP_STRING = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                    ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                    ObjCnKeyTopStringUmu, "X")
                If Not IsNumeric(Trim(StrTOP_STRING & Space(1))) Then
                    StrTOP_STRING = "0"
                End If
            End If
        Else
            '---------------------------------
            '---請求書以外
            '---------------------------------
            StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                ObjCnKeyUeYohaku, "X")
            ' This default table also covers the types 11–33: 13 top for 11, 12, 21, 22, 31, 32
            ' and 11 top for 13, 23, 33. All other values match P_PrinterGetOfPaper.
            If Not IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
                Select Case InStrPaperType       '---- 印刷 ----
                    '### 60 #### 調査・参考資料
                    Case "61"            '---06：請求内訳書---
                        '---払い金額通常払い項目部分払いを含む---
                        StrYohakuUpper = "20"       '20110613
                    Case "62"          ' Rpt_Sys_62  修正点　賃貸見積書
                        StrYohakuUpper = "20"
                        '### 63 #### 均等表
                    Case "63"         ' Rpt_Sys_63 修正点
                        StrYohakuUpper = "20"       '20110626
                        '### 100 #### 整備
                    Case "101"          ' Rpt_Sys_101  修正点　見積書依頼書
                        StrYohakuUpper = "10"
                    Case "102"          ' Rpt_Sys_102  修正点
                        StrYohakuUpper = "10"
                    Case "103"          ' Rpt_Sys_103  修正点整備請求一覧見積書
                        StrYohakuUpper = "10"
                    Case "104"          ' Rpt_Sys_104  修正点 整備預り書
                        StrYohakuUpper = "10"
                        '### 300 #### 鈑金
                    Case "301"          '---15：見積書依頼書---
                        '---先―修・車検問わず---
                        StrYohakuUpper = "20"
                    Case "311", "312"          '---15：事故見積書---
                        '---先―修・車検問わず---
                        StrYohakuUpper = "7"
                    Case "11", "12", "21", "22", "31", "32"
                        StrYohakuUpper = "13"
                    Case "13", "23", "33"
                        StrYohakuUpper = "11"
                    Case "401"          '--- <400> rpt_Sys401 ご入金のお願い
                        StrYohakuUpper = "27"
                    Case "402"          '--- <400> rpt_Sys402 残額領収書（詳細）
                        StrYohakuUpper = "23"
                    Case "403"          '--- <400> rpt_Sys403 残額領収書（サマリー）
                        StrYohakuUpper = "30"
                    Case "404"          '--- <400> rpt_Sys404 請求書（保険会社別）
                        StrYohakuUpper = "30"
                    Case Else
                        StrYohakuUpper = "10"
                End Select
            End If
            StrYohakuLeft = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                ObjCnKeyUeHidari, "X")
            ' All nine types from 11 to 33 share a default left margin of 20.
            If Not IsNumeric(Trim(StrYohakuLeft & Space(1))) Then
                Select Case InStrPaperType       '---- 印刷 ----
                    '### 60 #### 調査・参考資料
                    Case "61"            '---06：請求内訳書---
                        '---払い金額通常払い項目部分払いを含む---
                        StrYohakuLeft = "20"       '20110613
                    Case "62"          ' Rpt_Sys_62  修正点　賃貸見積書
                        StrYohakuLeft = "20"
                    Case "63"          ' Rpt_Sys_63 均等表  20110626
                        StrYohakuLeft = "20"
                        '### 100 #### 整備
                    Case "101"          ' Rpt_Sys_101  修正点　見積書依頼書
                        StrYohakuLeft = "10"
                    Case "102"          ' Rpt_Sys_102  修正点
                        StrYohakuLeft = "10"
                    Case "103"          ' Rpt_Sys_103  修正点整備請求一覧見積書
                        StrYohakuLeft = "10"
                    Case "104"          ' Rpt_Sys_104  修正点 整備預り書
                        StrYohakuLeft = "10"
                        '### 300 #### 鈑金
                    Case "301"          '---15：見積書依頼書---
                        '---先―修・車検問わず---
                        StrYohakuLeft = "25"
                    Case "311", "312"          '---15：事故見積書---
                        '---先―修・車検問わず---
                        StrYohakuLeft = "6"
                    Case "11", "12", "13", "21", "22", "23", "31", "32", "33"
                        StrYohakuLeft = "20"
                    Case "401"          '--- <400> rpt_Sys401 ご入金のお願い
                        StrYohakuLeft = "22"
                    Case "402"          '--- <400> rpt_Sys402 残額領収書（詳細）
                        StrYohakuLeft = "23"
                    Case "403"          '--- <400> rpt_Sys403 残額領収書（サマリー）
                        StrYohakuLeft = "33"
                    Case "404"          '--- <400> rpt_Sys404 請求書（保険会社別）
                        StrYohakuLeft = "28"
                    Case Else
                        StrYohakuLeft = "10"
                End Select
            End If
            StrDefaultPrinter = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                    ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                    ObjCnKeyPrinter, _
                                                    StrPrinterUsing)
            StrTOP_STRING = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                                ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                                                ObjCnKeyTopStringUmu, "X")
            If Not IsNumeric(Trim(StrTOP_STRING & Space(1))) Then
                StrTOP_STRING = "0"
            End If
        End If

        '見積書印刷設定
        PubDblTopMargine = CDbl(StrYohakuUpper)
        ' Results go into shared globals rather than parameters, and P_PrinterPutOfSetting writes
        ' these same globals back, so a caller can change them in between and save them.
        PubDblLeftMargine = CDbl(StrYohakuLeft)
        PubStrUsingPrinter = StrDefaultPrinter

        '--------------------------------------------------------------------------
        '----2013-09-30  見積時、上に印刷内容を入れるか否か（上から印字）
        '----    Default True　false = 中央印字　て事になる（１行空く）
        '--------------------------------------------------------------------------
        If StrTOP_STRING = "0" Then
            PubBlnTopInfomation = False
        Else
            PubBlnTopInfomation = True
        End If
        '----------------------------
        '---帳票タイプ（お客様TEL）
        '----------------------------
        Select Case InStrPaperType
            ' Invoice types are renamed 51→1, 41→2, 52→3, 42→4 for every section read from here
            ' on. InStrPaperType is ByVal, so the caller's value is unchanged, and every later
            ' test on "1" to "4" refers to these invoice types.
            Case "41", "42", "51", "52"
                Select Case InStrPaperType
                    Case "51"
                        InStrPaperType = "1"
                    Case "41"
                        InStrPaperType = "2"
                    Case "52"
                        InStrPaperType = "3"
                    Case "42"
                        InStrPaperType = "4"
                End Select
        End Select

        ' The customer phone flag stays on unless RPT_TYPE is present and is not "1"; a missing
        ' key reads as "1".
        PubBlnCustomerTel = True
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "margine.ini", _
                                            ObjCnAppKeyHaed & InStrPaperType & "_CustTel" & StrFWakuUmu, _
                                            ObjCnKeyRptType, "1")
        If Trim(StrYohakuUpper & "") = "1" Then
            PubBlnCustomerTel = True
        Else
            PubBlnCustomerTel = False
        End If
        '==============================================================
        '---印刷方向は縦だけなので
        '==============================================================
        PubStrOrientation = "0"

        '----------------------------
        '---自社上
        '----------------------------
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                                            ObjCnKeyFontName, "")
        ' A blank or missing FontName falls back to a fixed default font name.
        If Trim(StrYohakuUpper & Space(1)) <> "" Then
            PubStrFontNameJisha1 = StrYohakuUpper
        Else
            PubStrFontNameJisha1 = "ＭＳ 明朝"
        End If
        PubDblFontSizeJisha1 = 10

        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                                            ObjCnKeyFontSize, "10")
        ' The size starts at 10 and is replaced only by a positive number, so "0", "-3" or "abc"
        ' keep 10.
        If IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
            If CDbl(StrYohakuUpper) > 0 Then
                PubDblFontSizeJisha1 = CDbl(StrYohakuUpper)
            End If
        End If

        ' Bold and italic are reset before each read and become True only for the exact value "1".
        PubBlnFontBoldJisha1 = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                                            ObjCnKeyFontBold, "0")
        If Trim(StrYohakuUpper & Space(1)) = "1" Then
            PubBlnFontBoldJisha1 = True
        End If

        PubBlnFontItalicJisha1 = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                                            ObjCnKeyFontItalic, "0")
        If Trim(StrYohakuUpper & Space(1)) = "1" Then
            PubBlnFontItalicJisha1 = True
        End If
        '----------------------------
        '---自社下
        '----------------------------
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                                            ObjCnKeyFontName, "")
        ' The lower block reads the "_2" section with the same fallbacks as the upper block.
        If Trim(StrYohakuUpper & Space(1)) <> "" Then
            PubStrFontNameJisha2 = StrYohakuUpper
        Else
            PubStrFontNameJisha2 = "ＭＳ 明朝"
        End If
        PubDblFontSizeJisha2 = 10

        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                                            ObjCnKeyFontSize, "10")
        If IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
            If CDbl(StrYohakuUpper) > 0 Then
                PubDblFontSizeJisha2 = CDbl(StrYohakuUpper)
            End If
        End If

        PubBlnFontBoldJisha2 = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                                            ObjCnKeyFontBold, "0")
        If Trim(StrYohakuUpper & Space(1)) = "1" Then
            PubBlnFontBoldJisha2 = True
        End If

        PubBlnFontItalicJisha2 = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                                            ObjCnKeyFontItalic, "0")
        If Trim(StrYohakuUpper & Space(1)) = "1" Then
            PubBlnFontItalicJisha2 = True
        End If
        '----------------------------
        '---相手先
        '----------------------------
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                                            ObjCnKeyFontName, "")
        If Trim(StrYohakuUpper & Space(1)) <> "" Then
            PubStrFontNameAdrs = StrYohakuUpper
        Else
            PubStrFontNameAdrs = "ＭＳ 明朝"
        End If
        ' The address font defaults to size 9, not 10.
        PubDblFontSizeAdrs = 9

        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                                            ObjCnKeyFontSize, "9")
        If IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
            If CDbl(StrYohakuUpper) > 0 Then
                PubDblFontSizeAdrs = CDbl(StrYohakuUpper)
            End If
        End If

        PubBlnFontBoldAdrs = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                                            ObjCnKeyFontBold, "0")
        If Trim(StrYohakuUpper & Space(1)) = "1" Then
            PubBlnFontBoldAdrs = True
        End If

        PubBlnFontItalicAdrs = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                                            ObjCnKeyFontItalic, "0")
        If Trim(StrYohakuUpper & Space(1)) = "1" Then
            PubBlnFontItalicAdrs = True
        End If
        '----------------------
        '---住所表示スタイル
        '----------------------
        PubIntPutStyleAdrs = 0
        ' AddressStyle is read from the "_2" section, not from "_Adrs". A missing, non-numeric or
        ' out-of-range value leaves 0, which triggers the per-type default below.
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                                            ObjCnKeyAddressStyle, "X")
        If IsNumeric(Trim(StrYohakuUpper & Space(1))) Then
            ' CInt rounds, so "17.4" is accepted as 17, while "17.6" becomes 18 and is rejected.
            If CInt(Trim(StrYohakuUpper & Space(1))) >= 1 And CInt(Trim(StrYohakuUpper & Space(1))) <= 17 Then
                PubIntPutStyleAdrs = CInt(Trim(StrYohakuUpper & Space(1)))
            End If
        End If

        ' Defaults: renamed invoice types 2 and 4 get style 1, types 1 and 3 get style 2, and
        ' every other type gets 10.
        If PubIntPutStyleAdrs = 0 Then
            '---初期値
            Select Case InStrPaperType
                Case "2", "4"
                    PubIntPutStyleAdrs = 1
                Case "1", "3"
                    PubIntPutStyleAdrs = 2
                Case Else
                    PubIntPutStyleAdrs = 10
            End Select
        End If
        ' Styles are then folded onto what each layout takes: for types 1, 2 and 4, styles 12 and
        ' 13 become 2; for type 3, most styles map into 5–8. Trace: type "52" is renamed "3", has
        ' no AddressStyle so it defaults to 2, and 2 then becomes 6. Unlisted values pass through
        ' unchanged.
        Select Case InStrPaperType
            Case "1", "2", "4"
                '---4行
                Select Case PubIntPutStyleAdrs
                    Case 12
                        PubIntPutStyleAdrs = 2
                    Case 13
                        PubIntPutStyleAdrs = 2
                End Select
            Case "3"
                '---3行
                Select Case PubIntPutStyleAdrs
                    Case 1
                        PubIntPutStyleAdrs = 5
                    Case 2
                        PubIntPutStyleAdrs = 6
                    Case 3
                        PubIntPutStyleAdrs = 7
                    Case 4
                        PubIntPutStyleAdrs = 8
                    Case 10
                        PubIntPutStyleAdrs = 5
                    Case 11
                        PubIntPutStyleAdrs = 7
                    Case 12
                        PubIntPutStyleAdrs = 6
                    Case 13
                        PubIntPutStyleAdrs = 6
                    Case 14
                        PubIntPutStyleAdrs = 6
                    Case 15
                        PubIntPutStyleAdrs = 8
                End Select
        End Select

        ' The space after the postal code is on only for "1", and it is cleared again for type 3
        ' (invoice 52) whatever the file says.
        PubBlnAdrsPnSpace = False
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                                            ObjCnKeyPostNoFollowingSpace, "0")
        If Trim(StrYohakuUpper & "") = "1" Then
            PubBlnAdrsPnSpace = True
        End If
        If InStrPaperType = "3" And PubBlnAdrsPnSpace Then
            '---3行の時は強制的にない
            PubBlnAdrsPnSpace = False
        End If
        '--------------------------------
        '---スタートポジション
        '--------------------------------
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_SP" & StrFWakuUmu, _
                                            ObjCnKeyStartPositionKbn, "2")
        ' Only "1" or "2" is taken, and a missing key reads as "2". Any other value leaves
        ' PubIntStartPositionKbn as it was before this call, because nothing here resets it.
        If Trim(StrYohakuUpper & "") = "1" _
            Or Trim(StrYohakuUpper & "") = "2" Then
            PubIntStartPositionKbn = CInt(Int(Trim(StrYohakuUpper & "")))
        End If
        StrYohakuUpper = ComMjAPI.P_IniRead(PubStrCurrentPath & "CarPrn08.ini", _
                                            ObjCnKeyFontInfoHD & InStrPaperType & "_SP" & StrFWakuUmu, _
                                            ObjCnKeyStartPositionSize, "1")
        ' Any numeric value is accepted for the start size, including 0 or negative numbers;
        ' non-numeric text falls back to 1.
        If IsNumeric(Trim(StrYohakuUpper & "")) Then
            PubDblStrrtPositonMM = CDbl(Trim(StrYohakuUpper & ""))
        Else
            '---初期値
            PubDblStrrtPositonMM = 1
        End If
        '-------------------------------------------------------------------------
        '---自社名オフセット印刷設定  2016-03 追加
        '-------------------------------------------------------------------------
        PubBlnJishaNmPrintPicture = False
        ' The picture flags are cleared on every call, so they are True only when the lookup below
        ' succeeds during this call.
        PubStrJishaNmPrintPictureFile = ""
        ' The lookup runs only when the stored user name and postal code equal the literal values
        ' here and the type is one of 101, 102, 104, 201, 202 or 204, compared as numbers.
        If PubStr_UserName1 = "サンプル工房株式会社" _
            And PubStr_PostNo = "000-0000" _
            And (InStrPaperType = 101 _
            Or InStrPaperType = 102 _
            Or InStrPaperType = 104 _
            Or InStrPaperType = 201 _
            Or InStrPaperType = 202 _
            Or InStrPaperType = 204) Then

            Dim BlnCloseData As Boolean     'false = クローズ不要（クローズされていた）

            BlnCloseData = False
            ' The query runs only on the path where this method opens the read-only database
            ' itself; when PubBlnOpenModeDataRo is already True, the picture flags stay False.
            If PubBlnOpenModeDataRo = False Then
                If P_JetMdbOpenDataMDBRO(True) = False Then
                    ' If the database fails to open, a message is shown and the method carries on
                    ' with the picture flags False.
                    S_MsgBox("データベースOPENエラー" & vbCrLf &
                             "処理を中止します。", "S", 1)
                Else
                    '---クローズの必要有
                    BlnCloseData = True

                    Dim StrSql As String
                    Dim StrSQLFrom As String
                    Dim StrSQLWhere As String
                    Dim StrSQLOrderBy As String
                    Dim StrSQLAll As String
                    Dim CmDat As System.Data.OleDb.OleDbCommand
                    Dim RtDat As System.Data.OleDb.OleDbDataReader

                    '---印刷マスタ（６０００番台）
                    StrSql = "SELECT TblMfCarEtc.* "
                    StrSQLFrom = "FROM TblMfCarEtc "
                    ' OleDb binds parameters by position, so the "?" placeholder takes the single
                    ' value added below, and "@DtlKey" only labels it.
                    StrSQLWhere = "WHERE (GrpCd = 6000) and (DtlKey = ?) "
                    StrSQLOrderBy = "ORDER BY DtlKey"
                    StrSQLAll = StrSql & StrSQLFrom & StrSQLWhere & StrSQLOrderBy
                    CmDat = New System.Data.OleDb.OleDbCommand(StrSQLAll, PubCnDatRo)
                    CmDat.Parameters.AddWithValue("@DtlKey", CInt(InStrPaperType))
                    RtDat = CmDat.ExecuteReader()
                    '-------------------------------------
                    Try
                        ' Only the first row is read; HasRows covers the case where the master has
                        ' no row for this type.
                        RtDat.Read()
                        If RtDat.HasRows Then
                            ' The picture is used only when Suryo is "1", Name2 holds a file name,
                            ' and Dir finds that file under PubStrDataPath; in every other case
                            ' the flags stay False.
                            If Trim(RtDat.Item("Suryo").ToString & "") = "1" _
                                And Trim(RtDat.Item("Name2").ToString & "") <> "" Then
                                If Dir(PubStrDataPath & Trim(RtDat.Item("Name2").ToString & "")) <> "" Then
                                    PubBlnJishaNmPrintPicture = True
                                    PubStrJishaNmPrintPictureFile = PubStrDataPath & Trim(RtDat.Item("Name2").ToString & "")
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    End Try

                    ' The reader and command are released before the connection that this method
                    ' opened is closed.
                    RtDat.Close()
                    CmDat.Dispose()

                    If BlnCloseData Then
                        '---クローズの必要アリ
                        '---データクローズ
                        Call S_JetMdbCloseDataMdbRO()
                    End If

                End If
            End If
        End If

    End Function

    '==========================================================================================
    '   機能:   帳票設定：書き込み
    '   引数:   InStrPaperType      ：帳票設定書き込み区分
    '       :   InBlnWakuUmu        ：罫線あり（true）
    '   備考:   
    '   更新：2010-04-01，INIファイルへの書き込みフォーマット修正
    '==========================================================================================
    Public Function P_PrinterPutOfSetting( _
                    ByVal InStrPaperType As String, _
                    ByVal InBlnWakuUmu As Boolean _
                    ) As Boolean
        ' Writes back every global that P_PrinterGetOfSetting loads, under the same sections and
        ' keys. The "W" suffix has to match the flag used when reading, or the values land in the
        ' other variant's sections.
        Dim StrFWakuUmu As String
        If InBlnWakuUmu Then
            StrFWakuUmu = "W"
        Else
            StrFWakuUmu = ""
        End If
        '° 見積書（見積依頼書改）のときの書き込み
        P_PrinterPutOfSetting = True

        '見積書印刷設定
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                        ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                        ObjCnKeyUeYohaku, PubDblTopMargine.ToString)

        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                        ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                        ObjCnKeyUeHidari, PubDblLeftMargine.ToString)

        ' The stored PRINTER value is PubStrUsingPrinter; on the next read, only a missing key
        ' falls back to the current default printer.
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                        ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                        ObjCnKeyPrinter, PubStrUsingPrinter)

        ' TOP_STRING is stored as "1" or "0", which the readers turn back into True and False.
        If PubBlnTopInfomation Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                ObjCnKeyTopStringUmu, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                ObjCnAppKeyHaed & InStrPaperType & StrFWakuUmu, _
                ObjCnKeyTopStringUmu, "0")
        End If
        '----------------------------
        '---帳票タイプ（お客様TEL）
        '----------------------------
        Select Case InStrPaperType
            ' Same 51→1, 41→2, 52→3, 42→4 renaming as in P_PrinterGetOfSetting. It must stay
            ' identical, or the sections written here would not be the ones read back.
            Case "41", "42", "51", "52"
                Select Case InStrPaperType
                    Case "51"
                        InStrPaperType = "1"
                    Case "41"
                        InStrPaperType = "2"
                    Case "52"
                        InStrPaperType = "3"
                    Case "42"
                        InStrPaperType = "4"
                End Select
        End Select
        '-------------------------------------------------------
        '---書き込みだけ（存在しないデータはこれで作成される）
        '-------------------------------------------------------
        If PubBlnCustomerTel Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                ObjCnAppKeyHaed & InStrPaperType & "_CustTel" & StrFWakuUmu, _
                ObjCnKeyRptType, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "margine.ini", _
                ObjCnAppKeyHaed & InStrPaperType & "_CustTel" & StrFWakuUmu, _
                ObjCnKeyRptType, "0")
        End If
        '-------------------------------
        '---上　印字領域・フォントサイズ
        '-------------------------------
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
            ObjCnKeyFontName, PubStrFontNameJisha1)
        '
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
            ObjCnKeyFontSize, PubDblFontSizeJisha1.ToString)
        '
        If PubBlnFontBoldJisha1 Then
            ' Booleans are written as "1" or "0", matching the reader's exact test for "1".
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                ObjCnKeyFontBold, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                ObjCnKeyFontBold, "0")
        End If
        '
        If PubBlnFontItalicJisha1 Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                ObjCnKeyFontItalic, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_1" & StrFWakuUmu, _
                ObjCnKeyFontItalic, "0")
        End If
        '----------------------------
        '---下　印字領域・フォントサイズ
        '----------------------------
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
            ObjCnKeyFontName, PubStrFontNameJisha2)
        '
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
            ObjCnKeyFontSize, PubDblFontSizeJisha2.ToString)
        '
        If PubBlnFontBoldJisha2 Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                ObjCnKeyFontBold, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                ObjCnKeyFontBold, "0")
        End If
        '
        If PubBlnFontItalicJisha2 Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                ObjCnKeyFontItalic, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                ObjCnKeyFontItalic, "0")
        End If
        '----------------------------
        '---相手先印字領域・フォントサイズ
        '----------------------------
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
            ObjCnKeyFontName, PubStrFontNameAdrs)
        '
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
            ObjCnKeyFontSize, PubDblFontSizeAdrs.ToString)
        '
        If PubBlnFontBoldAdrs Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                ObjCnKeyFontBold, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                ObjCnKeyFontBold, "0")
        End If
        '
        If PubBlnFontItalicAdrs Then
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                ObjCnKeyFontItalic, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_Adrs" & StrFWakuUmu, _
                ObjCnKeyFontItalic, "0")
        End If
        '==========================================================
        '---相手先住所のスタイル
        '==========================================================
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
            ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
            ObjCnKeyAddressStyle, PubIntPutStyleAdrs.ToString)
        '==========================================================
        '---住所郵便番号の後のスペース有無
        '==========================================================
        If PubBlnAdrsPnSpace Then
            ' For type 3 the reader forces this flag off, so a "1" written here has no effect when
            ' read back for that type.
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                ObjCnKeyPostNoFollowingSpace, "1")
        Else
            Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                ObjCnKeyFontInfoHD & InStrPaperType & "_2" & StrFWakuUmu, _
                ObjCnKeyPostNoFollowingSpace, "0")
        End If
        '==========================================================
        '---印字スタートポジション
        '==========================================================
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                    ObjCnKeyFontInfoHD & InStrPaperType & "_SP" & StrFWakuUmu, _
                    ObjCnKeyStartPositionKbn, CStr(PubIntStartPositionKbn))
        ' The start position kind and size are written as they stand; on reading, only "1" or "2"
        ' is accepted for the kind, and any number for the size.
        Call ComMjAPI.P_IniWrite(PubStrCurrentPath & "CarPrn08.ini", _
                    ObjCnKeyFontInfoHD & InStrPaperType & "_SP" & StrFWakuUmu, _
                    ObjCnKeyStartPositionSize, CStr(PubDblStrrtPositonMM))
        '-------------------------------------------------------------------------
        '---自社名オフセット印刷設定は何もしない
        '----（単に更新（隠し）として残している  2016-03 追加
        '-------------------------------------------------------------------------

    End Function

    '==========================================================================================
    '   機能:   帳票用紙　デフォルトプリンター名称を取得する
    '   引数:   　
    '   備考:   デフォルトプリンターは印刷対象の用紙サイズを自動で選択するため名称を合わせる
    '==========================================================================================
    Public Function P_PrinterGetUsing() As String
        Dim StrReturn As String = ""
        ' A new PrintDocument starts with the system default printer in its settings, so its
        ' PrinterName is the current default.
        Dim PD As System.Drawing.Printing.PrintDocument = New System.Drawing.Printing.PrintDocument()   '----印刷に使用するオブジェクトの作成
        If PD.PrinterSettings.IsValid Then                  '---プリンターが有効かを調べる
            ' Appending "" turns a Nothing name into an empty string; an invalid setting (for
            ' example no printer installed) also yields "".
            StrReturn = PD.PrinterSettings.PrinterName & ""  '---デフォルトプリンターを調べる
        Else
            StrReturn = ""
        End If

        P_PrinterGetUsing = StrReturn
    End Function

    '==========================================================================================
    '   機能:   デフォルトプリンターを設定する
    '   引数:   InStrPrinterName   :   設定するプリンター名称
    '   備考:   デフォルトプリンターは印刷対象の用紙サイズを自動で選択するため名称を合わせる
    '==========================================================================================
    Public Function P_PrinterSetUsing(ByVal InStrPrinterName As String) As Boolean

        ' Sets the Windows default printer through the WScript.Network COM object, called
        ' late-bound. Returns True when the printer was already the default or the change left a
        ' default printer in place.
        ' Mono has no COM WScript.Network (GetTypeFromProgID throws): stubs/Wsh's WshNetworkCups stands in for it.
        Dim typ As Type = If(Type.GetType("Mono.Runtime") Is Nothing, Type.GetTypeFromProgID("WScript.Network"), GetType(WshNetworkCups))   '---プリンタを設定する
        ' The object is created before any check, so this happens even when the printer is already
        ' the default.
        Dim wsh As Object = Activator.CreateInstance(typ)
        Dim Dp As Object

        ' Dp keeps the previous default so it can be restored if the switch leaves no valid
        ' default printer.
        Dp = P_PrinterGetUsing()
        ' Under Option Compare Text, names that differ only in letter case count as already set,
        ' and no call is made.
        If Dp = InStrPrinterName Then
            P_PrinterSetUsing = True
        Else
            Try
                ' SetDefaultPrinter is invoked by name through reflection because the type is
                ' known only at run time; any exception from it is caught below and gives False.
                typ.InvokeMember("SetDefaultPrinter", _
                System.Reflection.BindingFlags.InvokeMethod, _
                Nothing, _
                wsh, _
                New Object() {InStrPrinterName})
                '---２度トライ
                If P_PrinterGetUsing() = "" Then
                    P_PrinterSetUsing = False
                    Try
                        ' Tries to put the old default back; a failure here only shows a message,
                        ' and the result stays False.
                        typ.InvokeMember("SetDefaultPrinter", _
                                    System.Reflection.BindingFlags.InvokeMethod, _
                                    Nothing, _
                                    wsh, _
                                    New Object() {Dp})

                    Catch ex As Exception
                        Call S_MsgBox("プリンタ異常発生", "S", 1)
                    End Try
                    Exit Function
                Else
                    P_PrinterSetUsing = True
                End If


            Catch ex As Exception
                ' An exception from the first SetDefaultPrinter call means the default printer was
                ' not changed by this method.
                P_PrinterSetUsing = False
            End Try
        End If

    End Function

End Module
