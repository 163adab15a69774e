''' <summary>
''' Declares the form class; this file adds no members, fields or event handlers.
''' </summary>
Public Class frmDownloadApp

End Class
