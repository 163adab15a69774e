' Holds a serial port and form settings, builds the designer controls when constructed, and on
' disposal frees the designer's component container before the base form cleans up.
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public WithEvents SerialPort1 As New SerialPort

    Private strAppName As String = ""
    Private strCkSumVal As String = ""
    Private blnAskPWRcycle As Boolean = False
    Private clrVerifyCOL As Color = Color.Blue
    Private strDefaultAStooltip As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Skipped when called from finalization or when no container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form still disposes even if freeing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
