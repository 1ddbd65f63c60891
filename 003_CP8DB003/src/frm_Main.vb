' Startup menu for the car-name and car-type settings. Load checks the command line, reads the
' role from ComMjVariable.PubStrCtrl001 ("1" is input, anything else non-blank is approval) and an
' optional start screen from PubStrCtrl002, then sets the DPI factor the dialogs use. Buttons and
' function keys both go through CmdBtn_Click. Before showing the name or type dialog it stores the
' role in ComMjVariable.PubIntCtrl001, which is how the role reaches those screens. A start value
' of 1 or 2 opens that screen straight from Load and closes the menu when the dialog returns.
Option Strict Off
Option Explicit On

Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both minimum-size fields are 0 until Load stores them, so Resize enforces nothing before
    ''' then.
    ''' </summary>
    Private ObjIntMinWidth As Integer
    Private ObjIntMinHeight As Integer
    Private ObjFirstFlg As Boolean

    Private ObjShtEntryMode As Short
    Private ObjintUpdAddNewAcc As Integer


    Private ObjIntMyJobControl As Integer '①入力(1)、②承認(2)

    ''' <summary>
    ''' A value of 0 shows the menu. A value of 1 opens the name screen and 2 opens the type screen
    ''' at startup. Any other number also shows the menu, because Select Case has no branch for it.
    ''' </summary>
    Private ObjintFirstJob As Integer

    Private Sub frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()


    End Sub

    Private Sub frm_Main_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ButtonNumber As Short

        ' KeyCode has the modifier bits removed, so this is the bare key, e.g. F1 for both F1 and
        ' Shift+F1.
        ButtonNumber = e.KeyCode
        ' Integer division by &H10000 leaves only the modifier bits: Shift=1, Ctrl=2, Alt=4.
        ' Example: Shift+F1 is &H10070, giving 1. A result of 0 means no modifier was held.
        Dim KeyNumber As Short = e.KeyData \ &H10000 'KeyData÷65536を実施する
        Dim ShiftControlKey As Short
        ' Modifiers must equal Control exactly. With Ctrl+Shift held, KeyNumber is 3, so the key
        ' falls through to the modified-key branch below.
        If e.Modifiers = Keys.Control Then
            ShiftControlKey = 1
        Else
            ShiftControlKey = 0
        End If
        If ShiftControlKey = 1 Then
            Select Case ButtonNumber
                Case System.Windows.Forms.Keys.F1 'CTRL+F1
                Case System.Windows.Forms.Keys.F2 'CTRL+F2
                Case System.Windows.Forms.Keys.F3 'CTRL+F3
                Case System.Windows.Forms.Keys.F4 'CTRL+F4
                Case System.Windows.Forms.Keys.F5 'CTRL+F5
                Case System.Windows.Forms.Keys.F6 'CTRL+F6
                Case System.Windows.Forms.Keys.F7 'CTRL+F7
                Case System.Windows.Forms.Keys.F8 'CTRL+F8
                Case System.Windows.Forms.Keys.F9 'CTRL+F9
                Case System.Windows.Forms.Keys.F10 'CTRL+F10
                    'CTRL+F11は　全呼で使用しているので禁止
                Case System.Windows.Forms.Keys.F11
                Case System.Windows.Forms.Keys.F12 'CTRL+F12
                Case Else
            End Select
        Else
            ' Only unmodified keys trigger actions. F1 to F3 act like buttons 1 to 3, and F12 acts
            ' like the exit button. F3 still reaches the batch case in CmdBtn_Click even when that
            ' button is hidden.
            If KeyNumber = 0 Then
                Select Case ButtonNumber
                    Case System.Windows.Forms.Keys.F1 'F1
                        Call CmdBtn_Click(CmdBtn1, e)
                    Case System.Windows.Forms.Keys.F2 'F2
                        Call CmdBtn_Click(CmdBtn2, e)
                    Case System.Windows.Forms.Keys.F3 'F3
                        Call CmdBtn_Click(CmdBtn3, e)
                    Case System.Windows.Forms.Keys.F4 'F4

                    Case System.Windows.Forms.Keys.F5 'F5

                    Case System.Windows.Forms.Keys.F6 'F6

                    Case System.Windows.Forms.Keys.F7 'F7
                    Case System.Windows.Forms.Keys.F8 'F8
                    Case System.Windows.Forms.Keys.F9 'F9

                    Case System.Windows.Forms.Keys.F10 'F10
                        ' The error handler swallows any exception SendKeys.Send raises here, then
                        ' error handling is turned off again.
                        On Error Resume Next 'SendKeysの副作用対策
                        SendKeys.Send("{ESC}") 'ESCを発行 F10の全角入力対策
                        On Error GoTo 0
                    Case System.Windows.Forms.Keys.F11  'F11


                    Case System.Windows.Forms.Keys.F12 'F12
                        Call CmdBtn_Click(CmdExit, e) '終了
                    Case Else
                End Select
            Else
                Select Case ButtonNumber
                    Case System.Windows.Forms.Keys.F1 'SHIFT+F1
                    Case System.Windows.Forms.Keys.F2 'SHIFT+F2
                    Case System.Windows.Forms.Keys.F3 'SHIFT+F3
                    Case System.Windows.Forms.Keys.F4 'SHIFT+F4
                    Case System.Windows.Forms.Keys.F5 'SHIFT+F5
                    Case System.Windows.Forms.Keys.F6 'SHIFT+F6
                End Select
            End If
        End If
    End Sub

    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ObjFirstFlg = True

        Me.KeyPreview = True ' キーイベントをフォームで検知したい場合は必要

        'コントロールの初期化 --Start

        '変数宣言
        ObjShtEntryMode = 0

        Dim MyCTLCMD(9) As Object  '最大10パラメータ
        Dim LenCtlCmd As Integer
        Dim CommandLineCount As Integer   'コマンドラインスプリッド数
        For LenCtlCmd = 0 To 9    'CTLCMDのクリア
            MyCTLCMD(LenCtlCmd) = ""
        Next LenCtlCmd

        ' A split count of 0 means no arguments. Close is requested, the message is shown, and the
        ' rest of Load is skipped.
        CommandLineCount = MjComStringProc.P_GetCommandLineSplit(MjComStringProc.P_GetCommandLine)
        If CommandLineCount = 0 Then '引数なしはエラーとする
            Me.Close()
            ComMjMsgBox.S_MsgBox("引数エラー 1", "S", 1)
            Exit Sub
        End If

        ' A blank role is an argument error and ends startup, like a missing argument.
        If Trim(ComMjVariable.PubStrCtrl001 + Space(1)) = "" Then
            ''エラー 10 自分の作業区分(1) 空白時（初期値）
            Me.Close()
            ComMjMsgBox.S_MsgBox("引数エラー 2", "S", 1)
            Exit Sub
        Else
            ' Only the exact string "1" means input. Any other non-blank value, such as "9",
            ' becomes approval (2).
            If ComMjVariable.PubStrCtrl001 = "1" Then '入力
                ObjIntMyJobControl = 1
            Else '承認

                ObjIntMyJobControl = 2
            End If

        End If

        ObjintFirstJob = 0
        If Trim(ComMjVariable.PubStrCtrl002 + Space(1)) = "" Then
            '初期表示 画面
        Else
            ' A non-numeric value leaves the start screen at 0. CInt rounds, so "1.6" becomes 2
            ' and opens the type screen.
            If IsNumeric(ComMjVariable.PubStrCtrl002) = True Then
                ObjintFirstJob = CInt(ComMjVariable.PubStrCtrl002)
            End If
        End If

        Call ComMjVariable.S_InitializeGlobalGetOtherPath()
        ' 車名・車種設定の画面（ComFrmShameiLine/ComFrmShashuLine）は大きさに PubDblAdjustFactor を掛ける。
        ' 他のプログラムの起動フォームと同じく、ここで画面の DPI から比率を決める（元のファイルには無い）。
        Using g As Graphics = Me.CreateGraphics()
            Call ComMjVariable.S_SetDpiAdjustmentFactor(g.DpiX.ToString())
        End Using
        If ObjIntMyJobControl = 1 Then '作業区分が 1入力の場合
            ' The batch-change button is hidden for the input role. CmdBtn_Click checks the role
            ' again because F3 can still reach it.
            CmdBtn3.Visible = False
        End If
        'コントロールの初期化 --END
        ObjIntMinWidth = Me.Width   '最小サイズの保存
        ObjIntMinHeight = Me.Height  '最小サイズ保存
        Me.Text = "車名・車種設定" + Space(1) + MjComFileCtrl.P_GetVersion(0) 'FORMのみ

        Me.KeyPreview = True ' キーイベントをフォームで検知したい場合は必要

        ObjFirstFlg = False

        ' The startup dialog opens modally inside Load, before the menu is first drawn. Hide runs
        ' only after that dialog returns.
        Select Case ObjintFirstJob
            Case 1
                Call CmdBtn_Click(CmdBtn1, e)
                Me.Hide()
            Case 2
                Call CmdBtn_Click(CmdBtn2, e)
                Me.Hide()
        End Select

    End Sub


    Private Sub frm_Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        On Error Resume Next
        If Me.Width < ObjIntMinWidth Then
            Me.Width = ObjIntMinWidth
        End If
        If Me.Height < ObjIntMinHeight Then
            Me.Height = ObjIntMinHeight
        End If
        On Error GoTo 0

    End Sub

    Private Sub CmdBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBtn1.Click, CmdBtn2.Click, CmdBtn3.Click, CmdExit.Click
        ' Buttons are told apart by their designer Name. A sender that is not a Button throws an
        ' invalid cast. The KeyDown handler passes the buttons themselves, so its calls pass this
        ' cast.
        Select Case CType(sender, System.Windows.Forms.Button).Name
            Case CmdBtn1.Name '車名入力
                ' The role must be stored before ShowDialog, because the dialog reads it from the
                ' shared variable.
                ComMjVariable.PubIntCtrl001 = ObjIntMyJobControl
                ComFrmShameiLine.ShowInTaskbar = False
                ComFrmShameiLine.ShowDialog()
                ' Only a start value of 1 or 2 closes the menu after the first screen.
                If ObjintFirstJob = 1 Or ObjintFirstJob = 2 Then
                    Me.Close()
                End If
                Exit Sub
            Case CmdBtn2.Name '車種入力
                ComMjVariable.PubIntCtrl001 = ObjIntMyJobControl
                ComFrmShashuLine.ShowInTaskbar = False
                ComFrmShashuLine.ShowDialog()
                If ObjintFirstJob = 1 Or ObjintFirstJob = 2 Then
                    Me.Close()
                End If
                Exit Sub
            Case CmdBtn3.Name
                ' This check blocks the input role even when the call comes from F3 rather than
                ' the hidden button.
                If ObjIntMyJobControl = 1 Then '作業区分(PubIntCtrl001)が入力の場合、一括変更不可
                    Exit Sub
                End If
                frmShameiBatchChange.ShowInTaskbar = False
                frmShameiBatchChange.ShowDialog()
                Exit Sub
            Case CmdExit.Name
                ' Closing the menu ends the program's main form; nothing follows, so no Exit Sub
                ' is needed.
                Me.Close()
            Case Else
                Exit Sub
        End Select
    End Sub


End Class
