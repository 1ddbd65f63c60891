' Fills eight user and license text fields with fixed evaluation defaults and dates derived from
' today, then, if the named data file exists, overwrites them with values decoded from that file.
' ReadFile is the entry point: it stores the file name in mInstrFilename, which both private
' readers use, and chooses a reader by mode. Mode 2 reads raw bytes through
' PADReadFileOmitEqupmentID, and every other mode reads Unicode text lines through
' PADLicenseFileReadOmitEqupmentID. Both readers decode a line number from one tab column of the
' ninth line, then decode the tab columns of the line it points to into the fields in a fixed
' order. GetUserInformation joins the fields in that same order, so it shows whatever the last
' ReadFile call left.
Option Strict On
Option Explicit On 
Imports System.IO
Namespace CP8GETE2
Public Class GETEV_Class1

    'このＤＬＬのUserInfo用のデータファイルのファイル名を保持する為のローカル変数
    Private mInstrFilename As String

    Const STRING_EV_USERNAM1 As String = "評価版ユーザ名１"
    Const STRING_EV_USERNAM2 As String = "評価版ユーザ名２"
    Const STRING_EV_LICENUM As String = "000-0000"
    Const STRING_EV_JYUTYU As String = "○○県"
    Const STRING_EV_JYUSYO As String = "◇△市"
    Const STRING_EV_SER_G As String = "SKCP-0800-4187938-935500"
    Const STRING_EV_SER_H As String = "SKCP-0810-4187938-935500"
    Const STRING_EV_SER_J As String = "SKCP-0820-4187938-935500"
    Const STRING_EV_SER_K As String = "SKCP-0830-4187938-935500"

    Private mStrUserNamA As String
    Private mStrUserNamB As String
    Private mStrLicenseNum As String
    Private mStrJyutyuNam As String
    Private mStrJyusyoNam As String

    ''' <summary>
    ''' Must run before GetUserInformation, or the fields are still Nothing. InIntAngoMode picks the
    ''' default serial constant and the reader, and its GetSlotWeight value picks which tab column
    ''' of the pointer line holds the encoded line number.
    ''' </summary>
    Sub ReadFile(ByVal InStrFilename As String, ByVal InIntAngoMode As Integer)

        'このＤＬＬのUserInfo用のデータファイルのファイル名を保持する為のローカル変数
        mInstrFilename = InStrFilename
        '
        Dim IntTempAngo As Integer

        '**********************************************
        '
        ''暗号化を解く為の10番台の暗号の数値を取得
        IntTempAngo = DateUtilities.CharacterCodec.GetSlotWeight(InIntAngoMode)

        '**********************************************
        '
        '
        mStrUserNamA = STRING_EV_USERNAM1
        mStrUserNamB = STRING_EV_USERNAM2
        mStrLicenseNum = STRING_EV_LICENUM
        mStrJyutyuNam = STRING_EV_JYUTYU
        mStrJyusyoNam = STRING_EV_JYUSYO
        ' Modes 1, 2 and 3 each take their own serial constant; any other value, including 0 or a
        ' negative one, falls to the last constant.
        Select Case InIntAngoMode
            Case Is = 1
                mStrLicenseItems = STRING_EV_SER_G
            Case Is = 2
                mStrLicenseItems = STRING_EV_SER_H
            Case Is = 3
                mStrLicenseItems = STRING_EV_SER_J
            Case Else
                mStrLicenseItems = STRING_EV_SER_K
        End Select
        ' The two maintenance fields default to the current date and to the date 12 months later,
        ' both formatted by FormatEraDate with code 201; a successful file read replaces them.
        mStrMaintenance_TYPE = DateUtilities.DateHelpers.FormatEraDate(DateUtilities.DateHelpers.FormatCurrentDate(0), 201)

        mStrMaintenance_YMD = DateUtilities.DateHelpers.FormatEraDate(DateUtilities.DateHelpers.AddMonthsFormatted(12, DateUtilities.DateHelpers.FormatCurrentDate(0)), 201)

        ' Dir returns an empty string when no file matches, and then the defaults set above are
        ' kept.
        If Dir(mInstrFilename, FileAttribute.Normal) <> "" Then
            Select Case InIntAngoMode
                Case Is = 2
                    ' Only a False result from the mode 2 reader is reported here; the text
                    ' reader's result is not checked.
                    If Not PADReadFileOmitEqupmentID() Then
                        MsgBox("エラー P_ReadLicenseFileHHK")
                    End If
                Case Else
                    PADLicenseFileReadOmitEqupmentID(InIntAngoMode, IntTempAngo)
            End Select
        End If
        '
    End Sub

    '
    Private Function PADLicenseFileReadOmitEqupmentID(ByVal InIntKanriNum As Integer, ByVal IntAngo10Ban As Integer) As Boolean

        ' The pointer record sits on the ninth line, counted from 1 by ColNum.
        Const MACHIOFSECTION2 As Integer = 9
        '
        Dim strLine As String
        Dim strCol() As String
        Dim strData() As String
        '****
        Dim LineNum As Integer
        Dim ColNum As Integer
        Dim MachiOfSection2LineNum As Integer
        Dim sReader As IO.StreamReader
        Dim StrData3 As String
        Dim I As Integer

        PADLicenseFileReadOmitEqupmentID = False

        Try
            '******************************************************
            '*********** ↓　待ち行番号取得機能を実行　**************
            '******************************************************

            MachiOfSection2LineNum = 0

            ' The file is read as UTF-16 little-endian text.
            sReader = New System.IO.StreamReader(mInstrFilename, System.Text.Encoding.Unicode)

            StrData3 = ""

            ColNum = 0
            Do While sReader.Peek <> -1
                'テキストファイルから1行読み込む
                ColNum = ColNum + 1

                If MachiOfSection2LineNum <> 0 Then
                    If MachiOfSection2LineNum = ColNum Then
                        StrData3 = sReader.ReadLine()
                    Else
                        strLine = sReader.ReadLine
                    End If
                ElseIf ColNum = MACHIOFSECTION2 Then
                    strLine = sReader.ReadLine()
                    '行をTAB文字ごとに分割し、
                    strCol = strLine.Split(ControlChars.Tab)
                    '行をカンマ文字ごとに分割し、
                    strData = strCol(IntAngo10Ban - 1).Split(","c)
                    StrData3 = ""
                    For I = 0 To UBound(strData, 1)
                        ' Each comma piece is decoded with its 1-based position and the mode as
                        ' key, and the results are concatenated; for "a,b" this gives
                        ' DecodeWithKey(a,1,mode) followed by DecodeWithKey(b,2,mode).
                        StrData3 = StrData3 & DateUtilities.CharacterCodec.DecodeWithKey(strData(I), I + 1, InIntKanriNum)
                    Next
                    ' Appending a space before Trim makes an empty result trim to "", which
                    ' IsNumeric rejects, so the pointer stays 0.
                    If IsNumeric(Trim(StrData3 & Space(1))) Then
                        MachiOfSection2LineNum = CInt(StrData3)
                    End If
                Else
                    strLine = sReader.ReadLine
                End If
            Loop

            '最後にファイルを閉じる
            sReader.Close()

            '******************************************************
            '************* ↑　待ち行番号取得機能を実行 *************
            '******************************************************
            '
            ''データを読込み
            If Trim(StrData3 & Space(1)) <> "" Then
                ' Each tab column becomes one field by its index, 0 through 7. Columns past index
                ' 7 are decoded but dropped, and fields for missing columns keep their defaults.
                strCol = StrData3.Split(ControlChars.Tab)
                For LineNum = 0 To UBound(strCol, 1)

                    '行をカンマ文字ごとに分割し、
                    strData = strCol(LineNum).Split(","c)
                    ' ColNum is reused here as the piece index, with the same position-and-mode
                    ' decoding as the pointer.
                    StrData3 = ""
                    For ColNum = 0 To UBound(strData, 1)
                        '解読しながらレコードを作成
                        StrData3 = StrData3 & DateUtilities.CharacterCodec.DecodeWithKey(strData(ColNum), ColNum + 1, InIntKanriNum)
                    Next
                    Select Case LineNum
                        Case Is = 0
                            mStrLicenseItems = StrData3
                        Case Is = 1
                            mStrMaintenance_TYPE = StrData3
                        Case Is = 2
                            mStrMaintenance_YMD = StrData3
                        Case Is = 3
                            mStrUserNamA = StrData3
                        Case Is = 4
                            mStrUserNamB = StrData3
                        Case Is = 5
                            mStrLicenseNum = StrData3
                        Case Is = 6
                            mStrJyutyuNam = StrData3
                        Case Is = 7
                            mStrJyusyoNam = StrData3
                    End Select
                Next
            End If
            PADLicenseFileReadOmitEqupmentID = True
        Catch ex As Exception

        End Try
        '
    End Function

    ''' <summary>
    ''' Reads the whole file as bytes, takes a key from its first two bytes, and rebuilds the text
    ''' from the bytes in reverse order. It then runs the same pointer and data decoding as the text
    ''' reader, but keyed by the file's own key instead of the mode.
    ''' </summary>
    Private Function PADReadFileOmitEqupmentID() As Boolean
        '
        Const MACHIOFSECTION2 As Integer = 9
        '
        Dim lines() As String
        '
        Dim RegBaiLineNum As Integer, YaaBuf() As String

        Dim Rebai As String

        Dim w_kaisu() As String
        '****
        Dim I As Integer, ReBai2 As String
        Dim FileSz As Integer
        Dim buffer() As Byte

        Dim MachiOfSection2LineNum As Integer
        Dim YomiFileSz As Integer
        Dim YomiFileBuf() As Byte
        Dim YomiFilePoint As System.IO.FileStream
        Dim HyoujiIndx As Integer
        Dim IntAngo10Ban As Integer

        Dim mag() As String
        Dim Rebai3 As String
        Dim StrData3 As String
        PADReadFileOmitEqupmentID = False

        Try
            YomiFilePoint = New System.IO.FileStream(mInstrFilename, System.IO.FileMode.Open, System.IO.FileAccess.Read)

            FileSz = CInt(YomiFilePoint.Length)
            ' For an empty file the buffer has no elements, and reading buffer(0) below throws
            ' into the Catch.
            ReDim buffer(FileSz - 1)
            YomiFileSz = FileSz
            I = 0
            While (YomiFileSz > 0)
                HyoujiIndx = YomiFilePoint.Read(buffer, I, System.Math.Min(1024, YomiFileSz))
                I = I + HyoujiIndx
                YomiFileSz = YomiFileSz - HyoujiIndx
            End While
            '閉じてしまう
            YomiFilePoint.Close()
            YomiFilePoint.Dispose()

            ' The first two bytes are taken as two hex digit characters; bytes '3' and '1' give
            ' "31", hex 49, which is the character "1", so the key is 1. A non-numeric result
            ' leaves the function with False.
            Rebai3 = Chr(CInt("&H" & Hex(buffer(0)))) & Chr(CInt("&H" & Hex(buffer(1))))
            Rebai3 = Chr(CInt("&H" & Rebai3))
            If IsNumeric(Rebai3) Then
                RegBaiLineNum = CInt(Rebai3)
            Else
                Exit Function
            End If

            '変換後の格納バッファを定義
            ReDim YomiFileBuf(0)
            ' Bytes are copied from the third-to-last one back down to index 0, dropping any below
            ' 31, so the copy is reversed and the final two bytes are never used.
            I = -1
            For FileSz = UBound(buffer) - 2 To 0 Step -1
                If buffer(FileSz) >= 31 Then
                    I = I + 1
                    ReDim Preserve YomiFileBuf(I)
                    YomiFileBuf(I) = buffer(FileSz)
                End If
            Next

            StrData3 = ""
            ' Each pair is read second byte first as two hex digits; bytes '1' then '4' give "41",
            ' the character "A". An odd number of kept bytes makes FileSz + 1 overrun and throw.
            For FileSz = 0 To UBound(YomiFileBuf) Step 2
                Rebai3 = Chr(CInt("&H" & Hex(YomiFileBuf(FileSz + 1)))) & Chr(CInt("&H" & Hex(YomiFileBuf(FileSz))))
                If Rebai3 = "09" Then    'もし「Tab]」だったら
                    ReBai2 = Chr(9)   'ASC値9のTAB文字
                ElseIf Rebai3 = "0D" Then    'もし「改行」だったら
                    ReBai2 = Chr(13) & Chr(10)   'CrLf文字
                    ' Together with Step 2, this skips one more pair after "0D".
                    FileSz = FileSz + 2    '改行の後ろはTabのはずだから一つ読み飛ばし
                Else   '「Tab]」でも「改行」でもなかったら
                    ReBai2 = Chr(CInt("&H" & Rebai3))
                End If
                StrData3 = StrData3 & ReBai2
            Next
            '行をCR文字ごとに分割し、
            YaaBuf = StrData3.Split(ControlChars.Cr)

            IntAngo10Ban = DateUtilities.CharacterCodec.GetSlotWeight(RegBaiLineNum)
            ' Index 8 is the ninth line, the pointer line.
            Rebai = YaaBuf(MACHIOFSECTION2 - 1)

            '行をTAB文字ごとに分割し、
            mag = Rebai.Split(ControlChars.Tab)
            ReBai = mag(IntAngo10Ban - 1)

            '行をカンマ文字ごとに分割し、
            w_kaisu = ReBai.Split(","c)
            ReBai3 = ""
            For FileSz = 0 To UBound(w_kaisu, 1)
                '解読しながら繰り返しナンバーを作成
                ReBai3 = ReBai3 & DateUtilities.CharacterCodec.DecodeWithKey(CStr(w_kaisu(FileSz)), FileSz + 1, RegBaiLineNum)
            Next
            '待機行ナンバーが入っていたら待機行ナンバーを設定
            If IsNumeric(Trim(ReBai3 & Space(1))) Then
                ' If this is not numeric, the pointer stays 0, and YaaBuf(-1) below throws into
                ' the Catch.
                MachiOfSection2LineNum = CInt(ReBai3)
            End If

            ReBai3 = YaaBuf(MachiOfSection2LineNum - 1)
            ''データを読込み
            If Trim(ReBai3 & Space(1)) <> "" Then
                lines = ReBai3.Split(ControlChars.Tab)
                For HyoujiIndx = 0 To UBound(lines, 1)
                    '行をカンマ文字ごとに分割し、
                    w_kaisu = lines(HyoujiIndx).Split(","c)
                    ReBai3 = ""
                    For FileSz = 0 To UBound(w_kaisu, 1)
                        '解読しながらレコードを作成
                        ReBai3 = ReBai3 & DateUtilities.CharacterCodec.DecodeWithKey(w_kaisu(FileSz), FileSz + 1, RegBaiLineNum)
                    Next
                    Select Case HyoujiIndx
                        Case Is = 0
                            mStrLicenseItems = ReBai3
                        Case Is = 1
                            mStrMaintenance_TYPE = ReBai3
                        Case Is = 2
                            mStrMaintenance_YMD = ReBai3
                        Case Is = 3
                            mStrUserNamA = ReBai3
                        Case Is = 4
                            mStrUserNamB = ReBai3
                        Case Is = 5
                            mStrLicenseNum = ReBai3
                        Case Is = 6
                            mStrJyutyuNam = ReBai3
                        Case Is = 7
                            mStrJyusyoNam = ReBai3
                    End Select
                Next HyoujiIndx

                ' Returns True only when the pointed line is not blank.
                PADReadFileOmitEqupmentID = True
            End If

        Catch e As Exception
            ' The user sees the exception and the file name; the function returns False, so
            ' ReadFile shows its own message as well.
            MsgBox(e.ToString + " ReadFile InStrFilename=" + mInstrFilename)
        End Try

    End Function

    Dim mStrMaintenance_YMD As String
    Dim mStrLicenseItems As String
    Dim mStrMaintenance_TYPE As String

    ''' <summary>
    ''' The tab order matches the column indexes the readers assign, so a decoded data line comes
    ''' back in its original column order.
    ''' </summary>
    Public ReadOnly Property GetUserInformation As String
        Get
            return mStrLicenseItems & vbTab & mStrMaintenance_TYPE & vbTab &
                mStrMaintenance_YMD & vbTab & mStrUserNamA & vbTab & mStrUserNamB & vbTab & mStrLicenseNum & vbTab & mStrJyutyuNam & vbTab & mStrJyusyoNam

        End Get
        '
    End Property
End Class
End Namespace
