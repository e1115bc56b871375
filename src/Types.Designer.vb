<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Types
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
        Me.lvTypes = New System.Windows.Forms.ListView()
        Me.chTypeName = New System.Windows.Forms.ColumnHeader()
        Me.chExts = New System.Windows.Forms.ColumnHeader()
        Me.lName = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.lExts = New System.Windows.Forms.Label()
        Me.tbExts = New System.Windows.Forms.TextBox()
        Me.bAdd = New System.Windows.Forms.Button()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lvTypes
        '
        Me.lvTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chTypeName, Me.chExts})
        Me.lvTypes.FullRowSelect = True
        Me.lvTypes.HideSelection = False
        Me.lvTypes.MultiSelect = False
        Me.lvTypes.Location = New System.Drawing.Point(12, 12)
        Me.lvTypes.Size = New System.Drawing.Size(476, 300)
        Me.lvTypes.View = System.Windows.Forms.View.Details
        Me.lvTypes.Name = "lvTypes"
        '
        'chTypeName
        '
        Me.chTypeName.Text = "Name"
        Me.chTypeName.Width = 260
        '
        'chExts
        '
        Me.chExts.Text = "Extensions"
        Me.chExts.Width = 190
        '
        'lName
        '
        Me.lName.AutoSize = True
        Me.lName.Location = New System.Drawing.Point(12, 324)
        Me.lName.Text = "Name:"
        Me.lName.Name = "lName"
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(62, 320)
        Me.tbName.Size = New System.Drawing.Size(180, 24)
        Me.tbName.Name = "tbName"
        '
        'lExts
        '
        Me.lExts.AutoSize = True
        Me.lExts.Location = New System.Drawing.Point(250, 324)
        Me.lExts.Text = "Extensions:"
        Me.lExts.Name = "lExts"
        '
        'tbExts
        '
        Me.tbExts.Location = New System.Drawing.Point(330, 320)
        Me.tbExts.Size = New System.Drawing.Size(158, 24)
        Me.tbExts.Name = "tbExts"
        '
        'bAdd
        '
        Me.bAdd.Location = New System.Drawing.Point(12, 356)
        Me.bAdd.Size = New System.Drawing.Size(88, 28)
        Me.bAdd.Text = "&Add"
        Me.bAdd.Name = "bAdd"
        '
        'bRemove
        '
        Me.bRemove.Location = New System.Drawing.Point(106, 356)
        Me.bRemove.Size = New System.Drawing.Size(88, 28)
        Me.bRemove.Text = "&Remove"
        Me.bRemove.Name = "bRemove"
        '
        'bOK
        '
        Me.bOK.Location = New System.Drawing.Point(306, 356)
        Me.bOK.Size = New System.Drawing.Size(88, 28)
        Me.bOK.Text = "OK"
        Me.bOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bOK.Name = "bOK"
        '
        'bCancel
        '
        Me.bCancel.Location = New System.Drawing.Point(400, 356)
        Me.bCancel.Size = New System.Drawing.Size(88, 28)
        Me.bCancel.Text = "Cancel"
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Name = "bCancel"
        '
        'Types
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(500, 396)
        Me.Controls.Add(Me.lvTypes)
        Me.Controls.Add(Me.lName)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.lExts)
        Me.Controls.Add(Me.tbExts)
        Me.Controls.Add(Me.bAdd)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Types"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Audio Types Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvTypes As System.Windows.Forms.ListView
    Friend WithEvents chTypeName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chExts As System.Windows.Forms.ColumnHeader
    Friend WithEvents lName As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents lExts As System.Windows.Forms.Label
    Friend WithEvents tbExts As System.Windows.Forms.TextBox
    Friend WithEvents bAdd As System.Windows.Forms.Button
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents bOK As System.Windows.Forms.Button
    Friend WithEvents bCancel As System.Windows.Forms.Button

End Class
