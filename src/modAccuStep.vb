''' <summary>
''' State shared by the forms: each drive setting XX with its edited value XXnew, the value
''' before the last write XXprev and its default XXdef, plus the helpers frmMain calls.
''' </summary>
Public Module modAccuStep

    ' Message terminator: CR, or LF in party mode.
    Public iMsgTerm As Integer = 13
    ' Number of binary digits Dec2Bin gives.
    Public MAXPOWER As Integer = 8

    Public strEMarray() As String = {"Full Duplex", "Half Duplex", "List/Print Only", "Queue Immediate Command Echo", "Echo Mode 4"}
    ' Index 0 is unused; 1 to 5 match the drive's BD codes 48, 96, 19, 38 and 11.
    Public strBDarray() As String = {"", "4800", "9600", "19200", "38400", "115200"}
    ' Microstep value at each position of nupdnMSEL, the inverse of MSELlookUPtbl.
    Public iMSELarray() As Integer = {2, 4, 8, 16, 32, 64, 128, 256, 5, 10, 25, 50, 125, 250, 1, 180, 100, 127, 200, 108}

    ' Application firmware files shipped beside the program.
    Public strCFGappname As String = "ASC_1_0_05.hex"
    Public strASMappname As String = "ASM_1_0_05.hex"
    Public strASTappname As String = "AST_1_0_05.hex"
    Public strASOappname As String = "ASO_1_0_05.hex"
    Public strASVappname As String = "ASV_1_0_05.hex"

    Public blnAutoScaleLive As Boolean
    Public blnCAduelArg As Boolean
    Public blnCKenb As Boolean
    Public blnCWvalid As Boolean
    Public blnDEBUG As Boolean
    Public blnDLwinEnb As Boolean
    Public blnFactory As Boolean
    Public blnHideProgBar As Boolean
    Public blnShowAppChangeWarning As Boolean
    Public clrPlotBackColor As Color
    Public clrPlotPlotColor As Color
    Public encEncoding As Text.Encoding
    Public iAA, iAAnew, iAAprev As Integer, iAAdef As Integer = 100
    Public iAC, iACnew, iACprev As Integer, iACdef As Integer = 512
    Public iAD, iADnew, iADprev As Integer, iADdef As Integer = 2
    Public iAF, iAFnew, iAFprev As Integer, iAFdef As Integer = 1023
    Public iAI As Integer
    Public iAM, iAMnew, iAMprev As Integer, iAMdef As Integer = 0
    Public iAS, iASnew, iASprev As Integer, iASdef As Integer = 1
    Public iCA, iCAnew, iCAprev As Integer, iCAdef As Integer = 0
    Public iCA2, iCA2new, iCA2prev As Integer, iCA2def As Integer = 0
    Public iCB, iCBnew, iCBprev As Integer, iCBdef As Integer = 1
    Public iCC, iCCnew, iCCprev As Integer, iCCdef As Integer = 25
    Public iCE, iCEnew, iCEprev As Integer, iCEdef As Integer = 1
    Public iCI, iCInew, iCIprev As Integer, iCIdef As Integer = 0
    Public iCK, iCKnew, iCKprev As Integer, iCKdef As Integer = 0
    Public iCM, iCMnew, iCMprev As Integer, iCMdef As Integer = 0
    Public iCW, iCWnew, iCWprev As Integer, iCWdef As Integer = 0
    Public iDD, iDDnew, iDDprev As Integer, iDDdef As Integer = 0
    Public iDE, iDEnew, iDEprev As Integer, iDEdef As Integer = 0
    Public iDG, iDGnew, iDGprev As Integer, iDGdef As Integer = 0
    Public iDataBits As Integer
    Public iEL, iELnew, iELprev As Integer, iELdef As Integer = 1000
    Public iEM, iEMnew, iEMprev As Integer, iEMdef As Integer = 0
    Public iES, iESnew, iESprev As Integer, iESdef As Integer = 1
    Public iFE, iFEnew, iFEprev As Integer, iFEdef As Integer = 0
    Public iFM, iFMnew, iFMprev As Integer, iFMdef As Integer = 2
    Public iFX, iFXnew, iFXprev As Integer, iFXdef As Integer = 0
    Public iHC, iHCnew, iHCprev As Integer, iHCdef As Integer = 5
    Public iI4 As Integer
    Public iID, iIDnew, iIDprev As Integer, iIDdef As Integer = 0
    Public iLR As Integer
    Public iMSEL, iMSELnew, iMSELprev As Integer, iMSELdef As Integer = 256
    Public iMV, iMVprev As Integer
    Public iO1, iO1new, iO1prev As Integer, iO1def As Integer = 0
    Public iO2, iO2new, iO2prev As Integer, iO2def As Integer = 0
    Public iOPT1 As Integer
    Public iOPT2 As Integer
    Public iOPT3 As Integer
    Public iPW1 As Integer
    Public iPW2 As Integer
    Public iPW3 As Integer
    Public iPW4 As Integer
    Public iPY, iPYnew, iPYprev As Integer, iPYdef As Integer = 0
    Public iQD, iQDnew, iQDprev As Integer, iQDdef As Integer = 0
    Public iRC, iRCnew, iRCprev As Integer, iRCdef As Integer = 25
    Public iSD, iSDnew, iSDprev As Integer, iSDdef As Integer = 0
    Public iSP, iSPnew, iSPprev As Integer, iSPdef As Integer = 1
    Public iSS, iSSnew, iSSprev As Integer, iSSdef As Integer = 0
    Public iST As Integer
    Public iT As Integer
    Public iTQ, iTQnew, iTQprev As Integer
    Public iTimed_Out As Integer
    Public iVC, iVCprev As Integer
    Public intA, intAnew, intAprev As Integer, intAdef As Integer = 1000000
    Public intAO, intAOnew, intAOprev As Integer, intAOdef As Integer = 0
    Public intBD, intBDnew, intBDprev As Integer, intBDdef As Integer = 96
    Public intD, intDnew, intDprev As Integer, intDdef As Integer = 1000000
    Public intHT, intHTnew, intHTprev As Integer, intHTdef As Integer = 500
    Public intLD, intLDnew, intLDprev As Integer, intLDdef As Integer = 0
    Public intLG, intLGnew, intLGprev As Integer, intLGdef As Integer = 0
    Public intLL As Integer
    Public intMF, intMFnew, intMFprev As Integer, intMFdef As Integer = 0
    Public intPress As Integer
    Public intSL, intSLnew, intSLprev As Integer, intSLdef As Integer = 0
    Public intV, intVprev As Integer
    Public intVI, intVInew, intVIprev As Integer, intVIdef As Integer = 1000
    Public intVM, intVMnew, intVMprev As Integer, intVMdef As Integer = 768000
    Public lBaud As Long
    Public lngHistoryTime As Long
    Public lngPortTimeOut As Long
    Public parParity As IO.Ports.Parity
    Public stpStopBits As IO.Ports.StopBits
    Public strAV As String
    Public strBV As String
    Public strCMDline As String
    Public strCurAppVer As String
    Public strDN, strDNnew, strDNprev As String, strDNdef As String = "A"
    Public strInstDir As String
    Public strMU, strMUnew, strMUprev As String, strMUdef As String = "0"
    Public strOPT, strOPTnew, strOPTprev As String, strOPTdef As String = ""
    Public strPN, strPNnew, strPNprev As String
    Public strPW, strPWnew, strPWprev As String, strPWdef As String = ""
    Public strSN, strSNnew, strSNprev As String
    Public strLastReply As String
    Public strUSERappname As String
    Public u16CT, u16CTnew, u16CTprev As UShort, u16CTdef As UShort = 200
    Public u16LT, u16LTnew, u16LTprev As UShort, u16LTdef As UShort = 200
    Public u16MT, u16MTnew, u16MTprev As UShort, u16MTdef As UShort = 0

    ''' <summary>
    ''' Waits ms milliseconds on frmMain's one-shot tDelay timer while the UI keeps running.
    ''' </summary>
    Public Sub msDelay(ByVal ms As Integer)
        iTimed_Out = 0
        frmMain.tDelay.Interval = ms
        frmMain.tDelay.Enabled = True
        Do Until iTimed_Out = -1
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>
    ''' Two's complement of the sum of the character codes, kept to 7 bits and Or'ed with iMask.
    ''' </summary>
    Public Function CaclCHK_SUM(ByVal strMsg As String, ByVal iMask As Integer) As Integer
        Dim iSum As Integer = 0
        For iCNTR As Integer = 1 To Len(strMsg)
            iSum += Asc(Mid(strMsg, iCNTR, 1))
        Next
        Return (-iSum And 127) Or iMask
    End Function

    ''' <summary>
    ''' n in binary with exactly MAXPOWER digits.
    ''' </summary>
    Public Function Dec2Bin(ByVal n As Integer) As String
        Return Strings.Right(New String("0"c, MAXPOWER) & Convert.ToString(n, 2), MAXPOWER)
    End Function

End Module

''' <summary>
''' Checksum framing: the bytes serWrite sends, and the raw bytes serRead receives.
''' </summary>
Public Class wCK_Byte
    Public bVal() As Byte

    ' Body bytes, then the checksum byte, then the terminator byte.
    Public Sub SetBytes(ByVal strBody As String, ByVal iCheckSum As Integer, ByVal iTerm As Integer)
        ReDim bVal(Len(strBody) + 1)
        For iCNTR As Integer = 0 To Len(strBody) - 1
            bVal(iCNTR) = Asc(strBody.Chars(iCNTR))
        Next
        bVal(Len(strBody)) = iCheckSum
        bVal(Len(strBody) + 1) = iTerm
    End Sub

    ' Every byte waiting on the port, one Chr per byte, so bytes above 127 survive.
    Public Function ReadBytes() As String
        Dim bIn(frmMain.SerialPort1.BytesToRead - 1) As Byte
        frmMain.SerialPort1.Read(bIn, 0, bIn.Length)
        Dim strIn As New Text.StringBuilder
        For Each b As Byte In bIn
            strIn.Append(Chr(b))
        Next
        Return strIn.ToString
    End Function
End Class

''' <summary>
''' One Intel HEX record, :LLAAAATT data CC.
''' </summary>
Public Class IntelHEXrec
    Public Address As Integer
    Private strData As String

    Public Sub New(ByVal strLine As String)
        Address = CInt("&H" & Mid(strLine, 4, 4))
        strData = UCase(Mid(strLine, 10, CInt("&H" & Mid(strLine, 2, 2)) * 2))
    End Sub

    ' Data byte i as two upper-case hex digits.
    Public ReadOnly Property Item(ByVal i As Integer) As String
        Get
            Return Mid(strData, i * 2 + 1, 2)
        End Get
    End Property
End Class
