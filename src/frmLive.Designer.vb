<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLive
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
        Me.components = New System.ComponentModel.Container()
        Me.picChart = New System.Windows.Forms.PictureBox()
        Me.chkAutoScale = New System.Windows.Forms.CheckBox()
        Me.lblLL = New System.Windows.Forms.Label()
        Me.tPoll = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picChart
        '
        Me.picChart.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picChart.Location = New System.Drawing.Point(12, 36)
        Me.picChart.Name = "picChart"
        Me.picChart.Size = New System.Drawing.Size(560, 260)
        Me.picChart.TabStop = False
        '
        'chkAutoScale
        '
        Me.chkAutoScale.AutoSize = True
        Me.chkAutoScale.Location = New System.Drawing.Point(12, 10)
        Me.chkAutoScale.Name = "chkAutoScale"
        Me.chkAutoScale.TabIndex = 0
        Me.chkAutoScale.Text = "Auto scale"
        '
        'lblLL
        '
        Me.lblLL.AutoSize = True
        Me.lblLL.Location = New System.Drawing.Point(200, 12)
        Me.lblLL.Name = "lblLL"
        Me.lblLL.Text = "LL"
        '
        'tPoll
        '
        Me.tPoll.Interval = 500
        '
        'frmLive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 308)
        Me.Controls.Add(Me.lblLL)
        Me.Controls.Add(Me.chkAutoScale)
        Me.Controls.Add(Me.picChart)
        Me.Name = "frmLive"
        Me.Text = "Live Mode - Position Lead/Lag (LL)"
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picChart As System.Windows.Forms.PictureBox
    Friend WithEvents chkAutoScale As System.Windows.Forms.CheckBox
    Friend WithEvents lblLL As System.Windows.Forms.Label
    Friend WithEvents tPoll As System.Windows.Forms.Timer
End Class
