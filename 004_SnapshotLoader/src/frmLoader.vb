<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This part of frmLoader declares only fields. Every Partial part must use the same namespace
    ''' and class name. If one differs, it becomes a separate class instead of merging with this
    ''' one. Components is the container that holds the form's non-visual components.
    ''' </summary>
    Private Components As System.ComponentModel.IContainer
    ''' <summary>
    ''' With Friend WithEvents, event handlers can bind to these fields with Handles clauses.
    ''' Assigning a new object to one of these fields moves those handlers from the old object to
    ''' the new one. Friend means any code in the assembly can reach these fields, not only this
    ''' form.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    ''' <summary>
    ''' Each TabPage field here starts as Nothing. A page appears only after it is added to a
    ''' TabControl's TabPages collection. Its index in that collection, not the order of these
    ''' declarations, decides where its tab shows.
    ''' </summary>
    Friend WithEvents BackupSettings As TabPage
    Friend WithEvents MirrorSettings As TabPage
    Friend WithEvents SendLogs As TabPage
    Friend WithEvents ProgramConfiguration As TabPage
    ''' <summary>
    ''' A GroupBox is a container. Setting its Enabled or Visible to False also disables or hides
    ''' every control placed inside it, whatever those controls' own settings are.
    ''' </summary>
    Friend WithEvents GroupBox1 As GroupBox
    ''' <summary>
    ''' A Button and a TextBox declared side by side share no link through these declarations. A
    ''' path reaches txtExePath only through code that assigns txtExePath.Text.
    ''' </summary>
    Friend WithEvents cmdExePath As Button
    ''' <summary>
    ''' TextChanged fires whenever Text changes, including when code assigns it. Filling this box
    ''' from saved settings therefore runs any Handles-bound TextChanged handler just as typing
    ''' would.
    ''' </summary>
    Friend WithEvents txtExePath As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtTargetLocation As TextBox
    Friend WithEvents cmdTargetLocation As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents cmdSelectDrives As Button
    Friend WithEvents txtDrivesToBackup As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdOpenSnapshot As Button
    Friend WithEvents GroupBox3 As GroupBox
    ''' <summary>
    ''' Radio buttons group by parent control. When rbUseVssNo and rbUseVssYes share one container
    ''' and AutoCheck is on, checking one clears the other, and both can start unchecked.
    ''' </summary>
    Friend WithEvents rbUseVssNo As RadioButton
    Friend WithEvents rbUseVssYes As RadioButton
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 when no item is chosen. If its DropDownStyle lets the
    ''' user type, Text can hold a value that is not among its items, so SelectedItem and Text can
    ''' disagree.
    ''' </summary>
    Friend WithEvents cboBackupSet As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cboBackupType As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cmdAddExclusion As Button
    Friend WithEvents Label12 As Label
    ''' <summary>
    ''' A ListView shows ColumnHeader captions only in Details view. Each ListViewItem's Text fills
    ''' the first column, and its SubItems fill later columns by position.
    ''' </summary>
    Friend WithEvents lstExclusions As ListView
    Friend WithEvents FoldertoExclude As ColumnHeader
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupMapping As GroupBox
    Friend WithEvents cmdUnMap As Button
    Friend WithEvents cmdMapNow As Button
    ''' <summary>
    ''' A TextBox keeps its Text as a plain String. A PasswordChar or UseSystemPasswordChar setting
    ''' only masks what is drawn, so reading Text still returns the typed characters.
    ''' </summary>
    Friend WithEvents txtSharePassword As TextBox
    Friend WithEvents lblSharePassword As Label
    Friend WithEvents txtShareUserName As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdNetworkShare As Button
    Friend WithEvents txtNetworkShare As TextBox
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' optOnlyAvailable and optShowAll follow the same parent-based grouping, so they are exclusive
    ''' only if one container holds both of them.
    ''' </summary>
    Friend WithEvents optOnlyAvailable As RadioButton
    Friend WithEvents optShowAll As RadioButton
    Friend WithEvents lblDriveLetterToMap As Label
    Friend WithEvents cboDriveToMap As ComboBox
    Friend WithEvents GroupBoxPreCommand As GroupBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtPostCommand As TextBox
    Friend WithEvents txtPreCommand As TextBox
    ''' <summary>
    ''' ToolStripButton items are ToolStripItems, not Controls. They have no window handle or focus
    ''' of their own, and their Click is raised when the owning ToolStrip processes the mouse or key
    ''' input.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents cmdCancel As ToolStripButton
    ''' <summary>
    ''' A ToolStripStatusLabel on a StatusStrip changes only when its Text is set. A long task
    ''' running on the UI thread keeps the new Text from being painted until that thread is free
    ''' again.
    ''' </summary>
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblTime As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    ''' <summary>
    ''' The unqualified control types require System.Windows.Forms to be imported, so Timer names
    ''' the Windows Forms timer. It starts disabled, its Interval is in milliseconds, and Tick runs
    ''' on the UI thread, so a slow Tick handler freezes the form.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents cmdRunNow As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents cmdSave As ToolStripButton
    Friend WithEvents cmdLoad As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents cmdLog As ToolStripButton
    Friend WithEvents cmdUpdate As ToolStripButton
    Friend WithEvents lblStatus As ToolStripStatusLabel
    Friend WithEvents cmdShowCmd As ToolStripButton
    ''' <summary>
    ''' OpenFileDialog.ShowDialog returns a DialogResult. FileName reflects a new choice only when
    ''' that result is OK; after Cancel it keeps whatever value it held before.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    ''' <summary>
    ''' FolderBrowserDialog likewise updates SelectedPath only when the user confirms. Checking for
    ''' DialogResult.OK before reading it stops a cancelled browse from overwriting a path.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents GroupMirror As GroupBox
    Friend WithEvents txtMirrorPassword As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtMirrorUserName As TextBox
    Friend WithEvents Label24 As Label
    ''' <summary>
    ''' A CheckBox's Checked is True for both the Checked and Indeterminate states when ThreeState
    ''' is on. Only CheckState tells those two states apart.
    ''' </summary>
    Friend WithEvents chkMirrorNotNeeded As CheckBox
    Friend WithEvents txtMirrorNotes As TextBox
    Friend WithEvents Label23 As Label
    ''' <summary>
    ''' txtTimeOut yields a String, so turning it into a number needs a parse. Integer.Parse throws
    ''' on empty or non-numeric text, while Integer.TryParse returns False instead.
    ''' </summary>
    Friend WithEvents txtTimeOut As TextBox
    Friend WithEvents lblMirror As Label
    Friend WithEvents chkMirrorClear As CheckBox
    Friend WithEvents cmdCopyMirrorNow As Button
    Friend WithEvents cmdMirror As Button
    Friend WithEvents txtMirror As TextBox
    Friend WithEvents lblMirrorTarget As Label
    Friend WithEvents GroupBoxEmail As GroupBox
    Friend WithEvents txtSmtpServer As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    ''' <summary>
    ''' txtSmtpPort is text as well, so the same parsing rules hold. A value beyond the Integer
    ''' range, such as 99999999999, makes Integer.Parse throw an OverflowException.
    ''' </summary>
    Friend WithEvents txtSmtpPort As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtSmtpUser As TextBox
    Friend WithEvents txtSmtpPassword As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents cmdSendEmail As Button
    Friend WithEvents txtFromAddress As TextBox
    Friend WithEvents txtToAddresses As TextBox
    Friend WithEvents GroupBoxSQL As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtWebService As TextBox
    ''' <summary>
    ''' cboSendMirror, cboSendResult, cboSendType and cboSendSet are separate ComboBoxes. Each keeps
    ''' its own SelectedIndex, so changing one does not change the others.
    ''' </summary>
    Friend WithEvents cboSendMirror As ComboBox
    Friend WithEvents txtSendLog As TextBox
    Friend WithEvents cboSendResult As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents cmdSendToSQL As Button
    Friend WithEvents txtSiteName As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents cmdLoadPreviousLog As Button
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code sets it. Loading saved
    ''' values into chkPreCommand, chkMirror and the other check boxes therefore runs any
    ''' Handles-bound handler just as a click would.
    ''' </summary>
    Friend WithEvents chkPreCommand As CheckBox
    Friend WithEvents chkMirror As CheckBox
    Friend WithEvents chkDriveMapping As CheckBox
    Friend WithEvents chkSendToSQL As CheckBox
    Friend WithEvents chkSendLogsViaEmail As CheckBox
    ''' <summary>
    ''' TimerSchedule, TimerResetRunning and TimerProtocol are separate timers, each with its own
    ''' Interval and Enabled state. Their Tick handlers all run on the one UI thread, so two never
    ''' run at once unless a handler pumps messages, for example with Application.DoEvents.
    ''' </summary>
    Friend WithEvents TimerSchedule As Timer
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents cboSendType As ComboBox
    Friend WithEvents cboSendSet As ComboBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Scheduler As TabPage
    ''' <summary>
    ''' lstSchedules maps subitems by the position of each ColumnHeader in its Columns collection.
    ''' The order of the ColumnHeader declarations, including EveryWeek, StatusColumn, pID and
    ''' BackupLog further down, does not set that order.
    ''' </summary>
    Friend WithEvents lstSchedules As ListView
    Friend WithEvents TaskName As ColumnHeader
    Friend WithEvents RunOn As ColumnHeader
    Friend WithEvents RunAt As ColumnHeader
    Friend WithEvents StartingOn As ColumnHeader
    Friend WithEvents NextRun As ColumnHeader
    Friend WithEvents LastRun As ColumnHeader
    Friend WithEvents EnabledDisabled As ColumnHeader
    Friend WithEvents BackupSet As ColumnHeader
    Friend WithEvents BackupType As ColumnHeader
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents lblService As ToolStripStatusLabel
    ''' <summary>
    ''' A ContextMenuStrip opens on right-click only when it is assigned to a control's
    ''' ContextMenuStrip property or shown with Show. Otherwise its items never appear.
    ''' </summary>
    Friend WithEvents RcScheduleList As ContextMenuStrip
    Friend WithEvents AddEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditEntryToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator entries draw a dividing line between menu items and carry no command or
    ''' state of their own.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents RunNowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents DeleteEntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EveryWeek As ColumnHeader
    Friend WithEvents cmdLogs As Button
    Friend WithEvents RcExcludeList As ContextMenuStrip
    Friend WithEvents EditToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents chkMirrorOnlyClearOnFull As CheckBox
    Friend WithEvents GroupBox8 As GroupBox
    ''' <summary>
    ''' If a ServiceController is given the name typed in txtServiceName and that name matches no
    ''' installed service, reading Status or calling Start or Stop throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents txtServiceName As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmdServiceInstall As Button
    Friend WithEvents cmdServiceStart As Button
    Friend WithEvents cmdServiceStop As Button
    ''' <summary>
    ''' A ServiceController caches Status, so Refresh must be called before reading it again. Start
    ''' and Stop only request the change, and WaitForStatus is what waits for Running or Stopped.
    ''' </summary>
    Friend WithEvents cmdRestartService As Button
    Friend WithEvents cmdServiceRemove As Button
    ''' <summary>
    ''' The partial name ServiceProcess.ServiceController only resolves through an import of the
    ''' System namespace. The full type is System.ServiceProcess.ServiceController.
    ''' </summary>
    Friend WithEvents ServiceController1 As ServiceProcess.ServiceController
    Friend WithEvents StatusColumn As ColumnHeader
    Friend WithEvents pID As ColumnHeader
    Friend WithEvents ResetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents lblScheduler As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents lblScheduleListCount As Label
    Friend WithEvents lblScheduleStatus As Label
    Friend WithEvents cmdOpenInViewer As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents lblViewingLog As Label
    Friend WithEvents ViewBackupLogToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents BackupLog As ColumnHeader
    Friend WithEvents Label36 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents cmdAbout As ToolStripButton
    Friend WithEvents EnableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DisableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents txtLastID As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents lblListCountTarget As Label
    Friend WithEvents lblListCountSource As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents lstTarget As ListView
    Friend WithEvents lstSource As ListView
    Friend WithEvents cmdAnalyze As Button
    Friend WithEvents cmdMirrorScan As Button
    Friend WithEvents Label38 As Label
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label40 As Label
    Friend WithEvents txtHoursForBackup As TextBox
    Friend WithEvents Label39 As Label
    ''' <summary>
    ''' txtServicePassword and txtServiceUser are plain TextBoxes too. The masking rule noted for
    ''' txtSharePassword also applies here and to txtMirrorPassword, txtSmtpPassword and
    ''' txtVmWarePassword.
    ''' </summary>
    Friend WithEvents txtServicePassword As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents txtServiceUser As TextBox
    ''' <summary>
    ''' rbServiceInstallAsUser and rbServiceInstallAsSystem follow the same parent-based grouping as
    ''' the VSS radio buttons, so they are exclusive only if one container holds both.
    ''' </summary>
    Friend WithEvents rbServiceInstallAsUser As RadioButton
    Friend WithEvents rbServiceInstallAsSystem As RadioButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents cmdEventLog As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents Label44 As Label
    Friend WithEvents lblMinuteToCheckForUpdateOn As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents lblProgramBusy As Label
    Friend WithEvents cmdServices As Button
    Friend WithEvents cboMirrorType As ComboBox
    Friend WithEvents cboMirrorSet As ComboBox
    Friend WithEvents ResetBusy As ContextMenuStrip
    Friend WithEvents ResetBusyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents cmdCopyThis As Button
    Friend WithEvents txtCopyThis As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TimerResetRunning As Timer
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents lblReset As ToolStripStatusLabel
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents txtRetrySQLCount As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents lblRetrySendToSQL As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents cmdCreateDesktopIcon As Button
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents lblCheckIn As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents chkClearRecycleBins As CheckBox
    Friend WithEvents Label49 As Label
    Friend WithEvents lblExpiry As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents cmdCheckSnapshotEXE As Button
    Friend WithEvents chkRescan As CheckBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents optMirrorFullBackupSet As RadioButton
    ''' <summary>
    ''' One ToolTip component can hold text for many controls through SetToolTip, keyed by control.
    ''' A second SetToolTip call on the same control replaces its earlier text.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents optMirrorOnlyCurrentJob As RadioButton
    Friend WithEvents GroupBox17 As GroupBox
    Friend WithEvents chkEnableAutoUpdate As CheckBox
    Friend WithEvents chkMirrorNotSet As CheckBox
    Friend WithEvents TargetFolder As ColumnHeader
    Friend WithEvents cmdSetSchedules As Button
    Friend WithEvents GroupBox18 As GroupBox
    Friend WithEvents cboPriority As ComboBox
    Friend WithEvents Label52 As Label
    Friend WithEvents GroupBoxVmWareCredentials As GroupBox
    Friend WithEvents cmdVmWareConnect As Button
    Friend WithEvents Label56 As Label
    Friend WithEvents txtVmWareIP As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents txtWinSCPFingerPrint As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents txtVmWarePassword As TextBox
    Friend WithEvents txtVmWareUser As TextBox
    Friend WithEvents Label53 As Label
    ''' <summary>
    ''' Inside this class, the simple name WinSCP binds to this TabPage field before any namespace
    ''' of that name. A type in such a namespace therefore needs a Global. prefix here.
    ''' </summary>
    Friend WithEvents WinSCP As TabPage
    Friend WithEvents lblLogFile As Label
    Friend WithEvents lblTargetLog As Label
    Friend WithEvents lblWinSCPTestResult As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents chkWinSCP As CheckBox
    Friend WithEvents GroupBoxVmWareFiles As GroupBox
    Friend WithEvents Label60 As Label
    Friend WithEvents txtWinSCPTargetFolder As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents cmdWinSCPDownloadFilesNow As Button
    Friend WithEvents cmdWinSCPSourceFilesImport As Button
    ''' <summary>
    ''' lstSourceFiles and its menu rcSourceFiles follow the ListView and ContextMenuStrip rules
    ''' above. When no row is selected, SelectedItems is empty, so indexing SelectedItems(0) throws
    ''' ArgumentOutOfRangeException. The same holds for lstFileLevelSourceFolders.
    ''' </summary>
    Friend WithEvents lstSourceFiles As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents rcSourceFiles As ContextMenuStrip
    Friend WithEvents AddNewPathToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditSelectedPathToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents DeleteSelectedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cmdWinSCP As Button
    Friend WithEvents cmdVmWareClearList As Button
    Friend WithEvents cmdopenWinSCP As Button
    Friend WithEvents cmdOpenVmWareTargetFolder As Button
    Friend WithEvents lblVmWareListCount As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents lblArchitecture As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As ToolStripStatusLabel
    Friend WithEvents cmdCheckIn As Button
    Friend WithEvents cboWinSCPProtocol As ComboBox
    Friend WithEvents chkEnsureEnoughSpace As CheckBox
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents lblProtocol As ToolStripStatusLabel
    Friend WithEvents TimerProtocol As Timer
    Friend WithEvents cmdEstablishProtocol As Button
    Friend WithEvents chkForceProtocols As CheckBox
    Friend WithEvents GroupBoxWebServOverWrite As GroupBox
    Friend WithEvents chkSecureConnection As CheckBox
    Friend WithEvents cboProtocol As ComboBox
    Friend WithEvents Label63 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents cmdTestConnection As Button
    Friend WithEvents chkCertificate As CheckBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents optUseNetworkPath As RadioButton
    Friend WithEvents optUseDriveLetter As RadioButton
    Friend WithEvents PanelDriveToMap As Panel
    Friend WithEvents cmdUnMapMirror As Button
    Friend WithEvents cmdMapMirror As Button
    Friend WithEvents FileLevelBackup As TabPage
    Friend WithEvents FileLevel_Panel As Panel
    Friend WithEvents lstFileLevelSourceFolders As ListView
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents cmdFileLevel_AddFolder As ToolStripButton
    Friend WithEvents cmdFileLevel_RemoveFolder As ToolStripButton
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents StatusStrip2 As StatusStrip
    Friend WithEvents GroupBox19 As GroupBox
    Friend WithEvents chkFileLevel_Enable As CheckBox
    Friend WithEvents Label65 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents txtFileLevelTargetFolder As TextBox
    Friend WithEvents lblFileLevel_FolderCount As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents cmdFileLevelCopyNow As Button
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents chkFileLevel_UseBackupTarget As CheckBox
    Friend WithEvents cmdFileLevel_BrowseFolder As Button
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents rcFileLevelList As ContextMenuStrip
    Friend WithEvents CopySelectedOnlyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripSeparator
    Friend WithEvents CancelToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents chkSmtpUseSSL As CheckBox
    ''' <summary>
    ''' A SplitContainer exposes its two halves as its own Panel1 and Panel2 properties. These are
    ''' different objects from the Panel1 field declared above, even though the names match.
    ''' </summary>
    Friend WithEvents SplitContainer1 As SplitContainer
    ''' <summary>
    ''' ListView1, with ColumnHeader4 through ColumnHeader7, shows those captions only in Details
    ''' view, as for the other lists.
    ''' </summary>
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents StatusStrip3 As StatusStrip
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents lblScheduleWindowsSchedule As ToolStripStatusLabel
    Friend WithEvents ToolStrip3 As ToolStrip
    Friend WithEvents cmdWindowsSchedule_New As ToolStripButton
    Friend WithEvents cmdWindowsSchedule_Open As ToolStripButton
    Friend WithEvents cmdWindowsSchedule_Save As ToolStripButton
    Friend WithEvents cmdWindowsScheduler_Refresh As ToolStripButton

    ''' <summary>
    ''' miCurrentProcessID reads 0 until assigned. It is a plain Integer, not tied to
    ''' moSnapshotProcess or moMirrorProcess. Windows can give an ID to a new process once the old
    ''' one exits, so a stored ID can later name an unrelated process.
    ''' </summary>
    Private miCurrentProcessID As Integer
    ''' <summary>
    ''' This field keeps a reference to one external process. Assigning a different Process to it
    ''' does not stop the earlier process or release its handle; it only drops this form's reference
    ''' to it.
    ''' </summary>
    Private moSnapshotProcess As Process
    ''' <summary>
    ''' Assigning a new Thread here does not end a thread that is still running. That thread keeps
    ''' running without this field pointing to it.
    ''' </summary>
    Private moSnapshotThread As System.Threading.Thread
    ''' <summary>
    ''' iResult starts as the CopyExitCode_Enum value 0, whether or not the enum names a member for
    ''' 0. A check against a named result can therefore see 0 before any copy has set this field.
    ''' </summary>
    Private iResult As CopyExitCode_Enum
    ''' <summary>
    ''' The same rule applies as for moSnapshotProcess: replacing the reference leaves any earlier
    ''' mirror process running.
    ''' </summary>
    Private moMirrorProcess As Process
    ''' <summary>
    ''' The same rule applies as for moSnapshotThread: replacing the reference leaves any earlier
    ''' mirror thread running.
    ''' </summary>
    Private moMirrorThread As System.Threading.Thread
    ''' <summary>
    ''' LatestViersion is declared without New or an initializer, so it holds the default value of
    ''' modUpdate.Version_Struc until code assigns it.
    ''' </summary>
    Private LatestViersion As modUpdate.Version_Struc
    ''' <summary>
    ''' moSession is Nothing until a WinSCP_class instance is assigned. Calling a member on it
    ''' before then raises a NullReferenceException.
    ''' </summary>
    Private moSession As WinSCP_class
End Class
