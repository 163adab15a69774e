Imports System.IO.Ports


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Changing the port only closes an open connection and marks the status bar disconnected;
    ''' nothing here opens the newly selected port. If Close throws, the full exception is shown and
    ''' the status label and picture are left as they were.
    ''' </summary>
    Private Sub cboPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPort.SelectedIndexChanged
        Try
            ' With the port already closed the handler changes nothing, so picking a port before
            ' any connection leaves the status strip as it is.
            If SerialPort1.IsOpen Then
                SerialPort1.Close()
                tsslblComStat.Text = "Disconnected"

                ' Image2 is the status-strip picture for the disconnected state.
                tsslblPic.Image = Image2
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try
    End Sub
    
    ''' <summary>
    ''' Pattern shared by the spinner handlers: mark the field blue as edited, then black again when
    ''' it equals the baseline iAF. Handling Click too recomputes the colour on a click that leaves
    ''' the value unchanged.
    ''' </summary>
    Private Sub nupdnAF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnAF.ValueChanged, nupdnAF.Click

        ' Writing txtAF.Text here raises txtAF_TextChanged, which sets nupdnAF.Value to the same
        ' number and so raises no second ValueChanged. The colour is then settled by the two steps
        ' below.
        txtAF.Text = Format(nupdnAF.Value, "")
        txtAF.ForeColor = Color.Blue

    
        iAFnew = nupdnAF.Value
        ' Black means the pending value equals the baseline. For example, with iAF at 10, stepping
        ' to 11 gives blue and stepping back to 10 gives black again. A change to AF does not
        ' rerun the AC test, so txtAC keeps whatever colour it last had.
        If iAFnew = iAF Then
            txtAF.ForeColor = Color.Black
        End If

    End Sub

    Private Sub nupdnAS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnAS.ValueChanged, nupdnAS.Click

        txtAS.Text = Format(nupdnAS.Value, "")
        txtAS.ForeColor = Color.Blue

        iASnew = nupdnAS.Value
        If iASnew = iAS Then
            txtAS.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnAC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnAC.ValueChanged, nupdnAC.Click

        txtAC.Text = Format(nupdnAC.Value, "")
        txtAC.ForeColor = Color.Blue
        'Test the user selection and change the format if necessary.
        If Val(txtAC.Text) >= Val(txtAF.Text) Then
            ' AC must stay strictly below the number shown in txtAF. With AF showing 100, an AC of
            ' 100 or more turns red and returns before iACnew is written, so iACnew keeps its
            ' previous value. The test reads txtAF's text, not iAFnew.
            txtAC.ForeColor = Color.Red
            Exit Sub
        End If

        ' Reached only when AC is below AF, so a red AC never becomes the pending value.
        iACnew = (nupdnAC.Value)
        If iACnew = iAC Then
            txtAC.ForeColor = Color.Black
        End If
    End Sub
    Private Sub nupdnAD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnAD.ValueChanged, nupdnAD.Click

        txtAD.Text = Format(nupdnAD.Value, "")
        txtAD.ForeColor = Color.Blue

        ' AD follows the shared spinner pattern with no cross-check against other fields.
        iADnew = (nupdnAD.Value)
        If iADnew = iAD Then
            txtAD.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnAA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnAA.ValueChanged, nupdnAA.Click

        txtAA.Text = Format(nupdnAA.Value, "")
        txtAA.ForeColor = Color.Blue


        ' AA follows the shared spinner pattern. Its box accepts 1..1000 in txtAA_TextChanged.
        iAAnew = (nupdnAA.Value)
        If iAAnew = iAA Then
            txtAA.ForeColor = Color.Black
        End If
    End Sub

    Private Sub radAM0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAM0.CheckedChanged, radAM1.CheckedChanged, radAM2.CheckedChanged, radAM3.CheckedChanged

        ' Select Case True takes the first checked button. If none is checked, iAMnew keeps its
        ' previous value. The handler runs for the button being cleared as well as the one being
        ' set, so one click can run it twice, and the last run sets the colour.
        Select Case True
            Case (radAM0.Checked = True)
                ' Tag is an Object converted implicitly, so each AM button's Tag must convert to
                ' iAMnew's type or this assignment throws.
                iAMnew = radAM0.Tag
            Case (radAM1.Checked = True)
                iAMnew = radAM1.Tag
            Case (radAM2.Checked = True)
                iAMnew = radAM2.Tag
            Case (radAM3.Checked = True)
                iAMnew = radAM3.Tag
        End Select

        ' Blue is set after the Select for every run, then cleared only on a match with iAM. A
        ' value left over because no button was checked therefore also shows blue when it differs.
        fraAM.ForeColor = Color.Blue

        If iAMnew = iAM Then
            fraAM.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' iPYnew is 1 only when the enable button is checked, so a state with neither button checked
    ''' reads as 0.
    ''' </summary>
    Private Sub radPYenb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPYenb.CheckedChanged, radPYdis.CheckedChanged

        fraPY.ForeColor = Color.Blue

        'Enb/Dis the PY select as appropriate
        If radPYenb.Checked = True Then
            iPYnew = 1
        Else
            iPYnew = 0
        End If


        If iPYnew = iPY Then fraPY.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' QD uses the same mapping as PY: enable gives 1, anything else gives 0.
    ''' </summary>
    Private Sub radQDenb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQDenb.CheckedChanged, radQDdis.CheckedChanged

        fraQD.ForeColor = Color.Blue

        'Enb/Dis the QD select as appropriate
        If radQDenb.Checked = True Then
            iQDnew = 1
        Else
            iQDnew = 0
        End If

        If iQDnew = iQD Then fraQD.ForeColor = Color.Black


    End Sub

    Private Sub radCntCenb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCntCenb.CheckedChanged, radCntCdis.CheckedChanged, radCntCaddy.CheckedChanged

        fraContC.ForeColor = Color.Blue
        ' The order of the cases sets priority: dis gives 0, enb gives 1 and addy gives 2. For
        ' example, radCntCaddy alone gives iCEnew = 2.
        Select Case True
            Case (radCntCdis.Checked = True)
                iCEnew = 0
            Case (radCntCenb.Checked = True)
                iCEnew = 1
            Case (radCntCaddy.Checked = True)
                iCEnew = 2
            ' With no button checked, the value falls back to 0, the same as disabled.
            Case Else
                iCEnew = 0
        End Select

        If iCEnew = iCE Then fraContC.ForeColor = Color.Black


    End Sub

    ''' <summary>
    ''' Same shape as the CE handler: off gives 0, CK1 gives 1, CK2 gives 2 and no checked button
    ''' gives 0. The frame is then black when iCKnew equals iCK.
    ''' </summary>
    Private Sub radCKoff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCKoff.CheckedChanged, radCK1.CheckedChanged, radCK2.CheckedChanged

        fraCheckSum.ForeColor = Color.Blue
        Select Case True
            Case (radCKoff.Checked = True)
                iCKnew = 0
            Case (radCK1.Checked = True)
                iCKnew = 1
            Case (radCK2.Checked = True)
                iCKnew = 2
            Case Else
                iCKnew = 0
        End Select

        If iCKnew = iCK Then fraCheckSum.ForeColor = Color.Black


    End Sub

    Private Sub radES0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radES0.CheckedChanged, radES1.CheckedChanged, radES2.CheckedChanged, radES3.CheckedChanged

        fraES.ForeColor = Color.Blue

        ' Unlike CE and CK there is no Case Else, so with no ES button checked iESnew keeps its
        ' previous value instead of falling back to 0.
        Select Case True
            Case (radES0.Checked = True)
                iESnew = 0
            Case (radES1.Checked = True)
                iESnew = 1
            Case (radES2.Checked = True)
                iESnew = 2
            Case (radES3.Checked = True)
                iESnew = 3
        End Select

        If iESnew = iES Then fraES.ForeColor = Color.Black

    End Sub

    Private Sub radDGenb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDGenb.CheckedChanged, radDGdis.CheckedChanged

        fraDG.ForeColor = Color.Blue

        'Enb/Dis the DG select as appropriate
        If radDGenb.Checked = True Then
            ' DG maps the enable button to 0 and the disable button to 1, the reverse of PY, QD
            ' and DE. A baseline iDG of 0 therefore leaves the frame black when radDGenb is
            ' checked.
            iDGnew = 0
        Else
            iDGnew = 1
        End If

        If iDGnew = iDG Then fraDG.ForeColor = Color.Black

    End Sub

    Private Sub nupdnID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnID.ValueChanged, nupdnID.Click

        ' The box shows the spinner value through Format's YES/NO style, but iIDnew takes the raw
        ' spinner number. The blue/black test compares numbers, and the displayed word plays no
        ' part in it.
        txtID.Text = Format(nupdnID.Value, "YES/NO")
        txtID.ForeColor = Color.Blue

        iIDnew = (nupdnID.Value)
        If iIDnew = iID Then
            txtID.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnDD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnDD.ValueChanged, nupdnDD.Click

        ' iDDnew is read from the spinner, not from the box, whose text carries the " mS" suffix.
        txtDD.Text = Format(nupdnDD.Value, "") & " mS"
        txtDD.ForeColor = Color.Blue

        iDDnew = (nupdnDD.Value)
        If iDDnew = iDD Then
            txtDD.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnSD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnSD.ValueChanged, nupdnSD.Click

        ' As with DD, the " mS" suffix is display only; iSDnew comes from the spinner value.
        txtSD.Text = Format(nupdnSD.Value, "") & " mS"
        txtSD.ForeColor = Color.Blue

        iSDnew = (nupdnSD.Value)
        If iSDnew = iSD Then
            txtSD.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnMT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnMT.ValueChanged, nupdnMT.Click

        txtMT.Text = Format(nupdnMT.Value, "")
        txtMT.ForeColor = Color.Blue

        ' u16MTnew is the value txtMT_TextChanged restores to u16MT when non-numeric text is
        ' bounced through this handler.
        u16MTnew = (nupdnMT.Value)
        If u16MTnew = u16MT Then
            txtMT.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnA.ValueChanged, nupdnA.Click

        txtA.Text = Format(nupdnA.Value, "")
        txtA.ForeColor = Color.Blue

        ' A box holding non-numeric text never reaches this handler from txtA_TextChanged, so
        ' intAnew changes only when the spinner itself moves or accepted text is pushed into it.
        intAnew = (nupdnA.Value)
        If intAnew = intA Then
            txtA.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnD.ValueChanged, nupdnD.Click

        txtD.Text = Format(nupdnD.Value, "")
        txtD.ForeColor = Color.Blue

        intDnew = (nupdnD.Value)
        If intDnew = intD Then
            txtD.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnVI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnVI.ValueChanged, nupdnVI.Click

        txtVI.Text = Format(nupdnVI.Value, "")
        txtVI.ForeColor = Color.Blue

        intVInew = (nupdnVI.Value)
        If intVInew = intVI Then
            txtVI.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnVM_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnVM.ValueChanged, nupdnVM.Click

        txtVM.Text = Format(nupdnVM.Value, "")
        txtVM.ForeColor = Color.Blue

        intVMnew = (nupdnVM.Value)
        If intVMnew = intVM Then
            txtVM.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnTQ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnTQ.ValueChanged, nupdnTQ.Click

        ' The " %" suffix is display only, as with DD and SD. iTQnew is the spinner number.
        txtTQ.Text = Format(nupdnTQ.Value, "") & " %"
        txtTQ.ForeColor = Color.Blue

        iTQnew = (nupdnTQ.Value)
        If iTQnew = iTQ Then
            txtTQ.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnBD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnBD.ValueChanged, nupdnBD.Click

        ' strBDarray is indexed by the spinner position, so it needs an entry at every position
        ' from the spinner's Minimum to its Maximum, or this assignment throws
        ' IndexOutOfRangeException.
        txtBD.Text = strBDarray(nupdnBD.Value)
        txtBD.ForeColor = Color.Blue

        ' Positions 1 to 5 are the drive's BD codes, in the order Recall maps them.
        intBDnew = Choose(nupdnBD.Value, 48, 96, 19, 38, 11)
        ' The match test compares mapped codes, so intBD must hold a code such as 48, not a
        ' position. For example, position 2 gives 96 and position 5 gives 11, and Choose returns
        ' Nothing for a position outside 1..5.
        If intBDnew = intBD Then
            txtBD.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnEM_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnEM.ValueChanged, nupdnEM.Click

        ' The text comes from strEMarray at the spinner position, but iEMnew keeps the position
        ' itself, so iEM is compared as a position, unlike BD.
        txtEM.Text = strEMarray(nupdnEM.Value)
        txtEM.ForeColor = Color.Blue

        iEMnew = (nupdnEM.Value)
        If iEMnew = iEM Then
            txtEM.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnMSEL_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnMSEL.ValueChanged, nupdnMSEL.Click

        ' Both the shown text and iMSELnew come from iMSELarray at the spinner position, so iMSEL
        ' is compared as a mapped value. A position outside the array's bounds throws before
        ' anything is stored.
        txtMSEL.Text = Format(iMSELarray(nupdnMSEL.Value), "")
        txtMSEL.ForeColor = Color.Blue

        iMSELnew = iMSELarray(nupdnMSEL.Value)
        If iMSELnew = iMSEL Then
            txtMSEL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnEL_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnEL.ValueChanged, nupdnEL.Click

        ' Line count at each position, the inverse of EncLookUPtble.
        iELnew = Choose(nupdnEL.Value + 1, 100, 200, 250, 256, 400, 500, 512, 1000, 1024)
        ' Choose is 1-based, hence the +1 above: position 0 gives 100, 3 gives 256 and 8 gives
        ' 1024. The box text is built from that mapped count, not from the spinner position.
        txtEL.Text = Format(iELnew, "")
        txtEL.ForeColor = Color.Blue

        If iELnew = iEL Then
            txtEL.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnMU_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnMU.ValueChanged, nupdnMU.Click

        txtMU.Text = Format(nupdnMU.Value, "")
        txtMU.ForeColor = Color.Blue

        ' strMUnew is taken from the text just written, so it holds only the number. The
        ' "number,flag" form built by chkMU_CheckedChanged is replaced until the check box changes
        ' again. The match with strMU is a string comparison.
        strMUnew = txtMU.Text
        If strMUnew = strMU Then
            txtMU.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCA.ValueChanged, nupdnCA.Click

        txtCA.Text = Format(nupdnCA.Value, "")
        txtCA.ForeColor = Color.Blue

        iCAnew = (nupdnCA.Value)
        If iCAnew = iCA Then
            txtCA.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCA2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCA2.ValueChanged, nupdnCA2.Click

        txtCA2.Text = Format(nupdnCA2.Value, "")
        txtCA2.ForeColor = Color.Blue

        iCA2new = (nupdnCA2.Value)
        If iCA2new = iCA2 Then
            txtCA2.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCB.ValueChanged, nupdnCB.Click

        txtCB.Text = Format(nupdnCB.Value, "")
        txtCB.ForeColor = Color.Blue

        iCBnew = (nupdnCB.Value)
        If iCBnew = iCB Then
            txtCB.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCC.ValueChanged, nupdnCC.Click

        txtCC.Text = Format(nupdnCC.Value, "")
        txtCC.ForeColor = Color.Blue

        iCCnew = (nupdnCC.Value)
        If iCCnew = iCC Then
            txtCC.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCM_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCM.ValueChanged, nupdnCM.Click

        txtCM.Text = Format(nupdnCM.Value, "")
        txtCM.ForeColor = Color.Blue

        iCMnew = (nupdnCM.Value)
        If iCMnew = iCM Then
            txtCM.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCT.ValueChanged, nupdnCT.Click

        txtCT.Text = Format(nupdnCT.Value, "")
        txtCT.ForeColor = Color.Blue

        u16CTnew = (nupdnCT.Value)
        If u16CTnew = u16CT Then
            txtCT.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnCW_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnCW.ValueChanged, nupdnCW.Click

        txtCW.Text = Format(nupdnCW.Value, "")
        txtCW.ForeColor = Color.Blue

        iCWnew = (nupdnCW.Value)
        If iCWnew = iCW Then
            txtCW.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnFE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnFE.ValueChanged, nupdnFE.Click

        txtFE.Text = Format(nupdnFE.Value, "")
        txtFE.ForeColor = Color.Blue

        iFEnew = (nupdnFE.Value)
        If iFEnew = iFE Then
            txtFE.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnFM_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnFM.ValueChanged, nupdnFM.Click

        txtFM.Text = Format(nupdnFM.Value, "")
        txtFM.ForeColor = Color.Blue

        iFMnew = (nupdnFM.Value)
        If iFMnew = iFM Then
            txtFM.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnFX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnFX.ValueChanged, nupdnFX.Click

        txtFX.Text = Format(nupdnFX.Value, "")
        txtFX.ForeColor = Color.Blue

        iFXnew = (nupdnFX.Value)
        If iFXnew = iFX Then
            txtFX.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnHC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnHC.ValueChanged, nupdnHC.Click

        txtHC.Text = Format(nupdnHC.Value, "")
        txtHC.ForeColor = Color.Blue

        iHCnew = (nupdnHC.Value)
        If iHCnew = iHC Then
            txtHC.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnHT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnHT.ValueChanged, nupdnHT.Click

        txtHT.Text = Format(nupdnHT.Value, "")
        txtHT.ForeColor = Color.Blue

        intHTnew = (nupdnHT.Value)
        If intHTnew = intHT Then
            txtHT.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnLD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnLD.ValueChanged, nupdnLD.Click

        txtLD.Text = Format(nupdnLD.Value, "")
        txtLD.ForeColor = Color.Blue

        intLDnew = (nupdnLD.Value)
        If intLDnew = intLD Then
            txtLD.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnLG_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnLG.ValueChanged, nupdnLG.Click

        txtLG.Text = Format(nupdnLG.Value, "")
        txtLG.ForeColor = Color.Blue

        intLGnew = (nupdnLG.Value)
        If intLGnew = intLG Then
            txtLG.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnLT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnLT.ValueChanged, nupdnLT.Click

        txtLT.Text = Format(nupdnLT.Value, "")
        txtLT.ForeColor = Color.Blue

        u16LTnew = (nupdnLT.Value)
        If u16LTnew = u16LT Then
            txtLT.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnMF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnMF.ValueChanged, nupdnMF.Click

        txtMF.Text = Format(nupdnMF.Value, "")
        txtMF.ForeColor = Color.Blue

        intMFnew = (nupdnMF.Value)
        If intMFnew = intMF Then
            txtMF.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnRC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnRC.ValueChanged, nupdnRC.Click

        txtRC.Text = Format(nupdnRC.Value, "")
        txtRC.ForeColor = Color.Blue

        iRCnew = (nupdnRC.Value)
        If iRCnew = iRC Then
            txtRC.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnSP_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnSP.ValueChanged, nupdnSP.Click

        txtSP.Text = Format(nupdnSP.Value, "")
        txtSP.ForeColor = Color.Blue

        iSPnew = (nupdnSP.Value)
        If iSPnew = iSP Then
            txtSP.ForeColor = Color.Black
        End If
    End Sub

    Private Sub nupdnSS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdnSS.ValueChanged, nupdnSS.Click

        txtSS.Text = Format(nupdnSS.Value, "")
        txtSS.ForeColor = Color.Blue

        iSSnew = (nupdnSS.Value)
        If iSSnew = iSS Then
            txtSS.ForeColor = Color.Black
        End If
    End Sub
    
    ''' <summary>
    ''' Rebuilds strMUnew as the spinner value, a comma, and a flag derived from chkMU.Checked
    ''' through Val and a sign change. It sets no colour, so the MU box keeps whatever colour the
    ''' spinner handler last gave it.
    ''' </summary>
    Private Sub chkMU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMU.CheckedChanged
        'Update the string strMUnew with the new SAT parms
        strMUnew = Format(nupdnMU.Value, "") & "," & Format(Val(chkMU.Checked) * -1, "")
    End Sub

    Private Sub cmdCF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCF.Click
        ' Chr(iMsgTerm) appends the message terminator. msDelay then waits 150 ms before the click
        ' handler returns.
        serWrite("CF=1" & Chr(iMsgTerm))
        msDelay(150)
    End Sub

    Private Sub zzzDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zzzDebug.Click
        ' Shows CaclCHK_SUM's result for TextBox1's text, with 128 passed through unchanged.
        MsgBox("CHK SUM: " & CaclCHK_SUM(TextBox1.Text, 128), MsgBoxStyle.Information, "DEBUG")

    End Sub
    ''' <summary>
    ''' DE uses the PY/QD mapping: enable gives 1, anything else gives 0.
    ''' </summary>
    Private Sub radDEenb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDEenb.CheckedChanged, radDEdis.CheckedChanged

        fraDE.ForeColor = Color.Blue
        'Enb/Dis the DE select as appropriate
        If radDEenb.Checked = True Then
            iDEnew = 1
        Else
            iDEnew = 0
        End If

        If iDEnew = iDE Then fraDE.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Handles KeyPress as well as TextChanged, with the same two passes described for txtMT.
    ''' Accepted text is 2..65535, the same range as LT.
    ''' </summary>
    Private Sub txtCT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCT.KeyPress, txtCT.TextChanged

        txtCT.ForeColor = Color.Blue

        If IsNumeric(txtCT.Text) = False Then
            ' Same two-step restore as txtMT: Maximum first so that setting u16CT always raises
            ' ValueChanged.
            nupdnCT.Value = nupdnCT.Maximum
            nupdnCT.Value = u16CT
            Exit Sub
        End If

        If Val(txtCT.Text) < 2 Or Val(txtCT.Text) > 65535 Then
            txtCT.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnCT.Value = Val(txtCT.Text)
        End If
        
    End Sub
    Private Sub txtLD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLD.KeyPress, txtLD.TextChanged

        ' Non-numeric text is thrown away by the same Maximum-then-baseline bounce used for MT,
        ' here restoring intLD.
        txtLD.ForeColor = Color.Blue

        If IsNumeric(txtLD.Text) = False Then
            nupdnLD.Value = nupdnLD.Maximum
            nupdnLD.Value = intLD
            Exit Sub
        End If

        ' LD and LG accept 0 up to 2147483647, the largest Integer.
        If Val(txtLD.Text) < 0 Or Val(txtLD.Text) > 2147483647 Then
            txtLD.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnLD.Value = Val(txtLD.Text)
        End If
        
    End Sub
    

    ''' <summary>
    ''' Identical to txtLD apart from the controls and the intLG baseline. Both accept
    ''' 0..2147483647.
    ''' </summary>
    Private Sub txtLG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLG.KeyPress, txtLG.TextChanged

        txtLG.ForeColor = Color.Blue

        If IsNumeric(txtLG.Text) = False Then
            nupdnLG.Value = nupdnLG.Maximum
            nupdnLG.Value = intLG
            Exit Sub
        End If

        If Val(txtLG.Text) < 0 Or Val(txtLG.Text) > 2147483647 Then
            txtLG.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnLG.Value = Val(txtLG.Text)
        End If
        
    End Sub
    Private Sub txtMF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMF.KeyPress, txtMF.TextChanged

        txtMF.ForeColor = Color.Blue

        If IsNumeric(txtMF.Text) = False Then
            nupdnMF.Value = nupdnMF.Maximum
            nupdnMF.Value = intMF
            Exit Sub
        End If

        ' MF accepts 0..5,000,000, the same upper limit as VI and VM but with 0 allowed where
        ' those require 1.
        If Val(txtMF.Text) < 0 Or Val(txtMF.Text) > 5000000 Then
            txtMF.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnMF.Value = Val(txtMF.Text)
        End If
        
    End Sub
    Private Sub txtLT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLT.KeyPress, txtLT.TextChanged


        txtLT.ForeColor = Color.Blue

        If IsNumeric(txtLT.Text) = False Then
            nupdnLT.Value = nupdnLT.Maximum
            nupdnLT.Value = u16LT
            Exit Sub
        End If

        ' LT shares the 2..65535 range with CT, and an accepted value goes to nupdnLT.
        If Val(txtLT.Text) < 2 Or Val(txtLT.Text) > 65535 Then
            txtLT.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnLT.Value = Val(txtLT.Text)
        End If
        
    End Sub

    Private Sub txtDN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDN.KeyPress, txtDN.TextChanged

        txtDN.ForeColor = Color.Blue

        ' Asc reads only the first character and throws on an empty string, so this guard must
        ' stay ahead of it.
        If txtDN.Text = "" Then Exit Sub
        ' Codes 58 to 64 and 91 to 96 pass this test but match no branch below, so they turn red
        ' in the final Else.
        If (Asc(txtDN.Text) < 48 Or Asc(txtDN.Text) > 122) And (Asc(txtDN.Text) <> 33) Then
            ' Red here covers first characters below 48 or above 122 other than "!" (33). For
            ' example, a space (32) or "~" (126) goes red, while "z" (122) passes on to the letter
            ' test. Only the first character is examined, so "AB" is judged, and coded, as "A".
            txtDN.ForeColor = Color.Red
            '$0030 - $007A

        ElseIf Asc(txtDN.Text) > 47 And Asc(txtDN.Text) < 58 Then 'numbers
            ' strDNnew holds the decimal character code as text: "7" gives "55", "A" gives "65",
            ' "a" gives "97".
            strDNnew = (Asc(txtDN.Text)).ToString
        ElseIf Asc(txtDN.Text) > 64 And Asc(txtDN.Text) < 91 Then 'UpperCase
            strDNnew = (Asc(txtDN.Text)).ToString
        ElseIf Asc(txtDN.Text) > 96 And Asc(txtDN.Text) < 123 Then 'LowerCase
            strDNnew = (Asc(txtDN.Text)).ToString
        ElseIf Asc(txtDN.Text) = 33 Then
            ' "!" turns the text black without touching strDNnew, so the pending code stays
            ' whatever it last was.
            txtDN.ForeColor = Color.Black
        Else
            txtDN.ForeColor = Color.Red
        End If

        ' strDNnew holds the code; strDN, like the box, the character.
        If txtDN.Text = strDN Then txtDN.ForeColor = Color.Black

    End Sub

    Private Sub txtHT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHT.KeyPress, txtHT.TextChanged

        txtHT.ForeColor = Color.Blue

        If IsNumeric(txtHT.Text) = False Then

            nupdnHT.Value = nupdnHT.Maximum
            nupdnHT.Value = intHT
            Exit Sub

        End If

        ' HT and MT share the same 0..32765 limit.
        If Val(txtHT.Text) < 0 Or Val(txtHT.Text) > 32765 Then
            txtHT.ForeColor = Color.Red
            Exit Sub
        Else
            ' An accepted HT value goes to nupdnHT, whose ValueChanged rewrites txtHT and updates
            ' intHTnew and the colour.
            nupdnHT.Value = Val(txtHT.Text)
        End If
       
    End Sub
    ''' <summary>
    ''' KeyPress fires before the typed character reaches the box, so that pass checks the text as
    ''' it was. The TextChanged pass that follows sees the new text.
    ''' </summary>
    Private Sub txtMT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMT.KeyPress, txtMT.TextChanged

        txtMT.ForeColor = Color.Blue

        If IsNumeric(txtMT.Text) = False Then
            ' Non-numeric text is thrown away by bouncing the spinner. NumericUpDown raises
            ' ValueChanged only on a real change, so going to Maximum first makes sure the second
            ' assignment fires nupdnMT_ValueChanged even when u16MT equals the current value. That
            ' handler rewrites txtMT from u16MT, resets u16MTnew to u16MT and turns the text
            ' black.
            nupdnMT.Value = nupdnMT.Maximum
            nupdnMT.Value = u16MT
            Exit Sub

        End If

        ' Out-of-range text stays red and the spinner keeps its last value. Text that passes must
        ' also lie within nupdnMT's Minimum..Maximum, or assigning Value throws
        ' ArgumentOutOfRangeException.
        If Val(txtMT.Text) < 0 Or Val(txtMT.Text) > 32765 Then
            txtMT.ForeColor = Color.Red
            Exit Sub
        Else
            ' The rewrite loop stops here. ValueChanged sets txtMT.Text, this handler runs again
            ' with numeric text, and assigning the same Value raises no further event.
            nupdnMT.Value = Val(txtMT.Text)
        End If

    End Sub

    Private Sub txtA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtA.KeyPress, txtA.TextChanged

        txtA.ForeColor = Color.Blue

        ' Unlike the other boxes, non-numeric text returns without touching nupdnA, so the text
        ' stays blue and intAnew keeps its previous value.
        If IsNumeric(txtA.Text) = False Then
            Exit Sub

        End If

        ' A accepts 1..1,000,000,000. An accepted value is pushed into nupdnA, whose ValueChanged
        ' then recomputes intAnew and the colour.
        If Val(txtA.Text) < 1 Or Val(txtA.Text) > 1000000000 Then
            txtA.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnA.Value = Val(txtA.Text)
        End If
    End Sub

    Private Sub txtD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD.KeyPress, txtD.TextChanged

        txtD.ForeColor = Color.Blue

        If IsNumeric(txtD.Text) = False Then
            nupdnD.Value = nupdnD.Maximum
            nupdnD.Value = intD
            Exit Sub

        End If

        ' Same range as A, but D does bounce non-numeric text back to intD through the spinner
        ' like the other boxes.
        If Val(txtD.Text) < 1 Or Val(txtD.Text) > 1000000000 Then
            txtD.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnD.Value = Val(txtD.Text)
        End If

    End Sub

    Private Sub txtVI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVI.KeyPress, txtVI.TextChanged

        txtVI.ForeColor = Color.Blue

        If IsNumeric(txtVI.Text) = False Then

            nupdnVI.Value = nupdnVI.Maximum
            nupdnVI.Value = intVI
            Exit Sub

        End If

        ' VI and VM share the same 1..5000000 limit. A and D accept 1..1000000000.
        If Val(txtVI.Text) < 1 Or Val(txtVI.Text) > 5000000 Then
            ' A value outside 1..5,000,000 stays red and nupdnVI keeps its previous value, so
            ' intVInew is unchanged.
            txtVI.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnVI.Value = Val(txtVI.Text)
        End If

    End Sub
    Private Sub txtVM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVM.KeyPress, txtVM.TextChanged

        txtVM.ForeColor = Color.Blue

        If IsNumeric(txtVM.Text) = False Then
            nupdnVM.Value = nupdnVM.Maximum
            nupdnVM.Value = intVM
            Exit Sub

        End If

        If Val(txtVM.Text) < 1 Or Val(txtVM.Text) > 5000000 Then
            txtVM.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnVM.Value = Val(txtVM.Text)
        End If
    End Sub
    Private Sub txtSL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSL.KeyPress, txtSL.TextChanged, txtSL.Click

        txtSL.ForeColor = Color.Blue

        ' Invalid text disables cmdSL. Only text within -5,000,000..5,000,000 updates intSLnew and
        ' enables cmdSL again. Click is handled too, so clicking the box rechecks it.
        If IsNumeric(txtSL.Text) = False Then
            txtSL.ForeColor = Color.Red
            cmdSL.Enabled = False
            Exit Sub
        End If
        If Val(txtSL.Text) < -5000000 Or Val(txtSL.Text) > 5000000 Then
            txtSL.ForeColor = Color.Red
            cmdSL.Enabled = False
        Else
            ' There is no spinner for SL, so intSLnew is written straight from Val of the text and
            ' the text stays blue. It never goes back to black in this handler.
            intSLnew = Val(txtSL.Text)
            cmdSL.Enabled = True
        End If

    End Sub
    Private Sub txtO1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO1.KeyPress, txtO1.TextChanged

        txtO1.ForeColor = Color.Blue


        ' Only the exact strings "0" or "1" are accepted, so CInt below cannot fail. Anything
        ' else, including "" or " 1", turns red and leaves iO1new at its last value.
        If Not txtO1.Text = "0" And Not txtO1.Text = "1" Then
            txtO1.ForeColor = Color.Red
        Else
            iO1new = CInt(txtO1.Text)
        End If

        ' This runs after either branch, so rejected text can still turn black. For example, with
        ' iO1 and iO1new both 1, typing "2" goes red and then black, because iO1new was left at 1.
        If iO1new = iO1 Then txtO1.ForeColor = Color.Black

    End Sub
    Private Sub txtO2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtO2.KeyPress, txtO2.TextChanged

        txtO2.ForeColor = Color.Blue

        ' Same exact "0"/"1" rule as txtO1. Rejected text leaves iO2new unchanged.
        If Not txtO2.Text = "0" And Not txtO2.Text = "1" Then
            txtO2.ForeColor = Color.Red
        Else
            iO2new = CInt(txtO2.Text)
        End If

        ' As with O1, rejected text turns black whenever the unchanged iO2new already equals iO2.
        If iO2new = iO2 Then txtO2.ForeColor = Color.Black
    End Sub

    Private Sub txtAF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAF.KeyPress, txtAF.TextChanged

        txtAF.ForeColor = Color.Blue

        If IsNumeric(txtAF.Text) = False Then
            nupdnAF.Value = nupdnAF.Maximum
            nupdnAF.Value = iAF
            Exit Sub
        End If

        ' AF accepts 1..1023. Since AC must be below AF, this upper bound is why AC's own limit
        ' stops at 1022.
        If Val(txtAF.Text) < 1 Or Val(txtAF.Text) > 1023 Then
            txtAF.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnAF.Value = Val(txtAF.Text)
        End If

    End Sub

    Private Sub txtAC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAC.KeyPress, txtAC.TextChanged

        txtAC.ForeColor = Color.Blue

        If IsNumeric(txtAC.Text) = False Then
            nupdnAC.Value = nupdnAC.Maximum
            nupdnAC.Value = iAC
            Exit Sub
        End If

        ' AC accepts 0..1022, one below AF's maximum. Text passing here can still turn red in
        ' nupdnAC_ValueChanged if it is not below the AF text currently shown.
        If Val(txtAC.Text) < 0 Or Val(txtAC.Text) > 1022 Then
            txtAC.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnAC.Value = Val(txtAC.Text)
        End If

    End Sub

    Private Sub txtAD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAD.KeyPress, txtAD.TextChanged

        txtAD.ForeColor = Color.Blue

        If IsNumeric(txtAD.Text) = False Then
            nupdnAD.Value = nupdnAD.Maximum
            nupdnAD.Value = iAD
            Exit Sub
        End If

        ' AD accepts 0..255. Anything outside stays red and leaves nupdnAD and iADnew as they
        ' were.
        If Val(txtAD.Text) < 0 Or Val(txtAD.Text) > 255 Then
            txtAD.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnAD.Value = Val(txtAD.Text)
        End If

    End Sub

    Private Sub txtAA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAA.KeyPress, txtAA.TextChanged

        txtAA.ForeColor = Color.Blue

        If IsNumeric(txtAA.Text) = False Then
            nupdnAA.Value = nupdnAA.Maximum
            nupdnAA.Value = iAA
            Exit Sub
        End If

        ' AA accepts 1..1000. Accepted text goes to nupdnAA, and the spinner handler then decides
        ' blue or black.
        If Val(txtAA.Text) < 1 Or Val(txtAA.Text) > 1000 Then
            txtAA.ForeColor = Color.Red
            Exit Sub
        Else
            nupdnAA.Value = Val(txtAA.Text)
        End If

    End Sub

    Private Sub chkAO1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAO1.CheckedChanged, chkAO2.CheckedChanged, chkAO4.CheckedChanged, chkAO8.CheckedChanged, chkAO16.CheckedChanged, chkAO32.CheckedChanged, chkAO64.CheckedChanged, chkAO128.CheckedChanged, chkAO256.CheckedChanged, chkAO512.CheckedChanged, chkAO1024.CheckedChanged

        fraAO.ForeColor = Color.Blue

        ' All eleven AO boxes share this handler, and intAOnew is rebuilt by BuildAttnOut on every
        ' toggle rather than adjusted per box. The frame colour therefore reflects the whole set
        ' of boxes.
        intAOnew = BuildAttnOut()

        If intAOnew = intAO Then fraAO.ForeColor = Color.Black

    End Sub

    Private Sub chkCI1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCI1.CheckedChanged, chkCI2.CheckedChanged

        fraCI.ForeColor = Color.Blue

        ' Each Tag is the box's bit in CI, as Recall reads it.
        iCInew = 0
        ' iCInew is recomputed from 0 on every change, so the result depends only on the boxes'
        ' current states. Each Tag is an Object added implicitly and must convert to a number, or
        ' this addition throws.
        If chkCI1.Checked Then iCInew += chkCI1.Tag
        If chkCI2.Checked Then iCInew += chkCI2.Tag

        If iCInew = iCI Then fraCI.ForeColor = Color.Black

    End Sub

    Private Sub txtPWM1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPWM1.KeyPress, txtPWM1.TextChanged, txtPWM2.KeyPress, txtPWM2.TextChanged, txtPWM3.KeyPress, txtPWM3.TextChanged, txtPWM4.KeyPress, txtPWM4.TextChanged

        fraPW.ForeColor = Color.Blue

        ' All four must be numeric; otherwise the frame turns red and strPWnew keeps its last value.
        If IsNumeric(txtPWM1.Text) = False Or IsNumeric(txtPWM2.Text) = False Or IsNumeric(txtPWM3.Text) = False Or IsNumeric(txtPWM4.Text) = False Then
            fraPW.ForeColor = Color.Red
            Exit Sub
        End If

        ' The same comma-separated form BuildPWMset parses.
        strPWnew = txtPWM1.Text & "," & txtPWM2.Text & "," & txtPWM3.Text & "," & txtPWM4.Text

        ' The match is textual, so entries "010" and "10" differ from strPW even when they are
        ' equal as numbers, and the frame stays blue.
        If strPWnew = strPW Then fraPW.ForeColor = Color.Black

    End Sub

End Class
