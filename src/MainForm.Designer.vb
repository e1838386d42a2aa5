<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bnDeleteExist = New System.Windows.Forms.Button()
        Me.lblLocalVer = New System.Windows.Forms.Label()
        Me.lblExistVer = New System.Windows.Forms.Label()
        Me.bnEditExist = New System.Windows.Forms.Button()
        Me.lblHeaderEdit = New System.Windows.Forms.Label()
        Me.pbEdit = New System.Windows.Forms.PictureBox()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.rbEn = New System.Windows.Forms.RadioButton()
        Me.rbDe = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.llHelp = New System.Windows.Forms.LinkLabel()
        Me.pbHelp1 = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.PnlTopBar = New System.Windows.Forms.Panel()
        Me.pnlState = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblname = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.pnlDeploy = New System.Windows.Forms.Panel()
        Me.cbNoLocalDeploy = New System.Windows.Forms.CheckBox()
        Me.cbDeployMax = New System.Windows.Forms.CheckBox()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.bnDeploy = New System.Windows.Forms.Button()
        Me.lblDeploy2 = New System.Windows.Forms.Label()
        Me.lblDeploy1 = New System.Windows.Forms.Label()
        Me.bnLocalDeploy = New System.Windows.Forms.Button()
        Me.lblHeaderDeploy = New System.Windows.Forms.Label()
        Me.pbDeploy = New System.Windows.Forms.PictureBox()
        Me.pnlNew = New System.Windows.Forms.Panel()
        Me.lblHeaderNew = New System.Windows.Forms.Label()
        Me.pbNew = New System.Windows.Forms.PictureBox()
        Me.bnConnectNew = New System.Windows.Forms.Button()
        Me.pnlUpdate = New System.Windows.Forms.Panel()
        Me.lblManually = New System.Windows.Forms.Label()
        Me.lblLocalPath = New System.Windows.Forms.Label()
        Me.lblVersionAvailable = New System.Windows.Forms.Label()
        Me.lblHeaderUpdate = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.bnStartUpdate = New System.Windows.Forms.Button()
        Me.lblBtmInfo = New System.Windows.Forms.Label()
        Me.lblPath = New System.Windows.Forms.Label()
        Me.lblstartup = New System.Windows.Forms.Label()
        Me.pnlEdit.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbHelp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlState.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDeploy.SuspendLayout()
        CType(Me.pbDeploy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNew.SuspendLayout()
        CType(Me.pbNew, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUpdate.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEdit
        '
        Me.pnlEdit.Controls.Add(Me.PictureBox3)
        Me.pnlEdit.Controls.Add(Me.PictureBox1)
        Me.pnlEdit.Controls.Add(Me.bnDeleteExist)
        Me.pnlEdit.Controls.Add(Me.lblLocalVer)
        Me.pnlEdit.Controls.Add(Me.lblExistVer)
        Me.pnlEdit.Controls.Add(Me.bnEditExist)
        Me.pnlEdit.Controls.Add(Me.lblHeaderEdit)
        Me.pnlEdit.Controls.Add(Me.pbEdit)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEdit.Location = New System.Drawing.Point(0, 406)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(970, 150)
        Me.pnlEdit.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.server_cloud
        Me.PictureBox3.Location = New System.Drawing.Point(439, 96)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.clients
        Me.PictureBox1.Location = New System.Drawing.Point(439, 58)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'bnDeleteExist
        '
        Me.bnDeleteExist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnDeleteExist.Location = New System.Drawing.Point(307, 68)
        Me.bnDeleteExist.Name = "bnDeleteExist"
        Me.bnDeleteExist.Size = New System.Drawing.Size(109, 56)
        Me.bnDeleteExist.TabIndex = 8
        Me.bnDeleteExist.Text = "Delete configuration..."
        Me.bnDeleteExist.UseVisualStyleBackColor = True
        '
        'lblLocalVer
        '
        Me.lblLocalVer.AutoSize = True
        Me.lblLocalVer.Location = New System.Drawing.Point(477, 68)
        Me.lblLocalVer.Name = "lblLocalVer"
        Me.lblLocalVer.Size = New System.Drawing.Size(62, 13)
        Me.lblLocalVer.TabIndex = 7
        Me.lblLocalVer.Text = "lblLocalVer"
        '
        'lblExistVer
        '
        Me.lblExistVer.AutoSize = True
        Me.lblExistVer.Location = New System.Drawing.Point(480, 104)
        Me.lblExistVer.Name = "lblExistVer"
        Me.lblExistVer.Size = New System.Drawing.Size(59, 13)
        Me.lblExistVer.TabIndex = 6
        Me.lblExistVer.Text = "lblExistVer"
        '
        'bnEditExist
        '
        Me.bnEditExist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnEditExist.Location = New System.Drawing.Point(183, 68)
        Me.bnEditExist.Name = "bnEditExist"
        Me.bnEditExist.Size = New System.Drawing.Size(109, 56)
        Me.bnEditExist.TabIndex = 2
        Me.bnEditExist.Text = "Edit configuration..."
        Me.bnEditExist.UseVisualStyleBackColor = True
        '
        'lblHeaderEdit
        '
        Me.lblHeaderEdit.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeaderEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeaderEdit.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderEdit.Location = New System.Drawing.Point(165, 0)
        Me.lblHeaderEdit.Name = "lblHeaderEdit"
        Me.lblHeaderEdit.Size = New System.Drawing.Size(805, 40)
        Me.lblHeaderEdit.TabIndex = 1
        Me.lblHeaderEdit.Text = "Found existing configuration"
        Me.lblHeaderEdit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbEdit
        '
        Me.pbEdit.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbEdit.Image = My.Resources.Resources.cloud_edit
        Me.pbEdit.Location = New System.Drawing.Point(0, 0)
        Me.pbEdit.Name = "pbEdit"
        Me.pbEdit.Size = New System.Drawing.Size(165, 150)
        Me.pbEdit.TabIndex = 0
        Me.pbEdit.TabStop = False
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.rbEn)
        Me.pnlHeader.Controls.Add(Me.rbDe)
        Me.pnlHeader.Controls.Add(Me.Panel1)
        Me.pnlHeader.Controls.Add(Me.lblTitle)
        Me.pnlHeader.Controls.Add(Me.PnlTopBar)
        Me.pnlHeader.Controls.Add(Me.pnlState)
        Me.pnlHeader.Controls.Add(Me.PictureBox6)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(970, 106)
        Me.pnlHeader.TabIndex = 2
        '
        'rbEn
        '
        Me.rbEn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbEn.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbEn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbEn.Image = My.Resources.Resources.flag_united_kingdom
        Me.rbEn.Location = New System.Drawing.Point(843, 16)
        Me.rbEn.Name = "rbEn"
        Me.rbEn.Size = New System.Drawing.Size(26, 24)
        Me.rbEn.TabIndex = 70
        Me.rbEn.UseVisualStyleBackColor = True
        '
        'rbDe
        '
        Me.rbDe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDe.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDe.Checked = True
        Me.rbDe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDe.Image = My.Resources.Resources.flag_germany
        Me.rbDe.Location = New System.Drawing.Point(809, 16)
        Me.rbDe.Name = "rbDe"
        Me.rbDe.Size = New System.Drawing.Size(28, 24)
        Me.rbDe.TabIndex = 69
        Me.rbDe.TabStop = True
        Me.rbDe.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.llHelp)
        Me.Panel1.Controls.Add(Me.pbHelp1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(893, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(77, 106)
        Me.Panel1.TabIndex = 4
        '
        'llHelp
        '
        Me.llHelp.AutoSize = True
        Me.llHelp.Location = New System.Drawing.Point(27, 56)
        Me.llHelp.Name = "llHelp"
        Me.llHelp.Size = New System.Drawing.Size(31, 13)
        Me.llHelp.TabIndex = 4
        Me.llHelp.TabStop = True
        Me.llHelp.Text = "Help"
        '
        'pbHelp1
        '
        Me.pbHelp1.Image = My.Resources.Resources.help_earth
        Me.pbHelp1.Location = New System.Drawing.Point(17, 3)
        Me.pbHelp1.Name = "pbHelp1"
        Me.pbHelp1.Size = New System.Drawing.Size(50, 50)
        Me.pbHelp1.TabIndex = 3
        Me.pbHelp1.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(57, 17)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(272, 21)
        Me.lblTitle.TabIndex = 66
        Me.lblTitle.Text = "CI-Sign --- CI-Cloud-Portal-Connector"
        '
        'PnlTopBar
        '
        Me.PnlTopBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlTopBar.BackColor = System.Drawing.Color.RoyalBlue
        Me.PnlTopBar.Location = New System.Drawing.Point(0, 0)
        Me.PnlTopBar.Name = "PnlTopBar"
        Me.PnlTopBar.Size = New System.Drawing.Size(872, 10)
        Me.PnlTopBar.TabIndex = 65
        '
        'pnlState
        '
        Me.pnlState.Controls.Add(Me.ProgressBar1)
        Me.pnlState.Controls.Add(Me.lblname)
        Me.pnlState.Controls.Add(Me.lblstatus)
        Me.pnlState.Location = New System.Drawing.Point(170, 45)
        Me.pnlState.Name = "pnlState"
        Me.pnlState.Size = New System.Drawing.Size(560, 55)
        Me.pnlState.TabIndex = 63
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(246, 12)
        Me.ProgressBar1.TabIndex = 7
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Location = New System.Drawing.Point(3, 36)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(37, 13)
        Me.lblname.TabIndex = 6
        Me.lblname.Text = "Info..."
        '
        'lblstatus
        '
        Me.lblstatus.AutoSize = True
        Me.lblstatus.Location = New System.Drawing.Point(3, 20)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(48, 13)
        Me.lblstatus.TabIndex = 5
        Me.lblstatus.Text = "Status..."
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(4, 11)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(46, 46)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 62
        Me.PictureBox6.TabStop = False
        '
        'pnlDeploy
        '
        Me.pnlDeploy.Controls.Add(Me.cbNoLocalDeploy)
        Me.pnlDeploy.Controls.Add(Me.cbDeployMax)
        Me.pnlDeploy.Controls.Add(Me.tbPath)
        Me.pnlDeploy.Controls.Add(Me.bnDeploy)
        Me.pnlDeploy.Controls.Add(Me.lblDeploy2)
        Me.pnlDeploy.Controls.Add(Me.lblDeploy1)
        Me.pnlDeploy.Controls.Add(Me.bnLocalDeploy)
        Me.pnlDeploy.Controls.Add(Me.lblHeaderDeploy)
        Me.pnlDeploy.Controls.Add(Me.pbDeploy)
        Me.pnlDeploy.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDeploy.Location = New System.Drawing.Point(0, 556)
        Me.pnlDeploy.Name = "pnlDeploy"
        Me.pnlDeploy.Size = New System.Drawing.Size(970, 150)
        Me.pnlDeploy.TabIndex = 3
        '
        'cbNoLocalDeploy
        '
        Me.cbNoLocalDeploy.AutoSize = True
        Me.cbNoLocalDeploy.Location = New System.Drawing.Point(754, 68)
        Me.cbNoLocalDeploy.Name = "cbNoLocalDeploy"
        Me.cbNoLocalDeploy.Size = New System.Drawing.Size(107, 17)
        Me.cbNoLocalDeploy.TabIndex = 13
        Me.cbNoLocalDeploy.Text = "No local Deploy"
        Me.cbNoLocalDeploy.UseVisualStyleBackColor = True
        '
        'cbDeployMax
        '
        Me.cbDeployMax.AutoSize = True
        Me.cbDeployMax.Location = New System.Drawing.Point(754, 88)
        Me.cbDeployMax.Name = "cbDeployMax"
        Me.cbDeployMax.Size = New System.Drawing.Size(113, 17)
        Me.cbDeployMax.TabIndex = 12
        Me.cbDeployMax.Text = "Deploy maximum"
        Me.cbDeployMax.UseVisualStyleBackColor = True
        '
        'tbPath
        '
        Me.tbPath.Location = New System.Drawing.Point(298, 68)
        Me.tbPath.Multiline = True
        Me.tbPath.Name = "tbPath"
        Me.tbPath.Size = New System.Drawing.Size(335, 56)
        Me.tbPath.TabIndex = 11
        '
        'bnDeploy
        '
        Me.bnDeploy.Enabled = False
        Me.bnDeploy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnDeploy.Location = New System.Drawing.Point(639, 68)
        Me.bnDeploy.Name = "bnDeploy"
        Me.bnDeploy.Size = New System.Drawing.Size(109, 56)
        Me.bnDeploy.TabIndex = 10
        Me.bnDeploy.Text = "Deploy..."
        Me.bnDeploy.UseVisualStyleBackColor = True
        '
        'lblDeploy2
        '
        Me.lblDeploy2.AutoSize = True
        Me.lblDeploy2.Location = New System.Drawing.Point(180, 129)
        Me.lblDeploy2.Name = "lblDeploy2"
        Me.lblDeploy2.Size = New System.Drawing.Size(236, 13)
        Me.lblDeploy2.TabIndex = 7
        Me.lblDeploy2.Text = "2.) Make sure is active in Login-Script or GPO"
        '
        'lblDeploy1
        '
        Me.lblDeploy1.AutoSize = True
        Me.lblDeploy1.Location = New System.Drawing.Point(180, 48)
        Me.lblDeploy1.Name = "lblDeploy1"
        Me.lblDeploy1.Size = New System.Drawing.Size(270, 13)
        Me.lblDeploy1.TabIndex = 6
        Me.lblDeploy1.Text = "1.) Select a Folder in NETLOGON Directory or a GPO"
        '
        'bnLocalDeploy
        '
        Me.bnLocalDeploy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnLocalDeploy.Location = New System.Drawing.Point(183, 68)
        Me.bnLocalDeploy.Name = "bnLocalDeploy"
        Me.bnLocalDeploy.Size = New System.Drawing.Size(109, 56)
        Me.bnLocalDeploy.TabIndex = 5
        Me.bnLocalDeploy.Text = "Select Path for deployment..."
        Me.bnLocalDeploy.UseVisualStyleBackColor = True
        '
        'lblHeaderDeploy
        '
        Me.lblHeaderDeploy.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeaderDeploy.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeaderDeploy.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderDeploy.Location = New System.Drawing.Point(165, 0)
        Me.lblHeaderDeploy.Name = "lblHeaderDeploy"
        Me.lblHeaderDeploy.Size = New System.Drawing.Size(805, 40)
        Me.lblHeaderDeploy.TabIndex = 4
        Me.lblHeaderDeploy.Text = "Deploy for network use and update in CI-CloudPortal"
        Me.lblHeaderDeploy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbDeploy
        '
        Me.pbDeploy.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbDeploy.Image = My.Resources.Resources.cloud_ok
        Me.pbDeploy.Location = New System.Drawing.Point(0, 0)
        Me.pbDeploy.Name = "pbDeploy"
        Me.pbDeploy.Size = New System.Drawing.Size(165, 150)
        Me.pbDeploy.TabIndex = 0
        Me.pbDeploy.TabStop = False
        '
        'pnlNew
        '
        Me.pnlNew.Controls.Add(Me.lblHeaderNew)
        Me.pnlNew.Controls.Add(Me.pbNew)
        Me.pnlNew.Controls.Add(Me.bnConnectNew)
        Me.pnlNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlNew.Location = New System.Drawing.Point(0, 256)
        Me.pnlNew.Name = "pnlNew"
        Me.pnlNew.Size = New System.Drawing.Size(970, 150)
        Me.pnlNew.TabIndex = 4
        '
        'lblHeaderNew
        '
        Me.lblHeaderNew.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeaderNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeaderNew.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderNew.Location = New System.Drawing.Point(165, 0)
        Me.lblHeaderNew.Name = "lblHeaderNew"
        Me.lblHeaderNew.Size = New System.Drawing.Size(805, 40)
        Me.lblHeaderNew.TabIndex = 2
        Me.lblHeaderNew.Text = "A local configuration wasn't found"
        Me.lblHeaderNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbNew
        '
        Me.pbNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbNew.Image = My.Resources.Resources.cloud_network
        Me.pbNew.Location = New System.Drawing.Point(0, 0)
        Me.pbNew.Name = "pbNew"
        Me.pbNew.Size = New System.Drawing.Size(165, 150)
        Me.pbNew.TabIndex = 0
        Me.pbNew.TabStop = False
        '
        'bnConnectNew
        '
        Me.bnConnectNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnConnectNew.Location = New System.Drawing.Point(183, 68)
        Me.bnConnectNew.Name = "bnConnectNew"
        Me.bnConnectNew.Size = New System.Drawing.Size(109, 56)
        Me.bnConnectNew.TabIndex = 1
        Me.bnConnectNew.Text = "Create/Get configuration..."
        Me.bnConnectNew.UseVisualStyleBackColor = True
        '
        'pnlUpdate
        '
        Me.pnlUpdate.Controls.Add(Me.lblManually)
        Me.pnlUpdate.Controls.Add(Me.lblLocalPath)
        Me.pnlUpdate.Controls.Add(Me.lblVersionAvailable)
        Me.pnlUpdate.Controls.Add(Me.lblHeaderUpdate)
        Me.pnlUpdate.Controls.Add(Me.PictureBox2)
        Me.pnlUpdate.Controls.Add(Me.bnStartUpdate)
        Me.pnlUpdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUpdate.Location = New System.Drawing.Point(0, 106)
        Me.pnlUpdate.Name = "pnlUpdate"
        Me.pnlUpdate.Size = New System.Drawing.Size(970, 150)
        Me.pnlUpdate.TabIndex = 5
        '
        'lblManually
        '
        Me.lblManually.AutoSize = True
        Me.lblManually.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblManually.Location = New System.Drawing.Point(180, 125)
        Me.lblManually.Name = "lblManually"
        Me.lblManually.Size = New System.Drawing.Size(91, 21)
        Me.lblManually.TabIndex = 74
        Me.lblManually.Text = "lblManually"
        '
        'lblLocalPath
        '
        Me.lblLocalPath.AutoSize = True
        Me.lblLocalPath.Location = New System.Drawing.Point(312, 96)
        Me.lblLocalPath.Name = "lblLocalPath"
        Me.lblLocalPath.Size = New System.Drawing.Size(69, 13)
        Me.lblLocalPath.TabIndex = 73
        Me.lblLocalPath.Text = "lblLocalPath"
        '
        'lblVersionAvailable
        '
        Me.lblVersionAvailable.AutoSize = True
        Me.lblVersionAvailable.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionAvailable.Location = New System.Drawing.Point(312, 80)
        Me.lblVersionAvailable.Name = "lblVersionAvailable"
        Me.lblVersionAvailable.Size = New System.Drawing.Size(16, 13)
        Me.lblVersionAvailable.TabIndex = 72
        Me.lblVersionAvailable.Text = "..."
        '
        'lblHeaderUpdate
        '
        Me.lblHeaderUpdate.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeaderUpdate.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeaderUpdate.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeaderUpdate.Location = New System.Drawing.Point(165, 0)
        Me.lblHeaderUpdate.Name = "lblHeaderUpdate"
        Me.lblHeaderUpdate.Size = New System.Drawing.Size(805, 40)
        Me.lblHeaderUpdate.TabIndex = 2
        Me.lblHeaderUpdate.Text = "There is a newer Version - Update required"
        Me.lblHeaderUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox2.Image = My.Resources.Resources.cloud_download
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(165, 150)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'bnStartUpdate
        '
        Me.bnStartUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnStartUpdate.Location = New System.Drawing.Point(183, 68)
        Me.bnStartUpdate.Name = "bnStartUpdate"
        Me.bnStartUpdate.Size = New System.Drawing.Size(109, 56)
        Me.bnStartUpdate.TabIndex = 1
        Me.bnStartUpdate.Text = "Start Update..."
        Me.bnStartUpdate.UseVisualStyleBackColor = True
        '
        'lblBtmInfo
        '
        Me.lblBtmInfo.AutoSize = True
        Me.lblBtmInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblBtmInfo.Location = New System.Drawing.Point(0, 748)
        Me.lblBtmInfo.Name = "lblBtmInfo"
        Me.lblBtmInfo.Size = New System.Drawing.Size(16, 13)
        Me.lblBtmInfo.TabIndex = 6
        Me.lblBtmInfo.Text = "..."
        '
        'lblPath
        '
        Me.lblPath.AutoSize = True
        Me.lblPath.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPath.Location = New System.Drawing.Point(0, 735)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(43, 13)
        Me.lblPath.TabIndex = 7
        Me.lblPath.Text = "lblPath"
        '
        'lblstartup
        '
        Me.lblstartup.AutoSize = True
        Me.lblstartup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblstartup.Location = New System.Drawing.Point(0, 722)
        Me.lblstartup.Name = "lblstartup"
        Me.lblstartup.Size = New System.Drawing.Size(57, 13)
        Me.lblstartup.TabIndex = 8
        Me.lblstartup.Text = "lblstartup"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(970, 761)
        Me.Controls.Add(Me.lblstartup)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.lblBtmInfo)
        Me.Controls.Add(Me.pnlDeploy)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.pnlNew)
        Me.Controls.Add(Me.pnlUpdate)
        Me.Controls.Add(Me.pnlHeader)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CI-Sign --- Cloud-Portal-Connector"
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlEdit.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbHelp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlState.ResumeLayout(False)
        Me.pnlState.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDeploy.ResumeLayout(False)
        Me.pnlDeploy.PerformLayout()
        CType(Me.pbDeploy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNew.ResumeLayout(False)
        CType(Me.pbNew, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUpdate.ResumeLayout(False)
        Me.pnlUpdate.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlEdit As Panel
    Friend WithEvents pbEdit As PictureBox
    Friend WithEvents pnlHeader As Panel
    Friend WithEvents pnlDeploy As Panel
    Friend WithEvents pbDeploy As PictureBox
    Friend WithEvents pnlNew As Panel
    Friend WithEvents pbNew As PictureBox
    Friend WithEvents bnConnectNew As Button
    Friend WithEvents bnEditExist As Button
    Friend WithEvents lblHeaderEdit As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lblname As Label
    Friend WithEvents lblstatus As Label
    Friend WithEvents lblHeaderNew As Label
    Friend WithEvents bnLocalDeploy As Button
    Friend WithEvents lblHeaderDeploy As Label
    Friend WithEvents lblDeploy2 As Label
    Friend WithEvents lblDeploy1 As Label
    Friend WithEvents pbHelp1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents llHelp As LinkLabel
    Friend WithEvents pnlState As Panel
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents bnDeploy As Button
    Friend WithEvents lblTitle As Label
    Friend WithEvents PnlTopBar As Panel
    Friend WithEvents lblLocalVer As Label
    Friend WithEvents lblExistVer As Label
    Friend WithEvents pnlUpdate As Panel
    Friend WithEvents lblManually As Label
    Friend WithEvents lblLocalPath As Label
    Friend WithEvents lblVersionAvailable As Label
    Friend WithEvents lblHeaderUpdate As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents bnStartUpdate As Button
    Friend WithEvents lblBtmInfo As Label
    Friend WithEvents rbEn As RadioButton
    Friend WithEvents rbDe As RadioButton
    Friend WithEvents lblPath As Label
    Friend WithEvents tbPath As TextBox
    Friend WithEvents lblstartup As Label
    Friend WithEvents cbDeployMax As CheckBox
    Friend WithEvents bnDeleteExist As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents cbNoLocalDeploy As CheckBox
End Class
