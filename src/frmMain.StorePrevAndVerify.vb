Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Every setting needs a matching line here, or undo cannot restore it.
    ''' </summary>
    Public Sub StorePrev()
        'move all assigned values into the _prev variables so that we can restore then 
        'undo moves from GUI to memory 
        '-------------------------------------------------
        intBDprev = intBD
        iCEprev = iCE
        iCKprev = iCK
        iDGprev = iDG
        strDNprev = strDN
        iEMprev = iEM
        strPNprev = strPN
        iPYprev = iPY
        iQDprev = iQD
        strSNprev = strSN
        iESprev = iES
        iDEprev = iDE
        intHTprev = intHT
        iRCprev = iRC
        iHCprev = iHC
        iMSELprev = iMSEL
        intAprev = intA
        intDprev = intD
        u16MTprev = u16MT
        iMVprev = iMV
        intVprev = intV
        iVCprev = iVC
        intVIprev = intVI
        intVMprev = intVM
        intVMprev = intVM
        iFEprev = iFE
        iFMprev = iFM
        iCMprev = iCM
        iCWprev = iCW
        iSDprev = iSD
        iIDprev = iID
        iDDprev = iDD
        intAOprev = intAO
        iCIprev = iCI
        iSPprev = iSP
        iASprev = iAS
        iELprev = iEL
        iFXprev = iFX
        iCAprev = iCA
        iCCprev = iCC
        u16CTprev = u16CT
        iCBprev = iCB
        intLDprev = intLD
        intLGprev = intLG
        u16LTprev = u16LT
        strMUprev = strMU
        intMFprev = intMF
        iTQprev = iTQ
        iSSprev = iSS
        iCA2prev = iCA2
        iAFprev = iAF
        iACprev = iAC
        iADprev = iAD
        iAAprev = iAA
        iAMprev = iAM
        iO1prev = iO1
        iO2prev = iO2
        strPWprev = strPW
        strOPTprev = strOPT
        strPNprev = strPN
        strSNprev = strSN
        '-------------------------------------------------
    End Sub

    Private Function VerifyWrite(ByVal strWRstring As String, Optional ByVal blnEcho As Boolean = True) As Color
        'returns the color that should be given to a PROGRAM element such as intPIO with a verify that follows the write to that element
        'If parameter blnEcho Then COL = OrangeRed Value is at current verified threshholds and no '?' detected in the serial responce 
        'If parameter blnEcho Then COL = Red Value is at verified threshholds but '?' detected in the serial responce 
        'If Not parameter blnEcho Then We are verifying a write that we know should match ie firmware version
        '-------------------------------------------------
        Dim intI As Int16 = 0
        Dim strWR As String = serRead() 'read serial response text to see which threshholds were written at and fetched
        ' clrVerifyCOL is returned unchanged when the text is found and no '?' appears. With
        ' blnEcho False, a missing text leaves it unchanged too.
        Dim COL As Color = clrVerifyCOL  'the color of the LED that will function as an echo if the parameter blnEcho = True 

        'VERIFY, output value = verifed value, may be an echo also

        'If we are verifing a data value that must be present in the response then if it is not there COL = color that will be a error flag
        intI = CShort(InStr(strWR, strWRstring))
        ' InStr is 1-based and gives 0 when the text is absent. An empty strWRstring gives 1, so
        ' it never sets OrangeRed. CShort throws OverflowException if the match lies past position
        ' 32767.
        If intI = 0 And blnEcho Then
            'Data in the Program maybe it is change by the user, or not so we do not know if changed value has been written or not untill we call all the values (fullyVerify)
            COL = System.Drawing.Color.OrangeRed
        End If

        'A ? in the response to a value is a error and we want to know about it
        intI = 0
        ' This check runs after the echo check, so a '?' anywhere in the reply makes the result
        ' Red, even if OrangeRed was set or blnEcho is False.
        intI = CShort(InStr(strWR, "?"))
        If intI > 0 Then
            COL = System.Drawing.Color.Red
        End If
        'Return the verified color
        Return COL
        '-------------------------------------------------
    End Function
End Class
