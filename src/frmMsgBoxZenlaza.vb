''' <summary>
''' Message box with a picture and an optional "Don't show this again" box. After MsgBoxMG
''' returns, Tag holds the MsgBoxResult of the button pressed times 16, plus 1 when the box was
''' ticked.
''' </summary>
Public Class frmMsgBoxZenlaza

    Private iResult As MsgBoxResult

    Public Sub MsgBoxMG(ByVal strPrompt As String, ByVal iStyle As MsgBoxStyle, ByVal strTitle As String, ByVal strImage As String, ByVal blnDontAsk As Boolean, ByVal iSound As Integer)
        Text = strTitle
        lblPrompt.Text = strPrompt
        chkDontShow.Checked = False
        chkDontShow.Visible = blnDontAsk
        picIcon.Image = Nothing
        If IO.File.Exists(IO.Path.Combine(Application.StartupPath, strImage)) Then
            picIcon.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, strImage))
        End If

        Dim blnTwoButtons As Boolean = True
        If (iStyle And MsgBoxStyle.Information) = MsgBoxStyle.Information Then
            SetButton(cmdButton1, "Info", MsgBoxResult.Ok)
            SetButton(cmdButton2, "Cancel", MsgBoxResult.Cancel)
        ElseIf (iStyle And 7) = MsgBoxStyle.YesNo Then
            SetButton(cmdButton1, "Yes", MsgBoxResult.Yes)
            SetButton(cmdButton2, "No", MsgBoxResult.No)
        Else
            SetButton(cmdButton1, "OK", MsgBoxResult.Ok)
            blnTwoButtons = False
        End If
        cmdButton2.Visible = blnTwoButtons
        ' Closing the box from its title bar answers with the last button shown.
        iResult = If(blnTwoButtons, cmdButton2.Tag, cmdButton1.Tag)

        If iSound = 1 Then Media.SystemSounds.Exclamation.Play()
        ShowDialog()
        Tag = iResult * 16 + If(chkDontShow.Checked, 1, 0)
    End Sub

    Private Sub SetButton(ByVal cmdButton As Button, ByVal strText As String, ByVal iAnswer As MsgBoxResult)
        cmdButton.Text = strText
        cmdButton.Tag = iAnswer
    End Sub

    Private Sub cmdButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdButton1.Click, cmdButton2.Click
        iResult = sender.Tag
        Close()
    End Sub
End Class
