''' <summary>
''' A form whose only handled event, the return button's click, closes it.
''' </summary>
Public Class frmErrCodes

    Private Sub cmdReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReturn.Click
        Me.Close()
    End Sub
End Class
