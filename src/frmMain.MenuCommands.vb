Imports System.Xml.Linq
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The error code is cleared with ER=0 and then read back with PR ER, so txtER shows what the
    ''' drive reports after the reset rather than an assumed zero.
    ''' </summary>
    Private Sub cmdERreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdERreset.Click
        serWrite("ER=0" & Chr(iMsgTerm))
        msDelay(150)
        ' The reply to ER=0 is drained so that only the PR ER answer reaches txtER.
        Garbage = serRead()
        msDelay(50)
        serWrite("PR ER" & Chr(iMsgTerm))
        msDelay(150)
        txtER.Text = StripPrompt(serRead(), "PR ER", False)
    End Sub

    Private Sub cmdSL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSL.Click
        ' Format with an empty format string gives the plain number, so 500 is sent as "SL 500";
        ' this command takes its value after a space, not after "=".
        serWrite("SL " & Format(intSLnew, "") & Chr(iMsgTerm))
        msDelay(150)
        ' Black is the colour the edit handlers use for an unchanged value; here it is set as soon
        ' as the command is sent, and no reply is read or checked.
        txtSL.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' A fixed value is sent and nothing is read back, so the form does not confirm that the drive
    ''' accepted it.
    ''' </summary>
    Private Sub cmdSC0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSC0.Click
        serWrite("SC=0" & Chr(iMsgTerm))
        msDelay(150)
    End Sub

    Private Sub cmdSC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSC1.Click
        serWrite("SC=1" & Chr(iMsgTerm))
        msDelay(150)
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        ' If neither radio button is checked, the click does nothing.
        If radRestoPrev.Checked Then
            Previous()
            RecallKeepingLog(e)
        ElseIf radRestoDef.Checked Then
            ' Restoring defaults follows the same path as opening a settings file: defaults go
            ' into the variables, and WriteLoadedValues then sends them.
            SetVARdefaults(True)
            WriteLoadedValues(e)
        End If
    End Sub

    ''' <summary>
    ''' Writes the values just placed in the variables (defaults or a settings file): they become
    ''' the ...prev copies, Recall reads the drive, and Previous writes every one that differs.
    ''' </summary>
    Private Sub WriteLoadedValues(ByVal e As System.EventArgs)
        ' StorePrev has to run before Recall, because Previous compares the drive values that
        ' Recall just read against the loaded values that StorePrev saved.
        StorePrev()
        Recall()
        Previous()
        RecallKeepingLog(e)
    End Sub

    ''' <summary>
    ''' The Recall that ends a restore clears txtDefaults; what Previous logged there is put back.
    ''' </summary>
    Private Sub RecallKeepingLog(ByVal e As System.EventArgs)
        ' The log is copied before cmdRecall_Click runs and is written back afterwards, because
        ' that handler replaces the text box contents.
        Dim strSent As String = txtDefaults.Text
        cmdRecall_Click(0, e)
        txtDefaults.Text = strSent
    End Sub

    Private Sub mnuSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveSettings.Click
        ' Cancelling the dialog leaves both the file and the variables unchanged.
        If sfdSaveFile.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' One element per setting StorePrev covers, named by its mnemonic (MS for iMSEL, R1 for
        ' the option set, CA2 for the second CA argument).
        Dim xSettings As New XElement("Settings",
            New XElement("BD", intBD), New XElement("CE", iCE), New XElement("CK", iCK),
            New XElement("DG", iDG), New XElement("DN", strDN), New XElement("EM", iEM),
            New XElement("PN", strPN), New XElement("PY", iPY), New XElement("QD", iQD),
            New XElement("SN", strSN), New XElement("ES", iES), New XElement("DE", iDE),
            New XElement("HT", intHT), New XElement("RC", iRC), New XElement("HC", iHC),
            New XElement("MS", iMSEL), New XElement("A", intA), New XElement("D", intD),
            New XElement("MT", u16MT), New XElement("MV", iMV), New XElement("V", intV),
            New XElement("VC", iVC), New XElement("VI", intVI), New XElement("VM", intVM),
            New XElement("FE", iFE), New XElement("FM", iFM), New XElement("CM", iCM),
            New XElement("CW", iCW), New XElement("SD", iSD), New XElement("ID", iID),
            New XElement("DD", iDD), New XElement("AO", intAO), New XElement("CI", iCI),
            New XElement("SP", iSP), New XElement("AS", iAS), New XElement("EL", iEL),
            New XElement("FX", iFX), New XElement("CA", iCA), New XElement("CC", iCC),
            New XElement("CT", u16CT), New XElement("CB", iCB), New XElement("LD", intLD),
            New XElement("LG", intLG), New XElement("LT", u16LT), New XElement("MU", strMU),
            New XElement("MF", intMF), New XElement("TQ", iTQ), New XElement("SS", iSS),
            New XElement("CA2", iCA2), New XElement("AF", iAF), New XElement("AC", iAC),
            New XElement("AD", iAD), New XElement("AA", iAA), New XElement("AM", iAM),
            New XElement("O1", iO1), New XElement("O2", iO2), New XElement("PW", strPW),
            New XElement("R1", strOPT))
        ' XElement.Save overwrites any existing file at the chosen path. Each value is written as
        ' its text, so strOPT is stored as it stands, for example "1,2,3".
        xSettings.Save(sfdSaveFile.FileName)
    End Sub

    Private Sub mnuSettingsOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettingsOpen.Click
        Dim ofdSettings As New OpenFileDialog
        ' Cancelling the dialog exits before SetVARdefaults, so the current values are kept.
        If ofdSettings.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Entries the file lacks keep the defaults set here.
        SetVARdefaults(True)
        ' Only the direct children of the root element are read, and they are matched by name, so
        ' their order in the file does not matter. Unknown names are ignored because there is no
        ' Case Else. If a name appears twice, the later one wins. XElement.Load throws on a
        ' missing or malformed file, and by then the defaults have already been set.
        For Each xSetting As XElement In XElement.Load(ofdSettings.FileName).Elements
            Select Case xSetting.Name.LocalName
                ' Value is a String and is converted implicitly to the variable's type, so "500"
                ' becomes an Integer. Non-numeric text in a numeric entry throws
                ' InvalidCastException partway through the loop.
                Case "BD" : intBD = xSetting.Value
                Case "CE" : iCE = xSetting.Value
                Case "CK" : iCK = xSetting.Value
                Case "DG" : iDG = xSetting.Value
                Case "DN" : strDN = xSetting.Value
                Case "EM" : iEM = xSetting.Value
                Case "PN" : strPN = xSetting.Value
                Case "PY" : iPY = xSetting.Value
                Case "QD" : iQD = xSetting.Value
                Case "SN" : strSN = xSetting.Value
                Case "ES" : iES = xSetting.Value
                Case "DE" : iDE = xSetting.Value
                Case "HT" : intHT = xSetting.Value
                Case "RC" : iRC = xSetting.Value
                Case "HC" : iHC = xSetting.Value
                Case "MS" : iMSEL = xSetting.Value
                Case "A" : intA = xSetting.Value
                Case "D" : intD = xSetting.Value
                Case "MT" : u16MT = xSetting.Value
                Case "MV" : iMV = xSetting.Value
                Case "V" : intV = xSetting.Value
                Case "VC" : iVC = xSetting.Value
                Case "VI" : intVI = xSetting.Value
                Case "VM" : intVM = xSetting.Value
                Case "FE" : iFE = xSetting.Value
                Case "FM" : iFM = xSetting.Value
                Case "CM" : iCM = xSetting.Value
                Case "CW" : iCW = xSetting.Value
                Case "SD" : iSD = xSetting.Value
                Case "ID" : iID = xSetting.Value
                Case "DD" : iDD = xSetting.Value
                Case "AO" : intAO = xSetting.Value
                Case "CI" : iCI = xSetting.Value
                Case "SP" : iSP = xSetting.Value
                Case "AS" : iAS = xSetting.Value
                Case "EL" : iEL = xSetting.Value
                Case "FX" : iFX = xSetting.Value
                Case "CA" : iCA = xSetting.Value
                Case "CC" : iCC = xSetting.Value
                Case "CT" : u16CT = xSetting.Value
                Case "CB" : iCB = xSetting.Value
                Case "LD" : intLD = xSetting.Value
                Case "LG" : intLG = xSetting.Value
                Case "LT" : u16LT = xSetting.Value
                Case "MU" : strMU = xSetting.Value
                Case "MF" : intMF = xSetting.Value
                Case "TQ" : iTQ = xSetting.Value
                Case "SS" : iSS = xSetting.Value
                Case "CA2" : iCA2 = xSetting.Value
                Case "AF" : iAF = xSetting.Value
                Case "AC" : iAC = xSetting.Value
                Case "AD" : iAD = xSetting.Value
                Case "AA" : iAA = xSetting.Value
                Case "AM" : iAM = xSetting.Value
                Case "O1" : iO1 = xSetting.Value
                Case "O2" : iO2 = xSetting.Value
                Case "PW" : strPW = xSetting.Value
                Case "R1" : strOPT = xSetting.Value
            End Select
        Next
        ' Everything that was read, together with the defaults for any missing entries, is sent to
        ' the drive.
        WriteLoadedValues(e)
    End Sub

    Private Sub LoadApplicationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadApplicationToolStripMenuItem.Click
        ' The chosen path is stored in strUSERappname before SetApplication is called. If the
        ' dialog is cancelled, neither step happens.
        If ofdOpenApp.ShowDialog(Me) = DialogResult.OK Then
            strUSERappname = ofdOpenApp.FileName
            SetApplication(True)
        End If
    End Sub

    Private Sub mnuErrCodes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuErrCodes.Click
        ' The dialog is modal with this form as its owner, so the main form is blocked until the
        ' list is closed.
        frmErrCodes.ShowDialog(Me)
    End Sub

    Private Sub mnuLive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLive.Click
        ' frmLive is the default instance, so repeated clicks show the same window.
        ' frmMain_FormClosed closes it when the main form closes.
        frmLive.Show()
    End Sub

    ' mnuFaultFrame, mnuSVdisable and mnuRCLdisable have CheckOnClick set in the designer, so their
    ' check has already changed when Click runs.
    Private Sub mnuFaultFrame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFaultFrame.Click
        fraError.Visible = mnuFaultFrame.Checked
    End Sub

    Private Sub mnuSVdisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSVdisable.Click
        lblSVdisabled.Visible = mnuSVdisable.Checked
    End Sub

    Private Sub mnuRCLdisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRCLdisable.Click
        ' A checked item means recall is disabled, so the flag is stored inverted. frmMain_Load
        ' sets the check from Not blnRecallOnSet, and FormClosed saves the flag, so the two stay
        ' in step across runs.
        blnRecallOnSet = Not mnuRCLdisable.Checked
    End Sub

    Private Sub mnuReadWriteDG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadWriteDG.Click
        ' Unlike the three items above, this handler flips Checked itself, and both debug controls
        ' then follow that one value.
        mnuReadWriteDG.Checked = Not mnuReadWriteDG.Checked
        TextBox1.Visible = mnuReadWriteDG.Checked
        zzzDebug.Visible = mnuReadWriteDG.Checked
    End Sub

    Private Sub mnuRefreshControls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshControls.Click
        RefreshForm(e)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises FormClosed, which saves My.Settings and then ends the process.
        Me.Close()
    End Sub

    Private Sub cmdUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUnLock.Click
        ' The text box contents are sent exactly as typed, with no trimming or checking.
        serWrite("FT=" & txtUnlock.Text & Chr(iMsgTerm))
        msDelay(150)
        ' Echo modes 1 and 2 send no echo, so VerifyWrite is told not to look for one.
        txtUnlock.ForeColor = VerifyWrite("FT=", Not (iEM = 1 Or iEM = 2))
        ' The factory fields can be edited once the drive takes the code.
        For Each fra As GroupBox In {fraOptionSet, fraENCft, fraPNft, fraSNft, fraPWMft}
            ' Each attempt sets these frames again, so a rejected code also disables frames that
            ' an earlier accepted code had enabled.
            fra.Enabled = txtUnlock.ForeColor <> Color.Red
        Next
    End Sub

    Private Sub txtPWMft_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMSKft.KeyPress, txtMSKft.TextChanged, txtPERft.KeyPress, txtPERft.TextChanged, txtFRQft.KeyPress, txtFRQft.TextChanged, txtCTLft.KeyPress, txtCTLft.TextChanged
        ' One handler serves both KeyPress and TextChanged, since KeyPressEventArgs derives from
        ' EventArgs. KeyPress fires before the key changes Text, so the TextChanged that follows
        ' is what brings strPWnew up to date. Blue marks a value that differs from the one last
        ' read.
        fraPWMft.ForeColor = Color.Blue
        ' The order Recall fills them in; WriteSettings sends strPWnew as it is under FT=2.
        strPWnew = txtMSKft.Text & "," & txtPERft.Text & "," & txtFRQft.Text & "," & txtCTLft.Text
        ' The comparison is an exact string match, so "05" against "5" stays blue.
        If strPWnew = strPW Then fraPWMft.ForeColor = Color.Black
    End Sub

    Private Sub txtOpt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOpt1.KeyPress, txtOpt1.TextChanged, txtOpt2.KeyPress, txtOpt2.TextChanged, txtOpt3.KeyPress, txtOpt3.TextChanged
        fraOptionSet.ForeColor = Color.Blue
        ' The three boxes are joined in the comma-separated form that BuildOptionSet splits back
        ' into iOPT1 to iOPT3.
        strOPTnew = txtOpt1.Text & "," & txtOpt2.Text & "," & txtOpt3.Text
        If strOPTnew = strOPT Then fraOptionSet.ForeColor = Color.Black
    End Sub

    Private Sub txtPNft_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPNft.KeyPress, txtPNft.TextChanged
        fraPNft.ForeColor = Color.Blue
        strPNnew = txtPNft.Text
        If strPNnew = strPN Then fraPNft.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Unlike the other factory fields, this one is handled on TextChanged only.
    ''' </summary>
    Private Sub txtSNft_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSNft.TextChanged
        fraSNft.ForeColor = Color.Blue
        strSNnew = txtSNft.Text
        If strSNnew = strSN Then fraSNft.ForeColor = Color.Black
    End Sub

    Private Sub txtENClineFT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtENClineFT.KeyPress, txtENClineFT.TextChanged
        fraENCft.ForeColor = Color.Blue
        ' Val reads only the leading number, so "12ab" gives 12 and an empty box gives 0. The
        ' comparison is numeric, so "0100" matches an iEL of 100.
        iELnew = Val(txtENClineFT.Text)
        If iELnew = iEL Then fraENCft.ForeColor = Color.Black
    End Sub

End Class
