<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.lblLineCountTarget = New System.Windows.Forms.Label()
        Me.lblLineCountSource = New System.Windows.Forms.Label()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(9, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 13)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "Source"
        '
        'txtTarget
        '
        Me.txtTarget.Location = New System.Drawing.Point(12, 153)
        Me.txtTarget.Multiline = True
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTarget.Size = New System.Drawing.Size(523, 88)
        Me.txtTarget.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Target"
        '
        'cmdCopy
        '
        Me.cmdCopy.Location = New System.Drawing.Point(12, 375)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(523, 42)
        Me.cmdCopy.TabIndex = 11
        Me.cmdCopy.Text = "Copy Now"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'lblLineCountTarget
        '
        Me.lblLineCountTarget.Location = New System.Drawing.Point(97, 244)
        Me.lblLineCountTarget.Name = "lblLineCountTarget"
        Me.lblLineCountTarget.Size = New System.Drawing.Size(438, 16)
        Me.lblLineCountTarget.TabIndex = 13
        Me.lblLineCountTarget.Text = "Line Count: 0"
        Me.lblLineCountTarget.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLineCountSource
        '
        Me.lblLineCountSource.Location = New System.Drawing.Point(97, 115)
        Me.lblLineCountSource.Name = "lblLineCountSource"
        Me.lblLineCountSource.Size = New System.Drawing.Size(438, 16)
        Me.lblLineCountSource.TabIndex = 14
        Me.lblLineCountSource.Text = "Line Count: 0"
        Me.lblLineCountSource.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(12, 26)
        Me.txtSource.Multiline = True
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSource.Size = New System.Drawing.Size(523, 86)
        Me.txtSource.TabIndex = 15
        '
        'txtResult
        '
        Me.txtResult.Location = New System.Drawing.Point(12, 281)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtResult.Size = New System.Drawing.Size(523, 79)
        Me.txtResult.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Result"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 434)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.lblLineCountSource)
        Me.Controls.Add(Me.lblLineCountTarget)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.txtTarget)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label45)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Copy This"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label45 As Label
    Friend WithEvents txtTarget As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdCopy As Button
    Friend WithEvents lblLineCountTarget As Label
    Friend WithEvents lblLineCountSource As Label
    Friend WithEvents txtSource As TextBox
    Friend WithEvents txtResult As TextBox
    Friend WithEvents Label2 As Label
End Class
