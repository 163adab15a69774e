Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'txtO5
        '
        Me.txtO5.Name = "txtO5"
        Me.txtO5.Size = New System.Drawing.Size(26, 20)
        Me.txtO5.TabIndex = 37
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Enabled = False
        Me.Label64.Location = New System.Drawing.Point(733, 341)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(33, 13)
        Me.Label64.TabIndex = 36
        Me.Label64.Text = "WEN"
        '
        'txtO4
        '
        Me.txtO4.BackColor = System.Drawing.SystemColors.Window
        Me.txtO4.Enabled = False
        Me.txtO4.Location = New System.Drawing.Point(782, 321)
        Me.txtO4.MaxLength = 1
        Me.txtO4.Name = "txtO4"
        Me.txtO4.Size = New System.Drawing.Size(26, 20)
        Me.txtO4.TabIndex = 35
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Enabled = False
        Me.Label65.Location = New System.Drawing.Point(733, 324)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(29, 13)
        Me.Label65.TabIndex = 34
        Me.Label65.Text = "CEN"
        '
        'txtO3
        '
        Me.txtO3.BackColor = System.Drawing.SystemColors.Window
        Me.txtO3.Enabled = False
        Me.txtO3.Location = New System.Drawing.Point(782, 304)
        Me.txtO3.MaxLength = 1
        Me.txtO3.Name = "txtO3"
        Me.txtO3.Size = New System.Drawing.Size(26, 20)
        Me.txtO3.TabIndex = 33
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Enabled = False
        Me.Label66.Location = New System.Drawing.Point(733, 307)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(27, 13)
        Me.Label66.TabIndex = 32
        Me.Label66.Text = "ALE"
        '
        'tUsageTimer
        '
        Me.tUsageTimer.Interval = 1000
        '
        'ofdOpenApp
        '
        Me.ofdOpenApp.ReadOnlyChecked = True
        Me.ofdOpenApp.RestoreDirectory = True
        Me.ofdOpenApp.ShowReadOnly = True
        Me.ofdOpenApp.Title = "Select Application to Download"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(436, 443)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(73, 20)
        Me.TextBox1.TabIndex = 56
        Me.TextBox1.Visible = False
        '
        'lblMsgs
        '
        Me.lblMsgs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsgs.Location = New System.Drawing.Point(264, 432)
        Me.lblMsgs.Name = "lblMsgs"
        Me.lblMsgs.Size = New System.Drawing.Size(120, 19)
        Me.lblMsgs.TabIndex = 57
        Me.lblMsgs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1
        Me.ToolTip1.ReshowDelay = 1
        Me.ToolTip1.ShowAlways = True
        '
        'lblSVdisabled
        '
        Me.lblSVdisabled.AutoSize = True
        Me.lblSVdisabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSVdisabled.ForeColor = System.Drawing.Color.Red
        Me.lblSVdisabled.Location = New System.Drawing.Point(570, 443)
        Me.lblSVdisabled.Name = "lblSVdisabled"
        Me.lblSVdisabled.Size = New System.Drawing.Size(119, 12)
        Me.lblSVdisabled.TabIndex = 58
        Me.lblSVdisabled.Text = "Save on 'Set' Disabled"
        Me.lblSVdisabled.Visible = False
        '
        'sfdSaveFile
        '
        Me.sfdSaveFile.CheckPathExists = False
        Me.sfdSaveFile.CreatePrompt = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 493)
        Me.Controls.Add(Me.lblSVdisabled)
        Me.Controls.Add(Me.lblMsgs)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.txtO14)
        Me.Controls.Add(Me.txtI14)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.fraError)
        Me.Controls.Add(Me.zzzDebug)
        Me.Controls.Add(Me.txtO13)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.txtO12)
        Me.Controls.Add(Me.txtI13)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.cmdRecall)
        Me.Controls.Add(Me.txtO11)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.cmdSet)
        Me.Controls.Add(Me.txtO10)
        Me.Controls.Add(Me.txtI12)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.fraAppSelect)
        Me.Controls.Add(Me.txtO9)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.cboPort)
        Me.Controls.Add(Me.txtO8)
        Me.Controls.Add(Me.txtI11)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtO7)
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.fraModes)
        Me.Controls.Add(Me.txtO6)
        Me.Controls.Add(Me.txtI10)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtO5)
        Me.Controls.Add(Me.Label52)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtO4)
        Me.Controls.Add(Me.txtI9)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.txtI7)
        Me.Controls.Add(Me.txtO3)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.txtI8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AccuStep - Fabrikam Drives  by: Northwind Controls Ltd"
        Me.fraModes.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tpgAccuStep.ResumeLayout(False)
        Me.TabAccuStep.ResumeLayout(False)
        Me.TabAccuSETUP.ResumeLayout(False)
        Me.fraConfig1.ResumeLayout(False)
        Me.fraConfig1.PerformLayout()
        CType(Me.nupdnFX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nupdnEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnAS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAccuOperation.ResumeLayout(False)
        Me.TabAccuOperation.PerformLayout()
        CType(Me.nupdnSS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTorque.ResumeLayout(False)
        Me.fraTorque.PerformLayout()
        CType(Me.nupdnTQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnMF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnMU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnLT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnLG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnCB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAccuSTATUS.ResumeLayout(False)
        Me.TabAccuSTATUS.PerformLayout()
        Me.TabAccuCAL.ResumeLayout(False)
        Me.TabAccuCAL.PerformLayout()
        Me.TabConfigIO.ResumeLayout(False)
        Me.tpgInputs.ResumeLayout(False)
        Me.tpgInputs.PerformLayout()
        Me.tpgOutputs.ResumeLayout(False)
        Me.tpgOutputs.PerformLayout()
        Me.fraCAL.ResumeLayout(False)
        Me.fraCAL.PerformLayout()
        CType(Me.nupdnCA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnCT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnCA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnCC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgAnalog.ResumeLayout(False)
        Me.fraAI.ResumeLayout(False)
        Me.fraAI.PerformLayout()
        Me.fraAnaCts.ResumeLayout(False)
        Me.fraAnaCts.PerformLayout()
        CType(Me.nupdnAF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnAA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnAC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnAD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSource.ResumeLayout(False)
        Me.fraSource.PerformLayout()
        Me.fraAM.ResumeLayout(False)
        Me.fraAM.PerformLayout()
        Me.tpgComm.ResumeLayout(False)
        Me.fraComm.ResumeLayout(False)
        Me.fraComm.PerformLayout()
        Me.fraES.ResumeLayout(False)
        Me.fraES.PerformLayout()
        CType(Me.nupdnBD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraQD.ResumeLayout(False)
        Me.fraQD.PerformLayout()
        Me.fraPY.ResumeLayout(False)
        Me.fraPY.PerformLayout()
        Me.fraEM.ResumeLayout(False)
        Me.fraEM.PerformLayout()
        CType(Me.nupdnEM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDG.ResumeLayout(False)
        Me.fraDG.PerformLayout()
        Me.fraCheckSum.ResumeLayout(False)
        Me.fraCheckSum.PerformLayout()
        Me.fraContC.ResumeLayout(False)
        Me.fraContC.PerformLayout()
        Me.tpgIO.ResumeLayout(False)
        Me.tpgIO.PerformLayout()
        Me.fraCI.ResumeLayout(False)
        Me.fraCI.PerformLayout()
        Me.fraAO.ResumeLayout(False)
        Me.TabAO.ResumeLayout(False)
        Me.TabAObyte0.ResumeLayout(False)
        Me.TabAObyte0.PerformLayout()
        Me.TabAObyte1.ResumeLayout(False)
        Me.TabAObyte1.PerformLayout()
        Me.fraFM.ResumeLayout(False)
        Me.fraFM.PerformLayout()
        CType(Me.nupdnFM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnLS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFE.ResumeLayout(False)
        Me.fraFE.PerformLayout()
        CType(Me.nupdnFE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCM.ResumeLayout(False)
        Me.fraCM.PerformLayout()
        CType(Me.nupdnSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnSD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnCW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgMotion.ResumeLayout(False)
        Me.TabMotion.ResumeLayout(False)
        Me.tpgMotion1.ResumeLayout(False)
        Me.fraHCDT.ResumeLayout(False)
        Me.fraHCDT.PerformLayout()
        CType(Me.nupdnMT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnHT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraDE.ResumeLayout(False)
        Me.fraDE.PerformLayout()
        Me.fraRCHC.ResumeLayout(False)
        Me.fraRCHC.PerformLayout()
        CType(Me.nupdnMSEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnHC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgMotion2.ResumeLayout(False)
        Me.fraMotionFlags.ResumeLayout(False)
        Me.fraMotionFlags.PerformLayout()
        Me.fraAccDecl.ResumeLayout(False)
        Me.fraAccDecl.PerformLayout()
        CType(Me.nupdnVM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnVI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupdnA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpgMotor.ResumeLayout(False)
        Me.fraPW.ResumeLayout(False)
        Me.fraPW.PerformLayout()
        Me.tpgDefaults.ResumeLayout(False)
        Me.fraRestore.ResumeLayout(False)
        Me.fraRestore.PerformLayout()
        Me.tpgFactory.ResumeLayout(False)
        Me.tpgFactory.PerformLayout()
        Me.fraPWMft.ResumeLayout(False)
        Me.fraPWMft.PerformLayout()
        Me.fraENCft.ResumeLayout(False)
        Me.fraENCft.PerformLayout()
        Me.fraSNft.ResumeLayout(False)
        Me.fraSNft.PerformLayout()
        Me.fraPNft.ResumeLayout(False)
        Me.fraPNft.PerformLayout()
        Me.fraOptionSet.ResumeLayout(False)
        Me.fraOptionSet.PerformLayout()
        Me.fraError.ResumeLayout(False)
        Me.fraError.PerformLayout()
        Me.fraAppSelect.ResumeLayout(False)
        Me.fraAppSelect.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
