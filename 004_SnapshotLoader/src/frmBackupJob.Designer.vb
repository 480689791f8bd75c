<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupJob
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupJob))
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.chkClearRecycleBins = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBoxPreCommand = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.chkWinSCP = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPostCommand = New System.Windows.Forms.TextBox()
        Me.txtPreCommand = New System.Windows.Forms.TextBox()
        Me.GroupMapping = New System.Windows.Forms.GroupBox()
        Me.PanelDriveToMap = New System.Windows.Forms.Panel()
        Me.lblDriveLetterToMap = New System.Windows.Forms.Label()
        Me.optShowAll = New System.Windows.Forms.RadioButton()
        Me.optOnlyAvailable = New System.Windows.Forms.RadioButton()
        Me.cboDriveToMap = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optUseNetworkPath = New System.Windows.Forms.RadioButton()
        Me.optUseDriveLetter = New System.Windows.Forms.RadioButton()
        Me.cmdUnMap = New System.Windows.Forms.Button()
        Me.cmdMapNow = New System.Windows.Forms.Button()
        Me.txtSharePassword = New System.Windows.Forms.TextBox()
        Me.lblSharePassword = New System.Windows.Forms.Label()
        Me.txtShareUserName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdNetworkShare = New System.Windows.Forms.Button()
        Me.txtNetworkShare = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rbUseVssNo = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbUseVssYes = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmdLogs = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboBackupType = New System.Windows.Forms.ComboBox()
        Me.cboBackupSet = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdSetSchedules = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTargetLocation = New System.Windows.Forms.TextBox()
        Me.cmdTargetLocation = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdSelectDrives = New System.Windows.Forms.Button()
        Me.txtDrivesToBackup = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdOpenSnapshot = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmdAddExclusion = New System.Windows.Forms.Button()
        Me.lstExclusions = New System.Windows.Forms.ListView()
        Me.FoldertoExclude = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdRunNow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdShowCmd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBoxPreCommand.SuspendLayout()
        Me.GroupMapping.SuspendLayout()
        Me.PanelDriveToMap.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox15.Controls.Add(Me.chkClearRecycleBins)
        Me.GroupBox15.Controls.Add(Me.Label49)
        Me.GroupBox15.Location = New System.Drawing.Point(12, 337)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox15.TabIndex = 29
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Recycle Bins"
        '
        'chkClearRecycleBins
        '
        Me.chkClearRecycleBins.AutoSize = True
        Me.chkClearRecycleBins.Location = New System.Drawing.Point(88, 21)
        Me.chkClearRecycleBins.Name = "chkClearRecycleBins"
        Me.chkClearRecycleBins.Size = New System.Drawing.Size(218, 17)
        Me.chkClearRecycleBins.TabIndex = 3
        Me.chkClearRecycleBins.Text = "Empty Recycle-Bins On Selected Drives."
        Me.chkClearRecycleBins.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(12, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(54, 13)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "Clear Bins"
        '
        'GroupBoxPreCommand
        '
        Me.GroupBoxPreCommand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxPreCommand.Controls.Add(Me.Label58)
        Me.GroupBoxPreCommand.Controls.Add(Me.chkWinSCP)
        Me.GroupBoxPreCommand.Controls.Add(Me.Label22)
        Me.GroupBoxPreCommand.Controls.Add(Me.Label15)
        Me.GroupBoxPreCommand.Controls.Add(Me.txtPostCommand)
        Me.GroupBoxPreCommand.Controls.Add(Me.txtPreCommand)
        Me.GroupBoxPreCommand.Enabled = False
        Me.GroupBoxPreCommand.Location = New System.Drawing.Point(407, 87)
        Me.GroupBoxPreCommand.Name = "GroupBoxPreCommand"
        Me.GroupBoxPreCommand.Size = New System.Drawing.Size(382, 160)
        Me.GroupBoxPreCommand.TabIndex = 33
        Me.GroupBoxPreCommand.TabStop = False
        Me.GroupBoxPreCommand.Text = "Run BEFORE and AFTER the backup"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(16, 115)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(74, 13)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "WinSCP Copy"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkWinSCP
        '
        Me.chkWinSCP.Location = New System.Drawing.Point(96, 103)
        Me.chkWinSCP.Name = "chkWinSCP"
        Me.chkWinSCP.Size = New System.Drawing.Size(268, 38)
        Me.chkWinSCP.TabIndex = 7
        Me.chkWinSCP.Text = "Copy VMware configuration files to local folder via WinSCP before Backup"
        Me.chkWinSCP.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(16, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Run After"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Run Before"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPostCommand
        '
        Me.txtPostCommand.Location = New System.Drawing.Point(91, 61)
        Me.txtPostCommand.Name = "txtPostCommand"
        Me.txtPostCommand.Size = New System.Drawing.Size(273, 20)
        Me.txtPostCommand.TabIndex = 3
        '
        'txtPreCommand
        '
        Me.txtPreCommand.Location = New System.Drawing.Point(92, 35)
        Me.txtPreCommand.Name = "txtPreCommand"
        Me.txtPreCommand.Size = New System.Drawing.Size(273, 20)
        Me.txtPreCommand.TabIndex = 2
        '
        'GroupMapping
        '
        Me.GroupMapping.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupMapping.Controls.Add(Me.PanelDriveToMap)
        Me.GroupMapping.Controls.Add(Me.Panel1)
        Me.GroupMapping.Controls.Add(Me.cmdUnMap)
        Me.GroupMapping.Controls.Add(Me.cmdMapNow)
        Me.GroupMapping.Controls.Add(Me.txtSharePassword)
        Me.GroupMapping.Controls.Add(Me.lblSharePassword)
        Me.GroupMapping.Controls.Add(Me.txtShareUserName)
        Me.GroupMapping.Controls.Add(Me.Label14)
        Me.GroupMapping.Controls.Add(Me.cmdNetworkShare)
        Me.GroupMapping.Controls.Add(Me.txtNetworkShare)
        Me.GroupMapping.Controls.Add(Me.Label13)
        Me.GroupMapping.Enabled = False
        Me.GroupMapping.Location = New System.Drawing.Point(12, 87)
        Me.GroupMapping.Name = "GroupMapping"
        Me.GroupMapping.Size = New System.Drawing.Size(382, 185)
        Me.GroupMapping.TabIndex = 32
        Me.GroupMapping.TabStop = False
        Me.GroupMapping.Text = "Drive Mapping for Taget"
        '
        'PanelDriveToMap
        '
        Me.PanelDriveToMap.Controls.Add(Me.lblDriveLetterToMap)
        Me.PanelDriveToMap.Controls.Add(Me.optShowAll)
        Me.PanelDriveToMap.Controls.Add(Me.optOnlyAvailable)
        Me.PanelDriveToMap.Controls.Add(Me.cboDriveToMap)
        Me.PanelDriveToMap.Location = New System.Drawing.Point(14, 19)
        Me.PanelDriveToMap.Name = "PanelDriveToMap"
        Me.PanelDriveToMap.Size = New System.Drawing.Size(353, 29)
        Me.PanelDriveToMap.TabIndex = 13
        '
        'lblDriveLetterToMap
        '
        Me.lblDriveLetterToMap.AutoSize = True
        Me.lblDriveLetterToMap.Location = New System.Drawing.Point(3, 6)
        Me.lblDriveLetterToMap.Name = "lblDriveLetterToMap"
        Me.lblDriveLetterToMap.Size = New System.Drawing.Size(62, 13)
        Me.lblDriveLetterToMap.TabIndex = 4
        Me.lblDriveLetterToMap.Text = "Drive Letter"
        '
        'optShowAll
        '
        Me.optShowAll.AutoSize = True
        Me.optShowAll.Checked = True
        Me.optShowAll.Location = New System.Drawing.Point(176, 4)
        Me.optShowAll.Name = "optShowAll"
        Me.optShowAll.Size = New System.Drawing.Size(66, 17)
        Me.optShowAll.TabIndex = 6
        Me.optShowAll.TabStop = True
        Me.optShowAll.Text = "Show All"
        Me.optShowAll.UseVisualStyleBackColor = True
        '
        'optOnlyAvailable
        '
        Me.optOnlyAvailable.AutoSize = True
        Me.optOnlyAvailable.Location = New System.Drawing.Point(248, 4)
        Me.optOnlyAvailable.Name = "optOnlyAvailable"
        Me.optOnlyAvailable.Size = New System.Drawing.Size(92, 17)
        Me.optOnlyAvailable.TabIndex = 7
        Me.optOnlyAvailable.Text = "Only Available"
        Me.optOnlyAvailable.UseVisualStyleBackColor = True
        '
        'cboDriveToMap
        '
        Me.cboDriveToMap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDriveToMap.FormattingEnabled = True
        Me.cboDriveToMap.Items.AddRange(New Object() {"A:", "B:", "C:", "D:", "E:", "F:"})
        Me.cboDriveToMap.Location = New System.Drawing.Point(85, 3)
        Me.cboDriveToMap.Name = "cboDriveToMap"
        Me.cboDriveToMap.Size = New System.Drawing.Size(68, 21)
        Me.cboDriveToMap.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optUseNetworkPath)
        Me.Panel1.Controls.Add(Me.optUseDriveLetter)
        Me.Panel1.Location = New System.Drawing.Point(18, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(358, 23)
        Me.Panel1.TabIndex = 18
        '
        'optUseNetworkPath
        '
        Me.optUseNetworkPath.AutoSize = True
        Me.optUseNetworkPath.Location = New System.Drawing.Point(190, 2)
        Me.optUseNetworkPath.Name = "optUseNetworkPath"
        Me.optUseNetworkPath.Size = New System.Drawing.Size(158, 17)
        Me.optUseNetworkPath.TabIndex = 9
        Me.optUseNetworkPath.Text = "Only Use The Network Path"
        Me.optUseNetworkPath.UseVisualStyleBackColor = True
        '
        'optUseDriveLetter
        '
        Me.optUseDriveLetter.AutoSize = True
        Me.optUseDriveLetter.Checked = True
        Me.optUseDriveLetter.Location = New System.Drawing.Point(79, 2)
        Me.optUseDriveLetter.Name = "optUseDriveLetter"
        Me.optUseDriveLetter.Size = New System.Drawing.Size(102, 17)
        Me.optUseDriveLetter.TabIndex = 8
        Me.optUseDriveLetter.TabStop = True
        Me.optUseDriveLetter.Text = "Use Drive Letter"
        Me.optUseDriveLetter.UseVisualStyleBackColor = True
        '
        'cmdUnMap
        '
        Me.cmdUnMap.Location = New System.Drawing.Point(275, 144)
        Me.cmdUnMap.Name = "cmdUnMap"
        Me.cmdUnMap.Size = New System.Drawing.Size(91, 23)
        Me.cmdUnMap.TabIndex = 16
        Me.cmdUnMap.Text = "UnMap Now"
        Me.cmdUnMap.UseVisualStyleBackColor = True
        '
        'cmdMapNow
        '
        Me.cmdMapNow.Location = New System.Drawing.Point(275, 113)
        Me.cmdMapNow.Name = "cmdMapNow"
        Me.cmdMapNow.Size = New System.Drawing.Size(91, 23)
        Me.cmdMapNow.TabIndex = 13
        Me.cmdMapNow.Text = "Map Now"
        Me.cmdMapNow.UseVisualStyleBackColor = True
        '
        'txtSharePassword
        '
        Me.txtSharePassword.Location = New System.Drawing.Point(97, 144)
        Me.txtSharePassword.Name = "txtSharePassword"
        Me.txtSharePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSharePassword.Size = New System.Drawing.Size(172, 20)
        Me.txtSharePassword.TabIndex = 15
        '
        'lblSharePassword
        '
        Me.lblSharePassword.AutoSize = True
        Me.lblSharePassword.Location = New System.Drawing.Point(15, 147)
        Me.lblSharePassword.Name = "lblSharePassword"
        Me.lblSharePassword.Size = New System.Drawing.Size(53, 13)
        Me.lblSharePassword.TabIndex = 14
        Me.lblSharePassword.Text = "Password"
        '
        'txtShareUserName
        '
        Me.txtShareUserName.Location = New System.Drawing.Point(97, 115)
        Me.txtShareUserName.Name = "txtShareUserName"
        Me.txtShareUserName.Size = New System.Drawing.Size(172, 20)
        Me.txtShareUserName.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 118)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "User Name"
        '
        'cmdNetworkShare
        '
        Me.cmdNetworkShare.Location = New System.Drawing.Point(344, 85)
        Me.cmdNetworkShare.Name = "cmdNetworkShare"
        Me.cmdNetworkShare.Size = New System.Drawing.Size(23, 23)
        Me.cmdNetworkShare.TabIndex = 10
        Me.cmdNetworkShare.Text = "<"
        Me.cmdNetworkShare.UseVisualStyleBackColor = True
        '
        'txtNetworkShare
        '
        Me.txtNetworkShare.Location = New System.Drawing.Point(97, 87)
        Me.txtNetworkShare.Name = "txtNetworkShare"
        Me.txtNetworkShare.Size = New System.Drawing.Size(243, 20)
        Me.txtNetworkShare.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "NetworkShare"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.rbUseVssNo)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.rbUseVssYes)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 396)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "VSS (Volume Shadow Copy)"
        '
        'rbUseVssNo
        '
        Me.rbUseVssNo.AutoSize = True
        Me.rbUseVssNo.Location = New System.Drawing.Point(313, 22)
        Me.rbUseVssNo.Name = "rbUseVssNo"
        Me.rbUseVssNo.Size = New System.Drawing.Size(39, 17)
        Me.rbUseVssNo.TabIndex = 25
        Me.rbUseVssNo.Text = "No"
        Me.rbUseVssNo.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(129, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Use VSS"
        '
        'rbUseVssYes
        '
        Me.rbUseVssYes.AutoSize = True
        Me.rbUseVssYes.Checked = True
        Me.rbUseVssYes.Location = New System.Drawing.Point(220, 22)
        Me.rbUseVssYes.Name = "rbUseVssYes"
        Me.rbUseVssYes.Size = New System.Drawing.Size(43, 17)
        Me.rbUseVssYes.TabIndex = 24
        Me.rbUseVssYes.TabStop = True
        Me.rbUseVssYes.Text = "Yes"
        Me.rbUseVssYes.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox5.Controls.Add(Me.cmdLogs)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.cboBackupType)
        Me.GroupBox5.Controls.Add(Me.cboBackupSet)
        Me.GroupBox5.Location = New System.Drawing.Point(407, 28)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Backup Set and Type"
        '
        'cmdLogs
        '
        Me.cmdLogs.Location = New System.Drawing.Point(289, 17)
        Me.cmdLogs.Name = "cmdLogs"
        Me.cmdLogs.Size = New System.Drawing.Size(81, 22)
        Me.cmdLogs.TabIndex = 6
        Me.cmdLogs.Text = "View Logs"
        Me.cmdLogs.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(88, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Set"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(173, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Type"
        '
        'cboBackupType
        '
        Me.cboBackupType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBackupType.FormattingEnabled = True
        Me.cboBackupType.Items.AddRange(New Object() {"DIFF", "FULL"})
        Me.cboBackupType.Location = New System.Drawing.Point(206, 19)
        Me.cboBackupType.Name = "cboBackupType"
        Me.cboBackupType.Size = New System.Drawing.Size(57, 21)
        Me.cboBackupType.Sorted = True
        Me.cboBackupType.TabIndex = 19
        '
        'cboBackupSet
        '
        Me.cboBackupSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBackupSet.FormattingEnabled = True
        Me.cboBackupSet.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboBackupSet.Location = New System.Drawing.Point(113, 19)
        Me.cboBackupSet.Name = "cboBackupSet"
        Me.cboBackupSet.Size = New System.Drawing.Size(38, 21)
        Me.cboBackupSet.TabIndex = 17
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox4.Controls.Add(Me.cmdSetSchedules)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.txtTargetLocation)
        Me.GroupBox4.Controls.Add(Me.cmdTargetLocation)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 278)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox4.TabIndex = 28
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Target"
        '
        'cmdSetSchedules
        '
        Me.cmdSetSchedules.Location = New System.Drawing.Point(304, 17)
        Me.cmdSetSchedules.Name = "cmdSetSchedules"
        Me.cmdSetSchedules.Size = New System.Drawing.Size(63, 23)
        Me.cmdSetSchedules.TabIndex = 8
        Me.cmdSetSchedules.Text = "SetSched"
        Me.cmdSetSchedules.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Target"
        '
        'txtTargetLocation
        '
        Me.txtTargetLocation.Location = New System.Drawing.Point(56, 19)
        Me.txtTargetLocation.Name = "txtTargetLocation"
        Me.txtTargetLocation.Size = New System.Drawing.Size(214, 20)
        Me.txtTargetLocation.TabIndex = 6
        Me.txtTargetLocation.Text = "G:\Snapshot"
        '
        'cmdTargetLocation
        '
        Me.cmdTargetLocation.Location = New System.Drawing.Point(276, 17)
        Me.cmdTargetLocation.Name = "cmdTargetLocation"
        Me.cmdTargetLocation.Size = New System.Drawing.Size(23, 23)
        Me.cmdTargetLocation.TabIndex = 7
        Me.cmdTargetLocation.Text = "<"
        Me.cmdTargetLocation.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.cmdSelectDrives)
        Me.GroupBox2.Controls.Add(Me.txtDrivesToBackup)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmdOpenSnapshot)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Source"
        '
        'cmdSelectDrives
        '
        Me.cmdSelectDrives.Location = New System.Drawing.Point(231, 17)
        Me.cmdSelectDrives.Name = "cmdSelectDrives"
        Me.cmdSelectDrives.Size = New System.Drawing.Size(67, 22)
        Me.cmdSelectDrives.TabIndex = 5
        Me.cmdSelectDrives.Text = "Select"
        Me.cmdSelectDrives.UseVisualStyleBackColor = True
        '
        'txtDrivesToBackup
        '
        Me.txtDrivesToBackup.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDrivesToBackup.Location = New System.Drawing.Point(88, 19)
        Me.txtDrivesToBackup.Name = "txtDrivesToBackup"
        Me.txtDrivesToBackup.Size = New System.Drawing.Size(137, 20)
        Me.txtDrivesToBackup.TabIndex = 3
        Me.txtDrivesToBackup.Text = "HD1:1+C:+D:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Select Drives"
        '
        'cmdOpenSnapshot
        '
        Me.cmdOpenSnapshot.Location = New System.Drawing.Point(304, 17)
        Me.cmdOpenSnapshot.Name = "cmdOpenSnapshot"
        Me.cmdOpenSnapshot.Size = New System.Drawing.Size(67, 22)
        Me.cmdOpenSnapshot.TabIndex = 4
        Me.cmdOpenSnapshot.Text = "Snapshot"
        Me.cmdOpenSnapshot.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.cmdAddExclusion)
        Me.GroupBox3.Controls.Add(Me.lstExclusions)
        Me.GroupBox3.Location = New System.Drawing.Point(407, 253)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(385, 196)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Folders to Exclude"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(128, 13)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "right-click to edit or delete"
        '
        'cmdAddExclusion
        '
        Me.cmdAddExclusion.Location = New System.Drawing.Point(284, 162)
        Me.cmdAddExclusion.Name = "cmdAddExclusion"
        Me.cmdAddExclusion.Size = New System.Drawing.Size(86, 23)
        Me.cmdAddExclusion.TabIndex = 14
        Me.cmdAddExclusion.Text = "Add"
        Me.cmdAddExclusion.UseVisualStyleBackColor = True
        '
        'lstExclusions
        '
        Me.lstExclusions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FoldertoExclude})
        Me.lstExclusions.HideSelection = False
        Me.lstExclusions.Location = New System.Drawing.Point(14, 19)
        Me.lstExclusions.Name = "lstExclusions"
        Me.lstExclusions.Size = New System.Drawing.Size(353, 137)
        Me.lstExclusions.TabIndex = 12
        Me.lstExclusions.UseCompatibleStateImageBehavior = False
        Me.lstExclusions.View = System.Windows.Forms.View.Details
        '
        'FoldertoExclude
        '
        Me.FoldertoExclude.Text = "Folder to Exclude"
        Me.FoldertoExclude.Width = 309
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdRunNow, Me.ToolStripSeparator4, Me.cmdCancel, Me.cmdShowCmd, Me.ToolStripSeparator7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(806, 25)
        Me.ToolStrip1.TabIndex = 34
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdRunNow
        '
        Me.cmdRunNow.Image = CType(resources.GetObject("cmdRunNow.Image"), System.Drawing.Image)
        Me.cmdRunNow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRunNow.Name = "cmdRunNow"
        Me.cmdRunNow.Size = New System.Drawing.Size(76, 22)
        Me.cmdRunNow.Text = "Run Now"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(63, 22)
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdShowCmd
        '
        Me.cmdShowCmd.Image = CType(resources.GetObject("cmdShowCmd.Image"), System.Drawing.Image)
        Me.cmdShowCmd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdShowCmd.Name = "cmdShowCmd"
        Me.cmdShowCmd.Size = New System.Drawing.Size(84, 22)
        Me.cmdShowCmd.Text = "Command"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'frmBackupJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 461)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBoxPreCommand)
        Me.Controls.Add(Me.GroupMapping)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBackupJob"
        Me.Text = "Backup Job"
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBoxPreCommand.ResumeLayout(False)
        Me.GroupBoxPreCommand.PerformLayout()
        Me.GroupMapping.ResumeLayout(False)
        Me.GroupMapping.PerformLayout()
        Me.PanelDriveToMap.ResumeLayout(False)
        Me.PanelDriveToMap.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents chkClearRecycleBins As System.Windows.Forms.CheckBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxPreCommand As System.Windows.Forms.GroupBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents chkWinSCP As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPostCommand As System.Windows.Forms.TextBox
    Friend WithEvents txtPreCommand As System.Windows.Forms.TextBox
    Friend WithEvents GroupMapping As System.Windows.Forms.GroupBox
    Friend WithEvents PanelDriveToMap As System.Windows.Forms.Panel
    Friend WithEvents lblDriveLetterToMap As System.Windows.Forms.Label
    Friend WithEvents optShowAll As System.Windows.Forms.RadioButton
    Friend WithEvents optOnlyAvailable As System.Windows.Forms.RadioButton
    Friend WithEvents cboDriveToMap As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optUseNetworkPath As System.Windows.Forms.RadioButton
    Friend WithEvents optUseDriveLetter As System.Windows.Forms.RadioButton
    Friend WithEvents cmdUnMap As System.Windows.Forms.Button
    Friend WithEvents cmdMapNow As System.Windows.Forms.Button
    Friend WithEvents txtSharePassword As System.Windows.Forms.TextBox
    Friend WithEvents lblSharePassword As System.Windows.Forms.Label
    Friend WithEvents txtShareUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdNetworkShare As System.Windows.Forms.Button
    Friend WithEvents txtNetworkShare As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rbUseVssNo As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbUseVssYes As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdLogs As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboBackupType As System.Windows.Forms.ComboBox
    Friend WithEvents cboBackupSet As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSetSchedules As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTargetLocation As System.Windows.Forms.TextBox
    Friend WithEvents cmdTargetLocation As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSelectDrives As System.Windows.Forms.Button
    Friend WithEvents txtDrivesToBackup As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdOpenSnapshot As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdAddExclusion As System.Windows.Forms.Button
    Friend WithEvents lstExclusions As System.Windows.Forms.ListView
    Friend WithEvents FoldertoExclude As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdRunNow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdShowCmd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
End Class
