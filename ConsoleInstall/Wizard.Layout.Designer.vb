Partial Class Wizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wizard))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.tabWizard = New System.Windows.Forms.TabControl()
        Me.tabWelcome = New System.Windows.Forms.TabPage()
        Me.lblWelcomeVersion = New System.Windows.Forms.Label()
        Me.lblWelcomeFooter = New System.Windows.Forms.Label()
        Me.lblWelcomeBody = New System.Windows.Forms.Label()
        Me.lblWelcomeHeader = New System.Windows.Forms.Label()
        Me.tabEnvironment = New System.Windows.Forms.TabPage()
        Me.lnkPrerequisites = New System.Windows.Forms.LinkLabel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.dgvEnvironment = New System.Windows.Forms.DataGridView()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tabTypeFolder = New System.Windows.Forms.TabPage()
        Me.grpConsoleType = New System.Windows.Forms.GroupBox()
        Me.chkRoboForm = New System.Windows.Forms.CheckBox()
        Me.chkGalraTro = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.lblFolderBody = New System.Windows.Forms.Label()
        Me.lblFolderHeader = New System.Windows.Forms.Label()
        Me.tabGSPolicies = New System.Windows.Forms.TabPage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.grpInstallType = New System.Windows.Forms.GroupBox()
        Me.radAdditional = New System.Windows.Forms.RadioButton()
        Me.radSingle = New System.Windows.Forms.RadioButton()
        Me.grpPolicies = New System.Windows.Forms.GroupBox()
        Me.radRegistry = New System.Windows.Forms.RadioButton()
        Me.radGroupPolicy = New System.Windows.Forms.RadioButton()
        Me.lblConsoleLocation = New System.Windows.Forms.Label()
        Me.txtGSOnlineAPI = New System.Windows.Forms.TextBox()
        Me.lblCID = New System.Windows.Forms.Label()
        Me.txtCID = New System.Windows.Forms.TextBox()
        Me.lblPoliciesBody = New System.Windows.Forms.Label()
        Me.lblPoliciesHeader = New System.Windows.Forms.Label()
        Me.tabDatabase = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.btnRefreshSQLServer = New System.Windows.Forms.Button()
        Me.ddlServerName = New System.Windows.Forms.ComboBox()
        Me.lblServerName = New System.Windows.Forms.Label()
        Me.lblDatabaseName = New System.Windows.Forms.Label()
        Me.txtDatabaseName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tabService = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtProcessLimit = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtProcessBundle = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRFOnlineAPI = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtCPUThrottle = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtRFDebugLocation = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRFDebugMode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTimerInterval = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tabWebsite = New System.Windows.Forms.TabPage()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSMTPUserName = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtSMTPHost = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSMTPFrom = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ddlAppPool = New System.Windows.Forms.ComboBox()
        Me.pnlWebSiteGS = New System.Windows.Forms.Panel()
        Me.txtADServer = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtADUserName = New System.Windows.Forms.TextBox()
        Me.lblADUserName = New System.Windows.Forms.Label()
        Me.txtADPassword = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ddlWebsite = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtWebDebugLocation = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtWebDebugMode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tabConfirm = New System.Windows.Forms.TabPage()
        Me.txtConfirm = New System.Windows.Forms.TextBox()
        Me.lblConfirmBody = New System.Windows.Forms.Label()
        Me.lblConfirmHeader = New System.Windows.Forms.Label()
        Me.tabComplete = New System.Windows.Forms.TabPage()
        Me.txtInstallLog = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCompleteBody = New System.Windows.Forms.Label()
        Me.lblCompleteHeader = New System.Windows.Forms.Label()
        Me.prgInstall = New System.Windows.Forms.ProgressBar()
        Me.txtLiceFileLoc = New System.Windows.Forms.TextBox()
        Me.tabWizard.SuspendLayout()
        Me.tabWelcome.SuspendLayout()
        Me.tabEnvironment.SuspendLayout()
        CType(Me.dgvEnvironment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabTypeFolder.SuspendLayout()
        Me.grpConsoleType.SuspendLayout()
        Me.tabGSPolicies.SuspendLayout()
        Me.grpInstallType.SuspendLayout()
        Me.grpPolicies.SuspendLayout()
        Me.tabDatabase.SuspendLayout()
        Me.tabService.SuspendLayout()
        Me.tabWebsite.SuspendLayout()
        Me.pnlWebSiteGS.SuspendLayout()
        Me.tabConfirm.SuspendLayout()
        Me.tabComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(444, 555)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblHeader
        '
        Me.lblHeader.AutoSize = True
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(12, 9)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(69, 17)
        Me.lblHeader.TabIndex = 10
        Me.lblHeader.Text = "lblHeader"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(606, 555)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 9
        Me.btnNext.Text = "Next >"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(525, 555)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 8
        Me.btnBack.Text = "< Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'tabWizard
        '
        Me.tabWizard.Controls.Add(Me.tabWelcome)
        Me.tabWizard.Controls.Add(Me.tabEnvironment)
        Me.tabWizard.Controls.Add(Me.tabTypeFolder)
        Me.tabWizard.Controls.Add(Me.tabGSPolicies)
        Me.tabWizard.Controls.Add(Me.tabDatabase)
        Me.tabWizard.Controls.Add(Me.tabService)
        Me.tabWizard.Controls.Add(Me.tabWebsite)
        Me.tabWizard.Controls.Add(Me.tabConfirm)
        Me.tabWizard.Controls.Add(Me.tabComplete)
        Me.tabWizard.Location = New System.Drawing.Point(8, 49)
        Me.tabWizard.Name = "tabWizard"
        Me.tabWizard.SelectedIndex = 0
        Me.tabWizard.Size = New System.Drawing.Size(673, 500)
        Me.tabWizard.TabIndex = 7
        '
        'tabWelcome
        '
        Me.tabWelcome.Controls.Add(Me.lblWelcomeVersion)
        Me.tabWelcome.Controls.Add(Me.lblWelcomeFooter)
        Me.tabWelcome.Controls.Add(Me.lblWelcomeBody)
        Me.tabWelcome.Controls.Add(Me.lblWelcomeHeader)
        Me.tabWelcome.Location = New System.Drawing.Point(4, 22)
        Me.tabWelcome.Name = "tabWelcome"
        Me.tabWelcome.Padding = New System.Windows.Forms.Padding(3)
        Me.tabWelcome.Size = New System.Drawing.Size(665, 474)
        Me.tabWelcome.TabIndex = 0
        Me.tabWelcome.Text = "Welcome"
        Me.tabWelcome.UseVisualStyleBackColor = True
        '
        'lblWelcomeVersion
        '
        Me.lblWelcomeVersion.AutoSize = True
        Me.lblWelcomeVersion.ForeColor = System.Drawing.Color.Blue
        Me.lblWelcomeVersion.Location = New System.Drawing.Point(13, 250)
        Me.lblWelcomeVersion.Name = "lblWelcomeVersion"
        Me.lblWelcomeVersion.Size = New System.Drawing.Size(97, 13)
        Me.lblWelcomeVersion.TabIndex = 7
        Me.lblWelcomeVersion.Text = "lblWelcomeVersion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblWelcomeFooter
        '
        Me.lblWelcomeFooter.AutoSize = True
        Me.lblWelcomeFooter.Location = New System.Drawing.Point(13, 350)
        Me.lblWelcomeFooter.Name = "lblWelcomeFooter"
        Me.lblWelcomeFooter.Size = New System.Drawing.Size(569, 39)
        Me.lblWelcomeFooter.TabIndex = 6
        Me.lblWelcomeFooter.Text = resources.GetString("lblWelcomeFooter.Text")
        '
        'lblWelcomeBody
        '
        Me.lblWelcomeBody.AutoSize = True
        Me.lblWelcomeBody.Location = New System.Drawing.Point(13, 150)
        Me.lblWelcomeBody.Name = "lblWelcomeBody"
        Me.lblWelcomeBody.Size = New System.Drawing.Size(503, 39)
        Me.lblWelcomeBody.TabIndex = 5
        Me.lblWelcomeBody.Text = "This Wizard will guide you through the steps required to install the Valrabex Manage" & _
            "ment Console on your Server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To u" & _
            "ninstall, use the command line argument:   /uninstall"
        '
        'lblWelcomeHeader
        '
        Me.lblWelcomeHeader.AutoSize = True
        Me.lblWelcomeHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcomeHeader.Location = New System.Drawing.Point(6, 3)
        Me.lblWelcomeHeader.Name = "lblWelcomeHeader"
        Me.lblWelcomeHeader.Size = New System.Drawing.Size(562, 31)
        Me.lblWelcomeHeader.TabIndex = 0
        Me.lblWelcomeHeader.Text = "Welcome to the Valrabex Management Console Server Installer"
        '
        'tabEnvironment
        '
        Me.tabEnvironment.Controls.Add(Me.lnkPrerequisites)
        Me.tabEnvironment.Controls.Add(Me.Label34)
        Me.tabEnvironment.Controls.Add(Me.dgvEnvironment)
        Me.tabEnvironment.Controls.Add(Me.Label22)
        Me.tabEnvironment.Location = New System.Drawing.Point(4, 22)
        Me.tabEnvironment.Name = "tabEnvironment"
        Me.tabEnvironment.Size = New System.Drawing.Size(665, 474)
        Me.tabEnvironment.TabIndex = 6
        Me.tabEnvironment.Text = "Environment"
        Me.tabEnvironment.UseVisualStyleBackColor = True
        '
        'lnkPrerequisites
        '
        Me.lnkPrerequisites.AutoSize = True
        Me.lnkPrerequisites.Location = New System.Drawing.Point(450, 385)
        Me.lnkPrerequisites.Name = "lnkPrerequisites"
        Me.lnkPrerequisites.Size = New System.Drawing.Size(156, 13)
        Me.lnkPrerequisites.TabIndex = 25
        Me.lnkPrerequisites.TabStop = True
        Me.lnkPrerequisites.Text = "Self Hosted Prerequisites Guide"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 65)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(647, 39)
        Me.Label34.TabIndex = 24
        Me.Label34.Text = "The environment validation is currently in BETA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you beleive that some " & _
            "prerequisites are in fact installed, but not showing so here, please email the ins" & _
            "tall log to support@example.com." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'dgvEnvironment
        '
        Me.dgvEnvironment.AllowUserToAddRows = False
        Me.dgvEnvironment.AllowUserToDeleteRows = False
        Me.dgvEnvironment.AllowUserToResizeColumns = False
        Me.dgvEnvironment.AllowUserToResizeRows = False
        Me.dgvEnvironment.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvEnvironment.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvEnvironment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEnvironment.Location = New System.Drawing.Point(62, 123)
        Me.dgvEnvironment.Name = "dgvEnvironment"
        Me.dgvEnvironment.ReadOnly = True
        Me.dgvEnvironment.RowHeadersVisible = False
        Me.dgvEnvironment.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvEnvironment.ShowEditingIcon = False
        Me.dgvEnvironment.Size = New System.Drawing.Size(544, 249)
        Me.dgvEnvironment.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(533, 31)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Validate Environment Setup (Prerequisites)"
        '
        'tabTypeFolder
        '
        Me.tabTypeFolder.Controls.Add(Me.grpConsoleType)
        Me.tabTypeFolder.Controls.Add(Me.Label4)
        Me.tabTypeFolder.Controls.Add(Me.Label3)
        Me.tabTypeFolder.Controls.Add(Me.btnFolder)
        Me.tabTypeFolder.Controls.Add(Me.Label1)
        Me.tabTypeFolder.Controls.Add(Me.txtFolder)
        Me.tabTypeFolder.Controls.Add(Me.lblFolderBody)
        Me.tabTypeFolder.Controls.Add(Me.lblFolderHeader)
        Me.tabTypeFolder.Location = New System.Drawing.Point(4, 22)
        Me.tabTypeFolder.Name = "tabTypeFolder"
        Me.tabTypeFolder.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTypeFolder.Size = New System.Drawing.Size(665, 474)
        Me.tabTypeFolder.TabIndex = 1
        Me.tabTypeFolder.Text = "Console Type & Folder"
        Me.tabTypeFolder.UseVisualStyleBackColor = True
        '
        'grpConsoleType
        '
        Me.grpConsoleType.Controls.Add(Me.chkRoboForm)
        Me.grpConsoleType.Controls.Add(Me.chkGalraTro)
        Me.grpConsoleType.Location = New System.Drawing.Point(207, 116)
        Me.grpConsoleType.Name = "grpConsoleType"
        Me.grpConsoleType.Size = New System.Drawing.Size(239, 40)
        Me.grpConsoleType.TabIndex = 24
        Me.grpConsoleType.TabStop = False
        Me.grpConsoleType.Text = "ConsoleType"
        '
        'chkRoboForm
        '
        Me.chkRoboForm.AutoSize = True
        Me.chkRoboForm.Location = New System.Drawing.Point(133, 17)
        Me.chkRoboForm.Name = "chkRoboForm"
        Me.chkRoboForm.Size = New System.Drawing.Size(75, 17)
        Me.chkRoboForm.TabIndex = 1
        Me.chkRoboForm.Text = "RoboForm"
        Me.chkRoboForm.UseVisualStyleBackColor = True
        '
        'chkGalraTro
        '
        Me.chkGalraTro.AutoSize = True
        Me.chkGalraTro.Location = New System.Drawing.Point(35, 17)
        Me.chkGalraTro.Name = "chkGalraTro"
        Me.chkGalraTro.Size = New System.Drawing.Size(76, 17)
        Me.chkGalraTro.TabIndex = 0
        Me.chkGalraTro.Text = "GalraTro"
        Me.chkGalraTro.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(279, 39)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "The installer will install the Valrabex Management Console Server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please select the" & _
            " Console you wish to install:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(265, 31)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Select Console Type"
        '
        'btnFolder
        '
        Me.btnFolder.Location = New System.Drawing.Point(554, 358)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(75, 23)
        Me.btnFolder.TabIndex = 11
        Me.btnFolder.Text = "Browse..."
        Me.btnFolder.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Folder:"
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(48, 358)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(500, 20)
        Me.txtFolder.TabIndex = 9
        '
        'lblFolderBody
        '
        Me.lblFolderBody.AutoSize = True
        Me.lblFolderBody.Location = New System.Drawing.Point(9, 284)
        Me.lblFolderBody.Name = "lblFolderBody"
        Me.lblFolderBody.Size = New System.Drawing.Size(464, 39)
        Me.lblFolderBody.TabIndex = 2
        Me.lblFolderBody.Text = "The installer will install the Valrabex Management Console Server to the following Fo" & _
            "lder." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To install in this folder, click ""Next"". To install to a different folder, enter it below" & _
            " or click ""Browse"""
        '
        'lblFolderHeader
        '
        Me.lblFolderHeader.AutoSize = True
        Me.lblFolderHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderHeader.Location = New System.Drawing.Point(3, 244)
        Me.lblFolderHeader.Name = "lblFolderHeader"
        Me.lblFolderHeader.Size = New System.Drawing.Size(312, 31)
        Me.lblFolderHeader.TabIndex = 1
        Me.lblFolderHeader.Text = "Select Installation Folder"
        '
        'tabGSPolicies
        '
        Me.tabGSPolicies.Controls.Add(Me.Label33)
        Me.tabGSPolicies.Controls.Add(Me.grpInstallType)
        Me.tabGSPolicies.Controls.Add(Me.grpPolicies)
        Me.tabGSPolicies.Controls.Add(Me.lblConsoleLocation)
        Me.tabGSPolicies.Controls.Add(Me.txtGSOnlineAPI)
        Me.tabGSPolicies.Controls.Add(Me.lblCID)
        Me.tabGSPolicies.Controls.Add(Me.txtCID)
        Me.tabGSPolicies.Controls.Add(Me.lblPoliciesBody)
        Me.tabGSPolicies.Controls.Add(Me.lblPoliciesHeader)
        Me.tabGSPolicies.Location = New System.Drawing.Point(4, 22)
        Me.tabGSPolicies.Name = "tabGSPolicies"
        Me.tabGSPolicies.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGSPolicies.Size = New System.Drawing.Size(665, 474)
        Me.tabGSPolicies.TabIndex = 3
        Me.tabGSPolicies.Text = "GS Policies"
        Me.tabGSPolicies.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(56, 419)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(534, 13)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "* This is the URL (or IP Address) of the Web Server. This is how you (and your Us" & _
            "ers) will connect to the Server."
        '
        'grpInstallType
        '
        Me.grpInstallType.Controls.Add(Me.radAdditional)
        Me.grpInstallType.Controls.Add(Me.radSingle)
        Me.grpInstallType.Location = New System.Drawing.Point(24, 283)
        Me.grpInstallType.Name = "grpInstallType"
        Me.grpInstallType.Size = New System.Drawing.Size(288, 40)
        Me.grpInstallType.TabIndex = 21
        Me.grpInstallType.TabStop = False
        Me.grpInstallType.Text = "Install Type"
        '
        'radAdditional
        '
        Me.radAdditional.AutoSize = True
        Me.radAdditional.Location = New System.Drawing.Point(150, 15)
        Me.radAdditional.Name = "radAdditional"
        Me.radAdditional.Size = New System.Drawing.Size(118, 17)
        Me.radAdditional.TabIndex = 1
        Me.radAdditional.TabStop = True
        Me.radAdditional.Text = "Additional Company"
        Me.radAdditional.UseVisualStyleBackColor = True
        '
        'radSingle
        '
        Me.radSingle.AutoSize = True
        Me.radSingle.Location = New System.Drawing.Point(30, 15)
        Me.radSingle.Name = "radSingle"
        Me.radSingle.Size = New System.Drawing.Size(101, 17)
        Me.radSingle.TabIndex = 0
        Me.radSingle.TabStop = True
        Me.radSingle.Text = "Single Company"
        Me.radSingle.UseVisualStyleBackColor = True
        '
        'grpPolicies
        '
        Me.grpPolicies.Controls.Add(Me.radRegistry)
        Me.grpPolicies.Controls.Add(Me.radGroupPolicy)
        Me.grpPolicies.Location = New System.Drawing.Point(197, 179)
        Me.grpPolicies.Name = "grpPolicies"
        Me.grpPolicies.Size = New System.Drawing.Size(239, 40)
        Me.grpPolicies.TabIndex = 20
        Me.grpPolicies.TabStop = False
        Me.grpPolicies.Text = "Policy Source"
        '
        'radRegistry
        '
        Me.radRegistry.AutoSize = True
        Me.radRegistry.Location = New System.Drawing.Point(150, 15)
        Me.radRegistry.Name = "radRegistry"
        Me.radRegistry.Size = New System.Drawing.Size(63, 17)
        Me.radRegistry.TabIndex = 1
        Me.radRegistry.TabStop = True
        Me.radRegistry.Text = "Registry"
        Me.radRegistry.UseVisualStyleBackColor = True
        '
        'radGroupPolicy
        '
        Me.radGroupPolicy.AutoSize = True
        Me.radGroupPolicy.Location = New System.Drawing.Point(30, 15)
        Me.radGroupPolicy.Name = "radGroupPolicy"
        Me.radGroupPolicy.Size = New System.Drawing.Size(85, 17)
        Me.radGroupPolicy.TabIndex = 0
        Me.radGroupPolicy.TabStop = True
        Me.radGroupPolicy.Text = "Group Policy"
        Me.radGroupPolicy.UseVisualStyleBackColor = True
        '
        'lblConsoleLocation
        '
        Me.lblConsoleLocation.AutoSize = True
        Me.lblConsoleLocation.Location = New System.Drawing.Point(54, 376)
        Me.lblConsoleLocation.Name = "lblConsoleLocation"
        Me.lblConsoleLocation.Size = New System.Drawing.Size(605, 13)
        Me.lblConsoleLocation.TabIndex = 14
        Me.lblConsoleLocation.Text = "Console Website Location (URL of the Console Server to request Jobs from, for exa" & _
            "mple:   http://console.example/API/ ):"
        '
        'txtGSOnlineAPI
        '
        Me.txtGSOnlineAPI.Location = New System.Drawing.Point(59, 396)
        Me.txtGSOnlineAPI.Name = "txtGSOnlineAPI"
        Me.txtGSOnlineAPI.Size = New System.Drawing.Size(500, 20)
        Me.txtGSOnlineAPI.TabIndex = 13
        '
        'lblCID
        '
        Me.lblCID.AutoSize = True
        Me.lblCID.Location = New System.Drawing.Point(54, 326)
        Me.lblCID.Name = "lblCID"
        Me.lblCID.Size = New System.Drawing.Size(68, 13)
        Me.lblCID.TabIndex = 12
        Me.lblCID.Text = "Company ID:"
        '
        'txtCID
        '
        Me.txtCID.Location = New System.Drawing.Point(59, 346)
        Me.txtCID.Name = "txtCID"
        Me.txtCID.Size = New System.Drawing.Size(50, 20)
        Me.txtCID.TabIndex = 11
        '
        'lblPoliciesBody
        '
        Me.lblPoliciesBody.AutoSize = True
        Me.lblPoliciesBody.Location = New System.Drawing.Point(13, 150)
        Me.lblPoliciesBody.Name = "lblPoliciesBody"
        Me.lblPoliciesBody.Size = New System.Drawing.Size(470, 26)
        Me.lblPoliciesBody.TabIndex = 5
        Me.lblPoliciesBody.Text = "The following Settings can be configured through either Group Policy using the pr" & _
            "ovided ADM file, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or through this Installation and pushed to the Server's registry."
        '
        'lblPoliciesHeader
        '
        Me.lblPoliciesHeader.AutoSize = True
        Me.lblPoliciesHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoliciesHeader.Location = New System.Drawing.Point(6, 3)
        Me.lblPoliciesHeader.Name = "lblPoliciesHeader"
        Me.lblPoliciesHeader.Size = New System.Drawing.Size(452, 31)
        Me.lblPoliciesHeader.TabIndex = 4
        Me.lblPoliciesHeader.Text = "Configure GalraTro Policy Settings"
        '
        'tabDatabase
        '
        Me.tabDatabase.Controls.Add(Me.Label17)
        Me.tabDatabase.Controls.Add(Me.lblPassword)
        Me.tabDatabase.Controls.Add(Me.txtPassword)
        Me.tabDatabase.Controls.Add(Me.Label11)
        Me.tabDatabase.Controls.Add(Me.txtUserID)
        Me.tabDatabase.Controls.Add(Me.btnRefreshSQLServer)
        Me.tabDatabase.Controls.Add(Me.ddlServerName)
        Me.tabDatabase.Controls.Add(Me.lblServerName)
        Me.tabDatabase.Controls.Add(Me.lblDatabaseName)
        Me.tabDatabase.Controls.Add(Me.txtDatabaseName)
        Me.tabDatabase.Controls.Add(Me.Label9)
        Me.tabDatabase.Controls.Add(Me.Label10)
        Me.tabDatabase.Location = New System.Drawing.Point(4, 22)
        Me.tabDatabase.Name = "tabDatabase"
        Me.tabDatabase.Size = New System.Drawing.Size(665, 474)
        Me.tabDatabase.TabIndex = 8
        Me.tabDatabase.Text = "Database"
        Me.tabDatabase.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(79, 335)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(428, 13)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "* Below to be used for SQL Authentication only. Leave empty for Windows Authentica" & _
            "tion"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(325, 348)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(56, 13)
        Me.lblPassword.TabIndex = 24
        Me.lblPassword.Text = "Password:"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(328, 368)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(227, 20)
        Me.txtPassword.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(48, 348)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "User Name:"
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(53, 368)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.Size = New System.Drawing.Size(229, 20)
        Me.txtUserID.TabIndex = 21
        '
        'btnRefreshSQLServer
        '
        Me.btnRefreshSQLServer.Location = New System.Drawing.Point(311, 238)
        Me.btnRefreshSQLServer.Name = "btnRefreshSQLServer"
        Me.btnRefreshSQLServer.Size = New System.Drawing.Size(75, 23)
        Me.btnRefreshSQLServer.TabIndex = 20
        Me.btnRefreshSQLServer.Text = "Refresh..."
        Me.btnRefreshSQLServer.UseVisualStyleBackColor = True
        '
        'ddlServerName
        '
        Me.ddlServerName.FormattingEnabled = True
        Me.ddlServerName.Location = New System.Drawing.Point(55, 240)
        Me.ddlServerName.Name = "ddlServerName"
        Me.ddlServerName.Size = New System.Drawing.Size(250, 21)
        Me.ddlServerName.TabIndex = 19
        '
        'lblServerName
        '
        Me.lblServerName.AutoSize = True
        Me.lblServerName.Location = New System.Drawing.Point(50, 220)
        Me.lblServerName.Name = "lblServerName"
        Me.lblServerName.Size = New System.Drawing.Size(72, 13)
        Me.lblServerName.TabIndex = 18
        Me.lblServerName.Text = "Server Name:"
        '
        'lblDatabaseName
        '
        Me.lblDatabaseName.AutoSize = True
        Me.lblDatabaseName.Location = New System.Drawing.Point(50, 270)
        Me.lblDatabaseName.Name = "lblDatabaseName"
        Me.lblDatabaseName.Size = New System.Drawing.Size(87, 13)
        Me.lblDatabaseName.TabIndex = 16
        Me.lblDatabaseName.Text = "Database Name:"
        '
        'txtDatabaseName
        '
        Me.txtDatabaseName.Location = New System.Drawing.Point(55, 290)
        Me.txtDatabaseName.Name = "txtDatabaseName"
        Me.txtDatabaseName.Size = New System.Drawing.Size(500, 20)
        Me.txtDatabaseName.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 150)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(439, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "The following will be used to connect to the SQL Server, and create / update the " & _
            "database."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(362, 31)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Configure Database Settings"
        '
        'tabService
        '
        Me.tabService.Controls.Add(Me.Label19)
        Me.tabService.Controls.Add(Me.txtProcessLimit)
        Me.tabService.Controls.Add(Me.Label18)
        Me.tabService.Controls.Add(Me.txtProcessBundle)
        Me.tabService.Controls.Add(Me.Label16)
        Me.tabService.Controls.Add(Me.txtRFOnlineAPI)
        Me.tabService.Controls.Add(Me.Label15)
        Me.tabService.Controls.Add(Me.txtCPUThrottle)
        Me.tabService.Controls.Add(Me.Label14)
        Me.tabService.Controls.Add(Me.txtRFDebugLocation)
        Me.tabService.Controls.Add(Me.Label13)
        Me.tabService.Controls.Add(Me.txtRFDebugMode)
        Me.tabService.Controls.Add(Me.Label12)
        Me.tabService.Controls.Add(Me.txtTimerInterval)
        Me.tabService.Controls.Add(Me.Label5)
        Me.tabService.Controls.Add(Me.Label6)
        Me.tabService.Location = New System.Drawing.Point(4, 22)
        Me.tabService.Name = "tabService"
        Me.tabService.Size = New System.Drawing.Size(665, 474)
        Me.tabService.TabIndex = 5
        Me.tabService.Text = "Service"
        Me.tabService.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(156, 333)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Process Limit:"
        '
        'txtProcessLimit
        '
        Me.txtProcessLimit.Location = New System.Drawing.Point(159, 349)
        Me.txtProcessLimit.Name = "txtProcessLimit"
        Me.txtProcessLimit.Size = New System.Drawing.Size(52, 20)
        Me.txtProcessLimit.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 333)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Process Bundle:"
        '
        'txtProcessBundle
        '
        Me.txtProcessBundle.Location = New System.Drawing.Point(16, 349)
        Me.txtProcessBundle.Name = "txtProcessBundle"
        Me.txtProcessBundle.Size = New System.Drawing.Size(52, 20)
        Me.txtProcessBundle.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 284)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "RFOnline API:"
        '
        'txtRFOnlineAPI
        '
        Me.txtRFOnlineAPI.Location = New System.Drawing.Point(16, 300)
        Me.txtRFOnlineAPI.Name = "txtRFOnlineAPI"
        Me.txtRFOnlineAPI.Size = New System.Drawing.Size(379, 20)
        Me.txtRFOnlineAPI.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(156, 179)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "CPU Throttle:"
        '
        'txtCPUThrottle
        '
        Me.txtCPUThrottle.Location = New System.Drawing.Point(159, 199)
        Me.txtCPUThrottle.Name = "txtCPUThrottle"
        Me.txtCPUThrottle.Size = New System.Drawing.Size(52, 20)
        Me.txtCPUThrottle.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(156, 229)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Debug Location:"
        '
        'txtRFDebugLocation
        '
        Me.txtRFDebugLocation.Location = New System.Drawing.Point(159, 249)
        Me.txtRFDebugLocation.Name = "txtRFDebugLocation"
        Me.txtRFDebugLocation.Size = New System.Drawing.Size(379, 20)
        Me.txtRFDebugLocation.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 229)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Debug Mode:"
        '
        'txtRFDebugMode
        '
        Me.txtRFDebugMode.Location = New System.Drawing.Point(16, 249)
        Me.txtRFDebugMode.Name = "txtRFDebugMode"
        Me.txtRFDebugMode.Size = New System.Drawing.Size(34, 20)
        Me.txtRFDebugMode.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 179)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Timer Interval:"
        '
        'txtTimerInterval
        '
        Me.txtTimerInterval.Location = New System.Drawing.Point(16, 199)
        Me.txtTimerInterval.Name = "txtTimerInterval"
        Me.txtTimerInterval.Size = New System.Drawing.Size(90, 20)
        Me.txtTimerInterval.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(333, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "The following Settings will be set for your RoboForm Console Service:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(336, 31)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Configure Service Settings"
        '
        'tabWebsite
        '
        Me.tabWebsite.Controls.Add(Me.Label27)
        Me.tabWebsite.Controls.Add(Me.Label28)
        Me.tabWebsite.Controls.Add(Me.txtSMTPPassword)
        Me.tabWebsite.Controls.Add(Me.Label29)
        Me.tabWebsite.Controls.Add(Me.txtSMTPUserName)
        Me.tabWebsite.Controls.Add(Me.Label30)
        Me.tabWebsite.Controls.Add(Me.txtSMTPHost)
        Me.tabWebsite.Controls.Add(Me.Label26)
        Me.tabWebsite.Controls.Add(Me.txtSMTPFrom)
        Me.tabWebsite.Controls.Add(Me.Label32)
        Me.tabWebsite.Controls.Add(Me.ddlAppPool)
        Me.tabWebsite.Controls.Add(Me.pnlWebSiteGS)
        Me.tabWebsite.Controls.Add(Me.Label31)
        Me.tabWebsite.Controls.Add(Me.ddlWebsite)
        Me.tabWebsite.Controls.Add(Me.Label20)
        Me.tabWebsite.Controls.Add(Me.txtWebDebugLocation)
        Me.tabWebsite.Controls.Add(Me.Label21)
        Me.tabWebsite.Controls.Add(Me.txtWebDebugMode)
        Me.tabWebsite.Controls.Add(Me.Label7)
        Me.tabWebsite.Controls.Add(Me.Label8)
        Me.tabWebsite.Location = New System.Drawing.Point(4, 22)
        Me.tabWebsite.Name = "tabWebsite"
        Me.tabWebsite.Size = New System.Drawing.Size(665, 474)
        Me.tabWebsite.TabIndex = 7
        Me.tabWebsite.Text = "Website"
        Me.tabWebsite.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(220, 344)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(440, 13)
        Me.Label27.TabIndex = 58
        Me.Label27.Text = "*For more advanced SMTP options, please edit the web.config file after installtion" & _
            " is complete"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(286, 421)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 13)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "Password:"
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.Location = New System.Drawing.Point(289, 441)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMTPPassword.Size = New System.Drawing.Size(227, 20)
        Me.txtSMTPPassword.TabIndex = 56
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 421)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 13)
        Me.Label29.TabIndex = 55
        Me.Label29.Text = "User Name:"
        '
        'txtSMTPUserName
        '
        Me.txtSMTPUserName.Location = New System.Drawing.Point(14, 441)
        Me.txtSMTPUserName.Name = "txtSMTPUserName"
        Me.txtSMTPUserName.Size = New System.Drawing.Size(229, 20)
        Me.txtSMTPUserName.TabIndex = 54
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 380)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 13)
        Me.Label30.TabIndex = 53
        Me.Label30.Text = "SMTP Host:"
        '
        'txtSMTPHost
        '
        Me.txtSMTPHost.Location = New System.Drawing.Point(14, 400)
        Me.txtSMTPHost.Name = "txtSMTPHost"
        Me.txtSMTPHost.Size = New System.Drawing.Size(379, 20)
        Me.txtSMTPHost.TabIndex = 52
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(5, 340)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 13)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "SMTP From:"
        '
        'txtSMTPFrom
        '
        Me.txtSMTPFrom.Location = New System.Drawing.Point(10, 360)
        Me.txtSMTPFrom.Name = "txtSMTPFrom"
        Me.txtSMTPFrom.Size = New System.Drawing.Size(379, 20)
        Me.txtSMTPFrom.TabIndex = 50
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(390, 85)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 13)
        Me.Label32.TabIndex = 49
        Me.Label32.Text = "Existing AppPool:"
        '
        'ddlAppPool
        '
        Me.ddlAppPool.FormattingEnabled = True
        Me.ddlAppPool.Location = New System.Drawing.Point(393, 101)
        Me.ddlAppPool.Name = "ddlAppPool"
        Me.ddlAppPool.Size = New System.Drawing.Size(250, 21)
        Me.ddlAppPool.TabIndex = 48
        '
        'pnlWebSiteGS
        '
        Me.pnlWebSiteGS.Controls.Add(Me.txtADServer)
        Me.pnlWebSiteGS.Controls.Add(Me.Label23)
        Me.pnlWebSiteGS.Controls.Add(Me.txtADUserName)
        Me.pnlWebSiteGS.Controls.Add(Me.lblADUserName)
        Me.pnlWebSiteGS.Controls.Add(Me.txtADPassword)
        Me.pnlWebSiteGS.Controls.Add(Me.Label24)
        Me.pnlWebSiteGS.Controls.Add(Me.Label25)
        Me.pnlWebSiteGS.Location = New System.Drawing.Point(3, 235)
        Me.pnlWebSiteGS.Name = "pnlWebSiteGS"
        Me.pnlWebSiteGS.Size = New System.Drawing.Size(659, 102)
        Me.pnlWebSiteGS.TabIndex = 47
        '
        'txtADServer
        '
        Me.txtADServer.Location = New System.Drawing.Point(11, 32)
        Me.txtADServer.Name = "txtADServer"
        Me.txtADServer.Size = New System.Drawing.Size(379, 20)
        Me.txtADServer.TabIndex = 29
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 13)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "Active Directory Server:"
        '
        'txtADUserName
        '
        Me.txtADUserName.Location = New System.Drawing.Point(11, 73)
        Me.txtADUserName.Name = "txtADUserName"
        Me.txtADUserName.Size = New System.Drawing.Size(229, 20)
        Me.txtADUserName.TabIndex = 31
        '
        'lblADUserName
        '
        Me.lblADUserName.AutoSize = True
        Me.lblADUserName.Location = New System.Drawing.Point(6, 53)
        Me.lblADUserName.Name = "lblADUserName"
        Me.lblADUserName.Size = New System.Drawing.Size(63, 13)
        Me.lblADUserName.TabIndex = 32
        Me.lblADUserName.Text = "User Name:"
        '
        'txtADPassword
        '
        Me.txtADPassword.Location = New System.Drawing.Point(286, 73)
        Me.txtADPassword.Name = "txtADPassword"
        Me.txtADPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtADPassword.Size = New System.Drawing.Size(227, 20)
        Me.txtADPassword.TabIndex = 33
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(283, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Password:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(176, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(481, 13)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "*For more advanced AD connection options, please edit the web.config file after i" & _
            "nstalltion is complete"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(9, 85)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 13)
        Me.Label31.TabIndex = 46
        Me.Label31.Text = "Existing Website:"
        '
        'ddlWebsite
        '
        Me.ddlWebsite.FormattingEnabled = True
        Me.ddlWebsite.Location = New System.Drawing.Point(12, 101)
        Me.ddlWebsite.Name = "ddlWebsite"
        Me.ddlWebsite.Size = New System.Drawing.Size(250, 21)
        Me.ddlWebsite.TabIndex = 45
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(150, 125)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(86, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Debug Location:"
        '
        'txtWebDebugLocation
        '
        Me.txtWebDebugLocation.Location = New System.Drawing.Point(155, 145)
        Me.txtWebDebugLocation.Name = "txtWebDebugLocation"
        Me.txtWebDebugLocation.Size = New System.Drawing.Size(379, 20)
        Me.txtWebDebugLocation.TabIndex = 27
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 125)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "Debug Mode:"
        '
        'txtWebDebugMode
        '
        Me.txtWebDebugMode.Location = New System.Drawing.Point(12, 145)
        Me.txtWebDebugMode.Name = "txtWebDebugMode"
        Me.txtWebDebugMode.Size = New System.Drawing.Size(34, 20)
        Me.txtWebDebugMode.TabIndex = 25
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(470, 26)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "The following Settings can be configured through either Group Policy using the pr" & _
            "ovided ADM file, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or through this Installation and pushed to the User's registry."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(343, 31)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Configure Website Settings"
        '
        'tabConfirm
        '
        Me.tabConfirm.Controls.Add(Me.txtConfirm)
        Me.tabConfirm.Controls.Add(Me.lblConfirmBody)
        Me.tabConfirm.Controls.Add(Me.lblConfirmHeader)
        Me.tabConfirm.Location = New System.Drawing.Point(4, 22)
        Me.tabConfirm.Name = "tabConfirm"
        Me.tabConfirm.Padding = New System.Windows.Forms.Padding(3)
        Me.tabConfirm.Size = New System.Drawing.Size(665, 474)
        Me.tabConfirm.TabIndex = 2
        Me.tabConfirm.Text = "Confirm"
        Me.tabConfirm.UseVisualStyleBackColor = True
        '
        'txtConfirm
        '
        Me.txtConfirm.Location = New System.Drawing.Point(16, 192)
        Me.txtConfirm.Multiline = True
        Me.txtConfirm.Name = "txtConfirm"
        Me.txtConfirm.ReadOnly = True
        Me.txtConfirm.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtConfirm.Size = New System.Drawing.Size(632, 266)
        Me.txtConfirm.TabIndex = 4
        '
        'lblConfirmBody
        '
        Me.lblConfirmBody.AutoSize = True
        Me.lblConfirmBody.Location = New System.Drawing.Point(13, 150)
        Me.lblConfirmBody.Name = "lblConfirmBody"
        Me.lblConfirmBody.Size = New System.Drawing.Size(380, 39)
        Me.lblConfirmBody.TabIndex = 3
        Me.lblConfirmBody.Text = "The installer is ready to install Valrabex Management Console Server on your compute" & _
            "r." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click ""Finish"" to start the installtion."
        '
        'lblConfirmHeader
        '
        Me.lblConfirmHeader.AutoSize = True
        Me.lblConfirmHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmHeader.Location = New System.Drawing.Point(6, 3)
        Me.lblConfirmHeader.Name = "lblConfirmHeader"
        Me.lblConfirmHeader.Size = New System.Drawing.Size(247, 31)
        Me.lblConfirmHeader.TabIndex = 2
        Me.lblConfirmHeader.Text = "Confirm Installation"
        '
        'tabComplete
        '
        Me.tabComplete.Controls.Add(Me.txtInstallLog)
        Me.tabComplete.Controls.Add(Me.Label2)
        Me.tabComplete.Controls.Add(Me.lblCompleteBody)
        Me.tabComplete.Controls.Add(Me.lblCompleteHeader)
        Me.tabComplete.Location = New System.Drawing.Point(4, 22)
        Me.tabComplete.Name = "tabComplete"
        Me.tabComplete.Padding = New System.Windows.Forms.Padding(3)
        Me.tabComplete.Size = New System.Drawing.Size(665, 474)
        Me.tabComplete.TabIndex = 4
        Me.tabComplete.Text = "Complete"
        Me.tabComplete.UseVisualStyleBackColor = True
        '
        'txtInstallLog
        '
        Me.txtInstallLog.Location = New System.Drawing.Point(16, 192)
        Me.txtInstallLog.Multiline = True
        Me.txtInstallLog.Name = "txtInstallLog"
        Me.txtInstallLog.ReadOnly = True
        Me.txtInstallLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInstallLog.Size = New System.Drawing.Size(632, 263)
        Me.txtInstallLog.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 458)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(414, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Please use Windows Update to check for any critical updates to the .NET Framework" & _
            "."
        '
        'lblCompleteBody
        '
        Me.lblCompleteBody.AutoSize = True
        Me.lblCompleteBody.Location = New System.Drawing.Point(13, 150)
        Me.lblCompleteBody.Name = "lblCompleteBody"
        Me.lblCompleteBody.Size = New System.Drawing.Size(298, 39)
        Me.lblCompleteBody.TabIndex = 8
        Me.lblCompleteBody.Text = "Valrabex Management Console Server has been succesfully installed." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click ""Close""" & _
            " to exit."
        '
        'lblCompleteHeader
        '
        Me.lblCompleteHeader.AutoSize = True
        Me.lblCompleteHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompleteHeader.Location = New System.Drawing.Point(6, 3)
        Me.lblCompleteHeader.Name = "lblCompleteHeader"
        Me.lblCompleteHeader.Size = New System.Drawing.Size(268, 31)
        Me.lblCompleteHeader.TabIndex = 7
        Me.lblCompleteHeader.Text = "Installation Complete"
        '
        'prgInstall
        '
        Me.prgInstall.Location = New System.Drawing.Point(8, 584)
        Me.prgInstall.Name = "prgInstall"
        Me.prgInstall.Size = New System.Drawing.Size(673, 23)
        Me.prgInstall.TabIndex = 6
        '
        'txtLiceFileLoc
        '
        Me.txtLiceFileLoc.Location = New System.Drawing.Point(12, 551)
        Me.txtLiceFileLoc.Name = "txtLiceFileLoc"
        Me.txtLiceFileLoc.Size = New System.Drawing.Size(14, 20)
        Me.txtLiceFileLoc.TabIndex = 28
        Me.txtLiceFileLoc.Visible = False
        '
        'Wizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 619)
        Me.Controls.Add(Me.txtLiceFileLoc)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.tabWizard)
        Me.Controls.Add(Me.prgInstall)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wizard"
        Me.Text = "Valrabex Management Console Server Installer"
        Me.tabWizard.ResumeLayout(False)
        Me.tabWelcome.ResumeLayout(False)
        Me.tabWelcome.PerformLayout()
        Me.tabEnvironment.ResumeLayout(False)
        Me.tabEnvironment.PerformLayout()
        CType(Me.dgvEnvironment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTypeFolder.ResumeLayout(False)
        Me.tabTypeFolder.PerformLayout()
        Me.grpConsoleType.ResumeLayout(False)
        Me.grpConsoleType.PerformLayout()
        Me.tabGSPolicies.ResumeLayout(False)
        Me.tabGSPolicies.PerformLayout()
        Me.grpInstallType.ResumeLayout(False)
        Me.grpInstallType.PerformLayout()
        Me.grpPolicies.ResumeLayout(False)
        Me.grpPolicies.PerformLayout()
        Me.tabDatabase.ResumeLayout(False)
        Me.tabDatabase.PerformLayout()
        Me.tabService.ResumeLayout(False)
        Me.tabService.PerformLayout()
        Me.tabWebsite.ResumeLayout(False)
        Me.tabWebsite.PerformLayout()
        Me.pnlWebSiteGS.ResumeLayout(False)
        Me.pnlWebSiteGS.PerformLayout()
        Me.tabConfirm.ResumeLayout(False)
        Me.tabConfirm.PerformLayout()
        Me.tabComplete.ResumeLayout(False)
        Me.tabComplete.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
