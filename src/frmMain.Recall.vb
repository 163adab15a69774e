' Reads the drive's current settings over the serial link and loads them into the main form's
' controls, painting each field black when a reply is accepted and red when it falls outside the
' accepted set. Recall first gets the application type from DetectApp and sets one radio button,
' then derives blnCWvalid and blnCAduelArg from strCurAppVer. Almost every later query branches on
' those radio buttons and flags, so they must be settled first. Each reply is kept both in a
' form-level variable (iEM, intBD, strPN, iEL and so on) and in a control, so other code can use
' the value without querying again. Some blocks switch the drive's FT setting for a few queries
' and write FT=0 afterwards.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Read Current Parameter Values From Smart Drive"

    ''' <summary>
    ''' Reads every parameter from the drive in a fixed order and fills the settings form. Each
    ''' query sends "PR" plus the mnemonic and iMsgTerm, waits 150 ms, then parses the reply with
    ''' StripPrompt. Any conversion or control-range failure jumps to the Catch, and the remaining
    ''' parameters are not read.
    ''' </summary>
    Public Sub Recall()
        ' Every read sits inside one Try, so the first exception from any step ends the whole
        ' recall. The status tail after End Try still runs, except when the DN check returns
        ' early.
        Try

            ' Holds the AO reply. Assigning the reply text to an Integer relies on implicit
            ' conversion, so a non-numeric AO reply throws into the Catch.
            Dim iAttOutval As Integer

            '------------------------------------------------------------------------------------
            ssbProgBar.Visible = True
            ' The bar is set only at fixed points (1, 25, 50, 75, 100), not once per query, so it
            ' does not track how many queries a given application type actually sends.
            ssbProgBar.Value = 1
            lblDLstatus.Text = "Status: Reading"
            ssbProgBar.ForeColor = Color.Green
            ' Clears messages left from an earlier operation before the new read begins.
            lblMsgs.Text = ""
            '------------------------------------------------------------------------------------
            txtDefaults.Text = ""
            '------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------
            Select Case DetectApp(True)
                ' The DetectApp result picks exactly one of the five application radio buttons.
                ' Any other result, including an empty or unexpected reply, falls to the CFG
                ' button. Later branches test these buttons rather than the string, so this block
                ' must run before the version checks.
                Case "ASM"
                    radASMapp.Checked = True
                Case "AST"
                    radASTapp.Checked = True
                Case "ASO"
                    radASOapp.Checked = True
                Case "ASV"
                    radASVapp.Checked = True
                Case Else
                    radCFGapp.Checked = True
            End Select
            '------------------------------------------------------------------------------------

            If ((Microsoft.VisualBasic.Left(strCurAppVer, 1) = "1" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 0)) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 16) And radASTapp.Checked) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 17) And radASOapp.Checked) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 43) And radASMapp.Checked)) And Not radASVapp.Checked Then
                ' The test uses the first character of strCurAppVer and the numeric value of its
                ' last two characters. For example, a version starting with "9" and ending in "43"
                ' sets the flag when ASM is checked, but a version ending in "44" does not. ASV
                ' always ends with the flag cleared because of the trailing Not. CFG can only set
                ' it through the "1" prefix case. The flag decides whether CW or SS/TS is shown
                ' and queried later.
                blnCWvalid = True
            Else : blnCWvalid = False
            End If
            '------------------------------------------------------------------------------------
            If ((Microsoft.VisualBasic.Left(strCurAppVer, 1) = "1" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 1)) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 17) And radASTapp.Checked) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 18) And radASOapp.Checked) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) <= 44) And radASMapp.Checked)) And Not radASVapp.Checked Then
                ' This test has the same structure as the one above, but each threshold is one
                ' higher (1, 17, 18, 44), and the result is inverted. With ASM, a version starting
                ' with "9" and ending in "44" gives False, so CA is read as one value. A version
                ' ending in "45" gives True, so the CA reply is split into two digits further
                ' down.
                blnCAduelArg = False
            Else : blnCAduelArg = True
            End If
            '------------------------------------------------------------------------------------
            If Not radCFGapp.Checked Then
                ' When CW is valid, the SS controls are disabled, the CW controls are shown, and
                ' the MU tooltip refers to Clock Width. These choices match the later reads, where
                ' CW is queried and SS/TS is skipped.
                If blnCWvalid Then
                    lblSS.Enabled = False
                    txtSS.Enabled = False
                    nupdnSS.Enabled = False
                    lblCW.Visible = True
                    txtCW.Visible = True
                    nupdnCW.Visible = True
                    ' Step Make Up
                    ToolTip1.SetToolTip(txtMU, "Step Make Up:" & vbCrLf & _
                       "     0=Off" & vbCrLf & _
                       "     1=Use Make Up Frequency (See MF)" & vbCrLf & _
                       "     2=Use Max. System Speed (See Clock Width)")
                Else
                    ' Without CW, the SS spinner is used and CW is hidden. The label and tooltip
                    ' change with the application type because AST later reads TS into these same
                    ' SS controls.
                    lblSS.Enabled = True
                    txtSS.Enabled = True
                    nupdnSS.Enabled = True
                    lblCW.Visible = False
                    txtCW.Visible = False
                    nupdnCW.Visible = False
                    If Not radASTapp.Checked Then
                        ' The label reads "SS" for ASM, ASO and ASV. CFG never reaches this
                        ' branch.
                        lblSS.Text = "SS"
                        ' Step Make Up
                        ToolTip1.SetToolTip(txtMU, "Step Make Up:" & vbCrLf & _
                           "     0=Off" & vbCrLf & _
                           "     1=Use Make Up Frequency (See MF)" & vbCrLf & _
                           "     2=Use Max. System Speed (See 'SS')")
                    Else
                        ' For AST, the same controls are labelled "TS" to match the PR TS query
                        ' made later for this application type.
                        lblSS.Text = "TS"
                        ' Step Make Up
                        ToolTip1.SetToolTip(txtMU, "Step Make Up:" & vbCrLf & _
                           "     0=Off" & vbCrLf & _
                           "     1=Use Make Up Frequency (See MF)" & vbCrLf & _
                           "     2=Use Max. Torque Speed (See 'TS')")
                    End If
                End If
            End If
            '------------------------------------------------------------------------------------
            ' PW is read here only for CFG outside factory mode. Factory mode reads it later under
            ' FT=2 into the factory fields.
            If radCFGapp.Checked And Not blnFactory Then
                '------------------------------------------------------------------------------------- PW
                serWrite("PR PW" & Chr(iMsgTerm))
                msDelay(150)
                ' PW, EM and DN pass blnParty to StripPrompt. Every other query in this method
                ' passes False, including the PW read in the factory block.
                strPW = StripPrompt(serRead(), "PR PW", blnParty)

                ' A PW reply shorter than seven characters is treated as absent. The PW frame is
                ' disabled, the motor tab is removed, and ER=0 is sent. No reply is read here; the
                ' discard read after this If clears whatever the drive sent back.
                If Len(strPW) < 7 Then
                    fraPW.Enabled = False
                    tabMain.TabPages.Remove(tpgMotor)
                    serWrite("ER=0" & Chr(iMsgTerm))
                    msDelay(150)
                Else
                    fraPW.Enabled = True
                    txtEL.Enabled = True
                    nupdnEL.Enabled = True

                    ' The four PWM boxes are filled from iPW1 to iPW4 after BuildPWMset has
                    ' processed the raw PW text.
                    BuildPWMset(strPW)

                    txtPWM1.Text = iPW1.ToString
                    txtPWM2.Text = iPW2.ToString
                    txtPWM3.Text = iPW3.ToString
                    txtPWM4.Text = iPW4.ToString

                    fraPW.ForeColor = Color.Black
                    txtPWM1.ForeColor = Color.Black
                    txtPWM2.ForeColor = Color.Black
                    txtPWM3.ForeColor = Color.Black
                    txtPWM4.ForeColor = Color.Black
                End If
            End If
            '------------------------------------------------------------------------------------
            Garbage = serRead()
            msDelay(50)
            '------------------------------------------------------------------------------------ EM
            serWrite("PR EM" & Chr(iMsgTerm))
            msDelay(150)
            fraEM.ForeColor = Color.Black
            ' The EM reply is matched as text, and "0" to "4" each set the same index in
            ' strEMarray, iEM and the spinner. Any other text, including an empty reply, leaves
            ' the previous values in place and only turns the field red.
            Select Case StripPrompt(serRead(), "PR EM", blnParty)
                Case "0"
                    txtEM.Text = strEMarray(0)
                    iEM = 0
                    nupdnEM.Value = 0
                    txtEM.ForeColor = Color.Black
                Case "1"
                    txtEM.Text = strEMarray(1)
                    iEM = 1
                    nupdnEM.Value = 1
                    txtEM.ForeColor = Color.Black
                Case "2"
                    txtEM.Text = strEMarray(2)
                    iEM = 2
                    nupdnEM.Value = 2
                    txtEM.ForeColor = Color.Black
                Case "3"
                    txtEM.Text = strEMarray(3)
                    iEM = 3
                    nupdnEM.Value = 3
                    txtEM.ForeColor = Color.Black
                Case "4"
                    txtEM.Text = strEMarray(4)
                    iEM = 4
                    nupdnEM.Value = 4
                    txtEM.ForeColor = Color.Black
                Case Else
                    txtEM.ForeColor = Color.Red
            End Select

            '------------------------------------------------------------------------------------ BD
            serWrite("PR BD" & Chr(iMsgTerm))
            msDelay(150)
            ' Five reply codes map to spinner positions 1 to 5 and to the matching strBDarray
            ' entries. intBD keeps the raw code, not the position. For example, a reply of "19"
            ' gives nupdnBD = 3 and intBD = 19. Any other reply only paints the field red.
            Select Case StripPrompt(serRead(), "PR BD", blnParty)
                Case "48"
                    txtBD.Text = strBDarray(1)
                    intBD = 48
                    nupdnBD.Value = 1
                    txtBD.ForeColor = Color.Black
                Case "96"
                    txtBD.Text = strBDarray(2)
                    intBD = 96
                    nupdnBD.Value = 2
                    txtBD.ForeColor = Color.Black
                Case "19"
                    txtBD.Text = strBDarray(3)
                    intBD = 19
                    nupdnBD.Value = 3
                    txtBD.ForeColor = Color.Black
                Case "38"
                    txtBD.Text = strBDarray(4)
                    intBD = 38
                    nupdnBD.Value = 4
                    txtBD.ForeColor = Color.Black
                Case "11"
                    txtBD.Text = strBDarray(5)
                    intBD = 11
                    nupdnBD.Value = 5
                    txtBD.ForeColor = Color.Black
                Case Else
                    txtBD.ForeColor = Color.Red
            End Select

            '------------------------------------------------------------------------------------ DN
            serWrite("PR DN" & Chr(iMsgTerm))
            msDelay(150)
            txtDN.ForeColor = Color.Black
            ' DN is the first reply tested for being numeric, and failing the test is treated as a
            ' communication failure rather than a bad value.
            Dim sDN As String = StripPrompt(serRead(), "PR DN", blnParty)

            ' On failure, the method resets the status, flags the bar and starts the timer itself
            ' before Exit Sub, because returning here skips the common tail after End Try. None of
            ' the later parameters are read.
            If Not IsNumeric(sDN) Then
                frmMsgBoxZenlaza.MsgBoxMG("Can't communicate with unit." & vbCrLf & "Try 'Find my com settings' in the 'Default' tab.", vbOKOnly, "Communication Failure", "error.png", False, 0)
                lblDLstatus.Text = "Status: Ready"
                blnHideProgBar = True
                tUsageTimer.Interval = 3000
                tUsageTimer.Enabled = True
                Exit Sub
            End If

            ' The numeric reply is turned into the character with that code, so a reply of "65"
            ' shows "A". strDN keeps that character, not the number.
            txtDN.Text = Chr(CInt(sDN))
            strDN = txtDN.Text
            '------------------------------------------------------------------------------------ PN
            serWrite("PR PN" & Chr(iMsgTerm))
            msDelay(150)
            txtPartNo.ForeColor = Color.Black
            ' PN and SN are kept as raw text with no numeric check. strPN and strSN are reused
            ' later to fill the factory fields without querying again.
            txtPartNo.Text = StripPrompt(serRead(), "PR PN", False)
            strPN = txtPartNo.Text
            '------------------------------------------------------------------------------------ SN
            serWrite("PR SN" & Chr(iMsgTerm))
            msDelay(150)
            txtSerNo.ForeColor = Color.Black
            txtSerNo.Text = StripPrompt(serRead(), "PR SN", False)
            strSN = txtSerNo.Text
            '------------------------------------------------------------------------------------ PY
            serWrite("PR PY" & Chr(iMsgTerm))
            msDelay(150)
            ' CInt throws on a non-numeric reply, which ends the recall in the Catch. A numeric
            ' value other than 0 or 1 clears both radio buttons and turns the frame red.
            iPY = CInt(StripPrompt(serRead(), "PR PY", False))

            If iPY = 0 Then
                radPYdis.Checked = True
                fraPY.ForeColor = Color.Black
            ElseIf iPY = 1 Then
                radPYenb.Checked = True
                fraPY.ForeColor = Color.Black
            Else : radPYdis.Checked = False : radPYenb.Checked = False
                fraPY.ForeColor = Color.Red
            End If
            '------------------------------------------------------------------------------------ QD
            serWrite("PR QD" & Chr(iMsgTerm))
            msDelay(150)
            ' This uses the same 0/1 pattern as PY. An out-of-range integer unchecks both choices
            ' so that no stale selection remains.
            iQD = CInt(StripPrompt(serRead(), "PR QD", False))

            If iQD = 0 Then
                radQDdis.Checked = True
                fraQD.ForeColor = Color.Black
            ElseIf iQD = 1 Then
                radQDenb.Checked = True
                fraQD.ForeColor = Color.Black
            Else : radQDdis.Checked = False : radQDenb.Checked = False
                fraQD.ForeColor = Color.Red
            End If
            '------------------------------------------------------------------------------------ CE
            serWrite("PR CE" & Chr(iMsgTerm))
            msDelay(150)
            ' CE has three valid states (0, 1, 2). Anything else clears all three radio buttons
            ' and marks the frame red.
            iCE = CInt(StripPrompt(serRead(), "PR CE", False))

            If iCE = 0 Then
                radCntCdis.Checked = True
                fraContC.ForeColor = Color.Black
            ElseIf iCE = 1 Then
                radCntCenb.Checked = True
                fraContC.ForeColor = Color.Black
            ElseIf iCE = 2 Then
                radCntCaddy.Checked = True
                fraContC.ForeColor = Color.Black
            Else : radCntCaddy.Checked = False : radCntCdis.Checked = False : radCntCenb.Checked = False
                fraContC.ForeColor = Color.Red
            End If
            '------------------------------------------------------------------------------------ CK
            serWrite("PR CK" & Chr(iMsgTerm))
            msDelay(150)
            ' blnCKenb is True only for replies 1 and 2. A reply of 0 and any out-of-range value
            ' both leave it False, so other code cannot tell those two cases apart from the flag
            ' alone.
            iCK = CInt(StripPrompt(serRead(), "PR CK", False))

            If iCK = 0 Then
                radCKoff.Checked = True
                fraCheckSum.ForeColor = Color.Black
                blnCKenb = False
            ElseIf iCK = 1 Then
                radCK1.Checked = True
                fraCheckSum.ForeColor = Color.Black
                blnCKenb = True
            ElseIf iCK = 2 Then
                radCK2.Checked = True
                fraCheckSum.ForeColor = Color.Black
                blnCKenb = True
            Else : radCK1.Checked = False : radCK2.Checked = False : radCKoff.Checked = False
                fraCheckSum.ForeColor = Color.Red
                blnCKenb = False
            End If
            '------------------------------------------------------------------------------------ DG
            serWrite("PR DG" & Chr(iMsgTerm))
            msDelay(150)
            ' The mapping here is reversed compared with PY and QD: 0 checks the enable button and
            ' 1 checks the disable button.
            iDG = CInt(StripPrompt(serRead(), "PR DG", False))

            If iDG = 0 Then
                radDGenb.Checked = True
                fraDG.ForeColor = Color.Black
            ElseIf iDG = 1 Then
                radDGdis.Checked = True
                fraDG.ForeColor = Color.Black
            Else : radDGdis.Checked = False : radDGenb.Checked = False
                fraDG.ForeColor = Color.Red
            End If
            '------------------------------------------------------------------------------------- ES
            If radASVapp.Checked Then
                ' ES is queried only for ASV and has four valid states. Any other value clears all
                ' four buttons and turns the frame red.
                serWrite("PR ES" & Chr(iMsgTerm))
                msDelay(150)
                iES = CInt(StripPrompt(serRead(), "PR ES", False))

                If iES = 0 Then
                    radES0.Checked = True
                    fraES.ForeColor = Color.Black
                ElseIf iES = 1 Then
                    radES1.Checked = True
                    fraES.ForeColor = Color.Black
                ElseIf iES = 2 Then
                    radES2.Checked = True
                    fraES.ForeColor = Color.Black
                ElseIf iES = 3 Then
                    radES3.Checked = True
                    fraES.ForeColor = Color.Black
                Else : radES0.Checked = False : radES1.Checked = False
                    radES2.Checked = False : radES3.Checked = False
                    fraES.ForeColor = Color.Red
                End If
            End If
            '------------------------------------------------------------------------------------ RC
            ssbProgBar.Value = 25
            If Not radASTapp.Checked Then
                serWrite("PR RC" & Chr(iMsgTerm))
                msDelay(150)
                iRC = CInt(StripPrompt(serRead(), "PR RC", False))
                ' Setting the spinner to Maximum first means the next assignment changes Value,
                ' and so raises ValueChanged, unless the reply equals Maximum. A reply outside
                ' Minimum..Maximum throws ArgumentOutOfRangeException and ends the recall in the
                ' Catch. The same two-step pattern is used for the other spinners below.
                nupdnRC.Value = nupdnRC.Maximum
                nupdnRC.Value = iRC
                txtRC.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ HC
            If Not radASTapp.Checked Then
                serWrite("PR HC" & Chr(iMsgTerm))
                msDelay(150)
                ' HC is skipped for AST, the same as RC.
                iHC = CInt(StripPrompt(serRead(), "PR HC", False))
                nupdnHC.Value = nupdnHC.Maximum
                nupdnHC.Value = iHC
                txtHC.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ HT
            If Not radCFGapp.Checked AndAlso Not radASTapp.Checked Then
                serWrite("PR HT" & Chr(iMsgTerm))
                msDelay(150)
                ' HT is read only for ASM, ASO and ASV, because both CFG and AST are excluded. The
                ' reply text is assigned directly and converted implicitly.
                intHT = StripPrompt(serRead(), "PR HT", False)
                nupdnHT.Value = nupdnHT.Maximum
                nupdnHT.Value = intHT
                txtHT.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ MS
            serWrite("PR MS" & Chr(iMsgTerm))
            msDelay(150)
            iMSEL = CInt(StripPrompt(serRead(), "PR MS", False))
            ' MSELlookUPtbl turns the raw MS value into a spinner position. Positions above 19 are
            ' shown as "Error" in red and leave the spinner untouched. Otherwise the text comes
            ' from iMSELarray at that position.
            Dim iMSELpos As Integer = MSELlookUPtbl(iMSEL)

            If iMSELpos > 19 Then
                txtMSEL.Text = "Error"
                txtMSEL.ForeColor = Color.Red
            Else
                nupdnMSEL.Value = iMSELpos
                txtMSEL.Text = Format$(iMSELarray(nupdnMSEL.Value))
                txtMSEL.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ DE
            serWrite("PR DE" & Chr(iMsgTerm))
            msDelay(150)
            iDE = CInt(StripPrompt(serRead(), "PR DE", False))
            ' Each test converts iDE to a hex string, which is then implicitly converted back to a
            ' number for the bit mask. For example, iDE = 2 clears bit 0, so radDEdis is checked,
            ' and sets bit 1, so the text reads "Enabled".
            If (Hex(iDE) And 1) Then
                radDEenb.Checked = True
            Else : radDEdis.Checked = True
            End If
            If (Hex(iDE) And 2) Then
                txtDE.Text = "Enabled"
            Else : txtDE.Text = "Disabled"
            End If
            fraDE.ForeColor = Color.Black
            ' MAXPOWER is shared form state. It is set to 2 only around this Dec2Bin call and set
            ' back to 8 straight after, so other Dec2Bin callers see 8.
            MAXPOWER = 2
            fraDE.Text = "Drive Enable State  - (" & Dec2Bin(iDE) & ")"
            MAXPOWER = 8
            '------------------------------------------------------------------------------------ A
            ssbProgBar.Value = 50
            ' A through VC are queried only for ASO and ASV. V, MV and VC go into plain text
            ' boxes, so unlike the spinner fields they have no range check.
            If radASOapp.Checked Or radASVapp.Checked Then
                serWrite("PR A" & Chr(iMsgTerm))
                msDelay(150)
                intA = StripPrompt(serRead(), "PR A", False)
                nupdnA.Value = nupdnA.Maximum
                nupdnA.Value = intA
                txtA.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ D
                serWrite("PR D" & Chr(iMsgTerm))
                msDelay(150)
                intD = StripPrompt(serRead(), "PR D", False)
                nupdnD.Value = nupdnD.Maximum
                nupdnD.Value = intD
                txtD.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ MT
                serWrite("PR MT" & Chr(iMsgTerm))
                msDelay(150)
                ' The reply is passed through CInt before it reaches u16MT, so a non-numeric reply
                ' throws into the Catch here rather than at the spinner.
                u16MT = CInt(StripPrompt(serRead(), "PR MT", False))
                nupdnMT.Value = nupdnMT.Maximum
                nupdnMT.Value = u16MT
                txtMT.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ VI
                serWrite("PR VI" & Chr(iMsgTerm))
                msDelay(150)
                intVI = StripPrompt(serRead(), "PR VI", False)
                nupdnVI.Value = nupdnVI.Maximum
                nupdnVI.Value = intVI
                txtVI.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ VM
                serWrite("PR VM" & Chr(iMsgTerm))
                msDelay(150)
                intVM = StripPrompt(serRead(), "PR VM", False)
                nupdnVM.Value = nupdnVM.Maximum
                nupdnVM.Value = intVM
                txtVM.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ V
                serWrite("PR V" & Chr(iMsgTerm))
                msDelay(150)
                intV = StripPrompt(serRead(), "PR V", False)
                txtV.Text = intV.ToString
                '------------------------------------------------------------------------------------ MV
                serWrite("PR MV" & Chr(iMsgTerm))
                msDelay(150)
                iMV = CInt(StripPrompt(serRead(), "PR MV", False))
                txtMV.Text = iMV.ToString
                '------------------------------------------------------------------------------------ VC
                serWrite("PR VC" & Chr(iMsgTerm))
                msDelay(150)
                iVC = CInt(StripPrompt(serRead(), "PR VC", False))
                txtVC.Text = iVC.ToString
                '------------------------------------------------------------------------------------
            End If
            '------------------------------------------------------------------------------------ FE
            serWrite("PR FE" & Chr(iMsgTerm))
            msDelay(150)
            ' FE and FM are read for every application type. FM is assigned to its spinner
            ' directly, without the Maximum step.
            iFE = CInt(StripPrompt(serRead(), "PR FE", False))
            nupdnFE.Value = nupdnFE.Maximum
            nupdnFE.Value = iFE
            txtFE.ForeColor = Color.Black
            '------------------------------------------------------------------------------------ FM
            serWrite("PR FM" & Chr(iMsgTerm))
            msDelay(150)
            iFM = CInt(StripPrompt(serRead(), "PR FM", False))
            nupdnFM.Value = iFM
            txtFM.ForeColor = Color.Black
            '------------------------------------------------------------------------------------ CM/CI
            If radASMapp.Checked Then
                serWrite("PR CM" & Chr(iMsgTerm))
                msDelay(150)
                iCM = CInt(StripPrompt(serRead(), "PR CM", False))
                nupdnCM.Value = iCM
                txtCM.ForeColor = Color.Black
                '------------------------------------------------------------------------------------
                serWrite("PR CI" & Chr(iMsgTerm))
                msDelay(150)
                iCI = CInt(StripPrompt(serRead(), "PR CI", False))
                ' Each checkbox's Tag acts as a bit mask applied to iCI, and a non-zero result
                ' checks the box. For example, a Tag of 2 with iCI = 3 gives 2, so the box is
                ' checked.
                chkCI1.Checked = iCI And chkCI1.Tag
                chkCI2.Checked = iCI And chkCI2.Tag
                fraCI.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ ID/DD/SD
            ElseIf radASOapp.Checked Or radASTapp.Checked Or radASVapp.Checked Then
                serWrite("PR ID" & Chr(iMsgTerm))
                msDelay(150)
                ' These three spinners are assigned directly, so any reply outside their range
                ' throws straight into the Catch.
                iID = CInt(StripPrompt(serRead(), "PR ID", False))
                nupdnID.Value = iID
                txtID.ForeColor = Color.Black
                '------------------------------------------------------------------------------------
                serWrite("PR DD" & Chr(iMsgTerm))
                msDelay(150)
                iDD = CInt(StripPrompt(serRead(), "PR DD", False))
                nupdnDD.Value = iDD
                txtDD.ForeColor = Color.Black
                '------------------------------------------------------------------------------------
                serWrite("PR SD" & Chr(iMsgTerm))
                msDelay(150)
                iSD = CInt(StripPrompt(serRead(), "PR SD", False))
                nupdnSD.Value = iSD
                txtSD.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ CW
            If Not radCFGapp.Checked Then
                ' CW is queried only where its controls were made visible at the start of the
                ' method, meaning blnCWvalid and not CFG.
                If blnCWvalid Then
                    serWrite("PR CW" & Chr(iMsgTerm))
                    msDelay(150)
                    iCW = CInt(StripPrompt(serRead(), "PR CW", False))
                    nupdnCW.Value = iCW
                    txtCW.ForeColor = Color.Black
                End If
                '------------------------------------------------------------------------------------ IT
                serWrite("PR IT" & Chr(iMsgTerm))
                msDelay(150)
                ' IT is kept as text. Any non-zero value reveals the error frame and checks the
                ' menu item, but a zero value does not hide a frame that is already shown.
                txtIT.Text = StripPrompt(serRead(), "PR IT", False)
                If Val(txtIT.Text) <> 0 Then
                    fraError.Visible = True
                    mnuFaultFrame.Checked = True
                End If
            End If
            '------------------------------------------------------------------------------------ AO
            serWrite("PR AO" & Chr(iMsgTerm))
            msDelay(150)
            ' The AO value is used three times: in the frame title, as input to BuildAttnOut, and
            ' stored in intAO.
            iAttOutval = StripPrompt(serRead(), "PR AO", False)
            fraAO.Text = "Attention Output  (" & Format$(iAttOutval) & ")"

            BuildAttnOut(iAttOutval)
            intAO = iAttOutval
            fraAO.ForeColor = Color.Black
            '------------------------------------------------------------------------------------- SP
            If (((Microsoft.VisualBasic.Left(strCurAppVer, 1) = "1" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) >= 0)) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) >= 22))) And radASVapp.Checked) Or
               (((Microsoft.VisualBasic.Left(strCurAppVer, 1) = "1" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) >= 3)) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) >= 22))) And radASOapp.Checked) Or
               (((Microsoft.VisualBasic.Left(strCurAppVer, 1) = "1" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) >= 3)) Or
                (Microsoft.VisualBasic.Left(strCurAppVer, 1) = "9" And (Val(Microsoft.VisualBasic.Right(strCurAppVer, 2)) >= 20))) And radASTapp.Checked) Then
                ' SP is read only for ASV, ASO and AST, each gated by a minimum version. For
                ' example, ASO with a version starting with "9" and ending in "21" skips SP, while
                ' AST at "20" reads it. ASM and CFG never read SP.
                serWrite("PR SP" & Chr(iMsgTerm))
                msDelay(150)
                iSP = CInt(StripPrompt(serRead(), "PR SP", False))
                nupdnSP.Value = iSP
                txtSP.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ AS
            ssbProgBar.Value = 75
            serWrite("PR AS" & Chr(iMsgTerm))
            msDelay(150)
            iAS = CInt(StripPrompt(serRead(), "PR AS", False))
            nupdnAS.Value = iAS
            txtAS.ForeColor = Color.Black
            '------------------------------------------------------------------------------------ EL
            serWrite("PR EL" & Chr(iMsgTerm))
            msDelay(150)
            iEL = CInt(StripPrompt(serRead(), "PR EL", False))
            ' EncLookUPtble turns the raw EL value into a spinner position. Positions above 8 show
            ' "Error" in red. The raw iEL is what the factory block later displays.
            Dim iELpos As Integer = EncLookUPtble(iEL)

            If iELpos > 8 Then
                txtEL.Text = "Error"
                txtEL.ForeColor = Color.Red
            Else
                nupdnEL.Value = iELpos
                txtEL.ForeColor = Color.Black
            End If
            '------------------------------------------------------------------------------------ CA
            If Not radCFGapp.Checked Then
                If Not blnCAduelArg Then
                    serWrite("PR CA" & Chr(iMsgTerm))
                    msDelay(150)
                    ' Single-value form: the whole CA reply goes to iCA, and the CA2 controls are
                    ' not touched.
                    iCA = CInt(StripPrompt(serRead(), "PR CA", False))
                    nupdnCA.Value = nupdnCA.Maximum
                    nupdnCA.Value = iCA
                    txtCA.ForeColor = Color.Black
                Else
                    serWrite("PR CA" & Chr(iMsgTerm))
                    msDelay(150)
                    Dim sCA As String = StripPrompt(serRead(), "PR CA", False)
                    ' Two-value form: the first character becomes iCA and the last character
                    ' becomes iCA2. For example, "31" gives 3 and 1. A one-character reply such as
                    ' "5" gives 5 for both, and an empty reply makes CInt throw.
                    iCA = CInt(Microsoft.VisualBasic.Left(sCA, 1))
                    iCA2 = CInt(Microsoft.VisualBasic.Right(sCA, 1))
                    nupdnCA.Value = nupdnCA.Maximum
                    nupdnCA.Value = iCA
                    txtCA.ForeColor = Color.Black
                    nupdnCA2.Value = nupdnCA2.Maximum
                    nupdnCA2.Value = iCA2
                    txtCA2.ForeColor = Color.Black
                End If
                '------------------------------------------------------------------------------------ CC
                serWrite("PR CC" & Chr(iMsgTerm))
                msDelay(150)
                iCC = CInt(StripPrompt(serRead(), "PR CC", False))
                nupdnCC.Value = nupdnCC.Maximum
                nupdnCC.Value = iCC
                txtCC.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ CT
                serWrite("PR CT" & Chr(iMsgTerm))
                msDelay(150)
                u16CT = CInt(StripPrompt(serRead(), "PR CT", False))
                nupdnCT.Value = nupdnCT.Maximum
                nupdnCT.Value = u16CT
                txtCT.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ CB
                serWrite("PR CB" & Chr(iMsgTerm))
                msDelay(150)
                iCB = CInt(StripPrompt(serRead(), "PR CB", False))
                nupdnCB.Value = iCB
                txtCB.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ LL
                serWrite("PR LL" & Chr(iMsgTerm))
                msDelay(150)
                ' LL goes only into a text box, formatted with Format$, so it is not
                ' range-checked.
                intLL = StripPrompt(serRead(), "PR LL", False)
                txtLL.Text = Format$(intLL)
                txtLL.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ LD
                serWrite("PR LD" & Chr(iMsgTerm))
                msDelay(150)
                intLD = StripPrompt(serRead(), "PR LD", False)
                nupdnLD.Value = nupdnLD.Maximum
                nupdnLD.Value = intLD
                txtLD.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ LG
                serWrite("PR LG" & Chr(iMsgTerm))
                msDelay(150)
                intLG = StripPrompt(serRead(), "PR LG", False)
                nupdnLG.Value = nupdnLG.Maximum
                nupdnLG.Value = intLG
                txtLG.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ MU
                If Not radASTapp.Checked Then
                    serWrite("PR MU" & Chr(iMsgTerm))
                    msDelay(150)
                    strMU = StripPrompt(serRead(), "PR MU", False)
                    ' strMU keeps the raw reply text, while the spinner gets its integer value.
                    nupdnMU.Value = CInt(strMU)
                    txtMU.ForeColor = Color.Black
                    chkMU.Enabled = False
                    '------------------------------------------------------------------------------------ MF
                    serWrite("PR MF" & Chr(iMsgTerm))
                    msDelay(150)
                    intMF = StripPrompt(serRead(), "PR MF", False)
                    nupdnMF.Value = nupdnMF.Maximum
                    nupdnMF.Value = intMF
                    txtMF.ForeColor = Color.Black
                    ' SS is read only when the CW controls are hidden, which matches the enable
                    ' state set at the start.
                    If Not blnCWvalid Then
                        '------------------------------------------------------------------------------------ SS
                        serWrite("PR SS" & Chr(iMsgTerm))
                        msDelay(150)
                        iSS = CInt(StripPrompt(serRead(), "PR SS", False))
                        nupdnSS.Value = iSS
                        txtSS.ForeColor = Color.Black
                        '------------------------------------------------------------------------------------
                    End If
                Else : chkMU.Enabled = False
                    '------------------------------------------------------------------------------------ TQ
                    serWrite("PR TQ" & Chr(iMsgTerm))
                    msDelay(150)
                    iTQ = StripPrompt(serRead(), "PR TQ", False)
                    nupdnTQ.Value = nupdnTQ.Maximum
                    ' The TQ value is converted to Decimal before it is assigned to the spinner.
                    nupdnTQ.Value = CDec(iTQ)
                    txtTQ.ForeColor = Color.Black
                    '------------------------------------------------------------------------------------ T
                    serWrite("PR T" & Chr(iMsgTerm))
                    msDelay(150)
                    iT = StripPrompt(serRead(), "PR T", False)
                    txtT.Text = Format$(iT)
                    If Not blnCWvalid Then
                        '------------------------------------------------------------------------------------ TS
                        serWrite("PR TS" & Chr(iMsgTerm))
                        msDelay(150)
                        ' The TS reply is stored in iSS and shown in the SS spinner, whose label
                        ' was changed to "TS" for AST at the start.
                        iSS = CInt(StripPrompt(serRead(), "PR TS", False))
                        nupdnSS.Value = iSS
                        txtSS.ForeColor = Color.Black
                        '------------------------------------------------------------------------------------
                    End If
                End If
                '------------------------------------------------------------------------------------ LT
                serWrite("PR LT" & Chr(iMsgTerm))
                msDelay(150)
                ' LT and LR are read for every application type except CFG. LR is displayed as
                ' text only.
                u16LT = CInt(StripPrompt(serRead(), "PR LT", False))
                nupdnLT.Value = nupdnLT.Maximum
                nupdnLT.Value = u16LT
                txtLT.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ LR
                serWrite("PR LR" & Chr(iMsgTerm))
                msDelay(150)
                iLR = CInt(StripPrompt(serRead(), "PR LR", False))
                txtLR.Text = Format$(iLR)
            End If
            '------------------------------------------------------------------------------------ ST
            serWrite("PR ST" & Chr(iMsgTerm))
            msDelay(150)
            iST = CInt(StripPrompt(serRead(), "PR ST", False))
            ' ST is read for every application type. BuildAccuStatus receives the number before it
            ' is shown as text.
            BuildAccuStatus(iST)
            txtST.Text = Format$(iST)
            '------------------------------------------------------------------------------------ AF
            ssbProgBar.Value = 100
            ' AF through AI are queried only for ASO and AST.
            If radASOapp.Checked Or radASTapp.Checked Then
                serWrite("PR AF" & Chr(iMsgTerm))
                msDelay(150)
                iAF = CInt(StripPrompt(serRead(), "PR AF", False))
                nupdnAF.Value = nupdnAF.Maximum
                nupdnAF.Value = iAF
                txtAF.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ AC
                serWrite("PR AC" & Chr(iMsgTerm))
                msDelay(150)
                iAC = CInt(StripPrompt(serRead(), "PR AC", False))
                nupdnAC.Value = nupdnAC.Maximum
                nupdnAC.Value = iAC
                txtAC.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ AD
                serWrite("PR AD" & Chr(iMsgTerm))
                msDelay(150)
                iAD = CInt(StripPrompt(serRead(), "PR AD", False))
                nupdnAD.Value = nupdnAD.Maximum
                nupdnAD.Value = iAD
                txtAD.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ AA
                serWrite("PR AA" & Chr(iMsgTerm))
                msDelay(150)
                iAA = CInt(StripPrompt(serRead(), "PR AA", False))
                nupdnAA.Value = nupdnAA.Maximum
                nupdnAA.Value = iAA
                txtAA.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ AM
                serWrite("PR AM" & Chr(iMsgTerm))
                msDelay(150)
                iAM = CInt(StripPrompt(serRead(), "PR AM", False))

                ' An unexpected AM value leaves the radio buttons as they were and only paints the
                ' frame red, unlike PY or CE, which clear their buttons.
                Select Case iAM
                    Case 0
                        radAM0.Checked = True
                        fraAM.ForeColor = Color.Black
                    Case 1
                        radAM1.Checked = True
                        fraAM.ForeColor = Color.Black
                    Case 2
                        radAM2.Checked = True
                        fraAM.ForeColor = Color.Black
                    Case 3
                        radAM3.Checked = True
                        fraAM.ForeColor = Color.Black
                    Case Else : fraAM.ForeColor = Color.Red
                End Select
                '------------------------------------------------------------------------------------ AI
                serWrite("PR AI" & Chr(iMsgTerm))
                msDelay(150)
                iAI = CInt(StripPrompt(serRead(), "PR AI", False))
                txtAI.Text = iAI.ToString
                '------------------------------------------------------------------------------------
            End If
            '------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------ FX
            If radCFGapp.Checked Then
                ' CFG alone reads FX, AV and BV, then the configured inputs and outputs.
                serWrite("PR FX" & Chr(iMsgTerm))
                msDelay(150)
                iFX = CInt(StripPrompt(serRead(), "PR FX", False))
                nupdnFX.Value = nupdnFX.Maximum
                nupdnFX.Value = iFX
                txtFX.ForeColor = Color.Black
                '------------------------------------------------------------------------------------ AV
                serWrite("FT=51200" & Chr(iMsgTerm))
                msDelay(150)
                Garbage = serRead()
                msDelay(50)
                serWrite("PR AV" & Chr(iMsgTerm))
                msDelay(150)
                strAV = StripPrompt(serRead(), "PR AV", False)
                ' AV is shown as the first hex digit, a dot, and the last hex digit. For example,
                ' a reply of "18" becomes Hex "12" and is shown as "1.2".
                strAV = Microsoft.VisualBasic.Left(Hex(CInt(strAV)), 1) & "." & Microsoft.VisualBasic.Right(Hex(CInt(strAV)), 1)
                txtAV.Text = strAV
                '------------------------------------------------------------------------------------ BV
                serWrite("PR BV" & Chr(iMsgTerm))
                msDelay(150)
                strBV = StripPrompt(serRead(), "PR BV", False)
                txtBV.Text = strBV
                '------------------------------------------------------------------------------------ FT
                serWrite("FT=0" & Chr(iMsgTerm))
                msDelay(150)
                Garbage = serRead()
                msDelay(50)
                '------------------------------------------------------------------------------------
                ReadConfigInputs()
                ReadConfigOutputs()
            End If
            '------------------------------------------------------------------------------------
            If blnFactory And radCFGapp.Checked Then
                ' The factory fields reuse EL, PN and SN from the reads above, with no new
                ' queries.
                txtENClineFT.Text = iEL.ToString
                fraENCft.ForeColor = Color.Black
                txtPNft.Text = strPN
                fraPNft.ForeColor = Color.Black
                txtSNft.Text = strSN
                fraSNft.ForeColor = Color.Black
                '------------------------------------------------------------------------------------
                serWrite("FT=51200" & Chr(iMsgTerm))
                msDelay(150)
                ' Two FT writes are sent with no read in between. The single discard read that
                ' follows clears both replies before PW is queried.
                serWrite("FT=2" & Chr(iMsgTerm))
                msDelay(150)
                '------------------------------------------------------------------------------------
                Garbage = serRead()
                msDelay(50)
                '------------------------------------------------------------------------------------ FT=2 - Get PWM
                serWrite("PR PW" & Chr(iMsgTerm))
                msDelay(150)
                ' Under FT=2, PW is read with blnParty False, and the four values go to the
                ' factory PWM boxes instead of the normal PWM fields.
                strPW = StripPrompt(serRead(), "PR PW", False)
                BuildPWMset(strPW)
                txtMSKft.Text = iPW1.ToString
                txtPERft.Text = iPW2.ToString
                txtFRQft.Text = iPW3.ToString
                txtCTLft.Text = iPW4.ToString
                fraPWMft.ForeColor = Color.Black
                txtCTLft.ForeColor = Color.Black
                '------------------------------------------------------------------------------------
                serWrite("FT=1" & Chr(iMsgTerm))
                msDelay(150)
                Garbage = serRead()
                msDelay(50)
                '------------------------------------------------------------------------------------ FT=1 - Get Option Set
                serWrite("PR R1" & Chr(iMsgTerm))
                msDelay(150)
                strOPT = StripPrompt(serRead(), "PR R1", False)
                BuildOptionSet(strOPT)
                txtOpt1.Text = iOPT1.ToString
                txtOpt2.Text = iOPT2.ToString
                txtOpt3.Text = iOPT3.ToString

                fraOptionSet.ForeColor = Color.Black
                '------------------------------------------------------------------------------------
                serWrite("FT=0" & Chr(iMsgTerm))
                msDelay(150)
                Garbage = serRead()
                msDelay(50)
            End If
            '------------------------------------------------------------------------------------ ER
            serWrite("PR ER" & Chr(iMsgTerm))
            msDelay(150)
            ' ER is read last for every application type. As with IT, a non-zero value only
            ' reveals the error frame and never hides it.
            txtER.Text = StripPrompt(serRead(), "PR ER", False)
            '--------------------------------------------------------------------
            If Val(txtER.Text) <> 0 Then
                fraError.Visible = True
                mnuFaultFrame.Checked = True
            End If

        Catch ex As Exception
            ' The custom message box form reports the user's choice through its Tag, which is
            ' checked next.
            frmMsgBoxZenlaza.MsgBoxMG("Read mnemonic error." & vbCrLf & "Click 'Info' below or 'Cancel' to exit.", _
                    vbInformation _
                    , "Error", "error.png", False, 0)

            ' The check takes bits 4 to 7 of the form's Tag. For example, a Tag of 19 gives 19 And
            ' 240 = 16, and 16 / 16 = 1, so the full exception text is shown.
            If (frmMsgBoxZenlaza.Tag And 240) / 16 = 1 Then
                MsgBox("        Error Details           " & vbCrLf & vbCrLf & ex.ToString, vbOKOnly, "Info")
            End If
        End Try
        ' This tail runs after a normal finish and after the Catch, but not after the DN early
        ' return. The bar is only flagged for hiding here, and tUsageTimer is started with a 3000
        ' ms interval.
        lblDLstatus.Text = "Status: Ready"
        blnHideProgBar = True
        tUsageTimer.Interval = 3000
        tUsageTimer.Enabled = True
    End Sub

#End Region
End Class
