Imports System.IO

Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form

#Region "Backup Run"

    ''' <summary>
    ''' Appends an entry to the run's log file (lblLogFile), to its copy in gsAppPath\Logs and to
    ''' the report text. iEntry is passed by every caller; nothing here reads it.
    ''' </summary>
    Private Sub AddEntryToSnapShotLog(ByVal sText As String, ByVal iEntry As Integer)
        ' The text reaches the report box even while lblLogFile is empty; only the file copies
        ' wait for StartBackupProcedure to name the log file.
        Try
            txtSendLog.AppendText(sText)
            If lblLogFile.Text.Trim <> "" Then
                File.AppendAllText(lblLogFile.Text, sText)
                ' Only the file name is kept for the copy under gsAppPath\Logs. For example,
                ' "D:\B\SET1\FULL\Logs\run.txt" is written again as gsAppPath\Logs\run.txt.
                File.AppendAllText(gsAppPath & "\Logs\" & Path.GetFileName(lblLogFile.Text.Replace("\", "/")), sText)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AddEntryToSnapShotLog", ex.Message, Erl)
        End Try
    End Sub

    Private Sub LogNow(ByVal sText As String)
        ' Each entry starts with the current time and ends with CRLF, so one call writes one log
        ' line.
        AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & sText & vbCrLf, 0)
    End Sub

    ''' <summary>
    ''' One backup run on the current settings: map the target, run the command before, fetch the
    ''' VMware files, run Drive Snapshot, run the command after, the file-level copy, the mirror,
    ''' the reports, then unmap. li is the schedule row, Nothing for Run Now.
    ''' </summary>
    Private Sub StartBackupProcedure(ByVal li As ListViewItem)
        Dim bMapped As Boolean = False
        Try
            ' Cleared at the start so that a Cancel from an earlier run does not end this one;
            ' RunDriveSnapshot polls this flag.
            gbCancelCurrentBackup = False
            lblLogFile.Text = ""
            txtSendLog.Text = ""
            ' An empty txtLastID makes the report at the end insert a new row, unless a send
            ' earlier in this run has already filled in an ID.
            txtLastID.Text = ""
            WriteToProgramLog("Starting the backup of SET" & cboBackupSet.Text & " " & cboBackupType.Text)

            ' bMapped records whether this run mapped the share, so the Finally unmaps only what
            ' was mapped here.
            If chkDriveMapping.Checked Then bMapped = MapMyDriveNow(txtNetworkShare.Text, txtShareUserName.Text, txtSharePassword.Text)

            ' With set 2 and type DIFF, the folders are the target location followed by SET2, and
            ' that path followed by \DIFF.
            Dim sSetFolder As String = BackSlashMyPath(txtTargetLocation.Text) & "SET" & cboBackupSet.Text
            Dim sTypeFolder As String = sSetFolder & "\" & cboBackupType.Text
            ' Both Logs folders are created before lblLogFile is set, because every LogNow call
            ' after that point appends to files in them.
            CreateMyFolder(sTypeFolder & "\Logs")
            CreateMyFolder(gsAppPath & "\Logs")
            ' The file name holds the start time, set and type, so each run writes its own log
            ' file.
            lblLogFile.Text = sTypeFolder & "\Logs\" & Format(Now, "yyyy-MM-dd_HH-mm-ss") & "_SET" & cboBackupSet.Text & "_" & cboBackupType.Text & ".txt"
            LogNow("Starting the Backup of SET" & cboBackupSet.Text & " " & cboBackupType.Text & " to " & sTypeFolder)
            If chkDriveMapping.Checked Then LogNow("Mapping " & txtNetworkShare.Text & ": " & lblStatus.Text)

            If chkPreCommand.Checked And txtPreCommand.Text.Trim <> "" Then
                LogNow("Run Before: " & txtPreCommand.Text)
                LogNow("Run Before finished: " & CStr(RunMyProcess(txtPreCommand.Text, "", True, True, "", iTimeOut)))
            End If

            ' The download handler is called directly with no sender, so the VMware files are
            ' fetched before Drive Snapshot starts.
            If chkWinSCP.Checked Then cmdWinSCPDownloadFilesNow_Click(Nothing, Nothing)

            ' The result also fills the Send Logs fields, which the REST report and the email read
            ' later.
            msBackupResult = If(RunDriveSnapshot(li, sSetFolder, sTypeFolder), "Successful", "Failed")
            LogNow("Backup " & msBackupResult)
            cboSendResult.Text = msBackupResult
            cboSendSet.Text = cboBackupSet.Text
            cboSendType.Text = cboBackupType.Text

            ' This step is gated by chkPreCommand, the same check box as the command before, and
            ' runs only when txtPostCommand is not blank.
            If chkPreCommand.Checked And txtPostCommand.Text.Trim <> "" Then
                LogNow("Run After: " & txtPostCommand.Text)
                LogNow("Run After finished: " & CStr(RunMyProcess(txtPostCommand.Text, "", True, True, "", iTimeOut)))
            End If

            If chkFileLevel_Enable.Checked Then
                Dim iGood As Integer = 0
                Dim iBad As Integer = 0
                DoFileLevelCopyNow(False)
                LogNow("File Level Copy Worked: " & CStr(FileLevelCopyWorked(iGood, iBad)) & ", " & iGood & " copied, " & iBad & " failed")
            End If

            ' The first checked option among mirror, not needed and not set decides cboSendMirror.
            ' With none checked, the box keeps its earlier text.
            If chkMirror.Checked Then
                cboSendMirror.Text = If(InternalMirror(True), "Successful", "Failed")
            ElseIf chkMirrorNotNeeded.Checked Then
                cboSendMirror.Text = "Not Needed"
            ElseIf chkMirrorNotSet.Checked Then
                cboSendMirror.Text = "Not Set"
            End If

            ' The row is inserted only when txtLastID is still empty. When an earlier send in this
            ' run filled it, that row is updated instead.
            If chkSendToSQL.Checked Then SendLogViaREST(txtLastID.Text.Trim = "")
            If chkSendLogsViaEmail.Checked Then SendEmailNowUsingNewFunction()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "StartBackupProcedure", ex.Message, Erl)
        Finally
            ' Runs even when a step threw. It unmaps by drive letter when one was chosen,
            ' otherwise by the share path.
            If bMapped Then UnmapDrive(If(optUseDriveLetter.Checked, cboDriveToMap.Text, txtNetworkShare.Text))
        End Try
    End Sub

    ''' <summary>
    ''' Runs Drive Snapshot (txtExePath) on txtDrivesToBackup into the type folder, a DIFF against
    ''' the FULL's hash file; its output goes into the log. Bounded by txtHoursForBackup and ended
    ''' by Cancel. True when it exits 0.
    ''' </summary>
    Private Function RunDriveSnapshot(ByVal li As ListViewItem, ByVal sSetFolder As String, ByVal sTypeFolder As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim sArguments As String = txtDrivesToBackup.Text.Trim & " " & DoubleQuoteMyPath(sTypeFolder & "\$disk.sna")
            ' A DIFF names the hash file in the FULL folder of the same set, with the -h switch
            ' inside the quotes.
            If cboBackupType.Text = "DIFF" Then sArguments &= " " & DoubleQuoteMyPath("-h" & sSetFolder & "\FULL\$disk.hsh")
            sArguments &= If(rbUseVssNo.Checked, " --novss", " --UseVSS")
            ' All exclusions are joined with commas into one quoted argument. For example, folders
            ' A and B give --exclude:A,B.
            If lstExclusions.Items.Count > 0 Then
                Dim lstFolders As New List(Of String)
                For Each oItem As ListViewItem In lstExclusions.Items
                    lstFolders.Add(oItem.Text)
                Next
                sArguments &= " " & DoubleQuoteMyPath("--exclude:" & String.Join(",", lstFolders))
            End If
            ' Where paths take "/", the command line is read by shell rules, in which "\" escapes.
            If Path.DirectorySeparatorChar = "/"c Then sArguments = sArguments.Replace("\", "/")
            LogNow("Running " & txtExePath.Text & " " & sArguments)

            Dim oStartInfo As New ProcessStartInfo(txtExePath.Text, sArguments)
            ' Redirection needs UseShellExecute False. Both streams are read asynchronously, so
            ' neither pipe can fill up and stall the process.
            oStartInfo.UseShellExecute = False
            oStartInfo.CreateNoWindow = True
            oStartInfo.RedirectStandardOutput = True
            oStartInfo.RedirectStandardError = True
            ' The data handlers run on other threads. They only enqueue lines, and the loop below
            ' writes them to the log on the UI thread.
            Dim oLines As New Collections.Concurrent.ConcurrentQueue(Of String)
            moSnapshotProcess = New Process
            moSnapshotProcess.StartInfo = oStartInfo
            AddHandler moSnapshotProcess.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then oLines.Enqueue(e.Data)
            AddHandler moSnapshotProcess.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing Then oLines.Enqueue(e.Data)
            moSnapshotProcess.Start()
            moSnapshotProcess.BeginOutputReadLine()
            moSnapshotProcess.BeginErrorReadLine()
            ' The ID stays in miCurrentProcessID and shows in the schedule row while the process
            ' runs; the Finally clears that cell.
            miCurrentProcessID = moSnapshotProcess.Id
            If li IsNot Nothing Then li.SubItems(ListCol_e.pID_e).Text = CStr(miCurrentProcessID)

            ' The limit is txtHoursForBackup hours from now, with 23 passed to MakeZeroIfNull as
            ' its fallback. For example, 5 hours from 20:00 ends at 01:00.
            Dim dEnd As Date = Now.AddHours(MakeZeroIfNull(txtHoursForBackup.Text, 23))
            Dim sLine As String = ""
            ' Every 100 ms the loop drains queued output, lets DoEvents handle the Cancel button
            ' and the rest of the UI, and then checks the cancel flag and the deadline.
            Do Until moSnapshotProcess.WaitForExit(100)
                Do While oLines.TryDequeue(sLine)
                    LogNow(sLine)
                Loop
                My.Application.DoEvents()
                If gbCancelCurrentBackup Or Now > dEnd Then
                    LogNow(If(gbCancelCurrentBackup, "Backup cancelled", "Backup took longer than " & txtHoursForBackup.Text & " hours") & ", ending Drive Snapshot")
                    moSnapshotProcess.Kill()
                End If
            Loop
            ' The WaitForExit overload with no timeout also waits for the redirected streams to
            ' end, so the final drain gets every line.
            moSnapshotProcess.WaitForExit()
            Do While oLines.TryDequeue(sLine)
                LogNow(sLine)
            Loop
            LogNow("Drive Snapshot exit code: " & moSnapshotProcess.ExitCode)
            ' Only exit code 0 counts as success, so a killed or failing run reports Failed.
            bReturn = (moSnapshotProcess.ExitCode = 0)
        Catch ex As Exception
            LogNow("Drive Snapshot could not run: " & ex.Message)
            WriteToErrorLog(msModuleName, "RunDriveSnapshot", ex.Message, Erl)
        Finally
            If li IsNot Nothing Then li.SubItems(ListCol_e.pID_e).Text = ""
        End Try
        Return bReturn
    End Function

    Private Sub cmdRunNow_Click(sender As Object, e As EventArgs) Handles cmdRunNow.Click
        ' The busy flag is set before the run and cleared after it. Nothing as the row means no
        ' schedule cell shows the process ID.
        WriteBusyOrNotToIniFile(True)
        StartBackupProcedure(Nothing)
        WriteBusyOrNotToIniFile(False)
    End Sub

    Private Sub cmdCopyMirrorNow_Click(sender As Object, e As EventArgs) Handles cmdCopyMirrorNow.Click
        SetStatus(If(InternalMirror(False), "Mirror Successful", "Mirror Failed"))
    End Sub

    Private Sub AddEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddEntryToolStripMenuItem.Click
        Dim li As ListViewItem = Nothing
        ' On success, the new row takes the current set, type and target location, and the list is
        ' saved at once.
        If MakeNewSchedItem(li) Then
            li.SubItems(ListCol_e.Set_e).Text = cboBackupSet.Text
            li.SubItems(ListCol_e.Type_e).Text = cboBackupType.Text
            li.SubItems(13).Text = txtTargetLocation.Text
            lstSchedules.Items.Add(li)
            SaveSchedules(lstSchedules)
        End If
    End Sub

#End Region

#Region "Reports"

    ''' <summary>
    ''' Sends the Send Logs tab as one report: a new row (its ID into txtLastID) or an update of row
    ''' txtLastID. When the service does not answer, frmRetryInTen asks again, up to
    ''' txtRetrySQLCount times.
    ''' </summary>
    Private Function SendLogViaREST(ByVal bIsNew As Boolean) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim oValues As New Specialized.NameValueCollection
            oValues.Add("SiteName", txtSiteName.Text)
            oValues.Add("BackupSet", cboSendSet.Text)
            oValues.Add("BackupType", cboSendType.Text)
            oValues.Add("BackupResult", cboSendResult.Text)
            oValues.Add("MirrorResult", cboSendMirror.Text)
            oValues.Add("BackupLog", txtSendLog.Text)
            ' When ExtractExpireDate returns DBNull, as LoadReportToSend allows for, ToString
            ' gives an empty string.
            oValues.Add("ExpireDate", ExtractExpireDate().ToString)
            Dim iRetry As Integer = 0
            lblRetrySendToSQL.Text = "Retry: 0"
            Do
                Dim sAnswer As String = If(bIsNew, RESTInsert("tblBackupLogs", oValues), RESTUpdate("tblBackupLogs", CLng(MakeZeroIfNull(txtLastID.Text)), oValues))
                ' A numeric answer counts as success. For an insert it is the new row's ID, kept
                ' so that later sends in the run update that row.
                If IsNumeric(sAnswer) Then
                    If bIsNew Then txtLastID.Text = sAnswer
                    bReturn = True
                    Exit Do
                End If
                iRetry += 1
                ' With a retry count of 3, the service is asked at most 4 times. The fourth
                ' failure makes iRetry 4, which is greater than 3, and the loop ends. With 0, it
                ' is asked once.
                If iRetry > MakeZeroIfNull(txtRetrySQLCount.Text) Then Exit Do
                lblRetrySendToSQL.Text = "Retry: " & iRetry
                Dim oRetry As New frmRetryInTen
                ' Between attempts the retry form decides; False from LoadTheForm stops retrying
                ' and the result stays False.
                If Not oRetry.LoadTheForm("The web service did not answer. Retry " & iRetry & " of " & txtRetrySQLCount.Text, Me) Then Exit Do
            Loop
            WriteToProgramLog("Report sent to the web service: " & CStr(bReturn) & ", ID " & txtLastID.Text)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SendLogViaREST", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Before the mirror copies: the report with the mirror In Progress, when reports go to SQL.
    ''' A run with no report row yet gets a new one.
    ''' </summary>
    Private Sub SendLogToMySQL(ByVal bIsNew As Boolean, ByVal bMirrorInProgress As Boolean)
        If chkSendToSQL.Checked Then
            If bMirrorInProgress Then cboSendMirror.Text = "In Progress"
            ' bIsNew is forced to True when no ID exists yet, since an update needs an existing
            ' row.
            SendLogViaREST(bIsNew Or txtLastID.Text.Trim = "")
        End If
    End Sub

    Private Sub LoadReportToSend(ByVal sFile As String)
        Try
            txtSendLog.Text = File.ReadAllText(sFile)
            lblViewingLog.Text = sFile
            Dim oExpiry As Object = ExtractExpireDate()
            ' A DBNull expiry shows as NULL.
            lblExpiry.Text = If(IsDBNull(oExpiry), "NULL", oExpiry.ToString)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadReportToSend", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Mails the log to every address of txtToAddresses (separated by ";") through the SMTP server
    ''' of the Send By Email group.
    ''' </summary>
    Private Function SendEmailNowUsingNewFunction() As Boolean
        Dim bReturn As Boolean = False
        Try
            SetStatus("Sending the log by Email...", Color.LightYellow)
            Using oMail As New Net.Mail.MailMessage
                oMail.From = New Net.Mail.MailAddress(txtFromAddress.Text.Trim)
                ' Empty parts, such as the one after a trailing ";", are skipped.
                For Each sAddress As String In txtToAddresses.Text.Split(";"c)
                    If sAddress.Trim <> "" Then oMail.To.Add(sAddress.Trim)
                Next
                oMail.Subject = txtSiteName.Text & ": Backup SET" & cboSendSet.Text & " " & cboSendType.Text & " " & cboSendResult.Text
                oMail.Body = txtSendLog.Text
                ' 25 is the fallback handed to MakeZeroIfNull for the port. Credentials are set
                ' only when a user name is given.
                Using oSmtp As New Net.Mail.SmtpClient(txtSmtpServer.Text.Trim, CInt(MakeZeroIfNull(txtSmtpPort.Text, 25)))
                    oSmtp.EnableSsl = chkSmtpUseSSL.Checked
                    If txtSmtpUser.Text.Trim <> "" Then oSmtp.Credentials = New Net.NetworkCredential(txtSmtpUser.Text.Trim, txtSmtpPassword.Text)
                    oSmtp.Send(oMail)
                End Using
            End Using
            bReturn = True
            SetStatus("Email sent to " & txtToAddresses.Text)
        Catch ex As Exception
            SetStatus("Failed to send the Email: " & ex.Message, Color.LightPink)
            WriteToErrorLog(msModuleName, "SendEmailNowUsingNewFunction", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        DownloadAndRunUpdate(Me, LatestViersion, lblStatus)
    End Sub

#End Region

#Region "Schedule List"

    ''' <summary>
    ''' One handler serves Enable and Disable. Each selected row's first column becomes "True" or
    ''' "False" depending on which menu item raised the click.
    ''' </summary>
    Private Sub EnableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableToolStripMenuItem.Click, DisableToolStripMenuItem.Click
        For Each li As ListViewItem In lstSchedules.SelectedItems
            li.Text = CStr(sender Is EnableToolStripMenuItem)
        Next
        SaveSchedules(lstSchedules)
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        If RemoveSelectedRows(lstSchedules) Then SaveSchedules(lstSchedules)
    End Sub

    ''' <summary>
    ''' Asks for task name, set, type, run on, every Nth week, run at and starting on in turn (an
    ''' empty answer keeps the value), then sets the next run from them.
    ''' </summary>
    Private Sub EditEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditEntryToolStripMenuItem.Click
        Try
            If lstSchedules.SelectedItems.Count > 0 Then
                Dim li As ListViewItem = lstSchedules.SelectedItems(0)
                ' The columns are asked in enum order from TaskName_e to StartOn_e, so the columns
                ' in between must be consecutive in ListCol_e.
                For iColumn As Integer = ListCol_e.TaskName_e To ListCol_e.StartOn_e
                    Dim sValue As String = InputBox("Enter " & lstSchedules.Columns(iColumn).Text, "Edit Entry", li.SubItems(iColumn).Text)
                    ' InputBox returns "" on Cancel as well as for an empty answer, so both keep
                    ' the current value.
                    If sValue <> "" Then li.SubItems(iColumn).Text = sValue
                Next
                ' The next run is recomputed from the edited fields before the list is saved.
                li.SubItems(ListCol_e.NextRun_e).Text = NextRunOf(li)
                SaveSchedules(lstSchedules)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EditEntryToolStripMenuItem_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub RunNowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RunNowToolStripMenuItem.Click
        If lstSchedules.SelectedItems.Count > 0 Then
            ExecuteBackupFromListItem(lstSchedules.SelectedItems(0))
            SaveSchedules(lstSchedules)
            TimerSchedule.Enabled = True
        End If
    End Sub

    Private Sub ViewBackupLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewBackupLogToolStripMenuItem.Click
        If lstSchedules.SelectedItems.Count > 0 Then ViewFile(lstSchedules.SelectedItems(0).SubItems(ListCol_e.BackupLog).Text)
    End Sub

#End Region

#Region "Backup Settings and Mirror"

    Private Sub cmdAddExclusion_Click(sender As Object, e As EventArgs) Handles cmdAddExclusion.Click
        ' The dialog opens on the folder chosen last.
        Dim sFolder As String = FolderBrowserDialog1.SelectedPath
        If BrowseMyFolder2(FolderBrowserDialog1, sFolder) Then lstExclusions.Items.Add(sFolder)
    End Sub

    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click
        If lstExclusions.SelectedItems.Count > 0 Then
            Dim sPath As String = InputBox("Enter Full Path", "Edit Selected Entry", lstExclusions.SelectedItems(0).Text)
            If sPath <> "" Then lstExclusions.SelectedItems(0).Text = sPath
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        RemoveSelectedRows(lstExclusions)
    End Sub

    ''' <summary>
    ''' Removes the selected rows once the user confirms; True when rows were removed.
    ''' </summary>
    Private Function RemoveSelectedRows(ByVal oList As ListView) As Boolean
        If oList.SelectedItems.Count = 0 OrElse Not ConfirmDelete("") Then Return False
        ' The selection is copied to a list first, because removing items changes SelectedItems
        ' while it is being walked.
        For Each li As ListViewItem In oList.SelectedItems.Cast(Of ListViewItem).ToList
            li.Remove()
        Next
        Return True
    End Function

    Private Sub cmdMapNow_Click(sender As Object, e As EventArgs) Handles cmdMapNow.Click
        MapMyDriveNow(txtNetworkShare.Text, txtShareUserName.Text, txtSharePassword.Text)
    End Sub

    Private Sub cmdUnMap_Click(sender As Object, e As EventArgs) Handles cmdUnMap.Click
        UnMapDriveUsingNet(If(optUseDriveLetter.Checked, cboDriveToMap.Text, txtNetworkShare.Text))
    End Sub

    ''' <summary>
    ''' The "&lt;" buttons beside the folder boxes.
    ''' </summary>
    Private Sub cmdBrowseFolder_Click(sender As Object, e As EventArgs) Handles cmdTargetLocation.Click, cmdNetworkShare.Click, cmdMirror.Click
        ' The sender picks the text box: target location, network share, or otherwise the mirror
        ' box.
        Dim oTextBox As TextBox = If(sender Is cmdTargetLocation, txtTargetLocation, If(sender Is cmdNetworkShare, txtNetworkShare, txtMirror))
        BrowseMyFolder2(FolderBrowserDialog1, oTextBox.Text)
    End Sub

    Private Sub cmdExePath_Click(sender As Object, e As EventArgs) Handles cmdExePath.Click
        If BrowseMyFile(OpenFileDialog1, txtExePath.Text, "") Then txtExePath.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub cmdOpenSnapshot_Click(sender As Object, e As EventArgs) Handles cmdOpenSnapshot.Click
        RunMyProcess(txtExePath.Text, "", False, False)
    End Sub

    ''' <summary>
    ''' The folder a mirror works on under a root: SET and the mirror set, and its DIFF folder
    ''' when only the current job is mirrored and that job is a DIFF.
    ''' </summary>
    Private Function MirrorSetFolder(ByVal sRoot As String) As String
        ' For mirror set 3, the result is the root followed by SET3, plus \DIFF when only the
        ' current job is mirrored and the mirror type is DIFF.
        Return BackSlashMyPath(sRoot) & "SET" & cboMirrorSet.Text & IIf(optMirrorOnlyCurrentJob.Checked And cboMirrorType.Text = "DIFF", "\DIFF", "")
    End Function

    Private Sub cmdMirrorScan_Click(sender As Object, e As EventArgs) Handles cmdMirrorScan.Click
        ' The backup target location is the source and the mirror location is the target, each
        ' narrowed by MirrorSetFolder.
        If ScanFilesToCopy(MirrorSetFolder(txtTargetLocation.Text), MirrorSetFolder(txtMirror.Text)) Then
            SetStatus("Scan complete. Found " & lstSource.Items.Count & " files in the source and " & lstTarget.Items.Count & " in the target")
        Else
            SetStatus("Scan failed", Color.LightPink)
        End If
    End Sub

    Private Sub cmdAnalyze_Click(sender As Object, e As EventArgs) Handles cmdAnalyze.Click
        If AnalyzeLists() Then
            ' Both figures are byte totals: rows marked to copy in lstSource and rows marked to
            ' delete in lstTarget.
            SetStatus("Analysed lists: " & SpaceUsedByList(lstSource, Function_e.ToBeCopied_e) & " bytes to copy, " & SpaceUsedByList(lstTarget, Function_e.ToBeDeleted_e) & " bytes to delete")
        Else
            SetStatus("Analysis failed", Color.LightPink)
        End If
    End Sub

#End Region

#Region "Toolbar"

    Private Sub cmdLog_Click(sender As Object, e As EventArgs) Handles cmdLog.Click
        ViewFile(sLogFile)
    End Sub

    Private Sub cmdAbout_Click(sender As Object, e As EventArgs) Handles cmdAbout.Click
        MsgBox(Me.Text, MsgBoxStyle.Information, "About")
    End Sub

    ''' <summary>
    ''' Shows a text file in frmViewer.
    ''' </summary>
    Private Sub ViewFile(ByVal sFile As String)
        Try
            Dim oViewer As New frmViewer
            ' A file that cannot be read is logged, and no viewer is shown.
            oViewer.LoadTheForm(File.ReadAllText(sFile))
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ViewFile", ex.Message, Erl)
        End Try
    End Sub

#End Region

End Class
