''' <summary>
''' Checks the main form as first shown: at least one port listed, EL 1000 and MSEL 256 shown in
''' black, no factory tab, and only one open form.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub ProgramStartsWithPortsAndDefaults()
        Dim frm = Main
        Assert.True(frm.cboPort.Items.Count > 0)
        Assert.Equal("1000", frm.txtEL.Text)
        Assert.Equal("256", frm.txtMSEL.Text)
        Assert.Equal(Color.Black, frm.txtEL.ForeColor)
        Assert.False(frm.tabMain.TabPages.Contains(frm.tpgFactory))
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub
End Class
