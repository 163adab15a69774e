' Sends every edited device setting from the main form over the serial link, one "XX=value"
' command at a time, and keeps the form's stored values in line with what the device accepted.
' Each field's control color works as its dirty flag. The write path reads that color, sends the
' pending "new" value, passes the reply check to VerifyWrite, and puts the returned color back on
' the control. Which fields can be sent depends on the application radio buttons, a few validity
' flags and, for SP, the version string. Order matters: EM settles the confirmation flag that
' every later VerifyWrite uses, PY can change the message terminator for every later command, and
' each factory write needs an FT= selector sent before its value.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every setting whose control ForeColor is Blue counts as changed and is sent as "XX=value"
    ''' plus iMsgTerm, followed by a 150 ms wait. A result of Black from VerifyWrite means the
    ''' device took the value, and only then is the stored copy updated. Error status is read before
    ''' and after the writes. Any exception ends the writes at that point and is shown; the progress
    ''' bar still finishes at 100, in red.
    ''' </summary>
    Public Sub WriteSettings()
        ' Passed to every VerifyWrite call; it starts True and the EM block below settles it
        ' before any other setting is sent.
        Dim blnAskifWrite2Device As Boolean = True
        ' Everything up to the closing error check sits inside one Try, so the first exception
        ' stops all remaining writes, while stored values already updated keep their new contents.
        Try
            ' Reading and discarding pending input first stops stale bytes from being read as the
            ' PR ER reply; the 50 ms pause separates that drain from the query.
            Garbage = serRead() 'Clear serial buffer
            msDelay(50)
            ' Queries the error status; the 150 ms pause before reading is the same wait every
            ' command in this method gets.
            serWrite("PR ER" & Chr(iMsgTerm))
            msDelay(150)
            ' StripPrompt removes the echoed PR ER text from the reply, so only the status value
            ' is left in txtER.
            txtER.Text = StripPrompt(serRead(), "PR ER", False)
            ' Val reads only a leading number, so a reply such as "4 x" counts as error 4, while
            ' text with no leading digits counts as zero; the error frame is shown here but never
            ' hidden.
            If Val(txtER.Text) <> 0 Then
                fraError.Visible = True
                mnuFaultFrame.Checked = True
            End If
            'Write Everything shows Progress Bar
            'Write EM
            StorePrev()
            ' The bar jumps to 1, 25, 50, 75 and 100 at fixed points in the list, not per field
            ' sent. It starts blue so the code after End Try can tell a clean run, turned green,
            ' from a failed one left red.
            ssbProgBar.Visible = True
            ssbProgBar.Value = 1
            ssbProgBar.ForeColor = Color.Blue
            lblDLstatus.Text = "Status: Writing"
            ' A second drain discards anything left over from the error-status read, so it cannot
            ' reach the first VerifyWrite.
            Garbage = serRead() 'Clear serial buffer
            msDelay(50)
            ' clrVerifyCOL is the color that the BD and DN checks compare against: Blue with
            ' blnRecallOnSet, Black without it. The method sets it back to Blue on its way out.
            If blnRecallOnSet = True Then
                clrVerifyCOL = Color.Blue
            Else
                clrVerifyCOL = Color.Black
            End If
            ' EM goes first because its mode decides blnAskifWrite2Device for every later field:
            ' the flag is False for mode 1 or 2 and True for any other mode.
            If txtEM.ForeColor = Color.Blue Then
                serWrite("EM=" & Format(iEMnew, "") & Chr(iMsgTerm))
                msDelay(150)
                ' The EM verify uses the old mode iEM. For example, with iEM = 0 and iEMnew = 2,
                ' EM is verified with the flag True, and every field after it uses False.
                If iEM = 1 Or iEM = 2 Then
                    blnAskifWrite2Device = False
                Else
                    blnAskifWrite2Device = True
                End If
                txtEM.ForeColor = VerifyWrite("EM=", blnAskifWrite2Device)
                If txtEM.ForeColor = Color.Black Then
                    iEM = iEMnew
                End If
                ' After the write, the flag follows iEMnew even when VerifyWrite did not return
                ' Black and iEM kept its old value.
                If iEMnew = 1 Or iEMnew = 2 Then
                    blnAskifWrite2Device = False
                Else
                    blnAskifWrite2Device = True
                End If
            Else
                ' When EM is not being changed, the current mode alone decides the flag.
                If iEM = 1 Or iEM = 2 Then
                    blnAskifWrite2Device = False
                Else
                    blnAskifWrite2Device = True
                End If
            End If
            'Write BD
            If txtBD.ForeColor = Color.Blue Then
                ' Each block below follows one pattern: send the pending value with the current
                ' terminator, wait 150 ms, let VerifyWrite choose the control's new color, and
                ' copy the pending value into the stored one only on Black. The returned color
                ' replaces Blue, so a field is sent again on a later call only if VerifyWrite
                ' returned Blue.
                serWrite("BD=" & Format(intBDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtBD.ForeColor = VerifyWrite("BD=", blnAskifWrite2Device)
                If txtBD.ForeColor = Color.Black Then
                    intBD = intBDnew
                End If
                ' This check compares against clrVerifyCOL, not Black. Without blnRecallOnSet it
                ' matches exactly when BD was stored; with it, the flag is set when VerifyWrite
                ' returns Blue. Nothing here ever clears blnAskPWRcycle.
                If txtBD.ForeColor = clrVerifyCOL Then
                    blnAskPWRcycle = True
                End If
            End If
            'Write CE
            If fraContC.ForeColor = Color.Blue Then
                serWrite("CE=" & Format(iCEnew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraContC.ForeColor = VerifyWrite("CE=", blnAskifWrite2Device)
                If fraContC.ForeColor = Color.Black Then
                    iCE = iCEnew
                End If
            End If
            'Write CK
            If fraCheckSum.ForeColor = Color.Blue Then
                serWrite("CK=" & Format(iCKnew, "") & Chr(iMsgTerm))
                msDelay(150)
                ' blnCKenb follows the requested value as soon as CK is sent, before the
                ' VerifyWrite result is known and whatever that result is; any nonzero iCKnew sets
                ' it.
                If iCKnew <> 0 Then
                    blnCKenb = True
                Else
                    blnCKenb = False
                End If
                fraCheckSum.ForeColor = VerifyWrite("CK=", blnAskifWrite2Device)
                If fraCheckSum.ForeColor = Color.Black Then
                    iCK = iCKnew
                End If
            End If
            'Write DG
            If fraDG.ForeColor = Color.Blue Then
                serWrite("DG=" & Format(iDGnew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraDG.ForeColor = VerifyWrite("DG=", blnAskifWrite2Device)
                If fraDG.ForeColor = Color.Black Then
                    iDG = iDGnew
                End If
            End If
            'DN
            If txtDN.ForeColor = Color.Blue Then
                ' Unlike most fields, strDNnew goes out as raw text with no Format call.
                serWrite("DN=" & strDNnew & Chr(iMsgTerm))
                msDelay(150)
                txtDN.ForeColor = VerifyWrite("DN=", blnAskifWrite2Device)
                ' DN is the only field stored when the result equals clrVerifyCOL, not Black.
                ' strDNnew must hold a number, which is turned into a character: for example "65"
                ' becomes "A". A non-numeric strDNnew throws, the Catch shows it, and every write
                ' after DN in this method is skipped.
                If txtDN.ForeColor = clrVerifyCOL Then
                    strDN = Chr(CType(strDNnew, Int32))
                End If
            End If
            'Write PY
            If fraPY.ForeColor = Color.Blue Then
                serWrite("PY=" & Format(iPYnew, "") & Chr(iMsgTerm))
                msDelay(150)
                ' PY changes the terminator itself: 1 selects 10 (line feed) and any other value
                ' 13 (carriage return). The new terminator is used from the PY VerifyWrite onward,
                ' for every later command and on later calls, whatever VerifyWrite returns.
                If iPYnew = 1 Then
                    blnParty = True
                    ' A lone line feed is written straight to the port, outside serWrite, before
                    ' the terminator switches to 10.
                    SerialPort1.Write(vbLf)
                    iMsgTerm = 10
                Else
                    blnParty = False
                    iMsgTerm = 13
                End If
                fraPY.ForeColor = VerifyWrite("PY=", blnAskifWrite2Device)
                If fraPY.ForeColor = Color.Black Then
                    iPY = iPYnew
                End If
            End If
            'Write QD
            If fraQD.ForeColor = Color.Blue Then
                serWrite("QD=" & Format(iQDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraQD.ForeColor = VerifyWrite("QD=", blnAskifWrite2Device)
                If fraQD.ForeColor = Color.Black Then
                    iQD = iQDnew
                End If
            End If
            'Write ES
            If radASVapp.Checked = True And fraES.ForeColor = Color.Blue Then
                ' ES is sent only while radASVapp is checked; under another application a Blue ES
                ' stays Blue and unsent.
                serWrite("ES=" & Format(iESnew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraES.ForeColor = VerifyWrite("ES=", blnAskifWrite2Device)
                If fraES.ForeColor = Color.Black Then
                    iES = iESnew
                End If
            End If
            'Write DE
            If fraDE.ForeColor = Color.Blue And fraDE.Enabled = True Then
                ' The Enabled checks on DE, HT, RC, HC, MU, MF and the torque frame skip fields
                ' that are disabled on the form, even when they are Blue.
                serWrite("DE=" & Format(iDEnew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraDE.ForeColor = VerifyWrite("DE=", blnAskifWrite2Device)
                If fraDE.ForeColor = Color.Black Then
                    iDE = iDEnew
                End If
            End If
            'Write MS
            If txtMSEL.ForeColor = Color.Blue Then
                serWrite("MS=" & Format(iMSELnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtMSEL.ForeColor = VerifyWrite("MS=", blnAskifWrite2Device)
                If txtMSEL.ForeColor = Color.Black Then
                    iMSEL = iMSELnew
                End If
            End If



            ' This marks the end of the first group of fields, however many of them were actually
            ' sent.
            ssbProgBar.Value = 25
            'Write HT
            If txtHT.ForeColor = Color.Blue And txtHT.Enabled = True Then
                serWrite("HT=" & Format(intHTnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtHT.ForeColor = VerifyWrite("HT=", blnAskifWrite2Device)
                If txtHT.ForeColor = Color.Black Then
                    intHT = intHTnew
                End If
            End If
            'Write RC
            If txtRC.ForeColor = Color.Blue And txtRC.Enabled = True Then
                serWrite("RC=" & Format(iRCnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtRC.ForeColor = VerifyWrite("RC=", blnAskifWrite2Device)
                If txtRC.ForeColor = Color.Black Then
                    iRC = iRCnew
                End If
            End If
            'Write HC
            If txtHC.ForeColor = Color.Blue And txtHC.Enabled = True Then
                serWrite("HC=" & Format(iHCnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtHC.ForeColor = VerifyWrite("HC=", blnAskifWrite2Device)
                If txtHC.ForeColor = Color.Black Then
                    iHC = iHCnew
                End If
            End If
            'Write A
            If txtA.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                ' A, D, MT, VI and VM are sent only while radASOapp or radASVapp is checked.
                serWrite("A=" & Format(intAnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtA.ForeColor = VerifyWrite("A=", blnAskifWrite2Device)
                If txtA.ForeColor = Color.Black Then
                    intA = intAnew
                End If
            End If
            'Write D
            If txtD.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("D=" & Format(intDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtD.ForeColor = VerifyWrite("D=", blnAskifWrite2Device)
                If txtD.ForeColor = Color.Black Then
                    intD = intDnew
                End If
            End If
            'Write MT
            If txtMT.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("MT=" & Format(u16MTnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtMT.ForeColor = VerifyWrite("MT=", blnAskifWrite2Device)
                If txtMT.ForeColor = Color.Black Then
                    u16MT = u16MTnew
                End If
            End If
            'Write VI
            If txtVI.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("VI=" & Format(intVInew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtVI.ForeColor = VerifyWrite("VI=", blnAskifWrite2Device)
                If txtVI.ForeColor = Color.Black Then
                    intVI = intVInew
                End If
            End If
            'Write VM
            If txtVM.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("VM=" & Format(intVMnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtVM.ForeColor = VerifyWrite("VM=", blnAskifWrite2Device)
                If txtVM.ForeColor = Color.Black Then
                    intVM = intVMnew
                End If
            End If
            'Write FE
            If txtFE.ForeColor = Color.Blue Then
                serWrite("FE=" & Format(iFEnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtFE.ForeColor = VerifyWrite("FE=", blnAskifWrite2Device)
                If txtFE.ForeColor = Color.Black Then
                    iFE = iFEnew
                End If
            End If
            'Write FM
            If txtFM.ForeColor = Color.Blue Then
                serWrite("FM=" & Format(iFMnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtFM.ForeColor = VerifyWrite("FM=", blnAskifWrite2Device)
                If txtFM.ForeColor = Color.Black Then
                    iFM = iFMnew
                End If
            End If
            'Write CM
            If txtCM.ForeColor = Color.Blue And radASMapp.Checked = True Then
                ' CM and CI need radASMapp.
                serWrite("CM=" & Format(iCMnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCM.ForeColor = VerifyWrite("CM=", blnAskifWrite2Device)
                If txtCM.ForeColor = Color.Black Then
                    iCM = iCMnew
                End If
            End If
            'Write CI
            If fraCI.ForeColor = Color.Blue And radASMapp.Checked = True Then
                serWrite("CI=" & Format(iCInew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraCI.ForeColor = VerifyWrite("CI=", blnAskifWrite2Device)
                If fraCI.ForeColor = Color.Black Then
                    iCI = iCInew
                End If
            End If
            'Write CW
            If blnCWvalid = True Then
                ' CW is written only when blnCWvalid is set, and SS/TS further down only when it
                ' is clear, so one run sends at most one of the two.
                If txtCW.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                    serWrite("CW=" & Format(iCWnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtCW.ForeColor = VerifyWrite("CW=", blnAskifWrite2Device)
                    If txtCW.ForeColor = Color.Black Then
                        iCW = iCWnew
                    End If
                End If
            End If
            'Write SD
            If txtSD.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASTapp.Checked = True Or radASVapp.Checked = True) Then
                ' SD, ID and DD are sent under radASOapp, radASTapp or radASVapp.
                serWrite("SD=" & Format(iSDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtSD.ForeColor = VerifyWrite("SD=", blnAskifWrite2Device)
                If txtSD.ForeColor = Color.Black Then
                    iSD = iSDnew
                End If
            End If
            'Write ID
            If txtID.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASTapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("ID=" & Format(iIDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtID.ForeColor = VerifyWrite("ID=", blnAskifWrite2Device)
                If txtID.ForeColor = Color.Black Then
                    iID = iIDnew
                End If
            End If


            ssbProgBar.Value = 50
            'Write DD
            If txtDD.ForeColor = Color.Blue And (radASOapp.Checked = True Or radASTapp.Checked = True Or radASVapp.Checked = True) Then
                serWrite("DD=" & Format(iDDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtDD.ForeColor = VerifyWrite("DD=", blnAskifWrite2Device)
                If txtDD.ForeColor = Color.Black Then
                    iDD = iDDnew
                End If
            End If

            'Write AO
            If fraAO.ForeColor = Color.Blue Then
                ' AO has no application check and is sent whenever its frame is Blue.
                serWrite("AO=" & Format(intAOnew, "") & Chr(iMsgTerm))
                msDelay(150)
                fraAO.ForeColor = VerifyWrite("AO=", blnAskifWrite2Device)
                If fraAO.ForeColor = Color.Black Then
                    intAO = intAOnew
                End If
            End If
            'Write SP
            If txtSP.ForeColor = Color.Blue And (((Strings.Left(strCurAppVer, 1) = "1" And Val(Strings.Right(strCurAppVer, 2)) >= 0) Or _
             (Strings.Left(strCurAppVer, 1) = "9" And Val(Strings.Right(strCurAppVer, 2)) >= 22)) And radASVapp.Checked = True Or _
             ((Strings.Left(strCurAppVer, 1) = "1" And Val(Strings.Right(strCurAppVer, 2)) >= 3) Or _
             (Strings.Left(strCurAppVer, 1) = "9" And Val(Strings.Right(strCurAppVer, 2)) >= 22)) And radASOapp.Checked = True Or _
             ((Strings.Left(strCurAppVer, 1) = "1" And Val(Strings.Right(strCurAppVer, 2)) >= 3) Or _
             (Strings.Left(strCurAppVer, 1) = "9" And Val(Strings.Right(strCurAppVer, 2)) >= 20)) And radASTapp.Checked = True) Then
                ' In VB And binds tighter than Or, so the condition is Blue And one of three
                ' pairs. ASV needs major 1 with any minor, or 9 with minor at least 22. ASO needs
                ' 1 with at least 3, or 9 with at least 22. AST needs 1 with at least 3, or 9 with
                ' at least 20. Major is the first character of strCurAppVer and minor is Val of
                ' its last two characters. Example: first character 9 and last two 21 pass only
                ' for AST.
                serWrite("SP=" & Format(iSPnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtSP.ForeColor = VerifyWrite("SP=", blnAskifWrite2Device)
                If txtSP.ForeColor = Color.Black Then
                    iSP = iSPnew
                End If
            End If
            'Write AS
            If txtAS.ForeColor = Color.Blue And (iASnew < 2 Or radASTapp.Checked = False) Then
                ' AS is held back only under radASTapp with a value of 2 or more. For example,
                ' iASnew = 1 is sent under any application, while iASnew = 3 under radASTapp is
                ' not sent and stays Blue.
                serWrite("AS=" & Format(iASnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtAS.ForeColor = VerifyWrite("AS=", blnAskifWrite2Device)
                If txtAS.ForeColor = Color.Black Then
                    iAS = iASnew
                End If
            End If

            'Write EL
            If txtEL.ForeColor = Color.Blue Then
                ' EL is also written in the factory block through fraENCft; both paths store
                ' iELnew into iEL.
                serWrite("EL=" & Format(iELnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtEL.ForeColor = VerifyWrite("EL=", blnAskifWrite2Device)
                If txtEL.ForeColor = Color.Black Then
                    iEL = iELnew
                End If
            End If

            'Write A1,A2
            If blnCAduelArg = True Then
                ' With blnCAduelArg both values travel in one command: iCAnew 3 and iCA2new 7 give
                ' "CA=3,7". Either box being Blue resends both values.
                If (txtCA.ForeColor = Color.Blue Or txtCA2.ForeColor = Color.Blue) And radCFGapp.Checked = False Then
                    serWrite("CA=" & Format(iCAnew, "") & "," & Format(iCA2new, "") & Chr(iMsgTerm))
                    msDelay(150)
                    ' Only the CA reply is checked. Its color is copied onto txtCA2, and iCA and
                    ' iCA2 change together.
                    txtCA.ForeColor = VerifyWrite("CA=", blnAskifWrite2Device)
                    If txtCA.ForeColor = Color.Black Then
                        iCA = iCAnew
                        iCA2 = iCA2new
                    End If
                    txtCA2.ForeColor = txtCA.ForeColor
                End If
            Else
                If txtCA.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                    serWrite("CA=" & Format(iCAnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtCA.ForeColor = VerifyWrite("CA=", blnAskifWrite2Device)
                    If txtCA.ForeColor = Color.Black Then
                        iCA = iCAnew
                    End If
                End If

            End If

            'Write CC
            If txtCC.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                ' CC, CT, CB, LD, LG, LT, MU and MF are skipped while radCFGapp is checked.
                serWrite("CC=" & Format(iCCnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCC.ForeColor = VerifyWrite("CC=", blnAskifWrite2Device)
                If txtCC.ForeColor = Color.Black Then
                    iCC = iCCnew
                End If
            End If

            'Write CT
            If txtCT.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                serWrite("CT=" & Format(u16CTnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCT.ForeColor = VerifyWrite("CT=", blnAskifWrite2Device)
                If txtCT.ForeColor = Color.Black Then
                    u16CT = u16CTnew
                End If
            End If

            'Write CB
            If txtCB.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                serWrite("CB=" & Format(iCBnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtCB.ForeColor = VerifyWrite("CB=", blnAskifWrite2Device)
                If txtCB.ForeColor = Color.Black Then
                    iCB = iCBnew
                End If
            End If


            ssbProgBar.Value = 75
            'Write LD
            If txtLD.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                serWrite("LD=" & Format(intLDnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtLD.ForeColor = VerifyWrite("LD=", blnAskifWrite2Device)
                If txtLD.ForeColor = Color.Black Then
                    intLD = intLDnew
                End If
            End If
            'Write LG
            If txtLG.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                serWrite("LG=" & Format(intLGnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtLG.ForeColor = VerifyWrite("LG=", blnAskifWrite2Device)
                If txtLG.ForeColor = Color.Black Then
                    intLG = intLGnew
                End If
            End If
            'Write LT
            If txtLT.ForeColor = Color.Blue And radCFGapp.Checked = False Then
                serWrite("LT=" & Format(u16LTnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtLT.ForeColor = VerifyWrite("LT=", blnAskifWrite2Device)
                If txtLT.ForeColor = Color.Black Then
                    u16LT = u16LTnew
                End If
            End If
            'Write MU
            If txtMU.ForeColor = Color.Blue And txtMU.Enabled = True And radCFGapp.Checked = False Then 'Gas MU Value exist so write to device
                ' strMUnew goes out as raw text, like DN and PW.
                serWrite("MU=" & strMUnew & Chr(iMsgTerm))
                msDelay(150)
                txtMU.ForeColor = VerifyWrite("MU=", blnAskifWrite2Device)
                If txtMU.ForeColor = Color.Black Then
                    strMU = strMUnew
                End If
            End If
            'Write MF for Micro-motion only
            If txtMF.ForeColor = Color.Blue And txtMF.Enabled = True And radCFGapp.Checked = False Then 'Micro-Motion Mode is allowed
                serWrite("MF=" & Format(intMFnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtMF.ForeColor = VerifyWrite("MF=", blnAskifWrite2Device)
                If txtMF.ForeColor = Color.Black Then
                    intMF = intMFnew
                End If
            End If

            'Write TQ
            If txtTQ.ForeColor = Color.Blue And fraTorque.Enabled = True Then
                ' TQ depends on the fraTorque frame being enabled, not on txtTQ itself.
                serWrite("TQ=" & Format(iTQnew, "") & Chr(iMsgTerm))
                msDelay(150)
                txtTQ.ForeColor = VerifyWrite("TQ=", blnAskifWrite2Device)
                If txtTQ.ForeColor = Color.Black Then
                    iTQ = iTQnew
                End If
            End If
            'Write SS
            If blnCWvalid = False And radCFGapp.Checked = False Then
                If radASTapp.Checked = False Then
                    If txtSS.ForeColor = Color.Blue Then
                        ' Outside radASTapp the field is sent as SS. Under radASTapp the same
                        ' txtSS value and iSS storage use the TS command instead.
                        serWrite("SS=" & Format(iSSnew, "") & Chr(iMsgTerm))
                        msDelay(150)
                        txtSS.ForeColor = VerifyWrite("SS=", blnAskifWrite2Device)
                        If txtSS.ForeColor = Color.Black Then
                            iSS = iSSnew
                        End If
                    End If
                Else 'TS is used on triflonic
                    If txtSS.ForeColor = Color.Blue Then
                        serWrite("TS=" & Format(iSSnew, "") & Chr(iMsgTerm))
                        msDelay(150)
                        txtSS.ForeColor = VerifyWrite("TS=", blnAskifWrite2Device)
                        If txtSS.ForeColor = Color.Black Then
                            iSS = iSSnew
                        End If
                    End If
                End If
            End If

            'Write AMAFF AMACF AMADF AMAAF  for ONP and triflonic only FM for triflonic
            If radASOapp.Checked = True Or radASTapp.Checked = True Then
                'write AF
                If txtAF.ForeColor = Color.Blue Then
                    ' AF, AC, AD, AA and AM need radASOapp or radASTapp.
                    serWrite("AF=" & Format(iAFnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAF.ForeColor = VerifyWrite("AF=", blnAskifWrite2Device)
                    If txtAF.ForeColor = Color.Black Then
                        iAF = iAFnew
                    End If
                End If
                ' write AC
                If txtAC.ForeColor = Color.Blue Then
                    serWrite("AC=" & Format(iACnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAC.ForeColor = VerifyWrite("AC=", blnAskifWrite2Device)
                    If txtAC.ForeColor = Color.Black Then
                        iAC = iACnew
                    End If
                End If
                'write AD
                If txtAD.ForeColor = Color.Blue Then
                    serWrite("AD=" & Format(iADnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAD.ForeColor = VerifyWrite("AD=", blnAskifWrite2Device)
                    If txtAD.ForeColor = Color.Black Then
                        iAD = iADnew
                    End If
                End If
                'write AA
                If txtAA.ForeColor = Color.Blue Then
                    serWrite("AA=" & Format(iAAnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtAA.ForeColor = VerifyWrite("AA=", blnAskifWrite2Device)
                    If txtAA.ForeColor = Color.Black Then
                        iAA = iAAnew
                    End If
                End If
                'write AM
                If fraAM.ForeColor = Color.Blue Then
                    serWrite("AM=" & Format(iAMnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    fraAM.ForeColor = VerifyWrite("AM=", blnAskifWrite2Device)
                    If fraAM.ForeColor = Color.Black Then
                        iAM = iAMnew
                    End If
                End If

            End If

            'Write FT,O1ORF SCSI set to be written line by line in the AccuSynch File Transfer mode
            If radCFGapp.Checked = True Then
                'Write FX
                If txtFX.ForeColor = Color.Blue Then
                    ' FX, O1 and O2 are sent only while radCFGapp is checked.
                    serWrite("FX=" & Format(iFXnew, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtFX.ForeColor = VerifyWrite("FX=", blnAskifWrite2Device)
                    If txtFX.ForeColor = Color.Black Then
                        iFX = iFXnew
                    End If
                End If
                'Write O1
                If txtO1.ForeColor = Color.Blue Then
                    serWrite("O1=" & Format(iO1new, "") & Chr(iMsgTerm))
                    msDelay(150)
                    ' O1 and O2 skip VerifyWrite, and the box turns Black right after sending. The
                    ' stored value follows only when blnRecallOnSet is False, so with it set iO1
                    ' keeps its old value even though the box no longer shows a change.
                    txtO1.ForeColor = Color.Black
                    If blnRecallOnSet = False Then
                        iO1 = iO1new
                    End If
                End If
                'Write O2
                If txtO2.ForeColor = Color.Blue Then
                    serWrite("O2=" & Format(iO2new, "") & Chr(iMsgTerm))
                    msDelay(150)
                    txtO2.ForeColor = Color.Black
                    If blnRecallOnSet = False Then
                        iO2 = iO2new
                    End If
                End If
            End If
            'Write PW Locked
            If radCFGapp.Checked = True And fraPW.ForeColor = Color.Blue Then
                ' PW can be sent twice in one run: here from fraPW and again in the factory block
                ' from fraPWMft. Both use strPWnew and both store into strPW.
                serWrite("PW=" & strPWnew & Chr(iMsgTerm))
                msDelay(150)
                fraPW.ForeColor = VerifyWrite("PW=", blnAskifWrite2Device)
                If fraPW.ForeColor = Color.Black Then
                    strPW = strPWnew
                End If
            End If
            ' The factory block needs both blnFactory and radCFGapp; FT=51200 is sent unverified
            ' as soon as the block is entered.
            If blnFactory And radCFGapp.Checked = True Then
                'Execute Reset
                serWrite("FT=51200" & Chr(iMsgTerm))
                msDelay(150)
                'Write option set
                If fraOptionSet.ForeColor = Color.Blue Then
                    ' Each factory field first sends its own FT= selector, then drains the buffer
                    ' so the selector's reply is not read as the value's, then sends the value and
                    ' verifies it.
                    serWrite("FT=1" & Chr(iMsgTerm))
                    msDelay(150)
                    Garbage = serRead() 'Clear serial buffer
                    msDelay(50)
                    serWrite("R1=" & strOPTnew & Chr(iMsgTerm))
                    msDelay(150)
                    fraOptionSet.ForeColor = VerifyWrite("R1=", blnAskifWrite2Device)
                    If fraOptionSet.ForeColor = Color.Black Then
                        strOPT = strOPTnew
                    End If
                End If
                'Write Encoder Number
                If fraENCft.ForeColor = Color.Blue Then
                    serWrite("FT=7" & Chr(iMsgTerm))
                    msDelay(150)
                    Garbage = serRead() 'Clear serial buffer
                    msDelay(50)
                    ' Here the value is formatted with ToString rather than Format, and its result
                    ' lands on fraENCft, not txtEL.
                    serWrite("EL=" & iELnew.ToString & Chr(iMsgTerm))
                    msDelay(150)
                    fraENCft.ForeColor = VerifyWrite("EL=", blnAskifWrite2Device)
                    If fraENCft.ForeColor = Color.Black Then
                        iEL = iELnew
                    End If
                End If

                'Write Part Number
                If fraPNft.ForeColor = Color.Blue Then
                    serWrite("FT=3" & Chr(iMsgTerm))
                    msDelay(150)
                    Garbage = serRead() 'Clear serial buffer
                    msDelay(50)
                    ' Doubled quotes in a VB string give one quote character, so strPNnew AB12
                    ' goes out as PN="AB12"; SN below is wrapped the same way.
                    serWrite("PN=""" & strPNnew & """" & Chr(iMsgTerm))
                    msDelay(150)
                    fraPNft.ForeColor = VerifyWrite("PN=", blnAskifWrite2Device)
                    If fraPNft.ForeColor = Color.Black Then
                        strPN = strPNnew
                    End If
                End If
                'Write Serial Number
                If fraSNft.ForeColor = Color.Blue Then
                    serWrite("FT=4" & Chr(iMsgTerm))
                    msDelay(150)
                    Garbage = serRead() 'Clear serial buffer
                    msDelay(50)
                    serWrite("SN=""" & strSNnew & """" & Chr(iMsgTerm))
                    msDelay(150)
                    fraSNft.ForeColor = VerifyWrite("SN=", blnAskifWrite2Device)
                    If fraSNft.ForeColor = Color.Black Then
                        strSN = strSNnew
                    End If
                End If
                'Write Password
                If fraPWMft.ForeColor = Color.Blue Then
                    serWrite("FT=2" & Chr(iMsgTerm))
                    msDelay(150)
                    Garbage = serRead() 'Clear serial buffer
                    msDelay(50)
                    serWrite("PW=" & strPWnew & Chr(iMsgTerm))
                    msDelay(150)
                    fraPWMft.ForeColor = VerifyWrite("PW=", blnAskifWrite2Device)
                    If fraPWMft.ForeColor = Color.Black Then
                        strPW = strPWnew
                    End If
                End If
                ' FT=0 ends the factory block whether or not any of its fields were Blue. The
                ' drain after it keeps its reply away from the final error read.
                serWrite("FT=0" & Chr(iMsgTerm))
                msDelay(150)
                Garbage = serRead() 'Clear serial buffer
                msDelay(50)
            End If

            ' The closing error query uses iMsgTerm as it stands now, which the PY block may have
            ' changed.
            serWrite("PR ER" & Chr(iMsgTerm))
            msDelay(150)
            txtER.Text = StripPrompt(serRead(), "PR ER", False)
            If Val(txtER.Text) <> 0 Then
                fraError.Visible = True
                mnuFaultFrame.Checked = True
            End If

        Catch write_error As Exception
            ' The full exception text goes to a message box; red tells the code after End Try that
            ' the run failed.
            MsgBox(write_error.ToString)
            ssbProgBar.ForeColor = Color.Red
        End Try
        ' This runs after the Try block, so it is reached even when a write threw partway through
        ' the list; the bar then stays red.
        ssbProgBar.Value = 100
        ' Green only when no exception turned the bar red.
        If ssbProgBar.ForeColor <> Color.Red Then ssbProgBar.ForeColor = Color.Green
        ' Without blnRecallOnSet, the method sets blnHideProgBar and starts tUsageTimer with a
        ' 3000 ms interval; with blnRecallOnSet, neither is touched here.
        If blnRecallOnSet = False Then
            blnHideProgBar = True
            tUsageTimer.Interval = 3000
            tUsageTimer.Enabled = True
        End If
        ' The next call starts from Blue, and the blnRecallOnSet check near the top sets the color
        ' again before any BD or DN comparison.
        clrVerifyCOL = Color.Blue
    End Sub


End Class
