Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'Label40
        '
        Me.Label40.Size = New System.Drawing.Size(17, 13)
        Me.Label40.TabIndex = 8
        Me.Label40.Text = "VI"
        '
        'nupdnD
        '
        Me.nupdnD.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnD.Location = New System.Drawing.Point(135, 47)
        Me.nupdnD.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.nupdnD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnD.Name = "nupdnD"
        Me.nupdnD.Size = New System.Drawing.Size(19, 20)
        Me.nupdnD.TabIndex = 7
        Me.nupdnD.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'txtD
        '
        Me.txtD.Location = New System.Drawing.Point(46, 47)
        Me.txtD.Name = "txtD"
        Me.txtD.Size = New System.Drawing.Size(93, 20)
        Me.txtD.TabIndex = 6
        Me.txtD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtD, "Deceleration")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(26, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "D"
        '
        'nupdnA
        '
        Me.nupdnA.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nupdnA.Location = New System.Drawing.Point(135, 19)
        Me.nupdnA.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.nupdnA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupdnA.Name = "nupdnA"
        Me.nupdnA.Size = New System.Drawing.Size(19, 20)
        Me.nupdnA.TabIndex = 4
        Me.nupdnA.Value = New Decimal(New Integer() {100000, 0, 0, 0})
        '
        'txtA
        '
        Me.txtA.Location = New System.Drawing.Point(46, 19)
        Me.txtA.Name = "txtA"
        Me.txtA.Size = New System.Drawing.Size(93, 20)
        Me.txtA.TabIndex = 3
        Me.txtA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtA, "Acceleration")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(26, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(14, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "A"
        '
        'tpgMotor
        '
        Me.tpgMotor.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgMotor.Controls.Add(Me.fraPW)
        Me.tpgMotor.Location = New System.Drawing.Point(4, 22)
        Me.tpgMotor.Name = "tpgMotor"
        Me.tpgMotor.Size = New System.Drawing.Size(604, 231)
        Me.tpgMotor.TabIndex = 6
        Me.tpgMotor.Text = "Motor Settings"
        Me.tpgMotor.UseVisualStyleBackColor = True
        '
        'fraPW
        '
        Me.fraPW.Controls.Add(Me.Label73)
        Me.fraPW.Controls.Add(Me.Label72)
        Me.fraPW.Controls.Add(Me.Label71)
        Me.fraPW.Controls.Add(Me.Label9)
        Me.fraPW.Controls.Add(Me.txtPWM4)
        Me.fraPW.Controls.Add(Me.txtPWM3)
        Me.fraPW.Controls.Add(Me.txtPWM2)
        Me.fraPW.Controls.Add(Me.txtPWM1)
        Me.fraPW.Enabled = False
        Me.fraPW.Location = New System.Drawing.Point(137, 65)
        Me.fraPW.Name = "fraPW"
        Me.fraPW.Size = New System.Drawing.Size(318, 89)
        Me.fraPW.TabIndex = 0
        Me.fraPW.TabStop = False
        Me.fraPW.Text = "PWM Motor Settings"
        Me.ToolTip1.SetToolTip(Me.fraPW, "NOTE:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A 'Factory Default' will NOT restore default PWM Motor Settings.")
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(251, 63)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(54, 13)
        Me.Label73.TabIndex = 7
        Me.Label73.Text = "PWMCTL"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(165, 63)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(63, 13)
        Me.Label72.TabIndex = 6
        Me.Label72.Text = "PWMSFRQ"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(87, 63)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(56, 13)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "PWMPER"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "PWMMSK"
        '
        'txtPWM4
        '
        Me.txtPWM4.Location = New System.Drawing.Point(257, 40)
        Me.txtPWM4.Name = "txtPWM4"
        Me.txtPWM4.Size = New System.Drawing.Size(42, 20)
        Me.txtPWM4.TabIndex = 3
        Me.txtPWM4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPWM4, "PWMCTL : CAUTION! Bit 2 must be true and Bit 1 must be false on a write.")
        '
        'txtPWM3
        '
        Me.txtPWM3.Location = New System.Drawing.Point(175, 40)
        Me.txtPWM3.Name = "txtPWM3"
        Me.txtPWM3.Size = New System.Drawing.Size(42, 20)
        Me.txtPWM3.TabIndex = 2
        Me.txtPWM3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPWM2
        '
        Me.txtPWM2.Location = New System.Drawing.Point(93, 40)
        Me.txtPWM2.Name = "txtPWM2"
        Me.txtPWM2.Size = New System.Drawing.Size(42, 20)
        Me.txtPWM2.TabIndex = 1
        Me.txtPWM2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtPWM2, "PWMPER: CAUTION! Period setting has a max. value of 95 allowed.")
        '
        'txtPWM1
        '
        Me.txtPWM1.Location = New System.Drawing.Point(11, 40)
        Me.txtPWM1.Name = "txtPWM1"
        Me.txtPWM1.Size = New System.Drawing.Size(42, 20)
        Me.txtPWM1.TabIndex = 0
        Me.txtPWM1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpgDefaults
        '
        Me.tpgDefaults.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgDefaults.Controls.Add(Me.fraRestore)
        Me.tpgDefaults.Controls.Add(Me.txtDefaults)
        Me.tpgDefaults.Location = New System.Drawing.Point(4, 22)
        Me.tpgDefaults.Name = "tpgDefaults"
        Me.tpgDefaults.Size = New System.Drawing.Size(604, 231)
        Me.tpgDefaults.TabIndex = 7
        Me.tpgDefaults.Text = "Defaults"
        Me.tpgDefaults.UseVisualStyleBackColor = True
        '
        'fraRestore
        '
        Me.fraRestore.Controls.Add(Me.cmdFindCom)
        Me.fraRestore.Controls.Add(Me.radRestoPrev)
        Me.fraRestore.Controls.Add(Me.radRestoDef)
        Me.fraRestore.Controls.Add(Me.cmdRestore)
        Me.fraRestore.Location = New System.Drawing.Point(136, 164)
        Me.fraRestore.Name = "fraRestore"
        Me.fraRestore.Size = New System.Drawing.Size(410, 56)
        Me.fraRestore.TabIndex = 2
        Me.fraRestore.TabStop = False
        Me.fraRestore.Text = "Restore Default/Previous Settings"
        '
        'cmdFindCom
        '
        Me.cmdFindCom.Location = New System.Drawing.Point(271, 24)
        Me.cmdFindCom.Name = "cmdFindCom"
        Me.cmdFindCom.Size = New System.Drawing.Size(125, 26)
        Me.cmdFindCom.TabIndex = 4
        Me.cmdFindCom.Text = "Find my com settings"
        Me.cmdFindCom.UseVisualStyleBackColor = True
        '
        'radRestoPrev
        '
        Me.radRestoPrev.AutoSize = True
        Me.radRestoPrev.Enabled = False
        Me.radRestoPrev.Location = New System.Drawing.Point(94, 27)
        Me.radRestoPrev.Name = "radRestoPrev"
        Me.radRestoPrev.Size = New System.Drawing.Size(66, 17)
        Me.radRestoPrev.TabIndex = 3
        Me.radRestoPrev.Text = "Previous"
        Me.ToolTip1.SetToolTip(Me.radRestoPrev, "Mnemonic values before last write.")
        Me.radRestoPrev.UseVisualStyleBackColor = True
        '
        'radRestoDef
        '
        Me.radRestoDef.AutoSize = True
        Me.radRestoDef.Checked = True
        Me.radRestoDef.Location = New System.Drawing.Point(16, 27)
        Me.radRestoDef.Name = "radRestoDef"
        Me.radRestoDef.Size = New System.Drawing.Size(64, 17)
        Me.radRestoDef.TabIndex = 2
        Me.radRestoDef.TabStop = True
        Me.radRestoDef.Text = "Defaults"
        Me.ToolTip1.SetToolTip(Me.radRestoDef, "Factory defaults")
        Me.radRestoDef.UseVisualStyleBackColor = True
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(188, 24)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(66, 26)
        Me.cmdRestore.TabIndex = 1
        Me.cmdRestore.Text = "Restore"
        Me.ToolTip1.SetToolTip(Me.cmdRestore, "Restore factory defaults or previous values before last write.")
        Me.cmdRestore.UseVisualStyleBackColor = True
        '
        'txtDefaults
        '
        Me.txtDefaults.Location = New System.Drawing.Point(136, 22)
        Me.txtDefaults.Name = "txtDefaults"
        Me.txtDefaults.Size = New System.Drawing.Size(410, 127)
        Me.txtDefaults.TabIndex = 0
        Me.txtDefaults.Text = ""
        '
        'tpgFactory
        '
        Me.tpgFactory.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tpgFactory.Controls.Add(Me.fraPWMft)
        Me.tpgFactory.Controls.Add(Me.fraENCft)
        Me.tpgFactory.Controls.Add(Me.fraSNft)
        Me.tpgFactory.Controls.Add(Me.fraPNft)
        Me.tpgFactory.Controls.Add(Me.fraOptionSet)
        Me.tpgFactory.Controls.Add(Me.cmdUnLock)
        Me.tpgFactory.Controls.Add(Me.txtUnlock)
        Me.tpgFactory.Controls.Add(Me.Label74)
        Me.tpgFactory.Location = New System.Drawing.Point(4, 22)
        Me.tpgFactory.Name = "tpgFactory"
        Me.tpgFactory.Size = New System.Drawing.Size(604, 231)
        Me.tpgFactory.TabIndex = 8
        Me.tpgFactory.Text = "Factory"
        '
        'fraPWMft
        '
        Me.fraPWMft.Controls.Add(Me.Label76)
        Me.fraPWMft.Controls.Add(Me.Label77)
        Me.fraPWMft.Controls.Add(Me.Label78)
        Me.fraPWMft.Controls.Add(Me.Label79)
        Me.fraPWMft.Controls.Add(Me.txtCTLft)
        Me.fraPWMft.Controls.Add(Me.txtFRQft)
        Me.fraPWMft.Controls.Add(Me.txtPERft)
        Me.fraPWMft.Controls.Add(Me.txtMSKft)
        Me.fraPWMft.Enabled = False
        Me.fraPWMft.Location = New System.Drawing.Point(260, 158)
        Me.fraPWMft.Name = "fraPWMft"
        Me.fraPWMft.Size = New System.Drawing.Size(241, 62)
        Me.fraPWMft.TabIndex = 7
        Me.fraPWMft.TabStop = False
        Me.fraPWMft.Text = "PWM Set"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(194, 40)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(27, 13)
        Me.Label76.TabIndex = 15
        Me.Label76.Text = "CTL"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(133, 40)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(36, 13)
        Me.Label77.TabIndex = 14
        Me.Label77.Text = "SFRQ"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(77, 40)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(29, 13)
        Me.Label78.TabIndex = 13
        Me.Label78.Text = "PER"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(19, 40)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(30, 13)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "MSK"
        '
        'txtCTLft
        '
        Me.txtCTLft.Location = New System.Drawing.Point(188, 17)
        Me.txtCTLft.Name = "txtCTLft"
        Me.txtCTLft.Size = New System.Drawing.Size(42, 20)
        Me.txtCTLft.TabIndex = 11
        Me.txtCTLft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFRQft
        '
        Me.txtFRQft.Location = New System.Drawing.Point(130, 17)
        Me.txtFRQft.Name = "txtFRQft"
        Me.txtFRQft.Size = New System.Drawing.Size(42, 20)
        Me.txtFRQft.TabIndex = 10
        Me.txtFRQft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPERft
        '
        Me.txtPERft.Location = New System.Drawing.Point(72, 17)
        Me.txtPERft.Name = "txtPERft"
        Me.txtPERft.Size = New System.Drawing.Size(42, 20)
        Me.txtPERft.TabIndex = 9
        Me.txtPERft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMSKft
        '
        Me.txtMSKft.Location = New System.Drawing.Point(14, 17)
        Me.txtMSKft.Name = "txtMSKft"
        Me.txtMSKft.Size = New System.Drawing.Size(42, 20)
        Me.txtMSKft.TabIndex = 8
        Me.txtMSKft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraENCft
        '
        Me.fraENCft.Controls.Add(Me.txtENClineFT)
        Me.fraENCft.Enabled = False
        Me.fraENCft.Location = New System.Drawing.Point(21, 122)
        Me.fraENCft.Name = "fraENCft"
        Me.fraENCft.Size = New System.Drawing.Size(197, 60)
        Me.fraENCft.TabIndex = 6
        Me.fraENCft.TabStop = False
        Me.fraENCft.Text = "Encoder Line Count"
        '
        'txtENClineFT
        '
        Me.txtENClineFT.Location = New System.Drawing.Point(59, 25)
        Me.txtENClineFT.Name = "txtENClineFT"
        Me.txtENClineFT.Size = New System.Drawing.Size(83, 20)
        Me.txtENClineFT.TabIndex = 0
        Me.txtENClineFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraSNft
        '
        Me.fraSNft.Controls.Add(Me.txtSNft)
        Me.fraSNft.Enabled = False
        Me.fraSNft.Location = New System.Drawing.Point(260, 103)
        Me.fraSNft.Name = "fraSNft"
        Me.fraSNft.Size = New System.Drawing.Size(241, 49)
        Me.fraSNft.TabIndex = 5
        Me.fraSNft.TabStop = False
        Me.fraSNft.Text = "Serial Number"
        '
        'txtSNft
        '
        Me.txtSNft.Location = New System.Drawing.Point(16, 19)
        Me.txtSNft.MaxLength = 15
        Me.txtSNft.Name = "txtSNft"
        Me.txtSNft.Size = New System.Drawing.Size(211, 20)
        Me.txtSNft.TabIndex = 0
        Me.txtSNft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraPNft
        '
        Me.fraPNft.Controls.Add(Me.txtPNft)
        Me.fraPNft.Enabled = False
        Me.fraPNft.Location = New System.Drawing.Point(260, 48)
        Me.fraPNft.Name = "fraPNft"
        Me.fraPNft.Size = New System.Drawing.Size(241, 49)
        Me.fraPNft.TabIndex = 4
        Me.fraPNft.TabStop = False
        Me.fraPNft.Text = "Part Number"
        '
        'txtPNft
        '
        Me.txtPNft.Location = New System.Drawing.Point(16, 19)
        Me.txtPNft.MaxLength = 31
        Me.txtPNft.Name = "txtPNft"
        Me.txtPNft.Size = New System.Drawing.Size(211, 20)
        Me.txtPNft.TabIndex = 0
        Me.txtPNft.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fraOptionSet
        '
        Me.fraOptionSet.Controls.Add(Me.Label75)
        Me.fraOptionSet.Controls.Add(Me.txtOpt3)
        Me.fraOptionSet.Controls.Add(Me.txtOpt2)
        Me.fraOptionSet.Controls.Add(Me.txtOpt1)
        Me.fraOptionSet.Enabled = False
        Me.fraOptionSet.Location = New System.Drawing.Point(21, 48)
        Me.fraOptionSet.Name = "fraOptionSet"
        Me.fraOptionSet.Size = New System.Drawing.Size(197, 64)
        Me.fraOptionSet.TabIndex = 3
        Me.fraOptionSet.TabStop = False
        Me.fraOptionSet.Text = "Options Set"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(28, 42)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(133, 13)
        Me.Label75.TabIndex = 3
        Me.Label75.Text = "  Byte1       Byte2      Byte3"
        '
        'txtOpt3
        '
        Me.txtOpt3.Location = New System.Drawing.Point(127, 19)
        Me.txtOpt3.Name = "txtOpt3"
        Me.txtOpt3.Size = New System.Drawing.Size(42, 20)
        Me.txtOpt3.TabIndex = 2
        Me.txtOpt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOpt2
        '
        Me.txtOpt2.Location = New System.Drawing.Point(79, 19)
        Me.txtOpt2.Name = "txtOpt2"
        Me.txtOpt2.Size = New System.Drawing.Size(42, 20)
        Me.txtOpt2.TabIndex = 1
        Me.txtOpt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOpt1
        '
        Me.txtOpt1.Location = New System.Drawing.Point(31, 19)
        Me.txtOpt1.Name = "txtOpt1"
        Me.txtOpt1.Size = New System.Drawing.Size(42, 20)
        Me.txtOpt1.TabIndex = 0
        Me.txtOpt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdUnLock
        '
        Me.cmdUnLock.Location = New System.Drawing.Point(365, 14)
        Me.cmdUnLock.Name = "cmdUnLock"
        Me.cmdUnLock.Size = New System.Drawing.Size(34, 22)
        Me.cmdUnLock.TabIndex = 2
        Me.cmdUnLock.Text = "Ok"
        Me.cmdUnLock.UseVisualStyleBackColor = True
        '
        'txtUnlock
        '
        Me.txtUnlock.Location = New System.Drawing.Point(266, 14)
        Me.txtUnlock.Name = "txtUnlock"
        Me.txtUnlock.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUnlock.Size = New System.Drawing.Size(93, 20)
        Me.txtUnlock.TabIndex = 1
        Me.txtUnlock.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(40, 17)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(220, 13)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "Enter FT unlock code then click 'Ok':"
        '
        'fraError
        '
        Me.fraError.Controls.Add(Me.cmdERreset)
        Me.fraError.Controls.Add(Me.txtER)
        Me.fraError.Controls.Add(Me.txtIT)
        Me.fraError.Controls.Add(Me.Label17)
        Me.fraError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraError.Location = New System.Drawing.Point(25, 412)
        Me.fraError.Name = "fraError"
        Me.fraError.Size = New System.Drawing.Size(212, 53)
        Me.fraError.TabIndex = 3
        Me.fraError.TabStop = False
        Me.fraError.Text = "Faults"
        Me.fraError.Visible = False
        '
        'cmdERreset
        '
        Me.cmdERreset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LawnGreen
        Me.cmdERreset.Location = New System.Drawing.Point(14, 20)
        Me.cmdERreset.Name = "cmdERreset"
        Me.cmdERreset.Size = New System.Drawing.Size(33, 20)
        Me.cmdERreset.TabIndex = 4
        Me.cmdERreset.Text = "ER"
        Me.ToolTip1.SetToolTip(Me.cmdERreset, "Click to set Error value to zero")
        Me.cmdERreset.UseVisualStyleBackColor = True
        '
        'txtER
        '
        Me.txtER.BackColor = System.Drawing.SystemColors.Window
        Me.txtER.Location = New System.Drawing.Point(53, 20)
        Me.txtER.Name = "txtER"
        Me.txtER.ReadOnly = True
        Me.txtER.Size = New System.Drawing.Size(51, 20)
        Me.txtER.TabIndex = 3
        Me.txtER.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIT
        '
        Me.txtIT.BackColor = System.Drawing.SystemColors.Window
        Me.txtIT.Location = New System.Drawing.Point(147, 20)
        Me.txtIT.Name = "txtIT"
        Me.txtIT.ReadOnly = True
        Me.txtIT.Size = New System.Drawing.Size(51, 20)
        Me.txtIT.TabIndex = 1
        Me.txtIT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtIT, "Internal Temperature:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     0=OK" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "     1=Over Temp (latched)")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(122, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(17, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "IT"
        '
        'fraAppSelect
        '
        Me.fraAppSelect.Controls.Add(Me.radASVapp)
        Me.fraAppSelect.Controls.Add(Me.radCFGapp)
        Me.fraAppSelect.Controls.Add(Me.radASOapp)
        Me.fraAppSelect.Controls.Add(Me.radASTapp)
        Me.fraAppSelect.Controls.Add(Me.radASMapp)
        Me.fraAppSelect.Location = New System.Drawing.Point(25, 45)
        Me.fraAppSelect.Name = "fraAppSelect"
        Me.fraAppSelect.Size = New System.Drawing.Size(649, 43)
        Me.fraAppSelect.TabIndex = 0
        Me.fraAppSelect.TabStop = False
        Me.fraAppSelect.Text = "Select Application"
        '
        'radASVapp
        '
        Me.radASVapp.AutoSize = True
        Me.radASVapp.Location = New System.Drawing.Point(385, 19)
        Me.radASVapp.Name = "radASVapp"
        Me.radASVapp.Size = New System.Drawing.Size(128, 17)
        Me.radASVapp.TabIndex = 4
        Me.radASVapp.Text = "ASV - Velocity Control"
        Me.radASVapp.UseVisualStyleBackColor = True
        '
        'radCFGapp
        '
        Me.radCFGapp.AutoSize = True
        Me.radCFGapp.Location = New System.Drawing.Point(520, 19)
        Me.radCFGapp.Name = "radCFGapp"
        Me.radCFGapp.Size = New System.Drawing.Size(123, 17)
        Me.radCFGapp.TabIndex = 3
        Me.radCFGapp.Text = "Configuration Utilities"
        Me.radCFGapp.UseVisualStyleBackColor = True
        '
        'radASOapp
        '
        Me.radASOapp.AutoSize = True
        Me.radASOapp.Location = New System.Drawing.Point(250, 19)
        Me.radASOapp.Name = "radASOapp"
        Me.radASOapp.Size = New System.Drawing.Size(123, 17)
        Me.radASOapp.TabIndex = 2
        Me.radASOapp.Text = "ASO - Speed Control"
        Me.radASOapp.UseVisualStyleBackColor = True
        '
        'radASTapp
        '
        Me.radASTapp.AutoSize = True
        Me.radASTapp.Location = New System.Drawing.Point(126, 19)
        Me.radASTapp.Name = "radASTapp"
        Me.radASTapp.Size = New System.Drawing.Size(119, 17)
        Me.radASTapp.TabIndex = 1
        Me.radASTapp.Text = "AST - Torque Mode"
        Me.radASTapp.UseVisualStyleBackColor = True
        '
        'radASMapp
        '
        Me.radASMapp.AutoSize = True
        Me.radASMapp.Location = New System.Drawing.Point(6, 19)
        Me.radASMapp.Name = "radASMapp"
        Me.radASMapp.Size = New System.Drawing.Size(100, 17)
        Me.radASMapp.TabIndex = 0
        Me.radASMapp.Text = "ASM - Step/Dir "
        Me.radASMapp.UseVisualStyleBackColor = True
        '
        'cmdSet
        '
        Me.cmdSet.Enabled = False
        Me.cmdSet.Location = New System.Drawing.Point(598, 414)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.Size = New System.Drawing.Size(60, 26)
        Me.cmdSet.TabIndex = 4
        Me.cmdSet.Text = "&Set"
        Me.ToolTip1.SetToolTip(Me.cmdSet, "Click to set and save changes made. (Blue forecolor)")
        Me.cmdSet.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.mnuApplications, Me.HelpToolStripMenuItem, Me.mnuFactory, Me.mnuDEBUG})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(699, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadApplicationToolStripMenuItem, Me.mnuSettingsOpen, Me.mnuSaveSettings, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'LoadApplicationToolStripMenuItem
        '
        Me.LoadApplicationToolStripMenuItem.Name = "LoadApplicationToolStripMenuItem"
        Me.LoadApplicationToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.LoadApplicationToolStripMenuItem.Text = "Load Application"
        '
        'mnuSettingsOpen
        '
        Me.mnuSettingsOpen.Name = "mnuSettingsOpen"
        Me.mnuSettingsOpen.Size = New System.Drawing.Size(163, 22)
        Me.mnuSettingsOpen.Text = "Load Settings"
        '
        'mnuSaveSettings
        '
        Me.mnuSaveSettings.Name = "mnuSaveSettings"
        Me.mnuSaveSettings.Size = New System.Drawing.Size(163, 22)
        Me.mnuSaveSettings.Text = "Save Settings"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSVdisable, Me.mnuRCLdisable})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'mnuSVdisable
        '
        Me.mnuSVdisable.CheckOnClick = True
        Me.mnuSVdisable.Name = "mnuSVdisable"
        Me.mnuSVdisable.Size = New System.Drawing.Size(188, 22)
        Me.mnuSVdisable.Text = "Disable Save on 'Set'"
        '
        'mnuRCLdisable
        '
        Me.mnuRCLdisable.Checked = True
        Me.mnuRCLdisable.CheckOnClick = True
        Me.mnuRCLdisable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuRCLdisable.Name = "mnuRCLdisable"
        Me.mnuRCLdisable.Size = New System.Drawing.Size(188, 22)
        Me.mnuRCLdisable.Text = "Disable Recall on 'Set'"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFaultFrame, Me.mnuLive})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'mnuFaultFrame
        '
        Me.mnuFaultFrame.CheckOnClick = True
        Me.mnuFaultFrame.Name = "mnuFaultFrame"
        Me.mnuFaultFrame.Size = New System.Drawing.Size(142, 22)
        Me.mnuFaultFrame.Text = "Fault Frame"
        '
        'mnuLive
        '
        Me.mnuLive.Enabled = False
        Me.mnuLive.Name = "mnuLive"
        Me.mnuLive.Size = New System.Drawing.Size(142, 22)
        Me.mnuLive.Text = "Live Mode"
        '
        'mnuApplications
        '
        Me.mnuApplications.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuASC, Me.mnuASM, Me.mnuASO, Me.mnuAST})
        Me.mnuApplications.Name = "mnuApplications"
        Me.mnuApplications.Size = New System.Drawing.Size(95, 20)
        Me.mnuApplications.Text = "&Application Files"
        Me.mnuApplications.Visible = False
        '
        'mnuASC
        '
        Me.mnuASC.Name = "mnuASC"
        Me.mnuASC.Size = New System.Drawing.Size(118, 22)
        Me.mnuASC.Text = "ASC_x"
        '
        'mnuASM
        '
        Me.mnuASM.Name = "mnuASM"
        Me.mnuASM.Size = New System.Drawing.Size(118, 22)
        Me.mnuASM.Text = "ASM_x"
        '
        'mnuASO
        '
        Me.mnuASO.Name = "mnuASO"
        Me.mnuASO.Size = New System.Drawing.Size(118, 22)
        Me.mnuASO.Text = "ASO_x"
        '
        'mnuAST
        '
        Me.mnuAST.Name = "mnuAST"
        Me.mnuAST.Size = New System.Drawing.Size(118, 22)
        Me.mnuAST.Text = "AST_x"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.mnuErrCodes, Me.mnuRefreshControls})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'mnuErrCodes
        '
        Me.mnuErrCodes.Name = "mnuErrCodes"
        Me.mnuErrCodes.Size = New System.Drawing.Size(166, 22)
        Me.mnuErrCodes.Text = "&Error Codes"
        '
        'mnuRefreshControls
        '
        Me.mnuRefreshControls.Name = "mnuRefreshControls"
        Me.mnuRefreshControls.Size = New System.Drawing.Size(166, 22)
        Me.mnuRefreshControls.Text = "&Refresh Controls"
        Me.mnuRefreshControls.Visible = False
        '
        'mnuFactory
        '
        Me.mnuFactory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuComTests, Me.mnuDLWindow, Me.DebugToolStripMenuItem})
        Me.mnuFactory.Name = "mnuFactory"
        Me.mnuFactory.Size = New System.Drawing.Size(56, 20)
        Me.mnuFactory.Text = "Factory"
        Me.mnuFactory.Visible = False
        '
        'mnuComTests
        '
        Me.mnuComTests.Name = "mnuComTests"
        Me.mnuComTests.Size = New System.Drawing.Size(186, 22)
        Me.mnuComTests.Text = "Communication Tests"
        '
        'mnuDLWindow
        '
        Me.mnuDLWindow.Name = "mnuDLWindow"
        Me.mnuDLWindow.Size = New System.Drawing.Size(186, 22)
        Me.mnuDLWindow.Text = "Down Load Window"
        '
        'DebugToolStripMenuItem
        '
        Me.DebugToolStripMenuItem.Name = "DebugToolStripMenuItem"
        Me.DebugToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DebugToolStripMenuItem.Text = "Debug"
        '
        'mnuDEBUG
        '
        Me.mnuDEBUG.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReadWriteDG})
        Me.mnuDEBUG.Name = "mnuDEBUG"
        Me.mnuDEBUG.Size = New System.Drawing.Size(52, 20)
        Me.mnuDEBUG.Text = "DEBUG"
        Me.mnuDEBUG.Visible = False
        '
        'mnuReadWriteDG
        '
        Me.mnuReadWriteDG.Name = "mnuReadWriteDG"
        Me.mnuReadWriteDG.Size = New System.Drawing.Size(196, 22)
        Me.mnuReadWriteDG.Text = "Show Read-Write Form"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslblBaud, Me.ToolStripStatusLabel2, Me.tsslblComStat, Me.tsslblPic})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 468)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(699, 25)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(425, 20)
        Me.ToolStripStatusLabel1.Text = " "
        '
        'tsslblBaud
        '
        Me.tsslblBaud.AutoSize = False
        Me.tsslblBaud.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslblBaud.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tsslblBaud.Name = "tsslblBaud"
        Me.tsslblBaud.Size = New System.Drawing.Size(75, 20)
        Me.tsslblBaud.Text = "1:9600"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(80, 20)
        '
        'tsslblComStat
        '
        Me.tsslblComStat.AutoSize = False
        Me.tsslblComStat.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslblComStat.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tsslblComStat.Name = "tsslblComStat"
        Me.tsslblComStat.Size = New System.Drawing.Size(75, 20)
        Me.tsslblComStat.Text = "Disconnected"
        '
        'tsslblPic
        '
        Me.tsslblPic.AutoSize = False
        Me.tsslblPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.tsslblPic.Image = CType(resources.GetObject("tsslblPic.Image"), System.Drawing.Image)
        Me.tsslblPic.Name = "tsslblPic"
        Me.tsslblPic.Size = New System.Drawing.Size(20, 20)
        '
        'cboPort
        '
        Me.cboPort.BackColor = System.Drawing.SystemColors.Control
        Me.cboPort.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboPort.DropDownWidth = 75
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(504, 471)
        Me.cboPort.MaxDropDownItems = 16
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(70, 21)
        Me.cboPort.Sorted = True
        Me.cboPort.TabIndex = 3
        '
        'tDelay
        '
        Me.tDelay.Interval = 1
        '
        'cmdRecall
        '
        Me.cmdRecall.Location = New System.Drawing.Point(522, 414)
        Me.cmdRecall.Name = "cmdRecall"
        Me.cmdRecall.Size = New System.Drawing.Size(60, 26)
        Me.cmdRecall.TabIndex = 5
        Me.cmdRecall.Text = "&Recall"
        Me.cmdRecall.UseVisualStyleBackColor = True
        '
        'zzzDebug
        '
        Me.zzzDebug.Location = New System.Drawing.Point(436, 414)
        Me.zzzDebug.Name = "zzzDebug"
        Me.zzzDebug.Size = New System.Drawing.Size(73, 26)
        Me.zzzDebug.TabIndex = 6
        Me.zzzDebug.Text = "Debug"
        Me.zzzDebug.UseVisualStyleBackColor = True
        Me.zzzDebug.Visible = False
        '
        'txtI14
        '
        Me.txtI14.BackColor = System.Drawing.SystemColors.Window
        Me.txtI14.Enabled = False
        Me.txtI14.Location = New System.Drawing.Point(858, 192)
        Me.txtI14.Name = "txtI14"
        Me.txtI14.ReadOnly = True
        Me.txtI14.Size = New System.Drawing.Size(26, 20)
        Me.txtI14.TabIndex = 27
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Enabled = False
        Me.Label48.Location = New System.Drawing.Point(809, 195)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(28, 13)
        Me.Label48.TabIndex = 26
        Me.Label48.Text = "AD7"
        '
        'txtI13
        '
        Me.txtI13.BackColor = System.Drawing.SystemColors.Window
        Me.txtI13.Enabled = False
        Me.txtI13.Location = New System.Drawing.Point(858, 175)
        Me.txtI13.Name = "txtI13"
        Me.txtI13.ReadOnly = True
        Me.txtI13.Size = New System.Drawing.Size(26, 20)
        Me.txtI13.TabIndex = 25
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(809, 178)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(28, 13)
        Me.Label49.TabIndex = 24
        Me.Label49.Text = "AD6"
        '
        'txtI12
        '
        Me.txtI12.BackColor = System.Drawing.SystemColors.Window
        Me.txtI12.Enabled = False
        Me.txtI12.Location = New System.Drawing.Point(858, 158)
        Me.txtI12.Name = "txtI12"
        Me.txtI12.ReadOnly = True
        Me.txtI12.Size = New System.Drawing.Size(26, 20)
        Me.txtI12.TabIndex = 23
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(809, 161)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(28, 13)
        Me.Label50.TabIndex = 22
        Me.Label50.Text = "AD5"
        '
        'txtI11
        '
        Me.txtI11.BackColor = System.Drawing.SystemColors.Window
        Me.txtI11.Enabled = False
        Me.txtI11.Location = New System.Drawing.Point(858, 141)
        Me.txtI11.Name = "txtI11"
        Me.txtI11.ReadOnly = True
        Me.txtI11.Size = New System.Drawing.Size(26, 20)
        Me.txtI11.TabIndex = 21
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Enabled = False
        Me.Label51.Location = New System.Drawing.Point(809, 144)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(28, 13)
        Me.Label51.TabIndex = 20
        Me.Label51.Text = "AD4"
        '
        'txtI10
        '
        Me.txtI10.BackColor = System.Drawing.SystemColors.Window
        Me.txtI10.Enabled = False
        Me.txtI10.Location = New System.Drawing.Point(858, 124)
        Me.txtI10.Name = "txtI10"
        Me.txtI10.ReadOnly = True
        Me.txtI10.Size = New System.Drawing.Size(26, 20)
        Me.txtI10.TabIndex = 19
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Enabled = False
        Me.Label52.Location = New System.Drawing.Point(809, 127)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(28, 13)
        Me.Label52.TabIndex = 18
        Me.Label52.Text = "AD3"
        '
        'txtI9
        '
        Me.txtI9.BackColor = System.Drawing.SystemColors.Window
        Me.txtI9.Enabled = False
        Me.txtI9.Location = New System.Drawing.Point(858, 107)
        Me.txtI9.Name = "txtI9"
        Me.txtI9.ReadOnly = True
        Me.txtI9.Size = New System.Drawing.Size(26, 20)
        Me.txtI9.TabIndex = 17
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Enabled = False
        Me.Label53.Location = New System.Drawing.Point(809, 110)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(28, 13)
        Me.Label53.TabIndex = 16
        Me.Label53.Text = "AD2"
        '
        'txtI8
        '
        Me.txtI8.BackColor = System.Drawing.SystemColors.Window
        Me.txtI8.Enabled = False
        Me.txtI8.Location = New System.Drawing.Point(858, 90)
        Me.txtI8.Name = "txtI8"
        Me.txtI8.ReadOnly = True
        Me.txtI8.Size = New System.Drawing.Size(26, 20)
        Me.txtI8.TabIndex = 15
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Enabled = False
        Me.Label54.Location = New System.Drawing.Point(809, 93)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(28, 13)
        Me.Label54.TabIndex = 14
        Me.Label54.Text = "AD1"
        '
        'txtI7
        '
        Me.txtI7.BackColor = System.Drawing.SystemColors.Window
        Me.txtI7.Enabled = False
        Me.txtI7.Location = New System.Drawing.Point(769, 184)
        Me.txtI7.Name = "txtI7"
        Me.txtI7.ReadOnly = True
        Me.txtI7.Size = New System.Drawing.Size(26, 20)
        Me.txtI7.TabIndex = 13
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Enabled = False
        Me.Label47.Location = New System.Drawing.Point(720, 187)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(28, 13)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "AD0"
        '
        'txtO14
        '
        Me.txtO14.BackColor = System.Drawing.SystemColors.Window
        Me.txtO14.Enabled = False
        Me.txtO14.Location = New System.Drawing.Point(880, 372)
        Me.txtO14.MaxLength = 1
        Me.txtO14.Name = "txtO14"
        Me.txtO14.Size = New System.Drawing.Size(26, 20)
        Me.txtO14.TabIndex = 55
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Enabled = False
        Me.Label55.Location = New System.Drawing.Point(831, 375)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(28, 13)
        Me.Label55.TabIndex = 54
        Me.Label55.Text = "AD7"
        '
        'txtO13
        '
        Me.txtO13.BackColor = System.Drawing.SystemColors.Window
        Me.txtO13.Enabled = False
        Me.txtO13.Location = New System.Drawing.Point(880, 355)
        Me.txtO13.MaxLength = 1
        Me.txtO13.Name = "txtO13"
        Me.txtO13.Size = New System.Drawing.Size(26, 20)
        Me.txtO13.TabIndex = 53
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Enabled = False
        Me.Label56.Location = New System.Drawing.Point(831, 358)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(28, 13)
        Me.Label56.TabIndex = 52
        Me.Label56.Text = "AD6"
        '
        'txtO12
        '
        Me.txtO12.BackColor = System.Drawing.SystemColors.Window
        Me.txtO12.Enabled = False
        Me.txtO12.Location = New System.Drawing.Point(880, 338)
        Me.txtO12.MaxLength = 1
        Me.txtO12.Name = "txtO12"
        Me.txtO12.Size = New System.Drawing.Size(26, 20)
        Me.txtO12.TabIndex = 51
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Enabled = False
        Me.Label57.Location = New System.Drawing.Point(831, 341)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(28, 13)
        Me.Label57.TabIndex = 50
        Me.Label57.Text = "AD5"
        '
        'txtO11
        '
        Me.txtO11.BackColor = System.Drawing.SystemColors.Window
        Me.txtO11.Enabled = False
        Me.txtO11.Location = New System.Drawing.Point(880, 321)
        Me.txtO11.MaxLength = 1
        Me.txtO11.Name = "txtO11"
        Me.txtO11.Size = New System.Drawing.Size(26, 20)
        Me.txtO11.TabIndex = 49
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Enabled = False
        Me.Label58.Location = New System.Drawing.Point(831, 324)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(28, 13)
        Me.Label58.TabIndex = 48
        Me.Label58.Text = "AD4"
        '
        'txtO10
        '
        Me.txtO10.BackColor = System.Drawing.SystemColors.Window
        Me.txtO10.Enabled = False
        Me.txtO10.Location = New System.Drawing.Point(880, 304)
        Me.txtO10.MaxLength = 1
        Me.txtO10.Name = "txtO10"
        Me.txtO10.Size = New System.Drawing.Size(26, 20)
        Me.txtO10.TabIndex = 47
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Enabled = False
        Me.Label59.Location = New System.Drawing.Point(831, 307)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(28, 13)
        Me.Label59.TabIndex = 46
        Me.Label59.Text = "AD3"
        '
        'txtO9
        '
        Me.txtO9.BackColor = System.Drawing.SystemColors.Window
        Me.txtO9.Enabled = False
        Me.txtO9.Location = New System.Drawing.Point(880, 287)
        Me.txtO9.MaxLength = 1
        Me.txtO9.Name = "txtO9"
        Me.txtO9.Size = New System.Drawing.Size(26, 20)
        Me.txtO9.TabIndex = 45
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Enabled = False
        Me.Label60.Location = New System.Drawing.Point(831, 290)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(28, 13)
        Me.Label60.TabIndex = 44
        Me.Label60.Text = "AD2"
        '
        'txtO8
        '
        Me.txtO8.BackColor = System.Drawing.SystemColors.Window
        Me.txtO8.Enabled = False
        Me.txtO8.Location = New System.Drawing.Point(880, 270)
        Me.txtO8.MaxLength = 1
        Me.txtO8.Name = "txtO8"
        Me.txtO8.Size = New System.Drawing.Size(26, 20)
        Me.txtO8.TabIndex = 43
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Enabled = False
        Me.Label61.Location = New System.Drawing.Point(831, 273)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(28, 13)
        Me.Label61.TabIndex = 42
        Me.Label61.Text = "AD1"
        '
        'txtO7
        '
        Me.txtO7.BackColor = System.Drawing.SystemColors.Window
        Me.txtO7.Enabled = False
        Me.txtO7.Location = New System.Drawing.Point(782, 372)
        Me.txtO7.MaxLength = 1
        Me.txtO7.Name = "txtO7"
        Me.txtO7.Size = New System.Drawing.Size(26, 20)
        Me.txtO7.TabIndex = 41
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Enabled = False
        Me.Label62.Location = New System.Drawing.Point(733, 375)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(28, 13)
        Me.Label62.TabIndex = 40
        Me.Label62.Text = "AD0"
        '
        'txtO6
        '
        Me.txtO6.BackColor = System.Drawing.SystemColors.Window
        Me.txtO6.Enabled = False
        Me.txtO6.Location = New System.Drawing.Point(782, 355)
        Me.txtO6.MaxLength = 1
        Me.txtO6.Name = "txtO6"
        Me.txtO6.Size = New System.Drawing.Size(26, 20)
        Me.txtO6.TabIndex = 39
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Enabled = False
        Me.Label63.Location = New System.Drawing.Point(733, 358)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(30, 13)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "OEN"
        '
        'txtO5
        '
        Me.txtO5.BackColor = System.Drawing.SystemColors.Window
        Me.txtO5.Enabled = False
        Me.txtO5.Location = New System.Drawing.Point(782, 338)
        Me.txtO5.MaxLength = 1
    End Sub

End Class
