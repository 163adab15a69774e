' Handles the serial link to a drive and the setup screens that depend on it. serWrite sends each
' command and serRead collects the reply. Depending on the shared flags blnParty and blnCKenb, a
' command may carry the device name strDN as a prefix and a checksum added through wCK_Byte.
' StripPrompt then cleans the reply by blanking control characters, the echoed command and any
' checksum byte. serWrite stores the checksum value it sent in strCkSumVal and StripPrompt appends
' it to the prompt it searches for, so each StripPrompt call must follow the serWrite for the same
' command. SetComDefaults and SetApplication fill the shared port fields, SetCommSettings applies
' them by reopening SerialPort1, and SetVARdefaults resets the drive parameters and their
' controls.
Imports System.IO.IsolatedStorage
Imports System.IO
Imports System.IO.Ports
Imports System.Text

Imports prgAccuStep.modAccuStep

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''**************************************************************************************************************
    Public Sub RefreshForm(ByVal e As System.EventArgs)
        ToolTip1.SetToolTip(cmdSet, "Click to set and save changes made. " & "(Blue forecolor)")
    End Sub

    ' Returns the reply without line feeds, "?", carriage returns, ">" or checksums.
    ' the method accepts receive messages that contain a multiple prompt string with multiple message embedded and parses the message by iterating through the message and stripping out the prompt and leaving only the message.
    Function StripPrompt(ByRef Msg As String, Optional ByRef strPrStam As String = "PR VR", Optional ByRef blnEM3notKnown As Boolean = False) As String
        Dim sl As String = ""
        Dim strOut As String
        ' Msg is passed ByRef and blanked in place, so strLastReply keeps the raw reply as it
        ' arrived.
        strLastReply = ""

        Try
            strLastReply = Msg
            ' strip line feeds
            Dim Index As Int16 = 0
            ' Each character is overwritten with a space rather than removed, so the string keeps
            ' its length and later positions stay valid; InStr searches from the start again until
            ' no match is left. If a match lies past position 32767, the Int16 assignment
            ' overflows and the Catch returns "".
            Do
                Index = InStr(Msg, vbLf)
                If Index > 0 Then
                    Mid$(Msg, Index) = " "
                End If
            Loop Until Index = 0
            Index = 0

            ' strip "?" if any
            Do
                ' Every "?" is blanked, including one inside the payload.
                Index = InStr(Msg, "?")
                If Index > 0 Then
                    Mid$(Msg, Index) = " "
                End If
            Loop Until Index = 0
            Index = 0

            ' strip carriage returns "/r"
            Do
                Index = InStr(Msg, vbCr)
                If Index > 0 Then
                    Mid$(Msg, Index) = " "
                End If
            Loop Until Index = 0
            Index = 0

            ' strip ">" 
            Do
                Index = InStr(Msg, ">")
                If Index > 0 Then
                    Mid$(Msg, Index) = " "
                End If
            Loop Until Index = 0


            ' strip checksum
            If blnCKenb = True Then
                ' blnACK becomes True if any ACK is found. The NAK loop runs afterwards, so a NAK
                ' anywhere in the reply leaves blnACK False.
                blnACK = False
                Index = 0
                Do
                    Index = InStr(Msg, Chr(6)) ' strip ACK if any
                    If Index > 0 Then blnACK = True
                    If Index > 0 Then Mid$(Msg, Index) = " "
                Loop Until Index = 0
                Index = 0

                Do
                    Index = InStr(Msg, Chr(21)) ' strip NAK if any
                    If Index > 0 Then blnACK = False
                    If Index > 0 Then lblMsgs.Text = "NAK Detected"
                    If Index > 0 Then Mid$(Msg, Index) = " "
                Loop Until Index = 0


                ' strCkSumVal holds the decimal checksum from the last serWrite, so the echoed
                ' command can be matched together with its checksum byte. If serWrite has not set
                ' a value, CInt("") throws and the function returns "".
                strPrStam = strPrStam & Chr(CInt(strCkSumVal))
            End If

            ' look for and strip inserted prompt string 
            Index = 0
            Dim iPrmpt As Integer
            If blnParty Then
                ' And binds tighter than Or, so this reads (strDN = "*" And iEM = 3) Or
                ' blnEM3notKnown. The prompt is searched for alone and Index backs up one place to
                ' cover the unknown name character before it. For example, Msg "APR VR 5" with "PR
                ' VR" gives InStr 2 and Index 1, so six spaces blank "APR VR". A match at position
                ' 1, or no match, leaves Index 0 and nothing is blanked.
                If strDN = "*" And iEM = 3 Or blnEM3notKnown = True Then
                    Index = InStr(Msg, strPrStam) - 1
                    If Index < 0 Then Index = 0
                Else
                    ' Only the first character of strDN is used as the prefix; an empty strDN
                    ' makes Asc throw, and the Catch returns "".
                    Index = InStr(Msg, Chr(Asc(strDN)) & strPrStam)
                End If

                ' The blank run is one character longer than the prompt so that it also covers the
                ' device-name character.
                For iPrmpt = 1 To Len(strPrStam) + 1
                    sl = sl + " "
                Next iPrmpt
            Else
                Index = InStr(Msg, strPrStam)
                For iPrmpt = 1 To Len(strPrStam)
                    sl = sl + " "
                Next iPrmpt
            End If

            If Index > 0 Then
                ' Only the first occurrence of the prompt is blanked.
                Mid$(Msg, Index) = sl
            End If

            Dim strTest As String
            strTest = Trim(Msg)
            If blnCKenb = True Then
                ' With checksums on, the last character left after trimming is taken as the
                ' reply's checksum and dropped. An empty result gives a negative length, which
                ' throws, so the function returns "".
                strTest = Strings.Left(strTest, Len(strTest) - 1)
            End If
            strOut = strTest
        Catch
            strOut = ""
        End Try


        Return strOut
    End Function
    '*****************************************************************************
    ' Function SerRead 
    ' Function accepts the reading from the serial port.
    Function serRead() As String
        ' In checksum mode the reply comes from wCK_Byte.ReadBytes. Otherwise ReadExisting returns
        ' only what is already buffered, which is why callers wait with msDelay before reading.
        ' Any exception, such as a closed port, yields "".
        Dim ckBytes As New wCK_Byte
        Dim rtrnValue As String = ""
        Try
            If blnCKenb = True Then
                rtrnValue = ckBytes.ReadBytes()
            Else
                rtrnValue = SerialPort1.ReadExisting()
            End If

        Catch ex As Exception
        End Try

        Return rtrnValue
    End Function
    '*****************************************************************************
    ' Sub SerWrite 
    ' Function accepts the writing from the serial port.
    Sub serWrite(ByVal strWmsg As String)
        Dim strCKsub As String = ""
        Dim ckBytes As New wCK_Byte
        ' Cleared on every call, so after a plain write StripPrompt has no checksum to append.
        strCkSumVal = ""

        Try
            If blnCKenb = True Then
                Dim iByte As Integer
                ' The last character of the message is treated as the terminator (iByte) and is
                ' kept out of the checksummed body. An empty message makes Asc throw, and nothing
                ' is sent.
                iByte = Asc(Strings.Right(strWmsg, 1))
                strCKsub = Strings.Left(strWmsg, Len(strWmsg) - 1)

                ' The device name is part of the checksummed body, so the drive sees the same
                ' bytes that were summed.
                If blnParty Then strCKsub = strDN & strCKsub
                strCkSumVal = CaclCHK_SUM(strCKsub, 128).ToString

                ckBytes.SetBytes(strCKsub, CInt(strCkSumVal), iByte)

                ' Sends the body plus two bytes beyond it from the bVal buffer built by SetBytes,
                ' then waits 200 ms before returning.
                SerialPort1.Write(ckBytes.bVal, 0, Len(strCKsub) + 2)
                msDelay(200)
            Else
                ' Plain mode sends the text as is, with only the optional device-name prefix.
                If blnParty Then strWmsg = strDN & strWmsg
                SerialPort1.Write(strWmsg)
            End If
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Sub SetApplication(Optional ByVal blnIsUser As Boolean = False)
        Dim blnValidASIC As Boolean
        Dim blnFirmREV As Boolean
        Dim blnIsCompatible As Boolean
        Dim e As System.EventArgs
        Dim strModeName As String = ""
        Dim strHex As String = ""
        Dim strTemp As String = ""

        Dim fNum As Integer
        Dim record As IntelHEXrec

        e = AcceptButton

        Dim astyp() As String = {"", ""}

        ' For the built-in applications the selected radio button only picks the label and the
        ' file name; no version checks run.
        If blnIsUser = False Then
            Select Case True
                Case radASMapp.Checked
                    strModeName = "'Velocity Mode'"
                    strAppName = strASMappname
                Case radASTapp.Checked
                    strModeName = "'Torque Mode'"
                    strAppName = strASTappname
                Case radASOapp.Checked
                    strModeName = "'Oscillator Mode'"
                    strAppName = strASOappname
                Case radCFGapp.Checked
                    strModeName = "'Configuration Mode'"
                    strAppName = strCFGappname
                Case radASVapp.Checked
                    strModeName = "'Velocity Mode'"
                    strAppName = strASVappname
                Case Else
                    MsgBox("Nothing selected.", MsgBoxStyle.Critical, "Error")
                    Exit Sub
            End Select
        Else
            strModeName = "'User Selected Application'"
            strAppName = strUSERappname

            fNum = FreeFile()
            ' Reads the file one Intel HEX record at a time until the record at address &H36F8,
            ' whose first two data items become astyp(0) and astyp(1). FileClose with no arguments
            ' closes every file opened by FileOpen.
            FileOpen(fNum, strUSERappname, OpenMode.Input, OpenAccess.Read)


            ' Read Firmware version
            Do Until EOF(fNum)
                record = New IntelHEXrec(LineInput(fNum))
                If CDbl("&H" & Hex(record.Address)) = &H36F8 Then
                    astyp(0) = record.Item(0)
                    astyp(1) = record.Item(1)
                    blnFirmREV = True
                    Exit Do
                End If
            Loop

            FileClose()

            If Not (blnFirmREV) Then
                MsgBox("Application version can’t be found from file selected.", _
                MsgBoxStyle.Critical, "File version read error")
                Exit Sub
            End If

            If strSN = "unknown" Then
                MsgBox("ASIC version can't be determined. " & _
                       "Click 'Recall' and try again.", _
                       MsgBoxStyle.Exclamation, "ASIC Version Unknown")
                Exit Sub
            End If

            ' check for blank ser no or special case where no scaling was 
            ' loaded for pre app 1.0.02 asic ROMs
            Try
                ' Everything except the last six characters of strSN must be at most 105, and the
                ' two characters that start six from the end must be at most 9. For example,
                ' "104071234" gives 104 and 07, so the ASIC is valid. A value shorter than seven
                ' characters makes Mid throw and lands in the Catch.
                If Val(Mid(strSN, 1, Len(strSN) - 6)) <= 105 And Val(Mid(strSN, Len(strSN) - 5, 2)) <= 9 Then
                    blnValidASIC = True
                End If
            Catch ex As Exception
                MsgBox("ASIC version can't be determined. " & _
                       "Click 'Recall' and try again.", _
                       MsgBoxStyle.Exclamation, "ASIC Version Unknown")
                Exit Sub
            End Try

            ' Test for appropriate firmware version

            strHex = Strings.Right(strUSERappname, 14) ' use only filename not path

            ' Add new application firmware & ASIC version to incompatibility list here
            '--------------------------------------------------------------------------

            Select Case Strings.Left(strHex, 3)
                Case "ASM"
                    ' astyp(0) is compared as text and astyp(1) numerically, and a valid ASIC
                    ' accepts any version. For example, {"90","46"} passes this ASM test because
                    ' 46 >= 45.
                    If (astyp(0) = "10" And Val(astyp(1)) >= 2) Or (astyp(0) = "90" And Val(astyp(1)) >= 45) Or blnValidASIC Then blnIsCompatible = True
                Case "ASO"
                    If (astyp(0) = "10" And Val(astyp(1)) >= 2) Or (astyp(0) = "90" And Val(astyp(1)) >= 19) Or blnValidASIC Then blnIsCompatible = True
                Case "AST"
                    If (astyp(0) = "10" And Val(astyp(1)) >= 2) Or (astyp(0) = "90" And Val(astyp(1)) >= 18) Or blnValidASIC Then blnIsCompatible = True
                Case "ASC"
                    If (astyp(0) = "10" And Val(astyp(1)) >= 2) Or (astyp(0) = "90" And Val(astyp(1)) >= 12) Or blnValidASIC Then blnIsCompatible = True
                Case "ASV"
                    If (astyp(0) = "10" And Val(astyp(1)) >= 0) Or (astyp(0) = "90" And Val(astyp(1)) >= 20) Or blnValidASIC Then blnIsCompatible = True
                Case Else
                    blnIsCompatible = False
            End Select

            If Not (blnIsCompatible) Then
                MsgBox("The version of application firmware selected can't be loaded with this version ASIC," & vbCrLf _
                       & "Please select application version 1.0.02 or newer.", _
                       MsgBoxStyle.Information, _
                       "Firmware version non-compatible     " & astyp(0) & astyp(1))
                Exit Sub
            End If
        End If


        ' Since intPress is set to 6 on the line above, the download block always runs.
        intPress = 6
        If intPress = 6 Then
            cmdRecall.Enabled = False
            fraAppSelect.Enabled = False
            lblMsgs.Text = ""

            lblDLstatus.Text = "Status: Downloading " & strModeName & " Application"
            lblDLstatus.Refresh()

            ' Discards pending input so that the next read holds only the reply to the command
            ' below.
            Garbage = serRead() 'clean up incomming buffer

            msDelay(10)
            ' Sent with the current framing settings, so the StripPrompt below uses the
            ' strCkSumVal from this write.
            serWrite("ug 2956102" & Chr(iMsgTerm)) 'clear out application register. 
            msDelay(150)
            Garbage = StripPrompt(serRead(), "ug 2956102")

            ' Drops checksums and the device prefix and switches to 19200 with a CR terminator;
            ' SetCommSettings reopens the port so these settings take effect.
            blnCKenb = False
            blnParty = False
            iMsgTerm = 13
            lBaud = 19200
            SetCommSettings()

            'reset to autoDetect' get dip switch value and check power of ASIC
            serWrite(":IMSInc" & vbCr)
            msDelay(150)
            Garbage = StripPrompt(serRead(), ":IMSInc")
            If Len(Garbage) > 0 Then
                ' Converts the first, second and last reply characters into two-digit hex pairs;
                ' for example, "AB" becomes "4142". Characters between the second and the last are
                ' skipped.
                strTemp = Strings.Right("00" & Hex(Asc(Strings.Left(Garbage, 1))), 2)
            End If
            If Len(Garbage) > 1 Then
                strTemp = strTemp & Strings.Right("00" & Hex(Asc(Mid$(Garbage, 2, 1))), 2)
            End If
            If Len(Garbage) > 2 Then
                strTemp = strTemp & Strings.Right("00" & Hex(Asc(Strings.Right(Garbage, 1))), 2)
            End If
            Garbage = strTemp

            serWrite("::e" & vbCr)
            msDelay(250)
            Garbage = StripPrompt(serRead(), ":e")
            If Len(Garbage) > 0 Then
                strTemp = Strings.Right("00" & Hex(Asc(Strings.Left(Garbage, 1))), 2)
            End If
            If Len(Garbage) > 1 Then
                strTemp = strTemp & Strings.Right("00" & Hex(Asc(Mid$(Garbage, 2, 1))), 2)
            End If
            If Len(Garbage) > 2 Then
                strTemp = strTemp & Strings.Right("00" & Hex(Asc(Strings.Right(Garbage, 1))), 2)
            End If
            Garbage = strTemp

            Dim iStat As Int16
            ' A return value of 0 is treated as success below.
            iStat = DownloadApp(blnIsUser)

            lBaud = 9600
            SetCommSettings()

            ' Written directly to the port, so it bypasses the device-name prefix and the checksum
            ' framing that serWrite would add.
            SerialPort1.Write(Chr(&H3)) ' kill file transfer on drive side here 

            msDelay(1500)
            ' Whatever the drive sent back during the 1.5 s wait is appended to the download
            ' results box.
            frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & serRead() & vbCrLf & "Done!" & vbCrLf

            ' we have to wait for results.
        
            If iStat = 0 Then
                ' On success the controls stay disabled while cmdRecall_Click reads the drive
                ' again; only the failure branch re-enables them.
                lblDLstatus.Text = "Status: Download Complete"
                frmMsgBoxZenlaza.MsgBoxMG("Cycle power on drive to initialize now.", 0, "Power Cycle Needed to Initialize", "Warning.png", False, 1)
                msDelay(1000)
                cmdRecall_Click(0, e)
            Else
                lblDLstatus.Text = "Status: Download Failed"
                intPress = MsgBox("Application Download Failed!", MsgBoxStyle.Critical, "Error")
                cmdRecall.Enabled = True
                fraAppSelect.Enabled = True
            End If
        End If

    End Sub

    '******************************************************************************

    Public Sub SetCommSettings()
        Dim ex As Exception

        Try
            ' The port must be closed before PortName can change. After this Close, IsOpen is
            ' False, so the port name is always taken from cboPort.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                tsslblComStat.Text = "Disconnected"
                tsslblPic.Image = Image2
            End If


            With SerialPort1
                If SerialPort1.IsOpen = True Then
                Else
                    .PortName = cboPort.Text
                End If

                ' All framing values come from shared fields set by SetComDefaults or
                ' SetApplication; the read timeout is fixed at 1000 ms and the buffer at 65530
                ' bytes.
                .BaudRate = lBaud
                .Parity = parParity
                .DataBits = iDataBits
                .StopBits = stpStopBits
                .Encoding = encEncoding
                .ReadTimeout = 1000
                .ReadBufferSize = 2 ^ 16 - 6
            End With

            tsslblBaud.Text = SerialPort1.PortName & ":" & Format(SerialPort1.BaudRate)
            SerialPort1.Open()
            tsslblComStat.Text = "Connected"

            tsslblPic.Image = Image1

        Catch ex
            ' On any error the full exception text is shown and the port stays closed, with the
            ' status labels showing its last state.
            MsgBox(ex.ToString)

            Exit Sub
        End Try

    End Sub

    Public Sub SetVARdefaults(Optional ByVal blnXMLload As Boolean = False)

        Try
            ' Each working variable is reset from its matching *def default. strSN becomes
            ' "unknown", which SetApplication rejects until the drive has been read again.
            intBD = intBDdef
            iCE = iCEdef
            iCK = iCKdef
            iDG = iDGdef
            strDN = strDNdef
            iEM = iEMdef
            iPY = iPYdef
            iQD = iQDdef
            strSN = "unknown"
            iES = iESdef
            iDE = iDEdef
            intHT = intHTdef
            iRC = iRCdef
            iHC = iHCdef
            iMSEL = iMSELdef
            intA = intAdef
            intD = intDdef
            u16MT = u16MTdef
            intVI = intVIdef
            intVM = intVMdef
            intSL = intSLdef
            iFE = iFEdef
            iFM = iFMdef
            iCM = iCMdef
            iCW = iCWdef
            iSD = iSDdef
            iID = iIDdef
            iDD = iDDdef
            intAO = intAOdef
            iCI = iCIdef
            iSP = iSPdef
            iAS = iASdef
            iEL = iELdef
            iCA = iCAdef
            iCC = iCCdef
            u16CT = u16CTdef
            iCB = iCBdef
            intLD = intLDdef
            intLG = intLGdef
            u16LT = u16LTdef
            strMU = strMUdef
            intMF = intMFdef
            iSS = iSSdef
            iCA2 = iCA2def
            iAF = iAFdef
            iAC = iACdef
            iAD = iADdef
            iAA = iAAdef
            iAM = iAMdef
            iFX = iFXdef
            iO1 = iO1def
            iO2 = iO2def
            strPW = strPWdef
            strOPT = strOPTdef

            ' When loading from XML only the variables are reset, and the controls keep their
            ' current values.
            If blnXMLload Then Exit Sub

            ' Setting a NumericUpDown Value outside its range throws, which jumps to the Catch and
            ' leaves every later control unchanged.
            nupdnEM.Value = iEM
            nupdnRC.Value = iRC
            nupdnHC.Value = iHC
            nupdnHT.Value = intHT
            txtEM.ForeColor = Color.Black
            txtRC.ForeColor = Color.Black
            txtHC.ForeColor = Color.Black
            txtHT.ForeColor = Color.Black

            ' Stored codes are shown through lookup tables, so these controls display the
            ' converted value rather than the raw code.
            nupdnMSEL.Value = CInt(MSELlookUPtbl(iMSEL))
            txtMSEL.ForeColor = Color.Black

            ' CLng reads Hex(iDE) as a decimal number, whose low bit matches iDE's low bit when
            ' all the hex digits are 0–9. For example, 17 gives "11", which is odd, so the option
            ' is enabled. A hex letter makes CLng throw and ends the update in the Catch.
            If (CLng(Hex(iDE)) And 1) Then '1.01.1 or later
                radDEenb.Checked = True
            Else
                '1.00 or earlier
                radDEdis.Checked = True
            End If
            fraDE.ForeColor = Color.Black

            nupdnA.Value = intA
            nupdnD.Value = intD
            nupdnMT.Value = CInt(u16MT)
            nupdnVI.Value = intVI
            txtA.ForeColor = Color.Black
            txtD.ForeColor = Color.Black
            txtMT.ForeColor = Color.Black
            txtVI.ForeColor = Color.Black

            nupdnVM.Value = intVM
            nupdnFE.Value = iFE
            nupdnFM.Value = iFM
            nupdnCM.Value = iCM
            txtVM.ForeColor = Color.Black
            txtFE.ForeColor = Color.Black
            txtFM.ForeColor = Color.Black
            txtCM.ForeColor = Color.Black

            nupdnID.Value = iID
            nupdnDD.Value = iDD
            nupdnSD.Value = iSD
            nupdnCW.Value = iCW
            nupdnSS.Value = iSS
            txtSS.ForeColor = Color.Black
            txtID.ForeColor = Color.Black
            txtDD.ForeColor = Color.Black
            txtSD.ForeColor = Color.Black
            txtCW.ForeColor = Color.Black

            ' The analog-output setting is shown through BuildAttnOut rather than a single numeric
            ' control.
            BuildAttnOut(intAO)
            fraAO.ForeColor = Color.Black

            nupdnAS.Value = iAS
            txtAS.ForeColor = Color.Black

            nupdnEL.Value = CInt(EncLookUPtble(iEL))
            txtEL.ForeColor = Color.Black

            nupdnCA.Value = iCA
            nupdnCA2.Value = iCA2
            nupdnCC.Value = iCC
            nupdnCT.Value = CInt(u16CT)
            nupdnCB.Value = iCB
            txtCA.ForeColor = Color.Black
            txtCC.ForeColor = Color.Black
            txtCT.ForeColor = Color.Black
            txtCB.ForeColor = Color.Black

            nupdnLD.Value = intLD
            nupdnLG.Value = intLG
            nupdnMU.Value = CInt(strMU)
            txtLD.ForeColor = Color.Black
            txtLG.ForeColor = Color.Black
            txtMU.ForeColor = Color.Black

            nupdnMF.Value = intMF
            nupdnLT.Value = CInt(u16LT)
            nupdnAF.Value = iAF
            nupdnAC.Value = iAC

            txtMF.ForeColor = Color.Black
            txtLT.ForeColor = Color.Black
            txtAF.ForeColor = Color.Black
            txtAC.ForeColor = Color.Black

            nupdnAD.Value = iAD
            nupdnAA.Value = iAA
            nupdnFX.Value = iFX

            txtAD.ForeColor = Color.Black
            txtAA.ForeColor = Color.Black
            txtFX.ForeColor = Color.Black

            fraAM.ForeColor = Color.Black

            txtBD.ForeColor = Color.Black

            fraPY.ForeColor = Color.Black
            fraQD.ForeColor = Color.Black

            fraContC.ForeColor = Color.Black

            fraCheckSum.ForeColor = Color.Black

            fraDG.ForeColor = Color.Black


            fraES.ForeColor = Color.Black

            txtSP.ForeColor = Color.Black
            nupdnSP.Value = iSP
            txtSL.ForeColor = Color.Black
          
        Catch excptn As Exception
            MsgBox(excptn.ToString)
        End Try
    End Sub

    ' *****************************************************
    Private Sub SetComDefaults()

        ' Only the baud rate and stop bits come from saved settings; parity and data bits are
        ' fixed. Nothing is applied until SetCommSettings reopens the port.
        lBaud = My.Settings.BaudRate
        parParity = IO.Ports.Parity.None
        iDataBits = 8
        stpStopBits = My.Settings.StopBits
        ' Received bytes are decoded as UTF-8. StripPrompt and the hex conversion in
        ' SetApplication work on those decoded characters.
        encEncoding = System.Text.Encoding.UTF8
        lngPortTimeOut = 1000

    End Sub


End Class
