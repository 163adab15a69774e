' About dialog that fills its labels from the assembly's product info when it loads, and responds
' to clicks by opening the web link, starting a mail message or launching the System Information
' tool.
Option Explicit On
Imports System.Diagnostics

Public Class frmAbout
    Dim strAsyVer As String

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strTmp = My.Application.Info.ProductName

        ' Links(0) must already exist. It is replaced by one link spanning the whole text, whose
        ' LinkData holds the target that llblURL_LinkClicked opens.
        llblURL.Links.Remove(llblURL.Links(0))
        llblURL.Links.Add(0, llblURL.Text.Length, "http://www.devices.example/")
        
        lblName.Text = strTmp
        lblName2.Text = strTmp
        lblName3.Text = strTmp
        lblName4.Text = strTmp
        lblDesc.Text = My.Application.Info.Description
        lblVersion.Text = "Assembly Version: " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
        ' Joins the five application names with CRLF so each shows on its own line.
        lblAppVers.Text = strASTappname & vbCrLf & strASOappname & vbCrLf & strASMappname & vbCrLf & strCFGappname & vbCrLf & strASVappname
        lblCurDir.Text = "Location: " & strInstDir
        ToolTip1.SetToolTip(lblCurDir, lblCurDir.Text)
    End Sub

    Private Sub cmdInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInfo.Click
        ' Shell throws if the executable cannot be found. The catch turns that into a message box
        ' instead of an unhandled error.
        Try
            Shell("C:\Program Files\Common Files\Microsoft Shared\MSInfo\Msinfo32.exe", vbMinimizedFocus)
        Catch
            MsgBox("System Information not available or not found on this operating system.", MsgBoxStyle.Critical, "System Info Open Error")
            Exit Sub
        End Try
    End Sub

    Private Sub llblURL_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblURL.LinkClicked

        Process.Start(New ProcessStartInfo(e.Link.LinkData.ToString))
    End Sub

    Private Sub llblEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblEmail.LinkClicked

        ' Only the clicked link's span of the label text becomes the mail address.
        Process.Start("mailto:" & llblEmail.Text.Substring(e.Link.Start, e.Link.Length))
    End Sub

    Private Sub llblSupEmail_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblSupEmail.LinkClicked
        Process.Start("mailto:" & llblSupEmail.Text.Substring(e.Link.Start, e.Link.Length))
    End Sub

End Class
