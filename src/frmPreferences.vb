''' <summary>
''' Preferences kept in My.Settings that no other control sets: communication and Live mode.
''' OK applies them and reopens an open port so a new baud rate takes effect; Cancel changes
''' nothing.
''' </summary>
Public Class frmPreferences

    ''' <summary>
    ''' The combo's item positions match this array's order, and both Load and OK index into it, so
    ''' the two must stay in the same order.
    ''' </summary>
    Private ReadOnly stpChoices() As IO.Ports.StopBits = {IO.Ports.StopBits.One, IO.Ports.StopBits.OnePointFive, IO.Ports.StopBits.Two}

    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cboBaud.Items.Clear()
        For iCNTR As Integer = 1 To 5
            cboBaud.Items.Add(strBDarray(iCNTR))
        Next
        ' If the stored rate is not one of the five listed, no item is selected; OK then leaves
        ' lBaud as it was.
        cboBaud.SelectedItem = Format(lBaud)
        cboStopBits.Items.Clear()
        For Each stp As IO.Ports.StopBits In stpChoices
            cboStopBits.Items.Add(stp.ToString)
        Next
        ' A stop-bits value outside these three gives index -1, so nothing is selected and OK
        ' keeps the old value.
        cboStopBits.SelectedIndex = Array.IndexOf(stpChoices, stpStopBits)
        chkShowAppChangeWarning.Checked = blnShowAppChangeWarning
        ' Clamped because a NumericUpDown rejects a Value outside Minimum..Maximum.
        nupdnHistoryTime.Value = Math.Min(Math.Max(lngHistoryTime, nupdnHistoryTime.Minimum), nupdnHistoryTime.Maximum)
        chkAutoScaleLive.Checked = blnAutoScaleLive
        cmdBackColor.BackColor = clrPlotBackColor
        cmdPlotColor.BackColor = clrPlotPlotColor
    End Sub

    Private Sub cmdColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBackColor.Click, cmdPlotColor.Click
        ' Each colour button keeps its pick in its own BackColor, and OK reads it back from there.
        ColorDialog1.Color = sender.BackColor
        If ColorDialog1.ShowDialog(Me) = DialogResult.OK Then sender.BackColor = ColorDialog1.Color
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If cboBaud.SelectedIndex >= 0 Then lBaud = CLng(cboBaud.SelectedItem)
        If cboStopBits.SelectedIndex >= 0 Then stpStopBits = stpChoices(cboStopBits.SelectedIndex)
        blnShowAppChangeWarning = chkShowAppChangeWarning.Checked
        lngHistoryTime = nupdnHistoryTime.Value
        blnAutoScaleLive = chkAutoScaleLive.Checked
        clrPlotBackColor = cmdBackColor.BackColor
        clrPlotPlotColor = cmdPlotColor.BackColor
        If frmMain.SerialPort1.IsOpen Then frmMain.SetCommSettings()
        Close()
    End Sub

    ''' <summary>
    ''' Picked colours exist only on the buttons, so closing here writes nothing back.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub
End Class
