Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports CarPrint8DB
Imports CarPrint8DB.Tests.CarSaleTests

''' <summary>The main menu's start check, weight-tax lookup, version list, old-data deletion, database location and links.</summary>
Public Class MainMenuJobTests

    ''' <summary>With the built HAN00010.exe, CTM00010.exe and CP8GETE2 beside it, the start shows no pair-version message.</summary>
    <Fact>
    Public Sub StartFindsTheCompanionProgramsNewEnough()
        Using m As New MenuFolder(), dlg As New Dialogs()
            For Each name As String In {"HAN00010.exe", "CTM00010.exe", "CP8GETE2.DLL"}
                File.Copy(MenuFolder.Bin(name), m.Exe(name))
            Next
            m.WithMenu(Sub(f)
                Assert.True(f.Visible)
                Assert.DoesNotContain(dlg.Messages, Function(s) s.Contains("プログラムバージョンが古すぎます") OrElse s.Contains("プログラムが有りません"))
                Assert.True(ComMjVariable.P_CheckPairPrgVersion(1, False))    ' the gate of the HAN00010 buttons
            End Sub)
        End Using
    End Sub

    ''' <summary>SHIFT+F9 重量税照会: continued inspection from 2017/05, 13年経過, 乗用: 1.5 t for 2 years = 5,700 × 3 × 2.</summary>
    <Fact>
    Public Sub WeightTaxLookupShowsTheTaxForAWeightAndYears()
        Using m As New MenuFolder(), dlg As New Dialogs()
            m.WithMenu(Sub(f)
                Dim seen As String = ""
                dlg.Steps("ComFrmJuryoZei") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        CType(Ctl(frm, "CmbGenmenType"), ComboBox).SelectedIndex = 3
                        Dim sh = CType(Ctl(frm, "FpSpread1"), FarPoint.Win.Spread.FpSpread).Sheets(0)
                        For r As Integer = 0 To sh.RowCount - 1
                            If sh.Cells(r, 3).Value & "" = "1.5t以下" Then seen = Ctl(frm, "CmbGenmenType").Text.Split(" "c)(0) & " " & sh.Cells(r, 5).Value
                        Next
                        frm.Close()
                    End Sub})
                MenuFolder.Press(f.Btn1_09S)
                Assert.Equal("13年経過 34,200", seen)
            End Sub)
        End Using
    End Sub

    ''' <summary>管理 F2: the version list on the desktop names each file of CP8DB_VU.dat with its version or presence.</summary>
    <Fact>
    Public Sub VersionListNamesEachProgramWithItsVersion()
        Using m As New MenuFolder(), dlg As New Dialogs()
            File.Copy(MenuFolder.Bin("CP8DB_VU.dat"), m.Exe("CP8DB_VU.dat"))
            Dim desk As String = m.Exe("Desktop")
            Directory.CreateDirectory(desk)
            Dim oldDesk As String = Environment.GetEnvironmentVariable("XDG_DESKTOP_DIR")
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", desk)
            Try
                m.WithMenu(Sub(f)
                    MenuFolder.Press(f.Btn6_02)
                    Dim lines As String() = File.ReadAllLines(Directory.GetFiles(desk, "C8DVI*.txt").Single(), Text.Encoding.GetEncoding("SHIFT-JIS"))
                    Dim ver As String = Diagnostics.FileVersionInfo.GetVersionInfo(m.Exe("CarPrint8DB.exe")).FileVersion
                    Assert.Contains(m.Folder & "\CarPrint8DB.exe  =  Ver." & ver, lines)
                    Assert.Contains(m.Folder & "\CP8GETE2.dll  =  Ver.8.20.1.5", lines)
                    Assert.Contains(m.Folder & "\HAN00010.exe  =  Ver.", lines)          ' listed, not in this folder
                    Assert.Contains(m.Folder & "\Data\PrtData.mdb  =  有り", lines)
                End Sub)
            Finally
                Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", oldDesk)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' 管理 SHIFT+F8 旧データ削除 a year back: of two deals saved by faMain with an accessory (line 1) and a special-spec line
    ''' (line 10), the one paid two years ago is written to the text files and deleted, the one paid last month is kept.
    ''' </summary>
    <Fact>
    Public Sub OldDataDeleteRemovesTheOldPaidDealAndKeepsTheOther()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim mdb As String = Path.Combine(m.DataDir, "AllData.mdb")
            Dim outDir As String = m.Exe("Out")
            Directory.CreateDirectory(outDir)
            ComMjAPI.P_IniWrite(m.Exe("Environ.ini"), "AllData.mdb", "DELETE-OUT-DIR", outDir)
            m.WithMenu(Sub(f)
                Using fm As New faMain()
                    For Each paid As Date In {Today.AddYears(-2), Today.AddMonths(-1)}
                        MjVariable.S_WorkInit(1)
                        MjVariable.PubStrFusokuhinNm(1, 0) = "フロアマット"
                        MjVariable.PubStrFusokuhinNm(1, 9) = "寒冷地仕様"
                        Assert.True(fm.P_ShahanSave())
                        ' the payments are completed in 車販入金管理 (CP8DB015)
                        Scalar(mdb, "UPDATE TblDtShahanMain SET DateNyukinComplete = '" & Format(paid, "yyyy/MM/dd") & "' WHERE OrderNo = " & MjVariable.PubStr_OrderNo(1))
                    Next
                End Using
                dlg.Steps("ComFrmFileSelect") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        Ctl(frm, "txtEntDate").Text = Format(Today.AddYears(-1), "yyyy/MM/dd")
                        Dialogs.Click(Ctl(frm, "CmdKey10"))
                    End Sub})
                MenuFolder.Press(f.Btn6_08S)
                Assert.Contains(dlg.Messages, Function(s) s.StartsWith("車 販 注 文 デ ー タ  を 1 件削除しました。"))
                Assert.Equal("2", Scalar(mdb, "SELECT group_concat(OrderNo) FROM TblDtShahanMain") & "")
                Assert.Equal("寒冷地仕様", Scalar(mdb, "SELECT FusokuhinNm1 FROM TblDtShahanSubFuzokuT WHERE OrderNo = 2"))
                Dim line As String = File.ReadAllLines(Directory.GetFiles(outDir, "ShimeCarF*.CSV").Single(), Text.Encoding.Unicode)(1)
                Assert.StartsWith("1" & vbTab & "フロアマット" & vbTab, line)
                Assert.Contains(vbTab & "寒冷地仕様" & vbTab, line)
                Assert.Single(Directory.GetFiles(outDir, "ShimeCarD*.CSV"))
            End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' 旧データ削除 into a remembered output folder that can't be made again (as on a drive that is gone; here
    ''' its parent is a file) fails, but closes AllData.mdb again.
    ''' </summary>
    <Fact>
    Public Sub OldDataDeleteIntoAMissingFolderClosesTheDatabase()
        Using m As New MenuFolder(), dlg As New Dialogs()
            ComMjAPI.P_IniWrite(m.Exe("Environ.ini"), "AllData.mdb", "DELETE-OUT-DIR", Path.Combine(m.Exe("TempDat1.mdb"), "Out"))
            m.WithMenu(Sub(f)
                dlg.Steps("ComFrmFileSelect") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        Ctl(frm, "txtEntDate").Text = Format(Today.AddYears(-1), "yyyy/MM/dd")
                        Dialogs.Click(Ctl(frm, "CmdKey10"))
                    End Sub})
                Assert.ThrowsAny(Of Exception)(Sub() MenuFolder.Press(f.Btn6_08S))
                Assert.False(ComMjOLE.PubBlnOpenModeData)
            End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' 各種設定1 SHIFT+F11 自賠責データ更新 of a file whose premiums can't all be written (one month left
    ''' blank) fails and leaves the premiums in use as they were.
    ''' </summary>
    <Fact>
    Public Sub FailedPremiumImportKeepsThePremiumsInUse()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim mdb As String = Path.Combine(m.DataDir, "AllData.mdb")
            Scalar(mdb, "INSERT INTO TblMfJibasekiHokenryo (JibasekiShashuKey, MonthKey, Hokenryo, DeleteFlg) VALUES (1, 12, 17540, '0')")
            Dim jiba As String = m.Exe("JIBA2026.mdb")
            Dim months = Enumerable.Range(1, 37).Concat({48, 60}).Select(Function(i) "月" & i).ToList()
            Scalar(jiba, "CREATE TABLE 自賠責保険CP8DB作成用 (ID TEXT, CP8DB_KEY INTEGER, 自家_事業区分 TEXT, " & String.Join(", ", months.Select(Function(c) c & " TEXT")) & ")")
            Scalar(jiba, "INSERT INTO 自賠責保険CP8DB作成用 VALUES ('1', 1, '', " & String.Join(", ", months.Select(Function(c) If(c = "月13", "''", "'18000'"))) & ")")
            m.WithMenu(Sub(f)
                dlg.Steps("ComFrmFileSelect") = Steps(
                    Sub(frm)
                        frm.GetType().GetField("ObjSelectObjectName", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, jiba)
                        Dialogs.Click(Ctl(frm, "CmdKey10"))
                    End Sub,
                    Sub(frm) frm.Close())
                MenuFolder.Press(f.Btn2_11S)
                Assert.Contains("自賠責保険料データ更新に失敗しました。", dlg.Messages)
                Assert.Equal(17540L, CLng(Scalar(mdb, "SELECT Hokenryo FROM TblMfJibasekiHokenryo WHERE JibasekiShashuKey = 1 AND MonthKey = 12")))
            End Sub)
        End Using
    End Sub

    ''' <summary>管理 SHIFT+F11 データベース指定: an AllData.mdb chosen in the file dialog (a / path here) names its folder.</summary>
    <Fact>
    Public Sub DatabaseLocationTakesTheChosenFolder()
        Using m As New MenuFolder(), dlg As New Dialogs()
            Dim second As String = m.Exe("Data2")
            Directory.CreateDirectory(second)
            File.Copy(Path.Combine(m.DataDir, "AllData.mdb"), Path.Combine(second, "AllData.mdb"))
            m.WithMenu(Sub(f)
                Dim shown As String = ""
                Dim fileForm As Form = Nothing
                dlg.Steps("ComFrmFileSelect") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        fileForm = frm
                        Dialogs.Click(Ctl(frm, "CmdKey5"))      ' F5:指定 opens the file dialog; the step below answers it
                        shown = Ctl(frm, "lblInfo3").Text
                        frm.Close()
                    End Sub})
                dlg.Steps("DialogForm") = New Queue(Of Action(Of Form))({
                    Sub(frm)
                        Dim fd As Object = fileForm.GetType().GetProperty("OpenFileDialog1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(fileForm)
                        Dim field = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(fd)
                        CType(field("fileNameComboBox"), ComboBox).Text = Path.Combine(second, "AllData.mdb")
                        Dialogs.Click(CType(field("openSaveButton"), Button))
                    End Sub})
                MenuFolder.Press(f.Btn6_11S)
                Assert.Equal("選択した新しいデータベースファイル" & vbCrLf & second & "/AllData.mdb", shown)
            End Sub)
        End Using
    End Sub

    ''' <summary>データ入力 F10 (recycle site) hands its URL, F11 (offline help) the help file, to xdg-open.</summary>
    <Fact>
    Public Sub LinkAndHelpButtonsHandTheirTargetToTheDesktopOpener()
        Using m As New MenuFolder(), dlg As New Dialogs()
            File.WriteAllText(m.Exe("CP8DBHELP.pdf"), "%PDF-1.4")
            m.WithOpener(Sub(opened) m.WithMenu(Sub(f)
                MenuFolder.Press(f.Btn1_10)
                MenuFolder.Press(f.Btn1_11)
                Assert.Equal({"http://www.jars.gr.jp/", m.Folder & "/CP8DBHELP.pdf"}, opened(2).OrderBy(Function(s) s.Length).ToArray())
                Assert.True(f.Visible)
            End Sub))
        End Using
    End Sub

    ''' <summary>
    ''' データ入力 SHIFT+F10 (お問合せ), through the menu's KeyDown with the menu the active window, hands its URL to
    ''' xdg-open and puts no key into the menu's message loop. (Mono's SendKeys can only make the ESC a key with key code 0,
    ''' which libX11's input method takes for a composed string of its own and may crash the menu on.)
    ''' </summary>
    <Fact>
    Public Sub ShiftF10InquiryHandsTheUrlOnAndSendsTheMenuNoKey()
        Using m As New MenuFolder(), dlg As New Dialogs()
            m.WithOpener(Sub(opened) m.WithMenu(Sub(f)
                Dim display = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("DisplayHandle", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
                XSetInputFocus(CType(display, IntPtr), f.Handle, 1, IntPtr.Zero)   ' as a window manager does (RevertToPointerRoot)
                S_Pump(Function() f.ContainsFocus)
                Assert.True(f.ContainsFocus)
                Dim sent As New KeyMessages()
                Application.AddMessageFilter(sent)
                Dialogs.CallPrivate(f, "faMainMenu_KeyDown", f, New KeyEventArgs(Keys.Shift Or Keys.F10))
                Assert.Equal({"http://www.vendor.example/downloadCPsendmail.html"}, opened(1))
                S_Pump(Function() sent.Seen.Count > 0)
                Application.RemoveMessageFilter(sent)
                Assert.Empty(sent.Seen)
                Assert.True(f.Visible)
            End Sub))
        End Using
    End Sub

    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XSetInputFocus(ByVal display As IntPtr, ByVal w As IntPtr, ByVal revertTo As Integer, ByVal time As IntPtr) As Integer
    End Function

    ''' <summary>Lets the message loop run until the condition holds, 2 s at the most.</summary>
    Private Shared Sub S_Pump(ByVal until As Func(Of Boolean))
        For i As Integer = 1 To 40
            Application.DoEvents()
            If until() Then Exit For
            Threading.Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>The key and input-method messages (WM_KEYDOWN to WM_IME_COMPOSITION) the message loop hands on.</summary>
    Private NotInheritable Class KeyMessages
        Implements IMessageFilter
        Public ReadOnly Seen As New List(Of Integer)

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg >= &H100 AndAlso m.Msg <= &H10F Then Seen.Add(m.Msg)
            Return False
        End Function
    End Class

End Class
