<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloadApp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloadApp))
        Me.txtResults = New System.Windows.Forms.RichTextBox()
        Me.lblAppName = New System.Windows.Forms.Label()
        Me.ssbProgBar = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'txtResults
        '
        Me.txtResults.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.Location = New System.Drawing.Point(12, 36)
        Me.txtResults.Name = "txtResults"
        Me.txtResults.Size = New System.Drawing.Size(680, 257)
        Me.txtResults.TabIndex = 0
        Me.txtResults.Text = ""
        '
        'lblAppName
        '
        Me.lblAppName.AutoSize = True
        Me.lblAppName.Location = New System.Drawing.Point(12, 20)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(76, 13)
        Me.lblAppName.TabIndex = 1
        Me.lblAppName.Text = "                       "
        '
        'ssbProgBar
        '
        Me.ssbProgBar.Location = New System.Drawing.Point(12, 308)
        Me.ssbProgBar.Name = "ssbProgBar"
        Me.ssbProgBar.Size = New System.Drawing.Size(680, 17)
        Me.ssbProgBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ssbProgBar.TabIndex = 2
        '
        'frmDownloadApp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(706, 349)
        Me.Controls.Add(Me.ssbProgBar)
        Me.Controls.Add(Me.lblAppName)
        Me.Controls.Add(Me.txtResults)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDownloadApp"
        Me.Text = "AccuStep Application Download"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtResults As System.Windows.Forms.RichTextBox
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents ssbProgBar As System.Windows.Forms.ProgressBar
End Class
