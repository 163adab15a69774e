' Maps integer status words to and from groups of form checkboxes, using each checkbox's Tag as
' its bit mask. BuildAccuStatus and the BuildAttnOut Sub decode an integer into Checked states.
' The BuildAttnOut Function encodes the AO boxes back into an integer, so decoding then encoding
' gives the same bits when the Tags are distinct single bits.
Imports NationalInstruments.UI.WindowsForms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Status Information Update Subs "

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog(Me)
    End Sub

    Public Sub BuildAccuStatus(ByVal iAstat As Integer)
        ' Each And result converts to Boolean, so any nonzero overlap checks the box: status 5
        ' against a Tag of 4 gives 4 and checks it, while against a Tag of 2 it gives 0 and clears
        ' it.
        chkST1.Checked = iAstat And chkST1.Tag
        chkST2.Checked = iAstat And chkST2.Tag
        chkST4.Checked = iAstat And chkST4.Tag
        chkST8.Checked = iAstat And chkST8.Tag
        chkST16.Checked = iAstat And chkST16.Tag
        chkST32.Checked = iAstat And chkST32.Tag
        chkST64.Checked = iAstat And chkST64.Tag
        chkST128.Checked = iAstat And chkST128.Tag
    End Sub

    Public Sub BuildAttnOut(ByVal intAOstat As Integer)
        ' sets the status boolean given an integer
        chkAO1.Checked = intAOstat And chkAO1.Tag
        chkAO2.Checked = intAOstat And chkAO2.Tag
        chkAO4.Checked = intAOstat And chkAO4.Tag
        chkAO8.Checked = intAOstat And chkAO8.Tag
        chkAO16.Checked = intAOstat And chkAO16.Tag
        chkAO32.Checked = intAOstat And chkAO32.Tag
        chkAO64.Checked = intAOstat And chkAO64.Tag
        chkAO128.Checked = intAOstat And chkAO128.Tag
        chkAO256.Checked = intAOstat And chkAO256.Tag
        chkAO512.Checked = intAOstat And chkAO512.Tag
        chkAO1024.Checked = intAOstat And chkAO1024.Tag
    End Sub

    Public Function BuildAttnOut() As Integer
        ' Sums the Tags of checked boxes and returns 0 when none are checked; the sum equals a
        ' bitwise Or only while no two Tags share a bit.
        BuildAttnOut = 0
        If chkAO1.Checked Then BuildAttnOut += chkAO1.Tag
        If chkAO2.Checked Then BuildAttnOut += chkAO2.Tag
        If chkAO4.Checked Then BuildAttnOut += chkAO4.Tag
        If chkAO8.Checked Then BuildAttnOut += chkAO8.Tag
        If chkAO16.Checked Then BuildAttnOut += chkAO16.Tag
        If chkAO32.Checked Then BuildAttnOut += chkAO32.Tag
        If chkAO64.Checked Then BuildAttnOut += chkAO64.Tag
        If chkAO128.Checked Then BuildAttnOut += chkAO128.Tag
        If chkAO256.Checked Then BuildAttnOut += chkAO256.Tag
        If chkAO512.Checked Then BuildAttnOut += chkAO512.Tag
        If chkAO1024.Checked Then BuildAttnOut += chkAO1024.Tag
    End Function


#End Region

End Class
