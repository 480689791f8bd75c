Imports System.IO
Imports Xunit
Imports Snapshot_Loader

Public Class ServiceTests

    ''' <summary>
    ''' The service buttons are expected to keep their state in this file beside the test binaries.
    ''' Deleting it first starts each test with no service installed.
    ''' </summary>
    Private Shared ReadOnly msStateFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sc_services.txt")

    <Fact>
    Public Sub TheServiceButtonsMoveTheStatusBetweenRunningAndNotRunning()
        File.Delete(msStateFile)
        Using oForm As frmLoader = NewLoader()
            ClickOn(oForm.cmdServiceInstall)
            Assert.Equal("Not Running", oForm.lblService.Text)
            ClickOn(oForm.cmdServiceStart)
            Assert.Equal("Running", oForm.lblService.Text)
            Assert.Equal(SystemColors.Control, oForm.lblService.BackColor)
            ClickOn(oForm.cmdServiceStop)
            Assert.Equal("Not Running", oForm.lblService.Text)
            Assert.Equal(Color.LightPink, oForm.lblService.BackColor)
            ClickOn(oForm.cmdRestartService)
            Assert.Equal("Running", oForm.lblService.Text)
            ClickOn(oForm.cmdServiceRemove)
            Assert.Equal("Not Running", oForm.lblService.Text)
            ' Start after Remove must fail, and the status must say the service does not exist.
            ClickOn(oForm.cmdServiceStart)
            Assert.Contains("does not exist", oForm.lblStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InstallAsUserPassesTheUserAndPassword()
        File.Delete(msStateFile)
        Using oForm As frmLoader = NewLoader()
            oForm.rbServiceInstallAsUser.Checked = True
            oForm.txtServiceUser.Text = "backupuser"
            oForm.txtServicePassword.Text = "backuppassword"
            ClickOn(oForm.cmdServiceInstall)
        End Using
        ' The state file is read after the form is disposed, and it must carry the user and the
        ' password, each after a bar.
        Assert.Contains("|backupuser|backuppassword", File.ReadAllText(msStateFile))
    End Sub

End Class
