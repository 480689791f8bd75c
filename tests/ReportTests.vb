Imports System.IO
Imports System.Net.Sockets
Imports Xunit
Imports Snapshot_Loader

''' <summary>
''' These tests cover reports sent to the web service, the version check, check-in and mail. The
''' service and its database are expected at the address NewLoader writes into the ini.
''' </summary>
Public Class ReportTests

    Private Shared Function NewReportLoader() As frmLoader
        ' A single SQL retry keeps the failing-service test short, and a unique site name tells
        ' this run's row apart from rows of other runs.
        Dim oForm As frmLoader = NewLoader("chkSendToSQL=True", "txtRetrySQLCount=1")
        oForm.txtSiteName.Text = "Site " & Guid.NewGuid.ToString("N")
        oForm.cboSendSet.Text = "2"
        oForm.cboSendType.Text = "FULL"
        oForm.cboSendResult.Text = "Successful"
        Return oForm
    End Function

    <Fact>
    Public Sub SendToSqlInsertsANewReportThenUpdatesThatRow()
        Using oForm As frmLoader = NewReportLoader()
            ' The log starts with the tool's start line and has a use-possible line. Its date is
            ' expected in ExpireDate with the hyphens turned into slashes.
            oForm.txtSendLog.Text = "Start of Snapshot" & vbCr & "use possible up to 2027-12-31" & vbCr & vbLf
            ClickOn(oForm.cmdSendToSQL)
            ' txtLastID holds the row ID from the insert. The second send must keep it and update
            ' that row rather than insert a new one.
            Dim sID As String = oForm.txtLastID.Text
            Assert.True(IsNumeric(sID))
            Dim oRow As DataTable = RESTRead("SELECT ID, SiteName, BackupResult, ExpireDate FROM tblBackupLogs WHERE ID = " & CLng(sID))
            Assert.Equal(oForm.txtSiteName.Text, oRow.Rows(0)("SiteName"))
            Assert.Equal("2027/12/31", oRow.Rows(0)("ExpireDate"))
            ' DataTableToText joins the row's fields with ^%^%, so the whole row is compared in
            ' one string.
            Assert.Equal(sID & "^%^%" & oForm.txtSiteName.Text & "^%^%Successful^%^%2027/12/31", DataTableToText(oRow))

            ' Without the start line no expiry date is expected, and the update must clear
            ' ExpireDate to an empty string.
            oForm.txtSendLog.Text = "a log without the tool's start line"
            oForm.cboSendResult.Text = "Failed"
            ClickOn(oForm.cmdSendToSQL)
            Assert.Equal(sID, oForm.txtLastID.Text)
            oRow = RESTRead("SELECT BackupResult, ExpireDate, BackupLog FROM tblBackupLogs WHERE ID = " & CLng(sID))
            Assert.Equal("Failed", oRow.Rows(0)("BackupResult"))
            Assert.Equal("", oRow.Rows(0)("ExpireDate"))
            Assert.Equal(oForm.txtSendLog.Text, oRow.Rows(0)("BackupLog"))
        End Using
    End Sub

    <Fact>
    Public Sub WithTheServiceDownTheSendFailsAfterItsRetries()
        Using oForm As frmLoader = NewReportLoader()
            ' The shared gsWebService is pointed at a local port the test expects to refuse
            ' connections. It is not restored here, because the next NewLoader writes a fresh
            ' value into the ini.
            gsWebService = "127.0.0.1:9"
            ClickOn(oForm.cmdSendToSQL)
            Assert.Equal("", oForm.txtLastID.Text)
            ' With txtRetrySQLCount=1 from NewReportLoader, the label stops at one retry.
            Assert.Equal("Retry: 1", oForm.lblRetrySendToSQL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckNewVersionIsTrueOnlyForANewerVersionWhichUpdateEXEOnlyFetches()
        ' The built program's own version is the base, so a tblVersion row with the same four
        ' parts must not count as newer.
        Dim oMine As Version = GetType(frmLoader).Assembly.GetName().Version
        Using oForm As frmLoader = NewLoader()
            Dim oLatest As New modUpdate.Version_Struc
            ' Emptying tblVersion first leaves just the row inserted next for CheckNewVersion to
            ' read.
            RESTUpdateFromQuery("DELETE FROM tblVersion")
            RESTUpdateFromQuery("INSERT INTO tblVersion VALUES (" & oMine.Major & ", " & oMine.Minor & ", " & oMine.Build & ", " & oMine.Revision & ", 'http://127.0.0.1:8081/sugarcrm/rest/check.php')")
            Assert.False(CheckNewVersion(oLatest))
            ' Raising only LatestBuild by one makes the stored version newer, and CheckNewVersion
            ' fills oLatest with it.
            RESTUpdateFromQuery("UPDATE tblVersion SET LatestBuild = LatestBuild + 1")
            Assert.True(CheckNewVersion(oLatest))
            Assert.Equal(oMine.Build + 1, oLatest.c_Build)
            Assert.True(UpdateEXEOnly())
            ' UpdateEXEOnly is expected to save its download as SnapshotLoaderUpdate.exe in the
            ' temp folder. Its content is compared with what the local check script returns.
            Assert.Equal("2", File.ReadAllText(Path.Combine(Path.GetTempPath(), "SnapshotLoaderUpdate.exe")))
        End Using
    End Sub

    <Fact>
    Public Sub CheckInReachesTheServiceAndTheProtocolProbeKeepsToHttps()
        Using oForm As frmLoader = NewLoader()
            ClickOn(oForm.cmdCheckIn)
            ' Check-in is given two seconds to finish before the status is read.
            Wait(2)
            Assert.Equal("Checked in with 127.0.0.1:8081", oForm.lblStatus.Text)
            ' Without the user's own protocol setting, the probe never falls back to plain HTTP.
            gbWebServiceOverWriteSecurity = False
            gbWebServiceSecure = True
            ClickOn(oForm.cmdEstablishProtocol)
            Assert.True(gbWebServiceSecure)
        End Using
    End Sub

    ''' <summary>Python's own SMTP debugging server on a free port; it prints each message it gets.</summary>
    Private Shared Function StartMailServer(ByRef iPort As Integer) As Process
        ' Port 0 lets the system choose a free port. The listener is stopped at once so the mail
        ' server can bind that port.
        Dim oListener As New TcpListener(Net.IPAddress.Loopback, 0)
        oListener.Start()
        iPort = CType(oListener.LocalEndpoint, Net.IPEndPoint).Port
        oListener.Stop()
        ' The -u flag keeps Python's output unbuffered, so the printed messages reach the
        ' redirected stream before the process is killed.
        Dim oInfo As New ProcessStartInfo("python3", "-u -m smtpd -n -c DebuggingServer 127.0.0.1:" & iPort)
        oInfo.UseShellExecute = False
        oInfo.RedirectStandardOutput = True
        oInfo.RedirectStandardError = True
        Dim oServer As Process = Process.Start(oInfo)
        ' Up to 50 connection tries, 100 ms apart, wait about five seconds for the server to
        ' listen. If it never does, the process is still returned and the test fails later.
        For i As Integer = 1 To 50
            Try
                Using oClient As New TcpClient("127.0.0.1", iPort)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return oServer
    End Function

    <Fact>
    Public Sub SendEmailDeliversTheLogToEveryAddress()
        Dim iPort As Integer
        Dim oServer As Process = StartMailServer(iPort)
        ' The SMTP user is empty, and the two recipients are separated by a semicolon and a space;
        ' both must show up in the server's output.
        Using oForm As frmLoader = NewLoader("chkSendLogsViaEmail=True", "txtSmtpServer=127.0.0.1", "txtSmtpPort=" & iPort, "txtSmtpUser=",
                                             "txtFromAddress=loader@example.test", "txtToAddresses=one@example.test; two@example.test")
            oForm.txtSiteName.Text = "Mail Site"
            oForm.cboSendResult.Text = "Successful"
            oForm.txtSendLog.Text = "the log of the backup"
            ClickOn(oForm.cmdSendEmail)
            Assert.StartsWith("Email sent", oForm.lblStatus.Text)
        End Using
        ' The half-second pause lets the server print the message before it is killed and its
        ' output is read to the end.
        Threading.Thread.Sleep(500)
        oServer.Kill()
        Dim sReceived As String = oServer.StandardOutput.ReadToEnd()
        Assert.Contains("one@example.test", sReceived)
        Assert.Contains("two@example.test", sReceived)
        Assert.Contains("Subject: Mail Site", sReceived)
        Assert.Contains("the log of the backup", sReceived)
    End Sub

    <Fact>
    Public Sub AnUnreachableMailServerGivesAFailureStatus()
        ' Nothing is expected to listen on this local port, so the send must fail and the status
        ' must say so.
        Using oForm As frmLoader = NewLoader("chkSendLogsViaEmail=True", "txtSmtpServer=127.0.0.1", "txtSmtpPort=9",
                                             "txtFromAddress=loader@example.test", "txtToAddresses=one@example.test")
            ClickOn(oForm.cmdSendEmail)
            Assert.StartsWith("Failed to send the Email", oForm.lblStatus.Text)
        End Using
    End Sub

End Class
