<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblAppVers = New System.Windows.Forms.Label
        Me.lblAppVerLBL = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblDesc = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblEmail = New System.Windows.Forms.Label
        Me.llblEmail = New System.Windows.Forms.LinkLabel
        Me.llblURL = New System.Windows.Forms.LinkLabel
        Me.lblAddy = New System.Windows.Forms.Label
        Me.lblName2 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.llblSupEmail = New System.Windows.Forms.LinkLabel
        Me.lblSupport = New System.Windows.Forms.Label
        Me.lblName3 = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.lblCurDir = New System.Windows.Forms.Label
        Me.cmdInfo = New System.Windows.Forms.Button
        Me.lblName4 = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(61, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(486, 322)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.lblAppVers)
        Me.TabPage1.Controls.Add(Me.lblAppVerLBL)
        Me.TabPage1.Controls.Add(Me.lblCopyright)
        Me.TabPage1.Controls.Add(Me.lblVersion)
        Me.TabPage1.Controls.Add(Me.lblName)
        Me.TabPage1.Controls.Add(Me.lblDesc)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(478, 296)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "AccuStep"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblAppVers
        '
        Me.lblAppVers.AutoSize = True
        Me.lblAppVers.Location = New System.Drawing.Point(190, 193)
        Me.lblAppVers.Name = "lblAppVers"
        Me.lblAppVers.Size = New System.Drawing.Size(0, 13)
        Me.lblAppVers.TabIndex = 9
        '
        'lblAppVerLBL
        '
        Me.lblAppVerLBL.AutoSize = True
        Me.lblAppVerLBL.Location = New System.Drawing.Point(79, 193)
        Me.lblAppVerLBL.Name = "lblAppVerLBL"
        Me.lblAppVerLBL.Size = New System.Drawing.Size(105, 13)
        Me.lblAppVerLBL.TabIndex = 8
        Me.lblAppVerLBL.Text = "Application Versions:"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(79, 171)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(335, 13)
        Me.lblCopyright.TabIndex = 7
        Me.lblCopyright.Text = "©Copyright 2010 Example Devices, Inc.  All Rights Reserved"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(79, 149)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(78, 13)
        Me.lblVersion.TabIndex = 6
        Me.lblVersion.Text = "Version:  9.103"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(208, 89)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(66, 15)
        Me.lblName.TabIndex = 5
        Me.lblName.Text = "AccuStep"
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.Location = New System.Drawing.Point(79, 127)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(147, 13)
        Me.lblDesc.TabIndex = 4
        Me.lblDesc.Text = "AccuStep Configuration Utility"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(82, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(332, 69)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.lblEmail)
        Me.TabPage2.Controls.Add(Me.llblEmail)
        Me.TabPage2.Controls.Add(Me.llblURL)
        Me.TabPage2.Controls.Add(Me.lblAddy)
        Me.TabPage2.Controls.Add(Me.lblName2)
        Me.TabPage2.Controls.Add(Me.PictureBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(478, 296)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Contact"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(170, 247)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 17
        Me.lblEmail.Text = "Email:"
        '
        'llblEmail
        '
        Me.llblEmail.AutoSize = True
        Me.llblEmail.Location = New System.Drawing.Point(209, 247)
        Me.llblEmail.Name = "llblEmail"
        Me.llblEmail.Size = New System.Drawing.Size(99, 13)
        Me.llblEmail.TabIndex = 16
        Me.llblEmail.TabStop = True
        Me.llblEmail.Text = "info@devices.example"
        '
        'llblURL
        '
        Me.llblURL.AutoSize = True
        Me.llblURL.Location = New System.Drawing.Point(170, 222)
        Me.llblURL.Name = "llblURL"
        Me.llblURL.Size = New System.Drawing.Size(134, 13)
        Me.llblURL.TabIndex = 15
        Me.llblURL.TabStop = True
        Me.llblURL.Text = "http://www.devices.example/"
        '
        'lblAddy
        '
        Me.lblAddy.AutoSize = True
        Me.lblAddy.Location = New System.Drawing.Point(170, 137)
        Me.lblAddy.Name = "lblAddy"
        Me.lblAddy.Size = New System.Drawing.Size(144, 78)
        Me.lblAddy.TabIndex = 14
        Me.lblAddy.Text = "100 Sample Road" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Springfield, ST 00000 USA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tel:  (555) 010-0100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fax: (555) 010-0101" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.Location = New System.Drawing.Point(206, 89)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(66, 15)
        Me.lblName2.TabIndex = 11
        Me.lblName2.Text = "AccuStep"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(83, 17)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(332, 69)
        Me.PictureBox4.TabIndex = 10
        Me.PictureBox4.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.llblSupEmail)
        Me.TabPage3.Controls.Add(Me.lblSupport)
        Me.TabPage3.Controls.Add(Me.lblName3)
        Me.TabPage3.Controls.Add(Me.PictureBox6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(478, 296)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Support"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'llblSupEmail
        '
        Me.llblSupEmail.AutoSize = True
        Me.llblSupEmail.Location = New System.Drawing.Point(246, 147)
        Me.llblSupEmail.Name = "llblSupEmail"
        Me.llblSupEmail.Size = New System.Drawing.Size(109, 13)
        Me.llblSupEmail.TabIndex = 15
        Me.llblSupEmail.TabStop = True
        Me.llblSupEmail.Text = "support@devices.example"
        '
        'lblSupport
        '
        Me.lblSupport.AutoSize = True
        Me.lblSupport.Location = New System.Drawing.Point(126, 134)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(219, 26)
        Me.lblSupport.TabIndex = 14
        Me.lblSupport.Text = " For technical support, please contact Example Devices at" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 555-010-0100 or Email:"
        '
        'lblName3
        '
        Me.lblName3.AutoSize = True
        Me.lblName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName3.Location = New System.Drawing.Point(206, 90)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(66, 15)
        Me.lblName3.TabIndex = 11
        Me.lblName3.Text = "AccuStep"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(80, 18)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(332, 69)
        Me.PictureBox6.TabIndex = 10
        Me.PictureBox6.TabStop = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.lblCurDir)
        Me.TabPage4.Controls.Add(Me.cmdInfo)
        Me.TabPage4.Controls.Add(Me.lblName4)
        Me.TabPage4.Controls.Add(Me.PictureBox8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(478, 296)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "System Info"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lblCurDir
        '
        Me.lblCurDir.AutoSize = True
        Me.lblCurDir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurDir.Location = New System.Drawing.Point(6, 262)
        Me.lblCurDir.Name = "lblCurDir"
        Me.lblCurDir.Size = New System.Drawing.Size(54, 13)
        Me.lblCurDir.TabIndex = 19
        Me.lblCurDir.Text = "Location: "
        '
        'cmdInfo
        '
        Me.cmdInfo.Location = New System.Drawing.Point(176, 137)
        Me.cmdInfo.Name = "cmdInfo"
        Me.cmdInfo.Size = New System.Drawing.Size(125, 24)
        Me.cmdInfo.TabIndex = 18
        Me.cmdInfo.Text = "Click for System Info"
        Me.cmdInfo.UseVisualStyleBackColor = True
        '
        'lblName4
        '
        Me.lblName4.AutoSize = True
        Me.lblName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName4.Location = New System.Drawing.Point(208, 90)
        Me.lblName4.Name = "lblName4"
        Me.lblName4.Size = New System.Drawing.Size(66, 15)
        Me.lblName4.TabIndex = 15
        Me.lblName4.Text = "AccuStep"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(81, 18)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(332, 69)
        Me.PictureBox8.TabIndex = 14
        Me.PictureBox8.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(285, 369)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(45, 22)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "&Ok"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 403)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Example Devices, Inc "
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblAddy As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents llblEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents llblURL As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents llblSupEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSupport As System.Windows.Forms.Label
    Friend WithEvents lblName3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdInfo As System.Windows.Forms.Button
    Friend WithEvents lblName4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAppVerLBL As System.Windows.Forms.Label
    Friend WithEvents lblAppVers As System.Windows.Forms.Label
    Friend WithEvents lblCurDir As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
