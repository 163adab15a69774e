Imports prgAccuStep.modAccuStep

''' <summary>Reading the drive with Recall.</summary>
Public Class RecallTests

    <Theory>
    <InlineData("ASC", "1.0.05")>
    <InlineData("ASM", "1.0.00")>
    <InlineData("ASM", "1.0.05")>
    <InlineData("AST", "1.0.05")>
    <InlineData("ASO", "1.0.05")>
    <InlineData("ASV", "1.0.05")>
    Public Sub RecallShowsWhatTheDriveHolds(ByVal strApp As String, ByVal strVersion As String)
        Connect(strApp, strVersion)
        ' AO=5 goes straight to the drive first; 5 is 1 + 4, matching chkAO1 and chkAO4 ticked
        ' while chkAO2 stays clear below.
        SendToDrive("AO=5")
        ' An older version is offered the upgrade first; No keeps it.
        Dim strBoxes = Answering(Sub() ClickOn(Main.cmdRecall), "No")

        ' Only 1.0.00 counts as old: just that version gets the upgrade box, shows txtCW, and
        ' leaves nupdnSS disabled and blnCAduelArg False.
        Dim blnOld = strVersion = "1.0.00"
        Assert.Equal(blnOld, strBoxes.Contains("Different " & strApp & " application version detected"))
        ' The ASC radio is named radCFGapp, the others rad<App>app; Find searches nested controls
        ' and the first match is taken.
        Dim radApp As RadioButton = Main.Controls.Find(If(strApp = "ASC", "radCFGapp", "rad" & strApp & "app"), True)(0)
        Assert.True(radApp.Checked)
        Assert.Equal(DriveValue("SN"), Main.txtSerNo.Text)
        Assert.Equal(Color.Black, Main.txtSerNo.ForeColor)
        Assert.Equal("A", Main.txtDN.Text)
        Assert.True(Main.chkAO1.Checked And Main.chkAO4.Checked And Not Main.chkAO2.Checked)
        Assert.True(Main.chkST16.Checked And Not Main.chkST128.Checked)
        Assert.Equal(strApp = "AST" Or strApp = "ASO", Main.tabMain.TabPages.Contains(Main.tpgAnalog))
        If strApp <> "AST" Then Assert.Equal(strApp = "ASO" Or strApp = "ASV", Main.TabMotion.TabPages.Contains(Main.tpgMotion2))
        Assert.Equal(strApp = "ASV", Shown(Main.fraES))
        ' The LD, CW, SS and blnCAduelArg checks are skipped for ASC.
        If strApp <> "ASC" Then
            Assert.Equal(DriveValue("LD"), Main.txtLD.Text)
            Assert.Equal(blnOld, Shown(Main.txtCW))
            Assert.Equal(Not blnOld, Main.nupdnSS.Enabled)
            Assert.Equal(Not blnOld, blnCAduelArg)
        End If
        Assert.Equal("Status: Ready", Main.lblDLstatus.Text)
    End Sub

    <Fact>
    Public Sub RecallWithNothingAnsweringSaysSo()
        StopDrive()
        ' socat links a pseudo-terminal at DrivePort whose other end only runs sleep, so the port
        ' opens but no reply ever comes.
        Using socat = Process.Start("socat", "PTY,raw,echo=0,link=" & DrivePort & " EXEC:'sleep 120'")
            Try
                ' The link appears only once socat is running; opening the port before then would
                ' fail.
                Do Until IO.File.Exists(DrivePort)
                    Threading.Thread.Sleep(50)
                Loop
                Main.cboPort.Items.Clear()
                Main.cboPort.Items.Add(DrivePort)
                Main.cboPort.SelectedIndex = 0
                Main.SetCommSettings()
                ' Four OKs answer the boxes the failed Recall opens; Answering closes any further
                ' box with its last button.
                Dim strBoxes = Answering(Sub() ClickOn(Main.cmdRecall), "OK", "OK", "OK", "OK")
                Assert.Contains("Can't communicate with unit.", strBoxes)
                Assert.Equal("Status: Ready", Main.lblDLstatus.Text)
            Finally
                Main.SerialPort1.Close()
                socat.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ProgressBarHidesThreeSecondsAfterRecall()
        Connect("ASM")
        Wait(3500) ' lets the timer of an earlier read run out first
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdRecall)))
        Assert.Equal("Status: Ready", Main.lblDLstatus.Text)
        ' The bar is still visible straight after Recall, and 3.5 s later, past its three seconds,
        ' it has gone.
        Assert.True(Main.ssbProgBar.Visible)
        Wait(3500)
        Assert.False(Main.ssbProgBar.Visible)
    End Sub
End Class
