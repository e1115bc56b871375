<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrivesSelector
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
        Me.clbDrives = New System.Windows.Forms.CheckedListBox()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'clbDrives
        '
        Me.clbDrives.CheckOnClick = True
        Me.clbDrives.Location = New System.Drawing.Point(12, 12)
        Me.clbDrives.Size = New System.Drawing.Size(276, 160)
        Me.clbDrives.Name = "clbDrives"
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(106, 182)
        Me.bOK.Size = New System.Drawing.Size(88, 28)
        Me.bOK.Text = "OK"
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Name = "bOK"
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(200, 182)
        Me.bCancel.Size = New System.Drawing.Size(88, 28)
        Me.bCancel.Text = "Cancel"
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Name = "bCancel"
        '
        'DrivesSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(300, 222)
        Me.Controls.Add(Me.clbDrives)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DrivesSelector"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Drive(s)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clbDrives As System.Windows.Forms.CheckedListBox
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button

End Class
