' InternalMirror copies one snapshot set folder to a mirror location and checks the result. It
' writes the options for an external copy program to an ini file in the app folder and maps the
' mirror drive. It scans source and target into lstSource and lstTarget and has AnalyzeLists set
' each row's Action. It can check free space, then deletes target rows marked Delete and builds
' paired source and target copy lists. The program runs on a worker thread that stores its exit
' code in the shared iResult field while the UI thread pumps events, then a rescan must show
' nothing left to copy or delete.
Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every stage passes, including the rescan check at the end.
    ''' bWriteToLog adds the snapshot log entries, while WriteToProgramLog calls run either way.
    ''' </summary>
    Private Function InternalMirror(ByVal bWriteToLog As Boolean) As Boolean
        Dim bInternalMirror As Boolean = False

        ' The set folder is BackSlashMyPath output followed by "SET" and the chosen set, so set 3
        ' gives a folder ending in SET3; this is the path that gets scanned, not the one written
        ' to the ini.
        Dim sMirrorSource As String = BackSlashMyPath(txtTargetLocation.Text) & "SET" & cboMirrorSet.Text
        ' Both paths end in DIFF only for a DIFF mirror of the current job, as the scan below does.
        ' A FULL mirror copies the whole set folder.
        Dim sMirrorSource2 As String = MirrorSetFolder(txtTargetLocation.Text)
        Dim sMirrorTarget2 As String = MirrorSetFolder(txtMirror.Text)

        ' The ini is rewritten on every call, before any check that the mirror can run, and it
        ' gets the MirrorSetFolder paths rather than sMirrorSource or the mapped target name.
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "txtSource", sMirrorSource2)
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "txtSource_UserName", txtShareUserName.Text)
        ' Both passwords pass through EncryptMyPassword before they reach the settings file.
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "txtSource_Password", EncryptMyPassword(txtSharePassword.Text))

        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "txtTarget", sMirrorTarget2)
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "txtTarget_UserName", txtMirrorUserName.Text)
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "txtTarget_Password", EncryptMyPassword(txtMirrorPassword.Text))

        ' From here on every option is fixed to True except chkClearTarget, which follows the
        ' chkMirrorClear checkbox.
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "RadioUseWindowsCopy", CStr(True))

        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkCreateTarget", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkClearTarget", CStr(chkMirrorClear.Checked))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkOverWrite", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkCopyHidden", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkCopyAttributes", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkContinueOnError", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkCopySubDir", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkAllowUndo", CStr(True))
        WriteIni(gsAppPath & "\MirrorMe_Settings.ini", "Settings", "chkNoConfirm", CStr(True))

        ' The log line names the target by the txtMirror path, not by the mapped drive name the
        ' scan uses.
        WriteToProgramLog("Mirroring " & sMirrorSource & " to " & BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text)

        Dim sSourceMirrorName As String = ""
        Dim bUsingMirrorMapped As Boolean = False
        Dim sTargetMirrorName As String = ""

        Try
            Dim bOkayToContinueInternal As Boolean = False
            Dim lFreeSpace As Long = 0

            If bWriteToLog Then
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Starting the Mirror " & vbCrLf, 4)
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Mirroring to " & BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text & vbCrLf, 5)
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Mirror Notes: " & txtMirrorNotes.Text & vbCrLf, 6)
            End If

            ' MapMirrorDrive fills sTargetMirrorName and bUsingMirrorMapped by reference. Only the
            ' first two characters of the mapped name are kept, for the free space check and for
            ' unmapping in Finally.
            If MapMirrorDrive(sTargetMirrorName, bUsingMirrorMapped, bWriteToLog, True) Then
                sSourceMirrorName = sTargetMirrorName.Substring(0, 2)
                bOkayToContinueInternal = True
            Else
                ' With the flag False every later stage is skipped and the function returns False,
                ' but Finally still runs.
                bOkayToContinueInternal = False
            End If

            'in case they only want to mirror specific folders.
            If optMirrorOnlyCurrentJob.Checked Then
                ' DIFF is added to both scan paths so only the DIFF subfolders are compared;
                ' BuildCopyStrings tests the same two conditions so its target paths match.
                If cboMirrorType.Text = "DIFF" Then
                    sMirrorSource = sMirrorSource & "\DIFF"
                    sTargetMirrorName = sTargetMirrorName & "\DIFF"
                End If
            End If

            'Get List of all Files to copy and all files on target.
            If bOkayToContinueInternal Then
                ' Each stage clears the flag first and sets it only on success, so a stage that
                ' fails or falls through, such as AnalyzeLists returning False, stops every stage
                ' after it.
                bOkayToContinueInternal = False
                WriteToProgramLog("About to scan files to mirror")
                ' The size, delete and copy helpers below all read the Action column of these two
                ' lists, so this scan and AnalyzeLists have to run before them.
                If ScanFilesToCopy(sMirrorSource, sTargetMirrorName) Then
                    WriteToProgramLog("Scan complete. Found " & CStr(lstSource.Items.Count) & " files in the source and " & CStr(lstTarget.Items.Count) & " in the target")
                    If AnalyzeLists() Then
                        WriteToProgramLog("Analysed lists")
                        bOkayToContinueInternal = True
                    End If
                Else
                    bOkayToContinueInternal = False
                End If
            End If

            If bOkayToContinueInternal Then
                'Check for enough space to do mirror
                If chkEnsureEnoughSpace.Checked Then
                    WriteToProgramLog("Verifying that there is enough space to execute the mirror")
                    If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Verifying that there is enough space to execute the mirror " & vbCrLf, 7)
                    ' Free space on the target drive is taken from the first character of the
                    ' mapped name, then the size of target files marked Delete is added back.
                    bOkayToContinueInternal = False
                    'check to make sure we have room on the target.
                    lFreeSpace = WindowsFile.FreeSpaceOnHD(sSourceMirrorName.Substring(0, 1))
                    'add up all the files marked delete and add that back to the free space 
                    'since we are deleting them
                    lFreeSpace = CLng(lFreeSpace + SpaceUsedByList(lstTarget, Function_e.ToBeDeleted_e))
                    'how much do we have to copy to target
                    Dim dSizeToCopy As Double = SpaceUsedByList(lstSource, Function_e.ToBeCopied_e)
                    ' Zero decimals with digit grouping, so 1234567 shows as 1,234,567 where the
                    ' culture groups with commas.
                    Dim sSizeToCopy As String = FormatNumber(dSizeToCopy, 0, TriState.UseDefault, TriState.True, TriState.UseDefault)
                    Dim sFreeSpace As String = FormatNumber(lFreeSpace, 0, TriState.UseDefault, TriState.True, TriState.UseDefault)

                    WriteToProgramLog("We have to copy " & sSizeToCopy)
                    WriteToProgramLog("There is " & sFreeSpace & " free space")

                    If bWriteToLog Then
                        AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " We have to copy " & sSizeToCopy & vbCrLf, 8)
                        AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " There is " & sFreeSpace & " free space" & vbCrLf, 9)
                    End If

                    ' The comparison is strict: with 10,000 free, 2,000 marked Delete and 11,000
                    ' to copy, 12,000 > 11,000 passes, but exactly 12,000 to copy would fail.
                    If lFreeSpace > dSizeToCopy Then
                        WriteToProgramLog("There is enough space on target to mirror")
                        If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " There is enough space on target to mirror" & vbCrLf, 10)
                        bOkayToContinueInternal = True
                    Else
                        bOkayToContinueInternal = False
                        WriteToProgramLog("Not enough space on target to mirror")
                        If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Not enough space on target to mirror " & vbCrLf, 11)
                    End If

                    WriteToProgramLog("The Copy will proceed: " & CStr(bOkayToContinueInternal))
                    If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " The Copy will proceed: " & CStr(bOkayToContinueInternal) & vbCrLf, 12)
                Else
                    ' With the checkbox off no sizes are computed and the mirror goes ahead.
                    bOkayToContinueInternal = True
                    WriteToProgramLog("NOT Verifying that there is enough space to execute the mirror, just running")
                    If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " NOT Verifying that there is enough space to execute the mirror, just running " & vbCrLf, 13)
                End If
            End If

            ' DeleteMyFiles fills sDeleteError, and it only reaches the snapshot log.
            Dim sDeleteError As String = ""
            If bOkayToContinueInternal Then
                'Delete any files to be deleted in the target.
                bOkayToContinueInternal = False
                Dim sFilesToDelete As String = ""

                ' If BuildDeleteString hits an exception it returns False, the flag stays False
                ' and the copy is skipped with no log entry here.
                If BuildDeleteString(sFilesToDelete) Then

                    ' An empty delete list has length 0 and takes the Else branch, which counts as
                    ' success.
                    If sFilesToDelete.Length > 3 Then
                        WriteToProgramLog("Deleteing files in mirror target")
                        WriteToProgramLog("Files to delete: " & sFilesToDelete)
                        ' The list is null-separated, one full target path per entry, and the form
                        ' is passed in as well.
                        If DeleteMyFiles(sFilesToDelete, Me, sDeleteError) Then

                            If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Deleted Unwanted Files in Mirror Target" & vbCrLf, 14)
                            bOkayToContinueInternal = True
                        Else
                            If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Deletion Failure: " & sDeleteError & vbCrLf, 15)
                        End If
                    Else
                        bOkayToContinueInternal = True
                        WriteToProgramLog("No files in mirror target to delete")
                        If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " No files in mirror target to delete" & vbCrLf, 16)
                    End If
                End If
            End If

            If bOkayToContinueInternal Then
                'now copy files.
                'Everything is deleted, now lets add in any files to be copied.

                WriteToProgramLog("About to start the Mirror")
                bOkayToContinueInternal = False
                Dim sFilesToCopySource As String = ""
                Dim sFilesToCopyTarget As String = ""

                ' The two strings are parallel: the nth entry in the source list is copied to the
                ' nth entry in the target list.
                If BuildCopyStrings(sFilesToCopySource, sFilesToCopyTarget) Then
                    WriteToProgramLog("Built the mirror strings to copy")
                    ' Both empty means no row was marked Copy; that counts as success and the
                    ' rescan check still runs.
                    If sFilesToCopySource = "" And sFilesToCopyTarget = "" Then
                        'we don't need to copy anything.  
                        bOkayToContinueInternal = True
                    Else
                        Dim sCopySourceFile As String = My.Application.Info.DirectoryPath & "\CopySource.txt"
                        Dim sCopyTargetFile As String = My.Application.Info.DirectoryPath & "\CopyTarget.txt"
                        ' Hours become milliseconds: "2" gives 7,200,000 and "0.5" gives
                        ' 1,800,000. Values above about 596 hours overflow CInt, and the exception
                        ' drops to the Catch below, which returns False.
                        iTimeOut = CInt(MakeZeroIfNull(txtTimeOut.Text, 0) * 3600000)   'we have to convert the hours to milliseconds

                        ' The null separators become CRLF so each path sits on its own line in the
                        ' text files in the application folder.
                        If WriteTextToFile(sFilesToCopySource.Replace(vbNullChar, vbCrLf), sCopySourceFile) Then
                            If WriteTextToFile(sFilesToCopyTarget.Replace(vbNullChar, vbCrLf), sCopyTargetFile) Then
                            End If
                        End If

                        ' The same two lists are also stored with SaveSetting under
                        ' SnapshotLoader, section Copy.
                        SaveSetting("SnapshotLoader", "Copy", "Source", sFilesToCopySource.Replace(vbNullChar, vbCrLf))
                        SaveSetting("SnapshotLoader", "Copy", "Target", sFilesToCopyTarget.Replace(vbNullChar, vbCrLf))

                        ' No copy has run yet; an exit code of -1 falls to Case Else below.
                        iResult = -1
                        ' MakeTargetFolders creates the mirror root and the set's FULL and DIFF
                        ' folders, each with Logs, before any copy starts.
                        If MakeTargetFolders() Then
                            'May (only) be in the FULL folder, but the Log folder is there.
                            SendLogToMySQL(False, True)
                            ' The worker writes iResult when the process ends, and the loop below
                            ' reads it only after IsAlive turns False, so the Select never sees a
                            ' value the worker has not finished writing.
                            moMirrorThread = New Threading.Thread(AddressOf RunMirrorInNewThread)
                            moMirrorThread.Start()

                            ' DoEvents keeps the form responsive while the copy runs, and form
                            ' events can fire during this loop. When MakeTargetFolders returns
                            ' False, no thread starts, and the Select below reads the -1 set above.
                            Do Until moMirrorThread.IsAlive = False
                                My.Application.DoEvents()
                            Loop
                        End If 'If MakeTargetFolders() Then

                        ' Only Worked_e sets the flag; each other code logs its reason and leaves
                        ' the function returning False.
                        Select Case iResult
                            Case CopyExitCode_Enum.Worked_e
                                WriteToProgramLog("Finished copying the files")
                                If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Finished copying the files" & vbCrLf, 17)
                                bOkayToContinueInternal = True
                            Case CopyExitCode_Enum.NetworkPathUnreachable
                                WriteToProgramLog("Network Path is Unreachable")
                                If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Network Path is Unreachable " & vbCrLf, 18)
                            Case CopyExitCode_Enum.NotEnoughSpace
                                WriteToProgramLog("Not Enough Space on Target")
                                If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Not Enough Space on Target " & vbCrLf, 19)
                            Case CopyExitCode_Enum.TargetNotAvailable
                                WriteToProgramLog("Target is Not Available")
                                If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Target is Not Available " & vbCrLf, 20)
                            Case Else
                                WriteToProgramLog("Failed to copy the files")
                                If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Failed to copy the files " & vbCrLf, 21)
                        End Select
                    End If
                End If
            End If

            ' The rescan uses the same two paths as before, so after a good copy AnalyzeLists
            ' should leave no row needing a copy or a delete, and VerifyThatMirrorWorked checks
            ' exactly that.
            If bOkayToContinueInternal Then 'Make sure right files got copyed
                WriteToProgramLog("Mirror completed, verifying lists to see if mirror worked")

                If ScanFilesToCopy(sMirrorSource, sTargetMirrorName) Then
                    If AnalyzeLists() Then
                        If VerifyThatMirrorWorked(bWriteToLog) Then
                            bInternalMirror = True
                            WriteToProgramLog("Mirror worked")
                            If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Mirror Successful " & vbCrLf, 22)
                        Else
                            WriteToProgramLog("Mirror did not complete correctly")
                            If bWriteToLog Then AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Mirror Error: Mirror Failed " & vbCrLf, 23)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            bInternalMirror = False
            WriteToErrorLog(msModuleName, "InternalMirror", ex.Message, Erl)
        Finally
            ' The drive is unmapped only if MapMirrorDrive reported mapping it, and this runs
            ' after an exception too.
            If bUsingMirrorMapped Then
                WriteToProgramLog("removing Mirror mapped drive")
                If UnmapDrive(sSourceMirrorName) Then
                    WriteToProgramLog("Mirror mapped drive removed")
                End If
            End If
        End Try

        Return bInternalMirror
    End Function

    ''' <summary>
    ''' Runs on the worker thread, passing the iTimeOut that InternalMirror set just before starting
    ''' it. The exit code goes to the shared iResult field that the caller's loop reads.
    ''' </summary>
    Private Sub RunMirrorInNewThread()
        Try


            ' An exception here is logged, and iResult keeps the -1 that InternalMirror set.
            iResult = WindowsFile.RunMyProcess(gsAppPath & "\MirrorMe.exe", "AUTO", True, False, "", iTimeOut)

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "RunMirrorInNewThread", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True unless an exception is thrown here. The results of the MakeThisFolders calls
    ''' are not checked, and that method catches its own exceptions.
    ''' </summary>
    Private Function MakeTargetFolders() As Boolean
        Dim bReturn As Boolean = False

        Try
            Dim bTargetFolderExists As Boolean = False

            'first thing is to see if our mirror target drive exists and can be reached.
            Dim oFile As New System.IO.DirectoryInfo(txtMirror.Text)

            If oFile.Exists Then
                'drive exists
                bTargetFolderExists = True
            Else
                ' DirectoryInfo.Create also makes any missing parent folders of the mirror path.
                oFile.Create()
                bTargetFolderExists = True
            End If

            If bTargetFolderExists Then
                ' With BackSlashMyPath giving "E:\M\" and set 1, the folders are E:\M\SET1\FULL,
                ' FULL\Logs, DIFF and DIFF\Logs.
                MakeThisFolders(BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text & "\FULL")
                MakeThisFolders(BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text & "\FULL\Logs")
                MakeThisFolders(BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text & "\DIFF")
                MakeThisFolders(BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text & "\DIFF\Logs")
            End If

            oFile = Nothing

            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MakeTargetFolders", ex.Message, Erl)
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Takes an Object that callers fill with a string path, and returns True whether the folder
    ''' already existed or was just made; it returns False only when an exception is caught.
    ''' </summary>
    Private Function MakeThisFolders(ByVal sFolder As Object) As Boolean
        Dim bReturn As Boolean = False

        Try
            Dim oFile As New System.IO.DirectoryInfo(sFolder)

            If oFile.Exists Then
                bReturn = True
                Exit Try
            Else
                MkDir(sFolder)
                bReturn = True
            End If

            oFile = Nothing
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MakeThisFolders", ex.Message, Erl)
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Passes only when the chosen log file exists and every row is either that file or a row
    ''' AnalyzeLists left alone: Skip in lstSource, Keep in lstTarget. The log file is matched by
    ''' file name only, ignoring case and folder, so its row counts whatever its action.
    ''' </summary>
    Private Function VerifyThatMirrorWorked(Optional ByVal WorkingWithSnapshotLog As Boolean = True) As Boolean
        Dim bReturn As Boolean = False

        Try
            Dim sFileName As String = ""

            If WorkingWithSnapshotLog Then
                ' The caller's bWriteToLog picks the file: the snapshot log named in lblLogFile,
                ' or the file in sLogFile.
                sFileName = lblLogFile.Text
            Else
                sFileName = sLogFile
            End If

            Dim oFile As New System.IO.FileInfo(sFileName)


            If oFile.Exists Then
                Dim sCurrentFileNameBeingMirrored As String = oFile.Name.ToUpper

                For Each lstItem As ListViewItem In lstSource.Items
                    If lstItem.SubItems(ListColumns_enum.FileName).Text.ToUpper = sCurrentFileNameBeingMirrored Then
                        'OK
                    Else
                        If lstItem.SubItems(ListColumns_enum.Action).Text = "Skip" Then
                            'ok
                        Else
                            ' Exit Function returns bReturn, which is still False, at the first
                            ' source row still marked for action.
                            Exit Function
                        End If
                    End If
                Next

                For Each lstItem As ListViewItem In lstTarget.Items
                    If lstItem.SubItems(ListColumns_enum.FileName).Text.ToUpper = sCurrentFileNameBeingMirrored Then
                        'OK
                    Else
                        If lstItem.SubItems(ListColumns_enum.Action).Text = "Keep" Then
                            'ok
                        Else
                            ' Same early exit for a target row, for example one still marked
                            ' Delete after the copy.
                            Exit Function
                        End If
                    End If
                Next

                bReturn = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TotalFileSize", ex.Message, Erl)
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Sums the FileSize column of rows whose Action is Copy or Delete, depending on
    ''' WhatToCalculate, with MakeZeroIfNull supplying 0 as the default.
    ''' </summary>
    Private Function TotalFileSize(ByRef MyList As ListView, WhatToCalculate As Function_e) As Long
        Dim lTotalFileSize As Long = 0

        Try
            For Each lstItem As ListViewItem In MyList.Items
                Select Case WhatToCalculate
                    Case Function_e.ToBeCopied_e
                        If lstItem.SubItems(ListColumns_enum.Action).Text = "Copy" Then
                            lTotalFileSize += MakeZeroIfNull(lstItem.SubItems(ListColumns_enum.FileSize).Text, 0)
                        End If
                    Case Function_e.ToBeDeleted_e
                        If lstItem.SubItems(ListColumns_enum.Action).Text = "Delete" Then
                            lTotalFileSize += MakeZeroIfNull(lstItem.SubItems(ListColumns_enum.FileSize).Text, 0)
                        End If
                End Select
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TotalFileSize", ex.Message, Erl)
        End Try

        Return lTotalFileSize
    End Function

    ''' <summary>
    ''' For each Copy row the source is FullPath\FileName, and the target is the mirror set folder
    ''' plus RelativePath\FileName, with \DIFF in between for a DIFF mirror of the current job. For
    ''' example, BackSlashMyPath giving "E:\M\", set 2, DIFF, RelativePath "\Docs" and "a.txt" give
    ''' E:\M\SET2\DIFF\Docs\a.txt.
    ''' </summary>
    Private Function BuildCopyStrings(ByRef sSource As String, ByRef sTarget As String) As Boolean
        Dim bReturn As Boolean = False

        Try
            ' Both outputs are cleared first, so an exception partway leaves partial lists, but
            ' the caller then gets False and does not use them.
            sSource = ""
            sTarget = ""
            Dim bIncremental As Boolean = False

            If optMirrorOnlyCurrentJob.Checked And cboMirrorType.Text = "DIFF" Then
                bIncremental = True
            End If

            For Each lstItem As ListViewItem In lstSource.Items
                If lstItem.SubItems(ListColumns_enum.Action).Text = "Copy" Then
                    ' Every entry, including the last, ends with a null character.
                    sSource = sSource & lstItem.SubItems(ListColumns_enum.FullPath).Text & "\" & lstItem.SubItems(ListColumns_enum.FileName).Text & vbNullChar
                    sTarget = sTarget & BackSlashMyPath(txtMirror.Text) & "SET" & cboMirrorSet.Text & IIf(bIncremental, "\DIFF", "") & lstItem.SubItems(ListColumns_enum.RelativePath).Text & "\" & lstItem.SubItems(ListColumns_enum.FileName).Text & vbNullChar
                End If
            Next

            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BuildCopyStrings", ex.Message, Erl)
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Collects FullPath\FileName for each target row marked Delete, each ending with a null
    ''' character. The result is built in sTemp and assigned once, so after an exception sSource
    ''' stays empty and the method returns False.
    ''' </summary>
    Private Function BuildDeleteString(ByRef sSource As String) As Boolean
        Dim bReturn As Boolean = False

        Try
            Dim sTemp As String = ""
            sSource = ""

            For Each lstItem As ListViewItem In lstTarget.Items
                If lstItem.SubItems(ListColumns_enum.Action).Text = "Delete" Then
                    sTemp = sTemp & lstItem.SubItems(ListColumns_enum.FullPath).Text & "\" & lstItem.SubItems(ListColumns_enum.FileName).Text & vbNullChar
                End If
            Next

            sSource = sTemp

            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BuildCopyStrings", ex.Message, Erl)
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Adds up the FileSize column of rows whose Action matches the requested kind, so Copy rows of
    ''' 100 and 250 give 350. Any other Function_e value leaves the search text empty, which matches
    ''' only rows with an empty Action.
    ''' </summary>
    Private Function SpaceUsedByList(ByVal MyList As ListView, ByVal WhatFunction As Function_e) As Double
        Dim dSpaceUsed As Double = 0

        Try
            Dim dTemp As Double = 0
            Dim sStringToLookFor As String = ""

            Select Case WhatFunction
                Case Function_e.ToBeCopied_e
                    sStringToLookFor = "Copy"
                Case Function_e.ToBeDeleted_e
                    sStringToLookFor = "Delete"
            End Select

            ' An empty list skips the loop and returns 0.
            If MyList.Items.Count > 0 Then
                For Each lstItem As ListViewItem In MyList.Items
                    If lstItem.SubItems(ListColumns_enum.Action).Text = sStringToLookFor Then
                        dTemp += MakeZeroIfNull(lstItem.SubItems(ListColumns_enum.FileSize).Text, 0)
                    End If
                Next

                dSpaceUsed = dTemp
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SpaceToBeDeleted", ex.Message, Erl)
        End Try

        Return dSpaceUsed
    End Function


End Class
