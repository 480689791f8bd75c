<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMirror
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMirror))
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
        Me.GroupMirror.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupMirror.Location = New System.Drawing.Point(11, 12)
        Me.GroupMirror.Name = "GroupMirror"
        Me.GroupMirror.Size = New System.Drawing.Size(772, 377)
        Me.GroupMirror.TabIndex = 25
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
        'frmMirror
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 400)
        Me.Controls.Add(Me.GroupMirror)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMirror"
        Me.Text = "Mirror"
        Me.GroupMirror.ResumeLayout(False)
        Me.GroupMirror.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupMirror As GroupBox
    Friend WithEvents cmdUnMapMirror As Button
    Friend WithEvents cmdMapMirror As Button
    Friend WithEvents chkEnsureEnoughSpace As CheckBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents optMirrorFullBackupSet As RadioButton
    Friend WithEvents optMirrorOnlyCurrentJob As RadioButton
    Friend WithEvents chkRescan As CheckBox
    Friend WithEvents cboMirrorSet As ComboBox
    Friend WithEvents cboMirrorType As ComboBox
    Friend WithEvents Label38 As Label
    Friend WithEvents cmdAnalyze As Button
    Friend WithEvents cmdMirrorScan As Button
    Friend WithEvents lblListCountTarget As Label
    Friend WithEvents lblListCountSource As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents lstTarget As ListView
    Friend WithEvents lstSource As ListView
    Friend WithEvents Label36 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents chkMirrorOnlyClearOnFull As CheckBox
    Friend WithEvents txtMirrorPassword As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtMirrorUserName As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtMirrorNotes As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtTimeOut As TextBox
    Friend WithEvents lblMirror As Label
    Friend WithEvents chkMirrorClear As CheckBox
    Friend WithEvents cmdCopyMirrorNow As Button
    Friend WithEvents cmdMirror As Button
    Friend WithEvents txtMirror As TextBox
    Friend WithEvents lblMirrorTarget As Label
End Class
