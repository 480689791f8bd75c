<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblSource = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.cmdSource = New System.Windows.Forms.Button()
        Me.lblSource_UserName = New System.Windows.Forms.Label()
        Me.txtSource_UserName = New System.Windows.Forms.TextBox()
        Me.lblSource_Password = New System.Windows.Forms.Label()
        Me.txtSource_Password = New System.Windows.Forms.TextBox()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.cmdTarget = New System.Windows.Forms.Button()
        Me.lblTarget_UserName = New System.Windows.Forms.Label()
        Me.txtTarget_UserName = New System.Windows.Forms.TextBox()
        Me.lblTarget_Password = New System.Windows.Forms.Label()
        Me.txtTarget_Password = New System.Windows.Forms.TextBox()
        Me.RadioUseWindowsCopy = New System.Windows.Forms.RadioButton()
        Me.RadioUseXCopy = New System.Windows.Forms.RadioButton()
        Me.chkCreateTarget = New System.Windows.Forms.CheckBox()
        Me.chkClearTarget = New System.Windows.Forms.CheckBox()
        Me.chkOverWrite = New System.Windows.Forms.CheckBox()
        Me.chkCopyHidden = New System.Windows.Forms.CheckBox()
        Me.chkCopyAttributes = New System.Windows.Forms.CheckBox()
        Me.chkContinueOnError = New System.Windows.Forms.CheckBox()
        Me.chkCopySubDir = New System.Windows.Forms.CheckBox()
        Me.chkAllowUndo = New System.Windows.Forms.CheckBox()
        Me.chkNoConfirm = New System.Windows.Forms.CheckBox()
        Me.cmdMirror = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'lblSource
        '
        Me.lblSource.Location = New System.Drawing.Point(12, 15)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(90, 13)
        Me.lblSource.Text = "Source"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(110, 12)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(300, 20)
        '
        'cmdSource
        '
        Me.cmdSource.Location = New System.Drawing.Point(416, 10)
        Me.cmdSource.Name = "cmdSource"
        Me.cmdSource.Size = New System.Drawing.Size(30, 23)
        Me.cmdSource.Text = "..."
        '
        'lblSource_UserName
        '
        Me.lblSource_UserName.Location = New System.Drawing.Point(12, 41)
        Me.lblSource_UserName.Name = "lblSource_UserName"
        Me.lblSource_UserName.Size = New System.Drawing.Size(90, 13)
        Me.lblSource_UserName.Text = "User Name"
        '
        'txtSource_UserName
        '
        Me.txtSource_UserName.Location = New System.Drawing.Point(110, 38)
        Me.txtSource_UserName.Name = "txtSource_UserName"
        Me.txtSource_UserName.Size = New System.Drawing.Size(130, 20)
        '
        'lblSource_Password
        '
        Me.lblSource_Password.Location = New System.Drawing.Point(250, 41)
        Me.lblSource_Password.Name = "lblSource_Password"
        Me.lblSource_Password.Size = New System.Drawing.Size(60, 13)
        Me.lblSource_Password.Text = "Password"
        '
        'txtSource_Password
        '
        Me.txtSource_Password.Location = New System.Drawing.Point(316, 38)
        Me.txtSource_Password.Name = "txtSource_Password"
        Me.txtSource_Password.Size = New System.Drawing.Size(130, 20)
        Me.txtSource_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'lblTarget
        '
        Me.lblTarget.Location = New System.Drawing.Point(12, 75)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(90, 13)
        Me.lblTarget.Text = "Target"
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(110, 72)
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.Size = New System.Drawing.Size(300, 20)
        '
        'cmdTarget
        '
        Me.cmdTarget.Location = New System.Drawing.Point(416, 70)
        Me.cmdTarget.Name = "cmdTarget"
        Me.cmdTarget.Size = New System.Drawing.Size(30, 23)
        Me.cmdTarget.Text = "..."
        '
        'lblTarget_UserName
        '
        Me.lblTarget_UserName.Location = New System.Drawing.Point(12, 101)
        Me.lblTarget_UserName.Name = "lblTarget_UserName"
        Me.lblTarget_UserName.Size = New System.Drawing.Size(90, 13)
        Me.lblTarget_UserName.Text = "User Name"
        '
        'txtTarget_UserName
        '
        Me.txtTarget_UserName.Location = New System.Drawing.Point(110, 98)
        Me.txtTarget_UserName.Name = "txtTarget_UserName"
        Me.txtTarget_UserName.Size = New System.Drawing.Size(130, 20)
        '
        'lblTarget_Password
        '
        Me.lblTarget_Password.Location = New System.Drawing.Point(250, 101)
        Me.lblTarget_Password.Name = "lblTarget_Password"
        Me.lblTarget_Password.Size = New System.Drawing.Size(60, 13)
        Me.lblTarget_Password.Text = "Password"
        '
        'txtTarget_Password
        '
        Me.txtTarget_Password.Location = New System.Drawing.Point(316, 98)
        Me.txtTarget_Password.Name = "txtTarget_Password"
        Me.txtTarget_Password.Size = New System.Drawing.Size(130, 20)
        Me.txtTarget_Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'RadioUseWindowsCopy
        '
        Me.RadioUseWindowsCopy.Location = New System.Drawing.Point(12, 130)
        Me.RadioUseWindowsCopy.Name = "RadioUseWindowsCopy"
        Me.RadioUseWindowsCopy.Size = New System.Drawing.Size(140, 23)
        Me.RadioUseWindowsCopy.Text = "Windows Copy"
        Me.RadioUseWindowsCopy.Checked = True
        '
        'RadioUseXCopy
        '
        Me.RadioUseXCopy.Location = New System.Drawing.Point(160, 130)
        Me.RadioUseXCopy.Name = "RadioUseXCopy"
        Me.RadioUseXCopy.Size = New System.Drawing.Size(140, 23)
        Me.RadioUseXCopy.Text = "XCopy"
        '
        'chkCreateTarget
        '
        Me.chkCreateTarget.Location = New System.Drawing.Point(12, 160)
        Me.chkCreateTarget.Name = "chkCreateTarget"
        Me.chkCreateTarget.Size = New System.Drawing.Size(140, 23)
        Me.chkCreateTarget.Text = "Create Target"
        '
        'chkClearTarget
        '
        Me.chkClearTarget.Location = New System.Drawing.Point(160, 160)
        Me.chkClearTarget.Name = "chkClearTarget"
        Me.chkClearTarget.Size = New System.Drawing.Size(140, 23)
        Me.chkClearTarget.Text = "Clear Target"
        '
        'chkOverWrite
        '
        Me.chkOverWrite.Location = New System.Drawing.Point(308, 160)
        Me.chkOverWrite.Name = "chkOverWrite"
        Me.chkOverWrite.Size = New System.Drawing.Size(140, 23)
        Me.chkOverWrite.Text = "Overwrite"
        '
        'chkCopyHidden
        '
        Me.chkCopyHidden.Location = New System.Drawing.Point(12, 184)
        Me.chkCopyHidden.Name = "chkCopyHidden"
        Me.chkCopyHidden.Size = New System.Drawing.Size(140, 23)
        Me.chkCopyHidden.Text = "Copy Hidden"
        '
        'chkCopyAttributes
        '
        Me.chkCopyAttributes.Location = New System.Drawing.Point(160, 184)
        Me.chkCopyAttributes.Name = "chkCopyAttributes"
        Me.chkCopyAttributes.Size = New System.Drawing.Size(140, 23)
        Me.chkCopyAttributes.Text = "Copy Attributes"
        '
        'chkContinueOnError
        '
        Me.chkContinueOnError.Location = New System.Drawing.Point(308, 184)
        Me.chkContinueOnError.Name = "chkContinueOnError"
        Me.chkContinueOnError.Size = New System.Drawing.Size(140, 23)
        Me.chkContinueOnError.Text = "Continue On Error"
        '
        'chkCopySubDir
        '
        Me.chkCopySubDir.Location = New System.Drawing.Point(12, 208)
        Me.chkCopySubDir.Name = "chkCopySubDir"
        Me.chkCopySubDir.Size = New System.Drawing.Size(140, 23)
        Me.chkCopySubDir.Text = "Copy Sub Folders"
        '
        'chkAllowUndo
        '
        Me.chkAllowUndo.Location = New System.Drawing.Point(160, 208)
        Me.chkAllowUndo.Name = "chkAllowUndo"
        Me.chkAllowUndo.Size = New System.Drawing.Size(140, 23)
        Me.chkAllowUndo.Text = "Allow Undo"
        '
        'chkNoConfirm
        '
        Me.chkNoConfirm.Location = New System.Drawing.Point(308, 208)
        Me.chkNoConfirm.Name = "chkNoConfirm"
        Me.chkNoConfirm.Size = New System.Drawing.Size(140, 23)
        Me.chkNoConfirm.Text = "No Confirm"
        '
        'cmdMirror
        '
        Me.cmdMirror.Location = New System.Drawing.Point(12, 240)
        Me.cmdMirror.Name = "cmdMirror"
        Me.cmdMirror.Size = New System.Drawing.Size(100, 23)
        Me.cmdMirror.Text = "Mirror Now"
        '
        'lblResult
        '
        Me.lblResult.Location = New System.Drawing.Point(120, 245)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(326, 13)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 278)
        Me.Controls.Add(Me.lblSource)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.cmdSource)
        Me.Controls.Add(Me.lblSource_UserName)
        Me.Controls.Add(Me.txtSource_UserName)
        Me.Controls.Add(Me.lblSource_Password)
        Me.Controls.Add(Me.txtSource_Password)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.cmdTarget)
        Me.Controls.Add(Me.lblTarget_UserName)
        Me.Controls.Add(Me.txtTarget_UserName)
        Me.Controls.Add(Me.lblTarget_Password)
        Me.Controls.Add(Me.txtTarget_Password)
        Me.Controls.Add(Me.RadioUseWindowsCopy)
        Me.Controls.Add(Me.RadioUseXCopy)
        Me.Controls.Add(Me.chkCreateTarget)
        Me.Controls.Add(Me.chkClearTarget)
        Me.Controls.Add(Me.chkOverWrite)
        Me.Controls.Add(Me.chkCopyHidden)
        Me.Controls.Add(Me.chkCopyAttributes)
        Me.Controls.Add(Me.chkContinueOnError)
        Me.Controls.Add(Me.chkCopySubDir)
        Me.Controls.Add(Me.chkAllowUndo)
        Me.Controls.Add(Me.chkNoConfirm)
        Me.Controls.Add(Me.cmdMirror)
        Me.Controls.Add(Me.lblResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "MirrorMe"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents cmdSource As System.Windows.Forms.Button
    Friend WithEvents lblSource_UserName As System.Windows.Forms.Label
    Friend WithEvents txtSource_UserName As System.Windows.Forms.TextBox
    Friend WithEvents lblSource_Password As System.Windows.Forms.Label
    Friend WithEvents txtSource_Password As System.Windows.Forms.TextBox
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents cmdTarget As System.Windows.Forms.Button
    Friend WithEvents lblTarget_UserName As System.Windows.Forms.Label
    Friend WithEvents txtTarget_UserName As System.Windows.Forms.TextBox
    Friend WithEvents lblTarget_Password As System.Windows.Forms.Label
    Friend WithEvents txtTarget_Password As System.Windows.Forms.TextBox
    Friend WithEvents RadioUseWindowsCopy As System.Windows.Forms.RadioButton
    Friend WithEvents RadioUseXCopy As System.Windows.Forms.RadioButton
    Friend WithEvents chkCreateTarget As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearTarget As System.Windows.Forms.CheckBox
    Friend WithEvents chkOverWrite As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopyHidden As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopyAttributes As System.Windows.Forms.CheckBox
    Friend WithEvents chkContinueOnError As System.Windows.Forms.CheckBox
    Friend WithEvents chkCopySubDir As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowUndo As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoConfirm As System.Windows.Forms.CheckBox
    Friend WithEvents cmdMirror As System.Windows.Forms.Button
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
