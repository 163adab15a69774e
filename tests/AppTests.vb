Imports prgAccuStep.modAccuStep

''' <summary>Choosing, downloading and loading the drive's application.</summary>
Public Class AppTests

    ''' <summary>
    ''' Starts from an ASM drive and picks AST through the Download window. The not-installed box
    ''' gets Yes and the power-cycle box gets OK. The AST file must then reach the drive record by
    ''' record, and the main form must end up showing the new application.
    ''' </summary>
    <Fact>
    Public Sub OtherApplicationIsDownloadedOnYesInTheDownLoadWindow()
        Connect("ASM")
        Main.mnuFactory.Visible = True ' as "-f" shows it
        Main.mnuDLWindow.PerformClick()
        Try
            Dim blnDontShow As Boolean
            ' The first box gets a handler instead of a button name, so the "Don't show" check box
            ' can be read while the box is still open. The power-cycle box after it gets "OK". The
            ' returned string carries the text of both boxes, in order.
            Dim strBoxes = Answering(Sub() Pick(Main.radASTapp),
                New Action(Of Form)(Sub(frm)
                                        ' Visible is read here, not Checked: the test only needs
                                        ' the check box to be offered on this box.
                                        blnDontShow = CType(frm, prgAccuStep.frmMsgBoxZenlaza).chkDontShow.Visible
                                        Press(frm, "Yes")
                                    End Sub), "OK")

            Assert.StartsWith("AST Application Not Installed:       The attached device has not been set as an 'AST'.", strBoxes)
            Assert.True(blnDontShow)
            Assert.Contains("Power Cycle Needed to Initialize: Cycle power on drive to initialize now.", strBoxes)
            Dim strLog = DriveLog()
            Dim frmDL = prgAccuStep.My.MyProject.Forms.frmDownloadApp
            Assert.True(frmDL.Visible)
            ' Each line of the bundled AST file beside the program must appear in the drive log
            ' ending in a line feed. It must also appear in the window's results followed by the
            ' handshake summary the window writes for an accepted record.
            For Each strRecord In IO.File.ReadAllLines(IO.Path.Combine(Application.StartupPath, strASTappname))
                Assert.Contains(strRecord & vbLf, strLog)
                Assert.Contains(strRecord & "   Xoff:Ack/Nak:Xon = 13:06:11", frmDL.txtResults.Text)
            Next
            ' A full progress bar shows the download ran to its last record, not just its first.
            Assert.Equal(100, frmDL.ssbProgBar.Value)
            Assert.Equal("AST 1.0.05", DriveValue("VR"))
            ' The Recall after the power-cycle box finds the new application.
            Assert.Contains("^C" & vbLf & "PR VR" & vbLf & "PR EM", strLog)
            Assert.Equal("AST 1.0.05", Main.fraModes.Text)
            Assert.True(Main.radASTapp.Checked)
            Assert.Equal("Status: Ready", Main.lblDLstatus.Text)
        Finally
            ' Clicked again as at the start, and the factory menu hidden, so later tests find the
            ' main form as usual.
            Main.mnuDLWindow.PerformClick()
            Main.mnuFactory.Visible = False
            prgAccuStep.My.MyProject.Forms.frmDownloadApp.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Answering No to the not-installed box must change nothing: the drive keeps its ASM version
    ''' and Set stays unavailable.
    ''' </summary>
    <Fact>
    Public Sub NoLeavesTheDriveAsItWas()
        Connect("ASM")
        Dim strBoxes = Answering(Sub() Pick(Main.radASOapp), "No")
        Assert.StartsWith("ASO Application Not Installed:", strBoxes)
        Assert.Equal("ASM 1.0.05", DriveValue("VR"))
        Assert.DoesNotContain("ug 2956102", DriveLog())
        Assert.False(Main.cmdSet.Enabled)
    End Sub

    <Fact>
    Public Sub WithTheWarningOffTheDownloadStartsWithoutAsking()
        Connect("ASM")
        Try
            ' "Don't show this again" ticked, then No: the drive keeps ASM and the warning is off.
            Answering(Sub() Pick(Main.radASVapp),
                New Action(Of Form)(Sub(frm)
                                        ' The box is ticked before No, so the refusal also turns
                                        ' the warning off for the next pick.
                                        CType(frm, prgAccuStep.frmMsgBoxZenlaza).chkDontShow.Checked = True
                                        Press(frm, "No")
                                    End Sub))
            Assert.DoesNotContain("ug 2956102", DriveLog())

            ' With the warning off, the next pick opens only the power-cycle box, and ASO is
            ' loaded straight away.
            Dim strBoxes = Answering(Sub() Pick(Main.radASOapp), "OK")
            Assert.StartsWith("Power Cycle Needed to Initialize:", strBoxes)
            Assert.Equal("ASO 1.0.05", DriveValue("VR"))
            Assert.Equal("ASO 1.0.05", Main.fraModes.Text)
        Finally
            ' blnShowAppChangeWarning is shared state, so it is turned back on here even if an
            ' assertion above failed.
            blnShowAppChangeWarning = True
        End Try
    End Sub

    <Fact>
    Public Sub OlderVersionIsUpgradedOnYes()
        ' The drive reports AST 1.0.00, older than the bundled 1.0.05, so picking AST offers an
        ' upgrade instead of a not-installed warning.
        Connect("AST", "1.0.00")
        ' Yes accepts the upgrade and OK closes the power-cycle box.
        Dim strBoxes = Answering(Sub() Pick(Main.radASTapp), "Yes", "OK")
        Assert.StartsWith("Different AST application version detected: The attached device has a different version of 'AST' firmware." & vbCrLf &
                          "Would you like to upgrade to version 1.0.05 now?", strBoxes)
        Assert.Contains("Power Cycle Needed to Initialize:", strBoxes)
        Assert.Contains(":0536F8001005415354D0" & vbLf, DriveLog())
        Assert.Equal("AST 1.0.05", DriveValue("VR"))
        Assert.Equal("AST 1.0.05", Main.fraModes.Text)
        ' The upgrade runs without opening the Download window.
        Assert.DoesNotContain(prgAccuStep.My.MyProject.Forms.frmDownloadApp, Application.OpenForms.Cast(Of Form))
    End Sub

    <Fact>
    Public Sub LoadApplicationChecksAndDownloadsTheChosenFile()
        Dim strDir = TempFolder()
        ' One file has no version record and one has a version record for an older release. The
        ' third, a copy of the bundled ASO file, is the one that loads.
        Dim strNoVersion = HexFile(strDir, "ASM_1_0_05.hex", ":10000000E1E8EFF6FD040B121920272E353C434A98", ":00000001FF")
        Dim strTooOld = HexFile(strDir, "ASM_1_0_01.hex", ":0536F800100141534DDB", ":00000001FF")
        Dim strGood = IO.Path.Combine(strDir, strASOappname)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strASOappname), strGood)
        Connect("ASM")
        Answering(Sub() ClickOn(Main.cmdRecall)) ' the serial number the check needs

        ' Choose answers the file dialog, and "OK" closes the error box that follows.
        Dim strBoxes = Answering(Sub() Main.LoadApplicationToolStripMenuItem.PerformClick(), Choose(strNoVersion), "OK")
        Assert.Contains("File version read error: Application version can’t be found from file selected.", strBoxes)
        strBoxes = Answering(Sub() Main.LoadApplicationToolStripMenuItem.PerformClick(), Choose(strTooOld), "OK")
        Assert.Contains("Firmware version non-compatible     1001: The version of application firmware selected can't be loaded with this version ASIC,", strBoxes)
        Assert.DoesNotContain("ug 2956102", DriveLog())

        ' The good file is chosen while the drive still runs ASM, so loading it switches the drive
        ' and the form to ASO.
        strBoxes = Answering(Sub() Main.LoadApplicationToolStripMenuItem.PerformClick(), Choose(strGood), "OK")
        Assert.Contains("Power Cycle Needed to Initialize:", strBoxes)
        Assert.Equal("ASO 1.0.05", DriveValue("VR"))
        Assert.Equal("ASO 1.0.05", Main.fraModes.Text)
        Assert.True(Main.radASOapp.Checked)
    End Sub

    <Fact>
    Public Sub RejectedRecordIsSentAgainAndTenRejectionsFailTheDownload()
        ' strBad is placed between a good record and the version record, so the download fails
        ' partway through the file.
        Dim strBad = ":10001000F1F8FF060D141B222930373E454C535A89"
        Dim strFile = HexFile(TempFolder(), "ASM_1_0_05.hex", ":10000000E1E8EFF6FD040B121920272E353C434A98", strBad, ":0536F800100541534DD7", ":00000001FF")
        Connect("ASM")
        Answering(Sub() ClickOn(Main.cmdRecall))

        Dim strBoxes = Answering(Sub() Main.LoadApplicationToolStripMenuItem.PerformClick(), Choose(strFile), "OK")
        Assert.Contains("Error: Application Download Failed!", strBoxes)
        Dim strLog = DriveLog()
        ' The rejected record appears exactly ten times: it is sent again after each rejection
        ' until the tenth ends the download.
        Assert.Equal(10, strLog.Split(vbLf).Count(Function(s) s = strBad))
        ' Once the download fails, the version record after strBad is never sent.
        Assert.DoesNotContain(":0536F800", strLog)
        Assert.Equal("Status: Download Failed", Main.lblDLstatus.Text)
        ' Recall is usable again after the failure, so the user can read the drive.
        Assert.True(Main.cmdRecall.Enabled)

        ' An application file missing beside the program fails the download too.
        Dim strASV = IO.Path.Combine(Application.StartupPath, strASVappname)
        ' The bundled ASV file is moved aside; the Finally block moves it back so later tests
        ' still find it.
        IO.File.Move(strASV, strASV & ".away")
        Try
            Connect("ASM")
            strBoxes = Answering(Sub() Pick(Main.radASVapp), "Yes")
            ' The exception's type name is part of the box text shown to the user.
            Assert.Contains("FileNotFoundException", strBoxes)
            Assert.Contains("Error: Application Download Failed!", strBoxes)
            Assert.Equal("Status: Download Failed", Main.lblDLstatus.Text)
        Finally
            IO.File.Move(strASV & ".away", strASV)
        End Try
    End Sub

    ' Clicks an application's radio button as a user does; one left checked by an earlier test is
    ' cleared first, so the click changes it.
    Private Shared Sub Pick(ByVal rad As RadioButton)
        If rad.Checked Then rad.Checked = False
        ' Checks that a user could click the button: it is shown, enabled, and inside an enabled
        ' container.
        Assert.True(Shown(rad) And rad.Enabled And rad.Parent.Enabled)
        rad.PerformClick()
    End Sub

    ' Answers Mono's file dialog as a user does: types the path and presses Open.
    Private Shared Function Choose(ByVal strPath As String) As Action(Of Form)
        Return Sub(frm) TypeFileName(frm, strPath, "Open")
    End Function

    Private Shared Function TempFolder() As String
        ' The "N" format gives 32 hex digits with no hyphens, so each call gets a new folder and
        ' tests never share files.
        Dim strDir = IO.Path.Combine(IO.Path.GetTempPath(), "apptests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    Private Shared Function HexFile(ByVal strDir As String, ByVal strName As String, ByVal ParamArray strRecords() As String) As String
        Dim strPath = IO.Path.Combine(strDir, strName)
        ' Each record goes on its own line, as the loader reads the file line by line.
        IO.File.WriteAllLines(strPath, strRecords)
        Return strPath
    End Function
End Class
