<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.lPrompt = New System.Windows.Forms.Label()
        Me.cmsMore = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTSSI = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLatest = New System.Windows.Forms.ToolStripMenuItem()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.lEFN = New System.Windows.Forms.Label()
        Me.lFB = New System.Windows.Forms.Label()
        Me.lLoad = New System.Windows.Forms.Label()
        Me.lReset = New System.Windows.Forms.Label()
        Me.lLogo = New System.Windows.Forms.Label()
        Me.lTypesManager = New System.Windows.Forms.Label()
        Me.lTwitter = New System.Windows.Forms.Label()
        Me.lRecomm = New System.Windows.Forms.Label()
        Me.lGP = New System.Windows.Forms.Label()
        Me.lLicense = New System.Windows.Forms.Label()
        Me.lSelFF = New System.Windows.Forms.Label()
        Me.lSelDrives = New System.Windows.Forms.Label()
        Me.lMore = New System.Windows.Forms.Label()
        Me.lHelp = New System.Windows.Forms.Label()
        Me.lHome = New System.Windows.Forms.Label()
        Me.lOpt = New System.Windows.Forms.Label()
        Me.lFind = New System.Windows.Forms.Label()
        Me.lAbout = New System.Windows.Forms.Label()
        Me.lStop = New System.Windows.Forms.Label()
        Me.lProgress = New System.Windows.Forms.Label()
        Me.pBanner = New System.Windows.Forms.Panel()
        Me.lLicType = New System.Windows.Forms.Label()
        Me.pDrives = New System.Windows.Forms.Panel()
        Me.lbFF = New System.Windows.Forms.ListBox()
        Me.rbFF = New System.Windows.Forms.RadioButton()
        Me.tbDrives = New System.Windows.Forms.TextBox()
        Me.cbNetwork = New System.Windows.Forms.CheckBox()
        Me.cbSystem = New System.Windows.Forms.CheckBox()
        Me.cbCD = New System.Windows.Forms.CheckBox()
        Me.rbExcept = New System.Windows.Forms.RadioButton()
        Me.rbSpecify = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.lDrives = New System.Windows.Forms.Label()
        Me.lTypes = New System.Windows.Forms.Label()
        Me.pTypes = New System.Windows.Forms.Panel()
        Me.cbFLAC = New System.Windows.Forms.CheckBox()
        Me.cbReal = New System.Windows.Forms.CheckBox()
        Me.cbAIFF = New System.Windows.Forms.CheckBox()
        Me.cbMIDI = New System.Windows.Forms.CheckBox()
        Me.cbOGG = New System.Windows.Forms.CheckBox()
        Me.cbAPE = New System.Windows.Forms.CheckBox()
        Me.cbCDA = New System.Windows.Forms.CheckBox()
        Me.cbOthers = New System.Windows.Forms.CheckBox()
        Me.cbMOD = New System.Windows.Forms.CheckBox()
        Me.cbIFF = New System.Windows.Forms.CheckBox()
        Me.cbM4A = New System.Windows.Forms.CheckBox()
        Me.cbWAV = New System.Windows.Forms.CheckBox()
        Me.cbMP3 = New System.Windows.Forms.CheckBox()
        Me.cbWMA = New System.Windows.Forms.CheckBox()
        Me.cbAll = New System.Windows.Forms.CheckBox()
        Me.lCurrent = New System.Windows.Forms.Label()
        Me.lVirtual = New System.Windows.Forms.Label()
        Me.cmsLicense = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiLBuy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsMore.SuspendLayout()
        Me.pBanner.SuspendLayout()
        Me.pDrives.SuspendLayout()
        Me.pTypes.SuspendLayout()
        Me.cmsLicense.SuspendLayout()
        Me.SuspendLayout()
        '
        'lPrompt
        '
        Me.lPrompt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lPrompt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lPrompt.Location = New System.Drawing.Point(363, 279)
        Me.lPrompt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lPrompt.Name = "lPrompt"
        Me.lPrompt.Size = New System.Drawing.Size(263, 126)
        Me.lPrompt.TabIndex = 137
        '
        'cmsMore
        '
        Me.cmsMore.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsMore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSupport, Me.tsmiTSSI, Me.tsmiLatest})
        Me.cmsMore.Name = "cms"
        Me.cmsMore.Size = New System.Drawing.Size(247, 70)
        '
        'tsmiSupport
        '
        Me.tsmiSupport.Name = "tsmiSupport"
        Me.tsmiSupport.Size = New System.Drawing.Size(246, 22)
        Me.tsmiSupport.Text = "Request Email Support (Free)"
        '
        'tsmiTSSI
        '
        Me.tsmiTSSI.Name = "tsmiTSSI"
        Me.tsmiTSSI.Size = New System.Drawing.Size(246, 22)
        Me.tsmiTSSI.Text = "Company Homepage"
        '
        'tsmiLatest
        '
        Me.tsmiLatest.Name = "tsmiLatest"
        Me.tsmiLatest.Size = New System.Drawing.Size(246, 22)
        Me.tsmiLatest.Text = "Check Latest Version"
        '
        'tt
        '
        Me.tt.IsBalloon = True
        '
        'lEFN
        '
        Me.lEFN.AutoSize = True
        Me.lEFN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lEFN.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lEFN.ForeColor = System.Drawing.Color.White
        Me.lEFN.Location = New System.Drawing.Point(73, 18)
        Me.lEFN.Name = "lEFN"
        Me.lEFN.Size = New System.Drawing.Size(407, 27)
        Me.lEFN.TabIndex = 0
        Me.lEFN.Text = "SytaVex Duplicate MP3 Finder vX.X"
        Me.tt.SetToolTip(Me.lEFN, "Product Homepage")
        '
        'lFB
        '
        Me.lFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lFB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lFB.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFB.ForeColor = System.Drawing.Color.White
        Me.lFB.Image = Global.My.Resources.Resources.facebook32
        Me.lFB.Location = New System.Drawing.Point(526, 477)
        Me.lFB.Name = "lFB"
        Me.lFB.Size = New System.Drawing.Size(32, 32)
        Me.lFB.TabIndex = 156
        Me.lFB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lFB, "Finds Us on facebook")
        '
        'lLoad
        '
        Me.lLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.lLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lLoad.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLoad.ForeColor = System.Drawing.Color.White
        Me.lLoad.Image = Global.My.Resources.Resources.load32_white
        Me.lLoad.Location = New System.Drawing.Point(36, 477)
        Me.lLoad.Name = "lLoad"
        Me.lLoad.Size = New System.Drawing.Size(32, 32)
        Me.lLoad.TabIndex = 162
        Me.lLoad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lLoad, "Loads Result from a Saved XXDMF File Directly <Ctrl+L>")
        '
        'lReset
        '
        Me.lReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.lReset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lReset.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lReset.ForeColor = System.Drawing.Color.White
        Me.lReset.Image = Global.My.Resources.Resources.reset32
        Me.lReset.Location = New System.Drawing.Point(2, 477)
        Me.lReset.Name = "lReset"
        Me.lReset.Size = New System.Drawing.Size(32, 32)
        Me.lReset.TabIndex = 151
        Me.lReset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lReset, "Resets All Conditions to the Default Values <Ctrl+R>")
        '
        'lLogo
        '
        Me.lLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lLogo.Image = Global.My.Resources.Resources.logo64
        Me.lLogo.Location = New System.Drawing.Point(0, 0)
        Me.lLogo.Name = "lLogo"
        Me.lLogo.Size = New System.Drawing.Size(64, 64)
        Me.lLogo.TabIndex = 1
        Me.tt.SetToolTip(Me.lLogo, "Product Homepage")
        '
        'lTypesManager
        '
        Me.lTypesManager.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lTypesManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lTypesManager.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTypesManager.ForeColor = System.Drawing.Color.White
        Me.lTypesManager.Image = Global.My.Resources.Resources.more32
        Me.lTypesManager.Location = New System.Drawing.Point(239, 9)
        Me.lTypesManager.Name = "lTypesManager"
        Me.lTypesManager.Size = New System.Drawing.Size(20, 20)
        Me.lTypesManager.TabIndex = 157
        Me.lTypesManager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lTypesManager, "Manages Audio Types")
        '
        'lTwitter
        '
        Me.lTwitter.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lTwitter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lTwitter.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTwitter.ForeColor = System.Drawing.Color.White
        Me.lTwitter.Image = Global.My.Resources.Resources.twitter32
        Me.lTwitter.Location = New System.Drawing.Point(560, 477)
        Me.lTwitter.Name = "lTwitter"
        Me.lTwitter.Size = New System.Drawing.Size(32, 32)
        Me.lTwitter.TabIndex = 156
        Me.lTwitter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lTwitter, "Finds Us on Twitter")
        '
        'lRecomm
        '
        Me.lRecomm.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lRecomm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lRecomm.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lRecomm.ForeColor = System.Drawing.Color.White
        Me.lRecomm.Image = Global.My.Resources.Resources.support32
        Me.lRecomm.Location = New System.Drawing.Point(261, 477)
        Me.lRecomm.Name = "lRecomm"
        Me.lRecomm.Size = New System.Drawing.Size(32, 32)
        Me.lRecomm.TabIndex = 155
        Me.lRecomm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lRecomm, "Recommends to Friends")
        '
        'lGP
        '
        Me.lGP.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lGP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lGP.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lGP.ForeColor = System.Drawing.Color.White
        Me.lGP.Image = Global.My.Resources.Resources.g_32
        Me.lGP.Location = New System.Drawing.Point(594, 477)
        Me.lGP.Name = "lGP"
        Me.lGP.Size = New System.Drawing.Size(32, 32)
        Me.lGP.TabIndex = 156
        Me.lGP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lGP, "Finds Us On Google+")
        '
        'lLicense
        '
        Me.lLicense.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.lLicense.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lLicense.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLicense.ForeColor = System.Drawing.Color.White
        Me.lLicense.Image = Global.My.Resources.Resources.license32
        Me.lLicense.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lLicense.Location = New System.Drawing.Point(104, 477)
        Me.lLicense.Name = "lLicense"
        Me.lLicense.Size = New System.Drawing.Size(87, 32)
        Me.lLicense.TabIndex = 158
        Me.lLicense.Text = "License"
        Me.lLicense.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lLicense, "Gets Your License")
        '
        'lSelFF
        '
        Me.lSelFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSelFF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lSelFF.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSelFF.ForeColor = System.Drawing.Color.White
        Me.lSelFF.Image = Global.My.Resources.Resources.more32
        Me.lSelFF.Location = New System.Drawing.Point(335, 157)
        Me.lSelFF.Name = "lSelFF"
        Me.lSelFF.Size = New System.Drawing.Size(20, 20)
        Me.lSelFF.TabIndex = 160
        Me.lSelFF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lSelFF, "Selects Folder(s) / File(s)")
        '
        'lSelDrives
        '
        Me.lSelDrives.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lSelDrives.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lSelDrives.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lSelDrives.ForeColor = System.Drawing.Color.White
        Me.lSelDrives.Image = Global.My.Resources.Resources.more32
        Me.lSelDrives.Location = New System.Drawing.Point(335, 96)
        Me.lSelDrives.Name = "lSelDrives"
        Me.lSelDrives.Size = New System.Drawing.Size(20, 20)
        Me.lSelDrives.TabIndex = 156
        Me.lSelDrives.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lSelDrives, "Selects Drive(s)")
        '
        'lMore
        '
        Me.lMore.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lMore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lMore.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lMore.ForeColor = System.Drawing.Color.White
        Me.lMore.Image = Global.My.Resources.Resources.more32
        Me.lMore.Location = New System.Drawing.Point(329, 477)
        Me.lMore.Name = "lMore"
        Me.lMore.Size = New System.Drawing.Size(32, 32)
        Me.lMore.TabIndex = 155
        Me.lMore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lMore, "More...")
        '
        'lHelp
        '
        Me.lHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lHelp.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHelp.ForeColor = System.Drawing.Color.White
        Me.lHelp.Image = Global.My.Resources.Resources.help32
        Me.lHelp.Location = New System.Drawing.Point(227, 477)
        Me.lHelp.Name = "lHelp"
        Me.lHelp.Size = New System.Drawing.Size(32, 32)
        Me.lHelp.TabIndex = 155
        Me.lHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lHelp, "Online Help <F1>")
        '
        'lHome
        '
        Me.lHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lHome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lHome.ForeColor = System.Drawing.Color.White
        Me.lHome.Image = Global.My.Resources.Resources.home32
        Me.lHome.Location = New System.Drawing.Point(193, 477)
        Me.lHome.Name = "lHome"
        Me.lHome.Size = New System.Drawing.Size(32, 32)
        Me.lHome.TabIndex = 157
        Me.lHome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lHome, "Product Homepage")
        '
        'lOpt
        '
        Me.lOpt.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.lOpt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lOpt.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOpt.ForeColor = System.Drawing.Color.White
        Me.lOpt.Image = Global.My.Resources.Resources.opt32
        Me.lOpt.Location = New System.Drawing.Point(70, 477)
        Me.lOpt.Name = "lOpt"
        Me.lOpt.Size = New System.Drawing.Size(32, 32)
        Me.lOpt.TabIndex = 161
        Me.lOpt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lOpt, "Options <F7>")
        '
        'lFind
        '
        Me.lFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lFind.Font = New System.Drawing.Font("Tahoma", 17.0!, System.Drawing.FontStyle.Bold)
        Me.lFind.ForeColor = System.Drawing.Color.White
        Me.lFind.Image = Global.My.Resources.Resources.find128
        Me.lFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lFind.Location = New System.Drawing.Point(363, 407)
        Me.lFind.Name = "lFind"
        Me.lFind.Size = New System.Drawing.Size(263, 68)
        Me.lFind.TabIndex = 147
        Me.lFind.Tag = "Ready!"
        Me.lFind.Text = "Find Now!"
        Me.lFind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lFind, "Finds the Duplicate Audio According to Your Settings <F5>")
        '
        'lAbout
        '
        Me.lAbout.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lAbout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lAbout.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lAbout.ForeColor = System.Drawing.Color.White
        Me.lAbout.Image = Global.My.Resources.Resources.info32
        Me.lAbout.Location = New System.Drawing.Point(295, 477)
        Me.lAbout.Name = "lAbout"
        Me.lAbout.Size = New System.Drawing.Size(32, 32)
        Me.lAbout.TabIndex = 155
        Me.lAbout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lAbout, "Program Information")
        '
        'lStop
        '
        Me.lStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lStop.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lStop.ForeColor = System.Drawing.Color.White
        Me.lStop.Image = Global.My.Resources.Resources.stop128
        Me.lStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lStop.Location = New System.Drawing.Point(363, 407)
        Me.lStop.Name = "lStop"
        Me.lStop.Size = New System.Drawing.Size(263, 68)
        Me.lStop.TabIndex = 148
        Me.lStop.Text = "Stop Finding"
        Me.lStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt.SetToolTip(Me.lStop, "Stops Current Finding Job <F6>")
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.Maroon
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProgress.ForeColor = System.Drawing.Color.Lime
        Me.lProgress.Location = New System.Drawing.Point(609, 593)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(311, 35)
        Me.lProgress.TabIndex = 143
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'pBanner
        '
        Me.pBanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pBanner.Controls.Add(Me.lLicType)
        Me.pBanner.Controls.Add(Me.lLogo)
        Me.pBanner.Controls.Add(Me.lEFN)
        Me.pBanner.Location = New System.Drawing.Point(2, 2)
        Me.pBanner.Name = "pBanner"
        Me.pBanner.Size = New System.Drawing.Size(624, 64)
        Me.pBanner.TabIndex = 145
        '
        'lLicType
        '
        Me.lLicType.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lLicType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lLicType.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lLicType.ForeColor = System.Drawing.Color.Yellow
        Me.lLicType.Location = New System.Drawing.Point(461, 0)
        Me.lLicType.Name = "lLicType"
        Me.lLicType.Size = New System.Drawing.Size(163, 64)
        Me.lLicType.TabIndex = 148
        Me.lLicType.Tag = ""
        Me.lLicType.Text = "Trial Version"
        Me.lLicType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pDrives
        '
        Me.pDrives.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pDrives.Controls.Add(Me.lSelFF)
        Me.pDrives.Controls.Add(Me.lbFF)
        Me.pDrives.Controls.Add(Me.rbFF)
        Me.pDrives.Controls.Add(Me.tbDrives)
        Me.pDrives.Controls.Add(Me.lSelDrives)
        Me.pDrives.Controls.Add(Me.cbNetwork)
        Me.pDrives.Controls.Add(Me.cbSystem)
        Me.pDrives.Controls.Add(Me.cbCD)
        Me.pDrives.Controls.Add(Me.rbExcept)
        Me.pDrives.Controls.Add(Me.rbSpecify)
        Me.pDrives.Controls.Add(Me.rbAll)
        Me.pDrives.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pDrives.Location = New System.Drawing.Point(2, 97)
        Me.pDrives.Name = "pDrives"
        Me.pDrives.Size = New System.Drawing.Size(359, 378)
        Me.pDrives.TabIndex = 0
        '
        'lbFF
        '
        Me.lbFF.BackColor = System.Drawing.Color.White
        Me.lbFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lbFF.FormattingEnabled = True
        Me.lbFF.HorizontalScrollbar = True
        Me.lbFF.ItemHeight = 16
        Me.lbFF.Location = New System.Drawing.Point(9, 189)
        Me.lbFF.Name = "lbFF"
        Me.lbFF.Size = New System.Drawing.Size(341, 180)
        Me.lbFF.TabIndex = 159
        '
        'rbFF
        '
        Me.rbFF.AutoSize = True
        Me.rbFF.Location = New System.Drawing.Point(9, 157)
        Me.rbFF.Name = "rbFF"
        Me.rbFF.Size = New System.Drawing.Size(297, 20)
        Me.rbFF.TabIndex = 158
        Me.rbFF.Text = "Only Scan/Compare the Following &Folders/Files"
        Me.rbFF.UseVisualStyleBackColor = True
        '
        'tbDrives
        '
        Me.tbDrives.BackColor = System.Drawing.Color.White
        Me.tbDrives.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbDrives.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.tbDrives.Location = New System.Drawing.Point(9, 125)
        Me.tbDrives.Name = "tbDrives"
        Me.tbDrives.ReadOnly = True
        Me.tbDrives.Size = New System.Drawing.Size(341, 23)
        Me.tbDrives.TabIndex = 157
        '
        'cbNetwork
        '
        Me.cbNetwork.AutoSize = True
        Me.cbNetwork.Checked = True
        Me.cbNetwork.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbNetwork.Location = New System.Drawing.Point(221, 67)
        Me.cbNetwork.Name = "cbNetwork"
        Me.cbNetwork.Size = New System.Drawing.Size(123, 20)
        Me.cbNetwork.TabIndex = 5
        Me.cbNetwork.Text = "&Network Drive(s)"
        Me.cbNetwork.UseVisualStyleBackColor = True
        '
        'cbSystem
        '
        Me.cbSystem.AutoSize = True
        Me.cbSystem.Checked = True
        Me.cbSystem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSystem.Location = New System.Drawing.Point(9, 67)
        Me.cbSystem.Name = "cbSystem"
        Me.cbSystem.Size = New System.Drawing.Size(102, 20)
        Me.cbSystem.TabIndex = 3
        Me.cbSystem.Text = "S&ystem Drive"
        Me.cbSystem.UseVisualStyleBackColor = True
        '
        'cbCD
        '
        Me.cbCD.AutoSize = True
        Me.cbCD.Checked = True
        Me.cbCD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCD.Location = New System.Drawing.Point(120, 67)
        Me.cbCD.Name = "cbCD"
        Me.cbCD.Size = New System.Drawing.Size(92, 20)
        Me.cbCD.TabIndex = 4
        Me.cbCD.Text = "&CD Drive(s)"
        Me.cbCD.UseVisualStyleBackColor = True
        '
        'rbExcept
        '
        Me.rbExcept.AutoSize = True
        Me.rbExcept.Checked = True
        Me.rbExcept.Location = New System.Drawing.Point(9, 38)
        Me.rbExcept.Name = "rbExcept"
        Me.rbExcept.Size = New System.Drawing.Size(296, 20)
        Me.rbExcept.TabIndex = 2
        Me.rbExcept.TabStop = True
        Me.rbExcept.Text = "All &But Excludes the Following Checked Drive(s)"
        Me.rbExcept.UseVisualStyleBackColor = True
        '
        'rbSpecify
        '
        Me.rbSpecify.AutoSize = True
        Me.rbSpecify.Location = New System.Drawing.Point(9, 96)
        Me.rbSpecify.Name = "rbSpecify"
        Me.rbSpecify.Size = New System.Drawing.Size(265, 20)
        Me.rbSpecify.TabIndex = 6
        Me.rbSpecify.Text = "Only &Scan the Following Selected Drive(s)"
        Me.rbSpecify.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Location = New System.Drawing.Point(9, 9)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(79, 20)
        Me.rbAll.TabIndex = 1
        Me.rbAll.Text = "&All Drives"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'lDrives
        '
        Me.lDrives.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lDrives.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lDrives.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lDrives.ForeColor = System.Drawing.Color.White
        Me.lDrives.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lDrives.Location = New System.Drawing.Point(2, 68)
        Me.lDrives.Name = "lDrives"
        Me.lDrives.Size = New System.Drawing.Size(359, 30)
        Me.lDrives.TabIndex = 61
        Me.lDrives.Text = "Select Resources"
        Me.lDrives.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lTypes
        '
        Me.lTypes.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lTypes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lTypes.ForeColor = System.Drawing.Color.White
        Me.lTypes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lTypes.Location = New System.Drawing.Point(363, 68)
        Me.lTypes.Name = "lTypes"
        Me.lTypes.Size = New System.Drawing.Size(263, 30)
        Me.lTypes.TabIndex = 152
        Me.lTypes.Text = "Select Type(s)"
        Me.lTypes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pTypes
        '
        Me.pTypes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pTypes.Controls.Add(Me.cbFLAC)
        Me.pTypes.Controls.Add(Me.cbReal)
        Me.pTypes.Controls.Add(Me.cbAIFF)
        Me.pTypes.Controls.Add(Me.cbMIDI)
        Me.pTypes.Controls.Add(Me.cbOGG)
        Me.pTypes.Controls.Add(Me.cbAPE)
        Me.pTypes.Controls.Add(Me.cbCDA)
        Me.pTypes.Controls.Add(Me.cbOthers)
        Me.pTypes.Controls.Add(Me.cbMOD)
        Me.pTypes.Controls.Add(Me.lTypesManager)
        Me.pTypes.Controls.Add(Me.cbIFF)
        Me.pTypes.Controls.Add(Me.cbM4A)
        Me.pTypes.Controls.Add(Me.cbWAV)
        Me.pTypes.Controls.Add(Me.cbMP3)
        Me.pTypes.Controls.Add(Me.cbWMA)
        Me.pTypes.Controls.Add(Me.cbAll)
        Me.pTypes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pTypes.Location = New System.Drawing.Point(363, 97)
        Me.pTypes.Name = "pTypes"
        Me.pTypes.Size = New System.Drawing.Size(263, 154)
        Me.pTypes.TabIndex = 16
        '
        'cbFLAC
        '
        Me.cbFLAC.AutoSize = True
        Me.cbFLAC.Checked = True
        Me.cbFLAC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFLAC.Location = New System.Drawing.Point(9, 125)
        Me.cbFLAC.Name = "cbFLAC"
        Me.cbFLAC.Size = New System.Drawing.Size(56, 20)
        Me.cbFLAC.TabIndex = 30
        Me.cbFLAC.Text = "FLAC"
        Me.cbFLAC.UseVisualStyleBackColor = True
        '
        'cbReal
        '
        Me.cbReal.AutoSize = True
        Me.cbReal.Checked = True
        Me.cbReal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbReal.Location = New System.Drawing.Point(204, 96)
        Me.cbReal.Name = "cbReal"
        Me.cbReal.Size = New System.Drawing.Size(52, 20)
        Me.cbReal.TabIndex = 29
        Me.cbReal.Text = "Real"
        Me.cbReal.UseVisualStyleBackColor = True
        '
        'cbAIFF
        '
        Me.cbAIFF.AutoSize = True
        Me.cbAIFF.Checked = True
        Me.cbAIFF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAIFF.Location = New System.Drawing.Point(140, 96)
        Me.cbAIFF.Name = "cbAIFF"
        Me.cbAIFF.Size = New System.Drawing.Size(53, 20)
        Me.cbAIFF.TabIndex = 28
        Me.cbAIFF.Text = "AIFF"
        Me.cbAIFF.UseVisualStyleBackColor = True
        '
        'cbMIDI
        '
        Me.cbMIDI.AutoSize = True
        Me.cbMIDI.Checked = True
        Me.cbMIDI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMIDI.Location = New System.Drawing.Point(74, 96)
        Me.cbMIDI.Name = "cbMIDI"
        Me.cbMIDI.Size = New System.Drawing.Size(53, 20)
        Me.cbMIDI.TabIndex = 27
        Me.cbMIDI.Text = "MIDI"
        Me.cbMIDI.UseVisualStyleBackColor = True
        '
        'cbOGG
        '
        Me.cbOGG.AutoSize = True
        Me.cbOGG.Checked = True
        Me.cbOGG.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbOGG.Location = New System.Drawing.Point(9, 96)
        Me.cbOGG.Name = "cbOGG"
        Me.cbOGG.Size = New System.Drawing.Size(52, 20)
        Me.cbOGG.TabIndex = 26
        Me.cbOGG.Text = "OGG"
        Me.cbOGG.UseVisualStyleBackColor = True
        '
        'cbAPE
        '
        Me.cbAPE.AutoSize = True
        Me.cbAPE.Checked = True
        Me.cbAPE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAPE.Location = New System.Drawing.Point(204, 67)
        Me.cbAPE.Name = "cbAPE"
        Me.cbAPE.Size = New System.Drawing.Size(49, 20)
        Me.cbAPE.TabIndex = 25
        Me.cbAPE.Text = "APE"
        Me.cbAPE.UseVisualStyleBackColor = True
        '
        'cbCDA
        '
        Me.cbCDA.AutoSize = True
        Me.cbCDA.Checked = True
        Me.cbCDA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCDA.Location = New System.Drawing.Point(140, 67)
        Me.cbCDA.Name = "cbCDA"
        Me.cbCDA.Size = New System.Drawing.Size(51, 20)
        Me.cbCDA.TabIndex = 24
        Me.cbCDA.Text = "CDA"
        Me.cbCDA.UseVisualStyleBackColor = True
        '
        'cbOthers
        '
        Me.cbOthers.AutoSize = True
        Me.cbOthers.Location = New System.Drawing.Point(74, 125)
        Me.cbOthers.Name = "cbOthers"
        Me.cbOthers.Size = New System.Drawing.Size(113, 20)
        Me.cbOthers.TabIndex = 31
        Me.cbOthers.Text = "All Other Audio"
        Me.cbOthers.UseVisualStyleBackColor = True
        '
        'cbMOD
        '
        Me.cbMOD.AutoSize = True
        Me.cbMOD.Checked = True
        Me.cbMOD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMOD.Location = New System.Drawing.Point(74, 67)
        Me.cbMOD.Name = "cbMOD"
        Me.cbMOD.Size = New System.Drawing.Size(54, 20)
        Me.cbMOD.TabIndex = 23
        Me.cbMOD.Text = "MOD"
        Me.cbMOD.UseVisualStyleBackColor = True
        '
        'cbIFF
        '
        Me.cbIFF.AutoSize = True
        Me.cbIFF.Checked = True
        Me.cbIFF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIFF.Location = New System.Drawing.Point(9, 67)
        Me.cbIFF.Name = "cbIFF"
        Me.cbIFF.Size = New System.Drawing.Size(45, 20)
        Me.cbIFF.TabIndex = 22
        Me.cbIFF.Text = "IFF"
        Me.cbIFF.UseVisualStyleBackColor = True
        '
        'cbM4A
        '
        Me.cbM4A.AutoSize = True
        Me.cbM4A.Checked = True
        Me.cbM4A.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbM4A.Location = New System.Drawing.Point(204, 38)
        Me.cbM4A.Name = "cbM4A"
        Me.cbM4A.Size = New System.Drawing.Size(52, 20)
        Me.cbM4A.TabIndex = 21
        Me.cbM4A.Text = "M4A"
        Me.cbM4A.UseVisualStyleBackColor = True
        '
        'cbWAV
        '
        Me.cbWAV.AutoSize = True
        Me.cbWAV.Checked = True
        Me.cbWAV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbWAV.Location = New System.Drawing.Point(140, 38)
        Me.cbWAV.Name = "cbWAV"
        Me.cbWAV.Size = New System.Drawing.Size(55, 20)
        Me.cbWAV.TabIndex = 20
        Me.cbWAV.Text = "WAV"
        Me.cbWAV.UseVisualStyleBackColor = True
        '
        'cbMP3
        '
        Me.cbMP3.AutoSize = True
        Me.cbMP3.Checked = True
        Me.cbMP3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbMP3.Location = New System.Drawing.Point(9, 38)
        Me.cbMP3.Name = "cbMP3"
        Me.cbMP3.Size = New System.Drawing.Size(51, 20)
        Me.cbMP3.TabIndex = 18
        Me.cbMP3.Text = "MP3"
        Me.cbMP3.UseVisualStyleBackColor = True
        '
        'cbWMA
        '
        Me.cbWMA.AutoSize = True
        Me.cbWMA.Checked = True
        Me.cbWMA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbWMA.Location = New System.Drawing.Point(74, 38)
        Me.cbWMA.Name = "cbWMA"
        Me.cbWMA.Size = New System.Drawing.Size(57, 20)
        Me.cbWMA.TabIndex = 19
        Me.cbWMA.Text = "WMA"
        Me.cbWMA.UseVisualStyleBackColor = True
        '
        'cbAll
        '
        Me.cbAll.AutoSize = True
        Me.cbAll.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAll.Location = New System.Drawing.Point(9, 9)
        Me.cbAll.Name = "cbAll"
        Me.cbAll.Size = New System.Drawing.Size(139, 20)
        Me.cbAll.TabIndex = 17
        Me.cbAll.Text = "C&heck / Uncheck All"
        Me.cbAll.UseVisualStyleBackColor = True
        '
        'lCurrent
        '
        Me.lCurrent.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(98, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lCurrent.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lCurrent.ForeColor = System.Drawing.Color.White
        Me.lCurrent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lCurrent.Location = New System.Drawing.Point(363, 250)
        Me.lCurrent.Name = "lCurrent"
        Me.lCurrent.Size = New System.Drawing.Size(263, 30)
        Me.lCurrent.TabIndex = 154
        Me.lCurrent.Text = "Current Progress"
        Me.lCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lVirtual
        '
        Me.lVirtual.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lVirtual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lVirtual.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lVirtual.ForeColor = System.Drawing.Color.White
        Me.lVirtual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lVirtual.Location = New System.Drawing.Point(363, 475)
        Me.lVirtual.Name = "lVirtual"
        Me.lVirtual.Size = New System.Drawing.Size(161, 34)
        Me.lVirtual.TabIndex = 160
        Me.lVirtual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmsLicense
        '
        Me.cmsLicense.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsLicense.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLBuy, Me.tsmiLInput, Me.tsmiLRetrieve})
        Me.cmsLicense.Name = "cms"
        Me.cmsLicense.Size = New System.Drawing.Size(194, 70)
        '
        'tsmiLBuy
        '
        Me.tsmiLBuy.Name = "tsmiLBuy"
        Me.tsmiLBuy.Size = New System.Drawing.Size(193, 22)
        Me.tsmiLBuy.Text = "Purchase License"
        '
        'tsmiLInput
        '
        Me.tsmiLInput.Name = "tsmiLInput"
        Me.tsmiLInput.Size = New System.Drawing.Size(193, 22)
        Me.tsmiLInput.Text = "Input License Key..."
        '
        'tsmiLRetrieve
        '
        Me.tsmiLRetrieve.Name = "tsmiLRetrieve"
        Me.tsmiLRetrieve.Size = New System.Drawing.Size(193, 22)
        Me.tsmiLRetrieve.Text = "Retrieve License Key"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(628, 510)
        Me.Controls.Add(Me.lVirtual)
        Me.Controls.Add(Me.lFB)
        Me.Controls.Add(Me.pBanner)
        Me.Controls.Add(Me.pTypes)
        Me.Controls.Add(Me.lLoad)
        Me.Controls.Add(Me.lReset)
        Me.Controls.Add(Me.lTwitter)
        Me.Controls.Add(Me.lGP)
        Me.Controls.Add(Me.lTypes)
        Me.Controls.Add(Me.lRecomm)
        Me.Controls.Add(Me.lCurrent)
        Me.Controls.Add(Me.pDrives)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.lLicense)
        Me.Controls.Add(Me.lDrives)
        Me.Controls.Add(Me.lPrompt)
        Me.Controls.Add(Me.lMore)
        Me.Controls.Add(Me.lHelp)
        Me.Controls.Add(Me.lHome)
        Me.Controls.Add(Me.lFind)
        Me.Controls.Add(Me.lOpt)
        Me.Controls.Add(Me.lStop)
        Me.Controls.Add(Me.lAbout)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(632, 472)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SytaVex Duplicate MP3 Finder"
        Me.cmsMore.ResumeLayout(False)
        Me.pBanner.ResumeLayout(False)
        Me.pBanner.PerformLayout()
        Me.pDrives.ResumeLayout(False)
        Me.pDrives.PerformLayout()
        Me.pTypes.ResumeLayout(False)
        Me.pTypes.PerformLayout()
        Me.cmsLicense.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lPrompt As System.Windows.Forms.Label
    Friend WithEvents cmsMore As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiLatest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents pBanner As System.Windows.Forms.Panel
    Friend WithEvents lEFN As System.Windows.Forms.Label
    Friend WithEvents lFind As System.Windows.Forms.Label
    Friend WithEvents lStop As System.Windows.Forms.Label
    Friend WithEvents pDrives As System.Windows.Forms.Panel
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbExcept As System.Windows.Forms.RadioButton
    Friend WithEvents cbCD As System.Windows.Forms.CheckBox
    Friend WithEvents lDrives As System.Windows.Forms.Label
    Friend WithEvents rbSpecify As System.Windows.Forms.RadioButton
    Friend WithEvents lReset As System.Windows.Forms.Label
    Friend WithEvents cbSystem As System.Windows.Forms.CheckBox
    Friend WithEvents cbNetwork As System.Windows.Forms.CheckBox
    Friend WithEvents tsmiSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lLogo As System.Windows.Forms.Label
    Friend WithEvents lTypes As System.Windows.Forms.Label
    Friend WithEvents pTypes As System.Windows.Forms.Panel
    Friend WithEvents cbMOD As System.Windows.Forms.CheckBox
    Friend WithEvents cbIFF As System.Windows.Forms.CheckBox
    Friend WithEvents cbM4A As System.Windows.Forms.CheckBox
    Friend WithEvents cbWAV As System.Windows.Forms.CheckBox
    Friend WithEvents cbMP3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbWMA As System.Windows.Forms.CheckBox
    Friend WithEvents cbAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbOthers As System.Windows.Forms.CheckBox
    Friend WithEvents lCurrent As System.Windows.Forms.Label
    Friend WithEvents lHelp As System.Windows.Forms.Label
    Friend WithEvents lRecomm As System.Windows.Forms.Label
    Friend WithEvents lFB As System.Windows.Forms.Label
    Friend WithEvents lTwitter As System.Windows.Forms.Label
    Friend WithEvents lGP As System.Windows.Forms.Label
    Friend WithEvents lAbout As System.Windows.Forms.Label
    Friend WithEvents lMore As System.Windows.Forms.Label
    Friend WithEvents lHome As System.Windows.Forms.Label
    Friend WithEvents tsmiTSSI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lLicense As System.Windows.Forms.Label
    Friend WithEvents lVirtual As System.Windows.Forms.Label
    Friend WithEvents lLicType As System.Windows.Forms.Label
    Friend WithEvents cmsLicense As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiLBuy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLRetrieve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lSelDrives As System.Windows.Forms.Label
    Friend WithEvents tbDrives As System.Windows.Forms.TextBox
    Friend WithEvents rbFF As System.Windows.Forms.RadioButton
    Friend WithEvents lbFF As System.Windows.Forms.ListBox
    Friend WithEvents lSelFF As System.Windows.Forms.Label
    Friend WithEvents lOpt As System.Windows.Forms.Label
    Friend WithEvents lLoad As System.Windows.Forms.Label
    Friend WithEvents lTypesManager As System.Windows.Forms.Label
    Friend WithEvents cbAPE As System.Windows.Forms.CheckBox
    Friend WithEvents cbCDA As System.Windows.Forms.CheckBox
    Friend WithEvents cbReal As System.Windows.Forms.CheckBox
    Friend WithEvents cbAIFF As System.Windows.Forms.CheckBox
    Friend WithEvents cbMIDI As System.Windows.Forms.CheckBox
    Friend WithEvents cbOGG As System.Windows.Forms.CheckBox
    Friend WithEvents cbFLAC As System.Windows.Forms.CheckBox

End Class
