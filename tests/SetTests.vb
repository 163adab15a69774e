Imports prgAccuStep.modAccuStep

''' <summary>Editing settings, writing them to the drive with Set, and the Faults frame.</summary>
Public Class SetTests
    Implements IDisposable

    ''' <summary>
    ''' Both the constructor and Dispose run Restore, so each test starts and ends in plain framing
    ''' with the Edit menu at its defaults.
    ''' </summary>
    Public Sub New()
        Restore()
    End Sub

    <Fact>
    Public Sub EditingMarksAFieldBlueBlackOrRedAndSnapsBack()
        Connect("ASM")
        ' Recall fills the fields from the drive, so each holds the drive's value and shows black.
        Recall()
        Assert.True(Shown(Main.txtCT))
        Assert.Equal("200", Main.txtCT.Text)

        ' The spinner writes through to txtCT; a value unlike the drive's shows blue, and going
        ' back to 200 shows black again.
        Main.nupdnCT.Value = 201
        Assert.Equal("201", Main.txtCT.Text)
        Assert.Equal(Color.Blue, Main.txtCT.ForeColor)
        Main.nupdnCT.Value = 200
        Assert.Equal(Color.Black, Main.txtCT.ForeColor)
        ' "1" stays in the box, marked red; "abc" is not a number and snaps back to the drive's
        ' 200 in black.
        Main.txtCT.Text = "1"
        Assert.Equal(Color.Red, Main.txtCT.ForeColor)
        Main.txtCT.Text = "abc"
        Assert.Equal("200", Main.txtCT.Text)
        Assert.Equal(Color.Black, Main.txtCT.ForeColor)

        ' Checkbox groups mark their frame rather than each box.
        Main.chkAO2.Checked = True
        Assert.Equal(Color.Blue, Main.fraAO.ForeColor)
        Main.chkAO2.Checked = False
        Assert.Equal(Color.Black, Main.fraAO.ForeColor)
        Main.txtDN.Text = "B"
        Assert.Equal(Color.Blue, Main.txtDN.ForeColor)
        Main.txtDN.Text = "A"
        Assert.Equal(Color.Black, Main.txtDN.ForeColor)
    End Sub

    <Fact>
    Public Sub SetWritesEveryBlueFieldSavesAndReadsBack()
        Connect("ASM")
        Recall()
        ' Each of these edits leaves its field differing from the drive, so every one must be
        ' written.
        Main.txtCT.Text = "250"
        Main.txtLD.Text = "1234"
        Main.nupdnHC.Value = 40
        Main.nupdnMSEL.Value = 3
        Main.nupdnEL.Value = 4
        Main.nupdnEM.Value = 1
        Main.radCntCaddy.Checked = True
        Main.chkAO2.Checked = True
        Main.chkCI1.Checked = True
        ' The log's length before Set; Sent(iFrom) then sees only what Set sends.
        Dim iFrom = DriveLog().Length

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        ' Some written values differ from the spinners: MSEL 3 goes out as MS=16, EL 4 as EL=400,
        ' and the Caddy radio as CE=2.
        Dim strWritten = {"CT=250", "LD=1234", "HC=40", "MS=16", "EL=400", "EM=1", "CE=2", "AO=2", "CI=1"}
        For Each strCmd In strWritten
            Dim strName = strCmd.Split("="c)
            Assert.Equal(strName(1), DriveValue(strName(0)))
        Next
        Dim strSent = Sent(iFrom)
        Dim iSave = Array.IndexOf(strSent, "S")
        ' IndexOf gives -1 for a missing command, so this only proves S comes after every command
        ' that was sent; the DriveValue loop proves each arrived.
        Assert.True(iSave > strWritten.Max(Function(c) Array.IndexOf(strSent, c)))
        ' After the save, Set reads the drive back with "PR VR".
        Assert.Contains("PR VR", strSent.Skip(iSave))
        Assert.Equal("250", Main.txtCT.Text)
        Assert.Equal("16", Main.txtMSEL.Text)
        Assert.Equal("400", Main.txtEL.Text)
        For Each ctl As Control In {Main.txtCT, Main.txtLD, Main.txtHC, Main.txtMSEL, Main.txtEL, Main.txtEM, Main.fraContC, Main.fraAO, Main.fraCI}
            ' The control's name is prefixed so a failing assert says which field stayed coloured.
            Assert.Equal(ctl.Name & Color.Black.ToString, ctl.Name & ctl.ForeColor.ToString)
        Next
    End Sub

    <Fact>
    Public Sub DisableSaveShowsTheNoticeAndSetSendsNoSave()
        Connect("ASM")
        Recall()
        ' The menu is toggled only when it differs from the wanted state.
        Check(Main.mnuSVdisable, True)
        Assert.True(Shown(Main.lblSVdisabled))
        Main.txtCT.Text = "250"
        Dim iFrom = DriveLog().Length

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        Dim strSent = Sent(iFrom)
        Assert.Contains("CT=250", strSent)
        ' DoesNotContain compares whole commands, so this means no lone "S"; the S inside other
        ' commands doesn't count.
        Assert.DoesNotContain("S", strSent)
        Assert.Contains("PR VR", strSent)
        Assert.Equal("250", DriveValue("CT"))
        Check(Main.mnuSVdisable, False)
        Assert.False(Shown(Main.lblSVdisabled))
    End Sub

    <Fact>
    Public Sub DisableRecallOnSetWritesVerifiesAndReadsNothingBack()
        Connect("ASM")
        Recall()
        Check(Main.mnuRCLdisable, True)
        Main.txtCT.Text = "250"
        Dim iFrom = DriveLog().Length

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        ' With read-back disabled, Set reads ER before and after the write, then saves, and sends
        ' no "PR VR".
        Assert.Equal({"PR ER", "CT=250", "PR ER", "S"}, Sent(iFrom))
        Assert.Equal("250", DriveValue("CT"))
        ' Without a read-back the written value is taken as the drive's, so the field turns black.
        Assert.Equal(Color.Black, Main.txtCT.ForeColor)
        ' The written value is now the drive's: going back to the old one is a change again.
        Main.nupdnCT.Value = 200
        Assert.Equal(Color.Blue, Main.txtCT.ForeColor)
        Assert.True(Main.cmdRecall.Enabled And Main.cmdSet.Enabled)
    End Sub

    <Fact>
    Public Sub BaudRateChangeEndsWithThePowerCycleBox()
        Connect("ASM")
        Recall()
        ' Spinner step 3 shows as 19200 in txtBD, and the drive stores it as "19".
        Main.nupdnBD.Value = 3
        Assert.Equal("19200", Main.txtBD.Text)

        Dim strBoxes = Answering(Sub() ClickOn(Main.cmdSet), "OK")
        ' "OK" closes the power-cycle box; its title and text open the returned string.
        Assert.StartsWith("Power Cycle Needed to Initialize: Power cycle needed before baud rate change", strBoxes)
        Assert.Equal("19", DriveValue("BD"))
        Assert.Equal("19200", Main.txtBD.Text)
        Assert.Equal(Color.Black, Main.txtBD.ForeColor)
    End Sub

    <Fact>
    Public Sub ValueTheDriveRefusesLeavesItsFieldRed()
        Connect("ASC")
        Recall()
        Check(Main.mnuRCLdisable, True)
        Assert.True(Shown(Main.txtPWM1))
        ' 300 goes out as the first of PW's four comma-separated values.
        Main.txtPWM1.Text = "300"
        Assert.Equal(Color.Blue, Main.fraPW.ForeColor)

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        Assert.Contains("PW=300,95,20,4", DriveLog())
        Assert.Equal("255,95,20,4", DriveValue("PW"))
        Assert.Equal(Color.Red, Main.fraPW.ForeColor)
    End Sub

    <Fact>
    Public Sub SetAndRecallInChecksumMode()
        Connect("ASM")
        Recall()
        ' The checksum radio is set before CT changes, so the same Set switches the framing and
        ' writes CT in it.
        Main.radCK1.Checked = True
        Main.txtCT.Text = "250"

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        Assert.Equal("1", DriveValue("CK"))
        Assert.Equal("250", DriveValue("CT"))
        Assert.DoesNotContain("#NAK", DriveLog())
        Assert.True(Main.radCK1.Checked)
        Assert.Equal("250", Main.txtCT.Text)
        Assert.Equal(DriveValue("SN"), Main.txtSerNo.Text)
        Assert.Equal(Color.Black, Main.txtCT.ForeColor)
        Assert.Equal(Color.Black, Main.fraCheckSum.ForeColor)
    End Sub

    <Fact>
    Public Sub SetAndRecallInPartyMode()
        Connect("ASM")
        Recall()
        ' Party mode is switched on in the same Set that writes CT.
        Main.radPYenb.Checked = True
        Main.txtCT.Text = "250"

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        Assert.Equal("1", DriveValue("PY"))
        Assert.Equal("250", DriveValue("CT"))
        Assert.DoesNotContain("#IGNORED", DriveLog())
        Assert.True(Main.radPYenb.Checked)
        Assert.Equal("250", Main.txtCT.Text)
        Assert.Equal(DriveValue("SN"), Main.txtSerNo.Text)
        Assert.Equal(Color.Black, Main.txtCT.ForeColor)
        Assert.Equal(Color.Black, Main.fraPY.ForeColor)
    End Sub

    <Fact>
    Public Sub FaultFrameMenuShowsAndHidesTheFrame()
        ' Fixes a known start state, since Restore leaves this menu alone.
        Check(Main.mnuFaultFrame, False)
        Assert.False(Shown(Main.fraError))
        Main.mnuFaultFrame.PerformClick()
        Assert.True(Shown(Main.fraError))
        Main.mnuFaultFrame.PerformClick()
        Assert.False(Shown(Main.fraError))
    End Sub

    <Fact>
    Public Sub RecallShowsTheFaultFrameWhenTheDriveHasAnError()
        Connect("ASM")
        Check(Main.mnuFaultFrame, False)
        ' MakeAnError leaves ER nonzero on the drive before Recall.
        MakeAnError()

        Recall()
        Assert.True(Shown(Main.fraError))
        ' Recall showing the frame also ticks its menu.
        Assert.True(Main.mnuFaultFrame.Checked)
        Assert.Equal(DriveValue("ER"), Main.txtER.Text)
    End Sub

    <Fact>
    Public Sub ERButtonClearsTheErrorAndReadsItBack()
        Connect("ASM")
        MakeAnError()
        Check(Main.mnuFaultFrame, True)
        Dim iFrom = DriveLog().Length

        ClickOn(Main.cmdERreset)
        ' The reset writes ER=0 and reads it back with PR ER, sending nothing else.
        Assert.Equal({"ER=0", "PR ER"}, Sent(iFrom))
        Assert.Equal("0", DriveValue("ER"))
        Assert.Equal("0", Main.txtER.Text)
    End Sub

    ' The rules Set rests on.

    <Theory>
    <InlineData("ASC", "FX")>
    <InlineData("ASM", "CM CT MF SS")>
    <InlineData("AST", "AF CT DD SP TQ TS")>
    <InlineData("ASO", "A AF CT DD MF SP SS")>
    <InlineData("ASV", "A CT DD ES MF SP SS")>
    Public Sub SetWritesOnlyTheFieldsOfTheApplication(ByVal strApp As String, ByVal strWritten As String)
        ' Every spinner below is changed, but the ordinally sorted names Set writes must equal
        ' only that application's list in InlineData.
        Connect(strApp)
        Recall()
        Check(Main.mnuRCLdisable, True)
        Main.nupdnCM.Value = 1
        Main.nupdnDD.Value = 7
        Main.nupdnA.Value = 500000
        Main.nupdnSS.Value = 9
        Main.nupdnAF.Value = 1000
        Main.nupdnCT.Value = 300
        Main.nupdnFX.Value = 1
        Main.nupdnSP.Value = 0
        Main.nupdnTQ.Value = 50
        Main.nupdnMF.Value = 100
        Main.radES0.Checked = True
        Dim iFrom = DriveLog().Length

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        ' Only assignments hold "="; PR ER and S drop out.
        Dim strNames = Sent(iFrom).Where(Function(c) c.Contains("=")).Select(Function(c) c.Split("="c)(0))
        ' Ordinal order puts "A" before "AF" and keeps the lists above stable.
        Assert.Equal(strWritten, String.Join(" ", strNames.OrderBy(Function(n) n, StringComparer.Ordinal)))
        If strApp = "ASV" Then
            ' The written ES is the drive's now: going back to the old one is a change again.
            Main.radES1.Checked = True
            Assert.Equal(Color.Blue, Main.fraES.ForeColor)
        End If
    End Sub

    ' A write that fails partway (here party mode, sent while the status bar has disconnected the
    ' port) is shown in a box, and Set's bar ends red.
    <Fact>
    Public Sub WriteFailingPartwayIsShownAndTheBarEndsRed()
        ' The first two Sets turn party mode on and back off with the port open, leaving PY at 0
        ' and the bar green.
        Connect("ASM")
        Recall()
        Check(Main.mnuRCLdisable, True)
        Main.radPYenb.Checked = True
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        Main.radPYdis.Checked = True
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        Assert.Equal("0", DriveValue("PY"))
        Assert.Equal(Color.Green, Main.ssbProgBar.ForeColor)
        ' The status-label click closes the port, so the next writes fail.
        Main.tsslblComStat.PerformClick()
        Assert.False(Main.SerialPort1.IsOpen)

        ' Restore with the previous settings fails too, and its box names the exception.
        Main.radRestoPrev.PerformClick()
        Assert.Contains("InvalidOperationException", Answering(Sub() ClickOn(Main.cmdRestore)))
        Main.radPYenb.Checked = True
        ' Set's box names the same exception, and its bar ends red.
        Assert.Contains("InvalidOperationException", Answering(Sub() ClickOn(Main.cmdSet)))
        Assert.Equal(Color.Red, Main.ssbProgBar.ForeColor)
    End Sub

    ''' <summary>
    ''' "PR VR" sums to 362; 362 mod 128 is 106, 128 - 106 is 22, and bit 7 gives 150. "@@" sums to
    ''' 128, a multiple already, so it gets 0 + 128.
    ''' </summary>
    <Theory>
    <InlineData("PR VR", 13, 150)>
    <InlineData("APR ER", 10, 230)>
    <InlineData("@@", 13, 128)>
    Public Sub ChecksumFrameIsBodyThenChecksumThenTerminator(ByVal strBody As String, ByVal iTerm As Integer, ByVal iCheckSum As Integer)
        ' The checksum brings the sum of the body's codes to a multiple of 128 and has bit 7 set.
        Assert.Equal(iCheckSum, CaclCHK_SUM(strBody, 128))
        Dim frame As New wCK_Byte
        ' bVal holds the body's character codes, then the checksum, then the terminator (13 is CR,
        ' 10 is LF).
        frame.SetBytes(strBody, iCheckSum, iTerm)
        Assert.Equal(strBody.Select(Function(c) CByte(AscW(c))).Concat({CByte(iCheckSum), CByte(iTerm)}), frame.bVal)
    End Sub

    <Fact>
    Public Sub PartyModeAddressesTheDriveByItsNewNameWithTheChecksumCoveringIt()
        Connect("ASM")
        Recall()
        Check(Main.mnuRCLdisable, True)
        Main.radCK2.Checked = True
        Main.radPYenb.Checked = True
        Main.txtDN.Text = "B"
        Main.txtCT.Text = "250"
        Dim iFrom = DriveLog().Length

        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdSet)))
        ' CK and DN go out before PY=1, and CT only after party mode is on; DN=66 is the code of
        ' "B".
        Assert.Equal({"PR ER", "CK=2", "DN=66", "PY=1", "CT=250", "PR ER", "S"}, Sent(iFrom))
        Assert.Equal("66", DriveValue("DN"))
        Assert.Equal("250", DriveValue("CT"))
        Assert.Equal(Color.Black, Main.txtCT.ForeColor)
    End Sub

    ''' <summary>Reads the drive as a click on Recall does; no box may open.</summary>
    Private Sub Recall()
        ' An empty result means Recall opened no box.
        Assert.Equal("", Answering(Sub() ClickOn(Main.cmdRecall)))
    End Sub

    ''' <summary>The commands the stand-in received after iFrom characters of its log.</summary>
    Private Function Sent(ByVal iFrom As Integer) As String()
        Return LogSince(iFrom).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' The drive refuses a command it doesn't know and keeps why in ER.
    Private Sub MakeAnError()
        SendToDrive("ZZ=1")
        Assert.NotEqual("0", DriveValue("ER"))
    End Sub

    Private Sub Check(ByVal mnu As ToolStripMenuItem, ByVal blnChecked As Boolean)
        ' A click toggles the menu, so it is clicked only when its state differs; the assert
        ' confirms the toggle took.
        If mnu.Checked <> blnChecked Then mnu.PerformClick()
        Assert.Equal(blnChecked, mnu.Checked)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Restore()
    End Sub

    ' Each test starts the stand-in afresh in plain framing, so the program's link modes go back
    ' to plain too, and the Edit menu to its defaults (save and read back on Set). The Defaults
    ' tab comes to the front: under Mono a Recall that switches away from ASC throws while the
    ' AccuStep tab is in front (rebuilding its own tabs gives it the focus, and clearing the main
    ' tabs then fails).
    Private Sub Restore()
        ' Plain framing: no checksum, and CR as the terminator.
        blnCKenb = False
        iMsgTerm = 13
        ' blnParty is a private instance field of the form, so it is reset by reflection.
        Main.GetType().GetField("blnParty", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Main, False)
        Check(Main.mnuRCLdisable, False)
        Check(Main.mnuSVdisable, False)
        Shown(Main.cmdFindCom)
    End Sub
End Class
