<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Result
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
        Me.tlv = New System.Windows.Forms.ListView()
        Me.chName = New System.Windows.Forms.ColumnHeader()
        Me.chFolder = New System.Windows.Forms.ColumnHeader()
        Me.chSize = New System.Windows.Forms.ColumnHeader()
        Me.chType = New System.Windows.Forms.ColumnHeader()
        Me.chModified = New System.Windows.Forms.ColumnHeader()
        Me.cbSA = New System.Windows.Forms.CheckBox()
        Me.cbST = New System.Windows.Forms.CheckBox()
        Me.cbSS = New System.Windows.Forms.CheckBox()
        Me.cbSM = New System.Windows.Forms.CheckBox()
        Me.cbSL = New System.Windows.Forms.CheckBox()
        Me.cbSH = New System.Windows.Forms.CheckBox()
        Me.lSScanned = New System.Windows.Forms.Label()
        Me.lSFound = New System.Windows.Forms.Label()
        Me.lSFiltered = New System.Windows.Forms.Label()
        Me.lSDone = New System.Windows.Forms.Label()
        Me.bSave = New System.Windows.Forms.Button()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'tlv
        '
        Me.tlv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chFolder, Me.chSize, Me.chType, Me.chModified})
        Me.tlv.FullRowSelect = True
        Me.tlv.Location = New System.Drawing.Point(8, 40)
        Me.tlv.Name = "tlv"
        Me.tlv.Size = New System.Drawing.Size(744, 330)
        Me.tlv.TabIndex = 0
        Me.tlv.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        Me.chName.Text = "Name"
        Me.chName.Width = 180
        '
        'chFolder
        '
        Me.chFolder.Text = "Folder"
        Me.chFolder.Width = 250
        '
        'chSize
        '
        Me.chSize.Text = "Size"
        Me.chSize.Width = 80
        '
        'chType
        '
        Me.chType.Text = "Type"
        Me.chType.Width = 90
        '
        'chModified
        '
        Me.chModified.Text = "Modified"
        Me.chModified.Width = 140
        '
        'cbSA
        '
        Me.cbSA.AutoSize = True
        Me.cbSA.Checked = True
        Me.cbSA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSA.Location = New System.Drawing.Point(8, 10)
        Me.cbSA.Name = "cbSA"
        Me.cbSA.TabIndex = 1
        Me.cbSA.Text = "Show All"
        '
        'cbST
        '
        Me.cbST.AutoSize = True
        Me.cbST.Checked = True
        Me.cbST.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbST.Location = New System.Drawing.Point(110, 10)
        Me.cbST.Name = "cbST"
        Me.cbST.TabIndex = 2
        Me.cbST.Text = "Tiny"
        '
        'cbSS
        '
        Me.cbSS.AutoSize = True
        Me.cbSS.Checked = True
        Me.cbSS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSS.Location = New System.Drawing.Point(190, 10)
        Me.cbSS.Name = "cbSS"
        Me.cbSS.TabIndex = 3
        Me.cbSS.Text = "Small"
        '
        'cbSM
        '
        Me.cbSM.AutoSize = True
        Me.cbSM.Checked = True
        Me.cbSM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSM.Location = New System.Drawing.Point(270, 10)
        Me.cbSM.Name = "cbSM"
        Me.cbSM.TabIndex = 4
        Me.cbSM.Text = "Medium"
        '
        'cbSL
        '
        Me.cbSL.AutoSize = True
        Me.cbSL.Checked = True
        Me.cbSL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSL.Location = New System.Drawing.Point(360, 10)
        Me.cbSL.Name = "cbSL"
        Me.cbSL.TabIndex = 5
        Me.cbSL.Text = "Large"
        '
        'cbSH
        '
        Me.cbSH.AutoSize = True
        Me.cbSH.Checked = True
        Me.cbSH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSH.Location = New System.Drawing.Point(440, 10)
        Me.cbSH.Name = "cbSH"
        Me.cbSH.TabIndex = 6
        Me.cbSH.Text = "Huge"
        '
        'lSScanned
        '
        Me.lSScanned.AutoSize = True
        Me.lSScanned.Location = New System.Drawing.Point(8, 378)
        Me.lSScanned.Name = "lSScanned"
        '
        'lSFound
        '
        Me.lSFound.AutoSize = True
        Me.lSFound.Location = New System.Drawing.Point(8, 400)
        Me.lSFound.Name = "lSFound"
        '
        'lSFiltered
        '
        Me.lSFiltered.AutoSize = True
        Me.lSFiltered.Location = New System.Drawing.Point(8, 422)
        Me.lSFiltered.Name = "lSFiltered"
        '
        'lSDone
        '
        Me.lSDone.AutoSize = True
        Me.lSDone.Location = New System.Drawing.Point(8, 444)
        Me.lSDone.Name = "lSDone"
        '
        'bSave
        '
        Me.bSave.Location = New System.Drawing.Point(632, 440)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(120, 28)
        Me.bSave.TabIndex = 7
        Me.bSave.Text = "&Save Result..."
        '
        'sfd
        '
        Me.sfd.DefaultExt = "xxdmf"
        Me.sfd.Filter = "XXDMF Files (*.xxdmf)|*.xxdmf"
        '
        'ofd
        '
        Me.ofd.DefaultExt = "xxdmf"
        Me.ofd.Filter = "XXDMF Files (*.xxdmf)|*.xxdmf"
        '
        'Result
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 476)
        Me.Controls.Add(Me.tlv)
        Me.Controls.Add(Me.cbSA)
        Me.Controls.Add(Me.cbST)
        Me.Controls.Add(Me.cbSS)
        Me.Controls.Add(Me.cbSM)
        Me.Controls.Add(Me.cbSL)
        Me.Controls.Add(Me.cbSH)
        Me.Controls.Add(Me.lSScanned)
        Me.Controls.Add(Me.lSFound)
        Me.Controls.Add(Me.lSFiltered)
        Me.Controls.Add(Me.lSDone)
        Me.Controls.Add(Me.bSave)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Result"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SytaVex Duplicate MP3 Finder Result - Grouped & Sorted Duplicate Audio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlv As System.Windows.Forms.ListView
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chFolder As System.Windows.Forms.ColumnHeader
    Friend WithEvents chSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents chType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chModified As System.Windows.Forms.ColumnHeader
    Friend WithEvents cbSA As System.Windows.Forms.CheckBox
    Friend WithEvents cbST As System.Windows.Forms.CheckBox
    Friend WithEvents cbSS As System.Windows.Forms.CheckBox
    Friend WithEvents cbSM As System.Windows.Forms.CheckBox
    Friend WithEvents cbSL As System.Windows.Forms.CheckBox
    Friend WithEvents cbSH As System.Windows.Forms.CheckBox
    Friend WithEvents lSScanned As System.Windows.Forms.Label
    Friend WithEvents lSFound As System.Windows.Forms.Label
    Friend WithEvents lSFiltered As System.Windows.Forms.Label
    Friend WithEvents lSDone As System.Windows.Forms.Label
    Friend WithEvents bSave As System.Windows.Forms.Button
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog

End Class
