<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduler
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
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"True", "Set1 Full", "1", "FULL", "SMTWTFS", "1", "20:00", "2015-01-15", "2015-11-21 20:00", "2015-11-27 20:00"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduler))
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
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblScheduleStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblListCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstSchedules
        '
        Me.lstSchedules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.EnabledDisabled, Me.TaskName, Me.BackupSet, Me.BackupType, Me.RunOn, Me.EveryWeek, Me.RunAt, Me.StartingOn, Me.NextRun, Me.LastRun, Me.StatusColumn, Me.pID, Me.BackupLog, Me.TargetFolder})
        Me.lstSchedules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSchedules.FullRowSelect = True
        Me.lstSchedules.HideSelection = False
        Me.lstSchedules.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lstSchedules.Location = New System.Drawing.Point(0, 0)
        Me.lstSchedules.Name = "lstSchedules"
        Me.lstSchedules.Size = New System.Drawing.Size(771, 208)
        Me.lstSchedules.TabIndex = 7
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
        Me.TaskName.Width = 76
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
        Me.NextRun.Width = 98
        '
        'LastRun
        '
        Me.LastRun.Text = "Last Run"
        Me.LastRun.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LastRun.Width = 113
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
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblListCount, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.lblScheduleStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 208)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(771, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblScheduleStatus
        '
        Me.lblScheduleStatus.Name = "lblScheduleStatus"
        Me.lblScheduleStatus.Size = New System.Drawing.Size(29, 17)
        Me.lblScheduleStatus.Text = "N/A"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(64, 17)
        Me.ToolStripStatusLabel1.Text = "List Count:"
        '
        'lblListCount
        '
        Me.lblListCount.Name = "lblListCount"
        Me.lblListCount.Size = New System.Drawing.Size(13, 17)
        Me.lblListCount.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel3.Text = "Status:"
        '
        'frmScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 230)
        Me.Controls.Add(Me.lstSchedules)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmScheduler"
        Me.Text = "Scheduler"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstSchedules As ListView
    Friend WithEvents EnabledDisabled As System.Windows.Forms.ColumnHeader
    Friend WithEvents TaskName As System.Windows.Forms.ColumnHeader
    Friend WithEvents BackupSet As System.Windows.Forms.ColumnHeader
    Friend WithEvents BackupType As System.Windows.Forms.ColumnHeader
    Friend WithEvents RunOn As System.Windows.Forms.ColumnHeader
    Friend WithEvents EveryWeek As System.Windows.Forms.ColumnHeader
    Friend WithEvents RunAt As System.Windows.Forms.ColumnHeader
    Friend WithEvents StartingOn As System.Windows.Forms.ColumnHeader
    Friend WithEvents NextRun As System.Windows.Forms.ColumnHeader
    Friend WithEvents LastRun As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents pID As ColumnHeader
    Friend WithEvents BackupLog As ColumnHeader
    Friend WithEvents TargetFolder As ColumnHeader
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblScheduleStatus As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents lblListCount As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
End Class
