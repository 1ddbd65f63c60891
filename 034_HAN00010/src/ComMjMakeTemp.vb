' Holds module-wide layout constants for several report forms (lines per page, lengths, font) and
' shared string-cutting state; Option Strict Off lets these Integer, Double and String values
' convert implicitly.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports CP8GETNTP
Partial Module ComMjMakeTemp

    ' 必須/任意条件定数

    Private Const ObjCnAppKeyHaedCP8DB As String = "CP8DB-MARGINE-"         '// 電子革新DBに接続するため
    '緑税管Ｕ①                       
    Private Const ObjCnMaxLineHHKU1 As Integer = 33
    ''' <summary>
    ''' The S variant allows five more lines than its base, 38 against 33, and each S pair below
    ''' keeps the same five-line gap.
    ''' </summary>
    Private Const ObjCnMaxLineHHKU1S As Integer = 38
    '緑税管Ｕ②                       
    Private Const ObjCnMaxLineHHKU2 As Integer = 28
    Private Const ObjCnMaxLineHHKU2S As Integer = 33
    '緑税管Ｕ②
    Private Const ObjCnMaxLineHHKU01 As Integer = 41
    '連名簿  1ページ最大行数　　
    Private Const ObjCnMaxLineIppan As Integer = 34
    '社員    1ページ最大行数　　
    Private Const ObjCnMaxLineSeibi As Integer = 32
    '緑税管H①
    Private Const ObjCnMaxLineHHKH1 As Integer = 33
    Private Const ObjCnMaxLineHHKH1S As Integer = 38
    '緑税管H②                        
    Private Const ObjCnMaxLineHHKH2 As Integer = 28
    Private Const ObjCnMaxLineHHKH2S As Integer = 33
    '緑税管H②
    Private Const ObjCnMaxLineHHKH01 As Integer = 41
    '緑税管Ｕ②　所得合計の行数
    Private Const ObjCnDblMeisaiLengthHHK As Double = 410
    '緑税管Ｕ②
    Private Const ObjCnDblMeisaiLengthHHKU01 As Double = 372
    '緑税管Ｈ①                       
    Private Const ObjCnDblMeisaiLengthHHKH1 As Double = 410
    '緑税管Ｈ②
    Private Const ObjCnDblMeisaiLengthHHKH01 As Double = 372
    '緑税管　保険料所得等の計算書兼源泉徴収簿（社員等）
    Private Const ObjCnDblMeisaiLengthSeibi As Double = 360

    ''' <summary>
    ''' Uses the same 410 as the HHK and HHKH1 lengths.
    ''' </summary>
    Private Const ObjCnDblMeisaiLengthCP8H1 As Double = 410
    '保険料所得等の計算用連名簿
    Private Const ObjCnDblAtenaLengthCP8Seibi As Double = 360

    Private Const ObjCnStrFontNameCP8Seibi As String = "ＭＳ 明朝"
    ''' <summary>
    ''' The font size is kept as a String, not a number.
    ''' </summary>
    Private Const ObjCnStrFontSizeCP8Seibi As String = "10"

    '文字カット用
    Private ObjstrDat2 As String()
    ''' <summary>
    ''' At module level, this count and the array above persist between calls and are shared by
    ''' every procedure of the module.
    ''' </summary>
    Private ObjintDat2Cnt As Integer

    End Module
