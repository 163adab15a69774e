' Reads the controller's input (I) and output (O) configuration settings over the serial link and
' shows each value in its matching text box. Each query is sent, given a fixed delay to be
' answered, then read back with the echoed command text removed by StripPrompt. Two replies are
' joined with ", " and split by character position. The I4 value is instead converted to a number
' and shown zero-padded.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Sub ReadConfigInputs()
        Dim iPos As Short
        Dim sRespon As String = ""
        iPos = 0
        '
        'Query for the distance and acceleration settings - MSG#8
        serWrite("PR I1,I2,I3,I5,I6,I7,I8,I9" & Chr(iMsgTerm))
        ' The delay before serRead gives the controller time to reply; the same command text is
        ' passed to StripPrompt so it can be removed from the reply.
        msDelay(250)
        sRespon = StripPrompt(serRead(), "PR I1,I2,I3,I5,I6,I7,I8,I9", False)
        '
        'Query for the speed and wait settings - MSG#9
        serWrite("PR I10,I11,I12,I13,I14" & Chr(iMsgTerm))
        msDelay(200)
        ' Joining with ", " keeps the three-character spacing across both replies, so I10 is read
        ' at position 25 (1 + 8 × 3).
        sRespon = sRespon & ", " & StripPrompt(serRead(), "PR I10,I11,I12,I13,I14", False)
        '
        'Query the Return to Zero value
        serWrite("PR I4" & Chr(iMsgTerm))
        msDelay(150)
        ' CInt needs a numeric reply. Format pads the value to four digits, so 25 shows as "0025".
        iI4 = CInt(StripPrompt(serRead(), "PR I4", False))
        txtI4.Text = Format(iI4, "0000")
        '
        txtI1.Text = Microsoft.VisualBasic.Left(sRespon, 1)
        iPos = iPos + 4
        txtI2.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI3.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI5.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI6.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI7.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI8.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI9.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI10.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI11.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI12.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI13.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtI14.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
    End Sub

    Sub ReadConfigOutputs()
        Dim sRespon As String = ""
        Dim iPos As Short
        iPos = 0
        '
        'query for outputs 1 thru 9 - MSG#10
        serWrite("PR o1,o2,o3,o4,o5,o6,o7,o8,o9" & Chr(iMsgTerm))
        msDelay(250)
        sRespon = StripPrompt(serRead(), "PR o1,o2,o3,o4,o5,o6,o7,o8,o9", False)
        '
        'query for the outputs 10 thru 14 - Msg#11
        serWrite("PR o10,o11,o12,o13,o14" & Chr(iMsgTerm))
        msDelay(200)
        ' As with the inputs, joining with ", " puts O10 at position 28 (1 + 9 × 3).
        sRespon = sRespon & ", " & StripPrompt(serRead(), "PR o10,o11,o12,o13,o14", False)
        txtO1.Text = Microsoft.VisualBasic.Left(sRespon, 1)
        iPos = iPos + 4
        ' Only O1 and O2 have their text colour reset to black here.
        txtO1.ForeColor = Color.Black
        txtO2.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO2.ForeColor = Color.Black
        txtO3.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO4.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO5.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO6.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO7.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO8.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO9.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO10.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO11.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO12.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO13.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
        txtO14.Text = Mid(sRespon, iPos, 1)
        iPos = iPos + 3
    End Sub

End Class
