Imports prgAccuStep.modAccuStep
Imports System.Xml.Linq

''' <summary>Restore, settings files, Live mode, help boxes, drive commands, factory and debug mode, Exit.</summary>
Public Class CommandTests

    ' Mono's file dialogs are forms of their own: a user types the path into the file name box and
    ' presses the dialog's button. Save then asks whether to create the new file; that box opens
    ' while the button's click runs, so it is answered from here, with OK.
    Private Function TypePath(ByVal strPath As String, ByVal strButton As String) As Action(Of Form)
        ' The returned handler is given the file dialog form once that dialog opens.
        Return Sub(frm)
                   ' A Windows Forms timer ticks on the UI thread, so it keeps firing while
                   ' TypeFileName's click is still running the dialog.
                   Using tPrompt As New Timer With {.Interval = 200}
                       AddHandler tPrompt.Tick,
                           Sub()
                               ' The prompt is the newest visible modal form that is not the file
                               ' dialog itself. Until it opens, every tick finds nothing and does
                               ' nothing.
                               Dim frmPrompt = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot frm AndAlso f.Modal AndAlso f.Visible)
                               If frmPrompt IsNot Nothing Then
                                   ' Stopped first, so the prompt is pressed once even if another
                                   ' tick is already queued.
                                   tPrompt.Stop()
                                   Press(frmPrompt, "OK")
                               End If
                           End Sub
                       tPrompt.Start()
                       ' After TypeFileName returns, the Using block disposes the timer, so an
                       ' unused timer does not outlive an Open dialog.
                       TypeFileName(frm, strPath, strButton)
                   End Using
               End Sub
    End Function

    <Fact>
    Public Sub RestorePreviousWritesBackTheValuesFromBeforeSet()
        Connect("ASM")
        ClickOn(Main.cmdRecall)
        ' The LD value from before Set is kept to compare with what Restore writes back.
        Dim strLD = DriveValue("LD")
        Main.txtLD.Text = "4321"
        ' DN comes before QD in Previous: a failed DN write would leave QD unrestored.
        Main.txtDN.Text = "B"
        Main.radQDenb.Checked = True
        ClickOn(Main.cmdSet)
        Assert.Equal("4321", DriveValue("LD"))
        ' The drive stores DN as a character code: "B" is 66, and the earlier "A" is 65.
        Assert.Equal("66", DriveValue("DN"))
        Assert.Equal("1", DriveValue("QD"))
        ' The log length marks where Restore's traffic begins, so LogSince returns only what
        ' Restore sent.
        Dim iFrom = DriveLog().Length

        Assert.True(Main.radRestoPrev.Enabled)
        Main.radRestoPrev.PerformClick()
        ' An empty string means Restore opened no box at all.
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdRestore)))

        Assert.Equal(strLD, DriveValue("LD"))
        Assert.Equal("65", DriveValue("DN"))
        Assert.Equal("0", DriveValue("QD"))
        Assert.Contains("LD=" & strLD & vbCrLf, Main.txtDefaults.Text)
        Assert.Contains("DN=65" & vbCrLf, Main.txtDefaults.Text)
        Assert.Equal("A", Main.txtDN.Text)
        Dim strSent = LogSince(iFrom)
        ' Searching from the LD write onward shows LD is read back after it is written.
        Assert.Contains("PR LD", strSent.Substring(strSent.IndexOf("LD=" & strLD)))
        Assert.Equal(strLD, Main.txtLD.Text)
        ' Black text means no change is pending; blue marks unsaved edits.
        Assert.Equal(Color.Black, Main.txtLD.ForeColor)
    End Sub

    <Fact>
    Public Sub RestoreDefaultsWritesTheDefaults()
        Connect("ASM")
        ' LD and CC are moved off their defaults first, so Restore has something to write.
        SendToDrive("LD=77", "CC=60")
        ClickOn(Main.cmdRecall)
        Dim iFrom = DriveLog().Length

        Main.radRestoDef.PerformClick()
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdRestore)))

        ' The defaults here are LD 0 and CC 25, and the form's CC box shows the default
        ' afterwards.
        Assert.Equal("0", DriveValue("LD"))
        Assert.Equal("25", DriveValue("CC"))
        Assert.Contains("LD=0" & vbCrLf, Main.txtDefaults.Text)
        Assert.Contains("CC=25" & vbCrLf, Main.txtDefaults.Text)
        Dim strSent = LogSince(iFrom)
        Assert.Contains("PR LD", strSent.Substring(strSent.IndexOf("LD=0")))
        Assert.Equal("25", Main.txtCC.Text)
    End Sub

    <Fact>
    Public Sub SaveSettingsWritesTheValuesToAnXmlFile()
        Connect("ASM")
        SendToDrive("LD=2468")
        ClickOn(Main.cmdRecall)
        ' A unique file name in the temp folder, removed in Finally.
        Dim strFile = IO.Path.Combine(IO.Path.GetTempPath(), "misc-save-" & Guid.NewGuid().ToString("N") & ".xml")
        Try
            ' TypePath answers both the Save dialog and the prompt asking to create the new file.
            Answering(Sub() Main.mnuSaveSettings.PerformClick(), TypePath(strFile, "Save"))

            ' The root element holds one child per setting, named by its two-letter code.
            Dim xSettings = XDocument.Load(strFile).Root
            Assert.Equal("2468", xSettings.Element("LD").Value)
            Assert.Equal(DriveValue("CC"), xSettings.Element("CC").Value)
            ' DN is saved as the letter, although the drive holds the character code.
            Assert.Equal("A", xSettings.Element("DN").Value)
            Assert.Equal(DriveValue("MS"), xSettings.Element("MS").Value)
        Finally
            IO.File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub LoadSettingsWritesTheFileAndDefaultsForWhatItLacks()
        Connect("ASM")
        SendToDrive("CC=60")
        ClickOn(Main.cmdRecall)
        Dim strFile = IO.Path.Combine(IO.Path.GetTempPath(), "misc-load-" & Guid.NewGuid().ToString("N") & ".xml")
        ' The file names only LD and HT, so every other setting is left for its default.
        IO.File.WriteAllText(strFile, "<Settings><LD>1357</LD><HT>600</HT></Settings>")
        Try
            Dim strBoxes = Answering(Sub() Main.mnuSettingsOpen.PerformClick(), TypePath(strFile, "Open"))
            ' Exactly one non-empty line of box text means one box opened.
            Assert.Single(strBoxes.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))

            Assert.Equal("1357", DriveValue("LD"))
            Assert.Equal("600", DriveValue("HT"))
            ' CC is not in the file, so it goes back to its default 25 instead of keeping the 60
            ' sent above.
            Assert.Equal("25", DriveValue("CC"))
            Assert.Contains("LD=1357" & vbCrLf, Main.txtDefaults.Text)
            Assert.Equal("1357", Main.txtLD.Text)
        Finally
            IO.File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub LiveModeChartsLLWithThePreferencesAndStopsWhenClosed()
        Connect("ASO")
        Main.radASOapp.PerformClick()
        ' The shared plot preferences are set before Live opens: four seconds of history, navy
        ' background, yellow line, fixed scale.
        lngHistoryTime = 4
        clrPlotBackColor = Color.Navy
        clrPlotPlotColor = Color.Yellow
        blnAutoScaleLive = False
        Main.mnuLive.PerformClick()
        ' Single fails unless exactly one Live form is open.
        Dim frm As prgAccuStep.frmLive = Application.OpenForms.OfType(Of prgAccuStep.frmLive)().Single()
        Try
            Wait(3000)
            Assert.False(frm.chkAutoScale.Checked)
            Assert.Equal("LL = " & DriveValue("LL"), frm.lblLL.Text)
            Using bmp As New Bitmap(frm.picChart.Width, frm.picChart.Height)
                frm.picChart.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                ' iLeft starts past the right edge and iRight before the left. If no yellow pixel
                ' is found, both stay out of range and the range checks below fail.
                Dim iLeft = bmp.Width, iRight = -1
                For x = 0 To bmp.Width - 1
                    For y = 0 To bmp.Height - 1
                        If bmp.GetPixel(x, y).ToArgb = Color.Yellow.ToArgb Then
                            iLeft = Math.Min(iLeft, x)
                            iRight = Math.Max(iRight, x)
                        End If
                    Next
                Next
                ' A pixel near the right edge, 40 pixels down, must show the navy background.
                Assert.Equal(Color.Navy.ToArgb, bmp.GetPixel(bmp.Width - 5, 40).ToArgb)
                ' About 3 of the 4 seconds of history are drawn: the line starts well inside the chart.
                Assert.InRange(iLeft, bmp.Width \ 10, bmp.Width * 6 \ 10)
                Assert.InRange(iRight, bmp.Width * 9 \ 10, bmp.Width)
            End Using
            ' The form's check box writes through to the shared blnAutoScaleLive preference.
            frm.chkAutoScale.Checked = True
            Assert.True(blnAutoScaleLive)
        Finally
            frm.Close()
        End Try
        ' The pause lets any read already started finish before the log mark is taken. Over the
        ' next 1.5 seconds no LL read may follow.
        Wait(700)
        Dim iFrom = DriveLog().Length
        Wait(1500)
        Assert.DoesNotContain("PR LL", LogSince(iFrom))
    End Sub

    <Fact>
    Public Sub ErrorCodesShowsWhatTheFaultCodesMean()
        Dim iRight As Integer, iWidth As Integer
        ' The handler measures the label against the form's client width while the box is still
        ' open.
        Dim strBoxes = Answering(Sub() Main.mnuErrCodes.PerformClick(),
            New Action(Of Form)(Sub(frm)
                                    iRight = CType(frm, prgAccuStep.frmErrCodes).lblErrCodes.Right
                                    iWidth = frm.ClientSize.Width
                                    Press(frm, "Ok")
                                End Sub))
        Assert.StartsWith("Error Codes: ER (error code)", strBoxes)
        ' Every line is read whole: the label, as wide as its longest line, ends inside the form.
        Assert.InRange(iRight, 1, iWidth)
    End Sub

    <Fact>
    Public Sub AboutShowsTheApplicationFilesAndTheProgramFolder()
        Dim strFiles As String = "", strFolder As String = "", blnShown As Boolean
        Answering(Sub() Main.AboutToolStripMenuItem.PerformClick(),
            New Action(Of Form)(Sub(frm)
                                    Dim frmA = CType(frm, prgAccuStep.frmAbout)
                                    strFiles = frmA.lblAppVers.Text
                                    blnShown = Shown(frmA.lblCurDir)
                                    strFolder = frmA.lblCurDir.Text
                                    Press(frm, "Ok")
                                End Sub))
        ' Each of the five bundled application files must be listed by name.
        For Each strName In {"ASC_1_0_05.hex", "ASM_1_0_05.hex", "AST_1_0_05.hex", "ASO_1_0_05.hex", "ASV_1_0_05.hex"}
            Assert.Contains(strName, strFiles)
        Next
        Assert.True(blnShown)
        ' The program starts from its own folder, as the tests do (the program sits beside them).
        Assert.Equal("Location: " & AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c), strFolder)
    End Sub

    <Fact>
    Public Sub CalibrationAndConfigurationTestSendSC()
        Connect("ASC")
        Main.radCFGapp.PerformClick()
        Dim iFrom = DriveLog().Length
        ClickOn(Main.cmdSC0)
        Assert.Equal("0", DriveValue("SC"))
        ClickOn(Main.cmdSC1)
        Assert.Equal("1", DriveValue("SC"))
        ' Only these two writes are sent, each ending in a line feed, with no read-back in
        ' between.
        Assert.Equal("SC=0" & vbLf & "SC=1" & vbLf, LogSince(iFrom))
    End Sub

    <Fact>
    Public Sub ClearLockedRotorSendsCF()
        Connect("ASM")
        Main.radASMapp.PerformClick()
        Dim iFrom = DriveLog().Length
        ClickOn(Main.cmdCF)
        ' Clear sends only CF=1, and the drive keeps that value.
        Assert.Equal("CF=1" & vbLf, LogSince(iFrom))
        Assert.Equal("1", DriveValue("CF"))
    End Sub

    <Fact>
    Public Sub SlewGoSendsSLOnlyForAValidEntry()
        Connect("ASO")
        Main.radASOapp.PerformClick()
        Assert.True(Shown(Main.txtSL))
        ' Text that is not a number leaves Go disabled.
        Main.txtSL.Text = "fast"
        Assert.False(Main.cmdSL.Enabled)
        ' A number out of range leaves Go disabled too.
        Main.txtSL.Text = "6000000"
        Assert.False(Main.cmdSL.Enabled)
        Main.txtSL.Text = "-1500"
        Dim iFrom = DriveLog().Length
        ClickOn(Main.cmdSL)
        ' SL is sent with a space, not "=", and a negative value is accepted.
        Assert.Equal("SL -1500" & vbLf, LogSince(iFrom))
        Assert.Equal("-1500", DriveValue("SL"))
        Assert.Equal(Color.Black, Main.txtSL.ForeColor)
    End Sub

    <Fact>
    Public Sub FactoryModeUnlocksAndWritesTheFactoryFieldsUnderTheirTables()
        ' The modes frame's caption is kept so the Finally block can put it back.
        Dim strModes = Main.fraModes.Text
        ' Factory mode as frmMain_Load sets it for the start option -f.
        blnFactory = True
        Main.fraModes.Text = "FACTORY"
        Main.txtEL.Enabled = True
        Main.nupdnEL.Enabled = True
        Main.mnuFactory.Visible = True
        Try
            Connect("ASC")
            ' Unchecking first makes the click a change of application, as at start, which builds
            ' the factory page.
            Main.radCFGapp.Checked = False ' no application chosen yet, as at start
            Main.radCFGapp.PerformClick()
            Assert.True(Main.tabMain.TabPages.Contains(Main.tpgFactory))
            Assert.Equal("AS17-0001", Main.txtPNft.Text)

            Dim fraFactory = {Main.fraOptionSet, Main.fraENCft, Main.fraPNft, Main.fraSNft, Main.fraPWMft}
            Assert.DoesNotContain(fraFactory, Function(fra) fra.Enabled)
            Main.txtUnlock.Text = "1234"
            ' A wrong code turns the entry red and leaves every factory frame locked.
            ClickOn(Main.cmdUnLock)
            Assert.Equal(Color.Red, Main.txtUnlock.ForeColor)
            Assert.DoesNotContain(fraFactory, Function(fra) fra.Enabled)
            ' This code turns the entry blue and unlocks all five frames.
            Main.txtUnlock.Text = "51200"
            ClickOn(Main.cmdUnLock)
            Assert.Equal(Color.Blue, Main.txtUnlock.ForeColor)
            Assert.All(fraFactory, Sub(fra) Assert.True(Shown(fra) And fra.Enabled))

            Main.txtOpt2.Text = "7"
            Main.txtENClineFT.Text = "500"
            Main.txtPNft.Text = "AS17-0099"
            Main.txtSNft.Text = "110150077"
            Main.txtFRQft.Text = "30"
            For Each fra In fraFactory
                ' Each edit turns its frame blue until Set is pressed.
                Assert.Equal(Color.Blue, fra.ForeColor)
            Next
            Dim iFrom = DriveLog().Length
            ClickOn(Main.cmdSet)

            ' The unlock value goes first. Each field is then written after an FT selecting its
            ' table, and a final FT=0 closes the sequence. The frequency entry 30 becomes the
            ' third PW field.
            Assert.Contains("FT=51200" & vbLf & "FT=1" & vbLf & "R1=1,7,0" & vbLf & "FT=7" & vbLf & "EL=500" & vbLf &
                "FT=3" & vbLf & "PN=""AS17-0099""" & vbLf & "FT=4" & vbLf & "SN=""110150077""" & vbLf &
                "FT=2" & vbLf & "PW=255,95,30,4" & vbLf & "FT=0" & vbLf, LogSince(iFrom))
            Assert.Equal("1,7,0", DriveValue("R1"))
            Assert.Equal("AS17-0099", DriveValue("PN"))
            Assert.Equal("110150077", DriveValue("SN"))
            Assert.Equal("500", DriveValue("EL"))
            Assert.Equal("255,95,30,4", DriveValue("PW"))
            For Each fra In fraFactory
                ' After Set, every frame returns to black.
                Assert.Equal(Color.Black, fra.ForeColor)
            Next
        Finally
            blnFactory = False
            Main.fraModes.Text = strModes
            Main.mnuFactory.Visible = False
            ' The factory page is removed again so later tests see the usual tabs.
            Main.tabMain.TabPages.Remove(Main.tpgFactory)
        End Try
    End Sub

    <Fact>
    Public Sub DebugModeShowsTheChecksumCalculator()
        ' Debug mode as frmMain_Load sets it for the start option -D.
        blnDEBUG = True
        Main.mnuDEBUG.Visible = True
        Try
            ' The menu item toggles: this click shows the checksum box, the second hides it.
            Main.mnuReadWriteDG.PerformClick()
            Assert.True(Main.mnuReadWriteDG.Checked)
            ' TextBox1 must lie inside the client area and be visible, so a user can type in it.
            Assert.True(Main.ClientRectangle.Contains(Main.TextBox1.Bounds) And Main.TextBox1.Visible)
            Main.TextBox1.Text = "PR VR"
            ' 80+82+32+86+82 = 362; -362 And 127 = 22; Or 128 = 150
            Assert.Equal("DEBUG: CHK SUM: 150", Answering(Sub() ClickOn(Main.zzzDebug), "OK").Trim())
            Main.mnuReadWriteDG.PerformClick()
            Assert.False(Main.TextBox1.Visible Or Main.zzzDebug.Visible)
        Finally
            blnDEBUG = False
            Main.mnuDEBUG.Visible = False
        End Try
    End Sub

    ' A rule the commands rest on: Recall switches the layout to the drive's application.
    <Fact>
    Public Sub RecallLeavingTheConfigurationLayoutRebuildsTheTabs()
        Connect("ASC")
        Main.radCFGapp.PerformClick()
        Assert.True(Shown(Main.txtAS)) ' the AccuStep page in view, as after a start
        ' The drive now reports ASM while the configuration layout is still shown.
        Connect("ASM")
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdRecall)))
        Assert.True(Main.radASMapp.Checked)
        ' Recall must rebuild the pages for ASM, in exactly this order.
        Assert.Equal({"tpgAccuStep", "tpgComm", "tpgIO", "tpgMotion", "tpgDefaults"}, Main.tabMain.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
    End Sub

    ' Runs xdotool on the given X display and returns what it prints.
    Private Function XDo(ByVal strDisplay As String, ByVal strArgs As String) As String
        ' timeout ends xdotool after 60 seconds. A timed-out or failed run gives a non-zero exit
        ' code, which fails the assertion below.
        Dim psi As New ProcessStartInfo("timeout", "60 xdotool " & strArgs) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' DISPLAY directs xdotool at the test's own X server.
        psi.EnvironmentVariables("DISPLAY") = strDisplay
        Using p = Process.Start(psi)
            Dim strOut = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Return strOut.Trim()
        End Using
    End Function

    <Fact>
    Public Sub ExitSavesTheSettingsAndEndsTheProgram()
        ' End ends the process, so the program runs as its own process, on an X display of its
        ' own (so the keys reach no other window), with a HOME of its own for My.Settings, started
        ' from that HOME: away from its own folder it still starts without a box.
        Dim strHome = IO.Path.Combine(IO.Path.GetTempPath(), "misc-home-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strHome)
        ' -displayfd 1 makes Xvfb write its display number to standard output once it is ready, so
        ' reading that line waits for the server.
        Dim xvfb = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1024x768x24") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim prg As Process = Nothing
        Try
            Dim strDisplay = ":" & xvfb.StandardOutput.ReadLine().Trim()
            Dim psi As New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prgAccuStep.exe")) With {.UseShellExecute = False, .WorkingDirectory = strHome}
            psi.EnvironmentVariables("HOME") = strHome
            psi.EnvironmentVariables("DISPLAY") = strDisplay
            ' With these variables removed, user.config is written under the temporary HOME.
            psi.EnvironmentVariables.Remove("XDG_DATA_HOME")
            psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
            prg = Process.Start(psi)
            ' --sync waits until a visible window with this title appears; only the first window
            ' id is used.
            Dim strWindow = XDo(strDisplay, "search --sync --onlyvisible --name ""AccuStep - """).Split(vbLf(0))(0)
            ' A pause so the window can finish starting before keys are sent.
            Threading.Thread.Sleep(1000)
            ' Edit > Disable Recall on 'Set' (the second item), then File > Exit.
            XDo(strDisplay, "mousemove --window " & strWindow & " 300 400")
            ' --delay puts 500 ms between keys, so each menu opens before the next key.
            XDo(strDisplay, "key --delay 500 alt+e Down Return alt+f x")

            ' The program has 30 seconds to save and end.
            Assert.True(prg.WaitForExit(30000), "the program did not end")
            Dim strConfigs = IO.Directory.GetFiles(strHome, "user.config", IO.SearchOption.AllDirectories)
            ' Assert.Single requires exactly one user.config under HOME. Its RecallOnSet entry
            ' must be False after the menu toggle.
            Dim xSetting = XDocument.Load(Assert.Single(strConfigs)).Descendants("setting").Single(Function(x) x.@name = "RecallOnSet")
            Assert.Equal("False", xSetting.Element("value").Value)
        Finally
            ' The program is killed only if it is still running. Xvfb and the temporary HOME are
            ' always removed.
            If prg IsNot Nothing AndAlso Not prg.HasExited Then prg.Kill()
            xvfb.Kill()
            IO.Directory.Delete(strHome, True)
        End Try
    End Sub

    <Fact>
    Public Sub RefreshControlsRestoresTheSetTooltip()
        ' The tooltip is cleared first, so only the refresh can put the text back.
        Main.ToolTip1.SetToolTip(Main.cmdSet, "")
        Main.mnuRefreshControls.PerformClick()
        Assert.Equal("Click to set and save changes made. (Blue forecolor)", Main.ToolTip1.GetToolTip(Main.cmdSet))
    End Sub
End Class
