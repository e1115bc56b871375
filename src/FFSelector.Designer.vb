<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFSelector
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
        Me.lbEntries = New System.Windows.Forms.ListBox()
        Me.bAddFolder = New System.Windows.Forms.Button()
        Me.bAddFiles = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lbEntries
        '
        Me.lbEntries.HorizontalScrollbar = True
        Me.lbEntries.ItemHeight = 16
        Me.lbEntries.Location = New System.Drawing.Point(12, 12)
        Me.lbEntries.Size = New System.Drawing.Size(476, 220)
        Me.lbEntries.Name = "lbEntries"
        '
        'bAddFolder
        '
        Me.bAddFolder.Location = New System.Drawing.Point(12, 242)
        Me.bAddFolder.Size = New System.Drawing.Size(110, 28)
        Me.bAddFolder.Text = "Add &Folder..."
        Me.bAddFolder.Name = "bAddFolder"
        '
        'bAddFiles
        '
        Me.bAddFiles.Location = New System.Drawing.Point(128, 242)
        Me.bAddFiles.Size = New System.Drawing.Size(110, 28)
        Me.bAddFiles.Text = "Add F&iles..."
        Me.bAddFiles.Name = "bAddFiles"
        '
        'bRemove
        '
        Me.bRemove.Location = New System.Drawing.Point(244, 242)
        Me.bRemove.Size = New System.Drawing.Size(62, 28)
        Me.bRemove.Text = "&Remove"
        Me.bRemove.Name = "bRemove"
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(312, 242)
        Me.bOK.Size = New System.Drawing.Size(88, 28)
        Me.bOK.Text = "OK"
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Name = "bOK"
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(400, 242)
        Me.bCancel.Size = New System.Drawing.Size(88, 28)
        Me.bCancel.Text = "Cancel"
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Name = "bCancel"
        '
        'fbd
        '
        '
        'ofd
        '
        Me.ofd.Multiselect = True
        '
        'FFSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(500, 282)
        Me.Controls.Add(Me.lbEntries)
        Me.Controls.Add(Me.bAddFolder)
        Me.Controls.Add(Me.bAddFiles)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FFSelector"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Folder(s) / File(s)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbEntries As System.Windows.Forms.ListBox
    Friend WithEvents bAddFolder As System.Windows.Forms.Button
    Friend WithEvents bAddFiles As System.Windows.Forms.Button
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog

End Class
