Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.fraContC.Location = New System.Drawing.Point(204, 9)
        Me.fraContC.Name = "fraContC"
        Me.fraContC.Size = New System.Drawing.Size(217, 43)
        Me.fraContC.TabIndex = 9
        Me.fraContC.TabStop = False
        Me.fraContC.Text = "Control-C Behavior"
        '
        'radCntCaddy
        '
        Me.radCntCaddy.AutoSize = True
        Me.radCntCaddy.Location = New System.Drawing.Point(131, 19)
        Me.radCntCaddy.Name = "radCntCaddy"
        Me.radCntCaddy.Size = New System.Drawing.Size(83, 17)
        Me.radCntCaddy.TabIndex = 2
        Me.radCntCaddy.Text = "Addressable"
        Me.ToolTip1.SetToolTip(Me.radCntCaddy, "Party Mode")
        Me.radCntCaddy.UseVisualStyleBackColor = True
        '
        'radCntCdis
        '
        Me.radCntCdis.AutoSize = True
        Me.radCntCdis.Location = New System.Drawing.Point(68, 19)
        Me.radCntCdis.Name = "radCntCdis"
        Me.radCntCdis.Size = New System.Drawing.Size(60, 17)
        Me.radCntCdis.TabIndex = 1
        Me.radCntCdis.Text = "Disable"
        Me.radCntCdis.UseVisualStyleBackColor = True
        '
        'radCntCenb
        '
        Me.radCntCenb.AutoSize = True
        Me.radCntCenb.Checked = True
        Me.radCntCenb.Location = New System.Drawing.Point(7, 19)
        Me.radCntCenb.Name = "radCntCenb"
        Me.radCntCenb.Size = New System.Drawing.Size(58, 17)
        Me.radCntCenb.TabIndex = 0
        Me.radCntCenb.TabStop = True
        Me.radCntCenb.Text = "Enable"
        Me.ToolTip1.SetToolTip(Me.radCntCenb, "Default")
        Me.radCntCenb.UseVisualStyleBackColor = True
        '
        'txtSerNo
        '
        Me.txtSerNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerNo.Location = New System.Drawing.Point(399, 185)
        Me.txtSerNo.Name = "txtSerNo"
        Me.txtSerNo.ReadOnly = True
        Me.txtSerNo.Size = New System.Drawing.Size(97, 20)
        Me.txtSerNo.TabIndex = 8
        '
        'txtPartNo
        '
        Me.txtPartNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtPartNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartNo.Location = New System.Drawing.Point(399, 154)
        Me.txtPartNo.Name = "txtPartNo"
        Me.txtPartNo.ReadOnly = True
        Me.txtPartNo.Size = New System.Drawing.Size(194, 20)
        Me.txtPartNo.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(315, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Serial Number"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(315, 159)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Part Number"
        '
        'txtDN
        '
        Me.txtDN.Location = New System.Drawing.Point(550, 70)
        Me.txtDN.MaxLength = 1
        Me.txtDN.Name = "txtDN"
        Me.txtDN.Size = New System.Drawing.Size(27, 20)
        Me.txtDN.TabIndex = 4
        Me.txtDN.Text = "!"
        Me.txtDN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDN, "Allowed: A to Z, a to z, 0 to 9")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(466, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Device Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Baud"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(77, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 0
        '
        'tpgIO
        '
        Me.tpgIO.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgIO.Controls.Add(Me.fraCI)
        Me.tpgIO.Controls.Add(Me.fraAO)
        Me.tpgIO.Controls.Add(Me.fraFM)
        Me.tpgIO.Controls.Add(Me.lblLS)
        Me.tpgIO.Controls.Add(Me.nupdnLS)
        Me.tpgIO.Controls.Add(Me.fraFE)
        Me.tpgIO.Controls.Add(Me.txtLS)
        Me.tpgIO.Controls.Add(Me.fraCM)
        Me.tpgIO.Location = New System.Drawing.Point(4, 22)
        Me.tpgIO.Name = "tpgIO"
        Me.tpgIO.Size = New System.Drawing.Size(604, 231)
        Me.tpgIO.TabIndex = 4
        Me.tpgIO.Text = "IO Settings"
        Me.tpgIO.UseVisualStyleBackColor = True
        '
        'fraCI
        '
        Me.fraCI.Controls.Add(Me.chkCI2)
        Me.fraCI.Controls.Add(Me.chkCI1)
        Me.fraCI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCI.Location = New System.Drawing.Point(212, 145)
        Me.fraCI.Name = "fraCI"
        Me.fraCI.Size = New System.Drawing.Size(177, 67)
        Me.fraCI.TabIndex = 5
        Me.fraCI.TabStop = False
        Me.fraCI.Text = "Clock Inversions"
        Me.fraCI.Visible = False
        '
        'chkCI2
        '
        Me.chkCI2.AutoSize = True
        Me.chkCI2.Location = New System.Drawing.Point(44, 40)
        Me.chkCI2.Name = "chkCI2"
        Me.chkCI2.Size = New System.Drawing.Size(92, 17)
        Me.chkCI2.TabIndex = 1
        Me.chkCI2.Tag = "2"
        Me.chkCI2.Text = "Invert Step IN"
        Me.chkCI2.UseVisualStyleBackColor = True
        '
        'chkCI1
        '
        Me.chkCI1.AutoSize = True
        Me.chkCI1.Location = New System.Drawing.Point(44, 19)
        Me.chkCI1.Name = "chkCI1"
        Me.chkCI1.Size = New System.Drawing.Size(89, 17)
        Me.chkCI1.TabIndex = 0
        Me.chkCI1.Tag = "1"
        Me.chkCI1.Text = "Invert DIR IN"
        Me.chkCI1.UseVisualStyleBackColor = True
        '
        'fraAO
        '
        Me.fraAO.Controls.Add(Me.TabAO)
        Me.fraAO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraAO.Location = New System.Drawing.Point(413, 11)
        Me.fraAO.Name = "fraAO"
        Me.fraAO.Size = New System.Drawing.Size(164, 209)
        Me.fraAO.TabIndex = 4
        Me.fraAO.TabStop = False
        Me.fraAO.Text = "Attention Output  (****)"
        Me.ToolTip1.SetToolTip(Me.fraAO, "Attention Output Line")
        '
        'TabAO
        '
        Me.TabAO.Controls.Add(Me.TabAObyte0)
        Me.TabAO.Controls.Add(Me.TabAObyte1)
        Me.TabAO.Location = New System.Drawing.Point(12, 21)
        Me.TabAO.Name = "TabAO"
        Me.TabAO.SelectedIndex = 0
        Me.TabAO.Size = New System.Drawing.Size(142, 180)
        Me.TabAO.TabIndex = 0
        '
        'TabAObyte0
        '
        Me.TabAObyte0.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabAObyte0.Controls.Add(Me.chkAO1)
        Me.TabAObyte0.Controls.Add(Me.chkAO2)
        Me.TabAObyte0.Controls.Add(Me.chkAO4)
        Me.TabAObyte0.Controls.Add(Me.chkAO8)
        Me.TabAObyte0.Controls.Add(Me.chkAO128)
        Me.TabAObyte0.Controls.Add(Me.chkAO16)
        Me.TabAObyte0.Controls.Add(Me.chkAO32)
        Me.TabAObyte0.Controls.Add(Me.chkAO64)
        Me.TabAObyte0.Location = New System.Drawing.Point(4, 22)
        Me.TabAObyte0.Name = "TabAObyte0"
        Me.TabAObyte0.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAObyte0.Size = New System.Drawing.Size(134, 154)
        Me.TabAObyte0.TabIndex = 0
        Me.TabAObyte0.Text = "Byte 0"
        '
        'chkAO1
        '
        Me.chkAO1.AutoSize = True
        Me.chkAO1.Location = New System.Drawing.Point(6, 6)
        Me.chkAO1.Name = "chkAO1"
        Me.chkAO1.Size = New System.Drawing.Size(71, 17)
        Me.chkAO1.TabIndex = 0
        Me.chkAO1.Tag = "1"
        Me.chkAO1.Text = "Error Flag"
        Me.chkAO1.UseVisualStyleBackColor = True
        '
        'chkAO2
        '
        Me.chkAO2.AutoSize = True
        Me.chkAO2.Location = New System.Drawing.Point(6, 23)
        Me.chkAO2.Name = "chkAO2"
        Me.chkAO2.Size = New System.Drawing.Size(91, 17)
        Me.chkAO2.TabIndex = 1
        Me.chkAO2.Tag = "2"
        Me.chkAO2.Text = "Locked Rotor"
        Me.chkAO2.UseVisualStyleBackColor = True
        '
        'chkAO4
        '
        Me.chkAO4.AutoSize = True
        Me.chkAO4.Location = New System.Drawing.Point(6, 40)
        Me.chkAO4.Name = "chkAO4"
        Me.chkAO4.Size = New System.Drawing.Size(74, 17)
        Me.chkAO4.TabIndex = 2
        Me.chkAO4.Tag = "4"
        Me.chkAO4.Text = "Lead Limit"
        Me.chkAO4.UseVisualStyleBackColor = True
        '
        'chkAO8
        '
        Me.chkAO8.AutoSize = True
        Me.chkAO8.Location = New System.Drawing.Point(6, 57)
        Me.chkAO8.Name = "chkAO8"
        Me.chkAO8.Size = New System.Drawing.Size(68, 17)
        Me.chkAO8.TabIndex = 3
        Me.chkAO8.Tag = "8"
        Me.chkAO8.Text = "Lag Limit"
        Me.chkAO8.UseVisualStyleBackColor = True
        '
        'chkAO128
        '
        Me.chkAO128.AutoSize = True
        Me.chkAO128.Location = New System.Drawing.Point(6, 125)
        Me.chkAO128.Name = "chkAO128"
        Me.chkAO128.Size = New System.Drawing.Size(49, 17)
        Me.chkAO128.TabIndex = 7
        Me.chkAO128.Tag = "128"
        Me.chkAO128.Text = "Fault"
        Me.chkAO128.UseVisualStyleBackColor = True
        '
        'chkAO16
        '
        Me.chkAO16.AutoSize = True
        Me.chkAO16.Location = New System.Drawing.Point(6, 74)
        Me.chkAO16.Name = "chkAO16"
        Me.chkAO16.Size = New System.Drawing.Size(73, 17)
        Me.chkAO16.TabIndex = 4
        Me.chkAO16.Tag = "16"
        Me.chkAO16.Text = "AS Active"
        Me.chkAO16.UseVisualStyleBackColor = True
        '
        'chkAO32
        '
        Me.chkAO32.AutoSize = True
        Me.chkAO32.Location = New System.Drawing.Point(6, 91)
        Me.chkAO32.Name = "chkAO32"
        Me.chkAO32.Size = New System.Drawing.Size(83, 17)
        Me.chkAO32.TabIndex = 5
        Me.chkAO32.Tag = "32"
        Me.chkAO32.Text = "Calb. Active"
        Me.chkAO32.UseVisualStyleBackColor = True
        '
        'chkAO64
        '
        Me.chkAO64.AutoSize = True
        Me.chkAO64.Location = New System.Drawing.Point(6, 108)
        Me.chkAO64.Name = "chkAO64"
        Me.chkAO64.Size = New System.Drawing.Size(82, 17)
        Me.chkAO64.TabIndex = 6
        Me.chkAO64.Tag = "64"
        Me.chkAO64.Text = "Over Temp."
        Me.chkAO64.UseVisualStyleBackColor = True
        '
        'TabAObyte1
        '
        Me.TabAObyte1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TabAObyte1.Controls.Add(Me.chkAO1024)
        Me.TabAObyte1.Controls.Add(Me.chkAO512)
        Me.TabAObyte1.Controls.Add(Me.chkAO256)
        Me.TabAObyte1.Location = New System.Drawing.Point(4, 22)
        Me.TabAObyte1.Name = "TabAObyte1"
        Me.TabAObyte1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAObyte1.Size = New System.Drawing.Size(134, 154)
        Me.TabAObyte1.TabIndex = 1
        Me.TabAObyte1.Text = "Byte 1"
        '
        'chkAO1024
        '
        Me.chkAO1024.AutoSize = True
        Me.chkAO1024.Location = New System.Drawing.Point(6, 40)
        Me.chkAO1024.Name = "chkAO1024"
        Me.chkAO1024.Size = New System.Drawing.Size(79, 17)
        Me.chkAO1024.TabIndex = 10
        Me.chkAO1024.Tag = "1024"
        Me.chkAO1024.Text = "MU  Active"
        Me.chkAO1024.UseVisualStyleBackColor = True
        '
        'chkAO512
        '
        Me.chkAO512.AutoSize = True
        Me.chkAO512.Location = New System.Drawing.Point(6, 23)
        Me.chkAO512.Name = "chkAO512"
        Me.chkAO512.Size = New System.Drawing.Size(104, 17)
        Me.chkAO512.TabIndex = 9
        Me.chkAO512.Tag = "512"
        Me.chkAO512.Text = "Cur. Red. Active"
        Me.chkAO512.UseVisualStyleBackColor = True
        '
        'chkAO256
        '
        Me.chkAO256.AutoSize = True
        Me.chkAO256.Location = New System.Drawing.Point(6, 6)
        Me.chkAO256.Name = "chkAO256"
        Me.chkAO256.Size = New System.Drawing.Size(90, 17)
        Me.chkAO256.TabIndex = 8
        Me.chkAO256.Tag = "256"
        Me.chkAO256.Text = "At Zero Cross"
        Me.chkAO256.UseVisualStyleBackColor = True
        '
        'fraFM
        '
        Me.fraFM.Controls.Add(Me.nupdnFM)
        Me.fraFM.Controls.Add(Me.txtFM)
        Me.fraFM.Controls.Add(Me.Label14)
        Me.fraFM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFM.Location = New System.Drawing.Point(212, 85)
        Me.fraFM.Name = "fraFM"
        Me.fraFM.Size = New System.Drawing.Size(177, 43)
        Me.fraFM.TabIndex = 1
        Me.fraFM.TabStop = False
        '
        'nupdnFM
        '
        Me.nupdnFM.Location = New System.Drawing.Point(141, 14)
        Me.nupdnFM.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nupdnFM.Name = "nupdnFM"
        Me.nupdnFM.Size = New System.Drawing.Size(18, 20)
        Me.nupdnFM.TabIndex = 3
        Me.nupdnFM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtFM
        '
        Me.txtFM.BackColor = System.Drawing.SystemColors.Window
        Me.txtFM.Location = New System.Drawing.Point(31, 14)
        Me.txtFM.Name = "txtFM"
        Me.txtFM.ReadOnly = True
        Me.txtFM.Size = New System.Drawing.Size(114, 20)
        Me.txtFM.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtFM, "Filter Step/Dir lines.")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(22, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "FM"
        '
        'lblLS
        '
        Me.lblLS.AutoSize = True
        Me.lblLS.Location = New System.Drawing.Point(22, 189)
        Me.lblLS.Name = "lblLS"
        Me.lblLS.Size = New System.Drawing.Size(56, 13)
        Me.lblLS.TabIndex = 14
        Me.lblLS.Text = "Latch S/S"
        Me.lblLS.Visible = False
        '
        'nupdnLS
        '
        Me.nupdnLS.Location = New System.Drawing.Point(157, 187)
        Me.nupdnLS.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnLS.Name = "nupdnLS"
        Me.nupdnLS.Size = New System.Drawing.Size(18, 20)
        Me.nupdnLS.TabIndex = 13
        Me.nupdnLS.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnLS.Visible = False
        '
        'fraFE
        '
        Me.fraFE.Controls.Add(Me.nupdnFE)
        Me.fraFE.Controls.Add(Me.txtFE)
        Me.fraFE.Controls.Add(Me.Label13)
        Me.fraFE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFE.Location = New System.Drawing.Point(212, 37)
        Me.fraFE.Name = "fraFE"
        Me.fraFE.Size = New System.Drawing.Size(177, 40)
        Me.fraFE.TabIndex = 0
        Me.fraFE.TabStop = False
        '
        'nupdnFE
        '
        Me.nupdnFE.Location = New System.Drawing.Point(141, 13)
        Me.nupdnFE.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupdnFE.Name = "nupdnFE"
        Me.nupdnFE.Size = New System.Drawing.Size(18, 20)
        Me.nupdnFE.TabIndex = 2
        Me.nupdnFE.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtFE
        '
        Me.txtFE.BackColor = System.Drawing.SystemColors.Window
        Me.txtFE.Location = New System.Drawing.Point(93, 13)
        Me.txtFE.Name = "txtFE"
        Me.txtFE.ReadOnly = True
        Me.txtFE.Size = New System.Drawing.Size(52, 20)
        Me.txtFE.TabIndex = 1
        Me.txtFE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtFE, "Filter drive 'Enable' line - 0 to 255 mSec ")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Enable Line Filter"
        '
        'txtLS
        '
        Me.txtLS.BackColor = System.Drawing.SystemColors.Window
        Me.txtLS.Location = New System.Drawing.Point(109, 187)
        Me.txtLS.Name = "txtLS"
        Me.txtLS.ReadOnly = True
        Me.txtLS.Size = New System.Drawing.Size(52, 20)
        Me.txtLS.TabIndex = 12
        Me.txtLS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtLS, resources.GetString("txtLS.ToolTip"))
        Me.txtLS.Visible = False
        '
        'fraCM
        '
        Me.fraCM.Controls.Add(Me.lblSP)
        Me.fraCM.Controls.Add(Me.nupdnSP)
        Me.fraCM.Controls.Add(Me.txtSP)
        Me.fraCM.Controls.Add(Me.nupdnID)
        Me.fraCM.Controls.Add(Me.txtID)
        Me.fraCM.Controls.Add(Me.lblID)
        Me.fraCM.Controls.Add(Me.lblDD)
        Me.fraCM.Controls.Add(Me.nupdnSD)
        Me.fraCM.Controls.Add(Me.nupdnDD)
        Me.fraCM.Controls.Add(Me.txtSD)
        Me.fraCM.Controls.Add(Me.nupdnCM)
        Me.fraCM.Controls.Add(Me.txtDD)
        Me.fraCM.Controls.Add(Me.lblSD)
        Me.fraCM.Controls.Add(Me.txtCM)
        Me.fraCM.Controls.Add(Me.nupdnCW)
        Me.fraCM.Controls.Add(Me.txtCW)
        Me.fraCM.Controls.Add(Me.lblCM)
        Me.fraCM.Controls.Add(Me.lblCW)
        Me.fraCM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCM.Location = New System.Drawing.Point(16, 32)
        Me.fraCM.Name = "fraCM"
        Me.fraCM.Size = New System.Drawing.Size(177, 164)
        Me.fraCM.TabIndex = 2
        Me.fraCM.TabStop = False
        '
        'lblSP
        '
        Me.lblSP.AutoSize = True
        Me.lblSP.Location = New System.Drawing.Point(6, 130)
        Me.lblSP.Name = "lblSP"
        Me.lblSP.Size = New System.Drawing.Size(63, 13)
        Me.lblSP.TabIndex = 17
        Me.lblSP.Text = "S/S Polarity"
        Me.lblSP.Visible = False
        '
        'nupdnSP
        '
        Me.nupdnSP.Location = New System.Drawing.Point(141, 128)
        Me.nupdnSP.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnSP.Name = "nupdnSP"
        Me.nupdnSP.Size = New System.Drawing.Size(18, 20)
        Me.nupdnSP.TabIndex = 16
        Me.nupdnSP.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnSP.Visible = False
        '
        'txtSP
        '
        Me.txtSP.BackColor = System.Drawing.SystemColors.Window
        Me.txtSP.Location = New System.Drawing.Point(93, 128)
        Me.txtSP.Name = "txtSP"
        Me.txtSP.ReadOnly = True
        Me.txtSP.Size = New System.Drawing.Size(52, 20)
        Me.txtSP.TabIndex = 15
        Me.txtSP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSP, "Set Start/Stop switch stop state polarity:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       1 = Stop Active High," & _
                " disconnected (default)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "       0 = Stop Active Low, ")
        Me.txtSP.Visible = False
        '
        'nupdnID
        '
        Me.nupdnID.Location = New System.Drawing.Point(141, 16)
        Me.nupdnID.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnID.Name = "nupdnID"
        Me.nupdnID.Size = New System.Drawing.Size(18, 20)
        Me.nupdnID.TabIndex = 11
        Me.nupdnID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtID
        '
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        Me.txtID.Location = New System.Drawing.Point(93, 16)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(52, 20)
        Me.txtID.TabIndex = 10
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(6, 20)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(79, 13)
        Me.lblID.TabIndex = 9
        Me.lblID.Text = "Invert Direction"
        '
        'lblDD
        '
        Me.lblDD.AutoSize = True
        Me.lblDD.Location = New System.Drawing.Point(6, 45)
        Me.lblDD.Name = "lblDD"
        Me.lblDD.Size = New System.Drawing.Size(79, 13)
        Me.lblDD.TabIndex = 8
        Me.lblDD.Text = "DIR Debounce"
        '
        'nupdnSD
        '
        Me.nupdnSD.Location = New System.Drawing.Point(141, 68)
        Me.nupdnSD.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupdnSD.Name = "nupdnSD"
        Me.nupdnSD.Size = New System.Drawing.Size(18, 20)
        Me.nupdnSD.TabIndex = 6
        Me.nupdnSD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupdnDD
        '
        Me.nupdnDD.Location = New System.Drawing.Point(141, 42)
        Me.nupdnDD.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupdnDD.Name = "nupdnDD"
        Me.nupdnDD.Size = New System.Drawing.Size(18, 20)
        Me.nupdnDD.TabIndex = 7
        Me.nupdnDD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtSD
        '
        Me.txtSD.BackColor = System.Drawing.SystemColors.Window
        Me.txtSD.Location = New System.Drawing.Point(93, 68)
        Me.txtSD.Name = "txtSD"
        Me.txtSD.ReadOnly = True
        Me.txtSD.Size = New System.Drawing.Size(51, 20)
        Me.txtSD.TabIndex = 5
        Me.txtSD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSD, "Start/Stop input debounce time. (mS)")
        '
        'nupdnCM
        '
        Me.nupdnCM.Location = New System.Drawing.Point(141, 16)
        Me.nupdnCM.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupdnCM.Name = "nupdnCM"
        Me.nupdnCM.Size = New System.Drawing.Size(18, 20)
        Me.nupdnCM.TabIndex = 4
        Me.nupdnCM.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtDD
        '
        Me.txtDD.BackColor = System.Drawing.SystemColors.Window
        Me.txtDD.Location = New System.Drawing.Point(93, 42)
        Me.txtDD.Name = "txtDD"
        Me.txtDD.ReadOnly = True
        Me.txtDD.Size = New System.Drawing.Size(52, 20)
        Me.txtDD.TabIndex = 6
        Me.txtDD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDD, "Direction Debounce (mS)")
        '
        'lblSD
        '
        Me.lblSD.AutoSize = True
        Me.lblSD.Location = New System.Drawing.Point(6, 71)
        Me.lblSD.Name = "lblSD"
        Me.lblSD.Size = New System.Drawing.Size(79, 13)
        Me.lblSD.TabIndex = 0
        Me.lblSD.Text = "S/S Debounce"
        '
        'txtCM
        '
        Me.txtCM.BackColor = System.Drawing.SystemColors.Window
        Me.txtCM.Location = New System.Drawing.Point(30, 16)
        Me.txtCM.Name = "txtCM"
        Me.txtCM.ReadOnly = True
        Me.txtCM.Size = New System.Drawing.Size(114, 20)
        Me.txtCM.TabIndex = 2
        Me.txtCM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nupdnCW
        '
        Me.nupdnCW.Location = New System.Drawing.Point(141, 97)
        Me.nupdnCW.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nupdnCW.Name = "nupdnCW"
        Me.nupdnCW.Size = New System.Drawing.Size(18, 20)
        Me.nupdnCW.TabIndex = 5
        Me.nupdnCW.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnCW.Visible = False
        '
        'txtCW
        '
        Me.txtCW.BackColor = System.Drawing.SystemColors.Window
        Me.txtCW.Location = New System.Drawing.Point(93, 97)
        Me.txtCW.Name = "txtCW"
        Me.txtCW.ReadOnly = True
        Me.txtCW.Size = New System.Drawing.Size(52, 20)
        Me.txtCW.TabIndex = 3
        Me.txtCW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtCW, "Maximum system reaction time." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         <Clock step width>")
        Me.txtCW.Visible = False
        '
        'lblCM
        '
        Me.lblCM.AutoSize = True
        Me.lblCM.Location = New System.Drawing.Point(5, 19)
        Me.lblCM.Name = "lblCM"
        Me.lblCM.Size = New System.Drawing.Size(23, 13)
        Me.lblCM.TabIndex = 0
        Me.lblCM.Text = "CM"
        '
        'lblCW
        '
        Me.lblCW.AutoSize = True
        Me.lblCW.Location = New System.Drawing.Point(6, 100)
        Me.lblCW.Name = "lblCW"
        Me.lblCW.Size = New System.Drawing.Size(65, 13)
        Me.lblCW.TabIndex = 1
        Me.lblCW.Text = "Clock Width"
        Me.lblCW.Visible = False
        '
        'tpgMotion
        '
        Me.tpgMotion.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgMotion.Controls.Add(Me.TabMotion)
        Me.tpgMotion.Location = New System.Drawing.Point(4, 22)
        Me.tpgMotion.Name = "tpgMotion"
        Me.tpgMotion.Size = New System.Drawing.Size(604, 231)
        Me.tpgMotion.TabIndex = 5
        Me.tpgMotion.Text = "Motion Settings"
        Me.tpgMotion.UseVisualStyleBackColor = True
        '
        'TabMotion
        '
        Me.TabMotion.Controls.Add(Me.tpgMotion1)
        Me.TabMotion.Controls.Add(Me.tpgMotion2)
        Me.TabMotion.Location = New System.Drawing.Point(27, 10)
        Me.TabMotion.Name = "TabMotion"
        Me.TabMotion.SelectedIndex = 0
        Me.TabMotion.Size = New System.Drawing.Size(549, 211)
        Me.TabMotion.TabIndex = 0
        '
        'tpgMotion1
        '
        Me.tpgMotion1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgMotion1.Controls.Add(Me.fraHCDT)
        Me.tpgMotion1.Controls.Add(Me.fraDE)
        Me.tpgMotion1.Controls.Add(Me.fraRCHC)
        Me.tpgMotion1.Location = New System.Drawing.Point(4, 22)
        Me.tpgMotion1.Name = "tpgMotion1"
        Me.tpgMotion1.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgMotion1.Size = New System.Drawing.Size(541, 185)
        Me.tpgMotion1.TabIndex = 0
        Me.tpgMotion1.Text = "Motion"
        '
        'fraHCDT
        '
        Me.fraHCDT.Controls.Add(Me.nupdnMT)
        Me.fraHCDT.Controls.Add(Me.txtMT)
        Me.fraHCDT.Controls.Add(Me.lblMT)
        Me.fraHCDT.Controls.Add(Me.nupdnHT)
        Me.fraHCDT.Controls.Add(Me.txtHT)
        Me.fraHCDT.Controls.Add(Me.lblHT)
        Me.fraHCDT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHCDT.Location = New System.Drawing.Point(48, 82)
        Me.fraHCDT.Name = "fraHCDT"
        Me.fraHCDT.Size = New System.Drawing.Size(236, 92)
        Me.fraHCDT.TabIndex = 5
        Me.fraHCDT.TabStop = False
        Me.fraHCDT.Text = "Hold Cur. Delay Time ( mSec.)"
        '
        'nupdnMT
        '
        Me.nupdnMT.Enabled = False
        Me.nupdnMT.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnMT.Location = New System.Drawing.Point(152, 60)
        Me.nupdnMT.Maximum = New Decimal(New Integer() {32765, 0, 0, 0})
        Me.nupdnMT.Name = "nupdnMT"
        Me.nupdnMT.Size = New System.Drawing.Size(19, 20)
        Me.nupdnMT.TabIndex = 7
        Me.nupdnMT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMT
        '
        Me.txtMT.Enabled = False
        Me.txtMT.Location = New System.Drawing.Point(76, 60)
        Me.txtMT.Name = "txtMT"
        Me.txtMT.Size = New System.Drawing.Size(79, 20)
        Me.txtMT.TabIndex = 6
        Me.txtMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMT, "Motor Settling Delay Time.")
        '
        'lblMT
        '
        Me.lblMT.AutoSize = True
        Me.lblMT.Enabled = False
        Me.lblMT.Location = New System.Drawing.Point(33, 63)
        Me.lblMT.Name = "lblMT"
        Me.lblMT.Size = New System.Drawing.Size(23, 13)
        Me.lblMT.TabIndex = 5
        Me.lblMT.Text = "MT"
        '
        'nupdnHT
        '
        Me.nupdnHT.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnHT.Location = New System.Drawing.Point(152, 29)
        Me.nupdnHT.Maximum = New Decimal(New Integer() {32765, 0, 0, 0})
        Me.nupdnHT.Name = "nupdnHT"
        Me.nupdnHT.Size = New System.Drawing.Size(19, 20)
        Me.nupdnHT.TabIndex = 4
        Me.nupdnHT.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtHT
        '
        Me.txtHT.Location = New System.Drawing.Point(76, 29)
        Me.txtHT.Name = "txtHT"
        Me.txtHT.Size = New System.Drawing.Size(79, 20)
        Me.txtHT.TabIndex = 3
        Me.txtHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHT, "Motor Hold Current Delay Time")
        '
        'lblHT
        '
        Me.lblHT.AutoSize = True
        Me.lblHT.Location = New System.Drawing.Point(33, 32)
        Me.lblHT.Name = "lblHT"
        Me.lblHT.Size = New System.Drawing.Size(22, 13)
        Me.lblHT.TabIndex = 2
        Me.lblHT.Text = "HT"
        '
        'fraDE
        '
        Me.fraDE.Controls.Add(Me.Label8)
        Me.fraDE.Controls.Add(Me.radDEdis)
        Me.fraDE.Controls.Add(Me.radDEenb)
        Me.fraDE.Controls.Add(Me.txtDE)
        Me.fraDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDE.Location = New System.Drawing.Point(48, 6)
        Me.fraDE.Name = "fraDE"
        Me.fraDE.Size = New System.Drawing.Size(236, 67)
        Me.fraDE.TabIndex = 3
        Me.fraDE.TabStop = False
        Me.fraDE.Text = "Drive Enable State  - (**)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(31, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Hardware SW."
        '
        'radDEdis
        '
        Me.radDEdis.AutoSize = True
        Me.radDEdis.Location = New System.Drawing.Point(123, 44)
        Me.radDEdis.Name = "radDEdis"
        Me.radDEdis.Size = New System.Drawing.Size(105, 17)
        Me.radDEdis.TabIndex = 3
        Me.radDEdis.TabStop = True
        Me.radDEdis.Text = "Software Disable"
        Me.radDEdis.UseVisualStyleBackColor = True
        '
        'radDEenb
        '
        Me.radDEenb.AutoSize = True
        Me.radDEenb.Location = New System.Drawing.Point(16, 44)
        Me.radDEenb.Name = "radDEenb"
        Me.radDEenb.Size = New System.Drawing.Size(103, 17)
        Me.radDEenb.TabIndex = 2
        Me.radDEenb.TabStop = True
        Me.radDEenb.Text = "Software Enable"
        Me.radDEenb.UseVisualStyleBackColor = True
        '
        'txtDE
        '
        Me.txtDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtDE.Location = New System.Drawing.Point(116, 18)
        Me.txtDE.Name = "txtDE"
        Me.txtDE.ReadOnly = True
        Me.txtDE.Size = New System.Drawing.Size(78, 20)
        Me.txtDE.TabIndex = 1
        Me.txtDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraRCHC
        '
        Me.fraRCHC.Controls.Add(Me.nupdnMSEL)
        Me.fraRCHC.Controls.Add(Me.nupdnHC)
        Me.fraRCHC.Controls.Add(Me.nupdnRC)
        Me.fraRCHC.Controls.Add(Me.txtMSEL)
        Me.fraRCHC.Controls.Add(Me.txtHC)
        Me.fraRCHC.Controls.Add(Me.txtRC)
        Me.fraRCHC.Controls.Add(Me.Label12)
        Me.fraRCHC.Controls.Add(Me.lblHC)
        Me.fraRCHC.Controls.Add(Me.lblRC)
        Me.fraRCHC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRCHC.Location = New System.Drawing.Point(354, 8)
        Me.fraRCHC.Name = "fraRCHC"
        Me.fraRCHC.Size = New System.Drawing.Size(147, 166)
        Me.fraRCHC.TabIndex = 4
        Me.fraRCHC.TabStop = False
        '
        'nupdnMSEL
        '
        Me.nupdnMSEL.Location = New System.Drawing.Point(110, 110)
        Me.nupdnMSEL.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.nupdnMSEL.Name = "nupdnMSEL"
        Me.nupdnMSEL.Size = New System.Drawing.Size(16, 20)
        Me.nupdnMSEL.TabIndex = 8
        Me.nupdnMSEL.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupdnHC
        '
        Me.nupdnHC.Location = New System.Drawing.Point(110, 71)
        Me.nupdnHC.Name = "nupdnHC"
        Me.nupdnHC.Size = New System.Drawing.Size(16, 20)
        Me.nupdnHC.TabIndex = 7
        Me.nupdnHC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nupdnRC
        '
        Me.nupdnRC.Location = New System.Drawing.Point(110, 32)
        Me.nupdnRC.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnRC.Name = "nupdnRC"
        Me.nupdnRC.Size = New System.Drawing.Size(16, 20)
        Me.nupdnRC.TabIndex = 6
        Me.nupdnRC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtMSEL
        '
        Me.txtMSEL.BackColor = System.Drawing.SystemColors.Window
        Me.txtMSEL.Location = New System.Drawing.Point(61, 110)
        Me.txtMSEL.Name = "txtMSEL"
        Me.txtMSEL.ReadOnly = True
        Me.txtMSEL.Size = New System.Drawing.Size(50, 20)
        Me.txtMSEL.TabIndex = 5
        Me.txtMSEL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtMSEL, "Microstep Resolution")
        '
        'txtHC
        '
        Me.txtHC.BackColor = System.Drawing.SystemColors.Window
        Me.txtHC.Location = New System.Drawing.Point(61, 71)
        Me.txtHC.Name = "txtHC"
        Me.txtHC.ReadOnly = True
        Me.txtHC.Size = New System.Drawing.Size(50, 20)
        Me.txtHC.TabIndex = 4
        Me.txtHC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHC, "Motor Hold Current%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtRC
        '
        Me.txtRC.BackColor = System.Drawing.SystemColors.Window
        Me.txtRC.Location = New System.Drawing.Point(61, 32)
        Me.txtRC.Name = "txtRC"
        Me.txtRC.ReadOnly = True
        Me.txtRC.Size = New System.Drawing.Size(50, 20)
        Me.txtRC.TabIndex = 3
        Me.txtRC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtRC, "Motor Run Current%")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 113)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "MSEL"
        '
        'lblHC
        '
        Me.lblHC.AutoSize = True
        Me.lblHC.Location = New System.Drawing.Point(10, 74)
        Me.lblHC.Name = "lblHC"
        Me.lblHC.Size = New System.Drawing.Size(22, 13)
        Me.lblHC.TabIndex = 1
        Me.lblHC.Text = "HC"
        '
        'lblRC
        '
        Me.lblRC.AutoSize = True
        Me.lblRC.Location = New System.Drawing.Point(10, 35)
        Me.lblRC.Name = "lblRC"
        Me.lblRC.Size = New System.Drawing.Size(22, 13)
        Me.lblRC.TabIndex = 0
        Me.lblRC.Text = "RC"
        '
        'tpgMotion2
        '
        Me.tpgMotion2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgMotion2.Controls.Add(Me.fraMotionFlags)
        Me.tpgMotion2.Controls.Add(Me.fraAccDecl)
        Me.tpgMotion2.Location = New System.Drawing.Point(4, 22)
        Me.tpgMotion2.Name = "tpgMotion2"
        Me.tpgMotion2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgMotion2.Size = New System.Drawing.Size(541, 185)
        Me.tpgMotion2.TabIndex = 1
        Me.tpgMotion2.Text = "Additional Settings"
        '
        'fraMotionFlags
        '
        Me.fraMotionFlags.Controls.Add(Me.txtV)
        Me.fraMotionFlags.Controls.Add(Me.Label43)
        Me.fraMotionFlags.Controls.Add(Me.txtVC)
        Me.fraMotionFlags.Controls.Add(Me.Label42)
        Me.fraMotionFlags.Controls.Add(Me.txtMV)
        Me.fraMotionFlags.Controls.Add(Me.Label41)
        Me.fraMotionFlags.Location = New System.Drawing.Point(334, 26)
        Me.fraMotionFlags.Name = "fraMotionFlags"
        Me.fraMotionFlags.Size = New System.Drawing.Size(133, 130)
        Me.fraMotionFlags.TabIndex = 7
        Me.fraMotionFlags.TabStop = False
        Me.fraMotionFlags.Text = "Flags"
        '
        'txtV
        '
        Me.txtV.BackColor = System.Drawing.SystemColors.Window
        Me.txtV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtV.Location = New System.Drawing.Point(48, 78)
        Me.txtV.Name = "txtV"
        Me.txtV.ReadOnly = True
        Me.txtV.Size = New System.Drawing.Size(76, 20)
        Me.txtV.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.txtV, "Current Velocity")
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 82)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(14, 13)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "V"
        '
        'txtVC
        '
        Me.txtVC.BackColor = System.Drawing.SystemColors.Window
        Me.txtVC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVC.Location = New System.Drawing.Point(48, 50)
        Me.txtVC.Name = "txtVC"
        Me.txtVC.ReadOnly = True
        Me.txtVC.Size = New System.Drawing.Size(40, 20)
        Me.txtVC.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtVC, "Velocity Change Flag")
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(19, 54)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(21, 13)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "VC"
        '
        'txtMV
        '
        Me.txtMV.BackColor = System.Drawing.SystemColors.Window
        Me.txtMV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMV.Location = New System.Drawing.Point(48, 22)
        Me.txtMV.Name = "txtMV"
        Me.txtMV.ReadOnly = True
        Me.txtMV.Size = New System.Drawing.Size(40, 20)
        Me.txtMV.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtMV, "Moving Flag")
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(19, 26)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "MV"
        '
        'fraAccDecl
        '
        Me.fraAccDecl.Controls.Add(Me.cmdSL)
        Me.fraAccDecl.Controls.Add(Me.txtSL)
        Me.fraAccDecl.Controls.Add(Me.lblSL)
        Me.fraAccDecl.Controls.Add(Me.nupdnVM)
        Me.fraAccDecl.Controls.Add(Me.txtVM)
        Me.fraAccDecl.Controls.Add(Me.Label39)
        Me.fraAccDecl.Controls.Add(Me.nupdnVI)
        Me.fraAccDecl.Controls.Add(Me.txtVI)
        Me.fraAccDecl.Controls.Add(Me.Label40)
        Me.fraAccDecl.Controls.Add(Me.nupdnD)
        Me.fraAccDecl.Controls.Add(Me.txtD)
        Me.fraAccDecl.Controls.Add(Me.Label18)
        Me.fraAccDecl.Controls.Add(Me.nupdnA)
        Me.fraAccDecl.Controls.Add(Me.txtA)
        Me.fraAccDecl.Controls.Add(Me.Label15)
        Me.fraAccDecl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraAccDecl.Location = New System.Drawing.Point(61, 26)
        Me.fraAccDecl.Name = "fraAccDecl"
        Me.fraAccDecl.Size = New System.Drawing.Size(197, 153)
        Me.fraAccDecl.TabIndex = 6
        Me.fraAccDecl.TabStop = False
        Me.fraAccDecl.Text = "Accel./ Decel./ Vel. ( Steps/Sec.)"
        '
        'cmdSL
        '
        Me.cmdSL.Enabled = False
        Me.cmdSL.Location = New System.Drawing.Point(146, 129)
        Me.cmdSL.Name = "cmdSL"
        Me.cmdSL.Size = New System.Drawing.Size(32, 21)
        Me.cmdSL.TabIndex = 16
        Me.cmdSL.Text = "Go"
        Me.cmdSL.UseVisualStyleBackColor = True
        '
        'txtSL
        '
        Me.txtSL.Location = New System.Drawing.Point(46, 130)
        Me.txtSL.Name = "txtSL"
        Me.txtSL.Size = New System.Drawing.Size(93, 20)
        Me.txtSL.TabIndex = 15
        Me.txtSL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtSL, " ***Slew Steps/Sec.***" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter value then click 'Go'.")
        '
        'lblSL
        '
        Me.lblSL.AutoSize = True
        Me.lblSL.Location = New System.Drawing.Point(26, 133)
        Me.lblSL.Name = "lblSL"
        Me.lblSL.Size = New System.Drawing.Size(20, 13)
        Me.lblSL.TabIndex = 14
        Me.lblSL.Text = "SL"
        '
        'nupdnVM
        '
        Me.nupdnVM.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnVM.Location = New System.Drawing.Point(135, 103)
        Me.nupdnVM.Maximum = New Decimal(New Integer() {5000000, 0, 0, 0})
        Me.nupdnVM.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnVM.Name = "nupdnVM"
        Me.nupdnVM.Size = New System.Drawing.Size(19, 20)
        Me.nupdnVM.TabIndex = 13
        Me.nupdnVM.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'txtVM
        '
        Me.txtVM.Location = New System.Drawing.Point(46, 103)
        Me.txtVM.Name = "txtVM"
        Me.txtVM.Size = New System.Drawing.Size(93, 20)
        Me.txtVM.TabIndex = 12
        Me.txtVM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVM, "Maximum Velocity")
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(26, 106)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 11
        Me.Label39.Text = "VM"
        '
        'nupdnVI
        '
        Me.nupdnVI.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnVI.Location = New System.Drawing.Point(135, 75)
        Me.nupdnVI.Maximum = New Decimal(New Integer() {5000000, 0, 0, 0})
        Me.nupdnVI.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnVI.Name = "nupdnVI"
        Me.nupdnVI.Size = New System.Drawing.Size(19, 20)
        Me.nupdnVI.TabIndex = 10
        Me.nupdnVI.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'txtVI
        '
        Me.txtVI.Location = New System.Drawing.Point(46, 75)
        Me.txtVI.Name = "txtVI"
        Me.txtVI.Size = New System.Drawing.Size(93, 20)
        Me.txtVI.TabIndex = 9
        Me.txtVI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtVI, "Initial Velocity")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(26, 78)
        Me.Label40.Name = "Label40"
    End Sub

End Class
