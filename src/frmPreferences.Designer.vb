<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblBaud = New System.Windows.Forms.Label()
        Me.cboBaud = New System.Windows.Forms.ComboBox()
        Me.lblStopBits = New System.Windows.Forms.Label()
        Me.cboStopBits = New System.Windows.Forms.ComboBox()
        Me.chkShowAppChangeWarning = New System.Windows.Forms.CheckBox()
        Me.lblHistoryTime = New System.Windows.Forms.Label()
        Me.nupdnHistoryTime = New System.Windows.Forms.NumericUpDown()
        Me.chkAutoScaleLive = New System.Windows.Forms.CheckBox()
        Me.cmdBackColor = New System.Windows.Forms.Button()
        Me.cmdPlotColor = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.SuspendLayout()
        '
        'lblBaud
        '
        Me.lblBaud.Location = New System.Drawing.Point(12, 15)
        Me.lblBaud.Name = "lblBaud"
        Me.lblBaud.Size = New System.Drawing.Size(90, 13)
        Me.lblBaud.TabIndex = 0
        Me.lblBaud.Text = "Baud rate"
        '
        'cboBaud
        '
        Me.cboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaud.Location = New System.Drawing.Point(130, 12)
        Me.cboBaud.Name = "cboBaud"
        Me.cboBaud.Size = New System.Drawing.Size(110, 21)
        Me.cboBaud.TabIndex = 1
        '
        'lblStopBits
        '
        Me.lblStopBits.Location = New System.Drawing.Point(12, 42)
        Me.lblStopBits.Name = "lblStopBits"
        Me.lblStopBits.Size = New System.Drawing.Size(90, 13)
        Me.lblStopBits.TabIndex = 2
        Me.lblStopBits.Text = "Stop bits"
        '
        'cboStopBits
        '
        Me.cboStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopBits.Location = New System.Drawing.Point(130, 39)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(110, 21)
        Me.cboStopBits.TabIndex = 3
        '
        'chkShowAppChangeWarning
        '
        Me.chkShowAppChangeWarning.Location = New System.Drawing.Point(12, 68)
        Me.chkShowAppChangeWarning.Name = "chkShowAppChangeWarning"
        Me.chkShowAppChangeWarning.Size = New System.Drawing.Size(230, 17)
        Me.chkShowAppChangeWarning.TabIndex = 4
        Me.chkShowAppChangeWarning.Text = "Ask before changing the application"
        '
        'lblHistoryTime
        '
        Me.lblHistoryTime.Location = New System.Drawing.Point(12, 96)
        Me.lblHistoryTime.Name = "lblHistoryTime"
        Me.lblHistoryTime.Size = New System.Drawing.Size(110, 13)
        Me.lblHistoryTime.TabIndex = 5
        Me.lblHistoryTime.Text = "Live history (sec.)"
        '
        'nupdnHistoryTime
        '
        Me.nupdnHistoryTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.nupdnHistoryTime.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nupdnHistoryTime.Value = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nupdnHistoryTime.Location = New System.Drawing.Point(130, 94)
        Me.nupdnHistoryTime.Name = "nupdnHistoryTime"
        Me.nupdnHistoryTime.Size = New System.Drawing.Size(110, 20)
        Me.nupdnHistoryTime.TabIndex = 6
        '
        'chkAutoScaleLive
        '
        Me.chkAutoScaleLive.Location = New System.Drawing.Point(12, 122)
        Me.chkAutoScaleLive.Name = "chkAutoScaleLive"
        Me.chkAutoScaleLive.Size = New System.Drawing.Size(230, 17)
        Me.chkAutoScaleLive.TabIndex = 7
        Me.chkAutoScaleLive.Text = "Auto scale live chart"
        '
        'cmdBackColor
        '
        Me.cmdBackColor.Location = New System.Drawing.Point(12, 148)
        Me.cmdBackColor.Name = "cmdBackColor"
        Me.cmdBackColor.Size = New System.Drawing.Size(110, 24)
        Me.cmdBackColor.TabIndex = 8
        Me.cmdBackColor.Text = "Chart back color"
        '
        'cmdPlotColor
        '
        Me.cmdPlotColor.Location = New System.Drawing.Point(130, 148)
        Me.cmdPlotColor.Name = "cmdPlotColor"
        Me.cmdPlotColor.Size = New System.Drawing.Size(110, 24)
        Me.cmdPlotColor.TabIndex = 9
        Me.cmdPlotColor.Text = "Chart plot color"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(48, 186)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 24)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(150, 186)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 24)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "Cancel"
        '
        'frmPreferences
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(254, 222)
        Me.Controls.Add(Me.lblBaud)
        Me.Controls.Add(Me.cboBaud)
        Me.Controls.Add(Me.lblStopBits)
        Me.Controls.Add(Me.cboStopBits)
        Me.Controls.Add(Me.chkShowAppChangeWarning)
        Me.Controls.Add(Me.lblHistoryTime)
        Me.Controls.Add(Me.nupdnHistoryTime)
        Me.Controls.Add(Me.chkAutoScaleLive)
        Me.Controls.Add(Me.cmdBackColor)
        Me.Controls.Add(Me.cmdPlotColor)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPreferences"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preferences"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBaud As System.Windows.Forms.Label
    Friend WithEvents cboBaud As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBits As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowAppChangeWarning As System.Windows.Forms.CheckBox
    Friend WithEvents lblHistoryTime As System.Windows.Forms.Label
    Friend WithEvents nupdnHistoryTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAutoScaleLive As System.Windows.Forms.CheckBox
    Friend WithEvents cmdBackColor As System.Windows.Forms.Button
    Friend WithEvents cmdPlotColor As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
