Imports prgAccuStep.modAccuStep

''' <summary>Connecting to the drive stand-in from the status bar and the Defaults tab.</summary>
Public Class LinkTests

    <Fact>
    Public Sub StatusLabelConnectsAndDisconnectsAndAnotherPortCloses()
        ' StartDrive leaves the port closed and alone in cboPort, so the first click on the status
        ' label is what opens it.
        StartDrive("ASM")
        Main.tsslblComStat.PerformClick()
        Assert.True(Main.SerialPort1.IsOpen)
        Assert.Equal("Connected", Main.tsslblComStat.Text)
        ' The baud label joins port and rate with a colon, e.g. "/dev/ttyACM0:9600" when
        ' DRIVE_PORT is unset and lBaud holds 9600.
        Assert.Equal(DrivePort & ":" & lBaud, Main.tsslblBaud.Text)
        ' The connected picture is kept so the check below shows the label gets a different image
        ' object on disconnect, not just new text.
        Dim imgConnected = Main.tsslblPic.Image
        Main.tsslblComStat.PerformClick()
        Assert.False(Main.SerialPort1.IsOpen)
        Assert.Equal("Disconnected", Main.tsslblComStat.Text)
        Assert.NotSame(imgConnected, Main.tsslblPic.Image)

        ' This click reconnects. Index 1 is the added port because StartDrive left DrivePort alone
        ' at index 0, and choosing it must close the open port.
        Main.tsslblComStat.PerformClick()
        Main.cboPort.Items.Add("/dev/ttyACM9")
        Main.cboPort.SelectedIndex = 1
        Assert.False(Main.SerialPort1.IsOpen)
        Assert.Equal("Disconnected", Main.tsslblComStat.Text)
    End Sub

    <Fact>
    Public Sub PreferencesNewBaudReopensThePortAndCancelKeepsIt()
        Connect("ASM")
        ' Answering hands the Preferences box to the lambda, which picks 19200 and presses OK; the
        ' returned text begins with that box's title.
        Dim strBoxes = Answering(Sub() Main.tsslblBaud.PerformClick(),
            New Action(Of Form)(Sub(frm)
                                    CType(frm, prgAccuStep.frmPreferences).cboBaud.SelectedItem = "19200"
                                    Press(frm, "OK")
                                End Sub))
        Assert.StartsWith("Preferences", strBoxes)
        Assert.True(Main.SerialPort1.IsOpen)
        Assert.Equal(19200, Main.SerialPort1.BaudRate)
        Assert.Equal(DrivePort & ":19200", Main.tsslblBaud.Text)

        ' The same box, with 4800 picked and then Cancel pressed.
        Answering(Sub() Main.tsslblBaud.PerformClick(),
            New Action(Of Form)(Sub(frm)
                                    CType(frm, prgAccuStep.frmPreferences).cboBaud.SelectedItem = "4800"
                                    Press(frm, "Cancel")
                                End Sub))
        ' After Cancel, neither the open port nor lBaud takes 4800; lBaud is compared as a Long.
        Assert.Equal(19200, Main.SerialPort1.BaudRate)
        Assert.Equal(19200L, lBaud)
    End Sub

    <Fact>
    Public Sub FindMyComSettingsOpensThePortTheDriveAnswersOn()
        StartDrive("AST")
        ' An empty string means no modal box opened during the search.
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdFindCom)))
        Assert.True(Main.SerialPort1.IsOpen)
        Assert.Equal(DrivePort, Main.cboPort.Text)
        Assert.Equal("Drive found on " & Main.tsslblBaud.Text, Main.lblMsgs.Text)
        Assert.Contains("PR VR", DriveLog())
    End Sub

    <Fact>
    Public Sub CommunicationTestsShowTheApplicationAndTheReply()
        Connect("ASO")
        ' "OK" closes the single box, whose title and text carry the application, version and
        ' reply checked below.
        Dim strBoxes = Answering(Sub() Main.mnuComTests.PerformClick(), "OK")
        Assert.Contains("Application: ASO", strBoxes)
        Assert.Contains("Version: 1.0.05", strBoxes)
        Assert.Contains("Reply: ", strBoxes)
    End Sub
End Class
