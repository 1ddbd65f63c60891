' Handles closing and key input for the order line form. On close it closes the data MDB when the
' open flag is set, saves the window height and width to FormSize.ini, and disposes the form. On
' key down, bare Enter calls S_Selected for the active spread row, and bare F1 to F12 run the
' action of the matching CmdFkey button, but only while that button is enabled. Disabling a button
' therefore also disables its key.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class ComFrmDtOrderLine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so handlers elsewhere in the partial class can attach to them with
    ''' Handles.
    ''' </summary>
    Public WithEvents CmbSelBillKbn As System.Windows.Forms.ComboBox
    Public WithEvents lblSelBillKbn As System.Windows.Forms.Label

#Region "メンバー変数定義"

#End Region

#Region "クラス終了処理"
	''******************************************************************************
	'''<summary>
	'''クラス終了処理
	''' </summary>
	''******************************************************************************
    Private Sub ComFrmDtOrderLine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The MDB is closed only when ObjblnMyDbOpen is True.
        If ObjblnMyDbOpen = True Then
            Call ComMjOLE.S_JetMdbCloseDataMdb()
        End If

        '//--START--2011.02.17 widthの情報を書き込む
        P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "H", CStr(Me.Height))
        ' Both values go under the same section key, built from the application title twice plus
        ' the form name, with entries "H" and "W".
        P_IniWrite(PubStrCurrentPath & "FormSize.ini", My.Application.Info.Title & "-" & My.Application.Info.Title & "-" & Me.Name, "W", CStr(Me.Width))
        '//--END--


		Me.Dispose()

	End Sub
#End Region

#Region "ファンクションキー制御"
	''******************************************************************************
	'''<summary>
	'''ファンクションキー制御
	''' </summary>
	''<param name="sender"></param>
	''<param name="e">イベントデータを格納するオブジェクト</param>
	''******************************************************************************
    Private Sub ComFrmDtOrderLine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim intKeyCode As Short 'キーコード設定
        Dim intKeyData As Short 'キープロシージャ用キーコード
        Dim intControl As Short 'コントロールキーコード

        intKeyCode = e.KeyCode
        ' Integer division by &H10000 drops the key code bits and keeps the modifier bits. For
        ' example, Shift+F5 gives &H10000 \ &H10000 = 1, and Ctrl+F5 gives 2.
        intKeyData = e.KeyData \ &H10000
        ' This is 1 only when Control is the sole modifier. Ctrl+Shift gives 0 here, but
        ' intKeyData is still nonzero.
        intControl = IIf(e.Modifiers = System.Windows.Forms.Keys.Control, 1S, 0S)
        '２キー以上の同時押し（Ctrl、Alt、Shift、UをShiftキー以外の２キー押し）は無効にする
        If intControl = 0 Then
            ' Any modifier makes intKeyData nonzero, so only unmodified keys reach the Select
            ' Case.
            If intKeyData = 0 Then
                '### 2003/9/1 ADD START ###
                Select Case intKeyCode
                    Case System.Windows.Forms.Keys.Enter
                        ' Enter selects a row only when the spread has rows and has focus.
                        If FpSpread1.ActiveSheet.RowCount <= 0 Then Exit Sub
                        If Me.ActiveControl.Name <> FpSpread1.Name Then Exit Sub
                        ' The active column must be the first column, and the row index must be at
                        ' least zero, before S_Selected is called.
                        If FpSpread1.ActiveSheet.ActiveColumn.Index = 0 Then
                            If FpSpread1.ActiveSheet.ActiveRow.Index >= 0 Then
                                Call S_Selected(FpSpread1.ActiveSheet.ActiveRow.Index)
                            End If
                        End If
                        '### 2003/9/1 ADD END ###
                    Case System.Windows.Forms.Keys.F1
                        ' The button is passed as the sender, which lets CmdFkey_Click tell the
                        ' keys apart. The key event args are passed as its EventArgs.
                        If CmdFkey1.Enabled = True Then CmdFkey_Click(CmdFkey1, e)
                    Case System.Windows.Forms.Keys.F2
                        If CmdFkey2.Enabled = True Then CmdFkey_Click(CmdFkey2, e)
                    Case System.Windows.Forms.Keys.F3
                        If CmdFkey3.Enabled = True Then CmdFkey_Click(CmdFkey3, e)
                    Case System.Windows.Forms.Keys.F4
                        If CmdFkey4.Enabled = True Then CmdFkey_Click(CmdFkey4, e)
                    Case System.Windows.Forms.Keys.F5
                        If CmdFkey5.Enabled = True Then CmdFkey_Click(CmdFkey5, e)
                    Case System.Windows.Forms.Keys.F6
                        If CmdFkey6.Enabled = True Then CmdFkey_Click(CmdFkey6, e)
                    Case System.Windows.Forms.Keys.F7
                        If CmdFkey7.Enabled = True Then CmdFkey_Click(CmdFkey7, e)
                    Case System.Windows.Forms.Keys.F8
                        If CmdFkey8.Enabled = True Then CmdFkey_Click(CmdFkey8, e)
                    Case System.Windows.Forms.Keys.F9
                        If CmdFkey9.Enabled = True Then CmdFkey_Click(CmdFkey9, e)
                    Case System.Windows.Forms.Keys.F10
                        'プレビュー出力
                        If CmdFkey10.Enabled = True Then Call S_CmdF10KeyRun()
                    Case System.Windows.Forms.Keys.F11
                        If CmdFkey11.Enabled = True Then CmdFkey_Click(CmdFkey11, e)
                    Case System.Windows.Forms.Keys.F12
                        'プレビュー抽出条件
                        If CmdFkey12.Enabled = True Then CmdFkey_Click(CmdFkey12, e)
                End Select
            End If

        End If

    End Sub
#End Region

End Class
