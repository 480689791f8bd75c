Partial Class frmLoader
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"True", "Set1 Full", "1", "FULL", "SMTWTFS", "1", "20:00", "2015-01-15", "2015-11-21 20:00", "2015-11-27 20:00"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoader))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.BackupSettings = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.chkClearRecycleBins = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.chkPreCommand = New System.Windows.Forms.CheckBox()
        Me.chkDriveMapping = New System.Windows.Forms.CheckBox()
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
        Me.RcExcludeList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MirrorSettings = New System.Windows.Forms.TabPage()
        Me.chkMirrorNotSet = New System.Windows.Forms.CheckBox()
        Me.chkMirror = New System.Windows.Forms.CheckBox()
        Me.GroupMirror = New System.Windows.Forms.GroupBox()
        Me.cmdUnMapMirror = New System.Windows.Forms.Button()
        Me.cmdMapMirror = New System.Windows.Forms.Button()
        Me.chkEnsureEnoughSpace = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.optMirrorFullBackupSet = New System.Windows.Forms.RadioButton()
        Me.optMirrorOnlyCurrentJob = New System.Windows.Forms.RadioButton()
        Me.chkRescan = New System.Windows.Forms.CheckBox()
        Me.cboMirrorSet = New System.Windows.Forms.ComboBox()
        Me.cboMirrorType = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cmdAnalyze = New System.Windows.Forms.Button()
        Me.cmdMirrorScan = New System.Windows.Forms.Button()
        Me.lblListCountTarget = New System.Windows.Forms.Label()
        Me.lblListCountSource = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lstTarget = New System.Windows.Forms.ListView()
        Me.lstSource = New System.Windows.Forms.ListView()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkMirrorOnlyClearOnFull = New System.Windows.Forms.CheckBox()
        Me.txtMirrorPassword = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtMirrorUserName = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtMirrorNotes = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtTimeOut = New System.Windows.Forms.TextBox()
        Me.lblMirror = New System.Windows.Forms.Label()
        Me.chkMirrorClear = New System.Windows.Forms.CheckBox()
        Me.cmdCopyMirrorNow = New System.Windows.Forms.Button()
        Me.cmdMirror = New System.Windows.Forms.Button()
        Me.txtMirror = New System.Windows.Forms.TextBox()
        Me.lblMirrorTarget = New System.Windows.Forms.Label()
        Me.chkMirrorNotNeeded = New System.Windows.Forms.CheckBox()
        Me.SendLogs = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lblExpiry = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.lblViewingLog = New System.Windows.Forms.Label()
        Me.cmdOpenInViewer = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmdLoadPreviousLog = New System.Windows.Forms.Button()
        Me.txtSendLog = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cboSendType = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cboSendResult = New System.Windows.Forms.ComboBox()
        Me.cboSendSet = New System.Windows.Forms.ComboBox()
        Me.cboSendMirror = New System.Windows.Forms.ComboBox()
        Me.chkSendToSQL = New System.Windows.Forms.CheckBox()
        Me.chkSendLogsViaEmail = New System.Windows.Forms.CheckBox()
        Me.GroupBoxSQL = New System.Windows.Forms.GroupBox()
        Me.chkForceProtocols = New System.Windows.Forms.CheckBox()
        Me.GroupBoxWebServOverWrite = New System.Windows.Forms.GroupBox()
        Me.chkCertificate = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cmdTestConnection = New System.Windows.Forms.Button()
        Me.chkSecureConnection = New System.Windows.Forms.CheckBox()
        Me.cboProtocol = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.lblRetrySendToSQL = New System.Windows.Forms.Label()
        Me.txtLastID = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtWebService = New System.Windows.Forms.TextBox()
        Me.cmdSendToSQL = New System.Windows.Forms.Button()
        Me.GroupBoxEmail = New System.Windows.Forms.GroupBox()
        Me.chkSmtpUseSSL = New System.Windows.Forms.CheckBox()
        Me.txtSmtpServer = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdSendEmail = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSmtpPort = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSmtpUser = New System.Windows.Forms.TextBox()
        Me.txtSmtpPassword = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtFromAddress = New System.Windows.Forms.TextBox()
        Me.txtToAddresses = New System.Windows.Forms.TextBox()
        Me.Scheduler = New System.Windows.Forms.TabPage()
        Me.lblScheduleStatus = New System.Windows.Forms.Label()
        Me.lblScheduleListCount = New System.Windows.Forms.Label()
        Me.lstSchedules = New System.Windows.Forms.ListView()
        Me.EnabledDisabled = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TaskName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BackupSet = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BackupType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RunOn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.EveryWeek = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RunAt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StartingOn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.NextRun = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LastRun = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StatusColumn = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BackupLog = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TargetFolder = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RcScheduleList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewBackupLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RunNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileLevelBackup = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.cmdFileLevel_BrowseFolder = New System.Windows.Forms.Button()
        Me.chkFileLevel_UseBackupTarget = New System.Windows.Forms.CheckBox()
        Me.cmdFileLevelCopyNow = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtFileLevelTargetFolder = New System.Windows.Forms.TextBox()
        Me.chkFileLevel_Enable = New System.Windows.Forms.CheckBox()
        Me.FileLevel_Panel = New System.Windows.Forms.Panel()
        Me.lstFileLevelSourceFolders = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rcFileLevelList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopySelectedOnlyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CancelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.cmdFileLevel_AddFolder = New System.Windows.Forms.ToolStripButton()
        Me.cmdFileLevel_RemoveFolder = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.lblFileLevel_FolderCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.WinSCP = New System.Windows.Forms.TabPage()
        Me.GroupBoxVmWareFiles = New System.Windows.Forms.GroupBox()
        Me.lblVmWareListCount = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.cmdOpenVmWareTargetFolder = New System.Windows.Forms.Button()
        Me.cmdVmWareClearList = New System.Windows.Forms.Button()
        Me.cmdWinSCPSourceFilesImport = New System.Windows.Forms.Button()
        Me.lstSourceFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rcSourceFiles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddNewPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditSelectedPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdWinSCPDownloadFilesNow = New System.Windows.Forms.Button()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtWinSCPTargetFolder = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.GroupBoxVmWareCredentials = New System.Windows.Forms.GroupBox()
        Me.cboWinSCPProtocol = New System.Windows.Forms.ComboBox()
        Me.cmdopenWinSCP = New System.Windows.Forms.Button()
        Me.cmdWinSCP = New System.Windows.Forms.Button()
        Me.lblWinSCPTestResult = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.cmdVmWareConnect = New System.Windows.Forms.Button()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtWinSCPFingerPrint = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtVmWareIP = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtVmWarePassword = New System.Windows.Forms.TextBox()
        Me.txtVmWareUser = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.ProgramConfiguration = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.cmdEstablishProtocol = New System.Windows.Forms.Button()
        Me.cboPriority = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblTargetLog = New System.Windows.Forms.Label()
        Me.lblLogFile = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.cmdCheckSnapshotEXE = New System.Windows.Forms.Button()
        Me.chkEnableAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.cmdCheckIn = New System.Windows.Forms.Button()
        Me.lblCheckIn = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.cmdCreateDesktopIcon = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtRetrySQLCount = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.cmdCopyThis = New System.Windows.Forms.Button()
        Me.txtCopyThis = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.lblMinuteToCheckForUpdateOn = New System.Windows.Forms.Label()
        Me.lblProgramBusy = New System.Windows.Forms.Label()
        Me.ResetBusy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ResetBusyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtHoursForBackup = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmdServices = New System.Windows.Forms.Button()
        Me.txtServicePassword = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtServiceUser = New System.Windows.Forms.TextBox()
        Me.cmdServiceStart = New System.Windows.Forms.Button()
        Me.cmdServiceRemove = New System.Windows.Forms.Button()
        Me.cmdServiceStop = New System.Windows.Forms.Button()
        Me.cmdRestartService = New System.Windows.Forms.Button()
        Me.cmdServiceInstall = New System.Windows.Forms.Button()
        Me.rbServiceInstallAsUser = New System.Windows.Forms.RadioButton()
        Me.rbServiceInstallAsSystem = New System.Windows.Forms.RadioButton()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdExePath = New System.Windows.Forms.Button()
        Me.txtExePath = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdRunNow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdShowCmd = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLoad = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdEventLog = New System.Windows.Forms.ToolStripButton()
        Me.cmdLog = New System.Windows.Forms.ToolStripButton()
        Me.cmdAbout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdUpdate = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblArchitecture = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblService = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblScheduler = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblReset = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblProtocol = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtSiteName = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TimerSchedule = New System.Windows.Forms.Timer(Me.components)
        Me.ServiceController1 = New System.ServiceProcess.ServiceController()
        Me.TimerResetRunning = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerProtocol = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.cmdWindowsSchedule_New = New System.Windows.Forms.ToolStripButton()
        Me.cmdWindowsSchedule_Open = New System.Windows.Forms.ToolStripButton()
        Me.cmdWindowsSchedule_Save = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblScheduleWindowsSchedule = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdWindowsScheduler_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1.SuspendLayout()
        Me.BackupSettings.SuspendLayout()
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
        Me.RcExcludeList.SuspendLayout()
        Me.MirrorSettings.SuspendLayout()
        Me.GroupMirror.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.SendLogs.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBoxSQL.SuspendLayout()
        Me.GroupBoxWebServOverWrite.SuspendLayout()
        Me.GroupBoxEmail.SuspendLayout()
        Me.Scheduler.SuspendLayout()
        Me.RcScheduleList.SuspendLayout()
        Me.FileLevelBackup.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.FileLevel_Panel.SuspendLayout()
        Me.rcFileLevelList.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.WinSCP.SuspendLayout()
        Me.GroupBoxVmWareFiles.SuspendLayout()
        Me.rcSourceFiles.SuspendLayout()
        Me.GroupBoxVmWareCredentials.SuspendLayout()
        Me.ProgramConfiguration.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.ResetBusy.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.BackupSettings)
        Me.TabControl1.Controls.Add(Me.MirrorSettings)
        Me.TabControl1.Controls.Add(Me.SendLogs)
        Me.TabControl1.Controls.Add(Me.Scheduler)
        Me.TabControl1.Controls.Add(Me.FileLevelBackup)
        Me.TabControl1.Controls.Add(Me.WinSCP)
        Me.TabControl1.Controls.Add(Me.ProgramConfiguration)
        Me.TabControl1.Location = New System.Drawing.Point(12, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(812, 464)
        Me.TabControl1.TabIndex = 7
        '
        'BackupSettings
        '
        Me.BackupSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BackupSettings.Controls.Add(Me.GroupBox15)
        Me.BackupSettings.Controls.Add(Me.chkPreCommand)
        Me.BackupSettings.Controls.Add(Me.chkDriveMapping)
        Me.BackupSettings.Controls.Add(Me.GroupBoxPreCommand)
        Me.BackupSettings.Controls.Add(Me.GroupMapping)
        Me.BackupSettings.Controls.Add(Me.GroupBox6)
        Me.BackupSettings.Controls.Add(Me.GroupBox5)
        Me.BackupSettings.Controls.Add(Me.GroupBox4)
        Me.BackupSettings.Controls.Add(Me.GroupBox2)
        Me.BackupSettings.Controls.Add(Me.GroupBox3)
        Me.BackupSettings.Location = New System.Drawing.Point(4, 22)
        Me.BackupSettings.Name = "BackupSettings"
        Me.BackupSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.BackupSettings.Size = New System.Drawing.Size(804, 438)
        Me.BackupSettings.TabIndex = 0
        Me.BackupSettings.Text = "Backup Settings"
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox15.Controls.Add(Me.chkClearRecycleBins)
        Me.GroupBox15.Controls.Add(Me.Label49)
        Me.GroupBox15.Location = New System.Drawing.Point(11, 315)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox15.TabIndex = 8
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
        'chkPreCommand
        '
        Me.chkPreCommand.AutoSize = True
        Me.chkPreCommand.Location = New System.Drawing.Point(661, 63)
        Me.chkPreCommand.Name = "chkPreCommand"
        Me.chkPreCommand.Size = New System.Drawing.Size(121, 17)
        Me.chkPreCommand.TabIndex = 26
        Me.chkPreCommand.Text = "Pre-Post Commands"
        Me.chkPreCommand.UseVisualStyleBackColor = True
        '
        'chkDriveMapping
        '
        Me.chkDriveMapping.AutoSize = True
        Me.chkDriveMapping.Location = New System.Drawing.Point(266, 65)
        Me.chkDriveMapping.Name = "chkDriveMapping"
        Me.chkDriveMapping.Size = New System.Drawing.Size(84, 17)
        Me.chkDriveMapping.TabIndex = 17
        Me.chkDriveMapping.Text = "Map a Drive"
        Me.chkDriveMapping.UseVisualStyleBackColor = True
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
        Me.GroupBoxPreCommand.Location = New System.Drawing.Point(406, 65)
        Me.GroupBoxPreCommand.Name = "GroupBoxPreCommand"
        Me.GroupBoxPreCommand.Size = New System.Drawing.Size(382, 160)
        Me.GroupBoxPreCommand.TabIndex = 25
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
        Me.GroupMapping.Location = New System.Drawing.Point(11, 65)
        Me.GroupMapping.Name = "GroupMapping"
        Me.GroupMapping.Size = New System.Drawing.Size(382, 185)
        Me.GroupMapping.TabIndex = 24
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
        Me.GroupBox6.Location = New System.Drawing.Point(11, 374)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox6.TabIndex = 23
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
        Me.GroupBox5.Location = New System.Drawing.Point(406, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox5.TabIndex = 8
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
        Me.GroupBox4.Location = New System.Drawing.Point(11, 256)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox4.TabIndex = 6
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
        Me.ToolTip1.SetToolTip(Me.cmdSetSchedules, "Set this target to all scheduled items.")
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
        Me.GroupBox2.Location = New System.Drawing.Point(11, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 53)
        Me.GroupBox2.TabIndex = 5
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
        Me.GroupBox3.Location = New System.Drawing.Point(406, 231)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(385, 196)
        Me.GroupBox3.TabIndex = 4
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
        Me.lstExclusions.ContextMenuStrip = Me.RcExcludeList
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
        'RcExcludeList
        '
        Me.RcExcludeList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem, Me.ToolStripSeparator5, Me.DeleteToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem4})
        Me.RcExcludeList.Name = "ContextMenuStrip1"
        Me.RcExcludeList.Size = New System.Drawing.Size(111, 82)
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(107, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(107, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripMenuItem4.Text = "Cancel"
        '
        'MirrorSettings
        '
        Me.MirrorSettings.Controls.Add(Me.chkMirrorNotSet)
        Me.MirrorSettings.Controls.Add(Me.chkMirror)
        Me.MirrorSettings.Controls.Add(Me.GroupMirror)
        Me.MirrorSettings.Controls.Add(Me.chkMirrorNotNeeded)
        Me.MirrorSettings.Location = New System.Drawing.Point(4, 22)
        Me.MirrorSettings.Name = "MirrorSettings"
        Me.MirrorSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.MirrorSettings.Size = New System.Drawing.Size(804, 438)
        Me.MirrorSettings.TabIndex = 1
        Me.MirrorSettings.Text = "Mirror Settings"
        '
        'chkMirrorNotSet
        '
        Me.chkMirrorNotSet.AutoSize = True
        Me.chkMirrorNotSet.Location = New System.Drawing.Point(535, 10)
        Me.chkMirrorNotSet.Name = "chkMirrorNotSet"
        Me.chkMirrorNotSet.Size = New System.Drawing.Size(214, 17)
        Me.chkMirrorNotSet.TabIndex = 24
        Me.chkMirrorNotSet.Text = "Mark Mirror as Not Set (needs attention)"
        Me.chkMirrorNotSet.UseVisualStyleBackColor = True
        '
        'chkMirror
        '
        Me.chkMirror.AutoSize = True
        Me.chkMirror.Location = New System.Drawing.Point(51, 10)
        Me.chkMirror.Name = "chkMirror"
        Me.chkMirror.Size = New System.Drawing.Size(283, 17)
        Me.chkMirror.TabIndex = 7
        Me.chkMirror.Text = "Once the Backup is completed, Mirror to other location"
        Me.chkMirror.UseVisualStyleBackColor = True
        '
        'GroupMirror
        '
        Me.GroupMirror.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupMirror.Controls.Add(Me.cmdUnMapMirror)
        Me.GroupMirror.Controls.Add(Me.cmdMapMirror)
        Me.GroupMirror.Controls.Add(Me.chkEnsureEnoughSpace)
        Me.GroupMirror.Controls.Add(Me.GroupBox16)
        Me.GroupMirror.Controls.Add(Me.chkRescan)
        Me.GroupMirror.Controls.Add(Me.cboMirrorSet)
        Me.GroupMirror.Controls.Add(Me.cboMirrorType)
        Me.GroupMirror.Controls.Add(Me.Label38)
        Me.GroupMirror.Controls.Add(Me.cmdAnalyze)
        Me.GroupMirror.Controls.Add(Me.cmdMirrorScan)
        Me.GroupMirror.Controls.Add(Me.lblListCountTarget)
        Me.GroupMirror.Controls.Add(Me.lblListCountSource)
        Me.GroupMirror.Controls.Add(Me.Label35)
        Me.GroupMirror.Controls.Add(Me.Label37)
        Me.GroupMirror.Controls.Add(Me.lstTarget)
        Me.GroupMirror.Controls.Add(Me.lstSource)
        Me.GroupMirror.Controls.Add(Me.Label36)
        Me.GroupMirror.Controls.Add(Me.Label19)
        Me.GroupMirror.Controls.Add(Me.chkMirrorOnlyClearOnFull)
        Me.GroupMirror.Controls.Add(Me.txtMirrorPassword)
        Me.GroupMirror.Controls.Add(Me.Label25)
        Me.GroupMirror.Controls.Add(Me.txtMirrorUserName)
        Me.GroupMirror.Controls.Add(Me.Label24)
        Me.GroupMirror.Controls.Add(Me.txtMirrorNotes)
        Me.GroupMirror.Controls.Add(Me.Label23)
        Me.GroupMirror.Controls.Add(Me.txtTimeOut)
        Me.GroupMirror.Controls.Add(Me.lblMirror)
        Me.GroupMirror.Controls.Add(Me.chkMirrorClear)
        Me.GroupMirror.Controls.Add(Me.cmdCopyMirrorNow)
        Me.GroupMirror.Controls.Add(Me.cmdMirror)
        Me.GroupMirror.Controls.Add(Me.txtMirror)
        Me.GroupMirror.Controls.Add(Me.lblMirrorTarget)
        Me.GroupMirror.Enabled = False
        Me.GroupMirror.Location = New System.Drawing.Point(17, 32)
        Me.GroupMirror.Name = "GroupMirror"
        Me.GroupMirror.Size = New System.Drawing.Size(772, 377)
        Me.GroupMirror.TabIndex = 6
        Me.GroupMirror.TabStop = False
        Me.GroupMirror.Text = "Mirror Backup"
        '
        'cmdUnMapMirror
        '
        Me.cmdUnMapMirror.Location = New System.Drawing.Point(381, 44)
        Me.cmdUnMapMirror.Name = "cmdUnMapMirror"
        Me.cmdUnMapMirror.Size = New System.Drawing.Size(85, 23)
        Me.cmdUnMapMirror.TabIndex = 49
        Me.cmdUnMapMirror.Text = "UnMap Now"
        Me.cmdUnMapMirror.UseVisualStyleBackColor = True
        '
        'cmdMapMirror
        '
        Me.cmdMapMirror.Location = New System.Drawing.Point(381, 18)
        Me.cmdMapMirror.Name = "cmdMapMirror"
        Me.cmdMapMirror.Size = New System.Drawing.Size(85, 23)
        Me.cmdMapMirror.TabIndex = 48
        Me.cmdMapMirror.Text = "Map Now"
        Me.cmdMapMirror.UseVisualStyleBackColor = True
        '
        'chkEnsureEnoughSpace
        '
        Me.chkEnsureEnoughSpace.AutoSize = True
        Me.chkEnsureEnoughSpace.Location = New System.Drawing.Point(228, 110)
        Me.chkEnsureEnoughSpace.Name = "chkEnsureEnoughSpace"
        Me.chkEnsureEnoughSpace.Size = New System.Drawing.Size(133, 17)
        Me.chkEnsureEnoughSpace.TabIndex = 47
        Me.chkEnsureEnoughSpace.Text = "Ensure Enough Space"
        Me.ToolTip1.SetToolTip(Me.chkEnsureEnoughSpace, "Make sure there is enough space to make the copy")
        Me.chkEnsureEnoughSpace.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.optMirrorFullBackupSet)
        Me.GroupBox16.Controls.Add(Me.optMirrorOnlyCurrentJob)
        Me.GroupBox16.Location = New System.Drawing.Point(384, 79)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(365, 43)
        Me.GroupBox16.TabIndex = 46
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "What to Copy"
        '
        'optMirrorFullBackupSet
        '
        Me.optMirrorFullBackupSet.AutoSize = True
        Me.optMirrorFullBackupSet.Checked = True
        Me.optMirrorFullBackupSet.Location = New System.Drawing.Point(158, 16)
        Me.optMirrorFullBackupSet.Name = "optMirrorFullBackupSet"
        Me.optMirrorFullBackupSet.Size = New System.Drawing.Size(181, 17)
        Me.optMirrorFullBackupSet.TabIndex = 1
        Me.optMirrorFullBackupSet.TabStop = True
        Me.optMirrorFullBackupSet.Text = "Always Copy the Full Backup Set"
        Me.ToolTip1.SetToolTip(Me.optMirrorFullBackupSet, "Always copy the entire SET folder." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.optMirrorFullBackupSet.UseVisualStyleBackColor = True
        '
        'optMirrorOnlyCurrentJob
        '
        Me.optMirrorOnlyCurrentJob.AutoSize = True
        Me.optMirrorOnlyCurrentJob.Location = New System.Drawing.Point(29, 16)
        Me.optMirrorOnlyCurrentJob.Name = "optMirrorOnlyCurrentJob"
        Me.optMirrorOnlyCurrentJob.Size = New System.Drawing.Size(103, 17)
        Me.optMirrorOnlyCurrentJob.TabIndex = 0
        Me.optMirrorOnlyCurrentJob.Text = "Only Current Job"
        Me.ToolTip1.SetToolTip(Me.optMirrorOnlyCurrentJob, "Only copy the job that was done:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the current job was a d" &
        "ifferential, only the DIFF folder will be copied" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If the curren" &
        "t job was a FULL, the entire SET folder will be copied." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.optMirrorOnlyCurrentJob.UseVisualStyleBackColor = True
        '
        'chkRescan
        '
        Me.chkRescan.AutoSize = True
        Me.chkRescan.Location = New System.Drawing.Point(503, 128)
        Me.chkRescan.Name = "chkRescan"
        Me.chkRescan.Size = New System.Drawing.Size(127, 17)
        Me.chkRescan.TabIndex = 45
        Me.chkRescan.Text = "ReScan Drive Before"
        Me.chkRescan.UseVisualStyleBackColor = True
        '
        'cboMirrorSet
        '
        Me.cboMirrorSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMirrorSet.FormattingEnabled = True
        Me.cboMirrorSet.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboMirrorSet.Location = New System.Drawing.Point(161, 338)
        Me.cboMirrorSet.Name = "cboMirrorSet"
        Me.cboMirrorSet.Size = New System.Drawing.Size(38, 21)
        Me.cboMirrorSet.TabIndex = 44
        '
        'cboMirrorType
        '
        Me.cboMirrorType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMirrorType.FormattingEnabled = True
        Me.cboMirrorType.Items.AddRange(New Object() {"DIFF", "FULL"})
        Me.cboMirrorType.Location = New System.Drawing.Point(260, 338)
        Me.cboMirrorType.Name = "cboMirrorType"
        Me.cboMirrorType.Size = New System.Drawing.Size(57, 21)
        Me.cboMirrorType.Sorted = True
        Me.cboMirrorType.TabIndex = 43
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(39, 341)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(84, 13)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "Current Backup:"
        '
        'cmdAnalyze
        '
        Me.cmdAnalyze.Location = New System.Drawing.Point(463, 338)
        Me.cmdAnalyze.Name = "cmdAnalyze"
        Me.cmdAnalyze.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnalyze.TabIndex = 41
        Me.cmdAnalyze.Text = "Analyze"
        Me.cmdAnalyze.UseVisualStyleBackColor = True
        '
        'cmdMirrorScan
        '
        Me.cmdMirrorScan.Location = New System.Drawing.Point(381, 338)
        Me.cmdMirrorScan.Name = "cmdMirrorScan"
        Me.cmdMirrorScan.Size = New System.Drawing.Size(75, 23)
        Me.cmdMirrorScan.TabIndex = 40
        Me.cmdMirrorScan.Text = "Scan"
        Me.cmdMirrorScan.UseVisualStyleBackColor = True
        '
        'lblListCountTarget
        '
        Me.lblListCountTarget.Location = New System.Drawing.Point(584, 140)
        Me.lblListCountTarget.Name = "lblListCountTarget"
        Me.lblListCountTarget.Size = New System.Drawing.Size(152, 13)
        Me.lblListCountTarget.TabIndex = 39
        Me.lblListCountTarget.Text = "List Count: 0"
        Me.lblListCountTarget.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblListCountSource
        '
        Me.lblListCountSource.Location = New System.Drawing.Point(223, 140)
        Me.lblListCountSource.Name = "lblListCountSource"
        Me.lblListCountSource.Size = New System.Drawing.Size(152, 13)
        Me.lblListCountSource.TabIndex = 38
        Me.lblListCountSource.Text = "List Count: 0"
        Me.lblListCountSource.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(381, 140)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 13)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "Target Folder"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(20, 140)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(73, 13)
        Me.Label37.TabIndex = 36
        Me.Label37.Text = "Source Folder"
        '
        'lstTarget
        '
        Me.lstTarget.HideSelection = False
        Me.lstTarget.Location = New System.Drawing.Point(381, 156)
        Me.lstTarget.Name = "lstTarget"
        Me.lstTarget.Size = New System.Drawing.Size(368, 176)
        Me.lstTarget.TabIndex = 35
        Me.lstTarget.UseCompatibleStateImageBehavior = False
        '
        'lstSource
        '
        Me.lstSource.HideSelection = False
        Me.lstSource.Location = New System.Drawing.Point(20, 156)
        Me.lstSource.Name = "lstSource"
        Me.lstSource.Size = New System.Drawing.Size(355, 176)
        Me.lstSource.TabIndex = 34
        Me.lstSource.UseCompatibleStateImageBehavior = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(220, 341)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(34, 13)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "Type:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(129, 341)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Set:"
        '
        'chkMirrorOnlyClearOnFull
        '
        Me.chkMirrorOnlyClearOnFull.AutoSize = True
        Me.chkMirrorOnlyClearOnFull.Location = New System.Drawing.Point(20, 110)
        Me.chkMirrorOnlyClearOnFull.Name = "chkMirrorOnlyClearOnFull"
        Me.chkMirrorOnlyClearOnFull.Size = New System.Drawing.Size(158, 17)
        Me.chkMirrorOnlyClearOnFull.TabIndex = 29
        Me.chkMirrorOnlyClearOnFull.Text = "Only Clear on FULL Backup"
        Me.chkMirrorOnlyClearOnFull.UseVisualStyleBackColor = True
        '
        'txtMirrorPassword
        '
        Me.txtMirrorPassword.Location = New System.Drawing.Point(289, 47)
        Me.txtMirrorPassword.Name = "txtMirrorPassword"
        Me.txtMirrorPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMirrorPassword.Size = New System.Drawing.Size(72, 20)
        Me.txtMirrorPassword.TabIndex = 27
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(250, 50)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(33, 13)
        Me.Label25.TabIndex = 26
        Me.Label25.Text = "Pass."
        '
        'txtMirrorUserName
        '
        Me.txtMirrorUserName.Location = New System.Drawing.Point(94, 47)
        Me.txtMirrorUserName.Name = "txtMirrorUserName"
        Me.txtMirrorUserName.Size = New System.Drawing.Size(143, 20)
        Me.txtMirrorUserName.TabIndex = 25
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "User Name"
        '
        'txtMirrorNotes
        '
        Me.txtMirrorNotes.Location = New System.Drawing.Point(477, 31)
        Me.txtMirrorNotes.Multiline = True
        Me.txtMirrorNotes.Name = "txtMirrorNotes"
        Me.txtMirrorNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMirrorNotes.Size = New System.Drawing.Size(272, 36)
        Me.txtMirrorNotes.TabIndex = 10
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(474, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 13)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Mirror Notes"
        '
        'txtTimeOut
        '
        Me.txtTimeOut.Location = New System.Drawing.Point(289, 79)
        Me.txtTimeOut.Name = "txtTimeOut"
        Me.txtTimeOut.Size = New System.Drawing.Size(72, 20)
        Me.txtTimeOut.TabIndex = 3
        Me.txtTimeOut.Text = "6"
        Me.txtTimeOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMirror
        '
        Me.lblMirror.AutoSize = True
        Me.lblMirror.Location = New System.Drawing.Point(248, 83)
        Me.lblMirror.Name = "lblMirror"
        Me.lblMirror.Size = New System.Drawing.Size(35, 13)
        Me.lblMirror.TabIndex = 4
        Me.lblMirror.Text = "Hours"
        '
        'chkMirrorClear
        '
        Me.chkMirrorClear.AutoSize = True
        Me.chkMirrorClear.Location = New System.Drawing.Point(20, 82)
        Me.chkMirrorClear.Name = "chkMirrorClear"
        Me.chkMirrorClear.Size = New System.Drawing.Size(181, 17)
        Me.chkMirrorClear.TabIndex = 22
        Me.chkMirrorClear.Text = "Always Clear Target Before Copy"
        Me.chkMirrorClear.UseVisualStyleBackColor = True
        '
        'cmdCopyMirrorNow
        '
        Me.cmdCopyMirrorNow.Location = New System.Drawing.Point(595, 338)
        Me.cmdCopyMirrorNow.Name = "cmdCopyMirrorNow"
        Me.cmdCopyMirrorNow.Size = New System.Drawing.Size(154, 23)
        Me.cmdCopyMirrorNow.TabIndex = 8
        Me.cmdCopyMirrorNow.Text = "Mirror Now"
        Me.cmdCopyMirrorNow.UseVisualStyleBackColor = True
        '
        'cmdMirror
        '
        Me.cmdMirror.Location = New System.Drawing.Point(338, 18)
        Me.cmdMirror.Name = "cmdMirror"
        Me.cmdMirror.Size = New System.Drawing.Size(23, 23)
        Me.cmdMirror.TabIndex = 7
        Me.cmdMirror.Text = "<"
        Me.cmdMirror.UseVisualStyleBackColor = True
        '
        'txtMirror
        '
        Me.txtMirror.Location = New System.Drawing.Point(94, 21)
        Me.txtMirror.Name = "txtMirror"
        Me.txtMirror.Size = New System.Drawing.Size(238, 20)
        Me.txtMirror.TabIndex = 6
        '
        'lblMirrorTarget
        '
        Me.lblMirrorTarget.AutoSize = True
        Me.lblMirrorTarget.Location = New System.Drawing.Point(17, 24)
        Me.lblMirrorTarget.Name = "lblMirrorTarget"
        Me.lblMirrorTarget.Size = New System.Drawing.Size(70, 13)
        Me.lblMirrorTarget.TabIndex = 5
        Me.lblMirrorTarget.Text = "Target Folder"
        '
        'chkMirrorNotNeeded
        '
        Me.chkMirrorNotNeeded.AutoSize = True
        Me.chkMirrorNotNeeded.Location = New System.Drawing.Point(355, 10)
        Me.chkMirrorNotNeeded.Name = "chkMirrorNotNeeded"
        Me.chkMirrorNotNeeded.Size = New System.Drawing.Size(154, 17)
        Me.chkMirrorNotNeeded.TabIndex = 23
        Me.chkMirrorNotNeeded.Text = "Mark Mirror as Not Needed"
        Me.chkMirrorNotNeeded.UseVisualStyleBackColor = True
        '
        'SendLogs
        '
        Me.SendLogs.Controls.Add(Me.GroupBox7)
        Me.SendLogs.Controls.Add(Me.chkSendToSQL)
        Me.SendLogs.Controls.Add(Me.chkSendLogsViaEmail)
        Me.SendLogs.Controls.Add(Me.GroupBoxSQL)
        Me.SendLogs.Controls.Add(Me.GroupBoxEmail)
        Me.SendLogs.Location = New System.Drawing.Point(4, 22)
        Me.SendLogs.Name = "SendLogs"
        Me.SendLogs.Size = New System.Drawing.Size(804, 438)
        Me.SendLogs.TabIndex = 2
        Me.SendLogs.Text = "Send Logs"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox7.Controls.Add(Me.lblExpiry)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.lblViewingLog)
        Me.GroupBox7.Controls.Add(Me.cmdOpenInViewer)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.cmdLoadPreviousLog)
        Me.GroupBox7.Controls.Add(Me.txtSendLog)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.cboSendType)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.cboSendResult)
        Me.GroupBox7.Controls.Add(Me.cboSendSet)
        Me.GroupBox7.Controls.Add(Me.cboSendMirror)
        Me.GroupBox7.Location = New System.Drawing.Point(14, 21)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(352, 393)
        Me.GroupBox7.TabIndex = 123
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Backup Result to Send"
        '
        'lblExpiry
        '
        Me.lblExpiry.AutoSize = True
        Me.lblExpiry.Location = New System.Drawing.Point(235, 368)
        Me.lblExpiry.Name = "lblExpiry"
        Me.lblExpiry.Size = New System.Drawing.Size(35, 13)
        Me.lblExpiry.TabIndex = 125
        Me.lblExpiry.Text = "NULL"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 313)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(44, 13)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Viewing"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(59, 368)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(170, 13)
        Me.Label51.TabIndex = 124
        Me.Label51.Text = "SnapShot Will Stop Working After:"
        '
        'lblViewingLog
        '
        Me.lblViewingLog.AutoSize = True
        Me.lblViewingLog.Location = New System.Drawing.Point(59, 313)
        Me.lblViewingLog.Name = "lblViewingLog"
        Me.lblViewingLog.Size = New System.Drawing.Size(70, 13)
        Me.lblViewingLog.TabIndex = 124
        Me.lblViewingLog.Text = "                     "
        '
        'cmdOpenInViewer
        '
        Me.cmdOpenInViewer.Location = New System.Drawing.Point(221, 337)
        Me.cmdOpenInViewer.Name = "cmdOpenInViewer"
        Me.cmdOpenInViewer.Size = New System.Drawing.Size(106, 23)
        Me.cmdOpenInViewer.TabIndex = 123
        Me.cmdOpenInViewer.TabStop = False
        Me.cmdOpenInViewer.Text = "Open in Viewer"
        Me.cmdOpenInViewer.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 13)
        Me.Label33.TabIndex = 118
        Me.Label33.Text = "Set"
        '
        'cmdLoadPreviousLog
        '
        Me.cmdLoadPreviousLog.Location = New System.Drawing.Point(62, 337)
        Me.cmdLoadPreviousLog.Name = "cmdLoadPreviousLog"
        Me.cmdLoadPreviousLog.Size = New System.Drawing.Size(106, 23)
        Me.cmdLoadPreviousLog.TabIndex = 122
        Me.cmdLoadPreviousLog.TabStop = False
        Me.cmdLoadPreviousLog.Text = "Load Previous Log"
        Me.cmdLoadPreviousLog.UseVisualStyleBackColor = True
        '
        'txtSendLog
        '
        Me.txtSendLog.Location = New System.Drawing.Point(62, 92)
        Me.txtSendLog.Multiline = True
        Me.txtSendLog.Name = "txtSendLog"
        Me.txtSendLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSendLog.Size = New System.Drawing.Size(265, 218)
        Me.txtSendLog.TabIndex = 110
        Me.txtSendLog.Text = "test"
        Me.txtSendLog.WordWrap = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(195, 63)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(31, 13)
        Me.Label34.TabIndex = 120
        Me.Label34.Text = "Type"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 92)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 13)
        Me.Label27.TabIndex = 112
        Me.Label27.Text = "Log"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 111
        Me.Label17.Text = "Result"
        '
        'cboSendType
        '
        Me.cboSendType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSendType.FormattingEnabled = True
        Me.cboSendType.Items.AddRange(New Object() {"DIFF", "FULL"})
        Me.cboSendType.Location = New System.Drawing.Point(234, 60)
        Me.cboSendType.Name = "cboSendType"
        Me.cboSendType.Size = New System.Drawing.Size(93, 21)
        Me.cboSendType.Sorted = True
        Me.cboSendType.TabIndex = 121
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(195, 32)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(33, 13)
        Me.Label32.TabIndex = 113
        Me.Label32.Text = "Mirror"
        '
        'cboSendResult
        '
        Me.cboSendResult.FormattingEnabled = True
        Me.cboSendResult.Items.AddRange(New Object() {"Test", "Successful", "Failed", "In Progress", ""})
        Me.cboSendResult.Location = New System.Drawing.Point(62, 29)
        Me.cboSendResult.Name = "cboSendResult"
        Me.cboSendResult.Size = New System.Drawing.Size(124, 21)
        Me.cboSendResult.TabIndex = 116
        Me.cboSendResult.Text = "Test"
        '
        'cboSendSet
        '
        Me.cboSendSet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSendSet.FormattingEnabled = True
        Me.cboSendSet.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cboSendSet.Location = New System.Drawing.Point(62, 60)
        Me.cboSendSet.Name = "cboSendSet"
        Me.cboSendSet.Size = New System.Drawing.Size(124, 21)
        Me.cboSendSet.TabIndex = 119
        '
        'cboSendMirror
        '
        Me.cboSendMirror.FormattingEnabled = True
        Me.cboSendMirror.Items.AddRange(New Object() {"Test", "Successful", "Failed", "Not Needed", "Not Set", "In Progress", "Will Follow"})
        Me.cboSendMirror.Location = New System.Drawing.Point(234, 29)
        Me.cboSendMirror.Name = "cboSendMirror"
        Me.cboSendMirror.Size = New System.Drawing.Size(93, 21)
        Me.cboSendMirror.TabIndex = 117
        Me.cboSendMirror.Text = "Test"
        '
        'chkSendToSQL
        '
        Me.chkSendToSQL.AutoSize = True
        Me.chkSendToSQL.Location = New System.Drawing.Point(634, 202)
        Me.chkSendToSQL.Name = "chkSendToSQL"
        Me.chkSendToSQL.Size = New System.Drawing.Size(113, 17)
        Me.chkSendToSQL.TabIndex = 118
        Me.chkSendToSQL.Text = "Send Logs to SQL"
        Me.chkSendToSQL.UseVisualStyleBackColor = True
        '
        'chkSendLogsViaEmail
        '
        Me.chkSendLogsViaEmail.AutoSize = True
        Me.chkSendLogsViaEmail.Location = New System.Drawing.Point(625, 21)
        Me.chkSendLogsViaEmail.Name = "chkSendLogsViaEmail"
        Me.chkSendLogsViaEmail.Size = New System.Drawing.Size(122, 17)
        Me.chkSendLogsViaEmail.TabIndex = 89
        Me.chkSendLogsViaEmail.Text = "Send Logs via Email"
        Me.chkSendLogsViaEmail.UseVisualStyleBackColor = True
        '
        'GroupBoxSQL
        '
        Me.GroupBoxSQL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxSQL.Controls.Add(Me.chkForceProtocols)
        Me.GroupBoxSQL.Controls.Add(Me.GroupBoxWebServOverWrite)
        Me.GroupBoxSQL.Controls.Add(Me.lblRetrySendToSQL)
        Me.GroupBoxSQL.Controls.Add(Me.txtLastID)
        Me.GroupBoxSQL.Controls.Add(Me.Label28)
        Me.GroupBoxSQL.Controls.Add(Me.Label8)
        Me.GroupBoxSQL.Controls.Add(Me.txtWebService)
        Me.GroupBoxSQL.Controls.Add(Me.cmdSendToSQL)
        Me.GroupBoxSQL.Enabled = False
        Me.GroupBoxSQL.Location = New System.Drawing.Point(382, 204)
        Me.GroupBoxSQL.Name = "GroupBoxSQL"
        Me.GroupBoxSQL.Size = New System.Drawing.Size(407, 210)
        Me.GroupBoxSQL.TabIndex = 100
        Me.GroupBoxSQL.TabStop = False
        Me.GroupBoxSQL.Text = "Send To SQL Server"
        '
        'chkForceProtocols
        '
        Me.chkForceProtocols.AutoSize = True
        Me.chkForceProtocols.Location = New System.Drawing.Point(164, 91)
        Me.chkForceProtocols.Name = "chkForceProtocols"
        Me.chkForceProtocols.Size = New System.Drawing.Size(100, 17)
        Me.chkForceProtocols.TabIndex = 128
        Me.chkForceProtocols.Text = "Force Protocols"
        Me.chkForceProtocols.UseVisualStyleBackColor = True
        '
        'GroupBoxWebServOverWrite
        '
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.chkCertificate)
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.Label64)
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.cmdTestConnection)
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.chkSecureConnection)
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.cboProtocol)
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.Label63)
        Me.GroupBoxWebServOverWrite.Controls.Add(Me.Label62)
        Me.GroupBoxWebServOverWrite.Location = New System.Drawing.Point(21, 92)
        Me.GroupBoxWebServOverWrite.Name = "GroupBoxWebServOverWrite"
        Me.GroupBoxWebServOverWrite.Size = New System.Drawing.Size(365, 112)
        Me.GroupBoxWebServOverWrite.TabIndex = 124
        Me.GroupBoxWebServOverWrite.TabStop = False
        Me.GroupBoxWebServOverWrite.Text = "Web Service Settings"
        '
        'chkCertificate
        '
        Me.chkCertificate.AutoSize = True
        Me.chkCertificate.Location = New System.Drawing.Point(187, 81)
        Me.chkCertificate.Name = "chkCertificate"
        Me.chkCertificate.Size = New System.Drawing.Size(131, 17)
        Me.chkCertificate.TabIndex = 130
        Me.chkCertificate.Text = "Accept Any Certificate"
        Me.chkCertificate.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(94, 82)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(87, 13)
        Me.Label64.TabIndex = 129
        Me.Label64.Text = "Ignore Certificate"
        '
        'cmdTestConnection
        '
        Me.cmdTestConnection.Location = New System.Drawing.Point(292, 48)
        Me.cmdTestConnection.Name = "cmdTestConnection"
        Me.cmdTestConnection.Size = New System.Drawing.Size(40, 23)
        Me.cmdTestConnection.TabIndex = 128
        Me.cmdTestConnection.TabStop = False
        Me.cmdTestConnection.Text = "Test"
        Me.cmdTestConnection.UseVisualStyleBackColor = True
        '
        'chkSecureConnection
        '
        Me.chkSecureConnection.AutoSize = True
        Me.chkSecureConnection.Location = New System.Drawing.Point(187, 27)
        Me.chkSecureConnection.Name = "chkSecureConnection"
        Me.chkSecureConnection.Size = New System.Drawing.Size(156, 17)
        Me.chkSecureConnection.TabIndex = 125
        Me.chkSecureConnection.Text = "Make a Secure Connection"
        Me.chkSecureConnection.UseVisualStyleBackColor = True
        '
        'cboProtocol
        '
        Me.cboProtocol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"SSL", "TLS", "TLS11", "TLS12"})
        Me.cboProtocol.Location = New System.Drawing.Point(187, 50)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(99, 21)
        Me.cboProtocol.TabIndex = 127
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(102, 53)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(79, 13)
        Me.Label63.TabIndex = 126
        Me.Label63.Text = "Select Protocol"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(53, 31)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(128, 13)
        Me.Label62.TabIndex = 124
        Me.Label62.Text = "Make Secure Connection"
        '
        'lblRetrySendToSQL
        '
        Me.lblRetrySendToSQL.AutoSize = True
        Me.lblRetrySendToSQL.Location = New System.Drawing.Point(183, 59)
        Me.lblRetrySendToSQL.Name = "lblRetrySendToSQL"
        Me.lblRetrySendToSQL.Size = New System.Drawing.Size(44, 13)
        Me.lblRetrySendToSQL.TabIndex = 123
        Me.lblRetrySendToSQL.Text = "Retry: 0"
        '
        'txtLastID
        '
        Me.txtLastID.Location = New System.Drawing.Point(101, 56)
        Me.txtLastID.Name = "txtLastID"
        Me.txtLastID.Size = New System.Drawing.Size(48, 20)
        Me.txtLastID.TabIndex = 122
        Me.txtLastID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(54, 59)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 13)
        Me.Label28.TabIndex = 121
        Me.Label28.Text = "Last ID"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 75
        Me.Label8.Text = "Web Service"
        '
        'txtWebService
        '
        Me.txtWebService.Location = New System.Drawing.Point(101, 28)
        Me.txtWebService.Name = "txtWebService"
        Me.txtWebService.Size = New System.Drawing.Size(285, 20)
        Me.txtWebService.TabIndex = 74
        Me.txtWebService.Text = "https://crm.backups.example/backups/rest/"
        '
        'cmdSendToSQL
        '
        Me.cmdSendToSQL.Location = New System.Drawing.Point(293, 54)
        Me.cmdSendToSQL.Name = "cmdSendToSQL"
        Me.cmdSendToSQL.Size = New System.Drawing.Size(93, 23)
        Me.cmdSendToSQL.TabIndex = 120
        Me.cmdSendToSQL.TabStop = False
        Me.cmdSendToSQL.Text = "&Send to SQL"
        Me.cmdSendToSQL.UseVisualStyleBackColor = True
        '
        'GroupBoxEmail
        '
        Me.GroupBoxEmail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxEmail.Controls.Add(Me.chkSmtpUseSSL)
        Me.GroupBoxEmail.Controls.Add(Me.txtSmtpServer)
        Me.GroupBoxEmail.Controls.Add(Me.Label9)
        Me.GroupBoxEmail.Controls.Add(Me.Label30)
        Me.GroupBoxEmail.Controls.Add(Me.Label29)
        Me.GroupBoxEmail.Controls.Add(Me.Label6)
        Me.GroupBoxEmail.Controls.Add(Me.cmdSendEmail)
        Me.GroupBoxEmail.Controls.Add(Me.Label7)
        Me.GroupBoxEmail.Controls.Add(Me.Label10)
        Me.GroupBoxEmail.Controls.Add(Me.txtSmtpPort)
        Me.GroupBoxEmail.Controls.Add(Me.Label18)
        Me.GroupBoxEmail.Controls.Add(Me.Label26)
        Me.GroupBoxEmail.Controls.Add(Me.txtSmtpUser)
        Me.GroupBoxEmail.Controls.Add(Me.txtSmtpPassword)
        Me.GroupBoxEmail.Controls.Add(Me.Label21)
        Me.GroupBoxEmail.Controls.Add(Me.txtFromAddress)
        Me.GroupBoxEmail.Controls.Add(Me.txtToAddresses)
        Me.GroupBoxEmail.Enabled = False
        Me.GroupBoxEmail.Location = New System.Drawing.Point(382, 21)
        Me.GroupBoxEmail.Name = "GroupBoxEmail"
        Me.GroupBoxEmail.Size = New System.Drawing.Size(408, 169)
        Me.GroupBoxEmail.TabIndex = 89
        Me.GroupBoxEmail.TabStop = False
        Me.GroupBoxEmail.Text = "Send By Email"
        '
        'chkSmtpUseSSL
        '
        Me.chkSmtpUseSSL.AutoSize = True
        Me.chkSmtpUseSSL.Location = New System.Drawing.Point(151, 137)
        Me.chkSmtpUseSSL.Name = "chkSmtpUseSSL"
        Me.chkSmtpUseSSL.Size = New System.Drawing.Size(68, 17)
        Me.chkSmtpUseSSL.TabIndex = 126
        Me.chkSmtpUseSSL.Text = "Use SSL"
        Me.chkSmtpUseSSL.UseVisualStyleBackColor = True
        '
        'txtSmtpServer
        '
        Me.txtSmtpServer.Location = New System.Drawing.Point(151, 29)
        Me.txtSmtpServer.Name = "txtSmtpServer"
        Me.txtSmtpServer.Size = New System.Drawing.Size(156, 20)
        Me.txtSmtpServer.TabIndex = 62
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(14, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 23)
        Me.Label9.TabIndex = 71
        Me.Label9.Text = "To    separate with"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial Black", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(115, 106)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(14, 19)
        Me.Label30.TabIndex = 88
        Me.Label30.Text = ";"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(14, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(101, 13)
        Me.Label29.TabIndex = 61
        Me.Label29.Text = "SMTP Server / Port"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkRed
        Me.Label6.Location = New System.Drawing.Point(135, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 20)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "*"
        '
        'cmdSendEmail
        '
        Me.cmdSendEmail.Location = New System.Drawing.Point(284, 133)
        Me.cmdSendEmail.Name = "cmdSendEmail"
        Me.cmdSendEmail.Size = New System.Drawing.Size(102, 23)
        Me.cmdSendEmail.TabIndex = 77
        Me.cmdSendEmail.TabStop = False
        Me.cmdSendEmail.Text = "&Send Email"
        Me.cmdSendEmail.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkRed
        Me.Label7.Location = New System.Drawing.Point(135, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(15, 20)
        Me.Label7.TabIndex = 84
        Me.Label7.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkRed
        Me.Label10.Location = New System.Drawing.Point(135, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 20)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "*"
        '
        'txtSmtpPort
        '
        Me.txtSmtpPort.Location = New System.Drawing.Point(313, 29)
        Me.txtSmtpPort.Name = "txtSmtpPort"
        Me.txtSmtpPort.Size = New System.Drawing.Size(73, 20)
        Me.txtSmtpPort.TabIndex = 64
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkRed
        Me.Label18.Location = New System.Drawing.Point(135, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(15, 20)
        Me.Label18.TabIndex = 80
        Me.Label18.Text = "*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(119, 13)
        Me.Label26.TabIndex = 65
        Me.Label26.Text = "SMTP User / Password"
        '
        'txtSmtpUser
        '
        Me.txtSmtpUser.Location = New System.Drawing.Point(151, 55)
        Me.txtSmtpUser.Name = "txtSmtpUser"
        Me.txtSmtpUser.Size = New System.Drawing.Size(156, 20)
        Me.txtSmtpUser.TabIndex = 66
        '
        'txtSmtpPassword
        '
        Me.txtSmtpPassword.Location = New System.Drawing.Point(313, 55)
        Me.txtSmtpPassword.Name = "txtSmtpPassword"
        Me.txtSmtpPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSmtpPassword.Size = New System.Drawing.Size(73, 20)
        Me.txtSmtpPassword.TabIndex = 68
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(14, 84)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 13)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "From"
        '
        'txtFromAddress
        '
        Me.txtFromAddress.Location = New System.Drawing.Point(151, 81)
        Me.txtFromAddress.Name = "txtFromAddress"
        Me.txtFromAddress.Size = New System.Drawing.Size(235, 20)
        Me.txtFromAddress.TabIndex = 70
        '
        'txtToAddresses
        '
        Me.txtToAddresses.Location = New System.Drawing.Point(151, 107)
        Me.txtToAddresses.Name = "txtToAddresses"
        Me.txtToAddresses.Size = New System.Drawing.Size(235, 20)
        Me.txtToAddresses.TabIndex = 72
        '
        'Scheduler
        '
        Me.Scheduler.Controls.Add(Me.SplitContainer1)
        Me.Scheduler.Location = New System.Drawing.Point(4, 22)
        Me.Scheduler.Name = "Scheduler"
        Me.Scheduler.Padding = New System.Windows.Forms.Padding(3)
        Me.Scheduler.Size = New System.Drawing.Size(804, 438)
        Me.Scheduler.TabIndex = 4
        Me.Scheduler.Text = "Scheduler"
        '
        'lblScheduleStatus
        '
        Me.lblScheduleStatus.Location = New System.Drawing.Point(3, 160)
        Me.lblScheduleStatus.Name = "lblScheduleStatus"
        Me.lblScheduleStatus.Size = New System.Drawing.Size(440, 21)
        Me.lblScheduleStatus.TabIndex = 3
        Me.lblScheduleStatus.Text = "N/A"
        '
        'lblScheduleListCount
        '
        Me.lblScheduleListCount.Location = New System.Drawing.Point(640, 160)
        Me.lblScheduleListCount.Name = "lblScheduleListCount"
        Me.lblScheduleListCount.Size = New System.Drawing.Size(155, 21)
        Me.lblScheduleListCount.TabIndex = 2
        Me.lblScheduleListCount.Text = "List Count: 0"
        Me.lblScheduleListCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lstSchedules
        '
        Me.lstSchedules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.EnabledDisabled, Me.TaskName, Me.BackupSet, Me.BackupType, Me.RunOn, Me.EveryWeek, Me.RunAt, Me.StartingOn, Me.NextRun, Me.LastRun, Me.StatusColumn, Me.pID, Me.BackupLog, Me.TargetFolder})
        Me.lstSchedules.ContextMenuStrip = Me.RcScheduleList
        Me.lstSchedules.FullRowSelect = True
        Me.lstSchedules.HideSelection = False
        Me.lstSchedules.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem8})
        Me.lstSchedules.Location = New System.Drawing.Point(3, 3)
        Me.lstSchedules.Name = "lstSchedules"
        Me.lstSchedules.Size = New System.Drawing.Size(792, 154)
        Me.lstSchedules.TabIndex = 1
        Me.lstSchedules.UseCompatibleStateImageBehavior = False
        Me.lstSchedules.View = System.Windows.Forms.View.Details
        '
        'EnabledDisabled
        '
        Me.EnabledDisabled.Text = "Enabled"
        Me.EnabledDisabled.Width = 51
        '
        'TaskName
        '
        Me.TaskName.Text = "Task Name"
        Me.TaskName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TaskName.Width = 84
        '
        'BackupSet
        '
        Me.BackupSet.Text = "SET"
        Me.BackupSet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BackupSet.Width = 33
        '
        'BackupType
        '
        Me.BackupType.Text = "Type"
        Me.BackupType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BackupType.Width = 45
        '
        'RunOn
        '
        Me.RunOn.Text = "Run On"
        Me.RunOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RunOn.Width = 73
        '
        'EveryWeek
        '
        Me.EveryWeek.Text = "Week"
        Me.EveryWeek.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.EveryWeek.Width = 41
        '
        'RunAt
        '
        Me.RunAt.Text = "Run At"
        Me.RunAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RunAt.Width = 50
        '
        'StartingOn
        '
        Me.StartingOn.Text = "Starting On"
        Me.StartingOn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StartingOn.Width = 78
        '
        'NextRun
        '
        Me.NextRun.Text = "Next Run"
        Me.NextRun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NextRun.Width = 115
        '
        'LastRun
        '
        Me.LastRun.Text = "Last Run"
        Me.LastRun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LastRun.Width = 121
        '
        'StatusColumn
        '
        Me.StatusColumn.Text = "Status"
        Me.StatusColumn.Width = 54
        '
        'pID
        '
        Me.pID.Text = "pID"
        Me.pID.Width = 0
        '
        'BackupLog
        '
        Me.BackupLog.Text = "BackupLog"
        Me.BackupLog.Width = 0
        '
        'TargetFolder
        '
        Me.TargetFolder.Text = "TargetFolder"
        Me.TargetFolder.Width = 0
        '
        'RcScheduleList
        '
        Me.RcScheduleList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddEntryToolStripMenuItem, Me.EditEntryToolStripMenuItem, Me.ToolStripMenuItem1, Me.EnableToolStripMenuItem, Me.DisableToolStripMenuItem, Me.ToolStripMenuItem6, Me.ViewBackupLogToolStripMenuItem, Me.ToolStripMenuItem5, Me.RunNowToolStripMenuItem, Me.ResetToolStripMenuItem, Me.ToolStripMenuItem3, Me.DeleteEntryToolStripMenuItem, Me.ToolStripMenuItem2, Me.CancelToolStripMenuItem})
        Me.RcScheduleList.Name = "RcScheduleList"
        Me.RcScheduleList.Size = New System.Drawing.Size(165, 232)
        '
        'AddEntryToolStripMenuItem
        '
        Me.AddEntryToolStripMenuItem.Name = "AddEntryToolStripMenuItem"
        Me.AddEntryToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.AddEntryToolStripMenuItem.Text = "Add Entry"
        '
        'EditEntryToolStripMenuItem
        '
        Me.EditEntryToolStripMenuItem.Name = "EditEntryToolStripMenuItem"
        Me.EditEntryToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.EditEntryToolStripMenuItem.Text = "Edit Entry"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(161, 6)
        '
        'EnableToolStripMenuItem
        '
        Me.EnableToolStripMenuItem.Name = "EnableToolStripMenuItem"
        Me.EnableToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.EnableToolStripMenuItem.Text = "Enable"
        '
        'DisableToolStripMenuItem
        '
        Me.DisableToolStripMenuItem.Name = "DisableToolStripMenuItem"
        Me.DisableToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DisableToolStripMenuItem.Text = "Disable"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(161, 6)
        '
        'ViewBackupLogToolStripMenuItem
        '
        Me.ViewBackupLogToolStripMenuItem.Name = "ViewBackupLogToolStripMenuItem"
        Me.ViewBackupLogToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ViewBackupLogToolStripMenuItem.Text = "View Backup Log"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(161, 6)
        '
        'RunNowToolStripMenuItem
        '
        Me.RunNowToolStripMenuItem.Name = "RunNowToolStripMenuItem"
        Me.RunNowToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RunNowToolStripMenuItem.Text = "Run Now"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ResetToolStripMenuItem.Text = "Reset"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(161, 6)
        '
        'DeleteEntryToolStripMenuItem
        '
        Me.DeleteEntryToolStripMenuItem.Name = "DeleteEntryToolStripMenuItem"
        Me.DeleteEntryToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DeleteEntryToolStripMenuItem.Text = "Delete Entry"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(161, 6)
        '
        'CancelToolStripMenuItem
        '
        Me.CancelToolStripMenuItem.Name = "CancelToolStripMenuItem"
        Me.CancelToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CancelToolStripMenuItem.Text = "Cancel"
        '
        'FileLevelBackup
        '
        Me.FileLevelBackup.Controls.Add(Me.GroupBox19)
        Me.FileLevelBackup.Location = New System.Drawing.Point(4, 22)
        Me.FileLevelBackup.Name = "FileLevelBackup"
        Me.FileLevelBackup.Size = New System.Drawing.Size(804, 438)
        Me.FileLevelBackup.TabIndex = 6
        Me.FileLevelBackup.Text = "File Level"
        Me.FileLevelBackup.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.cmdFileLevel_BrowseFolder)
        Me.GroupBox19.Controls.Add(Me.chkFileLevel_UseBackupTarget)
        Me.GroupBox19.Controls.Add(Me.cmdFileLevelCopyNow)
        Me.GroupBox19.Controls.Add(Me.Label65)
        Me.GroupBox19.Controls.Add(Me.Label45)
        Me.GroupBox19.Controls.Add(Me.txtFileLevelTargetFolder)
        Me.GroupBox19.Controls.Add(Me.chkFileLevel_Enable)
        Me.GroupBox19.Controls.Add(Me.FileLevel_Panel)
        Me.GroupBox19.Location = New System.Drawing.Point(14, 16)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(771, 406)
        Me.GroupBox19.TabIndex = 6
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "File Level Backup"
        '
        'cmdFileLevel_BrowseFolder
        '
        Me.cmdFileLevel_BrowseFolder.Location = New System.Drawing.Point(507, 313)
        Me.cmdFileLevel_BrowseFolder.Name = "cmdFileLevel_BrowseFolder"
        Me.cmdFileLevel_BrowseFolder.Size = New System.Drawing.Size(23, 23)
        Me.cmdFileLevel_BrowseFolder.TabIndex = 12
        Me.cmdFileLevel_BrowseFolder.Text = "<"
        Me.cmdFileLevel_BrowseFolder.UseVisualStyleBackColor = True
        '
        'chkFileLevel_UseBackupTarget
        '
        Me.chkFileLevel_UseBackupTarget.AutoSize = True
        Me.chkFileLevel_UseBackupTarget.Location = New System.Drawing.Point(211, 271)
        Me.chkFileLevel_UseBackupTarget.Name = "chkFileLevel_UseBackupTarget"
        Me.chkFileLevel_UseBackupTarget.Size = New System.Drawing.Size(137, 17)
        Me.chkFileLevel_UseBackupTarget.TabIndex = 11
        Me.chkFileLevel_UseBackupTarget.Text = "Use the Backup Target"
        Me.chkFileLevel_UseBackupTarget.UseVisualStyleBackColor = True
        '
        'cmdFileLevelCopyNow
        '
        Me.cmdFileLevelCopyNow.Location = New System.Drawing.Point(616, 313)
        Me.cmdFileLevelCopyNow.Name = "cmdFileLevelCopyNow"
        Me.cmdFileLevelCopyNow.Size = New System.Drawing.Size(75, 23)
        Me.cmdFileLevelCopyNow.TabIndex = 10
        Me.cmdFileLevelCopyNow.Text = "Copy Now"
        Me.cmdFileLevelCopyNow.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(28, 309)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(142, 25)
        Me.Label65.TabIndex = 9
        Me.Label65.Text = "Target Folder"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(28, 126)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(159, 25)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Source Folders"
        '
        'txtFileLevelTargetFolder
        '
        Me.txtFileLevelTargetFolder.Location = New System.Drawing.Point(211, 315)
        Me.txtFileLevelTargetFolder.Name = "txtFileLevelTargetFolder"
        Me.txtFileLevelTargetFolder.Size = New System.Drawing.Size(290, 20)
        Me.txtFileLevelTargetFolder.TabIndex = 7
        Me.txtFileLevelTargetFolder.Text = "d:\work\test2"
        '
        'chkFileLevel_Enable
        '
        Me.chkFileLevel_Enable.AutoSize = True
        Me.chkFileLevel_Enable.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFileLevel_Enable.Location = New System.Drawing.Point(33, 26)
        Me.chkFileLevel_Enable.Name = "chkFileLevel_Enable"
        Me.chkFileLevel_Enable.Size = New System.Drawing.Size(485, 21)
        Me.chkFileLevel_Enable.TabIndex = 6
        Me.chkFileLevel_Enable.Text = "Run the file level backup after the main backup has completed."
        Me.chkFileLevel_Enable.UseVisualStyleBackColor = True
        '
        'FileLevel_Panel
        '
        Me.FileLevel_Panel.Controls.Add(Me.lstFileLevelSourceFolders)
        Me.FileLevel_Panel.Controls.Add(Me.ToolStrip2)
        Me.FileLevel_Panel.Controls.Add(Me.StatusStrip2)
        Me.FileLevel_Panel.Location = New System.Drawing.Point(211, 64)
        Me.FileLevel_Panel.Name = "FileLevel_Panel"
        Me.FileLevel_Panel.Size = New System.Drawing.Size(480, 164)
        Me.FileLevel_Panel.TabIndex = 4
        '
        'lstFileLevelSourceFolders
        '
        Me.lstFileLevelSourceFolders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lstFileLevelSourceFolders.ContextMenuStrip = Me.rcFileLevelList
        Me.lstFileLevelSourceFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFileLevelSourceFolders.HideSelection = False
        Me.lstFileLevelSourceFolders.Location = New System.Drawing.Point(0, 25)
        Me.lstFileLevelSourceFolders.Name = "lstFileLevelSourceFolders"
        Me.lstFileLevelSourceFolders.Size = New System.Drawing.Size(480, 117)
        Me.lstFileLevelSourceFolders.TabIndex = 3
        Me.lstFileLevelSourceFolders.UseCompatibleStateImageBehavior = False
        Me.lstFileLevelSourceFolders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Folder To Copy"
        Me.ColumnHeader2.Width = 380
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Result"
        Me.ColumnHeader3.Width = 70
        '
        'rcFileLevelList
        '
        Me.rcFileLevelList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopySelectedOnlyToolStripMenuItem, Me.ToolStripMenuItem8, Me.CancelToolStripMenuItem1})
        Me.rcFileLevelList.Name = "ContextMenuStrip1"
        Me.rcFileLevelList.Size = New System.Drawing.Size(178, 54)
        '
        'CopySelectedOnlyToolStripMenuItem
        '
        Me.CopySelectedOnlyToolStripMenuItem.Name = "CopySelectedOnlyToolStripMenuItem"
        Me.CopySelectedOnlyToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CopySelectedOnlyToolStripMenuItem.Text = "Copy Selected Only"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(174, 6)
        '
        'CancelToolStripMenuItem1
        '
        Me.CancelToolStripMenuItem1.Name = "CancelToolStripMenuItem1"
        Me.CancelToolStripMenuItem1.Size = New System.Drawing.Size(177, 22)
        Me.CancelToolStripMenuItem1.Text = "Cancel"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdFileLevel_AddFolder, Me.cmdFileLevel_RemoveFolder, Me.ToolStripLabel3})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(480, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'cmdFileLevel_AddFolder
        '
        Me.cmdFileLevel_AddFolder.Image = CType(resources.GetObject("cmdFileLevel_AddFolder.Image"), System.Drawing.Image)
        Me.cmdFileLevel_AddFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFileLevel_AddFolder.Name = "cmdFileLevel_AddFolder"
        Me.cmdFileLevel_AddFolder.Size = New System.Drawing.Size(85, 22)
        Me.cmdFileLevel_AddFolder.Text = "Add Folder"
        '
        'cmdFileLevel_RemoveFolder
        '
        Me.cmdFileLevel_RemoveFolder.Image = CType(resources.GetObject("cmdFileLevel_RemoveFolder.Image"), System.Drawing.Image)
        Me.cmdFileLevel_RemoveFolder.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdFileLevel_RemoveFolder.Name = "cmdFileLevel_RemoveFolder"
        Me.cmdFileLevel_RemoveFolder.Size = New System.Drawing.Size(106, 22)
        Me.cmdFileLevel_RemoveFolder.Text = "Remove Folder"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(107, 22)
        Me.ToolStripLabel3.Text = "(subs are included)"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblFileLevel_FolderCount, Me.ToolStripStatusLabel8})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 142)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(480, 22)
        Me.StatusStrip2.TabIndex = 0
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'lblFileLevel_FolderCount
        '
        Me.lblFileLevel_FolderCount.Name = "lblFileLevel_FolderCount"
        Me.lblFileLevel_FolderCount.Size = New System.Drawing.Size(13, 17)
        Me.lblFileLevel_FolderCount.Text = "0"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(148, 17)
        Me.ToolStripStatusLabel8.Text = "Selected Folders to backup"
        '
        'WinSCP
        '
        Me.WinSCP.Controls.Add(Me.GroupBoxVmWareFiles)
        Me.WinSCP.Controls.Add(Me.GroupBoxVmWareCredentials)
        Me.WinSCP.Location = New System.Drawing.Point(4, 22)
        Me.WinSCP.Name = "WinSCP"
        Me.WinSCP.Padding = New System.Windows.Forms.Padding(3)
        Me.WinSCP.Size = New System.Drawing.Size(804, 438)
        Me.WinSCP.TabIndex = 5
        Me.WinSCP.Text = "WinSCP"
        Me.WinSCP.UseVisualStyleBackColor = True
        '
        'GroupBoxVmWareFiles
        '
        Me.GroupBoxVmWareFiles.Controls.Add(Me.lblVmWareListCount)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.Label61)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.cmdOpenVmWareTargetFolder)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.cmdVmWareClearList)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.cmdWinSCPSourceFilesImport)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.lstSourceFiles)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.cmdWinSCPDownloadFilesNow)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.Label60)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.txtWinSCPTargetFolder)
        Me.GroupBoxVmWareFiles.Controls.Add(Me.Label59)
        Me.GroupBoxVmWareFiles.Enabled = False
        Me.GroupBoxVmWareFiles.Location = New System.Drawing.Point(20, 146)
        Me.GroupBoxVmWareFiles.Name = "GroupBoxVmWareFiles"
        Me.GroupBoxVmWareFiles.Size = New System.Drawing.Size(769, 249)
        Me.GroupBoxVmWareFiles.TabIndex = 19
        Me.GroupBoxVmWareFiles.TabStop = False
        Me.GroupBoxVmWareFiles.Text = "Files to Copy"
        '
        'lblVmWareListCount
        '
        Me.lblVmWareListCount.AutoSize = True
        Me.lblVmWareListCount.Location = New System.Drawing.Point(479, 204)
        Me.lblVmWareListCount.Name = "lblVmWareListCount"
        Me.lblVmWareListCount.Size = New System.Drawing.Size(13, 13)
        Me.lblVmWareListCount.TabIndex = 23
        Me.lblVmWareListCount.Text = "0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(416, 204)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(57, 13)
        Me.Label61.TabIndex = 22
        Me.Label61.Text = "List Count:"
        '
        'cmdOpenVmWareTargetFolder
        '
        Me.cmdOpenVmWareTargetFolder.Location = New System.Drawing.Point(294, 208)
        Me.cmdOpenVmWareTargetFolder.Name = "cmdOpenVmWareTargetFolder"
        Me.cmdOpenVmWareTargetFolder.Size = New System.Drawing.Size(84, 23)
        Me.cmdOpenVmWareTargetFolder.TabIndex = 4
        Me.cmdOpenVmWareTargetFolder.Text = "Open Folder"
        Me.cmdOpenVmWareTargetFolder.UseVisualStyleBackColor = True
        '
        'cmdVmWareClearList
        '
        Me.cmdVmWareClearList.Location = New System.Drawing.Point(20, 173)
        Me.cmdVmWareClearList.Name = "cmdVmWareClearList"
        Me.cmdVmWareClearList.Size = New System.Drawing.Size(70, 23)
        Me.cmdVmWareClearList.TabIndex = 1
        Me.cmdVmWareClearList.Text = "Clear List"
        Me.cmdVmWareClearList.UseVisualStyleBackColor = True
        '
        'cmdWinSCPSourceFilesImport
        '
        Me.cmdWinSCPSourceFilesImport.Location = New System.Drawing.Point(20, 86)
        Me.cmdWinSCPSourceFilesImport.Name = "cmdWinSCPSourceFilesImport"
        Me.cmdWinSCPSourceFilesImport.Size = New System.Drawing.Size(70, 57)
        Me.cmdWinSCPSourceFilesImport.TabIndex = 0
        Me.cmdWinSCPSourceFilesImport.Text = "Import From Clipboard"
        Me.cmdWinSCPSourceFilesImport.UseVisualStyleBackColor = True
        '
        'lstSourceFiles
        '
        Me.lstSourceFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstSourceFiles.ContextMenuStrip = Me.rcSourceFiles
        Me.lstSourceFiles.FullRowSelect = True
        Me.lstSourceFiles.HideSelection = False
        Me.lstSourceFiles.Location = New System.Drawing.Point(96, 19)
        Me.lstSourceFiles.Name = "lstSourceFiles"
        Me.lstSourceFiles.Size = New System.Drawing.Size(647, 182)
        Me.lstSourceFiles.TabIndex = 2
        Me.lstSourceFiles.UseCompatibleStateImageBehavior = False
        Me.lstSourceFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Full Path of Source File"
        Me.ColumnHeader1.Width = 615
        '
        'rcSourceFiles
        '
        Me.rcSourceFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewPathToolStripMenuItem, Me.EditSelectedPathToolStripMenuItem, Me.ToolStripMenuItem7, Me.DeleteSelectedToolStripMenuItem})
        Me.rcSourceFiles.Name = "rcSourceFiles"
        Me.rcSourceFiles.Size = New System.Drawing.Size(169, 76)
        '
        'AddNewPathToolStripMenuItem
        '
        Me.AddNewPathToolStripMenuItem.Name = "AddNewPathToolStripMenuItem"
        Me.AddNewPathToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AddNewPathToolStripMenuItem.Text = "Add New Path"
        '
        'EditSelectedPathToolStripMenuItem
        '
        Me.EditSelectedPathToolStripMenuItem.Name = "EditSelectedPathToolStripMenuItem"
        Me.EditSelectedPathToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.EditSelectedPathToolStripMenuItem.Text = "Edit Selected Path"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(165, 6)
        '
        'DeleteSelectedToolStripMenuItem
        '
        Me.DeleteSelectedToolStripMenuItem.Name = "DeleteSelectedToolStripMenuItem"
        Me.DeleteSelectedToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.DeleteSelectedToolStripMenuItem.Text = "Delete Selected"
        '
        'cmdWinSCPDownloadFilesNow
        '
        Me.cmdWinSCPDownloadFilesNow.Location = New System.Drawing.Point(584, 208)
        Me.cmdWinSCPDownloadFilesNow.Name = "cmdWinSCPDownloadFilesNow"
        Me.cmdWinSCPDownloadFilesNow.Size = New System.Drawing.Size(159, 23)
        Me.cmdWinSCPDownloadFilesNow.TabIndex = 5
        Me.cmdWinSCPDownloadFilesNow.Text = "Download Files Now"
        Me.cmdWinSCPDownloadFilesNow.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(26, 213)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(70, 13)
        Me.Label60.TabIndex = 21
        Me.Label60.Text = "Target Folder"
        '
        'txtWinSCPTargetFolder
        '
        Me.txtWinSCPTargetFolder.Location = New System.Drawing.Point(96, 210)
        Me.txtWinSCPTargetFolder.Name = "txtWinSCPTargetFolder"
        Me.txtWinSCPTargetFolder.Size = New System.Drawing.Size(192, 20)
        Me.txtWinSCPTargetFolder.TabIndex = 3
        Me.txtWinSCPTargetFolder.Text = "C:\_Vm_Files_"
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(6, 34)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(84, 136)
        Me.Label59.TabIndex = 19
        Me.Label59.Text = "Source Files including the full path"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBoxVmWareCredentials
        '
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.cboWinSCPProtocol)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.cmdopenWinSCP)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.cmdWinSCP)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.lblWinSCPTestResult)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.Label57)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.cmdVmWareConnect)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.Label54)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.txtWinSCPFingerPrint)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.Label56)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.txtVmWareIP)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.Label55)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.txtVmWarePassword)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.txtVmWareUser)
        Me.GroupBoxVmWareCredentials.Controls.Add(Me.Label53)
        Me.GroupBoxVmWareCredentials.Enabled = False
        Me.GroupBoxVmWareCredentials.Location = New System.Drawing.Point(20, 18)
        Me.GroupBoxVmWareCredentials.Name = "GroupBoxVmWareCredentials"
        Me.GroupBoxVmWareCredentials.Size = New System.Drawing.Size(769, 116)
        Me.GroupBoxVmWareCredentials.TabIndex = 18
        Me.GroupBoxVmWareCredentials.TabStop = False
        Me.GroupBoxVmWareCredentials.Text = "VMware Credentials"
        '
        'cboWinSCPProtocol
        '
        Me.cboWinSCPProtocol.FormattingEnabled = True
        Me.cboWinSCPProtocol.Items.AddRange(New Object() {"SFTP", "SCP"})
        Me.cboWinSCPProtocol.Location = New System.Drawing.Point(195, 26)
        Me.cboWinSCPProtocol.Name = "cboWinSCPProtocol"
        Me.cboWinSCPProtocol.Size = New System.Drawing.Size(70, 21)
        Me.cboWinSCPProtocol.TabIndex = 23
        '
        'cmdopenWinSCP
        '
        Me.cmdopenWinSCP.Location = New System.Drawing.Point(212, 77)
        Me.cmdopenWinSCP.Name = "cmdopenWinSCP"
        Me.cmdopenWinSCP.Size = New System.Drawing.Size(122, 23)
        Me.cmdopenWinSCP.TabIndex = 3
        Me.cmdopenWinSCP.Text = "Open WinSCP"
        Me.cmdopenWinSCP.UseVisualStyleBackColor = True
        '
        'cmdWinSCP
        '
        Me.cmdWinSCP.Location = New System.Drawing.Point(340, 76)
        Me.cmdWinSCP.Name = "cmdWinSCP"
        Me.cmdWinSCP.Size = New System.Drawing.Size(122, 23)
        Me.cmdWinSCP.TabIndex = 5
        Me.cmdWinSCP.Text = "Download WinSCP"
        Me.cmdWinSCP.UseVisualStyleBackColor = True
        '
        'lblWinSCPTestResult
        '
        Me.lblWinSCPTestResult.AutoSize = True
        Me.lblWinSCPTestResult.Location = New System.Drawing.Point(622, 81)
        Me.lblWinSCPTestResult.Name = "lblWinSCPTestResult"
        Me.lblWinSCPTestResult.Size = New System.Drawing.Size(27, 13)
        Me.lblWinSCPTestResult.TabIndex = 22
        Me.lblWinSCPTestResult.Text = "N/A"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(585, 81)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(31, 13)
        Me.Label57.TabIndex = 21
        Me.Label57.Text = "Test:"
        '
        'cmdVmWareConnect
        '
        Me.cmdVmWareConnect.Location = New System.Drawing.Point(468, 76)
        Me.cmdVmWareConnect.Name = "cmdVmWareConnect"
        Me.cmdVmWareConnect.Size = New System.Drawing.Size(111, 23)
        Me.cmdVmWareConnect.TabIndex = 6
        Me.cmdVmWareConnect.Text = "Test Connection"
        Me.cmdVmWareConnect.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(337, 34)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(99, 13)
        Me.Label54.TabIndex = 16
        Me.Label54.Text = "WinSCP Fingerprint"
        '
        'txtWinSCPFingerPrint
        '
        Me.txtWinSCPFingerPrint.Location = New System.Drawing.Point(340, 49)
        Me.txtWinSCPFingerPrint.Name = "txtWinSCPFingerPrint"
        Me.txtWinSCPFingerPrint.Size = New System.Drawing.Size(403, 20)
        Me.txtWinSCPFingerPrint.TabIndex = 4
        Me.txtWinSCPFingerPrint.Text = "ssh-rsa 2048 RHSIqBYhq+WdJdqq2McTOuyUdLzGEt8Cc7dP/1P6hbI="
        Me.txtWinSCPFingerPrint.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(26, 30)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(17, 13)
        Me.Label56.TabIndex = 20
        Me.Label56.Text = "IP"
        '
        'txtVmWareIP
        '
        Me.txtVmWareIP.Location = New System.Drawing.Point(96, 27)
        Me.txtVmWareIP.Name = "txtVmWareIP"
        Me.txtVmWareIP.Size = New System.Drawing.Size(93, 20)
        Me.txtVmWareIP.TabIndex = 0
        Me.txtVmWareIP.Text = "10.0.254.20"
        Me.txtVmWareIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(26, 56)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(32, 13)
        Me.Label55.TabIndex = 18
        Me.Label55.Text = "User:"
        '
        'txtVmWarePassword
        '
        Me.txtVmWarePassword.Location = New System.Drawing.Point(96, 79)
        Me.txtVmWarePassword.Name = "txtVmWarePassword"
        Me.txtVmWarePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtVmWarePassword.Size = New System.Drawing.Size(93, 20)
        Me.txtVmWarePassword.TabIndex = 2
        Me.txtVmWarePassword.Text = "YOUR_PASSWORD"
        Me.txtVmWarePassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVmWareUser
        '
        Me.txtVmWareUser.Location = New System.Drawing.Point(96, 53)
        Me.txtVmWareUser.Name = "txtVmWareUser"
        Me.txtVmWareUser.Size = New System.Drawing.Size(93, 20)
        Me.txtVmWareUser.TabIndex = 1
        Me.txtVmWareUser.Text = "root"
        Me.txtVmWareUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(26, 82)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(33, 13)
        Me.Label53.TabIndex = 14
        Me.Label53.Text = "Pass:"
        '
        'ProgramConfiguration
        '
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox18)
        Me.ProgramConfiguration.Controls.Add(Me.lblTargetLog)
        Me.ProgramConfiguration.Controls.Add(Me.lblLogFile)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox17)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox14)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox13)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox12)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox11)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox10)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox9)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox8)
        Me.ProgramConfiguration.Controls.Add(Me.GroupBox1)
        Me.ProgramConfiguration.Location = New System.Drawing.Point(4, 22)
        Me.ProgramConfiguration.Name = "ProgramConfiguration"
        Me.ProgramConfiguration.Size = New System.Drawing.Size(804, 438)
        Me.ProgramConfiguration.TabIndex = 3
        Me.ProgramConfiguration.Text = "Configuration"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.cmdEstablishProtocol)
        Me.GroupBox18.Controls.Add(Me.cboPriority)
        Me.GroupBox18.Controls.Add(Me.Label52)
        Me.GroupBox18.Location = New System.Drawing.Point(20, 278)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(544, 65)
        Me.GroupBox18.TabIndex = 17
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Other Settings"
        '
        'cmdEstablishProtocol
        '
        Me.cmdEstablishProtocol.Location = New System.Drawing.Point(340, 24)
        Me.cmdEstablishProtocol.Name = "cmdEstablishProtocol"
        Me.cmdEstablishProtocol.Size = New System.Drawing.Size(186, 23)
        Me.cmdEstablishProtocol.TabIndex = 14
        Me.cmdEstablishProtocol.Text = "Establish Protocol"
        Me.cmdEstablishProtocol.UseVisualStyleBackColor = True
        '
        'cboPriority
        '
        Me.cboPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriority.FormattingEnabled = True
        Me.cboPriority.Items.AddRange(New Object() {"RealTime", "High", "AboveNormal", "Normal", "BelowNormal", "Idle"})
        Me.cboPriority.Location = New System.Drawing.Point(106, 26)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.Size = New System.Drawing.Size(140, 21)
        Me.cboPriority.TabIndex = 7
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(24, 29)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(75, 13)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "Startup Priority"
        '
        'lblTargetLog
        '
        Me.lblTargetLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTargetLog.Location = New System.Drawing.Point(20, 389)
        Me.lblTargetLog.Name = "lblTargetLog"
        Me.lblTargetLog.Size = New System.Drawing.Size(544, 20)
        Me.lblTargetLog.TabIndex = 14
        Me.lblTargetLog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLogFile
        '
        Me.lblLogFile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLogFile.Location = New System.Drawing.Point(20, 349)
        Me.lblLogFile.Name = "lblLogFile"
        Me.lblLogFile.Size = New System.Drawing.Size(544, 34)
        Me.lblLogFile.TabIndex = 13
        Me.lblLogFile.Text = "                  "
        Me.lblLogFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.cmdCheckSnapshotEXE)
        Me.GroupBox17.Controls.Add(Me.chkEnableAutoUpdate)
        Me.GroupBox17.Location = New System.Drawing.Point(579, 349)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(198, 60)
        Me.GroupBox17.TabIndex = 16
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Drive Snapshot Executable"
        '
        'cmdCheckSnapshotEXE
        '
        Me.cmdCheckSnapshotEXE.Location = New System.Drawing.Point(102, 23)
        Me.cmdCheckSnapshotEXE.Name = "cmdCheckSnapshotEXE"
        Me.cmdCheckSnapshotEXE.Size = New System.Drawing.Size(86, 23)
        Me.cmdCheckSnapshotEXE.TabIndex = 126
        Me.cmdCheckSnapshotEXE.TabStop = False
        Me.cmdCheckSnapshotEXE.Text = "Check Validity"
        Me.cmdCheckSnapshotEXE.UseVisualStyleBackColor = True
        '
        'chkEnableAutoUpdate
        '
        Me.chkEnableAutoUpdate.AutoSize = True
        Me.chkEnableAutoUpdate.Location = New System.Drawing.Point(10, 27)
        Me.chkEnableAutoUpdate.Name = "chkEnableAutoUpdate"
        Me.chkEnableAutoUpdate.Size = New System.Drawing.Size(86, 17)
        Me.chkEnableAutoUpdate.TabIndex = 0
        Me.chkEnableAutoUpdate.Text = "Auto Update"
        Me.chkEnableAutoUpdate.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cmdCheckIn)
        Me.GroupBox14.Controls.Add(Me.lblCheckIn)
        Me.GroupBox14.Controls.Add(Me.Label50)
        Me.GroupBox14.Location = New System.Drawing.Point(579, 238)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(198, 44)
        Me.GroupBox14.TabIndex = 15
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Seconds Before Check-In"
        '
        'cmdCheckIn
        '
        Me.cmdCheckIn.Location = New System.Drawing.Point(119, 17)
        Me.cmdCheckIn.Name = "cmdCheckIn"
        Me.cmdCheckIn.Size = New System.Drawing.Size(68, 20)
        Me.cmdCheckIn.TabIndex = 127
        Me.cmdCheckIn.TabStop = False
        Me.cmdCheckIn.Text = "Check In"
        Me.cmdCheckIn.UseVisualStyleBackColor = True
        '
        'lblCheckIn
        '
        Me.lblCheckIn.AutoSize = True
        Me.lblCheckIn.Location = New System.Drawing.Point(80, 21)
        Me.lblCheckIn.Name = "lblCheckIn"
        Me.lblCheckIn.Size = New System.Drawing.Size(13, 13)
        Me.lblCheckIn.TabIndex = 5
        Me.lblCheckIn.Text = "0"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(16, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(61, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "Check-In in"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cmdCreateDesktopIcon)
        Me.GroupBox13.Location = New System.Drawing.Point(579, 288)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(198, 55)
        Me.GroupBox13.TabIndex = 11
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Create Desktop Icon"
        '
        'cmdCreateDesktopIcon
        '
        Me.cmdCreateDesktopIcon.Location = New System.Drawing.Point(28, 19)
        Me.cmdCreateDesktopIcon.Name = "cmdCreateDesktopIcon"
        Me.cmdCreateDesktopIcon.Size = New System.Drawing.Size(142, 23)
        Me.cmdCreateDesktopIcon.TabIndex = 14
        Me.cmdCreateDesktopIcon.Text = "Create Desktop Icon"
        Me.cmdCreateDesktopIcon.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.txtRetrySQLCount)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Location = New System.Drawing.Point(579, 168)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(198, 64)
        Me.GroupBox12.TabIndex = 14
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Retry sending info to SQL"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(132, 30)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(34, 13)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "times."
        '
        'txtRetrySQLCount
        '
        Me.txtRetrySQLCount.Location = New System.Drawing.Point(83, 27)
        Me.txtRetrySQLCount.Name = "txtRetrySQLCount"
        Me.txtRetrySQLCount.Size = New System.Drawing.Size(44, 20)
        Me.txtRetrySQLCount.TabIndex = 4
        Me.txtRetrySQLCount.Text = "10"
        Me.txtRetrySQLCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(20, 30)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(55, 13)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Retry Max"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox11.Controls.Add(Me.cmdCopyThis)
        Me.GroupBox11.Controls.Add(Me.txtCopyThis)
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Location = New System.Drawing.Point(20, 86)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(544, 64)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "CopyThis EXE Location (used to execute the mirror)"
        '
        'cmdCopyThis
        '
        Me.cmdCopyThis.Location = New System.Drawing.Point(495, 25)
        Me.cmdCopyThis.Name = "cmdCopyThis"
        Me.cmdCopyThis.Size = New System.Drawing.Size(23, 23)
        Me.cmdCopyThis.TabIndex = 3
        Me.cmdCopyThis.Text = "<"
        Me.cmdCopyThis.UseVisualStyleBackColor = True
        '
        'txtCopyThis
        '
        Me.txtCopyThis.Location = New System.Drawing.Point(106, 27)
        Me.txtCopyThis.Name = "txtCopyThis"
        Me.txtCopyThis.Size = New System.Drawing.Size(383, 20)
        Me.txtCopyThis.TabIndex = 2
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(24, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(75, 13)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "CopyThis EXE"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lblMinuteToCheckForUpdateOn)
        Me.GroupBox10.Controls.Add(Me.lblProgramBusy)
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.Label43)
        Me.GroupBox10.Controls.Add(Me.Label44)
        Me.GroupBox10.Location = New System.Drawing.Point(579, 86)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(198, 76)
        Me.GroupBox10.TabIndex = 11
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Check for An Update"
        '
        'lblMinuteToCheckForUpdateOn
        '
        Me.lblMinuteToCheckForUpdateOn.AutoSize = True
        Me.lblMinuteToCheckForUpdateOn.Location = New System.Drawing.Point(108, 27)
        Me.lblMinuteToCheckForUpdateOn.Name = "lblMinuteToCheckForUpdateOn"
        Me.lblMinuteToCheckForUpdateOn.Size = New System.Drawing.Size(19, 13)
        Me.lblMinuteToCheckForUpdateOn.TabIndex = 5
        Me.lblMinuteToCheckForUpdateOn.Text = "00"
        '
        'lblProgramBusy
        '
        Me.lblProgramBusy.AutoSize = True
        Me.lblProgramBusy.ContextMenuStrip = Me.ResetBusy
        Me.lblProgramBusy.Location = New System.Drawing.Point(116, 47)
        Me.lblProgramBusy.Name = "lblProgramBusy"
        Me.lblProgramBusy.Size = New System.Drawing.Size(32, 13)
        Me.lblProgramBusy.TabIndex = 8
        Me.lblProgramBusy.Text = "False"
        '
        'ResetBusy
        '
        Me.ResetBusy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetBusyToolStripMenuItem})
        Me.ResetBusy.Name = "ResetBusy"
        Me.ResetBusy.Size = New System.Drawing.Size(131, 26)
        '
        'ResetBusyToolStripMenuItem
        '
        Me.ResetBusyToolStripMenuItem.Name = "ResetBusyToolStripMenuItem"
        Me.ResetBusyToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.ResetBusyToolStripMenuItem.Text = "Reset Busy"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ContextMenuStrip = Me.ResetBusy
        Me.Label41.Location = New System.Drawing.Point(25, 47)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 13)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "Program is Busy:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(8, 27)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(104, 13)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "Check every minute:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(126, 27)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(61, 13)
        Me.Label44.TabIndex = 6
        Me.Label44.Text = "of the hour."
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label40)
        Me.GroupBox9.Controls.Add(Me.txtHoursForBackup)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Location = New System.Drawing.Point(579, 15)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(198, 64)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Allowed Hours per Backup"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(132, 30)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(33, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "hours"
        '
        'txtHoursForBackup
        '
        Me.txtHoursForBackup.Location = New System.Drawing.Point(83, 27)
        Me.txtHoursForBackup.Name = "txtHoursForBackup"
        Me.txtHoursForBackup.Size = New System.Drawing.Size(44, 20)
        Me.txtHoursForBackup.TabIndex = 4
        Me.txtHoursForBackup.Text = "23"
        Me.txtHoursForBackup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(20, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(57, 13)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "Timeout In"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox8.Controls.Add(Me.cmdServices)
        Me.GroupBox8.Controls.Add(Me.txtServicePassword)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.txtServiceUser)
        Me.GroupBox8.Controls.Add(Me.cmdServiceStart)
        Me.GroupBox8.Controls.Add(Me.cmdServiceRemove)
        Me.GroupBox8.Controls.Add(Me.cmdServiceStop)
        Me.GroupBox8.Controls.Add(Me.cmdRestartService)
        Me.GroupBox8.Controls.Add(Me.cmdServiceInstall)
        Me.GroupBox8.Controls.Add(Me.rbServiceInstallAsUser)
        Me.GroupBox8.Controls.Add(Me.rbServiceInstallAsSystem)
        Me.GroupBox8.Controls.Add(Me.txtServiceName)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Location = New System.Drawing.Point(20, 156)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(544, 116)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Service Control"
        '
        'cmdServices
        '
        Me.cmdServices.Location = New System.Drawing.Point(16, 53)
        Me.cmdServices.Name = "cmdServices"
        Me.cmdServices.Size = New System.Drawing.Size(186, 23)
        Me.cmdServices.TabIndex = 13
        Me.cmdServices.Text = "Open Services"
        Me.cmdServices.UseVisualStyleBackColor = True
        '
        'txtServicePassword
        '
        Me.txtServicePassword.Enabled = False
        Me.txtServicePassword.Location = New System.Drawing.Point(415, 45)
        Me.txtServicePassword.Name = "txtServicePassword"
        Me.txtServicePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtServicePassword.Size = New System.Drawing.Size(111, 20)
        Me.txtServicePassword.TabIndex = 12
        Me.txtServicePassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(353, 48)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(56, 13)
        Me.Label42.TabIndex = 11
        Me.Label42.Text = "Password:"
        '
        'txtServiceUser
        '
        Me.txtServiceUser.Enabled = False
        Me.txtServiceUser.Location = New System.Drawing.Point(415, 19)
        Me.txtServiceUser.Name = "txtServiceUser"
        Me.txtServiceUser.Size = New System.Drawing.Size(111, 20)
        Me.txtServiceUser.TabIndex = 10
        Me.txtServiceUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdServiceStart
        '
        Me.cmdServiceStart.Image = CType(resources.GetObject("cmdServiceStart.Image"), System.Drawing.Image)
        Me.cmdServiceStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServiceStart.Location = New System.Drawing.Point(334, 82)
        Me.cmdServiceStart.Name = "cmdServiceStart"
        Me.cmdServiceStart.Size = New System.Drawing.Size(93, 23)
        Me.cmdServiceStart.TabIndex = 2
        Me.cmdServiceStart.Text = "Start Service"
        Me.cmdServiceStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdServiceStart.UseVisualStyleBackColor = True
        '
        'cmdServiceRemove
        '
        Me.cmdServiceRemove.Location = New System.Drawing.Point(112, 82)
        Me.cmdServiceRemove.Name = "cmdServiceRemove"
        Me.cmdServiceRemove.Size = New System.Drawing.Size(90, 23)
        Me.cmdServiceRemove.TabIndex = 1
        Me.cmdServiceRemove.Text = "Uninstall"
        Me.cmdServiceRemove.UseVisualStyleBackColor = True
        '
        'cmdServiceStop
        '
        Me.cmdServiceStop.Image = CType(resources.GetObject("cmdServiceStop.Image"), System.Drawing.Image)
        Me.cmdServiceStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServiceStop.Location = New System.Drawing.Point(433, 82)
        Me.cmdServiceStop.Name = "cmdServiceStop"
        Me.cmdServiceStop.Size = New System.Drawing.Size(93, 23)
        Me.cmdServiceStop.TabIndex = 3
        Me.cmdServiceStop.Text = "Stop Service"
        Me.cmdServiceStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdServiceStop.UseVisualStyleBackColor = True
        '
        'cmdRestartService
        '
        Me.cmdRestartService.Location = New System.Drawing.Point(237, 82)
        Me.cmdRestartService.Name = "cmdRestartService"
        Me.cmdRestartService.Size = New System.Drawing.Size(91, 23)
        Me.cmdRestartService.TabIndex = 4
        Me.cmdRestartService.Text = "Restart Service"
        Me.cmdRestartService.UseVisualStyleBackColor = True
        '
        'cmdServiceInstall
        '
        Me.cmdServiceInstall.Location = New System.Drawing.Point(16, 82)
        Me.cmdServiceInstall.Name = "cmdServiceInstall"
        Me.cmdServiceInstall.Size = New System.Drawing.Size(90, 23)
        Me.cmdServiceInstall.TabIndex = 0
        Me.cmdServiceInstall.Text = "Install"
        Me.cmdServiceInstall.UseVisualStyleBackColor = True
        '
        'rbServiceInstallAsUser
        '
        Me.rbServiceInstallAsUser.AutoSize = True
        Me.rbServiceInstallAsUser.Location = New System.Drawing.Point(344, 20)
        Me.rbServiceInstallAsUser.Name = "rbServiceInstallAsUser"
        Me.rbServiceInstallAsUser.Size = New System.Drawing.Size(65, 17)
        Me.rbServiceInstallAsUser.TabIndex = 8
        Me.rbServiceInstallAsUser.TabStop = True
        Me.rbServiceInstallAsUser.Text = "As User:"
        Me.rbServiceInstallAsUser.UseVisualStyleBackColor = True
        '
        'rbServiceInstallAsSystem
        '
        Me.rbServiceInstallAsSystem.AutoSize = True
        Me.rbServiceInstallAsSystem.Location = New System.Drawing.Point(264, 20)
        Me.rbServiceInstallAsSystem.Name = "rbServiceInstallAsSystem"
        Me.rbServiceInstallAsSystem.Size = New System.Drawing.Size(74, 17)
        Me.rbServiceInstallAsSystem.TabIndex = 7
        Me.rbServiceInstallAsSystem.TabStop = True
        Me.rbServiceInstallAsSystem.Text = "As System"
        Me.rbServiceInstallAsSystem.UseVisualStyleBackColor = True
        '
        'txtServiceName
        '
        Me.txtServiceName.Location = New System.Drawing.Point(106, 19)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(140, 20)
        Me.txtServiceName.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Service Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.cmdExePath)
        Me.GroupBox1.Controls.Add(Me.txtExePath)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 64)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Snapshot EXE location"
        '
        'cmdExePath
        '
        Me.cmdExePath.Location = New System.Drawing.Point(495, 25)
        Me.cmdExePath.Name = "cmdExePath"
        Me.cmdExePath.Size = New System.Drawing.Size(23, 23)
        Me.cmdExePath.TabIndex = 3
        Me.cmdExePath.Text = "<"
        Me.cmdExePath.UseVisualStyleBackColor = True
        '
        'txtExePath
        '
        Me.txtExePath.Location = New System.Drawing.Point(106, 27)
        Me.txtExePath.Name = "txtExePath"
        Me.txtExePath.Size = New System.Drawing.Size(383, 20)
        Me.txtExePath.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Snapshot EXE"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdRunNow, Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.cmdCancel, Me.cmdShowCmd, Me.ToolStripSeparator2, Me.cmdLoad, Me.cmdSave, Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.cmdEventLog, Me.cmdLog, Me.cmdAbout, Me.ToolStripSeparator7, Me.cmdUpdate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(835, 25)
        Me.ToolStrip1.TabIndex = 9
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
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel2.Text = "          "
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdLoad
        '
        Me.cmdLoad.Image = CType(resources.GetObject("cmdLoad.Image"), System.Drawing.Image)
        Me.cmdLoad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(53, 22)
        Me.cmdLoad.Text = "Load"
        '
        'cmdSave
        '
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(51, 22)
        Me.cmdSave.Text = "Save"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(37, 22)
        Me.ToolStripLabel1.Text = "          "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdEventLog
        '
        Me.cmdEventLog.Image = CType(resources.GetObject("cmdEventLog.Image"), System.Drawing.Image)
        Me.cmdEventLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEventLog.Name = "cmdEventLog"
        Me.cmdEventLog.Size = New System.Drawing.Size(79, 22)
        Me.cmdEventLog.Text = "Event Log"
        '
        'cmdLog
        '
        Me.cmdLog.Image = CType(resources.GetObject("cmdLog.Image"), System.Drawing.Image)
        Me.cmdLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLog.Name = "cmdLog"
        Me.cmdLog.Size = New System.Drawing.Size(75, 22)
        Me.cmdLog.Text = "Error Log"
        '
        'cmdAbout
        '
        Me.cmdAbout.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdAbout.Image = CType(resources.GetObject("cmdAbout.Image"), System.Drawing.Image)
        Me.cmdAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(60, 22)
        Me.cmdAbout.Text = "About"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
        Me.cmdUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(104, 22)
        Me.cmdUpdate.Text = "Update Loader"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTime, Me.ToolStripStatusLabel2, Me.lblArchitecture, Me.ToolStripStatusLabel7, Me.ToolStripStatusLabel4, Me.lblService, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel5, Me.lblScheduler, Me.ToolStripStatusLabel3, Me.lblStatus, Me.ToolStripStatusLabel6, Me.lblReset, Me.lblProtocol})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 520)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(835, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(49, 17)
        Me.lblTime.Text = "00:00:00"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'lblArchitecture
        '
        Me.lblArchitecture.Name = "lblArchitecture"
        Me.lblArchitecture.Size = New System.Drawing.Size(33, 17)
        Me.lblArchitecture.Text = "32bit"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel7.Text = "|"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(47, 17)
        Me.ToolStripStatusLabel4.Text = "Service:"
        '
        'lblService
        '
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(75, 17)
        Me.lblService.Text = "Not Running"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(62, 17)
        Me.ToolStripStatusLabel5.Text = "Scheduler:"
        '
        'lblScheduler
        '
        Me.lblScheduler.Name = "lblScheduler"
        Me.lblScheduler.Size = New System.Drawing.Size(49, 17)
        Me.lblScheduler.Text = "Enabled"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 17)
        Me.lblStatus.Text = "Status"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'lblReset
        '
        Me.lblReset.Name = "lblReset"
        Me.lblReset.Size = New System.Drawing.Size(19, 17)
        Me.lblReset.Text = "    "
        '
        'lblProtocol
        '
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(25, 17)
        Me.lblProtocol.Text = "SSL"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtSiteName
        '
        Me.txtSiteName.Location = New System.Drawing.Point(599, 33)
        Me.txtSiteName.Name = "txtSiteName"
        Me.txtSiteName.Size = New System.Drawing.Size(221, 20)
        Me.txtSiteName.TabIndex = 11
        Me.txtSiteName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(537, 36)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 13)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "Site Name"
        '
        'TimerSchedule
        '
        Me.TimerSchedule.Enabled = True
        Me.TimerSchedule.Interval = 1000
        '
        'ServiceController1
        '
        '
        'TimerResetRunning
        '
        Me.TimerResetRunning.Enabled = True
        Me.TimerResetRunning.Interval = 10000
        '
        'TimerProtocol
        '
        Me.TimerProtocol.Enabled = True
        Me.TimerProtocol.Interval = 1000
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstSchedules)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblScheduleListCount)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblScheduleStatus)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer1.Size = New System.Drawing.Size(798, 432)
        Me.SplitContainer1.SplitterDistance = 189
        Me.SplitContainer1.TabIndex = 4
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdWindowsSchedule_New, Me.cmdWindowsSchedule_Open, Me.cmdWindowsSchedule_Save, Me.cmdWindowsScheduler_Refresh})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(798, 25)
        Me.ToolStrip3.TabIndex = 0
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'cmdWindowsSchedule_New
        '
        Me.cmdWindowsSchedule_New.Image = CType(resources.GetObject("cmdWindowsSchedule_New.Image"), System.Drawing.Image)
        Me.cmdWindowsSchedule_New.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdWindowsSchedule_New.Name = "cmdWindowsSchedule_New"
        Me.cmdWindowsSchedule_New.Size = New System.Drawing.Size(51, 22)
        Me.cmdWindowsSchedule_New.Text = "&New"
        '
        'cmdWindowsSchedule_Open
        '
        Me.cmdWindowsSchedule_Open.Image = CType(resources.GetObject("cmdWindowsSchedule_Open.Image"), System.Drawing.Image)
        Me.cmdWindowsSchedule_Open.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdWindowsSchedule_Open.Name = "cmdWindowsSchedule_Open"
        Me.cmdWindowsSchedule_Open.Size = New System.Drawing.Size(56, 22)
        Me.cmdWindowsSchedule_Open.Text = "&Open"
        '
        'cmdWindowsSchedule_Save
        '
        Me.cmdWindowsSchedule_Save.Image = CType(resources.GetObject("cmdWindowsSchedule_Save.Image"), System.Drawing.Image)
        Me.cmdWindowsSchedule_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdWindowsSchedule_Save.Name = "cmdWindowsSchedule_Save"
        Me.cmdWindowsSchedule_Save.Size = New System.Drawing.Size(51, 22)
        Me.cmdWindowsSchedule_Save.Text = "&Save"
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel9, Me.lblScheduleWindowsSchedule})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 217)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(798, 22)
        Me.StatusStrip3.TabIndex = 1
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 25)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(798, 192)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel9.Text = "List Count:"
        '
        'lblScheduleWindowsSchedule
        '
        Me.lblScheduleWindowsSchedule.Name = "lblScheduleWindowsSchedule"
        Me.lblScheduleWindowsSchedule.Size = New System.Drawing.Size(13, 17)
        Me.lblScheduleWindowsSchedule.Text = "0"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Enable"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Task Name"
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "SET"
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Type"
        Me.ColumnHeader7.Width = 50
        '
        'cmdWindowsScheduler_Refresh
        '
        Me.cmdWindowsScheduler_Refresh.Image = CType(resources.GetObject("cmdWindowsScheduler_Refresh.Image"), System.Drawing.Image)
        Me.cmdWindowsScheduler_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdWindowsScheduler_Refresh.Name = "cmdWindowsScheduler_Refresh"
        Me.cmdWindowsScheduler_Refresh.Size = New System.Drawing.Size(66, 22)
        Me.cmdWindowsScheduler_Refresh.Text = "Refresh"
        '
        'frmLoader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(835, 542)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtSiteName)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLoader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLoader"
        Me.TabControl1.ResumeLayout(False)
        Me.BackupSettings.ResumeLayout(False)
        Me.BackupSettings.PerformLayout()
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
        Me.RcExcludeList.ResumeLayout(False)
        Me.MirrorSettings.ResumeLayout(False)
        Me.MirrorSettings.PerformLayout()
        Me.GroupMirror.ResumeLayout(False)
        Me.GroupMirror.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.SendLogs.ResumeLayout(False)
        Me.SendLogs.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBoxSQL.ResumeLayout(False)
        Me.GroupBoxSQL.PerformLayout()
        Me.GroupBoxWebServOverWrite.ResumeLayout(False)
        Me.GroupBoxWebServOverWrite.PerformLayout()
        Me.GroupBoxEmail.ResumeLayout(False)
        Me.GroupBoxEmail.PerformLayout()
        Me.Scheduler.ResumeLayout(False)
        Me.RcScheduleList.ResumeLayout(False)
        Me.FileLevelBackup.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.FileLevel_Panel.ResumeLayout(False)
        Me.FileLevel_Panel.PerformLayout()
        Me.rcFileLevelList.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.WinSCP.ResumeLayout(False)
        Me.GroupBoxVmWareFiles.ResumeLayout(False)
        Me.GroupBoxVmWareFiles.PerformLayout()
        Me.rcSourceFiles.ResumeLayout(False)
        Me.GroupBoxVmWareCredentials.ResumeLayout(False)
        Me.GroupBoxVmWareCredentials.PerformLayout()
        Me.ProgramConfiguration.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResetBusy.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
