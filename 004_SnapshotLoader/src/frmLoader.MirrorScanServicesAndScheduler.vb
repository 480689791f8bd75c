' Prepares the mirror destination, builds and compares source and target file listings, drives the
' Windows service buttons, and runs the timer-based backup scheduler. ScanFilesToCopy clears
' lstSource and lstTarget, then fills them through FolderToList and AddFileOrFolderToList.
' AnalyzeLists must run after that scan, because it marks rows by matching them against the other
' list with MyItemIsTheSameInTheOtherList. The scheduler reads rows of lstSchedules on each
' TimerSchedule tick and starts due jobs with ExecuteBackupFromListItem. That method turns the
' timer off for the run, and the tick's Finally block turns it back on. Schedule rows are written
' out with SaveSchedules after state changes.
Imports System.IO


Partial Public Class frmLoader
    Inherits Form


    ''' <summary>
    ''' Returns True when a usable mirror folder was found, and writes it back through
    ''' sTargetFolder. bWorkingOnMappedDrive is set to True as soon as a network path is seen, even
    ''' if the mapping then fails. An empty sTargetFolder is replaced by txtMirror.Text. The UNC
    ''' parsing and the local branch always read txtMirror.Text, not the value passed in. Errors are
    ''' logged with Erl, which reports the last numeric label reached.
    ''' </summary>
    Private Function MapMirrorDrive(ByRef sTargetFolder As String, ByRef bWorkingOnMappedDrive As Boolean, WriteToTheLog As Boolean, Optional LeaveDriveMapped As Boolean = False) As Boolean
        Dim ReturnValue As Boolean = False
        Dim sDesiredDrive As String = ""

        WriteToProgramLog("Starting Mirror Mapping Procedure")

        Try
10:
            If sTargetFolder = "" Then
                sTargetFolder = txtMirror.Text
            End If
20:
            If sTargetFolder.StartsWith("\\") Then

25:
                ' Finds the backslash that ends the server name by searching from position 3, past
                ' the leading "\\". For "\\srv\share\sub", that backslash is at 6, so
                ' iRelevantPosition is 7.
                Dim iRelevantPosition As Integer = InStr(3, txtMirror.Text, "\") + 1
27:
                Dim sFullShare As String = ""
                ' For "\\srv\share\sub", the next backslash from 7 is at 12, so this gives 11, and
                ' the share becomes the first 11 characters, "\\srv\share". With no further
                ' backslash, as in "\\srv\share", InStr returns 0, the result is -1, and the whole
                ' text is used as the share.
                Dim iEndOfShareName As Integer = InStr(iRelevantPosition, txtMirror.Text, "\") - 1
                If iEndOfShareName > 0 Then
                    sFullShare = txtMirror.Text.Substring(0, InStr(iRelevantPosition, txtMirror.Text, "\") - 1)
                Else
                    sFullShare = txtMirror.Text
                End If

30:
                sDesiredDrive = FirstAvailableDriveLetter()
                WriteToProgramLog("Mirror Mapping to a Network resource, " & sFullShare & " to " & sDesiredDrive)
                bWorkingOnMappedDrive = True

40:
                ' An empty user name or password is sent to MapDrive as Nothing rather than as an
                ' empty string.
                Dim sNetUserName As Object = IIf(txtMirrorUserName.Text = "", Nothing, txtMirrorUserName.Text)
                Dim sNetPassword As Object = IIf(txtMirrorPassword.Text = "", Nothing, txtMirrorPassword.Text)
                WriteToProgramLog("Attempting to Map Temp Mirror Drive")
50:
                If MapDrive(sDesiredDrive, sFullShare, CType(sNetUserName, String), CType(sNetPassword, String), lblStatus.Text) = True Then
                    WriteToProgramLog("Mirror Mapped resource, " & sFullShare & " to " & sDesiredDrive)
                    bWorkingOnMappedDrive = True
60:
                    If WriteToTheLog Then
                        AddEntryToSnapShotLog(Format(Now(), "yyyy-MM-dd HH:mm:ss") & " Mirror: Temp Network Map " & sDesiredDrive & " to " & sFullShare & vbCrLf, 0)
                    End If

                    ReturnValue = True
65:
                    ' The rest of the path after the share is kept under the new drive. For
                    ' "\\srv\share\sub" the target becomes the drive letter, then "\sub\SET", then
                    ' the set name. With no subfolder it is the drive letter, then "\SET" and the
                    ' set name.
                    If iEndOfShareName > 0 Then
70:
                        sTargetFolder = sDesiredDrive & txtMirror.Text.Substring(InStr(iRelevantPosition, txtMirror.Text, "\") - 1) & "\SET" & cboMirrorSet.Text
                    Else
                        sTargetFolder = sDesiredDrive & "\SET" & cboMirrorSet.Text
                    End If

                Else
                    WriteToProgramLog("Failed to Map Network resource, " & sFullShare & " to " & sDesiredDrive)
80:
                    If WriteToTheLog Then
                        AddEntryToSnapShotLog(Format(Now(), "yyyy-MM-dd HH:mm:ss") & " Mirror: Failed to Map Temp " & sDesiredDrive & " to " & sFullShare & vbCrLf, 0)
                    End If

                End If


            Else
90:
                If chkRescan.Checked = True Then
                    ' When Rescan is ticked, asks diskpart to rescan disks through PowerShell
                    ' before the local path is tested. This lets a newly attached drive show up.
                    Call RunMyProcess("powershell -command ""& {\""rescan\"" | diskpart}""", "", True, True, "", 0)
                End If

100:
                ' The result of creating the folder is ignored. Success is decided only by the
                ' DirectoryInfo.Exists check below.
                If CreateMyFolder(txtMirror.Text) Then
                End If
110:
                Dim diMirror As New DirectoryInfo(txtMirror.Text)
120:
                If diMirror.Exists Then
                    WriteToProgramLog("Mirror Mapping Not needed, using: " & txtMirror.Text)

130:
                    If WriteToTheLog Then
                        AddEntryToSnapShotLog(Format(Now(), "yyyy-MM-dd HH:mm:ss") & " Mirror Mapping Not needed, using: " & txtMirror.Text & vbCrLf, 0)
                    End If

140:
                    ' A three-character path is a drive root such as "E:\", which already ends in
                    ' a backslash, so "SET" is appended directly. Other paths go through
                    ' BackSlashMyPath first.
                    If txtMirror.Text.Length = 3 Then
                        sTargetFolder = txtMirror.Text & "SET" & cboMirrorSet.Text
                    Else
                        sTargetFolder = BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text
                    End If

                    ReturnValue = True
                Else
150:
                    WriteToProgramLog("Unable to Access: " & txtMirror.Text)
                    If WriteToTheLog Then
160:
                        AddEntryToSnapShotLog(Format(Now(), "yyyy-MM-dd HH:mm:ss") & " Unable to Access: " & txtMirror.Text & vbCrLf, 0)
                    End If
                End If

            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MapMirrorDrive", ex.Message, Erl)
        Finally

        End Try
        Return ReturnValue
    End Function



    ''' <summary>
    ''' Sets the Action column of each row in both lists. A target row found in the source is kept,
    ''' otherwise it is deleted. A source row found in the target is skipped, otherwise it is
    ''' copied. Each row is checked against the whole other list, so the work grows with the product
    ''' of the two list sizes.
    ''' </summary>
    Private Function AnalyzeLists() As Boolean
        Dim ReturnValue As Boolean = False

        Try

            For Each itemTarget As ListViewItem In lstTarget.Items
                If MyItemIsTheSameInTheOtherList(itemTarget, lstSource) Then
                    itemTarget.SubItems(ListColumns_enum.Action).Text = "Keep"
                Else
                    itemTarget.SubItems(ListColumns_enum.Action).Text = "Delete"
                End If
                itemTarget.SubItems(ListColumns_enum.Updated).Text = "Yes"
            Next
            For Each itemSource As ListViewItem In lstSource.Items
                If MyItemIsTheSameInTheOtherList(itemSource, lstTarget) Then
                    itemSource.SubItems(ListColumns_enum.Action).Text = "Skip"
                Else
                    itemSource.SubItems(ListColumns_enum.Action).Text = "Copy"
                End If
                itemSource.SubItems(ListColumns_enum.Updated).Text = "Yes"
            Next

            ReturnValue = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AnalyzeLists", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Two rows match only when file name, size, modification date and relative path are all equal,
    ''' ignoring case. Creation date and full directory are not compared, so the same relative tree
    ''' under different roots can match. The search stops at the first match. An empty other list
    ''' returns False.
    ''' </summary>
    Private Function MyItemIsTheSameInTheOtherList(ByRef MyListItem As ListViewItem, TheOtherList As ListView) As Boolean
        Dim ReturnValue As Boolean = False
        Try
            For Each itemTheOtherList As ListViewItem In TheOtherList.Items
                'Compares file name
                If MyListItem.SubItems(ListColumns_enum.FileName).Text.ToUpper = itemTheOtherList.SubItems(ListColumns_enum.FileName).Text.ToUpper Then
                    'Compares if file is longer or shorted 
                    If MyListItem.SubItems(ListColumns_enum.FileSize).Text.ToUpper = itemTheOtherList.SubItems(ListColumns_enum.FileSize).Text.ToUpper Then
                        'Compares file dates
                        If MyListItem.SubItems(ListColumns_enum.ModificationDate).Text.ToUpper = itemTheOtherList.SubItems(ListColumns_enum.ModificationDate).Text.ToUpper Then
                            'comares subfolder path
                            If MyListItem.SubItems(ListColumns_enum.RelativePath).Text.ToUpper = itemTheOtherList.SubItems(ListColumns_enum.RelativePath).Text.ToUpper Then
                                ReturnValue = True
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AnalyzeLists", ex.Message, Erl)
        End Try
        Return ReturnValue

    End Function

    ''' <summary>
    ''' Returns False if the target folder cannot be created, the source is missing, or any file
    ''' fails to be listed. If the target folder does not exist, the target list stays empty and the
    ''' result is still True.
    ''' </summary>
    Private Function ScanFilesToCopy(sSource As String, sTarget As String) As Boolean
        Dim ReturnValue As Boolean = False
        Try
            If CreateMyFolder(sTarget) Then
            Else
                ReturnValue = False
                Return ReturnValue
            End If

            ' Both lists are cleared first, so rows left from a previous scan never take part in
            ' the next comparison.
            lstSource.Items.Clear()
            lstTarget.Items.Clear()

            If chkDriveMapping.Checked Then
                ' The optional network mapping is attempted, but its result does not stop the
                ' scan.
                If MapMyDriveNow(txtNetworkShare.Text, txtShareUserName.Text, txtSharePassword.Text) Then
                End If

            End If

            ' Set before the scan; a missing source or a failed walk or file clears it.
            ReturnValue = True
            Dim diSource As New DirectoryInfo(sSource)
            If diSource.Exists Then
                ' Files in subfolders are added first, depth-first. The files directly in the root
                ' come after. The same root path is passed down, so every relative path is
                ' measured from the scan root.
                If FolderToList(diSource, lstSource, sSource) Then
                    For Each file As FileInfo In diSource.GetFiles()
                        If AddFileOrFolderToList(file, lstSource, sSource) Then


                        Else
                            ReturnValue = False
                            Exit For
                        End If
                    Next
                    Dim diTarget As New DirectoryInfo(sTarget)
                    If diTarget.Exists() Then
                        If FolderToList(diTarget, lstTarget, sTarget) Then
                            For Each file As FileInfo In diTarget.GetFiles()
                                If AddFileOrFolderToList(file, lstTarget, sTarget) Then
                                Else
                                    ReturnValue = False
                                    Exit For
                                End If


                            Next
                        Else
                            ReturnValue = False
                        End If
                    End If
                    ' The target is scanned only when the source folder walk succeeded.
                    diTarget = Nothing
                Else
                    ReturnValue = False
                End If
            Else
                ReturnValue = False
            End If

            diSource = Nothing

        Catch ex As Exception
            ReturnValue = False
            WriteToErrorLog(msModuleName, "ReadMyVersion", ex.Message, Erl)
        End Try
        Return ReturnValue
    End Function



    ''' <summary>
    ''' Adds the files of every folder below oFolder, but not the files directly in oFolder; the
    ''' caller adds those. Each subfolder is fully recursed before its own files are listed.
    ''' sRelativePath stays the scan root at every depth.
    ''' </summary>
    Private Function FolderToList(oFolder As DirectoryInfo, ByRef MyList As ListView, sRelativePath As String) As Boolean
        Dim ReturnValue As Boolean = False

        Try
            ReturnValue = True

            For Each directory As DirectoryInfo In oFolder.GetDirectories()
                If FolderToList(directory, MyList, sRelativePath) Then
                    For Each file As FileInfo In directory.GetFiles()
                        If AddFileOrFolderToList(file, MyList, sRelativePath) Then

                        Else
                            ReturnValue = False
                            Exit For
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FolderToList", ex.Message, Erl)
        End Try
        Return ReturnValue

    End Function

    ''' <summary>
    ''' Appends one row per file: name, size, creation time, last write time, directory, relative
    ''' path, then a "..." status and an empty cell. Dates use the fixed "yyyy-MM-dd HH:mm:ss"
    ''' format, so the text comparison in MyItemIsTheSameInTheOtherList works on equal strings.
    ''' </summary>
    Private Function AddFileOrFolderToList(oFile As FileInfo, MyList As ListView, sRelativePath As String) As Boolean
        Dim ReturnValue As Boolean = False
        Try
            Dim MyItem As ListViewItem = MyList.Items.Add(oFile.Name)
            MyItem.SubItems.Add(oFile.Length)
            MyItem.SubItems.Add(Format(oFile.CreationTime, "yyyy-MM-dd HH:mm:ss"))
            MyItem.SubItems.Add(Format(oFile.LastWriteTime, "yyyy-MM-dd HH:mm:ss"))
            MyItem.SubItems.Add(oFile.DirectoryName)
            ' Cuts the scan root off the directory. With root "C:\Data", a file in "C:\Data\a\b"
            ' gets "\a\b", and a file in the root gets an empty string. A root with a trailing
            ' backslash gives "a\b" instead.
            MyItem.SubItems.Add(oFile.DirectoryName.Substring(sRelativePath.Length))

            'Add Status,Include, Seporator for list

            MyItem.SubItems.Add("...")
            MyItem.SubItems.Add("")

            ReturnValue = True

            ' Both count labels are refreshed after every single add, whichever list received the
            ' row.
            lblListCountSource.Text = "List Count: " & lstSource.Items.Count
            lblListCountTarget.Text = "List Count: " & lstTarget.Items.Count

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "AddFileOrFolderToList", ex.Message, Erl)
        End Try
        Return ReturnValue

    End Function


    Private Sub chkMirrorClear_CheckedChanged(sender As Object, e As EventArgs) Handles chkMirrorClear.CheckedChanged
    End Sub

    ''' <summary>
    ''' Ticking only-clear-on-full unticks the plain clear option. Ticking the plain clear option
    ''' does not untick this one.
    ''' </summary>
    Private Sub chkMirrorOnlyClearOnFull_CheckedChanged(sender As Object, e As EventArgs) Handles chkMirrorOnlyClearOnFull.CheckedChanged
        If chkMirrorOnlyClearOnFull.Checked Then
            chkMirrorClear.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens on the log now being viewed if that file exists. Otherwise it opens on the
    ''' Logs folder next to the executable, or on no folder if Logs is missing. The chosen file is
    ''' loaded only if the dialog confirms.
    ''' </summary>
    Private Sub cmdLoadPreviousLog_Click(sender As Object, e As EventArgs) Handles cmdLoadPreviousLog.Click
        Dim sFileName As String = ""
        Dim sCurrentDirectory As String = My.Application.Info.DirectoryPath & "\" & "Logs"
        If File.Exists(lblViewingLog.Text) Then
            sFileName = lblViewingLog.Text
        Else
            If Directory.Exists(sCurrentDirectory) Then

            Else
                sCurrentDirectory = ""
            End If
        End If

        If BrowseMyFile(OpenFileDialog1, sFileName, sCurrentDirectory) Then
            LoadReportToSend(OpenFileDialog1.FileName)
        End If

    End Sub

    Private Sub cmdSendToSQL_Click(sender As Object, e As EventArgs) Handles cmdSendToSQL.Click
        SetStatus("Checking Server...", Color.LightYellow)
        ' An empty last-ID box means the log is sent as a new record. Any ID present makes it an
        ' update.
        Dim bIsNew As Boolean = (txtLastID.Text.Trim = "")
        SendLogViaREST(bIsNew)
        SetStatus("", Nothing)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Only sets the shared cancel flag. Stopping the work is left to the code that reads
        ' gbCancelCurrentBackup.
        gbCancelCurrentBackup = True
    End Sub

#Region "Service Scripts"

    Private Sub cmdServiceStart_Click(sender As Object, e As EventArgs) Handles cmdServiceStart.Click
        Call ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Start_e, Me, "", "", "")
    End Sub

    Private Sub cmdServiceStop_Click(sender As Object, e As EventArgs) Handles cmdServiceStop.Click

        Dim ReturnValue As Boolean = True
        ' When the program is busy, the user must confirm with Yes before the stop goes ahead.
        ' Remove and restart use the same pattern.
        If ProgramIsBusy() Then
            If MsgBox("The program is busy, do you still want to stop the service?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ReturnValue = False
            End If
        End If
        If ReturnValue Then
            Call ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Stop_e, Me, "", "", "")
        End If
    End Sub

    Private Sub cmdServiceInstall_Click(sender As Object, e As EventArgs) Handles cmdServiceInstall.Click
        Try
            Dim Username As String = ""
            Dim Password As String = ""
            ' Account details are passed only when installing as a user. Otherwise empty strings
            ' are passed.
            If rbServiceInstallAsUser.Checked Then
                Username = txtServiceUser.Text.Trim
                Password = txtServicePassword.Text.Trim
            End If
            Call ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Install_e, Me, "", Username, Password)

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdServiceInstall_Click", ex.Message, 0)
        End Try
    End Sub

    Private Sub cmdServiceRemove_Click(sender As Object, e As EventArgs) Handles cmdServiceRemove.Click
        Dim ReturnValue As Boolean = True
        If ProgramIsBusy() Then
            If MsgBox("The program is busy, do you still want to uninstall the service?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ReturnValue = False
            End If
        End If
        If ReturnValue Then
            Call ServiceControl("SnapshotLoaderService", ServiceFunction_enum.UnInstall_e, Me, "", "", "")
        End If
    End Sub

    Private Sub cmdRestartService_Click(sender As Object, e As EventArgs) Handles cmdRestartService.Click
        Dim ReturnValue As Boolean = True
        If ProgramIsBusy() Then
            If MsgBox("The program is busy, do you still want to restart the service?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ReturnValue = False
            End If
        End If
        If ReturnValue Then
            ' A restart is a stop, a one-unit wait from Wait, then a start. There is no check
            ' between them that the stop finished.
            Call ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Stop_e, Me, "", "", "")
            Wait(1)
            Call ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Start_e, Me, "", "", "")

        End If
    End Sub

    Private Sub lblService_Click(sender As Object, e As EventArgs) Handles lblService.Click
        Try
            ' A click toggles the service based only on the label text. Any text other than
            ' "Running" counts as stopped. Exceptions are swallowed so a failed toggle does not
            ' interrupt the form.
            If lblService.Text = "Running" Then
                ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Stop_e, Me, "", "", "")
            Else
                ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Start_e, Me, "", "", "")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lblService_DoubleClick(sender As Object, e As EventArgs) Handles lblService.DoubleClick
        Try
            If lblService.Text = "Running" Then
                ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Stop_e, Me, "", "", "")
            Else
                ServiceControl("SnapshotLoaderService", ServiceFunction_enum.Start_e, Me, "", "", "")
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region


    Private Sub lblService_TextChanged(sender As Object, e As EventArgs) Handles lblService.TextChanged
        Try


            ' Any state other than "Running" is shown in pink, so a stopped or unknown service
            ' stands out.
            If lblService.Text = "Running" Then
                lblService.BackColor = SystemColors.Control
            Else
                lblService.BackColor = Color.LightPink
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Checks each schedule row and runs, times out or skips jobs whose next-run time has passed.
    ''' The Finally block always re-enables the timer. This includes the early exit and the case
    ''' where ExecuteBackupFromListItem disabled it.
    ''' </summary>
    Private Sub TimerSchedule_Tick(sender As Object, e As EventArgs) Handles TimerSchedule.Tick
        Dim bWasChanged As Boolean
        Dim sTestDate As String
        Dim iSecond As Integer
        Try
            bWasChanged = False
10:
            lblScheduleListCount.Text = "List Count: " & lstSchedules.Items.Count
20:
            If lstSchedules.Items.Count > 0 Then

30:
                ' The seconds part of the clock is read as a number. Schedules are reloaded only
                ' on ticks that fall on second 58 or second 2, which picks up outside changes
                ' around the minute boundary.
                iSecond = Format(Now, "ss")
40:
                If iSecond = 58 Or iSecond = 2 Then
50:
                    LoadSchedules(lstSchedules)
60:
                End If
70:
                lblScheduleStatus.Text = ""
90:
                ' Inside the service the scheduler always runs. In the desktop program it stops
                ' here while the service reports "Running", so the same job is not started twice.
                If gbRunningAsService Then
100:
                    lblScheduler.Text = "Enabled"
103:
                Else
105:
                    If lblService.Text = "Running" Then
106:
                        lblScheduler.Text = "Disabled"
107:
                        lblScheduleStatus.Text = "Scheduler is disabled because Serice is running. Scheduler is running for the Service."
                        Exit Sub
                    Else
                        lblScheduleStatus.Text = "Scheduler is running."
                    End If
110:
                    lblScheduler.Text = "Enabled"
111:
112:
                End If

113:
                For Each MyItem As ListViewItem In lstSchedules.Items
114:
115:
                    sTestDate = MyItem.SubItems(ListCol_e.NextRun_e).Text
116:
117:
                    ' NextRun is read as "yyyy-MM-dd HH:mm" by fixed positions: year at 0–3, month
                    ' at 5–6, day at 8–9, hour at 11–12, minute at 14–15. Seconds are not read.
                    ' Text in any other layout throws, and the catch ends the whole tick.
                    Dim dTS As Date = DateSerial(CInt(sTestDate.Substring(0, 4)), CInt(sTestDate.Substring(5, 2)), CInt(sTestDate.Substring(8, 2)))
118:
                    dTS = dTS.Add(New TimeSpan(CInt(sTestDate.Substring(11, 2)), CInt(sTestDate.Substring(14, 2)), 0))
119:
120:
121:
                    If dTS < Now Then
122:
                        If MyItem.SubItems(ListCol_e.Status_e).Text = "Running" Then
                            'Check and see if we need to kill a job if its taking longer than the allowed backup hours
                            Try
                                Dim dLastRun As Date = MyItem.SubItems(ListCol_e.LastRun_e).Text
                                ' A job still marked Running is killed and reset once its runtime
                                ' passes the allowed hours. For example, 4 hours means more than
                                ' 240 minutes since LastRun. Parse failures are ignored, so the
                                ' row is then left as it is.
                                If DateDiff(DateInterval.Minute, dLastRun, Now) > (CInt(txtHoursForBackup.Text) * 60) Then
                                    KillProcessByID(CInt(MyItem.SubItems(ListCol_e.pID_e).Text))
                                    ResetMyScheduleLI(MyItem)
                                End If
                            Catch ex As Exception

                            End Try
123:
124:
                        Else
125:
126:
                            ' A job runs only if it is less than 5 seconds late and its row text
                            ' is "True". A disabled job inside that window is only logged, and a
                            ' later tick moves its next run forward.
                            If DateDiff(DateInterval.Second, dTS, Now) < 5 Then
                                If MyItem.Text = "True" Then
                                    ExecuteBackupFromListItem(MyItem)
                                    bWasChanged = True
                                Else
                                    WriteToProgramLog("Would have ran but job is disabled.")
                                    Debug.Print("no")
                                End If


140:

                            Else
141:
                                ' A job found more than 5 seconds late is not caught up. Its next
                                ' run is moved forward, the row is reset, and the list is saved at
                                ' once.
                                Dim sNextDate As String = NextRunOf(MyItem)
142:
                                MyItem.SubItems(ListCol_e.NextRun_e).Text = sNextDate

                                ResetMyScheduleLI(MyItem)
143:
                                SaveSchedules(lstSchedules)
144:

                            End If
145:
                        End If

                    End If

                Next
150:
                If bWasChanged Then
160:
                    SaveSchedules(lstSchedules)
                End If
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TimerSchedule_Tick", ex.Message, Erl)
        Finally
            TimerSchedule.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs one scheduled backup using the settings stored in the schedule row. The busy flag is
    ''' written to the ini file for the duration of the run. The timer is turned off so no tick is
    ''' handled during the backup; the caller's Finally turns it back on. The Finally here clears
    ''' the busy flag and resets the row even when the backup throws.
    ''' </summary>
    Private Function ExecuteBackupFromListItem(ByRef li As ListViewItem) As Boolean
        Dim ReturnValue As Boolean = False
        Try
            WriteBusyOrNotToIniFile(True)
127:
            TimerSchedule.Enabled = False
128:
            ' The form's set, type and target fields are filled from the row, because the backup
            ' procedure works from the form. The target location comes from column 13.
            cboBackupSet.Text = li.SubItems(ListCol_e.Set_e).Text
129:
            cboBackupType.Text = li.SubItems(ListCol_e.Type_e).Text
            'Set Folder and confirm it works

            txtTargetLocation.Text = li.SubItems(13).Text

130:
            ' The row is marked Running with a LastRun timestamp and saved before the backup
            ' starts. The timeout check in TimerSchedule_Tick measures from this LastRun.
            li.SubItems(ListCol_e.Status_e).Text = "Running"
131:
            li.SubItems(ListCol_e.LastRun_e).Text = Format(Now, "yyyy-MM-dd HH:mm:ss")
133:
            SaveSchedules(lstSchedules)
134:
            Refresh()
135:
            StartBackupProcedure(li)
136:
            ' The next run is worked out after the backup finishes, and the log file of this run
            ' is recorded on the row. The caller saves these changes when bWasChanged is set.
            Dim sNextDate As String = NextRunOf(li)
            li.SubItems(ListCol_e.NextRun_e).Text = sNextDate
137:
            li.SubItems(ListCol_e.BackupLog).Text = lblLogFile.Text
            ReturnValue = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ExecuteBackupFromListItem", ex.Message, Erl)
        Finally
            Try
                WriteBusyOrNotToIniFile(False)

            Catch ex As Exception

            End Try
            Try
                ResetMyScheduleLI(li)
            Catch ex As Exception

            End Try
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Resets the first selected schedule row, saves the list, and turns the timer back on. This
    ''' clears a job stuck in Running without waiting for the timeout.
    ''' </summary>
    Private Sub ResetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetToolStripMenuItem.Click
        Try
            If lstSchedules.SelectedItems.Count > 0 Then
                Dim SelectedScheduleItem As ListViewItem = lstSchedules.SelectedItems(0)
                ResetMyScheduleLI(SelectedScheduleItem)
                SaveSchedules(lstSchedules)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ResetToolStripMenuItem_Click", ex.Message, Erl)
        Finally
            TimerSchedule.Enabled = True
        End Try
    End Sub

End Class
