Imports System.IO
Imports Xunit
Imports Snapshot_Loader

Public Class WinSCPTests

    ''' <summary>The local sshd's host key in WinSCP's form: key type, bits, base64 SHA-256 of the key.</summary>
    Private Shared Function LocalFingerprint() As String
        ' The public key file holds three space-separated fields (key type, base64 key blob,
        ' comment), so asKey(0) is the type and asKey(1) is the blob.
        Dim asKey() As String = File.ReadAllText("/tmp/loader-sshd/ssh_host_ed25519_key.pub").Split(" "c)
        ' The hash is taken over the decoded key bytes, not over the base64 text.
        Dim abHash() As Byte = Security.Cryptography.SHA256.Create().ComputeHash(Convert.FromBase64String(asKey(1)))
        ' Trailing "=" padding is stripped so the string matches WinSCP's unpadded fingerprint
        ' form.
        Return asKey(0) & " 255 " & Convert.ToBase64String(abHash).TrimEnd("="c)
    End Function

    ''' <summary>
    ''' The password starts empty, so each test sets txtVmWarePassword itself before connecting.
    ''' </summary>
    Private Shared Function NewWinSCPLoader(ByVal sFingerprint As String, ByVal sProtocol As String) As frmLoader
        Return NewLoader("chkWinSCP=True", "txtVmWareUser=loadertest", "txtVmWarePassword=", "cboWinSCPProtocol=" & sProtocol,
                         "txtWinSCPFingerPrint=" & sFingerprint)
    End Function

    <Fact>
    Public Sub TestConnectionTrustsOnlyTheRightHostKeyAndPassword()
        Using oForm As frmLoader = NewWinSCPLoader(LocalFingerprint(), "SCP")
            ' Passing "SCP" must leave the protocol combo at index 1.
            Assert.Equal(1, oForm.cboWinSCPProtocol.SelectedIndex)
            oForm.txtVmWarePassword.Text = "loadertest"
            ClickOn(oForm.cmdVmWareConnect)
            Assert.Equal("Connected", oForm.lblWinSCPTestResult.Text)
            ' Same fingerprint but a bad password must turn a previous "Connected" into "Failed".
            oForm.txtVmWarePassword.Text = "wrong"
            ClickOn(oForm.cmdVmWareConnect)
            Assert.Equal("Failed", oForm.lblWinSCPTestResult.Text)
            oForm.txtVmWarePassword.Text = "loadertest"
            ' The password is restored first, so this attempt differs from the first one only in
            ' the fingerprint text.
            oForm.txtWinSCPFingerPrint.Text = "ssh-ed25519 255 " & Convert.ToBase64String(New Byte(31) {}).TrimEnd("="c)
            ClickOn(oForm.cmdVmWareConnect)
            Assert.Equal("Failed", oForm.lblWinSCPTestResult.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadFilesNowFetchesTheListedFilesAndFailsOnlyTheMissingOne()
        ' The remote path is a local folder, served to the loader through the local sshd.
        Dim sRemote As String = NewTempFolder("winscp_remote")
        File.WriteAllText(Path.Combine(sRemote, "vm.vmx"), "config")
        File.WriteAllText(Path.Combine(sRemote, "vm.nvram"), "nvram")
        Dim sLocal As String = NewTempFolder("winscp_local")
        Using oForm As frmLoader = NewWinSCPLoader(LocalFingerprint(), "SFTP")
            oForm.txtVmWarePassword.Text = "loadertest"
            oForm.txtWinSCPTargetFolder.Text = sLocal
            ' missing.vmsd is never written to sRemote, so only the third list entry can fail.
            For Each sFile As String In {"vm.vmx", "vm.nvram", "missing.vmsd"}
                oForm.lstSourceFiles.Items.Add(sRemote & "/" & sFile)
            Next
            ClickOn(oForm.cmdWinSCPDownloadFilesNow)
            Assert.Equal(Color.LightGreen, oForm.lstSourceFiles.Items(0).BackColor)
            Assert.Equal(Color.LightGreen, oForm.lstSourceFiles.Items(1).BackColor)
            Assert.Equal(Color.LightPink, oForm.lstSourceFiles.Items(2).BackColor)
            ' That one missing file is enough for the whole transfer to be logged as failed.
            Assert.Contains("Transfer of the VM Config Files Failed.", oForm.txtSendLog.Text)
        End Using
        ' The downloaded files are checked after the form is disposed.
        Assert.Equal("config", File.ReadAllText(Path.Combine(sLocal, "vm.vmx")))
        Assert.Equal("nvram", File.ReadAllText(Path.Combine(sLocal, "vm.nvram")))
        Assert.False(File.Exists(Path.Combine(sLocal, "missing.vmsd")))
    End Sub

End Class
