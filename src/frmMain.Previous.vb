' Restores a drive's earlier settings. For each parameter whose current value differs from its
' saved previous value, Previous sends the previous value as a NAME=value command over the serial
' link and waits. It then colours the matching control with the result of VerifyWrite and appends
' the same command to the txtDefaults log. The application-mode radio buttons (radASVapp,
' radASOapp, radASTapp, radASMapp, radCFGapp) and the Enabled state of some controls decide which
' parameters are eligible. The drive's ER value is read before and after the writes, and the
' progress bar marks each stage. In configuration mode with blnFactory set, factory tables are
' opened with FT= commands before their values are written and closed with FT=0.
Imports NationalInstruments.UI.WindowsForms
Imports NationalInstruments.UI
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only values that differ are sent, so if every current value already equals its previous one
    ''' the drive gets just the two ER reads and, in ASV mode, the SL 0 command. Apart from strDN
    ''' and the SL variables, the current-value variables keep the values they had; blnCKenb,
    ''' blnParty, iMsgTerm and blnAskPWRcycle may also change.
    ''' </summary>
    Public Sub Previous()
        ' One flag is passed to every VerifyWrite call in this run, and it is set back to True
        ' each time Previous starts.
        Dim blnOnlyOnce As Boolean
        blnOnlyOnce = True

        Try
            ' Appends a line break so this run's commands start on a new line of the log.
            txtDefaults.Text = txtDefaults.Text & vbCrLf

            'ER Error Write all good
            serWrite("PR ER" & Chr(iMsgTerm))
            ' Waits 150 ms after the command before serRead collects the reply; every command
            ' below is followed by the same fixed wait.
            msDelay(150)
            txtER.Text = StripPrompt(serRead(), "PR ER", False)
            ' Val turns the stripped reply into a number. A reply of 3 gives 3 and shows the fault
            ' frame, while 0, or text with no leading digits, gives 0 and leaves the frame as it
            ' was, without hiding it.
            If Val(txtER.Text) <> 0 Then
                fraError.Visible = True
                mnuFaultFrame.Checked = True
            End If
            ' The bar starts at 1 in blue. An exception later turns it red, and the end of the
            ' method turns it green only if it is not red.
            ssbProgBar.Visible = True
            ssbProgBar.Value = 1
            ssbProgBar.ForeColor = Color.Blue
            lblDLstatus.Text = "Status: Writing"

            ' Reads and discards whatever input is left before the first parameter command.
            Garbage = serRead()
            msDelay(50)

            'BD Baud rate
            If intBD <> intBDprev Then
                ' Every parameter block below follows this pattern: send NAME= with the previous
                ' value, wait, set the control's colour from VerifyWrite and log the same text.
                ' For example, intBD = 9600 and intBDprev = 19200 sends and logs BD=19200. BD, CE,
                ' CK, DG, EM, PY, QD, MS, FE, FM, AO and EL are written whatever application mode
                ' is chosen.
                serWrite("BD=" & Format(intBDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtBD.ForeColor = VerifyWrite("BD=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "BD=" & Format(intBDprev, "") & vbCrLf
                ' Only a Blue result from VerifyWrite raises blnAskPWRcycle for the baud change;
                ' nothing in this method clears it.
                If txtBD.ForeColor = Color.Blue Then
                    blnAskPWRcycle = True
                End If
            End If

            'CE Counting enable
            If iCE <> iCEprev Then
                serWrite("CE=" & Format(iCEprev, "") & Chr(iMsgTerm))
                msDelay(150)
                fraContC.ForeColor = VerifyWrite("CE=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CE=" & Format(iCEprev, "") & vbCrLf
            End If

            'CK Set Checksum
            If iCK <> iCKprev Then
                serWrite("CK=" & Format(iCKprev, "") & Chr(iMsgTerm))
                msDelay(150)

                ' blnCKenb is set after the CK command goes out and before its verification, so it
                ' matches the value just sent: any non-zero iCKprev, for example 2, gives True,
                ' and 0 gives False.
                If iCKprev <> 0 Then
                    blnCKenb = True
                Else
                    blnCKenb = False
                End If
                fraCheckSum.ForeColor = VerifyWrite("CK=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CK=" & Format(iCKprev, "") & vbCrLf
            End If

            'DG Debug mode
            If iDG <> iDGprev Then
                serWrite("DG=" & Format(iDGprev, "") & Chr(iMsgTerm))
                msDelay(150)
                fraDG.ForeColor = VerifyWrite("DG=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "DG=" & Format(iDGprev, "") & vbCrLf
            End If

            'DN Act as master or slave
            If strDN <> strDNprev And Asc(strDNprev) <> 33 Then
                ' strDNprev holds the character; the drive takes its code, as WriteSettings sends it.
                serWrite("DN=" & Format(Asc(strDNprev), "") & Chr(iMsgTerm))
                ' VB's And evaluates both sides, so Asc(strDNprev) runs even when strDN equals
                ' strDNprev. The write is skipped when that character's code is 33.
                msDelay(150)
                txtDN.ForeColor = VerifyWrite("DN=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "DN=" & Format(Asc(strDNprev), "") & vbCrLf
                If txtDN.ForeColor = Color.Blue Then
                    ' Only on a Blue result does strDN take the restored character, so a later
                    ' comparison finds them equal. No other parameter block updates its current
                    ' variable this way.
                    strDN = strDNprev
                End If
            End If

            'EM Mirrored outputs for a quadrature encoder
            If iEM <> iEMprev Then
                serWrite("EM=" & Format(iEMprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtEM.ForeColor = VerifyWrite("EM=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "EM=" & Format(iEMprev, "") & vbCrLf
            End If

            'PY Enable parity
            If iPY <> iPYprev Then
                serWrite("PY=" & Format(iPYprev, "") & Chr(iMsgTerm))
                msDelay(150)
                ' The PY command itself goes out with the old terminator. Every later command in
                ' this method uses the new one: &HA (line feed) when iPYprev is 1, and &HD
                ' (carriage return) for any other value.
                If iPYprev = 1 Then
                    blnParty = True
                    ' In the parity-on case a lone line feed is written straight to SerialPort1,
                    ' bypassing serWrite, before the terminator switches.
                    SerialPort1.Write(Chr(&HA))
                    iMsgTerm = &HA
                Else
                    blnParty = False
                    iMsgTerm = &HD
                End If
                fraPY.ForeColor = VerifyWrite("PY=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "PY=" & Format(iPYprev, "") & vbCrLf
            End If

            'QD Quad decoder mode
            If iQD <> iQDprev Then
                serWrite("QD=" & Format(iQDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                fraQD.ForeColor = VerifyWrite("QD=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "QD=" & Format(iQDprev, "") & vbCrLf
            End If

            'ES Draw Current and Voltage envelopes
            If radASVapp.Checked = True Then
                ' ES is only restored in ASV mode.
                If iES <> iESprev Then
                    serWrite("ES=" & Format(iESprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    fraES.ForeColor = VerifyWrite("ES=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "ES=" & Format(iESprev, "") & vbCrLf
                End If
            End If

            'DE Draw Encoder envelope
            If iDE <> iDEprev And fraDE.Enabled = True Then
                ' DE needs fraDE to be enabled, whatever the mode.
                serWrite("DE=" & Format(iDEprev, "") & Chr(iMsgTerm))
                msDelay(150)
                fraDE.ForeColor = VerifyWrite("DE=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "DE=" & Format(iDEprev, "") & vbCrLf
            End If

            'MS Main Select
            If iMSEL <> iMSELprev Then
                serWrite("MS=" & Format(iMSELprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtMSEL.ForeColor = VerifyWrite("MS=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "MS=" & Format(iMSELprev, "") & vbCrLf
            End If

            ' A quarter of the way through the parameter list.
            ssbProgBar.Value = 25

            'Home Table
            If intHT <> intHTprev And txtHT.Enabled = True Then
                ' HT, RC and HC are each gated by whether their own text box is enabled rather
                ' than by the mode buttons.
                serWrite("HT=" & Format(intHTprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtHT.ForeColor = VerifyWrite("HT=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "HT=" & Format(intHTprev, "") & vbCrLf
            End If

            'Reference Change
            If iRC <> iRCprev And txtRC.Enabled = True Then
                serWrite("RC=" & Format(iRCprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtRC.ForeColor = VerifyWrite("RC=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "RC=" & Format(iRCprev, "") & vbCrLf
            End If

            'Home Code
            If iHC <> iHCprev And txtHC.Enabled = True Then
                serWrite("HC=" & Format(iHCprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtHC.ForeColor = VerifyWrite("HC=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "HC=" & Format(iHCprev, "") & vbCrLf
            End If

            'Amplitude
            If intA <> intAprev And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                ' A, D, MT, VI and VM are only restored in ASO or ASV mode.
                serWrite("A=" & Format(intAprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtA.ForeColor = VerifyWrite("A=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "A=" & Format(intAprev, "") & vbCrLf
            End If

            'Distance
            If intD <> intDprev And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("D=" & Format(intDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtD.ForeColor = VerifyWrite("D=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "D=" & Format(intDprev, "") & vbCrLf
            End If

            'Move time
            If u16MT <> u16MTprev And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("MT=" & Format(u16MTprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtMT.ForeColor = VerifyWrite("MT=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "MT=" & Format(u16MTprev, "") & vbCrLf
            End If

            'Velocity initial
            If intVI <> intVIprev And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("VI=" & Format(intVIprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtVI.ForeColor = VerifyWrite("VI=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "VI=" & Format(intVIprev, "") & vbCrLf
            End If

            'Velocity max
            If intVM <> intVMprev And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("VM=" & Format(intVMprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtVM.ForeColor = VerifyWrite("VM=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "VM=" & Format(intVMprev, "") & vbCrLf
            End If

            If radASVapp.Checked = True Then
                ' In ASV mode SL is always reset, whatever its values. All three SL variables
                ' become 0, and SL 0 is sent with a space rather than = and without verification
                ' or a log entry. txtSL is painted black.
                intSLprev = 0
                intSL = 0
                intSLnew = 0
                serWrite("SL 0" & Chr(iMsgTerm))
                msDelay(150)
                txtSL.ForeColor = Color.Black
            End If

            'FE number of motor encoder pulses per revolution
            If iFE <> iFEprev Then
                serWrite("FE=" & Format(iFEprev, "") & Chr(iMsgTerm))
                msDelay(150)
                ' FE and FM have no mode condition, so they are restored in configuration mode
                ' too.
                txtFE.ForeColor = VerifyWrite("FE=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "FE=" & Format(iFEprev, "") & vbCrLf
            End If

            'FM Full stepping mode multiplier
            If iFM <> iFMprev Then
                serWrite("FM=" & Format(iFMprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtFM.ForeColor = VerifyWrite("FM=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "FM=" & Format(iFMprev, "") & vbCrLf
            End If

            'CM Closed loop mode or open loop mode
            If iCM <> iCMprev And radASMapp.Checked Then
                ' CM and CI are only restored in ASM mode.
                serWrite("CM=" & Format(iCMprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCM.ForeColor = VerifyWrite("CM=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CM=" & Format(iCMprev, "") & vbCrLf
            End If

            'CI Closed loop integrator gain
            If iCI <> iCIprev And radASMapp.Checked Then
                serWrite("CI=" & Format(iCIprev, "") & Chr(iMsgTerm))
                msDelay(150)
                ' The group frame takes the verification colour here, as fraContC, fraCheckSum and
                ' several others do for their parameters.
                fraCI.ForeColor = VerifyWrite("CI=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CI=" & Format(iCIprev, "") & vbCrLf
            End If

            'CW Expected nominal width of PWM Square Wave signal
            If iCW <> iCWprev And radCFGapp.Checked = False AndAlso blnCWvalid = True Then
                ' CW is sent only when blnCWvalid is True, and SS/TS only when it is False, so a
                ' single run never restores both.
                serWrite("CW=" & Format(iCWprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCW.ForeColor = VerifyWrite("CW=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CW=" & Format(iCWprev, "") & vbCrLf
            End If

            'SD Settle distance
            If iSD <> iSDprev And (radASOapp.Checked = True Or radASTapp.Checked = True Or radASVapp.Checked = True) Then
                ' SD, ID, DD and SP are restored in ASO, AST or ASV mode.
                serWrite("SD=" & Format(iSDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtSD.ForeColor = VerifyWrite("SD=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "SD=" & Format(iSDprev, "") & vbCrLf
            End If

            'ID Initial Delay command
            If iID <> iIDprev And (radASOapp.Checked = True Or radASTapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("ID=" & Format(iIDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtID.ForeColor = VerifyWrite("ID=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "ID=" & Format(iIDprev, "") & vbCrLf
            End If

            ' Halfway through the parameter list.
            ssbProgBar.Value = 50

            'DD Direction Change Delay time
            If iDD <> iDDprev And (radASOapp.Checked = True Or radASTapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("DD=" & Format(iDDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtDD.ForeColor = VerifyWrite("DD=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "DD=" & Format(iDDprev, "") & vbCrLf
            End If

            'Auto Off
            If intAO <> intAOprev Then
                serWrite("AO=" & Format(intAOprev, "") & Chr(iMsgTerm))
                msDelay(150)
                fraAO.ForeColor = VerifyWrite("AO=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "AO=" & Format(intAOprev, "") & vbCrLf
            End If

            'Speed in rpm
            If iSP <> iSPprev And (radASVapp.Checked = True Or radASOapp.Checked = True Or radASTapp.Checked = True) Then
                ' Speed uses the same three modes as SD, ID and DD.
                serWrite("SP=" & Format(iSPprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtSP.ForeColor = VerifyWrite("SP=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "SP=" & Format(iSPprev, "") & vbCrLf
            End If

            'Acceleration step
            If iAS <> iASprev And (iASprev < 2 Or radASTapp.Checked = False) Then
                ' AS is skipped only in AST mode when the previous value is 2 or more. For
                ' example, iASprev = 3 is written in ASO mode but not in AST mode, while iASprev =
                ' 1 is written in both.
                serWrite("AS=" & Format(iASprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtAS.ForeColor = VerifyWrite("AS=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "AS=" & Format(iASprev, "") & vbCrLf
            End If

            If iEL <> iELprev Then
                ' EL is written here in any mode. In factory configuration mode it is written a
                ' second time under FT=7 below.
                serWrite("EL=" & Format(iELprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtEL.ForeColor = VerifyWrite("EL=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "EL=" & Format(iELprev, "") & vbCrLf
            End If

            If blnCAduelArg = True Then
                ' With the two-argument form, a change in either value sends both, so iCAprev = 4
                ' with iCA2prev = 7 goes out as CA=4,7. txtCA2 copies txtCA's colour, so both
                ' boxes show the single verification result.
                If (iCA <> iCAprev Or iCA2 <> iCA2prev) And radCFGapp.Checked = False Then
                    serWrite("CA=" & Format(iCAprev, "") & "," & Format(iCA2prev, "") & Chr(iMsgTerm))

                    msDelay(150)
                    txtCA.ForeColor = VerifyWrite("CA=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "CA=" & Format(iCAprev, "") & vbCrLf
                    txtCA2.ForeColor = txtCA.ForeColor
                End If
            Else
                If iCA <> iCAprev And radCFGapp.Checked = False Then
                    ' With the one-argument form only iCA is compared and only one value is sent.
                    serWrite("CA=" & Format(iCAprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtCA.ForeColor = VerifyWrite("CA=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "CA=" & Format(iCAprev, "") & vbCrLf
                End If
            End If

            'Close attenuation
            If iCC <> iCCprev And radCFGapp.Checked = False Then
                ' CC, CT and CB are skipped whenever configuration mode is selected.
                serWrite("CC=" & Format(iCCprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCC.ForeColor = VerifyWrite("CC=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CC=" & Format(iCCprev, "") & vbCrLf
            End If

            'Close time
            If u16CT <> u16CTprev And radCFGapp.Checked = False Then
                serWrite("CT=" & Format(u16CTprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCT.ForeColor = VerifyWrite("CT=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CT=" & Format(u16CTprev, "") & vbCrLf
            End If

            'Close bit I/0
            If iCB <> iCBprev And radCFGapp.Checked = False Then
                serWrite("CB=" & Format(iCBprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCB.ForeColor = VerifyWrite("CB=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "CB=" & Format(iCBprev, "") & vbCrLf
            End If

            ' Three quarters of the way through the parameter list.
            ssbProgBar.Value = 75

            'Last done state
            If intLD <> intLDprev And radCFGapp.Checked = False Then
                ' LD, LG and LT follow the same rule as CC, CT and CB.
                serWrite("LD=" & Format(intLDprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtLD.ForeColor = VerifyWrite("LD=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "LD=" & Format(intLDprev, "") & vbCrLf
            End If

            'Last go points to a JSR
            If intLG <> intLGprev And radCFGapp.Checked = False Then
                serWrite("LG=" & Format(intLGprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtLG.ForeColor = VerifyWrite("LG=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "LG=" & Format(intLGprev, "") & vbCrLf
            End If

            'Last leg time
            If u16LT <> u16LTprev And radCFGapp.Checked = False Then
                serWrite("LT=" & Format(u16LTprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtLT.ForeColor = VerifyWrite("LT=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "LT=" & Format(u16LTprev, "") & vbCrLf
            End If

            'Multiplcation factor
            If strMU <> strMUprev And txtMU.Enabled = True And radCFGapp.Checked = False Then
                ' MU is sent as the stored string with no numeric formatting. Like MF, it also
                ' needs its text box enabled and configuration mode off.
                serWrite("MU=" & strMUprev & Chr(iMsgTerm))
                msDelay(150)
                txtMU.ForeColor = VerifyWrite("MU=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "MU=" & strMUprev & vbCrLf
            End If

            'Multiplier feedback divider
            If intMF <> intMFprev And txtMF.Enabled = True And radCFGapp.Checked = False Then
                serWrite("MF=" & Format(intMFprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtMF.ForeColor = VerifyWrite("MF=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "MF=" & Format(intMFprev, "") & vbCrLf
            End If

            'Torque Factor
            If iTQ <> iTQprev And fraTorque.Enabled = True Then
                ' TQ depends only on fraTorque being enabled, not on the mode buttons.
                serWrite("TQ=" & Format(iTQprev, "") & Chr(iMsgTerm))
                msDelay(150)
                txtTQ.ForeColor = VerifyWrite("TQ=", blnOnlyOnce)
                txtDefaults.Text = txtDefaults.Text & "TQ=" & Format(iTQprev, "") & vbCrLf
            End If

            'Steps per Step time
            If iSS <> iSSprev And radCFGapp.Checked = False AndAlso blnCWvalid = False Then
                ' Outside AST mode the value goes out as SS=. In AST mode the same iSSprev value
                ' is sent, verified and logged as TS=, still colouring txtSS.
                If radASTapp.Checked = False Then
                    serWrite("SS=" & Format(iSSprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtSS.ForeColor = VerifyWrite("SS=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "SS=" & Format(iSSprev, "") & vbCrLf
                Else
                    serWrite("TS=" & Format(iSSprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtSS.ForeColor = VerifyWrite("TS=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "TS=" & Format(iSSprev, "") & vbCrLf
                End If
            End If

            'Acceleration Factor
            If radASOapp.Checked = True Or radASTapp.Checked = True Then
                ' AF, AC, AD, AA and AM are only restored in ASO or AST mode.
                If iAF <> iAFprev Then
                    serWrite("AF=" & Format(iAFprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAF.ForeColor = VerifyWrite("AF=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "AF=" & Format(iAFprev, "") & vbCrLf
                End If

                'Acceleration scale
                If iAC <> iACprev Then
                    serWrite("AC=" & Format(iACprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAC.ForeColor = VerifyWrite("AC=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "AC=" & Format(iACprev, "") & vbCrLf
                End If

                'Deceleration scale
                If iAD <> iADprev Then
                    serWrite("AD=" & Format(iADprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAD.ForeColor = VerifyWrite("AD=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "AD=" & Format(iADprev, "") & vbCrLf
                End If

                'Acceleration type
                If iAA <> iAAprev Then
                    serWrite("AA=" & Format(iAAprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAA.ForeColor = VerifyWrite("AA=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "AA=" & Format(iAAprev, "") & vbCrLf
                End If

                'Acceleration mode
                If iAM <> iAMprev Then
                    serWrite("AM=" & Format(iAMprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    fraAM.ForeColor = VerifyWrite("AM=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "AM=" & Format(iAMprev, "") & vbCrLf
                End If

            End If

            'Fault exempt command
            If radCFGapp.Checked = True Then
                ' FX, O1 and O2 are only restored in configuration mode.
                If iFX <> iFXprev Then
                    serWrite("FX=" & Format(iFXprev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtFX.ForeColor = VerifyWrite("FX=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "FX=" & Format(iFXprev, "") & vbCrLf
                End If

                'Output 1 command
                If iO1 <> iO1prev Then
                    ' O1 and O2 are neither verified nor logged; after sending, their boxes are
                    ' simply set to black.
                    serWrite("O1=" & Format(iO1prev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtO1.ForeColor = Color.Black
                End If

                'Output 2 command
                If iO2 <> iO2prev Then
                    serWrite("O2=" & Format(iO2prev, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtO2.ForeColor = Color.Black
                End If

            End If

            'PW Set Password
            If radCFGapp.Checked = True And fraPW.Enabled = True Then
                ' A changed password is sent here in configuration mode when fraPW is enabled. If
                ' blnFactory is also set, the factory block below sends it again under FT=2 and
                ' logs it a second time.
                If strPW <> strPWprev Then
                    serWrite("PW=" & strPWprev & Chr(iMsgTerm))
                    msDelay(150)
                    fraPW.ForeColor = VerifyWrite("PW=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "PW=" & strPWprev & vbCrLf
                End If
            End If

            'Original config
            If blnFactory = True And radCFGapp.Checked = True Then
                ' The factory block always opens with FT=51200. Then, for each changed item, it
                ' selects a table with FT=n, discards the reply and writes the value. FT=0 is
                ' always sent at the end, even if nothing changed.
                serWrite("FT=51200" & Chr(iMsgTerm))
                msDelay(150)
                If strOPT <> strOPTprev Then
                    serWrite("FT=1" & Chr(iMsgTerm))
                    msDelay(150)

                    Garbage = serRead()
                    msDelay(50)

                    ' The option set is written with the R1= command but logged as Option set=.
                    serWrite("R1=" & strOPTprev & Chr(iMsgTerm))
                    msDelay(150)
                    fraOptionSet.ForeColor = VerifyWrite("R1=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "Option set=" & strOPTprev & vbCrLf
                End If

                'EL End-of-leg subroutine
                If iEL <> iELprev Then
                    ' FT=7 selects the table for the second EL write. Here iELprev.ToString builds
                    ' the command, while the log line uses Format.
                    serWrite("FT=7" & Chr(iMsgTerm))
                    msDelay(150)

                    Garbage = serRead()
                    msDelay(50)

                    serWrite("EL=" & iELprev.ToString & Chr(iMsgTerm))
                    msDelay(150)
                    fraENCft.ForeColor = VerifyWrite("EL=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "EL=" & Format(iELprev, "") & vbCrLf
                End If

                'PN Part numbers
                If strPN <> strPNprev Then
                    serWrite("FT=3" & Chr(iMsgTerm))
                    msDelay(150)

                    Garbage = serRead()
                    msDelay(50)

                    ' Part numbers are wrapped in double quotes (Chr(&H22)) before sending, so ABC
                    ' goes out as PN="ABC". The log shows the value without quotes.
                    serWrite("PN=" & Chr(&H22) & strPNprev & Chr(&H22) & Chr(iMsgTerm))
                    msDelay(150)
                    fraPNft.ForeColor = VerifyWrite("PN=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "PN=" & strPNprev & vbCrLf
                End If

                'SN Serial numbers
                If strSN <> strSNprev Then
                    serWrite("FT=4" & Chr(iMsgTerm))
                    msDelay(150)

                    Garbage = serRead()
                    msDelay(50)

                    ' Serial numbers get the same quoting, under table FT=4.
                    serWrite("SN=" & Chr(&H22) & strSNprev & Chr(&H22) & Chr(iMsgTerm))
                    msDelay(150)
                    fraSNft.ForeColor = VerifyWrite("SN=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "SN=" & strSNprev & vbCrLf
                End If

                'Password
                If strPW <> strPWprev Then
                    serWrite("FT=2" & Chr(iMsgTerm))
                    msDelay(150)

                    Garbage = serRead()
                    msDelay(50)

                    ' Table FT=2 is selected before this second password write.
                    serWrite("PW=" & strPWprev & Chr(iMsgTerm))
                    msDelay(150)
                    fraPWMft.ForeColor = VerifyWrite("PW=", blnOnlyOnce)
                    txtDefaults.Text = txtDefaults.Text & "PW=" & strPWprev & vbCrLf
                End If

                serWrite("FT=0" & Chr(iMsgTerm))
                msDelay(150)

                ' Discards the reply to FT=0 before the closing error read.
                Garbage = serRead()
                msDelay(50)
            End If

            ' ER is read again after all writes, using whatever terminator the PY step left in
            ' iMsgTerm. As with the first read, a non-zero value shows the fault frame and zero
            ' leaves it as it was.
            serWrite("PR ER" & Chr(iMsgTerm))
            msDelay(150)
            txtER.Text = StripPrompt(serRead(), "PR ER", False)
            If Val(txtER.Text) <> 0 Then
                fraError.Visible = True
                mnuFaultFrame.Checked = True
            End If

        Catch ex As Exception
            ' Any exception stops the remaining writes. The message box shows the exception's full
            ' text, and the red colour keeps the final step from turning the bar green.
            MsgBox(ex.ToString)
            ssbProgBar.ForeColor = Color.Red
        End Try

        ' Reached after the Try block whether or not it threw. Any exception (for example from Asc
        ' on an empty DN value) is shown and skips every remaining parameter and the final error
        ' read; the bar then ends at 100 in red.
        ssbProgBar.Value = 100
        If ssbProgBar.ForeColor <> Color.Red Then ssbProgBar.ForeColor = Color.Green
        ' The restore option is disabled and unchecked after every run, whether it succeeded or
        ' threw.
        radRestoPrev.Enabled = False
        radRestoPrev.Checked = False
    End Sub

End Class
