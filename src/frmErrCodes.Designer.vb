<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrCodes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmErrCodes))
        Me.lblErrCodes = New System.Windows.Forms.Label()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblErrCodes
        '
        Me.lblErrCodes.AutoSize = True
        Me.lblErrCodes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblErrCodes.Location = New System.Drawing.Point(4, 9)
        Me.lblErrCodes.Name = "lblErrCodes"
        Me.lblErrCodes.Size = New System.Drawing.Size(258, 431)
        Me.lblErrCodes.TabIndex = 0
        Me.lblErrCodes.Text = resources.GetString("lblErrCodes.Text")
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(105, 453)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(54, 33)
        Me.cmdReturn.TabIndex = 1
        Me.cmdReturn.Text = "&Ok"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'frmErrCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(265, 490)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.lblErrCodes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmErrCodes"
        Me.Text = "Error Codes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblErrCodes As System.Windows.Forms.Label
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
End Class
