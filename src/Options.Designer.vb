<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.cbSubfolders = New System.Windows.Forms.CheckBox()
        Me.cbHidden = New System.Windows.Forms.CheckBox()
        Me.lExclude = New System.Windows.Forms.Label()
        Me.lbExclude = New System.Windows.Forms.ListBox()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'cbSubfolders
        '
        Me.cbSubfolders.AutoSize = True
        Me.cbSubfolders.Location = New System.Drawing.Point(12, 12)
        Me.cbSubfolders.Text = "Scan the listed folders with their &subfolders"
        Me.cbSubfolders.Name = "cbSubfolders"
        '
        'cbHidden
        '
        Me.cbHidden.AutoSize = True
        Me.cbHidden.Location = New System.Drawing.Point(12, 38)
        Me.cbHidden.Text = "Skip &hidden files"
        Me.cbHidden.Name = "cbHidden"
        '
        'lExclude
        '
        Me.lExclude.AutoSize = True
        Me.lExclude.Location = New System.Drawing.Point(12, 68)
        Me.lExclude.Text = "Excluded folders:"
        Me.lExclude.Name = "lExclude"
        '
        'lbExclude
        '
        Me.lbExclude.HorizontalScrollbar = True
        Me.lbExclude.ItemHeight = 16
        Me.lbExclude.Location = New System.Drawing.Point(12, 90)
        Me.lbExclude.Size = New System.Drawing.Size(476, 180)
        Me.lbExclude.Name = "lbExclude"
        '
        'bAdd
        '
        Me.bAdd.Location = New System.Drawing.Point(12, 280)
        Me.bAdd.Size = New System.Drawing.Size(88, 28)
        Me.bAdd.Text = "&Add..."
        Me.bAdd.Name = "bAdd"
        '
        'bRemove
        '
        Me.bRemove.Location = New System.Drawing.Point(106, 280)
        Me.bRemove.Size = New System.Drawing.Size(88, 28)
        Me.bRemove.Text = "&Remove"
        Me.bRemove.Name = "bRemove"
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(306, 280)
        Me.bOK.Size = New System.Drawing.Size(88, 28)
        Me.bOK.Text = "OK"
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Name = "bOK"
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(400, 280)
        Me.bCancel.Size = New System.Drawing.Size(88, 28)
        Me.bCancel.Text = "Cancel"
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Name = "bCancel"
        '
        'fbd
        '
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(500, 320)
        Me.Controls.Add(Me.cbSubfolders)
        Me.Controls.Add(Me.cbHidden)
        Me.Controls.Add(Me.lExclude)
        Me.Controls.Add(Me.lbExclude)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbSubfolders As System.Windows.Forms.CheckBox
    Friend WithEvents cbHidden As System.Windows.Forms.CheckBox
    Friend WithEvents lExclude As System.Windows.Forms.Label
    Friend WithEvents lbExclude As System.Windows.Forms.ListBox
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog

End Class
