''' <summary>
''' What the tests share: the program's own frmMain default instance, shown once, talking to the
''' drive stand-in (stubs/drive.sh), and a hand that answers the modal boxes the program opens.
''' </summary>
Public Module Ui

    Public ReadOnly Repo As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ' DRIVE_PORT lets two checkouts test side by side; never /dev/ttyS0, this machine's console.
    Public ReadOnly DrivePort As String = If(Environment.GetEnvironmentVariable("DRIVE_PORT"), "/dev/ttyACM0")

    ' The program loads its icons and downloads the HEX files from beside itself
    ' (Application.StartupPath). Under the test host that is the host's folder, so the placeholder
    ' files the build puts beside prgAccuStep.exe are copied there too, before the form loads.
    Public ReadOnly Property Main As prgAccuStep.frmMain
        Get
            Dim frm = prgAccuStep.My.MyProject.Forms.frmMain
            If Not frm.Visible Then
                For Each strFile In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(f) f.EndsWith(".hex") Or f.EndsWith(".ICO"))
                    Dim strTo = IO.Path.Combine(Application.StartupPath, IO.Path.GetFileName(strFile))
                    If Not IO.File.Exists(strTo) OrElse Not IO.File.ReadAllBytes(strTo).SequenceEqual(IO.File.ReadAllBytes(strFile)) Then IO.File.Copy(strFile, strTo, True)
                Next
                frm.Show()
                Application.DoEvents()
            End If
            Return frm
        End Get
    End Property

    ''' <summary>Starts the stand-in holding app, and leaves its port alone in the list, closed.</summary>
    Public Sub StartDrive(ByVal strApp As String, Optional ByVal strVersion As String = "1.0.05")
        If Main.SerialPort1.IsOpen Then Main.SerialPort1.Close()
        Run("bash", IO.Path.Combine(Repo, "stubs", "drive.sh") & " start " & strApp & " " & strVersion & " " & DrivePort)
        Main.cboPort.Items.Clear()
        Main.cboPort.Items.Add(DrivePort)
        Main.cboPort.SelectedIndex = 0
    End Sub

    ''' <summary>Starts the stand-in and connects to it as a click on "Disconnected" does.</summary>
    Public Sub Connect(ByVal strApp As String, Optional ByVal strVersion As String = "1.0.05")
        StartDrive(strApp, strVersion)
        prgAccuStep.modAccuStep.lBaud = 9600
        Main.SetCommSettings()
        Assert.True(Main.SerialPort1.IsOpen)
    End Sub

    Public Sub StopDrive()
        If Main.SerialPort1.IsOpen Then Main.SerialPort1.Close()
        Run("bash", IO.Path.Combine(Repo, "stubs", "drive.sh") & " stop " & DrivePort)
    End Sub

    ''' <summary>Sends commands straight down the program's open port and reads away the answers.</summary>
    Public Sub SendToDrive(ByVal ParamArray strCommands() As String)
        For Each strCommand In strCommands
            Main.serWrite(strCommand & vbCr)
        Next
        Wait(300)
        Main.serRead()
    End Sub

    ''' <summary>Every command the stand-in received, one a line.</summary>
    Public Function DriveLog() As String
        Return IO.File.ReadAllText("/tmp/drive-" & IO.Path.GetFileName(DrivePort) & ".log")
    End Function

    ''' <summary>The commands the stand-in received since its log held iFrom characters.</summary>
    Public Function LogSince(ByVal iFrom As Integer) As String
        Return DriveLog().Substring(iFrom)
    End Function

    ''' <summary>The value the stand-in holds for a parameter.</summary>
    Public Function DriveValue(ByVal strName As String) As String
        For Each strLine In IO.File.ReadAllLines("/tmp/drive-" & IO.Path.GetFileName(DrivePort) & ".state")
            If strLine.StartsWith(strName & "=") Then Return strLine.Substring(strName.Length + 1)
        Next
        Return Nothing
    End Function

    Private Sub Run(ByVal strFile As String, ByVal strArgs As String)
        Using p = Process.Start(New ProcessStartInfo(strFile, strArgs) With {.UseShellExecute = False})
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' Runs act; each modal box that opens meanwhile is handed to the next of hands (the text of
    ''' the button to press, or an Action(Of Form)); a box beyond them is closed with its last
    ''' button. Returns each box's title and text, one box a line.
    ''' </summary>
    Public Function Answering(ByVal act As Action, ByVal ParamArray hands() As Object) As String
        Dim strSeen As New Text.StringBuilder
        Dim iNext As Integer = 0
        Dim tHand As New Timer With {.Interval = 200}
        AddHandler tHand.Tick,
            Sub()
                For Each frm As Form In Application.OpenForms
                    If frm.Modal AndAlso frm.Visible Then
                        strSeen.AppendLine(frm.Text & ": " & TextOf(frm))
                        Dim hand As Object = If(iNext < hands.Length, hands(iNext), Nothing)
                        iNext += 1
                        If TypeOf hand Is Action(Of Form) Then
                            CType(hand, Action(Of Form))(frm)
                        Else
                            Press(frm, hand)
                        End If
                        Exit For
                    End If
                Next
            End Sub
        tHand.Start()
        Try
            act()
        Finally
            tHand.Stop()
            tHand.Dispose()
        End Try
        Return strSeen.ToString
    End Function

    ''' <summary>
    ''' Types strPath into a Mono file dialog's file name box and presses strButton. The dialog shows
    ''' the folder it remembers in ~/.mono/mwf_config, or the Desktop when that folder is gone, and an
    ''' Open dialog refuses any file while the folder it shows is missing: the Desktop is made first.
    ''' </summary>
    Public Sub TypeFileName(ByVal frm As Form, ByVal strPath As String, ByVal strButton As String)
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        frm.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strPath
        Press(frm, strButton)
    End Sub

    ''' <summary>Presses the button with that text, or the last button shown when none has it.</summary>
    Public Sub Press(ByVal frm As Form, ByVal strText As String)
        Dim cmdLast As Button = Nothing
        Dim cmd = FindButton(frm, strText, cmdLast)
        If cmd Is Nothing Then cmd = cmdLast
        cmd.PerformClick()
    End Sub

    Private Function FindButton(ByVal ctl As Control, ByVal strText As String, ByRef cmdLast As Button) As Button
        For Each c As Control In ctl.Controls
            If TypeOf c Is Button AndAlso c.Visible Then
                cmdLast = c
                If c.Text.Replace("&", "") = strText Then Return c
            End If
            Dim found = FindButton(c, strText, cmdLast)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ' A label's text, or the message of Mono's own message box, which draws it itself.
    Private Function TextOf(ByVal frm As Form) As String
        Dim fld = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If fld IsNot Nothing Then Return fld.GetValue(frm)
        Dim strText As String = ""
        For Each c As Control In frm.Controls
            If TypeOf c Is Label Then strText &= c.Text & " "
        Next
        Return strText
    End Function

    ''' <summary>Brings the tab pages holding ctl to the front and tells whether it shows.</summary>
    Public Function Shown(ByVal ctl As Control) As Boolean
        Dim c As Control = ctl
        Do While c.Parent IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        Loop
        Application.DoEvents()
        Return ctl.Visible
    End Function

    ''' <summary>Clicks a button as a user does, on its own tab page.</summary>
    Public Sub ClickOn(ByVal cmd As Button)
        Assert.True(Shown(cmd) And cmd.Enabled, cmd.Name & " can't be clicked")
        cmd.PerformClick()
    End Sub

    ''' <summary>Lets the program's timers run for ms milliseconds.</summary>
    Public Sub Wait(ByVal ms As Integer)
        Dim dtEnd = Now.AddMilliseconds(ms)
        Do While Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub
End Module
