' Handles the main form's startup and shutdown, reads the device's application revision, and
' downloads an application file to the device line by line over the serial port. Helpers split
' comma-separated value strings into form-level integers and map numeric settings to list
' positions. Device exchanges mostly follow one pattern: drain the port with serRead into Garbage,
' write, wait a fixed msDelay, then read and clean the reply with StripPrompt. The load handler
' fills form-level state from My.Settings and the close handler writes the same values back, so a
' setting added to one belongs in the other.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'convert from actual opts values to opts integers
    Private Sub BuildOptionSet(ByVal strOPT As String)
        ' Splits "a,b,c" into three integers. Later fields are found from the digit counts of
        ' values already parsed, not from comma positions, so fields must be plain digits with no
        ' spaces, signs or leading zeros. Example "12,5,300": the first comma at 3 gives 12; the
        ' second comma at 5 gives Mid(s,4,1) = 5; the last field starts at 2+1+1+1+1 = 6 and runs
        ' 8+1-6 = 3 characters, giving 300.
        Dim iLenHolder As Short
        iLenHolder = InStr(1, strOPT, ",")
        ' With no comma InStr returns 0, the Mid length becomes -1 and the call throws; a
        ' non-numeric field makes CInt throw.
        iOPT1 = CInt(Mid(strOPT, 1, iLenHolder - 1))
        iLenHolder = InStr(iLenHolder + 1, strOPT, ",")
        iOPT2 = CInt(Mid(strOPT, Len(iOPT1.ToString) + 1 + 1, iLenHolder - (Len(iOPT1.ToString) + 1 + 1)))
        iOPT3 = CInt(Mid(strOPT, Len(iOPT2.ToString) + 1 + Len(iOPT1.ToString) + 1 + 1, Len(strOPT) + 1 - (Len(iOPT2.ToString) + 1 + Len(iOPT1.ToString) + 1 + 1)))
    End Sub

    'convert from actual PWM values to PWM integers
    Private Sub BuildPWMset(ByVal strPWM)
        ' Same scheme as BuildOptionSet for four fields; only three commas are searched for and
        ' the fourth value runs to the end. Example "1,22,3,4": iPW1 = 1, iPW2 = Mid(s,3,2) = 22,
        ' iPW3 = Mid(s,6,1) = 3, and iPW4 starts at 1+1+2+1+1+2 = 8 for 8+1-8 = 1 character,
        ' giving 4.
        Dim iLenHolder As Short
        iLenHolder = InStr(1, strPWM, ",")
        iPW1 = CInt(Mid(strPWM, 1, iLenHolder - 1))
        iLenHolder = InStr(iLenHolder + 1, strPWM, ",")
        iPW2 = CInt(Mid(strPWM, Len(iPW1.ToString) + 1 + 1, iLenHolder - (Len(iPW1.ToString) + 1 + 1)))
        iLenHolder = InStr(iLenHolder + 1, strPWM, ",")
        iPW3 = CInt(Mid(strPWM, Len(iPW2.ToString) + 1 + Len(iPW1.ToString) + 1 + 1, iLenHolder - (Len(iPW2.ToString) + 1 + Len(iPW1.ToString) + 1 + 1)))
        iPW4 = CInt(Mid(strPWM, Len(iPW3.ToString) + 1 + Len(iPW2.ToString) + 1 + Len(iPW1.ToString) + 2, Len(strPWM) + 1 - (Len(iPW3.ToString) + 1 + Len(iPW2.ToString) + 1 + Len(iPW1.ToString) + 1 + 1)))
    End Sub

    'detect current app revision
    Private Function DetectApp(Optional ByVal blnDisplayError As Boolean = True) As String
        ' Returns "MDI" when the reply begins with "3.0" or "903", otherwise its first three
        ' characters, or "ERR" on any exception; the reply also goes to fraModes.Text and
        ' everything after its fourth character to strCurAppVer.
        Dim strRet As String = ""
        Dim blnPartyReply As Boolean
        blnPartyReply = False

        Try
            'clear out whatever is waiting and wait
            Garbage = serRead()
            'get and display and store the app being run in memory
            'PR VR\r
            msDelay(50)
            ' Captured before the request so StripPrompt sees the mode that was in effect when
            ' "PR VR" was sent.
            blnPartyReply = blnParty
            ' The fixed 150 ms wait that follows is the only time the device gets to answer before
            ' the read.
            serWrite("PR VR" & Chr(iMsgTerm))
            msDelay(150)
            strRet = StripPrompt(serRead(), "PR VR", blnPartyReply)
            fraModes.Text = strRet
            ' A reply shorter than four characters gives Strings.Right a negative length, which
            ' throws and lands in the Catch.
            strCurAppVer = Strings.Right(strRet, Len(strRet) - 4)
            If Strings.Left(strRet, 3) = "3.0" Or Strings.Left(strRet, 3) = "903" Then
                DetectApp = "MDI"
            Else
                DetectApp = Strings.Left(strRet, 3)
            End If
        Catch ex As Exception
            ' Passing False lets a caller probe the device quietly and test only for "ERR".
            If blnDisplayError Then MsgBox(ex.ToString)
            strCurAppVer = "0.0.00"
            DetectApp = "ERR"
        End Try

    End Function

    'download mot vendor approved appilcaitons
    Private Function DownloadApp(Optional ByVal blnIsUser As Boolean = False) As Short
        ' Returns 0 when the last line sent was acknowledged, or 1 after ten rejections or an
        ' exception. blnIsUser chooses whether strAppName is a path of its own or a name inside
        ' the program folder.
        Dim blnTrashed As Boolean

        Dim strRE1 As String
        Dim strRE2 As String
        Dim strRLC As String

        Dim iFileLinesNum As Integer
        Dim strResults As String
        Dim strData As String
        Dim strNewAppFilename As String

        Dim iLinesSent As Integer
        Dim sngPercent As Single
        Dim iRejections As Integer
        strRE1 = ""
        strRE2 = ""
        strRLC = ""
        strData = ""
        iLinesSent = 0
        sngPercent = 0

        If blnDLwinEnb Then frmDownloadApp.Show()
        ssbProgBar.Visible = True
        frmDownloadApp.ssbProgBar.Value = 1
        ssbProgBar.Value = 1
        ssbProgBar.ForeColor = Color.Blue

        Try
            frmDownloadApp.txtResults.ScrollToCaret()
            Garbage = serRead()

            Dim handle As Integer
            handle = FreeFile()

            If blnIsUser = False Then
                'look in the programs current folder
                strNewAppFilename = Application.StartupPath & "\" & strAppName
            Else
                'look in the current users location
                strNewAppFilename = strAppName
            End If

            'count the number of lines in our file
            FileOpen(handle, strNewAppFilename, OpenMode.Input, OpenAccess.Read)

            ' The first pass only counts lines so the progress bars can show a percentage; the
            ' file is then reopened to read from the top.
            Do While Not EOF(handle)
                iFileLinesNum = iFileLinesNum + 1
                strData = LineInput(handle)
            Loop


            strData = ""
            ' FileClose with no arguments closes every file opened through FileOpen, not just this
            ' handle.
            FileClose()

            FileOpen(handle, strNewAppFilename, OpenMode.Input, OpenAccess.Read)

            Do While Not EOF(handle)
                strData = LineInput(handle)
' A retry jumps back here, after LineInput, so the same strData is sent again rather than the next
' line.
SendLine:
                Garbage = serRead()
                msDelay(10)
                strRE1 = ""
                strRE2 = ""
                strRLC = ""
                strResults = ""
                ' Each line ends with a carriage return, not iMsgTerm.
                serWrite(strData & Chr(&HD))
                'wait for something BEFORE sending it next
                msDelay(50)
                'If WE get and ACK then this is back;        :xxxxxx:yyyyyy
                frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & strData & "   Xoff:Ack/Nak:Xon = "
                sngStartElap = Microsoft.VisualBasic.Timer
                ' Polls for up to 3 seconds (Timer counts seconds) until the reply, as hex, is
                ' XOFF ACK XON (13 06 11) or XOFF NAK XON (13 15 11).
                Do Until strRLC = "130611" Or strRLC = "131511" Or Microsoft.VisualBasic.Timer - sngStartElap > 3
                    'into the infinate unknow... we hope we see these above
                    strRLC = StripPrompt(":" & serRead(), strData, False)
                    ' The first, second and last characters become two hex digits each, so 0x13,
                    ' 0x06, 0x11 gives "130611"; with more than three characters the middle ones
                    ' are skipped.
                    strResults = Strings.Right("00" & Hex(Asc(Strings.Left(strRLC, 1))), 2)
                    If Len(strRLC) > 1 Then
                        strResults = strResults & Strings.Right("00" & Hex(Asc(Mid(strRLC, 2, 1))), 2)
                    End If
                    If Len(strRLC) > 2 Then
                        strResults = strResults & Strings.Right("00" & Hex(Asc(Strings.Right(strRLC, 1))), 2)
                    End If
                    strRLC = strResults
                Loop

                ' The two known replies are logged as "13:06:11" or "13:15:11"; anything else,
                ' including a timeout, is logged as TRASHED.
                Select Case strRLC
                    Case "130611"
                        strRE1 = Mid(strRLC, 3, 2)
                        strRE2 = Strings.Right(strRLC, 2)
                        strRLC = Strings.Left(strRLC, 2)
                        frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & strRLC & ":" & strRE1 & ":" & strRE2 & vbCrLf
                        blnTrashed = False

                    Case "131511"
                        strRE1 = Mid(strRLC, 3, 2)
                        strRE2 = Strings.Right(strRLC, 2)
                        strRLC = Strings.Left(strRLC, 2)
                        frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & strRLC & ":" & strRE1 & ":" & strRE2 & vbCrLf
                        blnTrashed = True

                        ' iRejections is never reset, so it counts rejections across the whole file,
                        ' not per line.
                        iRejections = iRejections + 1
                        msDelay(10)
                    Case Else
                        blnTrashed = True
                        iRejections = iRejections + 1
                        frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & strRLC & ": TRASHED " & vbCrLf
                End Select

                ' A rejected line is resent; once ten rejections have built up, the loop is left
                ' through SendError with blnTrashed still True.
                If blnTrashed = True Then
                    ssbProgBar.ForeColor = Color.Red
                    frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & vbCrLf
                    If iRejections >= 10 Then
                        GoTo SendError
                    Else
                        GoTo SendLine
                    End If

                End If


                ssbProgBar.ForeColor = Color.Blue

                iLinesSent = iLinesSent + 1
                ' Example: the 3rd line of 12 gives 25 percent. An empty file never reaches this
                ' division because the loop does not run.
                sngPercent = (iLinesSent / iFileLinesNum) * 100
                If sngPercent > 100 Then
                    sngPercent = 100
                End If
                frmDownloadApp.ssbProgBar.Value = CInt(sngPercent)
                ssbProgBar.Value = CInt(sngPercent)

            Loop
' Normal completion falls through here too, so ETX (0x03) is written straight to SerialPort1 and
' its reply logged whether the loop ended at end of file or on too many rejections.
SendError:
            FileClose()

            SerialPort1.Write(Chr(&H3))
            msDelay(1500)

            frmDownloadApp.txtResults.Text = frmDownloadApp.txtResults.Text & serRead() & vbCrLf


        Catch ex As Exception
            'exit nicly on error
            MsgBox(ex.ToString)
            ' blnTrashed set here forces a return of 1.
            FileClose()
            blnTrashed = True

        End Try

        ' blnTrashed holds only the outcome of the last line sent, or True after an error. A line
        ' that was rejected and then accepted still ends with 0.
        If blnTrashed = True Then
            DownloadApp = 1
            ssbProgBar.ForeColor = Color.Red
        Else
            DownloadApp = 0
            ssbProgBar.ForeColor = Color.Green
        End If
    End Function

    ''' <summary>
    ''' Captures the current directory, fills cboPort, reads the command-line switch, then copies
    ''' saved settings into form-level fields.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            strInstDir = CurDir()

            'hide the factory tab
            tabMain.TabPages.Remove(tpgFactory)

            ' The icons are loaded from the program folder, whatever the current directory is.
            Image1 = Image.FromFile(IO.Path.Combine(Application.StartupPath, "NET10A.ICO"))
            Image2 = Image.FromFile(IO.Path.Combine(Application.StartupPath, "NET10B.ICO"))

            'add ALL the avalable ports to the combo box
            For iCNTR As Integer = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                cboPort.Items.Add(My.Computer.Ports.SerialPortNames(iCNTR))
            Next
            ' A saved index beyond the ports now present makes this throw; the Catch shows the
            ' port message and the rest of the handler still runs.
            cboPort.SelectedIndex = My.Settings.CommPortIndex
            SetComDefaults()

        Catch ex As Exception
            MsgBox("Can't find any available com ports." & vbNewLine & vbNewLine & ex.ToString, 0, "Port Setup Error")
        End Try

        ' Command() returns the whole argument text, so only exactly "-f" or "-D" matches, case
        ' included; -D turns on factory mode as well as debug.
        strCMDline = Command()
        If strCMDline = "-f" Then
            blnFactory = True
            Me.fraModes.Text = "FACTORY"
            Me.txtEL.Enabled = True
            Me.nupdnEL.Enabled = True
        End If
        If strCMDline = "-D" Then
            blnDEBUG = True
            blnFactory = True
            Me.txtEL.Enabled = True
            Me.nupdnEL.Enabled = True
            Me.fraModes.Text = "DEBUG"
        End If

        blnShowAppChangeWarning = My.Settings.ShowAppChangeWarning
        lngHistoryTime = My.Settings.HistroyTime
        blnRecallOnSet = My.Settings.RecallOnSet
        ' The menu item shows the inverse of the stored flag: checked means RecallOnSet is off.
        Me.mnuRCLdisable.Checked = Not blnRecallOnSet
        blnAutoScaleLive = My.Settings.AutoScaleLive
        clrPlotBackColor = My.Settings.LiveGridBackColor
        clrPlotPlotColor = My.Settings.LiveGridPlotColor
        stpStopBits = My.Settings.StopBits

        Me.mnuFactory.Visible = blnFactory
        Me.mnuDEBUG.Visible = blnDEBUG

        SetComDefaults()
        SetVARdefaults(False)

        Me.chkMU.Enabled = False
        blnParty = False
        strDefaultAStooltip = Me.ToolTip1.GetToolTip(Me.txtAS)


    End Sub
    ''' <summary>
    ''' Saves the fields loaded in frmMain_Load plus the current baud rate and port index, stops the
    ''' timers and ends the process.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'save our settings
        With My.Settings
            .BaudRate = lBaud
            .CommPortIndex = cboPort.SelectedIndex
            .ShowAppChangeWarning = blnShowAppChangeWarning
            .HistroyTime = lngHistoryTime
            .RecallOnSet = blnRecallOnSet
            .AutoScaleLive = blnAutoScaleLive
            .LiveGridBackColor = clrPlotBackColor
            .LiveGridPlotColor = clrPlotPlotColor
            .StopBits = stpStopBits
            .Save()
        End With

        frmLive.Close()

        msDelay(500)
        tDelay.Enabled = False
        tUsageTimer.Enabled = False

        iTimed_Out = -1
        ' DoEvents lets queued messages run before End stops the whole application at once.
        Application.DoEvents()

        End

    End Sub
    ''' <summary>
    ''' Maps the listed values to 0 to 8 in ascending order; any other value gives 9. Example: 512
    ''' gives 6.
    ''' </summary>
    Function EncLookUPtble(ByVal iEncL As Integer) As Short
        Select Case iEncL
            Case 100
                EncLookUPtble = 0
            Case 200
                EncLookUPtble = 1
            Case 250
                EncLookUPtble = 2
            Case 256
                EncLookUPtble = 3
            Case 400
                EncLookUPtble = 4
            Case 500
                EncLookUPtble = 5
            Case 512
                EncLookUPtble = 6
            Case 1000
                EncLookUPtble = 7
            Case 1024
                EncLookUPtble = 8
            Case Else
                EncLookUPtble = 9
        End Select
    End Function

    ''' <summary>
    ''' Positions are not in numeric order: 2 to 256 by powers of two give 0 to 7, then 5, 10, 25,
    ''' 50, 125, 250 give 8 to 13, then 1, 180, 100, 127, 200, 108 give 14 to 19; anything else
    ''' gives 20. Example: 125 gives 12, while 128 gives 6.
    ''' </summary>
    Function MSELlookUPtbl(ByVal iMSLval As Short) As Short
        Select Case iMSLval
            Case 2
                MSELlookUPtbl = 0
            Case 4
                MSELlookUPtbl = 1
            Case 8
                MSELlookUPtbl = 2
            Case 16
                MSELlookUPtbl = 3
            Case 32
                MSELlookUPtbl = 4
            Case 64
                MSELlookUPtbl = 5
            Case 128
                MSELlookUPtbl = 6
            Case 256
                MSELlookUPtbl = 7
            Case 5
                MSELlookUPtbl = 8
            Case 10
                MSELlookUPtbl = 9
            Case 25
                MSELlookUPtbl = 10
            Case 50
                MSELlookUPtbl = 11
            Case 125
                MSELlookUPtbl = 12
            Case 250
                MSELlookUPtbl = 13
            Case 1
                MSELlookUPtbl = 14
            Case 180
                MSELlookUPtbl = 15
            Case 100
                MSELlookUPtbl = 16
            Case 127
                MSELlookUPtbl = 17
            Case 200
                MSELlookUPtbl = 18
            Case 108
                MSELlookUPtbl = 19
            Case Else
                MSELlookUPtbl = 20
        End Select
    End Function

End Class
