Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.chkDWMStartup = New System.Windows.Forms.CheckBox()
        Me.chkElongatedButtons = New System.Windows.Forms.CheckBox()
        Me.chkDPIScaling = New System.Windows.Forms.CheckBox()
        Me.trkMagnification = New System.Windows.Forms.TrackBar()
        Me.lblMagnification = New System.Windows.Forms.Label()
        Me.groupScaling = New System.Windows.Forms.GroupBox()
        Me.cmdScalingRun = New System.Windows.Forms.Button()
        Me.lblScalingRun = New System.Windows.Forms.Label()
        Me.txtScalingRun = New System.Windows.Forms.TextBox()
        Me.cmdResetMagnification = New System.Windows.Forms.Button()
        Me.lblMagnificationValue = New System.Windows.Forms.Label()
        Me.cmdStartDWM = New System.Windows.Forms.Button()
        Me.iml = New System.Windows.Forms.ImageList(Me.components)
        Me.chkDWMMachineCheck = New System.Windows.Forms.CheckBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabWelcome = New System.Windows.Forms.TabPage()
        Me.lblUAPWarning1 = New System.Windows.Forms.Label()
        Me.lblUAPWarning2 = New System.Windows.Forms.Label()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.lblWelcomeTM = New System.Windows.Forms.Label()
        Me.picWelcomeIcon = New System.Windows.Forms.PictureBox()
        Me.lblWelcomeTitle = New System.Windows.Forms.Label()
        Me.tabDWM = New System.Windows.Forms.TabPage()
        Me.lnkColorDialog = New System.Windows.Forms.LinkLabel()
        Me.lblDWMLinks = New System.Windows.Forms.Label()
        Me.lnkColorization = New System.Windows.Forms.LinkLabel()
        Me.nudLimitCoolSwitchCount = New System.Windows.Forms.NumericUpDown()
        Me.lblDWMWarning2 = New System.Windows.Forms.Label()
        Me.chkNonSeparableBlur = New System.Windows.Forms.CheckBox()
        Me.chkLimitCoolSwitch = New System.Windows.Forms.CheckBox()
        Me.lblWindowBlurLevel = New System.Windows.Forms.Label()
        Me.trkWindowBlurLevel = New System.Windows.Forms.TrackBar()
        Me.chkSlowAnimOnShift = New System.Windows.Forms.CheckBox()
        Me.chkSoftwareD3D = New System.Windows.Forms.CheckBox()
        Me.chkMinMaxAnimations = New System.Windows.Forms.CheckBox()
        Me.chkWindowBlur = New System.Windows.Forms.CheckBox()
        Me.lblDWMWarning1 = New System.Windows.Forms.Label()
        Me.tabUAP = New System.Windows.Forms.TabPage()
        Me.lnkSecurityPolicy = New System.Windows.Forms.LinkLabel()
        Me.lnkUserAccounts = New System.Windows.Forms.LinkLabel()
        Me.lblUAPDetailedChanges = New System.Windows.Forms.Label()
        Me.cmdUserToAdmin = New System.Windows.Forms.Button()
        Me.cmdAdminToUser = New System.Windows.Forms.Button()
        Me.groupUsers = New System.Windows.Forms.GroupBox()
        Me.lstUsers = New System.Windows.Forms.ListBox()
        Me.groupAdministrators = New System.Windows.Forms.GroupBox()
        Me.lstAdministrators = New System.Windows.Forms.ListBox()
        Me.chkUAPInstallations = New System.Windows.Forms.CheckBox()
        Me.groupUAPUser = New System.Windows.Forms.GroupBox()
        Me.radioUAPUserPromptNone = New System.Windows.Forms.RadioButton()
        Me.radioUAPUserPromptCredentials = New System.Windows.Forms.RadioButton()
        Me.groupUAPAdmin = New System.Windows.Forms.GroupBox()
        Me.radioUAPAdminPromptNone = New System.Windows.Forms.RadioButton()
        Me.radioUAPAdminPromptCredentials = New System.Windows.Forms.RadioButton()
        Me.radioUAPAdminPromptConfirm = New System.Windows.Forms.RadioButton()
        Me.chkEnableUAPVirtualization = New System.Windows.Forms.CheckBox()
        Me.chkEnableUAP = New System.Windows.Forms.CheckBox()
        Me.tabIESearch = New System.Windows.Forms.TabPage()
        Me.groupIESearchEngines = New System.Windows.Forms.GroupBox()
        Me.cmdIEDeleteSearchEngine = New System.Windows.Forms.Button()
        Me.cmdIENewSearchEngine = New System.Windows.Forms.Button()
        Me.clbIESearchEngines = New System.Windows.Forms.CheckedListBox()
        Me.tabEnvironment = New System.Windows.Forms.TabPage()
        Me.groupEnvironmentSystem = New System.Windows.Forms.GroupBox()
        Me.txtEnvironmentSystemValueEdit = New System.Windows.Forms.TextBox()
        Me.groupEnvironmentUser = New System.Windows.Forms.GroupBox()
        Me.txtEnvironmentUserValueEdit = New System.Windows.Forms.TextBox()
        Me.tabAbout = New System.Windows.Forms.TabPage()
        Me.lblVersionWarning2 = New System.Windows.Forms.Label()
        Me.lblVersionWarning1 = New System.Windows.Forms.Label()
        Me.linkAboutCopyright = New System.Windows.Forms.LinkLabel()
        Me.lblAboutTrademark2 = New System.Windows.Forms.Label()
        Me.lblAboutTrademark = New System.Windows.Forms.Label()
        Me.lblAboutTM = New System.Windows.Forms.Label()
        Me.linkTweakVista = New System.Windows.Forms.LinkLabel()
        Me.lblAboutVersion = New System.Windows.Forms.Label()
        Me.lblAboutVision = New System.Windows.Forms.Label()
        Me.lblAboutTitle = New System.Windows.Forms.Label()
        Me.ttip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblWelcomeBlurb = New System.Windows.Forms.Label()
        Me.lblIESearchBlurb = New System.Windows.Forms.Label()
        Me.listEnvironmentUser = New TweakVista.frmMain.ScrollCatcherListView()
        Me.colName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValue = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.listEnvironmentSystem = New TweakVista.frmMain.ScrollCatcherListView()
        Me.colNameSystem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colValueSystem = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        CType(Me.trkMagnification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupScaling.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabWelcome.SuspendLayout()
        CType(Me.picWelcomeIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDWM.SuspendLayout()
        CType(Me.nudLimitCoolSwitchCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trkWindowBlurLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUAP.SuspendLayout()
        Me.groupUsers.SuspendLayout()
        Me.groupAdministrators.SuspendLayout()
        Me.groupUAPUser.SuspendLayout()
        Me.groupUAPAdmin.SuspendLayout()
        Me.tabIESearch.SuspendLayout()
        Me.groupIESearchEngines.SuspendLayout()
        Me.tabEnvironment.SuspendLayout()
        Me.groupEnvironmentSystem.SuspendLayout()
        Me.groupEnvironmentUser.SuspendLayout()
        Me.tabAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkDWMStartup
        '
        Me.chkDWMStartup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDWMStartup.Location = New System.Drawing.Point(12, 42)
        Me.chkDWMStartup.Name = "chkDWMStartup"
        Me.chkDWMStartup.Size = New System.Drawing.Size(324, 26)
        Me.chkDWMStartup.TabIndex = 0
        Me.chkDWMStartup.Text = "Enable Desktop Window Manager on system startup"
        Me.ttip.SetToolTip(Me.chkDWMStartup, "Starts the system service that provides DWM features when starting Windows")
        Me.chkDWMStartup.UseCompatibleTextRendering = True
        '
        'chkElongatedButtons
        '
        Me.chkElongatedButtons.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElongatedButtons.Location = New System.Drawing.Point(12, 105)
        Me.chkElongatedButtons.Name = "chkElongatedButtons"
        Me.chkElongatedButtons.Size = New System.Drawing.Size(284, 18)
        Me.chkElongatedButtons.TabIndex = 3
        Me.chkElongatedButtons.Text = "Enable elongated titlebar buttons"
        Me.ttip.SetToolTip(Me.chkElongatedButtons, "Two styles of window buttons are available - this options switches between the elo" & _
                "ngated and normal styles")
        Me.chkElongatedButtons.UseCompatibleTextRendering = True
        '
        'chkDPIScaling
        '
        Me.chkDPIScaling.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDPIScaling.Location = New System.Drawing.Point(12, 241)
        Me.chkDPIScaling.Name = "chkDPIScaling"
        Me.chkDPIScaling.Size = New System.Drawing.Size(172, 27)
        Me.chkDPIScaling.TabIndex = 9
        Me.chkDPIScaling.Text = "Enable DPI auto-scaling"
        Me.ttip.SetToolTip(Me.chkDPIScaling, "It is possible to scale windows - select this option to scale the window border e" & _
                "lements and text along with the windows.")
        Me.chkDPIScaling.UseCompatibleTextRendering = True
        '
        'trkMagnification
        '
        Me.trkMagnification.BackColor = System.Drawing.SystemColors.Window
        Me.trkMagnification.Enabled = False
        Me.trkMagnification.Location = New System.Drawing.Point(48, 20)
        Me.trkMagnification.Maximum = 500
        Me.trkMagnification.Minimum = 10
        Me.trkMagnification.Name = "trkMagnification"
        Me.trkMagnification.Size = New System.Drawing.Size(276, 45)
        Me.trkMagnification.SmallChange = 2
        Me.trkMagnification.TabIndex = 5
        Me.trkMagnification.TabStop = False
        Me.trkMagnification.TickFrequency = 10
        Me.trkMagnification.Value = 100
        '
        'lblMagnification
        '
        Me.lblMagnification.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMagnification.Location = New System.Drawing.Point(4, 24)
        Me.lblMagnification.Name = "lblMagnification"
        Me.lblMagnification.Size = New System.Drawing.Size(44, 16)
        Me.lblMagnification.TabIndex = 6
        Me.lblMagnification.Text = "Scale:"
        Me.lblMagnification.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMagnification.UseCompatibleTextRendering = True
        '
        'groupScaling
        '
        Me.groupScaling.Controls.Add(Me.cmdScalingRun)
        Me.groupScaling.Controls.Add(Me.lblScalingRun)
        Me.groupScaling.Controls.Add(Me.txtScalingRun)
        Me.groupScaling.Controls.Add(Me.cmdResetMagnification)
        Me.groupScaling.Controls.Add(Me.lblMagnificationValue)
        Me.groupScaling.Controls.Add(Me.lblMagnification)
        Me.groupScaling.Controls.Add(Me.trkMagnification)
        Me.groupScaling.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupScaling.Location = New System.Drawing.Point(4, 344)
        Me.groupScaling.Name = "groupScaling"
        Me.groupScaling.Size = New System.Drawing.Size(432, 87)
        Me.groupScaling.TabIndex = 7
        Me.groupScaling.TabStop = False
        Me.groupScaling.Text = "Window Scaling (for newly-launched apps - no restart required)"
        Me.groupScaling.UseCompatibleTextRendering = True
        '
        'cmdScalingRun
        '
        Me.cmdScalingRun.Enabled = False
        Me.cmdScalingRun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdScalingRun.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdScalingRun.Location = New System.Drawing.Point(336, 60)
        Me.cmdScalingRun.Name = "cmdScalingRun"
        Me.cmdScalingRun.Size = New System.Drawing.Size(88, 24)
        Me.cmdScalingRun.TabIndex = 15
        Me.cmdScalingRun.TabStop = False
        Me.cmdScalingRun.Text = "Run program"
        Me.cmdScalingRun.UseCompatibleTextRendering = True
        '
        'lblScalingRun
        '
        Me.lblScalingRun.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScalingRun.Location = New System.Drawing.Point(16, 64)
        Me.lblScalingRun.Name = "lblScalingRun"
        Me.lblScalingRun.Size = New System.Drawing.Size(32, 16)
        Me.lblScalingRun.TabIndex = 14
        Me.lblScalingRun.Text = "Run:"
        Me.lblScalingRun.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScalingRun.UseCompatibleTextRendering = True
        '
        'txtScalingRun
        '
        Me.txtScalingRun.Enabled = False
        Me.txtScalingRun.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScalingRun.Location = New System.Drawing.Point(48, 60)
        Me.txtScalingRun.Name = "txtScalingRun"
        Me.txtScalingRun.Size = New System.Drawing.Size(280, 21)
        Me.txtScalingRun.TabIndex = 13
        Me.txtScalingRun.TabStop = False
        '
        'cmdResetMagnification
        '
        Me.cmdResetMagnification.Enabled = False
        Me.cmdResetMagnification.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdResetMagnification.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetMagnification.Location = New System.Drawing.Point(380, 20)
        Me.cmdResetMagnification.Name = "cmdResetMagnification"
        Me.cmdResetMagnification.Size = New System.Drawing.Size(44, 20)
        Me.cmdResetMagnification.TabIndex = 11
        Me.cmdResetMagnification.TabStop = False
        Me.cmdResetMagnification.Text = "Reset"
        Me.cmdResetMagnification.UseCompatibleTextRendering = True
        '
        'lblMagnificationValue
        '
        Me.lblMagnificationValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMagnificationValue.Location = New System.Drawing.Point(332, 24)
        Me.lblMagnificationValue.Name = "lblMagnificationValue"
        Me.lblMagnificationValue.Size = New System.Drawing.Size(40, 16)
        Me.lblMagnificationValue.TabIndex = 7
        Me.lblMagnificationValue.Text = "100%"
        Me.lblMagnificationValue.UseCompatibleTextRendering = True
        '
        'cmdStartDWM
        '
        Me.cmdStartDWM.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartDWM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdStartDWM.ImageIndex = 0
        Me.cmdStartDWM.ImageList = Me.iml
        Me.cmdStartDWM.Location = New System.Drawing.Point(331, 8)
        Me.cmdStartDWM.Name = "cmdStartDWM"
        Me.cmdStartDWM.Size = New System.Drawing.Size(104, 24)
        Me.cmdStartDWM.TabIndex = 14
        Me.cmdStartDWM.Text = "Restart DWM"
        Me.cmdStartDWM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdStartDWM.UseCompatibleTextRendering = True
        '
        'iml
        '
        Me.iml.ImageStream = CType(resources.GetObject("iml.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml.TransparentColor = System.Drawing.Color.Transparent
        Me.iml.Images.SetKeyName(0, "Shield.png")
        Me.iml.Images.SetKeyName(1, "IE7.png")
        Me.iml.Images.SetKeyName(2, "DWM.png")
        Me.iml.Images.SetKeyName(3, "Environment.png")
        '
        'chkDWMMachineCheck
        '
        Me.chkDWMMachineCheck.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDWMMachineCheck.Location = New System.Drawing.Point(12, 72)
        Me.chkDWMMachineCheck.Name = "chkDWMMachineCheck"
        Me.chkDWMMachineCheck.Size = New System.Drawing.Size(280, 27)
        Me.chkDWMMachineCheck.TabIndex = 1
        Me.chkDWMMachineCheck.Text = "Enable DWM effects on unsupported cards"
        Me.ttip.SetToolTip(Me.chkDWMMachineCheck, "Some graphics cards and chipsets are not automatically DWM-enabled - select this o" & _
                "ption to attempt to force use of the DWM, regardless of compatability")
        Me.chkDWMMachineCheck.UseCompatibleTextRendering = True
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.tabWelcome)
        Me.tabs.Controls.Add(Me.tabDWM)
        Me.tabs.Controls.Add(Me.tabUAP)
        Me.tabs.Controls.Add(Me.tabIESearch)
        Me.tabs.Controls.Add(Me.tabEnvironment)
        Me.tabs.Controls.Add(Me.tabAbout)
        Me.tabs.ImageList = Me.iml
        Me.tabs.ItemSize = New System.Drawing.Size(62, 19)
        Me.tabs.Location = New System.Drawing.Point(4, 0)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(456, 361)
        Me.tabs.TabIndex = 14
        '
        'tabWelcome
        '
        Me.tabWelcome.BackColor = System.Drawing.Color.Transparent
        Me.tabWelcome.Controls.Add(Me.lblWelcomeBlurb)
        Me.tabWelcome.Controls.Add(Me.lblUAPWarning1)
        Me.tabWelcome.Controls.Add(Me.lblUAPWarning2)
        Me.tabWelcome.Controls.Add(Me.lblWelcome)
        Me.tabWelcome.Controls.Add(Me.lblWelcomeTM)
        Me.tabWelcome.Controls.Add(Me.picWelcomeIcon)
        Me.tabWelcome.Controls.Add(Me.lblWelcomeTitle)
        Me.tabWelcome.Location = New System.Drawing.Point(4, 23)
        Me.tabWelcome.Name = "tabWelcome"
        Me.tabWelcome.Size = New System.Drawing.Size(448, 334)
        Me.tabWelcome.TabIndex = 0
        Me.tabWelcome.Text = "Welcome"
        Me.tabWelcome.UseVisualStyleBackColor = True
        '
        'lblUAPWarning1
        '
        Me.lblUAPWarning1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAPWarning1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUAPWarning1.ImageKey = "Shield.png"
        Me.lblUAPWarning1.ImageList = Me.iml
        Me.lblUAPWarning1.Location = New System.Drawing.Point(4, 287)
        Me.lblUAPWarning1.Name = "lblUAPWarning1"
        Me.lblUAPWarning1.Size = New System.Drawing.Size(432, 20)
        Me.lblUAPWarning1.TabIndex = 7
        Me.lblUAPWarning1.Text = "You appear to be running as a standard user - some options are unavailable"
        Me.lblUAPWarning1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblUAPWarning1.Visible = False
        '
        'lblUAPWarning2
        '
        Me.lblUAPWarning2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAPWarning2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUAPWarning2.ImageKey = "(none)"
        Me.lblUAPWarning2.Location = New System.Drawing.Point(7, 311)
        Me.lblUAPWarning2.Name = "lblUAPWarning2"
        Me.lblUAPWarning2.Size = New System.Drawing.Size(440, 19)
        Me.lblUAPWarning2.TabIndex = 6
        Me.lblUAPWarning2.Text = "Right-click the TweakVista program icon and select ""Run elevated"" to access them"
        Me.lblUAPWarning2.Visible = False
        '
        'lblWelcome
        '
        Me.lblWelcome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(4, 8)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(88, 20)
        Me.lblWelcome.TabIndex = 0
        Me.lblWelcome.Text = "Welcome to "
        Me.lblWelcome.UseCompatibleTextRendering = True
        '
        'lblWelcomeTM
        '
        Me.lblWelcomeTM.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcomeTM.Location = New System.Drawing.Point(241, 31)
        Me.lblWelcomeTM.Name = "lblWelcomeTM"
        Me.lblWelcomeTM.Size = New System.Drawing.Size(20, 12)
        Me.lblWelcomeTM.TabIndex = 5
        Me.lblWelcomeTM.Text = "TM"
        Me.lblWelcomeTM.UseCompatibleTextRendering = True
        '
        'picWelcomeIcon
        '
        Me.picWelcomeIcon.Image = CType(resources.GetObject("picWelcomeIcon.Image"), System.Drawing.Image)
        Me.picWelcomeIcon.Location = New System.Drawing.Point(376, 4)
        Me.picWelcomeIcon.Name = "picWelcomeIcon"
        Me.picWelcomeIcon.Size = New System.Drawing.Size(72, 72)
        Me.picWelcomeIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWelcomeIcon.TabIndex = 4
        Me.picWelcomeIcon.TabStop = False
        '
        'lblWelcomeTitle
        '
        Me.lblWelcomeTitle.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcomeTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWelcomeTitle.Location = New System.Drawing.Point(40, 20)
        Me.lblWelcomeTitle.Name = "lblWelcomeTitle"
        Me.lblWelcomeTitle.Size = New System.Drawing.Size(240, 45)
        Me.lblWelcomeTitle.TabIndex = 1
        Me.lblWelcomeTitle.Text = "TweakVista"
        Me.lblWelcomeTitle.UseCompatibleTextRendering = True
        '
        'tabDWM
        '
        Me.tabDWM.Controls.Add(Me.lnkColorDialog)
        Me.tabDWM.Controls.Add(Me.lblDWMLinks)
        Me.tabDWM.Controls.Add(Me.lnkColorization)
        Me.tabDWM.Controls.Add(Me.nudLimitCoolSwitchCount)
        Me.tabDWM.Controls.Add(Me.lblDWMWarning2)
        Me.tabDWM.Controls.Add(Me.chkNonSeparableBlur)
        Me.tabDWM.Controls.Add(Me.chkLimitCoolSwitch)
        Me.tabDWM.Controls.Add(Me.lblWindowBlurLevel)
        Me.tabDWM.Controls.Add(Me.groupScaling)
        Me.tabDWM.Controls.Add(Me.trkWindowBlurLevel)
        Me.tabDWM.Controls.Add(Me.chkSlowAnimOnShift)
        Me.tabDWM.Controls.Add(Me.chkSoftwareD3D)
        Me.tabDWM.Controls.Add(Me.chkMinMaxAnimations)
        Me.tabDWM.Controls.Add(Me.chkWindowBlur)
        Me.tabDWM.Controls.Add(Me.lblDWMWarning1)
        Me.tabDWM.Controls.Add(Me.cmdStartDWM)
        Me.tabDWM.Controls.Add(Me.chkDWMStartup)
        Me.tabDWM.Controls.Add(Me.chkElongatedButtons)
        Me.tabDWM.Controls.Add(Me.chkDPIScaling)
        Me.tabDWM.Controls.Add(Me.chkDWMMachineCheck)
        Me.tabDWM.ImageKey = "DWM.png"
        Me.tabDWM.Location = New System.Drawing.Point(4, 23)
        Me.tabDWM.Name = "tabDWM"
        Me.tabDWM.Size = New System.Drawing.Size(448, 334)
        Me.tabDWM.TabIndex = 1
        Me.tabDWM.Text = "DWM"
        Me.tabDWM.UseVisualStyleBackColor = True
        '
        'lnkColorDialog
        '
        Me.lnkColorDialog.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkColorDialog.AutoSize = True
        Me.lnkColorDialog.BackColor = System.Drawing.Color.Transparent
        Me.lnkColorDialog.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkColorDialog.LinkColor = System.Drawing.Color.Navy
        Me.lnkColorDialog.Location = New System.Drawing.Point(96, 301)
        Me.lnkColorDialog.Name = "lnkColorDialog"
        Me.lnkColorDialog.Size = New System.Drawing.Size(187, 17)
        Me.lnkColorDialog.TabIndex = 12
        Me.lnkColorDialog.TabStop = True
        Me.lnkColorDialog.Text = "Choose glass/opaque borders"
        Me.ttip.SetToolTip(Me.lnkColorDialog, "Opens the color dialog, where you can select between glass (default) and solid (e" & _
                "xpress) visual themes")
        '
        'lblDWMLinks
        '
        Me.lblDWMLinks.AutoSize = True
        Me.lblDWMLinks.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDWMLinks.Location = New System.Drawing.Point(9, 303)
        Me.lblDWMLinks.Name = "lblDWMLinks"
        Me.lblDWMLinks.Size = New System.Drawing.Size(81, 15)
        Me.lblDWMLinks.TabIndex = 27
        Me.lblDWMLinks.Text = "More options:"
        '
        'lnkColorization
        '
        Me.lnkColorization.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkColorization.AutoSize = True
        Me.lnkColorization.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkColorization.LinkColor = System.Drawing.Color.Navy
        Me.lnkColorization.Location = New System.Drawing.Point(291, 301)
        Me.lnkColorization.Name = "lnkColorization"
        Me.lnkColorization.Size = New System.Drawing.Size(150, 17)
        Me.lnkColorization.TabIndex = 13
        Me.lnkColorization.TabStop = True
        Me.lnkColorization.Text = "Adjust glass colorization"
        Me.ttip.SetToolTip(Me.lnkColorization, "Adjust colorization of the glass theme")
        '
        'nudLimitCoolSwitchCount
        '
        Me.nudLimitCoolSwitchCount.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudLimitCoolSwitchCount.Location = New System.Drawing.Point(315, 272)
        Me.nudLimitCoolSwitchCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudLimitCoolSwitchCount.Name = "nudLimitCoolSwitchCount"
        Me.nudLimitCoolSwitchCount.Size = New System.Drawing.Size(41, 23)
        Me.nudLimitCoolSwitchCount.TabIndex = 11
        Me.ttip.SetToolTip(Me.nudLimitCoolSwitchCount, "Maximum number of windows to display when switching")
        Me.nudLimitCoolSwitchCount.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblDWMWarning2
        '
        Me.lblDWMWarning2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDWMWarning2.Location = New System.Drawing.Point(8, 21)
        Me.lblDWMWarning2.Name = "lblDWMWarning2"
        Me.lblDWMWarning2.Size = New System.Drawing.Size(310, 16)
        Me.lblDWMWarning2.TabIndex = 24
        Me.lblDWMWarning2.Text = "If you are not able to do this, log off and then log on "
        Me.lblDWMWarning2.UseCompatibleTextRendering = True
        '
        'chkNonSeparableBlur
        '
        Me.chkNonSeparableBlur.AutoSize = True
        Me.chkNonSeparableBlur.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNonSeparableBlur.Location = New System.Drawing.Point(12, 216)
        Me.chkNonSeparableBlur.Name = "chkNonSeparableBlur"
        Me.chkNonSeparableBlur.Size = New System.Drawing.Size(279, 19)
        Me.chkNonSeparableBlur.TabIndex = 8
        Me.chkNonSeparableBlur.Text = "Use non-separable blur filter (constant strength)"
        Me.ttip.SetToolTip(Me.chkNonSeparableBlur, "Switch between the use of a separable  and non-separable (the non-separable filte" & _
                "r has a fixed strength and looks different)")
        Me.chkNonSeparableBlur.UseVisualStyleBackColor = True
        '
        'chkLimitCoolSwitch
        '
        Me.chkLimitCoolSwitch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLimitCoolSwitch.Location = New System.Drawing.Point(12, 274)
        Me.chkLimitCoolSwitch.Name = "chkLimitCoolSwitch"
        Me.chkLimitCoolSwitch.Size = New System.Drawing.Size(306, 19)
        Me.chkLimitCoolSwitch.TabIndex = 10
        Me.chkLimitCoolSwitch.Text = "Limit number of windows visible in Win+Tab switch:"
        Me.ttip.SetToolTip(Me.chkLimitCoolSwitch, "The ""cool switch"" (Winkey+Tab) can be forced to display a maximum number of windows" & _
                " with this option")
        Me.chkLimitCoolSwitch.UseCompatibleTextRendering = True
        Me.chkLimitCoolSwitch.UseVisualStyleBackColor = True
        '
        'lblWindowBlurLevel
        '
        Me.lblWindowBlurLevel.AutoSize = True
        Me.lblWindowBlurLevel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWindowBlurLevel.Location = New System.Drawing.Point(242, 187)
        Me.lblWindowBlurLevel.Name = "lblWindowBlurLevel"
        Me.lblWindowBlurLevel.Size = New System.Drawing.Size(61, 21)
        Me.lblWindowBlurLevel.TabIndex = 20
        Me.lblWindowBlurLevel.Text = "- strength:"
        Me.lblWindowBlurLevel.UseCompatibleTextRendering = True
        '
        'trkWindowBlurLevel
        '
        Me.trkWindowBlurLevel.Location = New System.Drawing.Point(309, 184)
        Me.trkWindowBlurLevel.Maximum = 30
        Me.trkWindowBlurLevel.Name = "trkWindowBlurLevel"
        Me.trkWindowBlurLevel.Size = New System.Drawing.Size(132, 45)
        Me.trkWindowBlurLevel.TabIndex = 7
        Me.trkWindowBlurLevel.TickFrequency = 4
        Me.ttip.SetToolTip(Me.trkWindowBlurLevel, "Strength of blurring effect")
        '
        'chkSlowAnimOnShift
        '
        Me.chkSlowAnimOnShift.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSlowAnimOnShift.Location = New System.Drawing.Point(12, 160)
        Me.chkSlowAnimOnShift.Name = "chkSlowAnimOnShift"
        Me.chkSlowAnimOnShift.Size = New System.Drawing.Size(320, 18)
        Me.chkSlowAnimOnShift.TabIndex = 5
        Me.chkSlowAnimOnShift.Text = "Slow window animations when shift key held down"
        Me.ttip.SetToolTip(Me.chkSlowAnimOnShift, "This debug option reduces the speed of window animations to show the effect more " & _
                "clearly")
        Me.chkSlowAnimOnShift.UseCompatibleTextRendering = True
        '
        'chkSoftwareD3D
        '
        Me.chkSoftwareD3D.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSoftwareD3D.Location = New System.Drawing.Point(315, 77)
        Me.chkSoftwareD3D.Name = "chkSoftwareD3D"
        Me.chkSoftwareD3D.Size = New System.Drawing.Size(133, 16)
        Me.chkSoftwareD3D.TabIndex = 2
        Me.chkSoftwareD3D.Text = "Force software D3D"
        Me.ttip.SetToolTip(Me.chkSoftwareD3D, "Force software rendering of all Direct3D DWM operations (very slow)")
        Me.chkSoftwareD3D.UseCompatibleTextRendering = True
        '
        'chkMinMaxAnimations
        '
        Me.chkMinMaxAnimations.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMinMaxAnimations.Location = New System.Drawing.Point(12, 129)
        Me.chkMinMaxAnimations.Name = "chkMinMaxAnimations"
        Me.chkMinMaxAnimations.Size = New System.Drawing.Size(186, 25)
        Me.chkMinMaxAnimations.TabIndex = 4
        Me.chkMinMaxAnimations.Text = "Enable window animations"
        Me.ttip.SetToolTip(Me.chkMinMaxAnimations, "Enable window animations, such as those occuring on minimize and maximize")
        Me.chkMinMaxAnimations.UseCompatibleTextRendering = True
        '
        'chkWindowBlur
        '
        Me.chkWindowBlur.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWindowBlur.Location = New System.Drawing.Point(12, 184)
        Me.chkWindowBlur.Name = "chkWindowBlur"
        Me.chkWindowBlur.Size = New System.Drawing.Size(256, 26)
        Me.chkWindowBlur.TabIndex = 6
        Me.chkWindowBlur.Text = "Enable blurring behind window borders"
        Me.ttip.SetToolTip(Me.chkWindowBlur, "Enable pixel-shader-based blurring of the translucent window borders")
        Me.chkWindowBlur.UseCompatibleTextRendering = True
        '
        'lblDWMWarning1
        '
        Me.lblDWMWarning1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDWMWarning1.Location = New System.Drawing.Point(8, 5)
        Me.lblDWMWarning1.Name = "lblDWMWarning1"
        Me.lblDWMWarning1.Size = New System.Drawing.Size(298, 16)
        Me.lblDWMWarning1.TabIndex = 14
        Me.lblDWMWarning1.Text = "Please note: most changes require restarting the DWM "
        Me.lblDWMWarning1.UseCompatibleTextRendering = True
        '
        'tabUAP
        '
        Me.tabUAP.Controls.Add(Me.lnkSecurityPolicy)
        Me.tabUAP.Controls.Add(Me.lnkUserAccounts)
        Me.tabUAP.Controls.Add(Me.lblUAPDetailedChanges)
        Me.tabUAP.Controls.Add(Me.cmdUserToAdmin)
        Me.tabUAP.Controls.Add(Me.cmdAdminToUser)
        Me.tabUAP.Controls.Add(Me.groupUsers)
        Me.tabUAP.Controls.Add(Me.groupAdministrators)
        Me.tabUAP.Controls.Add(Me.chkUAPInstallations)
        Me.tabUAP.Controls.Add(Me.groupUAPUser)
        Me.tabUAP.Controls.Add(Me.groupUAPAdmin)
        Me.tabUAP.Controls.Add(Me.chkEnableUAPVirtualization)
        Me.tabUAP.Controls.Add(Me.chkEnableUAP)
        Me.tabUAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabUAP.ImageIndex = 0
        Me.tabUAP.Location = New System.Drawing.Point(4, 23)
        Me.tabUAP.Name = "tabUAP"
        Me.tabUAP.Size = New System.Drawing.Size(448, 334)
        Me.tabUAP.TabIndex = 2
        Me.tabUAP.Text = "UAP"
        Me.tabUAP.UseVisualStyleBackColor = True
        '
        'lnkSecurityPolicy
        '
        Me.lnkSecurityPolicy.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkSecurityPolicy.AutoSize = True
        Me.lnkSecurityPolicy.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkSecurityPolicy.LinkColor = System.Drawing.Color.Navy
        Me.lnkSecurityPolicy.Location = New System.Drawing.Point(324, 301)
        Me.lnkSecurityPolicy.Name = "lnkSecurityPolicy"
        Me.lnkSecurityPolicy.Size = New System.Drawing.Size(91, 17)
        Me.lnkSecurityPolicy.TabIndex = 14
        Me.lnkSecurityPolicy.TabStop = True
        Me.lnkSecurityPolicy.Text = "Security policy"
        '
        'lnkUserAccounts
        '
        Me.lnkUserAccounts.ActiveLinkColor = System.Drawing.Color.Blue
        Me.lnkUserAccounts.AutoSize = True
        Me.lnkUserAccounts.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUserAccounts.LinkColor = System.Drawing.Color.Navy
        Me.lnkUserAccounts.Location = New System.Drawing.Point(203, 301)
        Me.lnkUserAccounts.Name = "lnkUserAccounts"
        Me.lnkUserAccounts.Size = New System.Drawing.Size(90, 17)
        Me.lnkUserAccounts.TabIndex = 13
        Me.lnkUserAccounts.TabStop = True
        Me.lnkUserAccounts.Text = "User accounts"
        '
        'lblUAPDetailedChanges
        '
        Me.lblUAPDetailedChanges.AutoSize = True
        Me.lblUAPDetailedChanges.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAPDetailedChanges.Location = New System.Drawing.Point(12, 303)
        Me.lblUAPDetailedChanges.Name = "lblUAPDetailedChanges"
        Me.lblUAPDetailedChanges.Size = New System.Drawing.Size(150, 15)
        Me.lblUAPDetailedChanges.TabIndex = 10
        Me.lblUAPDetailedChanges.Text = "For more detailed changes:"
        '
        'cmdUserToAdmin
        '
        Me.cmdUserToAdmin.Enabled = False
        Me.cmdUserToAdmin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUserToAdmin.Location = New System.Drawing.Point(209, 211)
        Me.cmdUserToAdmin.Name = "cmdUserToAdmin"
        Me.cmdUserToAdmin.Size = New System.Drawing.Size(24, 20)
        Me.cmdUserToAdmin.TabIndex = 10
        Me.cmdUserToAdmin.Text = "→"
        Me.ttip.SetToolTip(Me.cmdUserToAdmin, "Convert selected user to an administrator")
        Me.cmdUserToAdmin.UseVisualStyleBackColor = True
        '
        'cmdAdminToUser
        '
        Me.cmdAdminToUser.Enabled = False
        Me.cmdAdminToUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdminToUser.Location = New System.Drawing.Point(209, 259)
        Me.cmdAdminToUser.Name = "cmdAdminToUser"
        Me.cmdAdminToUser.Size = New System.Drawing.Size(24, 21)
        Me.cmdAdminToUser.TabIndex = 11
        Me.cmdAdminToUser.Text = "←"
        Me.ttip.SetToolTip(Me.cmdAdminToUser, "Convert selected administrator to a user")
        Me.cmdAdminToUser.UseVisualStyleBackColor = True
        '
        'groupUsers
        '
        Me.groupUsers.Controls.Add(Me.lstUsers)
        Me.groupUsers.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupUsers.Location = New System.Drawing.Point(6, 193)
        Me.groupUsers.Name = "groupUsers"
        Me.groupUsers.Size = New System.Drawing.Size(197, 98)
        Me.groupUsers.TabIndex = 9
        Me.groupUsers.TabStop = False
        Me.groupUsers.Text = "Current users"
        '
        'lstUsers
        '
        Me.lstUsers.FormattingEnabled = True
        Me.lstUsers.ItemHeight = 15
        Me.lstUsers.Location = New System.Drawing.Point(9, 18)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(180, 64)
        Me.lstUsers.Sorted = True
        Me.lstUsers.TabIndex = 9
        '
        'groupAdministrators
        '
        Me.groupAdministrators.Controls.Add(Me.lstAdministrators)
        Me.groupAdministrators.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupAdministrators.Location = New System.Drawing.Point(239, 193)
        Me.groupAdministrators.Name = "groupAdministrators"
        Me.groupAdministrators.Size = New System.Drawing.Size(192, 98)
        Me.groupAdministrators.TabIndex = 12
        Me.groupAdministrators.TabStop = False
        Me.groupAdministrators.Text = "Current administrators"
        '
        'lstAdministrators
        '
        Me.lstAdministrators.FormattingEnabled = True
        Me.lstAdministrators.ItemHeight = 15
        Me.lstAdministrators.Location = New System.Drawing.Point(9, 18)
        Me.lstAdministrators.Name = "lstAdministrators"
        Me.lstAdministrators.Size = New System.Drawing.Size(177, 64)
        Me.lstAdministrators.Sorted = True
        Me.lstAdministrators.TabIndex = 12
        '
        'chkUAPInstallations
        '
        Me.chkUAPInstallations.AutoSize = True
        Me.chkUAPInstallations.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUAPInstallations.Location = New System.Drawing.Point(12, 58)
        Me.chkUAPInstallations.Name = "chkUAPInstallations"
        Me.chkUAPInstallations.Size = New System.Drawing.Size(302, 19)
        Me.chkUAPInstallations.TabIndex = 3
        Me.chkUAPInstallations.Text = "Automatically enter protected mode for installations"
        Me.ttip.SetToolTip(Me.chkUAPInstallations, "Immediately enter protected mode when an installation is detected (will trigger p" & _
                "rompts as specified below)")
        Me.chkUAPInstallations.UseVisualStyleBackColor = True
        '
        'groupUAPUser
        '
        Me.groupUAPUser.Controls.Add(Me.radioUAPUserPromptNone)
        Me.groupUAPUser.Controls.Add(Me.radioUAPUserPromptCredentials)
        Me.groupUAPUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupUAPUser.Location = New System.Drawing.Point(6, 137)
        Me.groupUAPUser.Name = "groupUAPUser"
        Me.groupUAPUser.Size = New System.Drawing.Size(426, 49)
        Me.groupUAPUser.TabIndex = 7
        Me.groupUAPUser.TabStop = False
        Me.groupUAPUser.Text = "If a normal user attempts a protected action:"
        '
        'radioUAPUserPromptNone
        '
        Me.radioUAPUserPromptNone.AutoSize = True
        Me.radioUAPUserPromptNone.Location = New System.Drawing.Point(153, 20)
        Me.radioUAPUserPromptNone.Name = "radioUAPUserPromptNone"
        Me.radioUAPUserPromptNone.Size = New System.Drawing.Size(210, 19)
        Me.radioUAPUserPromptNone.TabIndex = 8
        Me.radioUAPUserPromptNone.TabStop = True
        Me.radioUAPUserPromptNone.Text = "Silently ignore (not recommended)"
        Me.ttip.SetToolTip(Me.radioUAPUserPromptNone, "Ignore the protection - if future actions do require administrator access, they wi" & _
                "ll fail")
        Me.radioUAPUserPromptNone.UseVisualStyleBackColor = True
        '
        'radioUAPUserPromptCredentials
        '
        Me.radioUAPUserPromptCredentials.AutoSize = True
        Me.radioUAPUserPromptCredentials.Location = New System.Drawing.Point(15, 20)
        Me.radioUAPUserPromptCredentials.Name = "radioUAPUserPromptCredentials"
        Me.radioUAPUserPromptCredentials.Size = New System.Drawing.Size(122, 19)
        Me.radioUAPUserPromptCredentials.TabIndex = 7
        Me.radioUAPUserPromptCredentials.TabStop = True
        Me.radioUAPUserPromptCredentials.Text = "Ask for credentials"
        Me.ttip.SetToolTip(Me.radioUAPUserPromptCredentials, "Ask the user to login as an administrator")
        Me.radioUAPUserPromptCredentials.UseVisualStyleBackColor = True
        '
        'groupUAPAdmin
        '
        Me.groupUAPAdmin.Controls.Add(Me.radioUAPAdminPromptNone)
        Me.groupUAPAdmin.Controls.Add(Me.radioUAPAdminPromptCredentials)
        Me.groupUAPAdmin.Controls.Add(Me.radioUAPAdminPromptConfirm)
        Me.groupUAPAdmin.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupUAPAdmin.Location = New System.Drawing.Point(6, 82)
        Me.groupUAPAdmin.Name = "groupUAPAdmin"
        Me.groupUAPAdmin.Size = New System.Drawing.Size(425, 48)
        Me.groupUAPAdmin.TabIndex = 4
        Me.groupUAPAdmin.TabStop = False
        Me.groupUAPAdmin.Text = "If an administrator attempts a protected action:"
        '
        'radioUAPAdminPromptNone
        '
        Me.radioUAPAdminPromptNone.AutoSize = True
        Me.radioUAPAdminPromptNone.Location = New System.Drawing.Point(300, 20)
        Me.radioUAPAdminPromptNone.Name = "radioUAPAdminPromptNone"
        Me.radioUAPAdminPromptNone.Size = New System.Drawing.Size(109, 19)
        Me.radioUAPAdminPromptNone.TabIndex = 6
        Me.radioUAPAdminPromptNone.TabStop = True
        Me.radioUAPAdminPromptNone.Text = "Silently succeed"
        Me.ttip.SetToolTip(Me.radioUAPAdminPromptNone, "Do not prompt, just perform the protected action (potentially unsafe)")
        Me.radioUAPAdminPromptNone.UseVisualStyleBackColor = True
        '
        'radioUAPAdminPromptCredentials
        '
        Me.radioUAPAdminPromptCredentials.AutoSize = True
        Me.radioUAPAdminPromptCredentials.Location = New System.Drawing.Point(15, 20)
        Me.radioUAPAdminPromptCredentials.Name = "radioUAPAdminPromptCredentials"
        Me.radioUAPAdminPromptCredentials.Size = New System.Drawing.Size(122, 19)
        Me.radioUAPAdminPromptCredentials.TabIndex = 4
        Me.radioUAPAdminPromptCredentials.TabStop = True
        Me.radioUAPAdminPromptCredentials.Text = "Ask for credentials"
        Me.ttip.SetToolTip(Me.radioUAPAdminPromptCredentials, "Force the administrator to re-enter their details to perform the protected action")
        Me.radioUAPAdminPromptCredentials.UseVisualStyleBackColor = True
        '
        'radioUAPAdminPromptConfirm
        '
        Me.radioUAPAdminPromptConfirm.AutoSize = True
        Me.radioUAPAdminPromptConfirm.Location = New System.Drawing.Point(153, 20)
        Me.radioUAPAdminPromptConfirm.Name = "radioUAPAdminPromptConfirm"
        Me.radioUAPAdminPromptConfirm.Size = New System.Drawing.Size(134, 19)
        Me.radioUAPAdminPromptConfirm.TabIndex = 5
        Me.radioUAPAdminPromptConfirm.TabStop = True
        Me.radioUAPAdminPromptConfirm.Text = "Ask for confirmation"
        Me.ttip.SetToolTip(Me.radioUAPAdminPromptConfirm, "Ask the administrator to confirm their intent when attempting a protected action")
        Me.radioUAPAdminPromptConfirm.UseVisualStyleBackColor = True
        '
        'chkEnableUAPVirtualization
        '
        Me.chkEnableUAPVirtualization.AutoSize = True
        Me.chkEnableUAPVirtualization.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableUAPVirtualization.Location = New System.Drawing.Point(12, 34)
        Me.chkEnableUAPVirtualization.Name = "chkEnableUAPVirtualization"
        Me.chkEnableUAPVirtualization.Size = New System.Drawing.Size(385, 19)
        Me.chkEnableUAPVirtualization.TabIndex = 2
        Me.chkEnableUAPVirtualization.Text = "Enable per-user virtual file and registry stores for non-administrators"
        Me.ttip.SetToolTip(Me.chkEnableUAPVirtualization, resources.GetString("chkEnableUAPVirtualization.ToolTip"))
        Me.chkEnableUAPVirtualization.UseVisualStyleBackColor = True
        '
        'chkEnableUAP
        '
        Me.chkEnableUAP.AutoSize = True
        Me.chkEnableUAP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnableUAP.Location = New System.Drawing.Point(12, 10)
        Me.chkEnableUAP.Name = "chkEnableUAP"
        Me.chkEnableUAP.Size = New System.Drawing.Size(386, 19)
        Me.chkEnableUAP.TabIndex = 1
        Me.chkEnableUAP.Text = "Enable User Account Protection (run administrators as normal users)"
        Me.ttip.SetToolTip(Me.chkEnableUAP, "Use ""split"" security tokens to run administrators as normal users by default")
        Me.chkEnableUAP.UseVisualStyleBackColor = True
        '
        'tabIESearch
        '
        Me.tabIESearch.Controls.Add(Me.groupIESearchEngines)
        Me.tabIESearch.Controls.Add(Me.lblIESearchBlurb)
        Me.tabIESearch.ImageIndex = 1
        Me.tabIESearch.Location = New System.Drawing.Point(4, 23)
        Me.tabIESearch.Name = "tabIESearch"
        Me.tabIESearch.Size = New System.Drawing.Size(448, 334)
        Me.tabIESearch.TabIndex = 3
        Me.tabIESearch.Text = "IE 7 Search"
        Me.tabIESearch.UseVisualStyleBackColor = True
        '
        'groupIESearchEngines
        '
        Me.groupIESearchEngines.Controls.Add(Me.cmdIEDeleteSearchEngine)
        Me.groupIESearchEngines.Controls.Add(Me.cmdIENewSearchEngine)
        Me.groupIESearchEngines.Controls.Add(Me.clbIESearchEngines)
        Me.groupIESearchEngines.Location = New System.Drawing.Point(190, 8)
        Me.groupIESearchEngines.Name = "groupIESearchEngines"
        Me.groupIESearchEngines.Size = New System.Drawing.Size(252, 318)
        Me.groupIESearchEngines.TabIndex = 2
        Me.groupIESearchEngines.TabStop = False
        Me.groupIESearchEngines.Text = "Search engines (changes new IE windows)"
        '
        'cmdIEDeleteSearchEngine
        '
        Me.cmdIEDeleteSearchEngine.Enabled = False
        Me.cmdIEDeleteSearchEngine.Location = New System.Drawing.Point(125, 284)
        Me.cmdIEDeleteSearchEngine.Name = "cmdIEDeleteSearchEngine"
        Me.cmdIEDeleteSearchEngine.Size = New System.Drawing.Size(118, 27)
        Me.cmdIEDeleteSearchEngine.TabIndex = 3
        Me.cmdIEDeleteSearchEngine.Text = "Delete engine"
        Me.cmdIEDeleteSearchEngine.UseVisualStyleBackColor = True
        '
        'cmdIENewSearchEngine
        '
        Me.cmdIENewSearchEngine.Location = New System.Drawing.Point(6, 284)
        Me.cmdIENewSearchEngine.Name = "cmdIENewSearchEngine"
        Me.cmdIENewSearchEngine.Size = New System.Drawing.Size(113, 26)
        Me.cmdIENewSearchEngine.TabIndex = 2
        Me.cmdIENewSearchEngine.Text = "New engine"
        Me.cmdIENewSearchEngine.UseVisualStyleBackColor = True
        '
        'clbIESearchEngines
        '
        Me.clbIESearchEngines.FormattingEnabled = True
        Me.clbIESearchEngines.Location = New System.Drawing.Point(8, 22)
        Me.clbIESearchEngines.Name = "clbIESearchEngines"
        Me.clbIESearchEngines.Size = New System.Drawing.Size(237, 256)
        Me.clbIESearchEngines.Sorted = True
        Me.clbIESearchEngines.TabIndex = 1
        '
        'tabEnvironment
        '
        Me.tabEnvironment.Controls.Add(Me.groupEnvironmentUser)
        Me.tabEnvironment.Controls.Add(Me.groupEnvironmentSystem)
        Me.tabEnvironment.ImageKey = "Environment.png"
        Me.tabEnvironment.Location = New System.Drawing.Point(4, 23)
        Me.tabEnvironment.Name = "tabEnvironment"
        Me.tabEnvironment.Size = New System.Drawing.Size(448, 334)
        Me.tabEnvironment.TabIndex = 4
        Me.tabEnvironment.Text = "Environment"
        Me.tabEnvironment.UseVisualStyleBackColor = True
        '
        'groupEnvironmentSystem
        '
        Me.groupEnvironmentSystem.Controls.Add(Me.txtEnvironmentSystemValueEdit)
        Me.groupEnvironmentSystem.Controls.Add(Me.listEnvironmentSystem)
        Me.groupEnvironmentSystem.Location = New System.Drawing.Point(4, 141)
        Me.groupEnvironmentSystem.Name = "groupEnvironmentSystem"
        Me.groupEnvironmentSystem.Size = New System.Drawing.Size(438, 188)
        Me.groupEnvironmentSystem.TabIndex = 3
        Me.groupEnvironmentSystem.TabStop = False
        Me.groupEnvironmentSystem.Text = "System-wide environment settings (Administrator editing only)"
        Me.ttip.SetToolTip(Me.groupEnvironmentSystem, "Use this box to edit environment settings for all users." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To remove a setting, d" & _
                "elete its name or value." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These settings may require a" & _
                " reboot to apply.")
        '
        'txtEnvironmentSystemValueEdit
        '
        Me.txtEnvironmentSystemValueEdit.Location = New System.Drawing.Point(129, 57)
        Me.txtEnvironmentSystemValueEdit.Name = "txtEnvironmentSystemValueEdit"
        Me.txtEnvironmentSystemValueEdit.Size = New System.Drawing.Size(284, 23)
        Me.txtEnvironmentSystemValueEdit.TabIndex = 1
        Me.txtEnvironmentSystemValueEdit.Visible = False
        '
        'groupEnvironmentUser
        '
        Me.groupEnvironmentUser.Controls.Add(Me.txtEnvironmentUserValueEdit)
        Me.groupEnvironmentUser.Controls.Add(Me.listEnvironmentUser)
        Me.groupEnvironmentUser.Location = New System.Drawing.Point(4, 3)
        Me.groupEnvironmentUser.Name = "groupEnvironmentUser"
        Me.groupEnvironmentUser.Size = New System.Drawing.Size(438, 132)
        Me.groupEnvironmentUser.TabIndex = 2
        Me.groupEnvironmentUser.TabStop = False
        Me.groupEnvironmentUser.Text = "User environment settings for "
        Me.ttip.SetToolTip(Me.groupEnvironmentUser, resources.GetString("groupEnvironmentUser.ToolTip"))
        '
        'txtEnvironmentUserValueEdit
        '
        Me.txtEnvironmentUserValueEdit.Location = New System.Drawing.Point(129, 54)
        Me.txtEnvironmentUserValueEdit.Name = "txtEnvironmentUserValueEdit"
        Me.txtEnvironmentUserValueEdit.Size = New System.Drawing.Size(284, 23)
        Me.txtEnvironmentUserValueEdit.TabIndex = 1
        Me.txtEnvironmentUserValueEdit.Visible = False
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.lblVersionWarning2)
        Me.tabAbout.Controls.Add(Me.lblVersionWarning1)
        Me.tabAbout.Controls.Add(Me.linkAboutCopyright)
        Me.tabAbout.Controls.Add(Me.lblAboutTrademark2)
        Me.tabAbout.Controls.Add(Me.lblAboutTrademark)
        Me.tabAbout.Controls.Add(Me.lblAboutTM)
        Me.tabAbout.Controls.Add(Me.linkTweakVista)
        Me.tabAbout.Controls.Add(Me.lblAboutVersion)
        Me.tabAbout.Controls.Add(Me.lblAboutVision)
        Me.tabAbout.Controls.Add(Me.lblAboutTitle)
        Me.tabAbout.Location = New System.Drawing.Point(4, 23)
        Me.tabAbout.Name = "tabAbout"
        Me.tabAbout.Size = New System.Drawing.Size(448, 334)
        Me.tabAbout.TabIndex = 5
        Me.tabAbout.Text = "About"
        Me.tabAbout.UseVisualStyleBackColor = True
        '
        'lblVersionWarning2
        '
        Me.lblVersionWarning2.AutoSize = True
        Me.lblVersionWarning2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVersionWarning2.Location = New System.Drawing.Point(37, 182)
        Me.lblVersionWarning2.Name = "lblVersionWarning2"
        Me.lblVersionWarning2.Size = New System.Drawing.Size(372, 15)
        Me.lblVersionWarning2.TabIndex = 11
        Me.lblVersionWarning2.Text = "Some features may not work as expected. Please check for an update."
        Me.lblVersionWarning2.Visible = False
        '
        'lblVersionWarning1
        '
        Me.lblVersionWarning1.AutoSize = True
        Me.lblVersionWarning1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionWarning1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblVersionWarning1.Location = New System.Drawing.Point(18, 156)
        Me.lblVersionWarning1.Name = "lblVersionWarning1"
        Me.lblVersionWarning1.Size = New System.Drawing.Size(406, 20)
        Me.lblVersionWarning1.TabIndex = 10
        Me.lblVersionWarning1.Text = "This version was created for build {0:d}. You have build {1:d}."
        Me.lblVersionWarning1.Visible = False
        '
        'linkAboutCopyright
        '
        Me.linkAboutCopyright.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkAboutCopyright.Location = New System.Drawing.Point(16, 232)
        Me.linkAboutCopyright.Name = "linkAboutCopyright"
        Me.linkAboutCopyright.Size = New System.Drawing.Size(372, 16)
        Me.linkAboutCopyright.TabIndex = 9
        Me.linkAboutCopyright.TabStop = True
        Me.linkAboutCopyright.Text = "Copyright © 2005-6 Jalmetro Corporation. All Rights Reserved."
        Me.linkAboutCopyright.UseCompatibleTextRendering = True
        '
        'lblAboutTrademark2
        '
        Me.lblAboutTrademark2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAboutTrademark2.Location = New System.Drawing.Point(16, 280)
        Me.lblAboutTrademark2.Name = "lblAboutTrademark2"
        Me.lblAboutTrademark2.Size = New System.Drawing.Size(376, 16)
        Me.lblAboutTrademark2.TabIndex = 8
        Me.lblAboutTrademark2.Text = "Windows Vista is a trademark of Microsoft Corporation."
        Me.lblAboutTrademark2.UseCompatibleTextRendering = True
        '
        'lblAboutTrademark
        '
        Me.lblAboutTrademark.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAboutTrademark.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAboutTrademark.Location = New System.Drawing.Point(16, 256)
        Me.lblAboutTrademark.Name = "lblAboutTrademark"
        Me.lblAboutTrademark.Size = New System.Drawing.Size(424, 16)
        Me.lblAboutTrademark.TabIndex = 7
        Me.lblAboutTrademark.Text = "TweakVista.example™ and TweakVista™ are trademarks of Lorveza Welneza Media LLC."
        Me.lblAboutTrademark.UseCompatibleTextRendering = True
        '
        'lblAboutTM
        '
        Me.lblAboutTM.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAboutTM.Location = New System.Drawing.Point(241, 31)
        Me.lblAboutTM.Name = "lblAboutTM"
        Me.lblAboutTM.Size = New System.Drawing.Size(20, 12)
        Me.lblAboutTM.TabIndex = 6
        Me.lblAboutTM.Text = "TM"
        Me.lblAboutTM.UseCompatibleTextRendering = True
        '
        'linkTweakVista
        '
        Me.linkTweakVista.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linkTweakVista.Location = New System.Drawing.Point(56, 92)
        Me.linkTweakVista.Name = "linkTweakVista"
        Me.linkTweakVista.Size = New System.Drawing.Size(168, 16)
        Me.linkTweakVista.TabIndex = 5
        Me.linkTweakVista.TabStop = True
        Me.linkTweakVista.Text = "http://www.tweakvista.example/"
        Me.linkTweakVista.UseCompatibleTextRendering = True
        '
        'lblAboutVersion
        '
        Me.lblAboutVersion.AutoSize = True
        Me.lblAboutVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAboutVersion.Location = New System.Drawing.Point(16, 124)
        Me.lblAboutVersion.Name = "lblAboutVersion"
        Me.lblAboutVersion.Size = New System.Drawing.Size(45, 21)
        Me.lblAboutVersion.TabIndex = 4
        Me.lblAboutVersion.Text = "Version"
        Me.lblAboutVersion.UseCompatibleTextRendering = True
        '
        'lblAboutVision
        '
        Me.lblAboutVision.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAboutVision.Location = New System.Drawing.Point(154, 68)
        Me.lblAboutVision.Name = "lblAboutVision"
        Me.lblAboutVision.Size = New System.Drawing.Size(168, 24)
        Me.lblAboutVision.TabIndex = 2
        Me.lblAboutVision.Text = "Your vision, your way"
        Me.lblAboutVision.UseCompatibleTextRendering = True
        '
        'lblAboutTitle
        '
        Me.lblAboutTitle.Font = New System.Drawing.Font("Segoe UI", 30.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAboutTitle.Location = New System.Drawing.Point(40, 20)
        Me.lblAboutTitle.Name = "lblAboutTitle"
        Me.lblAboutTitle.Size = New System.Drawing.Size(232, 44)
        Me.lblAboutTitle.TabIndex = 0
        Me.lblAboutTitle.Text = "TweakVista"
        Me.lblAboutTitle.UseCompatibleTextRendering = True
        '
        'lblWelcomeBlurb
        '
        Me.lblWelcomeBlurb.AutoSize = True
        Me.lblWelcomeBlurb.Location = New System.Drawing.Point(7, 91)
        Me.lblWelcomeBlurb.Name = "lblWelcomeBlurb"
        Me.lblWelcomeBlurb.Size = New System.Drawing.Size(417, 180)
        Me.lblWelcomeBlurb.TabIndex = 8
        Me.lblWelcomeBlurb.Text = resources.GetString("lblWelcomeBlurb.Text")
        '
        'lblIESearchBlurb
        '
        Me.lblIESearchBlurb.Location = New System.Drawing.Point(2, 9)
        Me.lblIESearchBlurb.Name = "lblIESearchBlurb"
        Me.lblIESearchBlurb.Size = New System.Drawing.Size(196, 318)
        Me.lblIESearchBlurb.TabIndex = 3
        Me.lblIESearchBlurb.Text = resources.GetString("lblIESearchBlurb.Text")
        '
        'listEnvironmentUser
        '
        Me.listEnvironmentUser.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colValue})
        Me.listEnvironmentUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listEnvironmentUser.GridLines = True
        Me.listEnvironmentUser.HideSelection = False
        Me.listEnvironmentUser.Location = New System.Drawing.Point(6, 22)
        Me.listEnvironmentUser.MultiSelect = False
        Me.listEnvironmentUser.Name = "listEnvironmentUser"
        Me.listEnvironmentUser.Size = New System.Drawing.Size(426, 103)
        Me.listEnvironmentUser.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.listEnvironmentUser.TabIndex = 0
        Me.listEnvironmentUser.UseCompatibleStateImageBehavior = False
        Me.listEnvironmentUser.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Name = "colName"
        Me.colName.Text = "Name"
        Me.colName.Width = 120
        '
        'colValue
        '
        Me.colValue.Name = "colValue"
        Me.colValue.Text = "Value"
        Me.colValue.Width = 285
        '
        'listEnvironmentSystem
        '
        Me.listEnvironmentSystem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colNameSystem, Me.colValueSystem})
        Me.listEnvironmentSystem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listEnvironmentSystem.GridLines = True
        Me.listEnvironmentSystem.HideSelection = False
        Me.listEnvironmentSystem.Location = New System.Drawing.Point(6, 22)
        Me.listEnvironmentSystem.MultiSelect = False
        Me.listEnvironmentSystem.Name = "listEnvironmentSystem"
        Me.listEnvironmentSystem.Size = New System.Drawing.Size(426, 159)
        Me.listEnvironmentSystem.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.listEnvironmentSystem.TabIndex = 0
        Me.listEnvironmentSystem.UseCompatibleStateImageBehavior = False
        Me.listEnvironmentSystem.View = System.Windows.Forms.View.Details
        '
        'colNameSystem
        '
        Me.colNameSystem.Text = "Name"
        Me.colNameSystem.Width = 120
        '
        'colValueSystem
        '
        Me.colValueSystem.Text = "Value"
        Me.colValueSystem.Width = 285
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(462, 362)
        Me.Controls.Add(Me.tabs)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "TweakVista"
        CType(Me.trkMagnification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupScaling.ResumeLayout(False)
        Me.groupScaling.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabWelcome.ResumeLayout(False)
        Me.tabWelcome.PerformLayout()
        CType(Me.picWelcomeIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDWM.ResumeLayout(False)
        Me.tabDWM.PerformLayout()
        CType(Me.nudLimitCoolSwitchCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trkWindowBlurLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabUAP.ResumeLayout(False)
        Me.tabUAP.PerformLayout()
        Me.groupUsers.ResumeLayout(False)
        Me.groupAdministrators.ResumeLayout(False)
        Me.groupUAPUser.ResumeLayout(False)
        Me.groupUAPUser.PerformLayout()
        Me.groupUAPAdmin.ResumeLayout(False)
        Me.groupUAPAdmin.PerformLayout()
        Me.tabIESearch.ResumeLayout(False)
        Me.groupIESearchEngines.ResumeLayout(False)
        Me.tabEnvironment.ResumeLayout(False)
        Me.groupEnvironmentSystem.ResumeLayout(False)
        Me.groupEnvironmentSystem.PerformLayout()
        Me.groupEnvironmentUser.ResumeLayout(False)
        Me.groupEnvironmentUser.PerformLayout()
        Me.tabAbout.ResumeLayout(False)
        Me.tabAbout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
