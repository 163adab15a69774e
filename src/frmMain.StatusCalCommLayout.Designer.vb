Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'nupdnLD
        '
        Me.nupdnLD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtLD
        '
        Me.txtLD.BackColor = System.Drawing.SystemColors.Window
        Me.txtLD.Location = New System.Drawing.Point(50, 88)
        Me.txtLD.Name = "txtLD"
        Me.txtLD.Size = New System.Drawing.Size(73, 20)
        Me.txtLD.TabIndex = 16
        Me.txtLD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLD, "Set position Lead Limit step count.")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(23, 91)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 13)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "LD"
        '
        'txtLL
        '
        Me.txtLL.BackColor = System.Drawing.SystemColors.Window
        Me.txtLL.Location = New System.Drawing.Point(50, 62)
        Me.txtLL.Name = "txtLL"
        Me.txtLL.ReadOnly = True
        Me.txtLL.Size = New System.Drawing.Size(88, 20)
        Me.txtLL.TabIndex = 13
        Me.txtLL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLL, "Position Lead/Lag  step count.")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(23, 65)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(19, 13)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "LL"
        '
        'nupdnCB
        '
        Me.nupdnCB.Location = New System.Drawing.Point(120, 36)
        Me.nupdnCB.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nupdnCB.Name = "nupdnCB"
        Me.nupdnCB.Size = New System.Drawing.Size(18, 20)
        Me.nupdnCB.TabIndex = 11
        Me.nupdnCB.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtCB
        '
        Me.txtCB.BackColor = System.Drawing.SystemColors.Window
        Me.txtCB.Location = New System.Drawing.Point(50, 36)
        Me.txtCB.Name = "txtCB"
        Me.txtCB.ReadOnly = True
        Me.txtCB.Size = New System.Drawing.Size(73, 20)
        Me.txtCB.TabIndex = 10
        Me.txtCB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCB, "Control bounds in full motor steps." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bounds of 1.1 will produce the greatest torque." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bounds of 1.7 will produce " & _
                "the greatest speed.")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(23, 39)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 13)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "CB"
        '
        'TabAccuSTATUS
        '
        Me.TabAccuSTATUS.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabAccuSTATUS.Controls.Add(Me.Label34)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST128)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST64)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST32)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST16)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST8)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST4)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST2)
        Me.TabAccuSTATUS.Controls.Add(Me.chkST1)
        Me.TabAccuSTATUS.Controls.Add(Me.txtST)
        Me.TabAccuSTATUS.Controls.Add(Me.Label24)
        Me.TabAccuSTATUS.Location = New System.Drawing.Point(4, 22)
        Me.TabAccuSTATUS.Name = "TabAccuSTATUS"
        Me.TabAccuSTATUS.Size = New System.Drawing.Size(531, 188)
        Me.TabAccuSTATUS.TabIndex = 2
        Me.TabAccuSTATUS.Text = "AccuStep Status"
        Me.TabAccuSTATUS.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label34.Location = New System.Drawing.Point(227, 25)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 15)
        Me.Label34.TabIndex = 17
        Me.Label34.Text = "Read Only"
        '
        'chkST128
        '
        Me.chkST128.AutoCheck = False
        Me.chkST128.AutoSize = True
        Me.chkST128.Location = New System.Drawing.Point(195, 167)
        Me.chkST128.Name = "chkST128"
        Me.chkST128.Size = New System.Drawing.Size(117, 17)
        Me.chkST128.TabIndex = 16
        Me.chkST128.Tag = "128"
        Me.chkST128.Text = "Calibration Finished"
        Me.chkST128.UseVisualStyleBackColor = True
        '
        'chkST64
        '
        Me.chkST64.AutoCheck = False
        Me.chkST64.AutoSize = True
        Me.chkST64.Location = New System.Drawing.Point(195, 149)
        Me.chkST64.Name = "chkST64"
        Me.chkST64.Size = New System.Drawing.Size(137, 17)
        Me.chkST64.TabIndex = 15
        Me.chkST64.Tag = "64"
        Me.chkST64.Text = "Encoder Resolution OK"
        Me.chkST64.UseVisualStyleBackColor = True
        '
        'chkST32
        '
        Me.chkST32.AutoCheck = False
        Me.chkST32.AutoSize = True
        Me.chkST32.Location = New System.Drawing.Point(195, 131)
        Me.chkST32.Name = "chkST32"
        Me.chkST32.Size = New System.Drawing.Size(129, 17)
        Me.chkST32.TabIndex = 14
        Me.chkST32.Tag = "32"
        Me.chkST32.Text = "Encoder Direction OK"
        Me.chkST32.UseVisualStyleBackColor = True
        '
        'chkST16
        '
        Me.chkST16.AutoCheck = False
        Me.chkST16.AutoSize = True
        Me.chkST16.Location = New System.Drawing.Point(195, 113)
        Me.chkST16.Name = "chkST16"
        Me.chkST16.Size = New System.Drawing.Size(73, 17)
        Me.chkST16.TabIndex = 13
        Me.chkST16.Tag = "16"
        Me.chkST16.Text = "AS Active"
        Me.chkST16.UseVisualStyleBackColor = True
        '
        'chkST8
        '
        Me.chkST8.AutoCheck = False
        Me.chkST8.AutoSize = True
        Me.chkST8.Location = New System.Drawing.Point(195, 95)
        Me.chkST8.Name = "chkST8"
        Me.chkST8.Size = New System.Drawing.Size(137, 17)
        Me.chkST8.TabIndex = 12
        Me.chkST8.Tag = "8"
        Me.chkST8.Text = "Locked Rotor Time Out"
        Me.chkST8.UseVisualStyleBackColor = True
        '
        'chkST4
        '
        Me.chkST4.AutoCheck = False
        Me.chkST4.AutoSize = True
        Me.chkST4.Location = New System.Drawing.Point(195, 77)
        Me.chkST4.Name = "chkST4"
        Me.chkST4.Size = New System.Drawing.Size(187, 17)
        Me.chkST4.TabIndex = 11
        Me.chkST4.Tag = "4"
        Me.chkST4.Text = "Position Error Counter at Maximum"
        Me.chkST4.UseVisualStyleBackColor = True
        '
        'chkST2
        '
        Me.chkST2.AutoCheck = False
        Me.chkST2.AutoSize = True
        Me.chkST2.Location = New System.Drawing.Point(195, 59)
        Me.chkST2.Name = "chkST2"
        Me.chkST2.Size = New System.Drawing.Size(148, 17)
        Me.chkST2.TabIndex = 10
        Me.chkST2.Tag = "2"
        Me.chkST2.Text = "Position Error >= Lag Limit"
        Me.chkST2.UseVisualStyleBackColor = True
        '
        'chkST1
        '
        Me.chkST1.AutoCheck = False
        Me.chkST1.AutoSize = True
        Me.chkST1.Location = New System.Drawing.Point(195, 41)
        Me.chkST1.Name = "chkST1"
        Me.chkST1.Size = New System.Drawing.Size(154, 17)
        Me.chkST1.TabIndex = 9
        Me.chkST1.Tag = "1"
        Me.chkST1.Text = "Position Error >= Lead Limit"
        Me.chkST1.UseVisualStyleBackColor = True
        '
        'txtST
        '
        Me.txtST.BackColor = System.Drawing.SystemColors.Window
        Me.txtST.Location = New System.Drawing.Point(324, 8)
        Me.txtST.Name = "txtST"
        Me.txtST.ReadOnly = True
        Me.txtST.Size = New System.Drawing.Size(73, 20)
        Me.txtST.TabIndex = 8
        Me.txtST.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtST, "DEC Byte Value (Read Only)")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(192, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(110, 13)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "AccuStep Status (ST)"
        '
        'TabAccuCAL
        '
        Me.TabAccuCAL.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabAccuCAL.Controls.Add(Me.Label30)
        Me.TabAccuCAL.Controls.Add(Me.TabConfigIO)
        Me.TabAccuCAL.Controls.Add(Me.cmdSC0)
        Me.TabAccuCAL.Controls.Add(Me.fraCAL)
        Me.TabAccuCAL.Location = New System.Drawing.Point(4, 22)
        Me.TabAccuCAL.Name = "TabAccuCAL"
        Me.TabAccuCAL.Size = New System.Drawing.Size(531, 188)
        Me.TabAccuCAL.TabIndex = 3
        Me.TabAccuCAL.Text = "Calibration"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(322, 129)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 13)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "User I/O States"
        '
        'TabConfigIO
        '
        Me.TabConfigIO.Controls.Add(Me.tpgInputs)
        Me.TabConfigIO.Controls.Add(Me.tpgOutputs)
        Me.TabConfigIO.Enabled = False
        Me.TabConfigIO.Location = New System.Drawing.Point(275, 18)
        Me.TabConfigIO.Name = "TabConfigIO"
        Me.TabConfigIO.SelectedIndex = 0
        Me.TabConfigIO.Size = New System.Drawing.Size(193, 105)
        Me.TabConfigIO.TabIndex = 28
        '
        'tpgInputs
        '
        Me.tpgInputs.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgInputs.Controls.Add(Me.txtI6)
        Me.tpgInputs.Controls.Add(Me.Label46)
        Me.tpgInputs.Controls.Add(Me.txtI5)
        Me.tpgInputs.Controls.Add(Me.Label45)
        Me.tpgInputs.Controls.Add(Me.txtI4)
        Me.tpgInputs.Controls.Add(Me.Label44)
        Me.tpgInputs.Controls.Add(Me.txtI3)
        Me.tpgInputs.Controls.Add(Me.Label33)
        Me.tpgInputs.Controls.Add(Me.txtI2)
        Me.tpgInputs.Controls.Add(Me.Label32)
        Me.tpgInputs.Controls.Add(Me.txtI1)
        Me.tpgInputs.Controls.Add(Me.Label11)
        Me.tpgInputs.Location = New System.Drawing.Point(4, 22)
        Me.tpgInputs.Name = "tpgInputs"
        Me.tpgInputs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgInputs.Size = New System.Drawing.Size(185, 79)
        Me.tpgInputs.TabIndex = 0
        Me.tpgInputs.Text = "Drive Inputs"
        Me.ToolTip1.SetToolTip(Me.tpgInputs, "State of valid input lines.")
        Me.tpgInputs.UseVisualStyleBackColor = True
        '
        'txtI6
        '
        Me.txtI6.BackColor = System.Drawing.SystemColors.Window
        Me.txtI6.Location = New System.Drawing.Point(145, 48)
        Me.txtI6.Name = "txtI6"
        Me.txtI6.ReadOnly = True
        Me.txtI6.Size = New System.Drawing.Size(26, 20)
        Me.txtI6.TabIndex = 11
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(96, 51)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(49, 13)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "Int Temp"
        '
        'txtI5
        '
        Me.txtI5.BackColor = System.Drawing.SystemColors.Window
        Me.txtI5.Location = New System.Drawing.Point(145, 31)
        Me.txtI5.Name = "txtI5"
        Me.txtI5.ReadOnly = True
        Me.txtI5.Size = New System.Drawing.Size(26, 20)
        Me.txtI5.TabIndex = 9
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(96, 34)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(44, 13)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Ana Pol"
        '
        'txtI4
        '
        Me.txtI4.BackColor = System.Drawing.SystemColors.Window
        Me.txtI4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtI4.Location = New System.Drawing.Point(145, 14)
        Me.txtI4.Name = "txtI4"
        Me.txtI4.ReadOnly = True
        Me.txtI4.Size = New System.Drawing.Size(26, 18)
        Me.txtI4.TabIndex = 7
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(96, 17)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 13)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "Analog"
        '
        'txtI3
        '
        Me.txtI3.BackColor = System.Drawing.SystemColors.Window
        Me.txtI3.Location = New System.Drawing.Point(64, 48)
        Me.txtI3.Name = "txtI3"
        Me.txtI3.ReadOnly = True
        Me.txtI3.Size = New System.Drawing.Size(26, 20)
        Me.txtI3.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(15, 51)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 13)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Enable"
        '
        'txtI2
        '
        Me.txtI2.BackColor = System.Drawing.SystemColors.Window
        Me.txtI2.Location = New System.Drawing.Point(64, 31)
        Me.txtI2.Name = "txtI2"
        Me.txtI2.ReadOnly = True
        Me.txtI2.Size = New System.Drawing.Size(26, 20)
        Me.txtI2.TabIndex = 3
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(15, 34)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(20, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Dir"
        '
        'txtI1
        '
        Me.txtI1.BackColor = System.Drawing.SystemColors.Window
        Me.txtI1.Location = New System.Drawing.Point(64, 14)
        Me.txtI1.Name = "txtI1"
        Me.txtI1.ReadOnly = True
        Me.txtI1.Size = New System.Drawing.Size(26, 20)
        Me.txtI1.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Step"
        '
        'tpgOutputs
        '
        Me.tpgOutputs.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgOutputs.Controls.Add(Me.txtO2)
        Me.tpgOutputs.Controls.Add(Me.Label67)
        Me.tpgOutputs.Controls.Add(Me.txtO1)
        Me.tpgOutputs.Controls.Add(Me.Label68)
        Me.tpgOutputs.Location = New System.Drawing.Point(4, 22)
        Me.tpgOutputs.Name = "tpgOutputs"
        Me.tpgOutputs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgOutputs.Size = New System.Drawing.Size(185, 79)
        Me.tpgOutputs.TabIndex = 1
        Me.tpgOutputs.Text = "Drive Outputs"
        Me.ToolTip1.SetToolTip(Me.tpgOutputs, "Writable outputs ports." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     0=False" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     1=True")
        Me.tpgOutputs.UseVisualStyleBackColor = True
        '
        'txtO2
        '
        Me.txtO2.BackColor = System.Drawing.SystemColors.Window
        Me.txtO2.Location = New System.Drawing.Point(60, 41)
        Me.txtO2.MaxLength = 1
        Me.txtO2.Name = "txtO2"
        Me.txtO2.Size = New System.Drawing.Size(26, 20)
        Me.txtO2.TabIndex = 31
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(11, 44)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(42, 13)
        Me.Label67.TabIndex = 30
        Me.Label67.Text = "En 10V"
        '
        'txtO1
        '
        Me.txtO1.BackColor = System.Drawing.SystemColors.Window
        Me.txtO1.Location = New System.Drawing.Point(60, 24)
        Me.txtO1.MaxLength = 1
        Me.txtO1.Name = "txtO1"
        Me.txtO1.Size = New System.Drawing.Size(26, 20)
        Me.txtO1.TabIndex = 29
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(11, 27)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(35, 13)
        Me.Label68.TabIndex = 28
        Me.Label68.Text = "Atten."
        '
        'cmdSC0
        '
        Me.cmdSC0.Location = New System.Drawing.Point(111, 148)
        Me.cmdSC0.Name = "cmdSC0"
        Me.cmdSC0.Size = New System.Drawing.Size(112, 27)
        Me.cmdSC0.TabIndex = 26
        Me.cmdSC0.Text = "Start Calibration"
        Me.ToolTip1.SetToolTip(Me.cmdSC0, "            Start Calibration using CT." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check ST in AccuStep Status for " & _
                "results.")
        Me.cmdSC0.UseVisualStyleBackColor = True
        '
        'fraCAL
        '
        Me.fraCAL.Controls.Add(Me.Label16)
        Me.fraCAL.Controls.Add(Me.txtCA2)
        Me.fraCAL.Controls.Add(Me.nupdnCA2)
        Me.fraCAL.Controls.Add(Me.Label21)
        Me.fraCAL.Controls.Add(Me.txtCA)
        Me.fraCAL.Controls.Add(Me.nupdnCT)
        Me.fraCAL.Controls.Add(Me.nupdnCA)
        Me.fraCAL.Controls.Add(Me.txtCT)
        Me.fraCAL.Controls.Add(Me.Label22)
        Me.fraCAL.Controls.Add(Me.Label23)
        Me.fraCAL.Controls.Add(Me.txtCC)
        Me.fraCAL.Controls.Add(Me.nupdnCC)
        Me.fraCAL.Location = New System.Drawing.Point(93, 18)
        Me.fraCAL.Name = "fraCAL"
        Me.fraCAL.Size = New System.Drawing.Size(154, 124)
        Me.fraCAL.TabIndex = 27
        Me.fraCAL.TabStop = False
        Me.fraCAL.Text = "Calibration"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(80, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(8, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = ","
        '
        'txtCA2
        '
        Me.txtCA2.BackColor = System.Drawing.SystemColors.Window
        Me.txtCA2.Location = New System.Drawing.Point(90, 27)
        Me.txtCA2.Name = "txtCA2"
        Me.txtCA2.ReadOnly = True
        Me.txtCA2.Size = New System.Drawing.Size(23, 20)
        Me.txtCA2.TabIndex = 24
        Me.txtCA2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCA2, "Set offset mode: 0=No Adjustment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            1=Equalize")
        '
        'nupdnCA2
        '
        Me.nupdnCA2.Location = New System.Drawing.Point(112, 27)
        Me.nupdnCA2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnCA2.Name = "nupdnCA2"
        Me.nupdnCA2.Size = New System.Drawing.Size(15, 20)
        Me.nupdnCA2.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(15, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 13)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "CA"
        '
        'txtCA
        '
        Me.txtCA.BackColor = System.Drawing.SystemColors.Window
        Me.txtCA.Location = New System.Drawing.Point(42, 27)
        Me.txtCA.Name = "txtCA"
        Me.txtCA.ReadOnly = True
        Me.txtCA.Size = New System.Drawing.Size(23, 20)
        Me.txtCA.TabIndex = 16
        Me.txtCA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCA, "Set calibration mode: 0=Fixed Time" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                   1=S" & _
                "haft Snap Minimization")
        '
        'nupdnCT
        '
        Me.nupdnCT.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnCT.Location = New System.Drawing.Point(112, 84)
        Me.nupdnCT.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nupdnCT.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupdnCT.Name = "nupdnCT"
        Me.nupdnCT.Size = New System.Drawing.Size(18, 20)
        Me.nupdnCT.TabIndex = 23
        Me.nupdnCT.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nupdnCA
        '
        Me.nupdnCA.Location = New System.Drawing.Point(64, 27)
        Me.nupdnCA.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnCA.Name = "nupdnCA"
        Me.nupdnCA.Size = New System.Drawing.Size(15, 20)
        Me.nupdnCA.TabIndex = 17
        Me.nupdnCA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nupdnCA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtCT
        '
        Me.txtCT.BackColor = System.Drawing.SystemColors.Window
        Me.txtCT.Location = New System.Drawing.Point(42, 84)
        Me.txtCT.Name = "txtCT"
        Me.txtCT.Size = New System.Drawing.Size(73, 20)
        Me.txtCT.TabIndex = 22
        Me.txtCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCT, "AccuStep Calibration Time (mSec.)")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(15, 57)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "CC"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 87)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "CT"
        '
        'txtCC
        '
        Me.txtCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtCC.Location = New System.Drawing.Point(42, 54)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.ReadOnly = True
        Me.txtCC.Size = New System.Drawing.Size(73, 20)
        Me.txtCC.TabIndex = 19
        Me.txtCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCC, "Calibration motor current.")
        '
        'nupdnCC
        '
        Me.nupdnCC.Location = New System.Drawing.Point(112, 54)
        Me.nupdnCC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnCC.Name = "nupdnCC"
        Me.nupdnCC.Size = New System.Drawing.Size(18, 20)
        Me.nupdnCC.TabIndex = 20
        Me.nupdnCC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tpgAnalog
        '
        Me.tpgAnalog.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgAnalog.Controls.Add(Me.fraAI)
        Me.tpgAnalog.Controls.Add(Me.fraAnaCts)
        Me.tpgAnalog.Controls.Add(Me.fraSource)
        Me.tpgAnalog.Controls.Add(Me.fraAM)
        Me.tpgAnalog.Location = New System.Drawing.Point(4, 22)
        Me.tpgAnalog.Name = "tpgAnalog"
        Me.tpgAnalog.Size = New System.Drawing.Size(604, 231)
        Me.tpgAnalog.TabIndex = 2
        Me.tpgAnalog.Text = "Analog Settings"
        Me.tpgAnalog.UseVisualStyleBackColor = True
        '
        'fraAI
        '
        Me.fraAI.Controls.Add(Me.txtAI)
        Me.fraAI.Location = New System.Drawing.Point(209, 50)
        Me.fraAI.Name = "fraAI"
        Me.fraAI.Size = New System.Drawing.Size(147, 47)
        Me.fraAI.TabIndex = 21
        Me.fraAI.TabStop = False
        Me.fraAI.Text = "Analog In (AI)"
        '
        'txtAI
        '
        Me.txtAI.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtAI.Location = New System.Drawing.Point(27, 19)
        Me.txtAI.Name = "txtAI"
        Me.txtAI.ReadOnly = True
        Me.txtAI.Size = New System.Drawing.Size(95, 20)
        Me.txtAI.TabIndex = 0
        Me.txtAI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAI, "Analog In (Cts - 10 bit)")
        '
        'fraAnaCts
        '
        Me.fraAnaCts.Controls.Add(Me.Label35)
        Me.fraAnaCts.Controls.Add(Me.txtAF)
        Me.fraAnaCts.Controls.Add(Me.nupdnAF)
        Me.fraAnaCts.Controls.Add(Me.nupdnAA)
        Me.fraAnaCts.Controls.Add(Me.txtAC)
        Me.fraAnaCts.Controls.Add(Me.Label38)
        Me.fraAnaCts.Controls.Add(Me.Label36)
        Me.fraAnaCts.Controls.Add(Me.txtAA)
        Me.fraAnaCts.Controls.Add(Me.nupdnAC)
        Me.fraAnaCts.Controls.Add(Me.nupdnAD)
        Me.fraAnaCts.Controls.Add(Me.txtAD)
        Me.fraAnaCts.Controls.Add(Me.Label37)
        Me.fraAnaCts.Location = New System.Drawing.Point(72, 50)
        Me.fraAnaCts.Name = "fraAnaCts"
        Me.fraAnaCts.Size = New System.Drawing.Size(116, 138)
        Me.fraAnaCts.TabIndex = 20
        Me.fraAnaCts.TabStop = False
        Me.fraAnaCts.Text = "Counts"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(5, 28)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(20, 13)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "AF"
        '
        'txtAF
        '
        Me.txtAF.BackColor = System.Drawing.SystemColors.Window
        Me.txtAF.Location = New System.Drawing.Point(31, 25)
        Me.txtAF.Name = "txtAF"
        Me.txtAF.Size = New System.Drawing.Size(56, 20)
        Me.txtAF.TabIndex = 0
        Me.txtAF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAF, "ADC Full-scale Count")
        '
        'nupdnAF
        '
        Me.nupdnAF.Location = New System.Drawing.Point(84, 25)
        Me.nupdnAF.Maximum = New Decimal(New Integer() {1023, 0, 0, 0})
        Me.nupdnAF.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnAF.Name = "nupdnAF"
        Me.nupdnAF.Size = New System.Drawing.Size(19, 20)
        Me.nupdnAF.TabIndex = 8
        Me.nupdnAF.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupdnAA
        '
        Me.nupdnAA.Location = New System.Drawing.Point(84, 105)
        Me.nupdnAA.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nupdnAA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnAA.Name = "nupdnAA"
        Me.nupdnAA.Size = New System.Drawing.Size(19, 20)
        Me.nupdnAA.TabIndex = 17
        Me.nupdnAA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtAC
        '
        Me.txtAC.BackColor = System.Drawing.SystemColors.Window
        Me.txtAC.Location = New System.Drawing.Point(31, 53)
        Me.txtAC.Name = "txtAC"
        Me.txtAC.Size = New System.Drawing.Size(56, 20)
        Me.txtAC.TabIndex = 9
        Me.txtAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAC, "ADC Center Count")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(5, 108)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(21, 13)
        Me.Label38.TabIndex = 16
        Me.Label38.Text = "AA"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(5, 56)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 13)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "AC"
        '
        'txtAA
        '
        Me.txtAA.BackColor = System.Drawing.SystemColors.Window
        Me.txtAA.Location = New System.Drawing.Point(31, 105)
        Me.txtAA.Name = "txtAA"
        Me.txtAA.Size = New System.Drawing.Size(56, 20)
        Me.txtAA.TabIndex = 15
        Me.txtAA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAA, "ADC Average, 1 to 1000")
        '
        'nupdnAC
        '
        Me.nupdnAC.Location = New System.Drawing.Point(84, 53)
        Me.nupdnAC.Maximum = New Decimal(New Integer() {1022, 0, 0, 0})
        Me.nupdnAC.Name = "nupdnAC"
        Me.nupdnAC.Size = New System.Drawing.Size(19, 20)
        Me.nupdnAC.TabIndex = 11
        Me.nupdnAC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupdnAD
        '
        Me.nupdnAD.Location = New System.Drawing.Point(84, 79)
        Me.nupdnAD.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupdnAD.Name = "nupdnAD"
        Me.nupdnAD.Size = New System.Drawing.Size(19, 20)
        Me.nupdnAD.TabIndex = 14
        Me.nupdnAD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtAD
        '
        Me.txtAD.BackColor = System.Drawing.SystemColors.Window
        Me.txtAD.Location = New System.Drawing.Point(31, 79)
        Me.txtAD.Name = "txtAD"
        Me.txtAD.Size = New System.Drawing.Size(56, 20)
        Me.txtAD.TabIndex = 12
        Me.txtAD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtAD, "ADC Deadband Count")
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 82)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(22, 13)
        Me.Label37.TabIndex = 13
        Me.Label37.Text = "AD"
        '
        'fraSource
        '
        Me.fraSource.Controls.Add(Me.radFUT2)
        Me.fraSource.Controls.Add(Me.RadFUT1)
        Me.fraSource.Location = New System.Drawing.Point(222, 194)
        Me.fraSource.Name = "fraSource"
        Me.fraSource.Size = New System.Drawing.Size(119, 24)
        Me.fraSource.TabIndex = 19
        Me.fraSource.TabStop = False
        Me.fraSource.Text = "Source"
        Me.fraSource.Visible = False
        '
        'radFUT2
        '
        Me.radFUT2.AutoSize = True
        Me.radFUT2.Location = New System.Drawing.Point(19, 52)
        Me.radFUT2.Name = "radFUT2"
        Me.radFUT2.Size = New System.Drawing.Size(77, 17)
        Me.radFUT2.TabIndex = 1
        Me.radFUT2.TabStop = True
        Me.radFUT2.Text = "A1 && PWM"
        Me.radFUT2.UseVisualStyleBackColor = True
        '
        'RadFUT1
        '
        Me.RadFUT1.AutoSize = True
        Me.RadFUT1.Checked = True
        Me.RadFUT1.Location = New System.Drawing.Point(19, 19)
        Me.RadFUT1.Name = "RadFUT1"
        Me.RadFUT1.Size = New System.Drawing.Size(63, 17)
        Me.RadFUT1.TabIndex = 0
        Me.RadFUT1.TabStop = True
        Me.RadFUT1.Text = "A1 && A2"
        Me.RadFUT1.UseVisualStyleBackColor = True
        '
        'fraAM
        '
        Me.fraAM.Controls.Add(Me.radAM3)
        Me.fraAM.Controls.Add(Me.radAM2)
        Me.fraAM.Controls.Add(Me.radAM1)
        Me.fraAM.Controls.Add(Me.radAM0)
        Me.fraAM.Location = New System.Drawing.Point(387, 50)
        Me.fraAM.Name = "fraAM"
        Me.fraAM.Size = New System.Drawing.Size(132, 122)
        Me.fraAM.TabIndex = 18
        Me.fraAM.TabStop = False
        Me.fraAM.Text = "Input Mode (AM)"
        Me.ToolTip1.SetToolTip(Me.fraAM, "ADC Input Mode")
        '
        'radAM3
        '
        Me.radAM3.AutoSize = True
        Me.radAM3.Location = New System.Drawing.Point(20, 107)
        Me.radAM3.Name = "radAM3"
        Me.radAM3.Size = New System.Drawing.Size(46, 17)
        Me.radAM3.TabIndex = 3
        Me.radAM3.TabStop = True
        Me.radAM3.Tag = "3"
        Me.radAM3.Text = "FUT"
        Me.radAM3.UseVisualStyleBackColor = True
        Me.radAM3.Visible = False
        '
        'radAM2
        '
        Me.radAM2.AutoSize = True
        Me.radAM2.Location = New System.Drawing.Point(20, 84)
        Me.radAM2.Name = "radAM2"
        Me.radAM2.Size = New System.Drawing.Size(77, 17)
        Me.radAM2.TabIndex = 2
        Me.radAM2.TabStop = True
        Me.radAM2.Tag = "2"
        Me.radAM2.Text = "-10V/+10V"
        Me.radAM2.UseVisualStyleBackColor = True
        '
        'radAM1
        '
        Me.radAM1.AutoSize = True
        Me.radAM1.Location = New System.Drawing.Point(20, 61)
        Me.radAM1.Name = "radAM1"
        Me.radAM1.Size = New System.Drawing.Size(53, 17)
        Me.radAM1.TabIndex = 1
        Me.radAM1.TabStop = True
        Me.radAM1.Tag = "1"
        Me.radAM1.Text = "0-10V"
        Me.radAM1.UseVisualStyleBackColor = True
        '
        'radAM0
        '
        Me.radAM0.AutoSize = True
        Me.radAM0.Checked = True
        Me.radAM0.Location = New System.Drawing.Point(20, 38)
        Me.radAM0.Name = "radAM0"
        Me.radAM0.Size = New System.Drawing.Size(47, 17)
        Me.radAM0.TabIndex = 0
        Me.radAM0.TabStop = True
        Me.radAM0.Tag = "0"
        Me.radAM0.Text = "0-5V"
        Me.radAM0.UseVisualStyleBackColor = True
        '
        'tpgComm
        '
        Me.tpgComm.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgComm.Controls.Add(Me.fraComm)
        Me.tpgComm.Location = New System.Drawing.Point(4, 22)
        Me.tpgComm.Name = "tpgComm"
        Me.tpgComm.Size = New System.Drawing.Size(604, 231)
        Me.tpgComm.TabIndex = 3
        Me.tpgComm.Text = "Comm. Settings"
        Me.tpgComm.UseVisualStyleBackColor = True
        '
        'fraComm
        '
        Me.fraComm.BackColor = System.Drawing.SystemColors.ControlLight
        Me.fraComm.Controls.Add(Me.fraES)
        Me.fraComm.Controls.Add(Me.nupdnBD)
        Me.fraComm.Controls.Add(Me.txtBD)
        Me.fraComm.Controls.Add(Me.fraQD)
        Me.fraComm.Controls.Add(Me.fraPY)
        Me.fraComm.Controls.Add(Me.fraEM)
        Me.fraComm.Controls.Add(Me.fraDG)
        Me.fraComm.Controls.Add(Me.fraCheckSum)
        Me.fraComm.Controls.Add(Me.fraContC)
        Me.fraComm.Controls.Add(Me.txtSerNo)
        Me.fraComm.Controls.Add(Me.txtPartNo)
        Me.fraComm.Controls.Add(Me.Label7)
        Me.fraComm.Controls.Add(Me.Label6)
        Me.fraComm.Controls.Add(Me.txtDN)
        Me.fraComm.Controls.Add(Me.Label5)
        Me.fraComm.Controls.Add(Me.Label1)
        Me.fraComm.Controls.Add(Me.Label3)
        Me.fraComm.Location = New System.Drawing.Point(3, 9)
        Me.fraComm.Name = "fraComm"
        Me.fraComm.Size = New System.Drawing.Size(598, 216)
        Me.fraComm.TabIndex = 1
        Me.fraComm.TabStop = False
        '
        'fraES
        '
        Me.fraES.Controls.Add(Me.radES3)
        Me.fraES.Controls.Add(Me.radES2)
        Me.fraES.Controls.Add(Me.radES1)
        Me.fraES.Controls.Add(Me.radES0)
        Me.fraES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraES.Location = New System.Drawing.Point(204, 103)
        Me.fraES.Name = "fraES"
        Me.fraES.Size = New System.Drawing.Size(388, 44)
        Me.fraES.TabIndex = 17
        Me.fraES.TabStop = False
        Me.fraES.Text = "Escape Mode"
        Me.fraES.Visible = False
        '
        'radES3
        '
        Me.radES3.AutoSize = True
        Me.radES3.Location = New System.Drawing.Point(273, 19)
        Me.radES3.Name = "radES3"
        Me.radES3.Size = New System.Drawing.Size(104, 17)
        Me.radES3.TabIndex = 5
        Me.radES3.Text = "Addressable Esc"
        Me.radES3.UseVisualStyleBackColor = True
        '
        'radES2
        '
        Me.radES2.AutoSize = True
        Me.radES2.Location = New System.Drawing.Point(151, 19)
        Me.radES2.Name = "radES2"
        Me.radES2.Size = New System.Drawing.Size(117, 17)
        Me.radES2.TabIndex = 4
        Me.radES2.Text = "Addressable <Ctl>E"
        Me.radES2.UseVisualStyleBackColor = True
        '
        'radES1
        '
        Me.radES1.AutoSize = True
        Me.radES1.Checked = True
        Me.radES1.Location = New System.Drawing.Point(73, 19)
        Me.radES1.Name = "radES1"
        Me.radES1.Size = New System.Drawing.Size(76, 17)
        Me.radES1.TabIndex = 3
        Me.radES1.TabStop = True
        Me.radES1.Text = "Esc(DFLT)"
        Me.radES1.UseVisualStyleBackColor = True
        '
        'radES0
        '
        Me.radES0.AutoSize = True
        Me.radES0.Location = New System.Drawing.Point(13, 19)
        Me.radES0.Name = "radES0"
        Me.radES0.Size = New System.Drawing.Size(59, 17)
        Me.radES0.TabIndex = 2
        Me.radES0.Text = "<Ctrl>E"
        Me.radES0.UseVisualStyleBackColor = True
        '
        'nupdnBD
        '
        Me.nupdnBD.Location = New System.Drawing.Point(128, 20)
        Me.nupdnBD.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nupdnBD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnBD.Name = "nupdnBD"
        Me.nupdnBD.Size = New System.Drawing.Size(19, 20)
        Me.nupdnBD.TabIndex = 7
        Me.nupdnBD.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'txtBD
        '
        Me.txtBD.BackColor = System.Drawing.SystemColors.Window
        Me.txtBD.Location = New System.Drawing.Point(44, 20)
        Me.txtBD.Name = "txtBD"
        Me.txtBD.ReadOnly = True
        Me.txtBD.Size = New System.Drawing.Size(86, 20)
        Me.txtBD.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtBD, "Note: Power cycle required after set before new baud rate takes effect.")
        '
        'fraQD
        '
        Me.fraQD.Controls.Add(Me.radQDdis)
        Me.fraQD.Controls.Add(Me.radQDenb)
        Me.fraQD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraQD.Location = New System.Drawing.Point(9, 107)
        Me.fraQD.Name = "fraQD"
        Me.fraQD.Size = New System.Drawing.Size(183, 44)
        Me.fraQD.TabIndex = 14
        Me.fraQD.TabStop = False
        Me.fraQD.Text = "Queued"
        '
        'radQDdis
        '
        Me.radQDdis.AutoSize = True
        Me.radQDdis.Checked = True
        Me.radQDdis.Location = New System.Drawing.Point(121, 12)
        Me.radQDdis.Name = "radQDdis"
        Me.radQDdis.Size = New System.Drawing.Size(60, 17)
        Me.radQDdis.TabIndex = 3
        Me.radQDdis.TabStop = True
        Me.radQDdis.Text = "Disable"
        Me.radQDdis.UseVisualStyleBackColor = True
        '
        'radQDenb
        '
        Me.radQDenb.AutoSize = True
        Me.radQDenb.Location = New System.Drawing.Point(61, 12)
        Me.radQDenb.Name = "radQDenb"
        Me.radQDenb.Size = New System.Drawing.Size(58, 17)
        Me.radQDenb.TabIndex = 2
        Me.radQDenb.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.radQDenb, "Will respond to the address ""^"" in party mode.")
        Me.radQDenb.UseVisualStyleBackColor = True
        '
        'fraPY
        '
        Me.fraPY.Controls.Add(Me.radPYdis)
        Me.fraPY.Controls.Add(Me.radPYenb)
        Me.fraPY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPY.Location = New System.Drawing.Point(9, 58)
        Me.fraPY.Name = "fraPY"
        Me.fraPY.Size = New System.Drawing.Size(183, 44)
        Me.fraPY.TabIndex = 13
        Me.fraPY.TabStop = False
        Me.fraPY.Text = "Party Mode"
        '
        'radPYdis
        '
        Me.radPYdis.AutoSize = True
        Me.radPYdis.Checked = True
        Me.radPYdis.Location = New System.Drawing.Point(121, 16)
        Me.radPYdis.Name = "radPYdis"
        Me.radPYdis.Size = New System.Drawing.Size(60, 17)
        Me.radPYdis.TabIndex = 3
        Me.radPYdis.TabStop = True
        Me.radPYdis.Text = "Disable"
        Me.radPYdis.UseVisualStyleBackColor = True
        '
        'radPYenb
        '
        Me.radPYenb.AutoSize = True
        Me.radPYenb.Location = New System.Drawing.Point(61, 16)
        Me.radPYenb.Name = "radPYenb"
        Me.radPYenb.Size = New System.Drawing.Size(58, 17)
        Me.radPYenb.TabIndex = 2
        Me.radPYenb.Text = "Enable"
        Me.radPYenb.UseVisualStyleBackColor = True
        '
        'fraEM
        '
        Me.fraEM.Controls.Add(Me.nupdnEM)
        Me.fraEM.Controls.Add(Me.txtEM)
        Me.fraEM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEM.Location = New System.Drawing.Point(441, 9)
        Me.fraEM.Name = "fraEM"
        Me.fraEM.Size = New System.Drawing.Size(151, 49)
        Me.fraEM.TabIndex = 12
        Me.fraEM.TabStop = False
        Me.fraEM.Text = "Echo Mode"
        '
        'nupdnEM
        '
        Me.nupdnEM.Location = New System.Drawing.Point(128, 20)
        Me.nupdnEM.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nupdnEM.Name = "nupdnEM"
        Me.nupdnEM.Size = New System.Drawing.Size(17, 20)
        Me.nupdnEM.TabIndex = 1
        Me.nupdnEM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtEM
        '
        Me.txtEM.BackColor = System.Drawing.SystemColors.Window
        Me.txtEM.Location = New System.Drawing.Point(15, 20)
        Me.txtEM.Name = "txtEM"
        Me.txtEM.ReadOnly = True
        Me.txtEM.Size = New System.Drawing.Size(115, 20)
        Me.txtEM.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtEM, "Echo Mode: 0(default)=Full Duplex" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    1=Half Duplex" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "           " & _
                "         2=List/Print Only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    3=Queue Immediate  Command Ec" & _
                "ho" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'fraDG
        '
        Me.fraDG.Controls.Add(Me.radDGdis)
        Me.fraDG.Controls.Add(Me.radDGenb)
        Me.fraDG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDG.Location = New System.Drawing.Point(9, 159)
        Me.fraDG.Name = "fraDG"
        Me.fraDG.Size = New System.Drawing.Size(183, 44)
        Me.fraDG.TabIndex = 11
        Me.fraDG.TabStop = False
        Me.fraDG.Text = "Global Response"
        '
        'radDGdis
        '
        Me.radDGdis.AutoSize = True
        Me.radDGdis.Checked = True
        Me.radDGdis.Location = New System.Drawing.Point(121, 16)
        Me.radDGdis.Name = "radDGdis"
        Me.radDGdis.Size = New System.Drawing.Size(60, 17)
        Me.radDGdis.TabIndex = 1
        Me.radDGdis.TabStop = True
        Me.radDGdis.Text = "Disable"
        Me.radDGdis.UseVisualStyleBackColor = True
        '
        'radDGenb
        '
        Me.radDGenb.AutoSize = True
        Me.radDGenb.Location = New System.Drawing.Point(61, 16)
        Me.radDGenb.Name = "radDGenb"
        Me.radDGenb.Size = New System.Drawing.Size(58, 17)
        Me.radDGenb.TabIndex = 0
        Me.radDGenb.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.radDGenb, "Note: Only one device on the communications bus should be set to 'Enabled'.")
        Me.radDGenb.UseVisualStyleBackColor = True
        '
        'fraCheckSum
        '
        Me.fraCheckSum.Controls.Add(Me.radCK2)
        Me.fraCheckSum.Controls.Add(Me.radCK1)
        Me.fraCheckSum.Controls.Add(Me.radCKoff)
        Me.fraCheckSum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCheckSum.Location = New System.Drawing.Point(203, 54)
        Me.fraCheckSum.Name = "fraCheckSum"
        Me.fraCheckSum.Size = New System.Drawing.Size(217, 43)
        Me.fraCheckSum.TabIndex = 10
        Me.fraCheckSum.TabStop = False
        Me.fraCheckSum.Text = "Check Sum"
        '
        'radCK2
        '
        Me.radCK2.AutoSize = True
        Me.radCK2.Location = New System.Drawing.Point(132, 19)
        Me.radCK2.Name = "radCK2"
        Me.radCK2.Size = New System.Drawing.Size(61, 17)
        Me.radCK2.TabIndex = 2
        Me.radCK2.Text = "Mode 2"
        Me.ToolTip1.SetToolTip(Me.radCK2, "ACK/NAK Checksum only")
        Me.radCK2.UseVisualStyleBackColor = True
        '
        'radCK1
        '
        Me.radCK1.AutoSize = True
        Me.radCK1.Location = New System.Drawing.Point(69, 19)
        Me.radCK1.Name = "radCK1"
        Me.radCK1.Size = New System.Drawing.Size(61, 17)
        Me.radCK1.TabIndex = 1
        Me.radCK1.Text = "Mode 1"
        Me.ToolTip1.SetToolTip(Me.radCK1, "ACK/NAK Checksum & Error")
        Me.radCK1.UseVisualStyleBackColor = True
        '
        'radCKoff
        '
        Me.radCKoff.AutoSize = True
        Me.radCKoff.Checked = True
        Me.radCKoff.Location = New System.Drawing.Point(8, 19)
        Me.radCKoff.Name = "radCKoff"
        Me.radCKoff.Size = New System.Drawing.Size(39, 17)
        Me.radCKoff.TabIndex = 0
        Me.radCKoff.TabStop = True
        Me.radCKoff.Text = "Off"
        Me.radCKoff.UseVisualStyleBackColor = True
        '
        'fraContC
        '
        Me.fraContC.Controls.Add(Me.radCntCaddy)
        Me.fraContC.Controls.Add(Me.radCntCdis)
        Me.fraContC.Controls.Add(Me.radCntCenb)
        Me.fraContC.ForeColor = System.Drawing.SystemColors.ControlText
        End Sub

End Class
