Public Class frmMain

    Private msModuleName As String = "frmMain"

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString
            msIniFileName = My.Application.Info.DirectoryPath & "\MirrorMe_Settings.ini"
            LoadSettings()
            ' Only exactly one argument, "AUTO" in any letter case, runs the mirror and closes the
            ' form; the process then exits with goExitCode.
            If My.Application.CommandLineArgs.Count = 1 Then
                If My.Application.CommandLineArgs(0).ToString.ToUpper = "AUTO" Then
                    MirrorNow()
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            WriteToLog2(msModuleName, "frmMain_Load", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every control from section Settings of msIniFileName, one key per control name.
    ''' </summary>
    Private Sub LoadSettings()
        Try
            For Each oTextBox As TextBox In New TextBox() {txtSource, txtSource_UserName, txtTarget, txtTarget_UserName}
                oTextBox.Text = ReadIni(msIniFileName, "Settings", oTextBox.Name, "")
            Next
            txtSource_Password.Text = DecryptMyPassword(ReadIni(msIniFileName, "Settings", "txtSource_Password", ""))
            txtTarget_Password.Text = DecryptMyPassword(ReadIni(msIniFileName, "Settings", "txtTarget_Password", ""))
            RadioUseWindowsCopy.Checked = CBool(ReadIni(msIniFileName, "Settings", "RadioUseWindowsCopy", CStr(True)))
            RadioUseXCopy.Checked = Not RadioUseWindowsCopy.Checked
            For Each oCheckBox As CheckBox In New CheckBox() {chkCreateTarget, chkClearTarget, chkOverWrite, chkCopyHidden, chkCopyAttributes, chkContinueOnError, chkCopySubDir, chkAllowUndo, chkNoConfirm}
                oCheckBox.Checked = CBool(ReadIni(msIniFileName, "Settings", oCheckBox.Name, CStr(False)))
            Next
        Catch ex As Exception
            WriteToLog2(msModuleName, "LoadSettings", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors txtSource into txtTarget. Each failure sets goExitCode and is logged; True only when
    ''' goExitCode stays AllIsWell.
    ''' </summary>
    Public Function MirrorNow() As Boolean
        Dim sSource As String = txtSource.Text.Trim
        Dim sTarget As String = txtTarget.Text.Trim
        Dim sSourceDrive As String = ""
        Dim sTargetDrive As String = ""
        Dim sResult As String = ""

        goExitCode = ExitCode_Enum.AllIsWell
        WriteToLog("Mirroring " & sSource & " to " & sTarget)
        Try
            ' A network path is connected with its credentials under a free drive letter; the
            ' path itself is then used for the copy.
            If Not MapIfNetworkPath(sSource, txtSource_UserName.Text, txtSource_Password.Text, sSourceDrive) _
                OrElse Not MapIfNetworkPath(sTarget, txtTarget_UserName.Text, txtTarget_Password.Text, sTargetDrive) Then
                goExitCode = ExitCode_Enum.FailedToMapNetworkResource
                Exit Try
            End If

            If Not MyFolderExists(PathRoot(sTarget)) Then
                goExitCode = ExitCode_Enum.TargetDriveIsUnavailable
                WriteToLog("Target drive is unavailable: " & PathRoot(sTarget))
                Exit Try
            End If

            If Not MyFolderExists(sTarget) Then
                If Not chkCreateTarget.Checked Then
                    goExitCode = ExitCode_Enum.NoTargetFolder
                    WriteToLog("No target folder: " & sTarget)
                    Exit Try
                End If
                If Not CreateMyFolder(sTarget) Then
                    goExitCode = ExitCode_Enum.FailedToCreateTargetFolder
                    WriteToLog("Failed to create the target folder: " & sTarget)
                    Exit Try
                End If
            End If

            ' FreeSpaceOnHD wants the bare drive letter; -1 means the drive is not known, so no check.
            Dim sLetter As String = If(sTarget.Length > 1 AndAlso sTarget.Substring(1, 1) = ":", sTarget.Substring(0, 1), sTargetDrive.Replace(":", ""))
            Dim lFreeSpace As Long = FreeSpaceOnHD(sLetter)
            If lFreeSpace >= 0 AndAlso DirectorySize(sSource, 0, 0, True) > lFreeSpace Then
                goExitCode = ExitCode_Enum.NotEnoughSpaceOnTarget
                WriteToLog("Not enough space on target: " & sTarget)
                Exit Try
            End If

            If chkClearTarget.Checked Then
                ClearMyFolder(sTarget)
            End If

            Dim bCopied As Boolean
            If RadioUseWindowsCopy.Checked Then
                bCopied = CopyMyFile(sSource & "\*.*", sTarget, Me, sResult, chkAllowUndo.Checked, chkNoConfirm.Checked)
            Else
                bCopied = CopyUsingXCopy(sSource, sTarget, XCopySwitches(), Me, sResult)
            End If
            If Not bCopied Then
                goExitCode = ExitCode_Enum.CopyFailed
                WriteToLog("Copy failed: " & sResult)
            End If
        Catch ex As Exception
            goExitCode = ExitCode_Enum.CopyFailed
            WriteToLog2(msModuleName, "MirrorNow", ex.Message, Erl)
        Finally
            For Each sDrive As String In New String() {sSourceDrive, sTargetDrive}
                If sDrive <> "" AndAlso Not UnmapDrive(sDrive) Then
                    goExitCode = ExitCode_Enum.FailedToUnMapDrive
                    WriteToLog("Failed to unmap " & sDrive)
                End If
            Next
        End Try

        Environment.ExitCode = goExitCode
        WriteToLog("Mirror finished: " & goExitCode.ToString)
        Return goExitCode = ExitCode_Enum.AllIsWell
    End Function

    ''' <summary>
    ''' For a \\server\share path, connects it to the first free drive letter, handed back in
    ''' sDrive. False only when MapDrive does not answer "True".
    ''' </summary>
    Private Function MapIfNetworkPath(ByVal sPath As String, ByVal sUser As String, ByVal sPassword As String, ByRef sDrive As String) As Boolean
        If Not sPath.StartsWith("\\") Then Return True
        sDrive = FirstAvailableDriveLetter()
        Dim sResult As String = MapDrive(sDrive, PathRoot(sPath), sUser, sPassword)
        If sResult = "True" Then Return True
        WriteToLog("Failed to map " & PathRoot(sPath) & " to " & sDrive & ": " & sResult)
        sDrive = ""
        Return False
    End Function

    ''' <summary>
    ''' The drive or share a path lies on: "\\server\share", "X:\", or "\" for a rooted local path.
    ''' </summary>
    Private Function PathRoot(ByVal sPath As String) As String
        If sPath.StartsWith("\\") Then
            Dim asParts() As String = sPath.Substring(2).Split("\"c)
            Return "\\" & asParts(0) & If(asParts.Length > 1, "\" & asParts(1), "")
        End If
        If sPath.Length > 1 AndAlso sPath.Substring(1, 1) = ":" Then Return sPath.Substring(0, 2) & "\"
        Return sPath.Substring(0, Math.Min(1, sPath.Length))
    End Function

    ''' <summary>
    ''' xcopy switches from the check boxes; /I takes the target as a folder.
    ''' </summary>
    Private Function XCopySwitches() As String
        Dim sSwitches As String = "/I"
        If chkCopySubDir.Checked Then sSwitches &= " /E"
        If chkCopyHidden.Checked Then sSwitches &= " /H"
        If chkCopyAttributes.Checked Then sSwitches &= " /K"
        If chkContinueOnError.Checked Then sSwitches &= " /C"
        If chkOverWrite.Checked Then sSwitches &= " /Y"
        Return sSwitches
    End Function

    Private Sub cmdSource_Click(sender As Object, e As EventArgs) Handles cmdSource.Click
        BrowseMyFolder(txtSource, FolderBrowserDialog1)
    End Sub

    Private Sub cmdTarget_Click(sender As Object, e As EventArgs) Handles cmdTarget.Click
        BrowseMyFolder(txtTarget, FolderBrowserDialog1)
    End Sub

    Private Sub cmdMirror_Click(sender As Object, e As EventArgs) Handles cmdMirror.Click
        Cursor = Cursors.WaitCursor
        MirrorNow()
        lblResult.Text = CInt(goExitCode) & " " & goExitCode.ToString
        Cursor = Cursors.Default
    End Sub

End Class
