Option Strict Off
Option Explicit On
''' <summary>
''' All dialog settings reach ComFrmMsgBox through these module-level fields. Every entry point
''' overwrites them before showing the dialog and reads PubIntMsgBoxReturn after it closes, so two
''' calls in flight at once would share one message, button set and result.
''' </summary>
Module ComMjMsgBox
    '============================================================
    '  FUNCTION NAME  : ComMjMsgBox
    '  FUNCTION       : Manage the Common Message Box
    '                   按照Windows Form设计的统一消息处理机制
    '------------------------------------------------------------
    '  CREATION DATE  : 07/02/2009 Fri
    '============================================================
    '' P_MsgYorN_ARG6(ByVal InStrMsg As String, ByVal InStrBtn1 As String, _
    'ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, _
    'ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InDef As Integer, _
    'ByRef InBeep As Integer) As Integer
    '' P_MsgYorN_ARG6 = True:Yes,  False:No

    '''' S_MsgBox(ByRef InStrMsg As String, ByRef InTyp As String, ByRef InBep As Integer)
    '' Arguments are :
    ''      ByRef InStrMsg : 消息
    ''      ByRef InTyp    : 消息种类   "S"  "Q"  "I"  "C" 
    ''                       "S" : 成功信息     使用  " * "
    ''                       "Q" : 问号信息     使用  " ? "
    ''                       "I" : 消息提示信息 使用  " ! "
    ''                       "C" : 错误提示信息 使用  " X "
    ''      ByRef InBep    : 提示音 0:无，1：有

    '' S_MsgBoxAutoClose(ByRef InStrMsg As String, ByRef InStrIconType As String, _
    'ByRef InIntBeep As Integer, ByVal InIntInterval As Integer)
    '' Arguments are :
    ''      ByRef InStrMsg : 消息
    ''      ByRef InTyp    : 消息种类   "S"  "Q"  "I"  "C" 
    ''                       "S" : 成功信息     使用  " * "
    ''                       "Q" : 问号信息     使用  " ? "
    ''                       "I" : 消息提示信息 使用  " ! "
    ''                       "C" : 错误提示信息 使用  " X "
    ''      ByRef InBep    : 提示音 0:无，1：有
    ''      ByVal InIntInterval : Dialog自动关闭时间，单位毫秒级

    '' P_MsgYorN(ByVal InStrMsg As String, ByVal InDef As Integer, ByVal InBep As Integer) As Boolean
    ' Show MessageBox with the standard title and include one Message and two Buttons :
    ' First Button : "Yes"  ; Second Button : "No"
    ' Arguments are :
    '     ByVal InStrMsg : Message String
    '     ByVal InDef    : Default Button
    '                      0    First button
    '                      other Second button
    '     ByVal InBep    : Beep
    '                      0 : Not
    '                      1 : 1 Sound; 2 : 2 Sounds
    ' Return : First Button   : True  <-> "Yes"
    '          Second Button : False <-> "No"

    '''' P_MsgYorN2(ByRef InStrMsg As String, ByRef InDef As Integer, ByRef InTyp As Integer, ByRef InBep As Integer) As Integer
    'Show MessageBox with the standard title and include one Message and fore Buttons :
    ' Button 1 : "Yes"  ; Button 2 : "No " ; Button 3 : "Cancel"
    ' Arguments are :
    '     ByVal InStrMsg : Message String
    '     ByVal InDef    : Default Button
    '                      1   First  button
    '                      2   Second button
    '                      3   Third  button
    '     ByVal InTyp    : MessageBox Type
    '                      2     Y N Cancel
    '                      other Y N
    '     ByVal InBep    : Beep
    '                      0 : Not
    '                      1 : 1 Sound; 2 : 2 Sounds
    ' Return : First Button   :    0   <-> "Yes"
    '          Second Button  :    1   <-> "No"
    '          Third  Button  :    2   <-> "Cancel"

    '''' P_MsgYorN_ARG(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
    'Show MessageBox which Include one Message and three Buttons :
    ' Arguments are :
    '     ByVal InStrMsg : Message String
    '     ByVal InStrBtn1 : Button String1
    '     ByVal InStrBtn2 : Button String2
    '     ByVal InStrBtn3 : Button String3
    '     ByVal InDef    : Default Button
    '                      1    First button
    '                      2    Second button
    '                      3    Third button
    '     ByVal InBep    : Beep
    '                      0 : Not
    '                      1 : 1 Sound; 2 : 2 Sounds
    'Return :  1  : First button
    '          2  : Second button
    '          3  : Third button

    '''' P_MsgYorN_ARG6(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
    'Show MessageBox which Include one Message and Six Buttons :
    ' Arguments are :
    '     ByVal InStrMsg : Message String
    '     ByVal InStrBtn1 : Button String1
    '     ........
    '     ByVal InStrBtn6 : Button String6
    '     ByVal InDef    : Default Button
    '                      1    First button
    '                      2    Second button
    '                      ......
    '                      6    Six button
    '     ByVal InBep    : Beep
    '                      0 : Not
    '                      1 : 1 Sound; 2 : 2 Sounds
    'Return :  1  : First button
    '          2  : Second button
    '          3  : Third button
    '          4  : Forth button
    '          5  : 5th button
    '          6  : 6th button

    '''' P_MsgYorN_ARG12(ByVal InStrMsg As String, ByVal InStrBtn1 As String, _
    'ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, _
    'ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InStrBtn7 As String, _
    'ByVal InStrBtn8 As String, ByVal InStrBtn9 As String, ByVal InStrBtn10 As String, _
    'ByVal InStrBtn11 As String, ByVal InStrBtn12 As String, ByVal InIntNeedBtns As Integer, _
    'ByVal InDef As Integer, ByRef InBeep As Integer) As Integer

    '''' P_MsgYorN_ARG13(ByVal InStrMsg As String, ByVal InStrBtn1 As String, _
    'ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, _
    'ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InStrBtn7 As String, _
    'ByVal InStrBtn8 As String, ByVal InStrBtn9 As String, ByVal InStrBtn10 As String, _
    'ByVal InStrBtn11 As String, ByVal InStrBtn12 As String, ByVal InStrBtn13 As String, _
    'ByVal InIntNeedBtns As Integer, _
    'ByVal InDef As Integer, ByRef InBeep As Integer) As Integer

    '****************************************************************************
    '*  Function No. : PubIntMsgBoxType
    '*  Function Namae : 消息对话框类型
    '*  Comment : Y, X
    ' 
    Public PubIntMsgBoxType As Integer
    'Return press key : DialogResult.Yes OR DialogResult.Cancel
    '点击Yes的时候，Return 1
    '点击No 的时候，Return 2
    '点击Cancel的时候，Return 0
    '  1 : S_MSGBOX :一个按钮，Button "OK"
    '  2 : P_MsgYorN, P_MsgYorN2 : 两个按钮  "Y"  "N"
    '  3 : P_MsgYorN2 : Three Button "Y" "N" "Cancel"
    '  4 : P_MsgYorN_ARG : Three Button "" "" ""
    '****************************************************************************

    '****************************************************************************
    '*  Function No. : PubIntMsgBoxDefBtn
    '*  Function Namae : 消息对话框的缺省选择的按钮
    '*  Comment : 1,2,3
    ' 
    Public PubIntMsgBoxDefBtn As Integer
    'Default Button : 1 for first button "YES"
    '                  > 0 for Second button "NO"
    '*******************************************************************************

    '''' Parameters About Common Message Box(ComFrmMsgBox)
    Public PubIntMsgBoxReturn As Integer
    ' For MessageBox I/O
    ' 1,2,3
    ' 0   <-> "Yes"
    ' 1   <-> "No"
    ' 2   <-> "Cancel"

    Public PubStrMsgBoxICON As String
    ' For MessageBox I/O's Icon Class
    '"S" : 成功信息     使用  " * "
    '"Q" : 问号信息     使用  " ? "
    '"I" : 消息提示信息 使用  " ! "
    '"C" : 错误提示信息 使用  " X "

    Public PubStrMsgBoxMsgString As String
    ' for MessageBox I/O's Message string

    Public PubStrMsgBoxTitleString As String
    ' for MessageBox I/O's Message string

    Public PubIntMsgInterval As Integer
    '  ComFrmMessageBox's Auto closing timer interval
    '   0   :  No Auto Closing
    '  >0   :  Auto Closing

    Public PubStrMsgBoxFontName As String
    ' ComFrmMsgBox's Show Message FontName 
    ' for SetFontName(By Ref  PubStrMsgBoxFontName as string)

    '/*        name:S_MsgBox
    ' *    function:Set screen&print message.
    ' *  parameters:

    ' *       return:No Return
    ' *======================================================================
    'S_MsgBox(ByRef InStrMsg, ByRef InTyp, ByRef InBep)
    ' Arguments are :
    '  ByRef InStrMsg : 消息
    '  ByRef InTyp    : 消息种类   "S"  "Q"  "I"  "C" 
    '                   "S" : 成功信息     使用  " * "
    '                   "Q" : 问号信息     使用  " ? "
    '                   "I" : 消息提示信息 使用  " ! "
    '                   "C" : 错误提示信息 使用  " X "
    '  ByRef InBep    : 提示音 0:无，1：有
    Public Function S_MsgBox(ByRef InStrMsg As String, ByRef InTyp As String, ByRef InBep As Integer) As Integer
        ' Shows a single-button dialog with no result. InTyp "C" is stored as icon code "E". A
        ' value other than "S", "Q", "I" or "C" leaves the icon from the previous dialog in place.
        Dim ExpErr As Exception

        ''' Initial MessageBox's Parameters
        PubIntMsgBoxType = 1   ' MessageBox Type
        ' Type 1 has only one button, so the default is always the first.
        PubIntMsgBoxDefBtn = 0  ' Default Button

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg

        ''' 消息种类 : "S", "Q", "I", "C"
        Select Case InTyp
            ' Only "C" is translated. The other three codes are passed on as given, and an
            ' unmatched code sets nothing here.
            Case "S"
                PubStrMsgBoxICON = InTyp
            Case "Q"
                PubStrMsgBoxICON = InTyp
            Case "I"
                PubStrMsgBoxICON = InTyp
            Case "C"
                PubStrMsgBoxICON = "E"
        End Select

        ' MessageBOX sound
        If InBep Then
            ' Any non-zero InBep gives one beep. A value of 2 does not beep twice.
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        ' ShowDialog is modal, so the call returns only after the dialog closes. Every field
        ' above, including the interval, must be set before this point.
        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try
        S_MsgBox = PubIntMsgBoxReturn   '006 ComFrmPostMultiResult reads a value (the dialog's answer code)

    End Function

    ''' <summary>
    ''' Same as S_MsgBox except that InIntInterval is passed on as the auto-close time in
    ''' milliseconds, e.g. 3000 for three seconds. Zero keeps the dialog open until the user closes
    ''' it.
    ''' </summary>
    Public Sub S_MsgBoxAutoClose(ByRef InStrMsg As String, ByRef InStrIconType As String, ByRef InIntBeep As Integer, _
                                 ByVal InIntInterval As Integer)
        ' Auto Closing MessageBox
        ' Arguments are :
        '  ByRef InStrMsg : 消息
        '  ByRef InStrIconType    : 消息种类   "S"  "Q"  "I"  "C" 
        '                 "S" : 成功信息     使用  " * "
        '                 "Q" : 问号信息     使用  " ? "
        '                 "I" : 消息提示信息 使用  " ! "
        '                 "C" : 错误提示信息 使用  " X "
        '  ByRef InIntBeep    : 提示音 0:无，1：有
        '  ByVal InIntInterval : Dialog自动关闭时间，单位毫秒级
        Dim ExpErr As Exception

        ' Initial MessageBox's Parameters
        PubIntMsgBoxType = 1   ' MessageBox Type
        PubIntMsgBoxDefBtn = 0  ' Default Button

        ' Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg

        ' "C" is stored as "E" here too. An unmatched code leaves the previous icon in place.
        Select Case InStrIconType
            Case "S"
                PubStrMsgBoxICON = InStrIconType
            Case "Q"
                PubStrMsgBoxICON = InStrIconType
            Case "I"
                PubStrMsgBoxICON = InStrIconType
            Case "C"
                PubStrMsgBoxICON = "E"
        End Select

        ' MessageBOX sound
        If InIntBeep Then
            ' Any non-zero InIntBeep gives one beep.
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = InIntInterval

        ' Every other entry point resets PubIntMsgInterval to 0, so the interval set here does not
        ' carry into the next dialog.
        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try
    End Sub

    '/*        name:P_MsgYorN
    ' *    function:Set screen&print message and base on input the set the return.
    ' *  parameters:
    ' *       return:P_MsgYorN=True:Yes,P_MsgYorN=False:No
    '   P_MsgYorN(InStrMsg, InDef, InBep)
    ' Show MessageBox with the standard title and include one Message and two Buttons :
    ' First Button : "Yes"  ; Second Button : "No"
    ' Arguments are :
    '     InStrMsg : Message String
    '     InDef    : Default Button
    '                0    First button
    '                other Second button
    '     InBep    : Beep
    '                0 : Not
    '                1 : 1 Sound; 2 : 2 Sounds
    ' Return : First Button   : True  <-> "Yes"
    '          Second Button : False <-> "No"
    Public Function P_MsgYorN(ByVal InStrMsg As String, ByVal InDef As Integer, ByVal InBep As Integer) As Boolean
        ' InDef 0 selects "Yes" as the default. Every other value, negative ones included, selects
        ' "No". The result is True only when the form leaves 0 in PubIntMsgBoxReturn.
        Dim ExpErr As Exception
        ''' Initial MessageBox's Parameters
        PubIntMsgBoxType = 2    '  Two Buttons : "Yes" "No"
        '  Default Button
        Select Case InDef
            Case 0
                ' Two-button mode stores the "No" default as 2, while P_MsgYorN2 in three-button
                ' mode stores "No" as 1 and "Cancel" as 2.
                PubIntMsgBoxDefBtn = 0   '  First Button "Yes"
            Case Else
                PubIntMsgBoxDefBtn = 2   '  Second Button  "No"
        End Select

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg
        ' Question Type Message's Icon
        PubStrMsgBoxICON = "Q"

        ' MessageBOX sound
        If InBep Then
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try

        ' Only 0 counts as "Yes". Any other value in PubIntMsgBoxReturn gives False.
        Select Case PubIntMsgBoxReturn
            Case 0
                P_MsgYorN = True
            Case Else
                P_MsgYorN = False
        End Select
    End Function

    '/*        name:P_MsgYorN2
    ' *    function:Set screen&print message and base on input the set the return.
    ' *  parameters:
    ' *       return: 0,     1, 2
    '                 Yes    No Cancel
    '                 Yes    No
    Public Function P_MsgYorN2(ByRef InStrMsg As String, ByRef InDef As Integer, ByRef InTyp As Integer, ByRef InBep As Integer) As Integer
        ' InDef counts from 1 here, unlike P_MsgYorN where 0 means "Yes". Passing 0 therefore
        ' defaults to "No" with two buttons and to "Cancel" with three.
        Dim ExpErr As Exception

        ''' Initial MessageBox's Parameters
        If InTyp = 2 Then           ' Three Buttons
            ' Type 3 shows "Yes", "No" and "Cancel". Its defaults are 0, 1 and 2 in button order.
            PubIntMsgBoxType = 3
            Select Case InDef
                Case 1              ' Default Button "Yes"
                    PubIntMsgBoxDefBtn = 0
                Case 2
                    PubIntMsgBoxDefBtn = 1  ' Default Button "No"
                Case Else
                    PubIntMsgBoxDefBtn = 2  ' Default Button "Cancel"
            End Select
        Else                        ' Two   Buttons "Yes"  "No"
            ' Two-button type shared with P_MsgYorN, which uses the same 0 and 2 default values.
            PubIntMsgBoxType = 2
            '  Default Button
            Select Case InDef
                Case 1
                    PubIntMsgBoxDefBtn = 0   '  First Button "Yes"
                Case Else
                    PubIntMsgBoxDefBtn = 2   '  Second Button  "No"
            End Select
        End If

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg
        ' Question Type Message's Icon
        PubStrMsgBoxICON = "Q"

        ' MessageBOX sound
        If InBep Then
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try

        ' Values other than 0 and 1 fold into 2, so callers only ever see 0, 1 or 2, even with two
        ' buttons.
        Select Case PubIntMsgBoxReturn
            Case 0              ' "Yes"
                P_MsgYorN2 = 0
            Case 1
                P_MsgYorN2 = 1  ' "No"
            Case Else
                P_MsgYorN2 = 2  ' "Cancel"
        End Select
    End Function

    '/*        name:P_MsgYorN_ARG
    ' *    function:Set screen&print message and base on input the set the return.
    ' *  parameters:
    ' *       return:P_MsgYorN_ARG1=int:1,2,3
    '   P_MsgYorN_ARG(InStrMsg As String, InStrBtn1 As String,InStrBtn2 As String,InStrBtn3 As String,InDef As Integer,ByRef InBeep As Integer) As Integer
    'Show MessageBox which Include one Message and three Buttons :
    ' Arguments are :
    '     ByVal InStrMsg : Message String
    '     ByVal InStrBtn1 : Button String1
    '     ByVal InStrBtn2 : Button String2
    '     ByVal InStrBtn3 : Button String3
    '     ByVal InDef    : Default Button
    '                      1    First button
    '                      2    Second button
    '                      3    Third button
    '     ByVal InBep    : Beep
    '                      0 : Not
    '                      1 : 1 Sound; 2 : 2 Sounds
    'Return :  1  : First button
    '          2  : Second button
    '          3  : Third button
    Public Function P_MsgYorN_ARG(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
        ' The three button texts go to ComMjVariable.PubStrArg3, PubStrArg4 and PubStrArg5, not to
        ' PubStrArgTable1 as in the six-button and larger variants. InDef other than 1 or 2,
        ' including 0, selects the third button.
        Dim ExpErr As Exception

        ''' Initial MessageBox's Parameters
        Select Case InDef
            Case 1
                PubIntMsgBoxDefBtn = 0     '   First Button
            Case 2
                PubIntMsgBoxDefBtn = 1     '   Second Button
            Case Else
                PubIntMsgBoxDefBtn = 2     '   Third Button
        End Select

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg
        ' Exclamation Type Message's Icon
        PubStrMsgBoxICON = "E"

        ' The texts must be stored before ShowDialog runs, since the dialog is built from these
        ' shared fields.
        ComMjVariable.PubStrArg3 = InStrBtn1    '  First Button String
        ComMjVariable.PubStrArg4 = InStrBtn2    '  Second Button String
        ComMjVariable.PubStrArg5 = InStrBtn3    '  Third Button String

        ' Type 4 is the three-button layout with caller-supplied texts.
        PubIntMsgBoxType = 4

        ' MessageBOX sound
        If InBeep Then
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try

        Select Case PubIntMsgBoxReturn
            Case 0
                P_MsgYorN_ARG = 1       '  First Button   "Yes"
            Case 1
                P_MsgYorN_ARG = 3       '  Second Button  "No"
            Case Else
                P_MsgYorN_ARG = 2       '  Third Button   "Cancel"
        End Select
    End Function

    '/*        name:P_MsgYorN_ARG6
    ' *    function:Set screen&print message and base on input the set the return.
    ' *  parameters:
    ' *       return:return number is this no.
    Public Function P_MsgYorN_ARG6(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String, ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String, ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
        ' InDef outside 1 to 5, including 0, selects the sixth button. The result is
        ' PubIntMsgBoxReturn as the form left it, with no remapping.
        Dim ExpErr As Exception

        ''' Initial MessageBox's Parameters
        Select Case InDef       ' Default Button
            Case 1
                PubIntMsgBoxDefBtn = 0     '   First Button
            Case 2
                PubIntMsgBoxDefBtn = 1     '   Second Button
            Case 3
                PubIntMsgBoxDefBtn = 2     '   Third Button
            Case 4
                PubIntMsgBoxDefBtn = 3     '   Forth Button
            Case 5
                PubIntMsgBoxDefBtn = 4     '   Fifth Button
            Case Else
                PubIntMsgBoxDefBtn = 5     '   Sixth Button
        End Select

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg
        ' Question Type Message's Icon
        PubStrMsgBoxICON = "Q"

        ' ReDim without Preserve discards the table from any earlier call. An upper bound of 5
        ' gives exactly six slots, 0 to 5.
        ReDim ComMjVariable.PubStrArgTable1(5)  '  6 Buttons
        ComMjVariable.PubStrArgTable1(0) = InStrBtn1    '  First Button String
        ComMjVariable.PubStrArgTable1(1) = InStrBtn2    '  Second Button String
        ComMjVariable.PubStrArgTable1(2) = InStrBtn3    '  Third Button String
        ComMjVariable.PubStrArgTable1(3) = InStrBtn4    '  Forth Button String
        ComMjVariable.PubStrArgTable1(4) = InStrBtn5    '  Fifth Button String
        ComMjVariable.PubStrArgTable1(5) = InStrBtn6    '  sixth Button String

        ' Type 5 is the six-button layout read from PubStrArgTable1.
        PubIntMsgBoxType = 5 'ARG6

        ' MessageBOX sound
        If InBeep Then
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try

        ' Passed through unchanged, unlike P_MsgYorN, P_MsgYorN2 and P_MsgYorN_ARG, which
        ' translate the form's value.
        P_MsgYorN_ARG6 = PubIntMsgBoxReturn
    End Function

    '/*        name:P_MsgYorN_ARG12
    ' *    function:Set screen&print message and base on input the set the return.
    ' *  parameters:
    ' *   	   InIntNeedBtn = 1 to 12, To Show the Need Buttons. To show the other Button which start with TextBox
    Public Function P_MsgYorN_ARG12(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String _
        , ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String _
        , ByVal InStrBtn7 As String, ByVal InStrBtn8 As String, ByVal InStrBtn9 As String, ByVal InStrBtn10 As String _
        , ByVal InStrBtn11 As String, ByVal InStrBtn12 As String, ByVal InIntNeedBtns As Integer _
        , ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
        ' InDef outside 1 to 11 selects index 11, even when InIntNeedBtns asks for fewer buttons.
        Dim ExpErr As Exception

        ''' Initial MessageBox's Parameters
        Select Case InDef       ' Default Button
            Case 1
                PubIntMsgBoxDefBtn = 0     '   First Button
            Case 2
                PubIntMsgBoxDefBtn = 1     '   Second Button
            Case 3
                PubIntMsgBoxDefBtn = 2     '   Third Button
            Case 4
                PubIntMsgBoxDefBtn = 3     '   Forth Button
            Case 5
                PubIntMsgBoxDefBtn = 4     '   Fifth Button
            Case 6
                PubIntMsgBoxDefBtn = 5     '   Sixth Button
            Case 7
                PubIntMsgBoxDefBtn = 6     '   seventh Button
            Case 8
                PubIntMsgBoxDefBtn = 7     '   eighth Button
            Case 9
                PubIntMsgBoxDefBtn = 8     '   ninth Button
            Case 10
                PubIntMsgBoxDefBtn = 9     '   Tenth Button
            Case 11
                PubIntMsgBoxDefBtn = 10     '   eleventh Button
            Case Else
                PubIntMsgBoxDefBtn = 11     '   Twelfth Button
        End Select

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg
        ' Question Type Message's Icon
        PubStrMsgBoxICON = "Q"

        ' The upper bound equals InIntNeedBtns, so the table has one slot more than the buttons
        ' filled. For example, 4 gives slots 0 to 4, with 0 to 3 filled and 4 left as Nothing. A
        ' value of 0 gives one unfilled slot, and -1 gives an empty table. Values below -1 make
        ' ReDim throw before the dialog is shown, and this is outside the Try.
        ReDim ComMjVariable.PubStrArgTable1(InIntNeedBtns)

        ' Slot n-1 is filled only when InIntNeedBtns is at least n, so button arguments past the
        ' count are ignored. A count above 12 leaves the slots past index 11 as Nothing.
        If InIntNeedBtns >= 1 Then
            ComMjVariable.PubStrArgTable1(0) = InStrBtn1    '  First Button String
        End If
        If InIntNeedBtns >= 2 Then
            ComMjVariable.PubStrArgTable1(1) = InStrBtn2    '  Second Button String
        End If
        If InIntNeedBtns >= 3 Then
            ComMjVariable.PubStrArgTable1(2) = InStrBtn3    '  Third Button String
        End If
        If InIntNeedBtns >= 4 Then
            ComMjVariable.PubStrArgTable1(3) = InStrBtn4    '  Forth Button String
        End If
        If InIntNeedBtns >= 5 Then
            ComMjVariable.PubStrArgTable1(4) = InStrBtn5    '  Fifth Button String
        End If
        If InIntNeedBtns >= 6 Then
            ComMjVariable.PubStrArgTable1(5) = InStrBtn6    '  sixth Button String
        End If
        If InIntNeedBtns >= 7 Then
            ComMjVariable.PubStrArgTable1(6) = InStrBtn7    '  seventh Button String
        End If
        If InIntNeedBtns >= 8 Then
            ComMjVariable.PubStrArgTable1(7) = InStrBtn8    '  eighth Button String
        End If
        If InIntNeedBtns >= 9 Then
            ComMjVariable.PubStrArgTable1(8) = InStrBtn9    '  ninth Button String
        End If
        If InIntNeedBtns >= 10 Then
            ComMjVariable.PubStrArgTable1(9) = InStrBtn10    '  tenth Button String
        End If
        If InIntNeedBtns >= 11 Then
            ComMjVariable.PubStrArgTable1(10) = InStrBtn11    '  eleventh Button String
        End If
        If InIntNeedBtns >= 12 Then
            ComMjVariable.PubStrArgTable1(11) = InStrBtn12    '  Twelfth Button String
        End If

        ' Type 6 is shared with P_MsgYorN_ARG13. The two differ only in table length and filled
        ' entries.
        PubIntMsgBoxType = 6 'ARG12

        ' MessageBOX sound
        If InBeep Then
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try

        ' Passed through unchanged from the form.
        P_MsgYorN_ARG12 = PubIntMsgBoxReturn
    End Function

    '/*        name:P_MsgYorN_ARG13
    ' *    function:Set screen&print message and base on input the set the return.
    ' *  parameters:
    ' *   	   InIntNeedBtn = 1 to 13, To Show the Need Buttons. To show the other Button which start with TextBox
    Public Function P_MsgYorN_ARG13(ByVal InStrMsg As String, ByVal InStrBtn1 As String, ByVal InStrBtn2 As String _
        , ByVal InStrBtn3 As String, ByVal InStrBtn4 As String, ByVal InStrBtn5 As String, ByVal InStrBtn6 As String _
        , ByVal InStrBtn7 As String, ByVal InStrBtn8 As String, ByVal InStrBtn9 As String, ByVal InStrBtn10 As String _
        , ByVal InStrBtn11 As String, ByVal InStrBtn12 As String, ByVal InStrBtn13 As String, ByVal InIntNeedBtns As Integer _
        , ByVal InDef As Integer, ByRef InBeep As Integer) As Integer
        ' InDef outside 1 to 12 selects index 12, even when InIntNeedBtns asks for fewer buttons.
        Dim ExpErr As Exception

        ''' Initial MessageBox's Parameters
        Select Case InDef       ' Default Button
            Case 1
                PubIntMsgBoxDefBtn = 0     '   First Button
            Case 2
                PubIntMsgBoxDefBtn = 1     '   Second Button
            Case 3
                PubIntMsgBoxDefBtn = 2     '   Third Button
            Case 4
                PubIntMsgBoxDefBtn = 3     '   Forth Button
            Case 5
                PubIntMsgBoxDefBtn = 4     '   Fifth Button
            Case 6
                PubIntMsgBoxDefBtn = 5     '   Sixth Button
            Case 7
                PubIntMsgBoxDefBtn = 6     '   seventh Button
            Case 8
                PubIntMsgBoxDefBtn = 7     '   eighth Button
            Case 9
                PubIntMsgBoxDefBtn = 8     '   ninth Button
            Case 10
                PubIntMsgBoxDefBtn = 9     '   Tenth Button
            Case 11
                PubIntMsgBoxDefBtn = 10     '   eleventh Button
            Case 12
                PubIntMsgBoxDefBtn = 11     '   Twelfth Button
            Case Else
                PubIntMsgBoxDefBtn = 12     '   13 Button
        End Select

        '  Overt Main Process of MessageBOX
        ' Main Screen's Message Title 
        PubStrMsgBoxTitleString = "SampleTradingFirm"
        ' MessageBox's Message String
        PubStrMsgBoxMsgString = InStrMsg
        ' Question Type Message's Icon
        PubStrMsgBoxICON = "Q"

        ' Same sizing rule as P_MsgYorN_ARG12: InIntNeedBtns + 1 slots, with the last one
        ' unfilled. For example, 13 gives slots 0 to 13.
        ReDim ComMjVariable.PubStrArgTable1(InIntNeedBtns)
        If InIntNeedBtns >= 1 Then
            ComMjVariable.PubStrArgTable1(0) = InStrBtn1    '  First Button String
        End If
        If InIntNeedBtns >= 2 Then
            ComMjVariable.PubStrArgTable1(1) = InStrBtn2    '  Second Button String
        End If
        If InIntNeedBtns >= 3 Then
            ComMjVariable.PubStrArgTable1(2) = InStrBtn3    '  Third Button String
        End If
        If InIntNeedBtns >= 4 Then
            ComMjVariable.PubStrArgTable1(3) = InStrBtn4    '  Forth Button String
        End If
        If InIntNeedBtns >= 5 Then
            ComMjVariable.PubStrArgTable1(4) = InStrBtn5    '  Fifth Button String
        End If
        If InIntNeedBtns >= 6 Then
            ComMjVariable.PubStrArgTable1(5) = InStrBtn6    '  sixth Button String
        End If
        If InIntNeedBtns >= 7 Then
            ComMjVariable.PubStrArgTable1(6) = InStrBtn7    '  seventh Button String
        End If
        If InIntNeedBtns >= 8 Then
            ComMjVariable.PubStrArgTable1(7) = InStrBtn8    '  eighth Button String
        End If
        If InIntNeedBtns >= 9 Then
            ComMjVariable.PubStrArgTable1(8) = InStrBtn9    '  ninth Button String
        End If
        If InIntNeedBtns >= 10 Then
            ComMjVariable.PubStrArgTable1(9) = InStrBtn10    '  tenth Button String
        End If
        If InIntNeedBtns >= 11 Then
            ComMjVariable.PubStrArgTable1(10) = InStrBtn11    '  eleventh Button String
        End If
        If InIntNeedBtns >= 12 Then
            ComMjVariable.PubStrArgTable1(11) = InStrBtn12    '  Twelfth Button String
        End If
        If InIntNeedBtns >= 13 Then
            ComMjVariable.PubStrArgTable1(12) = InStrBtn13    '  Thirteenth Button String
        End If

        ' Same type value as P_MsgYorN_ARG12.
        PubIntMsgBoxType = 6 'ARG13

        ' MessageBOX sound
        If InBeep Then
            Beep()
        End If

        ' Auto Closing Timer Interval,  0 : No New Timer
        PubIntMsgInterval = 0

        Try
            ' MessageBox Show
            ComFrmMsgBox.ShowDialog()
        Catch ExpErr

        End Try

        ' Passed through unchanged from the form.
        P_MsgYorN_ARG13 = PubIntMsgBoxReturn
    End Function

End Module
