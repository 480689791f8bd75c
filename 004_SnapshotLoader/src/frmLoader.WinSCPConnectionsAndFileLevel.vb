Imports System.ServiceProcess
Imports System.Management
Imports System.IO
Imports System.Net

Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form


    Private Sub cmdVmWareConnect_Click(sender As Object, e As EventArgs) Handles cmdVmWareConnect.Click
        Const sSession As String = "cmdVmWareConnect_Click"
        Try
            ' The presence check looks only at WinSCP.exe, so the dll and the .com file are
            ' fetched only when the exe itself is absent from the application folder.
            Dim szScriptPath = My.Application.Info.DirectoryPath & "\WinSCP.exe"
            If System.IO.File.Exists(szScriptPath) Then
            Else
                SetStatus("Downloading WinSCP...")
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & "Downloading WinSCP..." & vbNewLine, 0)
                DownloadMyFile("https://downloads.example/zips/Snapshot/WinSCP/WinSCP.exe", My.Application.Info.DirectoryPath & "\WinSCP.exe")
                DownloadMyFile("https://downloads.example/zips/Snapshot/WinSCP/WinSCPnet.dll", My.Application.Info.DirectoryPath & "\WinSCPnet.dll")
                DownloadMyFile("https://downloads.example/zips/Snapshot/WinSCP/WinSCP.com", My.Application.Info.DirectoryPath & "\WinSCP.com")
                SetStatus("Download Complete")
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & "Download Complete" & vbNewLine, 0)
            End If
            ' Second check after the download attempt. A miss only colours the status line pink;
            ' the connection attempt below still runs.
            If System.IO.File.Exists(szScriptPath) Then
            Else
                SetStatus("Cannot find " & szScriptPath, Color.LightPink)
            End If
            Cursor = Cursors.WaitCursor
            AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Connecting to VMware server via WinSCP" & vbNewLine, 0)
            SetStatus("Connecting to VMware server via WinSCP...")
            ' Replaces any earlier session object with a new one built from the credential text
            ' boxes. The empty string and the protocol combo's SelectedIndex are passed to
            ' WinSCP_class as they stand.
            moSession = New WinSCP_class(txtVmWareIP.Text, txtVmWareUser.Text, txtVmWarePassword.Text, txtWinSCPFingerPrint.Text, "", cboWinSCPProtocol.SelectedIndex)
            ' The connect result is shown in lblWinSCPTestResult and written to both the snapshot
            ' log and the program log. The download button calls this handler directly with
            ' Nothing arguments when it needs to reconnect.
            If moSession.ConnectToServer() Then
                lblWinSCPTestResult.Text = "Connected"
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Connected to VMware server" & vbNewLine, 0)
                WriteToProgramLog("Connected to VMware server successfully.")
            Else
                lblWinSCPTestResult.Text = "Failed"
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Failed to Connect to VMware server" & vbNewLine, 0)
                WriteToProgramLog("Failed to Connect to VMware server.")

            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
            ' Restored in Finally so the wait cursor is cleared even when connecting throws.
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Downloads each path listed in lstSourceFiles through the shared moSession into
    ''' txtWinSCPTargetFolder. Each row turns green on success or pink on failure. Failures are
    ''' counted to choose the summary line written to the snapshot log.
    ''' </summary>
    Private Sub cmdWinSCPDownloadFilesNow_Click(sender As Object, e As EventArgs) Handles cmdWinSCPDownloadFilesNow.Click
        Const sSession As String = "cmdWinSCPDownloadFilesNow_Click"
        Try
            ' Builds a session through the connect handler when there is none. The Connected check
            ' below relies on that handler having assigned moSession; any exception there is
            ' logged by the Catch below.
            If moSession Is Nothing Then cmdVmWareConnect_Click(Nothing, Nothing)
            If moSession.Connected Then
                ' nothing to do
            Else
                ' not connected so reconnect
                cmdVmWareConnect_Click(Nothing, Nothing)
            End If
            Cursor = Cursors.WaitCursor

            SetStatus("Starting the file transfer of the VM Config Files via WinSCP...")
            AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Starting the file transfer of the VM Config Files via WinSCP" & vbNewLine, 0)

            ' This early exit comes after the wait cursor is set; Finally still restores it.
            If lstSourceFiles.Items.Count = 0 Then
                SetStatus("No Files to transfer.")
                Exit Sub
            End If
            WriteToProgramLog("Making sure the target folder exists")
            ' The local target folder is created before any download so the joined target paths
            ' below have a parent.
            Call CreateMyFolder(txtWinSCPTargetFolder.Text)
            ' Resetting every row first means the colours left on the list afterwards reflect only
            ' this run.
            For Each oLI As ListViewItem In lstSourceFiles.Items
                ' Clear background Colors
                oLI.BackColor = SystemColors.Window
            Next

            Dim iCount As Integer = 0
            For Each oLI As ListViewItem In lstSourceFiles.Items
                ' Blank rows are skipped and are not counted as failures.
                If oLI.Text.Trim = "" Then
                    ' skip
                Else
                    Call oLI.EnsureVisible() ' Helps me see what we are doing
                    Dim sThisFile = oLI.Text
                    sThisFile = sThisFile.Replace(ControlChars.Quote, "")
                    ' InStrRev gives the 1-based position of the last slash, and Substring treats
                    ' it as a 0-based start, so it begins just after the slash. Example:
                    ' "/vol/ds1/vm1/vm1.vmx" yields "vm1.vmx". With no slash InStrRev returns 0
                    ' and the whole path is kept.
                    Dim iSpot = InStrRev(sThisFile, "/")
                    Dim sShortName = sThisFile.Substring(iSpot)

                    ' The remote path keeps its forward slashes while the local target is joined
                    ' with a backslash.
                    Dim bWorked = moSession.DownloadUsingWinSCP(sThisFile, txtWinSCPTargetFolder.Text & "\" & sShortName)
                    If bWorked Then
                        oLI.BackColor = Color.LightGreen
                        SetStatus("Downloaded: " & sThisFile)
                    Else
                        iCount += 1
                        oLI.BackColor = Color.LightPink
                        SetStatus("Failed to Download: " & sThisFile)
                    End If
                End If

            Next

            ' Closing Session doesn't stop process
            moSession = Nothing

            ' iCount holds only failed downloads, so a single failure marks the whole transfer as
            ' failed in the snapshot log.
            If iCount > 0 Then
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Transfer of the VM Config Files Failed." & vbNewLine, 0)
            Else
                AddEntryToSnapShotLog(Format(Now, "yyyy-MM-dd HH:mm:ss") & " Transfer of the VM Config Files Succeeded." & vbNewLine, 0)
            End If
            SetStatus("Copy of the VM Files Completed.")

        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Writes the text to the program log, shows it on lblStatus and repaints at once so progress
    ''' is visible during long loops run on the UI thread. Returns True unless an exception was
    ''' caught and logged.
    ''' </summary>
    Public Function SetStatus(ByVal sText As String,
                          Optional cBackColor As Color = Nothing) As Boolean
        Const sSession As String = "SetStatus"
        Dim bReturn = False
        Try
            WriteToProgramLog(sText)
            lblStatus.Text = sText
            ' Color is a structure, so Nothing here is the empty default Color. Callers that omit
            ' the colour get the ButtonFace background, which also clears any earlier pink or
            ' green.
            If cBackColor = Nothing Then
                lblStatus.BackColor = SystemColors.ButtonFace
            Else
                lblStatus.BackColor = cBackColor
            End If
            lblStatus.Invalidate()
            ' Refresh repaints synchronously; without it the label would only update after the
            ' calling handler returns.
            Me.Refresh()
            bReturn = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)

        Finally
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Appends each clipboard line to lstSourceFiles after stripping double quotes, skipping lines
    ''' that mention flat.vmdk, .vswp, .lck or .log. Existing entries are kept, duplicates are not
    ''' checked, and unlike the menu add and edit items the list is not re-sorted here.
    ''' </summary>
    Private Sub cmdWinSCPSourceFilesImport_Click(sender As Object, e As EventArgs) Handles cmdWinSCPSourceFilesImport.Click
        Const sSession As String = "cmdWinSCPSourceFilesImport_Click"
        Try
            Dim sSource = My.Computer.Clipboard.GetText()

            ' vbCrLf is listed first so a CR LF pair counts as one separator. RemoveEmptyEntries
            ' drops empty lines, but lines made only of spaces are kept.
            Dim sLines = sSource.Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)

            For Each sLine In sLines

                sLine = sLine.Replace(ControlChars.Quote, "")

                ' Matching is a case-sensitive substring test anywhere in the line. So "vm.LOG" is
                ' kept, while a name containing ".log" in the middle, such as "x.logs.txt", is
                ' skipped.
                If sLine.Contains("flat.vmdk") Or
                        sLine.Contains(".vswp") Or
                        sLine.Contains(".lck") Or
                        sLine.Contains(".log") Then
                    ' skip
                Else
                    Dim oLine As New ListViewItem
                    oLine.Text = sLine
                    lstSourceFiles.Items.Add(oLine)
                End If
            Next
            Call SetVmWareSourceListCount()
            Exit Sub

        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)

        Finally
        End Try

    End Sub

    ''' <summary>
    ''' InputBox returns an empty string on Cancel or blank input, and then nothing is added. The
    ''' list is still re-sorted and the count refreshed either way.
    ''' </summary>
    Private Sub AddNewPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddNewPathToolStripMenuItem.Click
        Const sSession As String = "AddNewPathToolStripMenuItem_Click"
        Try
            Dim sPath = InputBox("Enter Full Path", "Enter a New File with Full Path")
            If sPath = "" Then
                ' skip
            Else
                Dim oLine As New ListViewItem
                oLine.Text = sPath
                lstSourceFiles.Items.Add(oLine)
            End If
            Call SortMyListViewByColumn(lstSourceFiles, 0, False)
            Call SetVmWareSourceListCount()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
        End Try

    End Sub

    Private Sub EditSelectedPathToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditSelectedPathToolStripMenuItem.Click
        Const sSession As String = "EditSelectedPathToolStripMenuItem_Click"
        Try
            If lstSourceFiles.SelectedItems.Count > 0 Then
                ' Only the first selected row is edited, with its current text as the default.
                ' Clearing the box leaves the entry unchanged rather than blank.
                Dim sPath = InputBox("Enter Full Path", "Edit Selected Entry", lstSourceFiles.SelectedItems(0).Text)
                If sPath = "" Then
                    ' skip
                Else
                    lstSourceFiles.SelectedItems(0).Text = sPath
                End If

            End If
            Call SetVmWareSourceListCount()
            Call SortMyListViewByColumn(lstSourceFiles, 0, False)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
        End Try

    End Sub

    Private Sub DeleteSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        Const sSession As String = "DeleteSelectedToolStripMenuItem_Click"
        Try
            If lstSourceFiles.SelectedItems.Count > 0 Then
                ' ConfirmDelete receives an empty string. No rows are removed unless it returns
                ' True.
                If ConfirmDelete("") Then
                    For Each oLI As ListViewItem In lstSourceFiles.Items
                        If oLI.Selected Then
                            oLI.Remove()
                        End If
                    Next
                End If
            End If
            Call SortMyListViewByColumn(lstSourceFiles, 0, False)
            Call SetVmWareSourceListCount()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
        End Try
    End Sub


    Private Sub cmdWinSCP_Click(sender As Object, e As EventArgs) Handles cmdWinSCP.Click
        ' Hands the URL to the shell, which opens it with the default handler.
        Process.Start("https://winscp.net/eng/download.php")
    End Sub

    Private Sub chkWinSCP_CheckedChanged(sender As Object, e As EventArgs) Handles chkWinSCP.CheckedChanged
        ' The one checkbox gates both the credential group and the file-list group together.
        GroupBoxVmWareCredentials.Enabled = chkWinSCP.Checked
        GroupBoxVmWareFiles.Enabled = chkWinSCP.Checked
    End Sub

    Private Sub cmdVmWareClearList_Click(sender As Object, e As EventArgs) Handles cmdVmWareClearList.Click
        lstSourceFiles.Items.Clear()
        Call SetVmWareSourceListCount()
    End Sub

    Private Sub cmdOpenWinSCP_Click(sender As Object, e As EventArgs) Handles cmdOpenWinSCP.Click
        Const sSession As String = "cmdopenWinSCP_Click"
        Try
            Dim bFound As Boolean = False
            Dim sPath = My.Application.Info.DirectoryPath & "\WinSCP.exe"
            If System.IO.File.Exists(sPath) Then
                bFound = True
            Else
                sPath = "C:\Program Files (x86)\WinSCP\WinSCP.exe"
                If System.IO.File.Exists(sPath) Then
                    bFound = True
                Else
                    sPath = "C:\Program Files\WinSCP\WinSCP.exe"
                    If System.IO.File.Exists(sPath) Then
                        bFound = True
                    End If
                End If
            End If
            If bFound Then
                ' The path is double-quoted so the space in "Program Files" does not split it.
                ' Wait is False, so Shell returns at once and the -1 timeout has no effect.
                Shell(DoubleQuoteMyPath(sPath) & " " & cboWinSCPProtocol.Text & "://" & txtVmWareUser.Text & ":" & txtVmWarePassword.Text & "@" & txtVmWareIP.Text & "", AppWinStyle.NormalFocus, False, -1)

            Else
                MsgBox("Could not find WinSCP")
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub cmdOpenVmWareTargetFolder_Click(sender As Object, e As EventArgs) Handles cmdOpenVmWareTargetFolder.Click
        Const sSession As String = "cmdOpenVmWareTargetFolder_Click"
        Try
            ' Starting a folder path opens it in the shell's file browser. An empty or missing
            ' path throws, and the error is logged.
            Process.Start(txtWinSCPTargetFolder.Text)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Finds the "Start of Snapshot" marker and the phrase "use possible up to " in txtSendLog,
    ''' parses the text after the phrase up to the end of its line as a date, and returns it as a
    ''' "yyyy/MM/dd" string. It returns DBNull when the marker is absent and the string "NULL" when
    ''' the phrase is absent. A parse failure after "NULL" is set also returns "NULL", because the
    ''' exception is only printed.
    ''' </summary>
    Private Function ExtractExpireDate() As Object
        Dim oRet As Object = System.DBNull.Value
        Try
            Const sStartSnap As String = "Start of Snapshot"
            Const sMidSnap As String = "use possible up to "
            Dim iStart = InStr(txtSendLog.Text, sStartSnap)
            ' InStr gives 0 when the phrase is missing, which makes iMid exactly Len(sMidSnap);
            ' the test below uses that value to detect absence. Example: the phrase at position 40
            ' gives iMid 40 + 19 = 59, the first character of the date.
            Dim iMid = InStr(txtSendLog.Text, sMidSnap) + Len(sMidSnap)
            Dim sDate As String = ""
            If iStart > 0 Then
                oRet = "NULL"
                If iMid > Len(sMidSnap) Then
                    ' The date runs to the end of its line, or of the log where it is the last line.
                    Dim iEnd = InStr(iMid, txtSendLog.Text, ControlChars.Cr, CompareMethod.Text)
                    ' Mid and InStr are both 1-based, so iEnd - iMid is the date's length.
                    ' Example: iMid 59 with a CR at 69 takes 10 characters.
                    sDate = If(iEnd > 0, Mid(txtSendLog.Text, iMid, iEnd - iMid), Mid(txtSendLog.Text, iMid))
                    ' The round trip through a short-date string drops any time part. Parsing
                    ' follows the current culture's date settings.
                    Dim dd = CDate(FormatDateTime(CDate(sDate), DateFormat.ShortDate))

                    Dim sYear = Format(dd, "yyyy")
                    Dim sMonth = Format(dd, "MM")
                    Dim sDay = Format(dd, "dd")
                    ' The date is assembled from separately formatted parts so the separator is
                    ' "/" whatever the culture.
                    oRet = sYear & "/" & sMonth & "/" & sDay
                End If
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try
        Return oRet


    End Function

    Private Sub cmdCheckSnapshotEXE_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdCheckSnapshotEXE.MouseDown
        Try
            ' Only a right button press runs the executable-only update.
            If e.Button = MouseButtons.Right Then
                Call UpdateEXEOnly()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdCheckSnapshotEXE_MouseDown", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdCheckIn_Click(sender As Object, e As EventArgs) Handles cmdCheckIn.Click
        iCheckInSeconds = 0
    End Sub
    ''' <summary>
    ''' Every tick refreshes lblProtocol. On a tick whose seconds read "00", EstablishProperProtocol
    ''' is retried while gbWebServiceSecure is False. That once-a-minute retry depends on a tick
    ''' landing within second 00. Any exception is swallowed silently.
    ''' </summary>
    Private Sub TimerProtocol_Tick(sender As Object, e As EventArgs) Handles TimerProtocol.Tick
        Try
            Dim sSecs = Format(Now, "ss")
            If sSecs = "00" Then
                ' do this every minute
                If gbWebServiceSecure Then
                    ' skip trying to do something
                Else
                    EstablishProperProtocol()
                End If
            End If
            ' Show what protocols I am using
            Dim sSecure As String = IIf(gbWebServiceSecure, "https://", "http://")
            Dim sAny As String = IIf(gbCertificateAcceptAny, "Any ", "")
            Dim sService As String = gsWebService
            Dim sThisProtocol As String = goSecurityProtocolType.ToString

            ' display what protocols i have chosen and what i am actually working with
            lblProtocol.Text = sSecure & sService & ", " & IIf(gbWebServiceSecure, sAny, "") & IIf(gbWebServiceSecure, sThisProtocol, "")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdEstablishProtocol_Click(sender As Object, e As EventArgs) Handles cmdEstablishProtocol.Click
        EstablishProperProtocol()
    End Sub

    Private Sub chkForceProtocols_CheckedChanged(sender As Object, e As EventArgs) Handles chkForceProtocols.CheckedChanged
        GroupBoxWebServOverWrite.Enabled = chkForceProtocols.Checked
    End Sub

    Private Sub cmdTestConnection_Click(sender As Object, e As EventArgs) Handles cmdTestConnection.Click

        ' Copies the form settings into the shared globals before calling EstablishProperProtocol,
        ' so that call works from the new values.
        gbWebServiceOverWriteSecurity = chkForceProtocols.Checked
        gsWebService = txtWebService.Text
        ' Combo index 0 maps to Ssl3, 1 to Tls, 2 to Tls11 and 3 to Tls12. Any other index,
        ' including -1 when nothing is selected, falls back to Tls12.
        Select Case cboProtocol.SelectedIndex
            Case 0
                goSecurityProtocolType = SecurityProtocolType.Ssl3
            Case 1
                goSecurityProtocolType = SecurityProtocolType.Tls
            Case 2
                goSecurityProtocolType = SecurityProtocolType.Tls11
            Case 3
                goSecurityProtocolType = SecurityProtocolType.Tls12
            Case Else
                goSecurityProtocolType = SecurityProtocolType.Tls12
        End Select
        gbWebServiceSecure = chkSecureConnection.Checked
        gbCertificateAcceptAny = chkCertificate.Checked
        Call EstablishProperProtocol()

    End Sub


    Private Sub EnableDriveToMap(bTrue As Boolean)
        PanelDriveToMap.Enabled = bTrue

    End Sub

    Private Sub optUseDriveLetter_CheckedChanged(sender As Object, e As EventArgs) Handles optUseDriveLetter.CheckedChanged
        EnableDriveToMap(optUseDriveLetter.Checked)
        SetTargetLocation()
    End Sub

    Private Sub optUseNetworkPath_CheckedChanged(sender As Object, e As EventArgs) Handles optUseNetworkPath.CheckedChanged
        ' Sets the panel from optUseDriveLetter's state. Unlike the drive-letter handler, it does
        ' not call SetTargetLocation.
        EnableDriveToMap(optUseDriveLetter.Checked)
    End Sub
    ''' <summary>
    ''' Builds txtTargetLocation by appending "\Snapshot" to the chosen drive or to the network
    ''' share. Example: drive "Z:" gives "Z:\Snapshot". An empty drive choice leaves the existing
    ''' target untouched, but an empty share still yields "\Snapshot".
    ''' </summary>
    Private Sub SetTargetLocation()
        Try
            If optUseDriveLetter.Checked Then
                If cboDriveToMap.Text = "" Then
                Else
                    txtTargetLocation.Text = cboDriveToMap.Text & "\Snapshot"
                End If
            Else
                txtTargetLocation.Text = txtNetworkShare.Text & "\Snapshot"

            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetTargetLocation", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cboDriveToMap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDriveToMap.SelectedIndexChanged
        SetTargetLocation()
    End Sub
    Private Function DriveExists(sPath As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            ' True only when the path exists as a directory; a drive root such as "Z:\" qualifies.
            bReturn = System.IO.Directory.Exists(sPath)

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DriveExists", ex.Message, Erl)

        End Try
        Return bReturn

    End Function

    Private Sub txtMirror_TextChanged(sender As Object, e As EventArgs) Handles txtMirror.TextChanged
        Try
            ' Only texts longer than two characters are judged, so shorter text leaves the buttons
            ' as they were. The map and unmap buttons are enabled only for paths starting with two
            ' backslashes.
            If txtMirror.Text.Length > 2 Then
                Dim sSubstring = txtMirror.Text.Substring(0, 2)
                If sSubstring = "\\" Then
                    cmdMapMirror.Enabled = True
                    cmdUnMapMirror.Enabled = True
                Else
                    cmdMapMirror.Enabled = False
                    cmdUnMapMirror.Enabled = False
                End If

            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "txtMirror_TextChanged", ex.Message, Erl)

        End Try

    End Sub

    Private Sub cmdMapMirror_Click(sender As Object, e As EventArgs) Handles cmdMapMirror.Click
        Const sSession As String = "cmdMapMirror_Click"
        Try
            Dim bReturn As Boolean = False
            Dim sDriveLetter = ""
            Dim sNetworkShare = txtMirror.Text
            Dim sUserName = txtMirrorUserName.Text
            Dim sPassword = txtMirrorPassword.Text
            ' An empty drive letter is passed along with the share and credentials. The outcome is
            ' shown only as the colour of lblMirrorTarget.
            bReturn = MapDrive(sDriveLetter, sNetworkShare, sUserName, sPassword, lblStatus.Text)
            If bReturn Then
                lblMirrorTarget.BackColor = Color.LightGreen
            Else
                lblMirrorTarget.BackColor = Color.LightPink
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, sSession, ex.Message, Erl)
        Finally
        End Try
    End Sub

    Private Sub cmdUnMapMirror_Click(sender As Object, e As EventArgs) Handles cmdUnMapMirror.Click
        UnMapDriveUsingNet(txtMirror.Text)
    End Sub

    ''' <summary>
    ''' Lets the user pick a folder and appends it to lstFileLevelSourceFolders. An empty path from
    ''' BrowseMyFolder2 adds nothing.
    ''' </summary>
    Private Sub cmdFileLevel_AddFolder_Click(sender As Object, e As EventArgs) Handles cmdFileLevel_AddFolder.Click
        Const sSession As String = "cmdFileLevel_BrowseFolder_Click"
        Try
            Dim sPath As String = ""

            Dim oDlg As New FolderBrowserDialog

            Call BrowseMyFolder2(oDlg, sPath)

            If sPath = "" Then

            Else
                Dim oLi As New ListViewItem
                oLi.Text = sPath
                ' The blank subitem guarantees that SubItems(1) exists. DoFileLevelCopyNow and
                ' FileLevelCopyWorked index it directly as the status column.
                oLi.SubItems.Add("")
                lstFileLevelSourceFolders.Items.Add(oLi)
                SetFileLevelFolderCount()
            End If
        Catch ex As Exception
            WriteToErrorLog(Me, "cmdAddExclusion_Click", ex.Message, Erl)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Copies the contents of each listed source folder into a subfolder of
    ''' txtFileLevelTargetFolder named after the source's last path segment. It works on all rows,
    ''' or only on selected rows when OnlySelected is True, and writes "Success" or "Failed" with
    ''' the try count into the status column. In selected mode, statuses of other rows are kept and
    ''' FileLevelCopyWorked still counts them.
    ''' </summary>
    Private Sub DoFileLevelCopyNow(Optional OnlySelected As Boolean = False)
        Dim sResult = ""
        Dim bDoIt As Boolean
        Try
            bDoIt = False
            If OnlySelected Then
            Else
                For Each oLI As ListViewItem In lstFileLevelSourceFolders.Items
                    oLI.SubItems(1).Text = ""
                Next
            End If

            For Each oLI As ListViewItem In lstFileLevelSourceFolders.Items
                bDoIt = False
                If OnlySelected Then
                    If oLI.Selected Then
                        bDoIt = True
                    End If
                Else
                    bDoIt = True
                End If
                If bDoIt Then
                    oLI.SubItems(1).Text = "Waiting"
                    Dim sShortName As String = ""
                    ' Example: "D:\Data\Invoices" gives InStrRev 8, used as a 0-based start, which
                    ' yields "Invoices". A path ending in a backslash, such as "D:\", gives an
                    ' empty name, so the files land directly in the target folder.
                    sShortName = oLI.Text.Substring(InStrRev(oLI.Text, "\"))

                    ' giCopyTryCount is shared, so it is reset before each folder and read back
                    ' after CopyMyFile2 returns. The status reads "Success" with no space before
                    ' the count but "Failed " with one; both still match the Contains tests in
                    ' FileLevelCopyWorked.
                    giCopyTryCount = 0
                    If CopyMyFile2(oLI.Text & "\*.*", txtFileLevelTargetFolder.Text & "\" & sShortName, Me, sResult) Then
                        WriteToProgramLog("Successfully Copied " & oLI.Text & " after " & giCopyTryCount & " tries.")
                        oLI.SubItems(1).Text = "Success" & giCopyTryCount
                    Else
                        WriteToProgramLog("Failed to Copy " & oLI.Text & " after " & giCopyTryCount & " tries.")
                        oLI.SubItems(1).Text = "Failed " & giCopyTryCount
                    End If
                End If
            Next


        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DoFileLevelCopyNow", ex.Message & vbNewLine & "Result: " & sResult, Erl)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Tallies rows whose status contains "Success" or "Failed" and appends one log line per row.
    ''' Counts are added to whatever the caller passes by reference, so zeroed variables are
    ''' expected. Rows marked "Waiting" or blank count as neither.
    ''' </summary>
    Private Function FileLevelCopyWorked(Optional ByRef iGoodCount As Integer = 0,
                                         Optional ByRef iBadCount As Integer = 0,
                                         Optional ByRef sLog As String = "") As Boolean
        Dim bReturn As Boolean = False
        Try
            For Each oLI As ListViewItem In lstFileLevelSourceFolders.Items
                If oLI.SubItems(1).Text.Contains("Success") Then
                    iGoodCount += 1
                    sLog &= "Successfully Copied: " & oLI.Text & vbNewLine
                End If
                If oLI.SubItems(1).Text.Contains("Failed") Then
                    iBadCount += 1
                    sLog &= "Failed to Copy: " & oLI.Text & vbNewLine
                End If
            Next
            ' Example: 3 successes and 0 failures gives True, while 0 and 0 gives False, so an
            ' empty or untouched list never counts as a working copy.
            bReturn = If(iBadCount = 0 And iGoodCount > 0, True, False)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FileLevelCopyWorked", ex.Message, Erl)
        Finally
        End Try
        Return bReturn

    End Function
    Private Sub chkFileLevel_UseBackupTarget_CheckedChanged(sender As Object, e As EventArgs) Handles chkFileLevel_UseBackupTarget.CheckedChanged
        ' With the backup target checked, browsing is disabled and the path is derived from
        ' txtTargetLocation. The path is taken only at the moment of checking, so later changes to
        ' txtTargetLocation are not followed until the box is toggled again. Unchecking restores
        ' gsFileLevel_Target.
        cmdFileLevel_BrowseFolder.Enabled = Not chkFileLevel_UseBackupTarget.Checked
        If chkFileLevel_UseBackupTarget.Checked Then
            txtFileLevelTargetFolder.Text = txtTargetLocation.Text & "\FileLevelBackup"
        Else
            txtFileLevelTargetFolder.Text = gsFileLevel_Target
        End If
    End Sub

    Private Sub chkFileLevel_Enable_CheckedChanged(sender As Object, e As EventArgs) Handles chkFileLevel_Enable.CheckedChanged
        ' The panel, the backup-target checkbox and the target text box are enabled or disabled
        ' together with the main checkbox.
        FileLevel_Panel.Enabled = chkFileLevel_Enable.Checked
        chkFileLevel_UseBackupTarget.Enabled = chkFileLevel_Enable.Checked
        txtFileLevelTargetFolder.Enabled = chkFileLevel_Enable.Checked
    End Sub


End Class
