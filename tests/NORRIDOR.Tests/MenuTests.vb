Imports Xunit
Imports NORRIDOR

''' <summary>NORRIDOR, the general sales menu: its start and its buttons, through frm_Main's own Load and Button_Click.</summary>
Public Class MenuTests

    <Fact>
    Public Sub StartShowsTheMenuAsTheEvaluationVersion()
        ' The folder's HHKEVRON.DLL cannot be decoded by the licence reader, and its data
        ' databases exist, so the menu should open as the evaluation version with the sales
        ' buttons usable.
        Using m As New MenuFolder()
            ' ShowMenu takes frm_Main_FormClosed off the form, so the f.Close() in Finally shuts
            ' only the menu and the test process keeps running.
            Dim f = m.ShowMenu()
            Try
                Assert.True(f.Visible)
                Assert.True(ComMjVariable.PubBlnDemo)
                Assert.StartsWith("<　評　価　版　>", f.txtInfo.Text)
                ' The expected path is built with literal backslashes, so it matches only when the
                ' program joins its own folder and Data with "\" and ends with one.
                Assert.Equal(m.Folder & "\Data\", ComMjVariable.PubStrDataPath)
                ' NORRIDOR's own writes land in the section the shared readers use
                Assert.NotEqual("X", ComMjAPI.P_IniRead(m.Exe("Environ.ini"), "SystemKbRL_JapanHHK", "X011", "X"))
                Assert.NotEqual("X", ComMjAPI.P_IniRead(m.Exe("2Environ.ini"), "SystemKbRL_JapanHHK", "98545019548255", "X"))
                ' Btn1_01 stays enabled only while the trial has not expired and the databases
                ' were found, as the two StartRuleTests below show.
                Assert.True(f.Btn1_01.Enabled)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OrderEntryButtonStartsHan00010WithJobCode24()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                ' StartedWith copies CP8DB011.exe under the name HAN00010.exe, presses the button
                ' and returns the last tab-holding line of CP8DB011_LOG.TXT with its quotes
                ' trimmed.
                Dim line = m.StartedWith("HAN00010.exe", Sub() MenuFolder.Press(f.Btn1_02))
                ' The count P_GetCommandLineSplit gives for the logged line must be 12 for this
                ' button.
                Assert.Equal(12, MjComStringProc.P_GetCommandLineSplit(line))
                Assert.Equal(m.Folder & "\Data\", ComMjVariable.PubStrDataPath)
                Assert.Equal("24", ComMjVariable.PubStrCtrl001)     ' 受注入力
                Assert.Equal("2", ComMjVariable.PubStrCtrl003)      ' 汎用販売管理
                Assert.True(f.Visible)                              ' the menu comes back when HAN00010 ends
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub BulkBillingButtonStartsCalvarenOnAClick()
        Using m As New MenuFolder()
            Dim f = m.ShowMenu()
            Try
                ' Press calls Control.OnClick, so the click reaches Button_Click even if
                ' BtnN2_01's tab is not the one on view.
                Dim line = m.StartedWith("CALVAREN.exe", Sub() MenuFolder.Press(f.BtnN2_01))
                ' The count for this button's line is 10, not the 12 of HAN00010.
                Assert.Equal(10, MjComStringProc.P_GetCommandLineSplit(line))
                Assert.Equal("2", ComMjVariable.PubStrCtrl001)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

End Class

''' <summary>The rules the start rests on: the 90-day trial and a missing database.</summary>
Public Class StartRuleTests

    <Fact>
    Public Sub ExpiredTrialLeavesOnlyTheLicenceButtonsAndExit()
        Using m As New MenuFolder()
            ' the trial began 100 days ago (the start day the shared check keeps, encoded as the code writes it)
            ComMjAPI.P_IniWrite(m.Exe("Environ.ini"), "SystemKbRL_JapanHHK", "N006", MjComUnicode.P_StringEncode(Date.Today.AddDays(-100).ToString("yyyy/MM/dd")))
            Dim f = m.ShowMenu()
            Try
                ' The timer in MenuFolder records this text from ComFrmMsgBox and answers the box,
                ' so ShowMenu can return.
                Assert.Contains("評価版の使用期限を超過しました。" & vbNewLine & "処理を継続できません。", m.Messages)
                Assert.False(f.Btn1_01.Enabled)
                Assert.False(f.Btn6_07.Enabled)
                ' Only the licence buttons and the exit button are expected to stay enabled.
                Assert.True(f.Btn6_05.Enabled AndAlso f.Btn6_05S.Enabled AndAlso f.Btn1_12.Enabled)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WithoutDatabaseOnlyTheDatabaseSettingAndExitWork()
        ' With withData False only TempDat1.mdb is made, and AllData, PrtData, ZdataLog and PostNo
        ' are missing from Data\.
        Using m As New MenuFolder(withData:=False)
            Dim f = m.ShowMenu()
            Try
                Assert.Contains(m.Messages, Function(s) s.StartsWith("データベースファイルが見つかりません。"))
                Assert.False(f.Btn1_01.Enabled)
                Assert.True(f.Btn6_11S.Enabled AndAlso f.Btn1_12.Enabled)
                ' The menu is expected to switch to the fifth tab (index 4).
                Assert.Equal(4, f.TabControl1.SelectedIndex)
            Finally
                f.Close()
            End Try
        End Using
    End Sub

End Class
