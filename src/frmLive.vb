''' <summary>
''' Live strip chart of the drive's position lead/lag (PR LL), polled while the form is shown.
''' It keeps the last lngHistoryTime seconds; the vertical scale follows the data while
''' blnAutoScaleLive is True and holds its last range while False.
''' </summary>
Public Class frmLive

    Private lstTimes As New List(Of Date)
    Private lstValues As New List(Of Double)
    Private dblMin As Double = -1
    Private dblMax As Double = 1

    Private Sub frmLive_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        chkAutoScale.Checked = blnAutoScaleLive
        tPoll.Enabled = True
    End Sub

    Private Sub frmLive_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        tPoll.Enabled = False
    End Sub

    Private Sub chkAutoScale_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoScale.CheckedChanged
        blnAutoScaleLive = chkAutoScale.Checked
    End Sub

    Private Sub tPoll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPoll.Tick
        ' Stopped while the drive answers, so a slow reply is not asked for twice.
        tPoll.Enabled = False
        frmMain.serWrite("PR LL" & Chr(iMsgTerm))
        msDelay(150)
        Dim strLL As String = frmMain.StripPrompt(frmMain.serRead(), "PR LL", False)
        If IsNumeric(strLL) Then
            lstTimes.Add(Now)
            lstValues.Add(Val(strLL))
            lblLL.Text = "LL = " & strLL
        End If
        Do While lstTimes.Count > 0 AndAlso (Now - lstTimes(0)).TotalSeconds > lngHistoryTime
            lstTimes.RemoveAt(0)
            lstValues.RemoveAt(0)
        Loop
        If blnAutoScaleLive And lstValues.Count > 0 Then
            dblMin = lstValues.Min - 1
            dblMax = lstValues.Max + 1
        End If
        picChart.Invalidate()
        tPoll.Enabled = Visible
    End Sub

    Private Sub picChart_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picChart.Paint
        e.Graphics.Clear(clrPlotBackColor)
        If lstValues.Count < 2 Or lngHistoryTime <= 0 Then Exit Sub
        Dim ptLine(lstValues.Count - 1) As PointF
        For iCNTR As Integer = 0 To lstValues.Count - 1
            ptLine(iCNTR) = New PointF(picChart.Width * (1 - (Now - lstTimes(iCNTR)).TotalSeconds / lngHistoryTime), _
                picChart.Height * (dblMax - lstValues(iCNTR)) / (dblMax - dblMin))
        Next
        Using penPlot As New Pen(clrPlotPlotColor)
            e.Graphics.DrawLines(penPlot, ptLine)
        End Using
    End Sub
End Class
