' Handles the main form's drive commands and application selection. The status-strip labels open
' or close the serial port and open preferences. Set writes the settings and Recall reads them
' back. Each application radio button rebuilds the tab pages for its application and then asks
' DetectApp what the drive holds. Depending on the reply, it offers SetApplication, reports a port
' or detection failure, or recalls the settings. It ends with StorePrev. The command buttons and
' the application frame are disabled during a read or write and re-enabled afterwards, with cmdSC1
' enabled only under the CFG selection.
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the link. An open port is closed and the status label and picture show the
    ''' disconnected state; a closed port is handed to SetCommSettings. Any exception from either
    ''' path is shown in full in a message box instead of leaving the click handler.
    ''' </summary>
    Private Sub tsslblComStat_Click(sender As Object, e As EventArgs) Handles tsslblComStat.Click
        Try
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                tsslblComStat.Text = "Disconnected"
                tsslblPic.Image = Image2
            Else
                SetCommSettings()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Locks every command button and the application frame while Recall talks to the drive, so no
    ''' second command can start mid-exchange, then unlocks them. cmdSC1 comes back only under the
    ''' CFG selection, matching the layout radCFGapp sets.
    ''' </summary>
    Private Sub cmdRecall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecall.Click
        ' Only reads: StorePrev is left to Set, so Restore Previous keeps the values from before
        ' the last write.
        cmdRecall.Enabled = False
        cmdSet.Enabled = False
        cmdSC0.Enabled = False
        cmdSC1.Enabled = False
        fraAppSelect.Enabled = False
        Recall()
        cmdRecall.Enabled = True
        cmdSet.Enabled = True
        cmdSC0.Enabled = True
        fraAppSelect.Enabled = True
        If radCFGapp.Checked Then
            cmdSC1.Enabled = True
        End If
    End Sub
    Private Sub tsslblBaud_Click(sender As Object, e As EventArgs) Handles tsslblBaud.Click
        ' Opens preferences modally with this form as owner; the click returns only after the
        ' dialog closes.
        frmPreferences.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Writes the settings and, unless disabled by the menu, sends S to the drive. It then either
    ''' reads the settings back through cmdRecall_Click or drains the port and unlocks the controls
    ''' itself. Both paths finish with the buttons enabled again, because cmdRecall_Click re-enables
    ''' the ones locked here.
    ''' </summary>
    Private Sub cmdSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSet.Click
        cmdRecall.Enabled = False
        cmdSet.Enabled = False
        cmdSC0.Enabled = False
        cmdSC1.Enabled = False
        fraAppSelect.Enabled = False
        ' Cleared first so only the outcome of this write is left showing.
        lblMsgs.Text = ""
        WriteSettings()
        ' With mnuSVdisable unchecked, S followed by the iMsgTerm character is sent and the form
        ' waits 1000 ms before talking to the drive again; checking the menu item skips both the
        ' command and the wait.
        If mnuSVdisable.Checked = False Then
            serWrite("S" & Chr(iMsgTerm))
            msDelay(1000)
        End If
        ' Restore Previous becomes available only after a write; every application handler
        ' disables it again.
        radRestoPrev.Enabled = True
        If blnRecallOnSet = True Then
            ' The handler ignores its sender, and the Recall path re-enables the controls locked
            ' above.
            cmdRecall_Click(0, e)
        Else
            ' Reads whatever is waiting on the port and discards it into Garbage, so the buffer is
            ' empty before the next exchange.
            Garbage = serRead()
            msDelay(50)
            lblDLstatus.Text = "Status: Ready"
            cmdRecall.Enabled = True
            cmdSet.Enabled = True
            cmdSC0.Enabled = True
            fraAppSelect.Enabled = True
            If radCFGapp.Checked Then
                cmdSC1.Enabled = True
            End If
            cmdRecall.Focus()
            ' Asks for the progress bar to be hidden; tUsageTimer_Tick acts on the flag once the
            ' 3000 ms interval passes.
            blnHideProgBar = True
            tUsageTimer.Interval = 3000
            tUsageTimer.Enabled = True
        End If

        ' Shown after the write and recall finish; clearing the flag makes the warning appear once
        ' per request.
        If blnAskPWRcycle = True Then
            frmMsgBoxZenlaza.MsgBoxMG("Power cycle needed before baud rate change takes place.", MsgBoxStyle.OkOnly, "Power Cycle Needed to Initialize", "Warning.png", False, 0)
            blnAskPWRcycle = False
        End If

    End Sub
    ''' <summary>
    ''' Sets iTimed_Out to -1 on its first tick and disables itself, so it fires at most once each
    ''' time it is enabled.
    ''' </summary>
    Private Sub tDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDelay.Tick
        iTimed_Out = -1
        tDelay.Enabled = False
    End Sub
    Private Sub DownLoadWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDLWindow.Click
        ' Flips the menu check and copies the new state into blnDLwinEnb, where the setting is
        ' kept for the rest of the code.
        mnuDLWindow.Checked = Not mnuDLWindow.Checked
        blnDLwinEnb = mnuDLWindow.Checked
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both when this button gains and when it loses its check. The first
    ''' branch builds the CFG layout and probes the drive. The second turns back on what the CFG
    ''' layout restricted when another application is chosen.
    ''' </summary>
    Private Sub radCFGapp_CheckedChanged(sender As Object, e As EventArgs) Handles radCFGapp.CheckedChanged
        Dim PromptForAppDownload As String
        ' Any change of application drops Restore Previous until Set is pressed again.
        radRestoPrev.Enabled = False
        radRestoPrev.Checked = False
        If radCFGapp.Checked = True Then
            'restore default configuration
            ' Mono moves the focus of a control on a page being removed into the emptied tabMain,
            ' whose Enter then throws; with the focus on tabMain itself the pages go quietly.
            tabMain.Focus()
            ' Pages are removed and re-added in a fixed order, so the tabs come out the same
            ' whatever layout was showing before.
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpgAccuStep)
            tabMain.TabPages.Add(tpgComm)
            tabMain.TabPages.Add(tpgIO)
            tabMain.TabPages.Add(tpgMotion)
            tabMain.TabPages.Add(tpgMotor)
            tabMain.TabPages.Add(tpgDefaults)
            tabMain.SelectedIndex = 0
            fraCAL.Enabled = False
            TabAccuStep.TabPages.Clear()
            TabAccuStep.TabPages.Add(TabAccuSETUP)
            TabAccuStep.TabPages.Add(TabAccuSTATUS)
            TabAccuStep.TabPages.Add(TabAccuCAL)
            cmdSC1.Enabled = True
            fraConfig1.Enabled = True
            TabConfigIO.Enabled = True

            lblID.Visible = False
            txtID.Visible = False
            nupdnID.Visible = False
            fraCM.Enabled = False
            fraCI.Visible = False
            lblSS.Enabled = False
            txtSS.Enabled = False
            nupdnSS.Enabled = False
            lblSP.Visible = False
            txtSP.Visible = False
            nupdnSP.Visible = False

            ' CFG shows a single motion page, while ASO and ASV add a second.
            TabMotion.TabPages.Clear()
            TabMotion.TabPages.Add(tpgMotion1)
            fraHCDT.Enabled = False
            ' The factory page is appended last, only when blnFactory is set.
            If blnFactory Then
                tabMain.TabPages.Add(tpgFactory)
            End If
            mnuLive.Enabled = False
            ' The reply picks one branch: some other code, ERR, an empty reply, ASC, or ASI/MDI.
            ' Any code outside the named set falls into the first branch.
            Dim strApp As String = DetectApp(False)
            ' Another code means the drive holds a different application, so writing is locked and
            ' a download is offered.
            If strApp <> "ASC" And strApp <> "ERR" And strApp <> "ASI" And strApp <> "MDI" And strApp <> "" Then 'wrong app, prompt to change
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                If blnShowAppChangeWarning Then
                    PromptForAppDownload = "      The attached device has not been set as an 'ASC'." & vbCrLf & _
                        "In order to change parameters the application must be set. " & vbCrLf & _
                        " Would you like to set it now?"
                    frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, "ASC Application Not Installed", "help.png", True, 0)
                    ' frmMsgBoxZenlaza.Tag packs two results into one number. The low four bits
                    ' hold the dialog's extra flag and the next four hold the button pressed. For
                    ' example, a Tag of 97 gives 97 And 15 = 1, so the warning stops showing, and
                    ' (97 And 240) / 16 = 6, which is MsgBoxResult.Yes.
                    If (frmMsgBoxZenlaza.Tag And 15) = 0 Then
                        blnShowAppChangeWarning = True
                    Else
                        blnShowAppChangeWarning = False
                    End If
                    If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                        SetApplication(False)
                    End If
                Else
                    ' With the warning switched off through the dialog's flag, the download starts
                    ' without asking.
                    SetApplication(False)
                End If
            ElseIf strApp = "ERR" Then
                ' ERR locks writing and reports the port; nothing is downloaded.
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                intPress = MsgBox("Communication port not open or in use?", MsgBoxStyle.OkOnly, _
                    title:="Port Error")
            ElseIf strApp = "" Then
                ' An empty reply locks writing and offers a forced download, which runs only on
                ' Yes.
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                intPress = MsgBox("Application or device not detected. Force application download?", _
                MsgBoxStyle.YesNo, title:="Application Read Error")
                If intPress = MsgBoxResult.Yes Then
                    SetApplication(False)
                End If
            ElseIf strApp = "ASC" Then
                ' The CFG selection accepts a drive reporting ASC. The version is built from
                ' characters 5, 7 and 9-10 of strCFGappname; if those are 2, 1 and 05, it becomes
                ' 2.1.05. Mid returns an empty string past the end, so a name shorter than five
                ' characters yields two dots only.
                Dim A As String
                A = Mid(strCFGappname, 5, 1) & "." & Mid(strCFGappname, 7, 1) & _
                "." & Mid(strCFGappname, 9, 2)
                ' The comparison is plain text, so 2.1.05 and 2.1.5 count as different versions.
                If A <> strCurAppVer Then
                    PromptForAppDownload = "The attached device has a different version of 'ASC' firmware." & vbCrLf & _
                    "Would you like to upgrade to version " & A & " now?"
                    frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, _
                    "Different ASC application version detected", "help.png", False, 0)
                    If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                        SetApplication(False)
                    End If
                End If
                ' Recall runs whether or not the upgrade was accepted, but only while the Recall
                ' button is enabled.
                If cmdRecall.Enabled = True Then
                    cmdRecall_Click(0, e)
                End If
            ElseIf strApp = "ASI" Or strApp = "MDI" Then
                ' ASI and MDI drives are refused here with a message; the write buttons are left
                ' as they were.
                intPress = MsgBox("MDI and ASI controllers can not be used with this " & _
                "Graphical User Interface.  Use terminal interface.", _
                MsgBoxStyle.Critical, title:="Motion Controller Detected.")
            End If
            ' Every branch reaches this point, so the values on screen after detection become the
            ' Restore Previous baseline.
            StorePrev()
        Else 'its an ASC app
            ' Runs when CFG loses its check. The AccuStep page gets its operation tab back and the
            ' controls the CFG branch disabled or hid are turned on again, while the CFG-only
            ' frames are disabled.
            TabAccuStep.TabPages.Clear()
            TabAccuStep.TabPages.Add(TabAccuSETUP)
            TabAccuStep.TabPages.Add(TabAccuSTATUS)
            TabAccuStep.TabPages.Add(TabAccuOperation)
            TabAccuStep.TabPages.Add(TabAccuCAL)

            cmdSC1.Enabled = False
            lblSS.Enabled = True
            txtSS.Enabled = True
            nupdnSS.Enabled = True
            fraCAL.Enabled = True
            fraCM.Enabled = True
            fraHCDT.Enabled = True
            lblRC.Enabled = True
            txtRC.Enabled = True
            nupdnRC.Enabled = True
            lblHC.Enabled = True
            txtHC.Enabled = True
            nupdnHC.Enabled = True
            lblID.Visible = True
            txtID.Visible = True
            nupdnID.Visible = True
            fraConfig1.Enabled = False
            TabConfigIO.Enabled = False
            mnuLive.Enabled = True
            txtEL.Enabled = False
            nupdnEL.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Builds the ASM layout with five main pages, leaving out the motor page, and with one motion
    ''' page. It then follows the same detection steps as the CFG handler, using ASM as the matching
    ''' code and strASMappname as the version source. Nothing runs on unchecking, so the next
    ''' selection's handler must set everything this one changed.
    ''' </summary>
    Private Sub radASMapp_CheckedChanged(sender As Object, e As EventArgs) Handles radASMapp.CheckedChanged
        Dim PromptForAppDownload As String
        radRestoPrev.Enabled = False
        radRestoPrev.Checked = False
        If radASMapp.Checked = True Then
            'restore default configuration
            tabMain.Focus()
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpgAccuStep)
            tabMain.TabPages.Add(tpgComm)
            tabMain.TabPages.Add(tpgIO)
            tabMain.TabPages.Add(tpgMotion)
            tabMain.TabPages.Add(tpgDefaults)
            tabMain.SelectedIndex = 0
            lblID.Visible = False
            txtID.Visible = False
            nupdnID.Visible = False
            lblDD.Visible = False
            txtDD.Visible = False
            nupdnDD.Visible = False
            lblSD.Visible = False
            txtSD.Visible = False
            nupdnSD.Visible = False
            lblCM.Visible = True
            txtCM.Visible = True
            nupdnCM.Visible = True
            lblSP.Visible = False
            txtSP.Visible = False
            nupdnSP.Visible = False
            fraCI.Visible = True
            mnuLive.Enabled = True
            TabMotion.TabPages.Clear()
            TabMotion.TabPages.Add(tpgMotion1)


            Dim strApp As String = DetectApp(False)
            If strApp <> "ASM" And strApp <> "ERR" And strApp <> "ASI" And strApp <> "MDI" And strApp <> "" Then 'wrong app, prompt to change
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                If blnShowAppChangeWarning Then
                    PromptForAppDownload = "      The attached device has not been set as an 'ASM'." & vbCrLf & _
                        "In order to change parameters the application must be set. " & vbCrLf & _
                        " Would you like to set it now?"
                    frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, "ASM Application Not Installed", "help.png", True, 0)
                    If (frmMsgBoxZenlaza.Tag And 15) = 0 Then
                        blnShowAppChangeWarning = True
                    Else
                        blnShowAppChangeWarning = False
                    End If
                    If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                        SetApplication(False)
                    End If
                Else
                    SetApplication(False)
                End If
            ElseIf strApp = "ERR" Then
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                intPress = MsgBox("Communication port not open or in use?", MsgBoxStyle.OkOnly, _
                    title:="Port Error")
            ElseIf strApp = "" Then
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                intPress = MsgBox("Application or device not detected. Force application download?", _
                MsgBoxStyle.YesNo, title:="Application Read Error")
                If intPress = MsgBoxResult.Yes Then
                    SetApplication(False)
                End If
            ElseIf strApp = "ASM" Then
                Dim A As String
                ' The same positions as in the CFG handler, applied to strASMappname.
                A = Mid(strASMappname, 5, 1) & "." & Mid(strASMappname, 7, 1) & _
                "." & Mid(strASMappname, 9, 2)
                If A <> strCurAppVer Then
                    PromptForAppDownload = "The attached device has a different version of 'ASM' firmware." & vbCrLf & _
                    "Would you like to upgrade to version " & A & " now?"
                    frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, _
                    "Different ASM application version detected", "help.png", False, 0)
                    If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                        SetApplication(False)
                    End If
                End If
                If cmdRecall.Enabled = True Then
                    cmdRecall_Click(0, e)
                End If
            ElseIf strApp = "ASI" Or strApp = "MDI" Then
                intPress = MsgBox("MDI and ASI controllers can not be used with this " & _
                "Graphical User Interface.  Use terminal interface.", _
                MsgBoxStyle.Critical, title:="Motion Controller Detected.")
            End If
            StorePrev()
        End If
    End Sub
    ''' <summary>
    ''' Builds the torque layout, which includes the analog page and narrows AccuStep to off or
    ''' torque. The Else branch restores the wider settings when AST loses its check.
    ''' </summary>
    Private Sub radASTapp_CheckedChanged(sender As Object, e As EventArgs) Handles radASTapp.CheckedChanged
        Dim PromptForAppDownload As String
        radRestoPrev.Enabled = False
        radRestoPrev.Checked = False
        If radASTapp.Checked = True Then
            tabMain.Focus()
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpgAccuStep)
            tabMain.TabPages.Add(tpgAnalog)
            tabMain.TabPages.Add(tpgComm)
            tabMain.TabPages.Add(tpgIO)
            tabMain.TabPages.Add(tpgMotion)
            tabMain.TabPages.Add(tpgDefaults)
            tabMain.SelectedIndex = 0
            'set all to torque control options
            nupdnAS.Maximum = 1
            nupdnAS_ValueChanged(0, e)
            ToolTip1.SetToolTip(txtAS, "Set AccuStep Mode to:" & vbCrLf & _
            "      0=Off" & vbCrLf & "      1=Torque")
            fraTorque.Enabled = True
            lblCF.Enabled = False
            cmdCF.Enabled = False
            ' The frequency takes nupdnSS.Value*50+100 as nanoseconds, inverts it into kHz and
            ' halves it. For example, Value 0 gives 100 ns and shows 5000.000kHz, and Value 2
            ' gives 200 ns and shows 2500.000kHz.
            ToolTip1.SetToolTip(txtSS, "               Torque Speed" & vbCrLf & _
                " 'Maximum system reaction time'." & vbCrLf & _
                "            <Clock step width>" & vbCrLf & _
                "                " & Format(1 / ((nupdnSS.Value * 50 + 100) * 0.000000001) / 1000 / 2, "0.000") & "kHz" & vbCrLf & _
                "              <Max. freq.>" _
                )
            txtCB.Enabled = False
            nupdnCB.Enabled = False
            lblID.Visible = True
            txtID.Visible = True
            nupdnID.Visible = True

            lblDD.Visible = True
            txtDD.Visible = True
            nupdnDD.Visible = True

            lblSD.Visible = True
            txtSD.Visible = True
            nupdnSD.Visible = True


            lblCM.Visible = False
            txtCM.Visible = False
            nupdnCM.Visible = False
            fraCI.Visible = False

            lblSP.Visible = True
            txtSP.Visible = True
            nupdnSP.Visible = True


            mnuLive.Enabled = True
            ' Torque mode disables the HC, HT, RC, MF and MU inputs; the Else branch enables them
            ' again.
            lblHC.Enabled = False
            txtHC.Enabled = False
            nupdnHC.Enabled = False
            lblHT.Enabled = False
            txtHT.Enabled = False
            nupdnHT.Enabled = False
            lblRC.Enabled = False
            txtRC.Enabled = False
            nupdnRC.Enabled = False
            lblMF.Enabled = False
            txtMF.Enabled = False
            nupdnMF.Enabled = False
            lblMU.Enabled = False
            txtMU.Enabled = False
            nupdnMU.Enabled = False
            ' Detection follows the CFG handler's steps, with AST as the matching code and
            ' strASTappname as the version source.
            Dim strApp As String = DetectApp(False)
            If strApp <> "AST" And strApp <> "ERR" And strApp <> "ASI" And strApp <> "MDI" And strApp <> "" Then 'wrong app, prompt to change
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                If blnShowAppChangeWarning Then
                    PromptForAppDownload = "      The attached device has not been set as an 'AST'." & vbCrLf & _
                        "In order to change parameters the application must be set. " & vbCrLf & _
                        " Would you like to set it now?"
                    frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, "AST Application Not Installed", "help.png", True, 0)
                    If (frmMsgBoxZenlaza.Tag And 15) = 0 Then
                        blnShowAppChangeWarning = True
                    Else
                        blnShowAppChangeWarning = False
                    End If
                    If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                        SetApplication(False)
                    End If
                Else
                    SetApplication(False)
                End If
            ElseIf strApp = "ERR" Then
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                intPress = MsgBox("Communication port not open or in use?", MsgBoxStyle.OkOnly, _
                    title:="Port Error")
            ElseIf strApp = "" Then
                cmdSet.Enabled = False
                cmdSC0.Enabled = False
                cmdSC1.Enabled = False
                intPress = MsgBox("Application or device not detected. Force application download?", _
                MsgBoxStyle.YesNo, title:="Application Read Error")
                If intPress = MsgBoxResult.Yes Then
                    SetApplication(False)
                End If
            ElseIf strApp = "AST" Then
                Dim A As String
                A = Mid(strASTappname, 5, 1) & "." & Mid(strASTappname, 7, 1) & _
                "." & Mid(strASTappname, 9, 2)
                If A <> strCurAppVer Then
                    PromptForAppDownload = "The attached device has a different version of 'AST' firmware." & vbCrLf & _
                    "Would you like to upgrade to version " & A & " now?"
                    frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, _
                    "Different AST application version detected", "help.png", False, 0)
                    If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                        SetApplication(False)
                    End If
                End If
                If cmdRecall.Enabled = True Then
                    cmdRecall_Click(0, e)
                End If
            ElseIf strApp = "ASI" Or strApp = "MDI" Then
                intPress = MsgBox("MDI and ASI controllers can not be used with this " & _
                "Graphical User Interface.  Use terminal interface.", _
                MsgBoxStyle.Critical, title:="Motion Controller Detected.")
            End If
            StorePrev()
        Else 'its not an AST app
            ' Runs when AST loses its check. Maximum returns to 2, which clamps nothing, and the
            ' handler is still called so the display matches the restored range.
            nupdnAS.Maximum = 2
            nupdnAS_ValueChanged(0, e)
            ToolTip1.SetToolTip(txtAS, strDefaultAStooltip)
            fraTorque.Enabled = False
            lblCF.Enabled = True
            cmdCF.Enabled = True
            ' Same frequency formula as the torque tooltip, under the System Speed title.
            ToolTip1.SetToolTip(txtSS, "               System Speed" & vbCrLf & _
                " 'Maximum system reaction time'." & vbCrLf & _
                "            <Clock step width>" & vbCrLf & _
                "                " & Format(1 / ((nupdnSS.Value * 50 + 100) * 0.000000001) / 1000 / 2, "0.000") & "kHz" & vbCrLf & _
                "              <Max. freq.>" _
                )
            txtCB.Enabled = True
            nupdnCB.Enabled = True
            lblHC.Enabled = True
            txtHC.Enabled = True
            nupdnHC.Enabled = True
            lblHT.Enabled = True
            txtHT.Enabled = True
            nupdnHT.Enabled = True
            lblRC.Enabled = True
            txtRC.Enabled = True
            nupdnRC.Enabled = True
            lblMF.Enabled = True
            txtMF.Enabled = True
            nupdnMF.Enabled = True
            lblMU.Enabled = True
            txtMU.Enabled = True
            nupdnMU.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' ASO gets the analog page plus the shared speed layout, then hands detection to
    ''' SetAppOrRecall with its code and application file name. There is no unchecked branch.
    ''' </summary>
    Private Sub radASOapp_CheckedChanged(sender As Object, e As EventArgs) Handles radASOapp.CheckedChanged
        radRestoPrev.Enabled = False
        radRestoPrev.Checked = False
        If radASOapp.Checked = True Then
            tabMain.Focus()
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpgAccuStep)
            tabMain.TabPages.Add(tpgAnalog)
            tabMain.TabPages.Add(tpgComm)
            tabMain.TabPages.Add(tpgIO)
            tabMain.TabPages.Add(tpgMotion)
            tabMain.TabPages.Add(tpgDefaults)
            SetSpeedAppLayout()
            SetAppOrRecall("ASO", strASOappname, e)
        End If
    End Sub
    ''' <summary>
    ''' ASV uses the same speed layout without the analog page.
    ''' </summary>
    Private Sub radASVapp_CheckedChanged(sender As Object, e As EventArgs) Handles radASVapp.CheckedChanged
        radRestoPrev.Enabled = False
        radRestoPrev.Checked = False
        ' The ES box in the comm frame belongs to ASV only.
        fraES.Visible = radASVapp.Checked
        If radASVapp.Checked = True Then
            tabMain.Focus()
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpgAccuStep)
            tabMain.TabPages.Add(tpgComm)
            tabMain.TabPages.Add(tpgIO)
            tabMain.TabPages.Add(tpgMotion)
            tabMain.TabPages.Add(tpgDefaults)
            SetSpeedAppLayout()
            SetAppOrRecall("ASV", strASVappname, e)
        End If
    End Sub
    ''' <summary>
    ''' Controls shown for ASO and ASV: the input debounce settings, the stop polarity and both
    ''' motion pages, without the current mode and clock inversion of ASM.
    ''' </summary>
    Private Sub SetSpeedAppLayout()
        ' Selects the first page of tabMain, so callers rebuild the pages before calling.
        tabMain.SelectedIndex = 0
        lblID.Visible = True
        txtID.Visible = True
        nupdnID.Visible = True
        lblDD.Visible = True
        txtDD.Visible = True
        nupdnDD.Visible = True
        lblSD.Visible = True
        txtSD.Visible = True
        nupdnSD.Visible = True
        lblCM.Visible = False
        txtCM.Visible = False
        nupdnCM.Visible = False
        fraCI.Visible = False
        lblSP.Visible = True
        txtSP.Visible = True
        nupdnSP.Visible = True
        mnuLive.Enabled = True
        ' Both motion pages are shown, whereas ASM and CFG show only the first.
        TabMotion.TabPages.Clear()
        TabMotion.TabPages.Add(tpgMotion1)
        TabMotion.TabPages.Add(tpgMotion2)
    End Sub
    ''' <summary>
    ''' As the ASM and AST handlers do after their layout: offers to download the application the
    ''' drive lacks, or reads the drive when it holds it.
    ''' </summary>
    Private Sub SetAppOrRecall(ByVal strCode As String, ByVal strAppFile As String, ByVal e As EventArgs)
        Dim PromptForAppDownload As String
        ' strCode is the code the selection expects and strAppFile is the name its version is read
        ' from. The branches match those in the ASM and AST handlers.
        Dim strApp As String = DetectApp(False)
        If strApp <> strCode And strApp <> "ERR" And strApp <> "ASI" And strApp <> "MDI" And strApp <> "" Then 'wrong app, prompt to change
            cmdSet.Enabled = False
            cmdSC0.Enabled = False
            cmdSC1.Enabled = False
            If blnShowAppChangeWarning Then
                PromptForAppDownload = "      The attached device has not been set as an '" & strCode & "'." & vbCrLf & _
                    "In order to change parameters the application must be set. " & vbCrLf & _
                    " Would you like to set it now?"
                frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, strCode & " Application Not Installed", "help.png", True, 0)
                ' A Tag of 96 gives 96 And 15 = 0, so the warning stays on, and (96 And 240) / 16
                ' = 6, so the download below still runs.
                blnShowAppChangeWarning = ((frmMsgBoxZenlaza.Tag And 15) = 0)
                If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                    SetApplication(False)
                End If
            Else
                SetApplication(False)
            End If
        ElseIf strApp = "ERR" Then
            cmdSet.Enabled = False
            cmdSC0.Enabled = False
            cmdSC1.Enabled = False
            intPress = MsgBox("Communication port not open or in use?", MsgBoxStyle.OkOnly, _
                title:="Port Error")
        ElseIf strApp = "" Then
            cmdSet.Enabled = False
            cmdSC0.Enabled = False
            cmdSC1.Enabled = False
            intPress = MsgBox("Application or device not detected. Force application download?", _
            MsgBoxStyle.YesNo, title:="Application Read Error")
            If intPress = MsgBoxResult.Yes Then
                SetApplication(False)
            End If
        ElseIf strApp = strCode Then
            Dim A As String
            ' strAppFile must have the version digits at characters 5, 7 and 9-10 for the
            ' comparison to make sense.
            A = Mid(strAppFile, 5, 1) & "." & Mid(strAppFile, 7, 1) & "." & Mid(strAppFile, 9, 2)
            If A <> strCurAppVer Then
                PromptForAppDownload = "The attached device has a different version of '" & strCode & "' firmware." & vbCrLf & _
                "Would you like to upgrade to version " & A & " now?"
                frmMsgBoxZenlaza.MsgBoxMG(PromptForAppDownload, MsgBoxStyle.YesNo, _
                "Different " & strCode & " application version detected", "help.png", False, 0)
                If (frmMsgBoxZenlaza.Tag And 240) / 16 = MsgBoxResult.Yes Then
                    SetApplication(False)
                End If
            End If
            If cmdRecall.Enabled = True Then
                cmdRecall_Click(0, e)
            End If
        ElseIf strApp = "ASI" Or strApp = "MDI" Then
            intPress = MsgBox("MDI and ASI controllers can not be used with this " & _
            "Graphical User Interface.  Use terminal interface.", _
            MsgBoxStyle.Critical, title:="Motion Controller Detected.")
        End If
        ' Runs after every branch, including refusals and errors, so each selection renews the
        ' baseline.
        StorePrev()
    End Sub
    ''' <summary>
    ''' Tries each port in cboPort's list with baud entries 1 through 5 of strBDarray, applying each
    ''' pair through SetCommSettings and asking DetectApp. The first reply other than ERR or empty
    ''' ends the search with that port and baud left in place. With no answer, the last pair tried
    ''' stays applied. Three ports mean up to 15 probes.
    ''' </summary>
    Private Sub cmdFindCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindCom.Click
        Dim strApp As String
        For iPort As Integer = 0 To cboPort.Items.Count - 1
            cboPort.SelectedIndex = iPort
            For iBaud As Integer = 1 To 5
                lBaud = strBDarray(iBaud)
                SetCommSettings()
                strApp = DetectApp(False)
                If strApp <> "ERR" And strApp <> "" Then
                    ' The message reads the baud from the status-strip label, not from lBaud.
                    lblMsgs.Text = "Drive found on " & tsslblBaud.Text
                    Exit Sub
                End If
            Next
        Next
        MsgBox("No drive answered on any port at any baud rate.", MsgBoxStyle.Exclamation, "Find my com settings")
    End Sub
    Private Sub mnuComTests_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuComTests.Click
        ' Operands are evaluated left to right, so DetectApp(True) runs before strCurAppVer and
        ' strLastReply are read, and any values it sets on them are the ones shown.
        MsgBox("Application: " & DetectApp(True) & vbCrLf & "Version: " & strCurAppVer & vbCrLf & "Reply: " & strLastReply, _
            MsgBoxStyle.Information, "Communication Tests")
    End Sub
    ''' <summary>
    ''' Hides the progress bar once when cmdSet_Click has asked for it, then stops the timer. While
    ''' the flag is false, a tick does nothing and the timer stays enabled.
    ''' </summary>
    Private Sub tUsageTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tUsageTimer.Tick
        If blnHideProgBar Then
            ssbProgBar.Visible = False
            blnHideProgBar = False
            tUsageTimer.Enabled = False
        End If
    End Sub

End Class
