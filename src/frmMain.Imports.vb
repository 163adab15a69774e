Imports System
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math
Imports System.Drawing.Printing
Imports System.Media
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


End Class
