Imports System.IO

Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form

#Region "Start and Settings"

    Private Sub frmLoader_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            gsAppPath = My.Application.Info.DirectoryPath
            sLogFile = gsAppPath & "\" & My.Application.Info.AssemblyName & "_log.txt"
            msIniFileName = gsAppPath & "\" & My.Application.Info.AssemblyName & ".ini"
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString
            LoadSettings()
            ' The designer's sample row is no schedule.
            lstSchedules.Items.Clear()
            LoadSchedules(lstSchedules)
            WriteToProgramLog("Program started")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmLoader_Load", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Every text box, check box, radio button and combo box of the tabs, at any depth.
    ''' </summary>
    Private Function InputControls(ByVal oParent As Control) As List(Of Control)
        Dim lstControls As New List(Of Control)
        For Each oControl As Control In oParent.Controls
            If TypeOf oControl Is TextBox Or TypeOf oControl Is CheckBox Or TypeOf oControl Is RadioButton Or TypeOf oControl Is ComboBox Then
                If oControl IsNot txtSendLog Then lstControls.Add(oControl)
            Else
                lstControls.AddRange(InputControls(oControl))
            End If
        Next
        Return lstControls
    End Function

    ''' <summary>
    ''' The ini key of an input: its name, but TargetLocation for the backup target, which the
    ''' schedules read too.
    ''' </summary>
    Private Function SettingKey(ByVal oControl As Control) As String
        Return If(oControl Is txtTargetLocation, "TargetLocation", oControl.Name)
    End Function

    ''' <summary>
    ''' Writes every input to msIniFileName, section Settings (passwords encrypted), the lists to
    ''' XML files beside it, the web-service settings and the schedules.
    ''' </summary>
    Private Function SaveSettings() As Boolean
        Dim bReturn As Boolean = False
        Try
            For Each oControl As Control In InputControls(Me)
                Dim sValue As String
                If TypeOf oControl Is CheckBox Then
                    sValue = CStr(DirectCast(oControl, CheckBox).Checked)
                ElseIf TypeOf oControl Is RadioButton Then
                    sValue = CStr(DirectCast(oControl, RadioButton).Checked)
                ElseIf oControl.Name.Contains("Password") Then
                    sValue = EncryptMyPassword(oControl.Text)
                Else
                    sValue = oControl.Text.Replace(vbCrLf, "\n")
                End If
                WriteIni(msIniFileName, "Settings", SettingKey(oControl), sValue)
            Next
            WriteIni(msIniFileName, "Settings", "gsFileLevel_Target", gsFileLevel_Target)
            ListViewToXML(lstExclusions, ListFile("Exclusions"), "Exclusions")
            ListViewToXML(lstFileLevelSourceFolders, ListFile("FileLevelFolders"), "FileLevelFolders")
            ListViewToXML(lstSourceFiles, ListFile("WinSCPSourceFiles"), "WinSCPSourceFiles")
            gsWebService = txtWebService.Text
            SaveWebServiceSettings()
            SaveSchedules(lstSchedules)
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SaveSettings", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Reads back what SaveSettings wrote; an input with no key keeps what it shows. Check boxes
    ''' and radio buttons come first, so the texts their handlers fill are read last.
    ''' </summary>
    Private Function LoadSettings() As Boolean
        Dim bReturn As Boolean = False
        Try
            gsFileLevel_Target = ReadIni(msIniFileName, "Settings", "gsFileLevel_Target", gsFileLevel_Target)
            Dim lstControls As List(Of Control) = InputControls(Me)
            For Each oControl As Control In lstControls
                If TypeOf oControl Is CheckBox Then
                    DirectCast(oControl, CheckBox).Checked = CBool(ReadIni(msIniFileName, "Settings", oControl.Name, CStr(DirectCast(oControl, CheckBox).Checked)))
                ElseIf TypeOf oControl Is RadioButton Then
                    DirectCast(oControl, RadioButton).Checked = CBool(ReadIni(msIniFileName, "Settings", oControl.Name, CStr(DirectCast(oControl, RadioButton).Checked)))
                End If
            Next
            For Each oControl As Control In lstControls
                If TypeOf oControl Is CheckBox Or TypeOf oControl Is RadioButton Then
                    ' read above
                ElseIf oControl.Name.Contains("Password") Then
                    oControl.Text = DecryptMyPassword(ReadIni(msIniFileName, "Settings", oControl.Name, EncryptMyPassword(oControl.Text)))
                Else
                    oControl.Text = ReadIni(msIniFileName, "Settings", SettingKey(oControl), oControl.Text.Replace(vbCrLf, "\n")).Replace("\n", vbCrLf)
                End If
            Next
            XMLToListView(lstExclusions, ListFile("Exclusions"))
            XMLToListView(lstFileLevelSourceFolders, ListFile("FileLevelFolders"))
            XMLToListView(lstSourceFiles, ListFile("WinSCPSourceFiles"))
            SetVmWareSourceListCount()
            SetFileLevelFolderCount()
            LoadWebServiceSettings()
            txtWebService.Text = gsWebService
            bReturn = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadSettings", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' The XML file of one list, beside the ini.
    ''' </summary>
    Private Function ListFile(ByVal sList As String) As String
        Return Path.GetDirectoryName(msIniFileName) & "\" & sList & ".xml"
    End Function

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If SaveSettings() Then SetStatus("Settings saved") Else SetStatus("Failed to save the settings", Color.LightPink)
    End Sub

    Private Sub cmdLoad_Click(sender As Object, e As EventArgs) Handles cmdLoad.Click
        If LoadSettings() Then SetStatus("Settings loaded") Else SetStatus("Failed to load the settings", Color.LightPink)
        LoadSchedules(lstSchedules)
    End Sub

#End Region

#Region "Timer, Status and Screens"

    ''' <summary>
    ''' Once a second: the clock, the busy flag, the check-in countdown, and every ten seconds the
    ''' service's state.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            lblTime.Text = Format(Now, "HH:mm:ss")
            lblProgramBusy.Text = CStr(ProgramIsBusy())
            iCheckInSeconds -= 1
            If iCheckInSeconds <= 0 Then
                SetStatus(If(RESTCheck(), "Checked in with ", "Failed to check in with ") & gsWebService)
                iCheckInSeconds = 3600
            End If
            lblCheckIn.Text = CStr(iCheckInSeconds)
            If iCheckInSeconds Mod 10 = 0 Then lblService.Text = ServiceStatus("SnapshotLoaderService")
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Timer1_Tick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub ResetBusyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetBusyToolStripMenuItem.Click
        WriteBusyOrNotToIniFile(False)
        lblProgramBusy.Text = CStr(ProgramIsBusy())
    End Sub

    Private Sub cmdLogs_Click(sender As Object, e As EventArgs) Handles cmdLogs.Click
        Dim oLogs As New frmBackupLogs
        oLogs.Show(Me)
    End Sub

    Private Sub cmdOpenInViewer_Click(sender As Object, e As EventArgs) Handles cmdOpenInViewer.Click
        Dim oViewer As New frmViewer
        oViewer.LoadTheForm(txtSendLog.Text)
    End Sub

    ''' <summary>
    ''' The check boxes that switch a group of settings on or off.
    ''' </summary>
    Private Sub GroupSwitch_CheckedChanged(sender As Object, e As EventArgs) Handles chkMirror.CheckedChanged, chkSendToSQL.CheckedChanged, chkSendLogsViaEmail.CheckedChanged, chkPreCommand.CheckedChanged, chkDriveMapping.CheckedChanged
        GroupMirror.Enabled = chkMirror.Checked
        GroupBoxSQL.Enabled = chkSendToSQL.Checked
        GroupBoxEmail.Enabled = chkSendLogsViaEmail.Checked
        GroupBoxPreCommand.Enabled = chkPreCommand.Checked
        GroupMapping.Enabled = chkDriveMapping.Checked
    End Sub

#End Region

#Region "Helpers"

    Private Sub WriteToProgramLog(ByVal sText As String)
        WriteToLog(sText)
    End Sub

    ''' <summary>
    ''' The path ending in exactly one backslash; "" stays "".
    ''' </summary>
    Private Function BackSlashMyPath(ByVal sPath As String) As String
        If sPath = "" Then Return ""
        Return sPath.TrimEnd("\"c) & "\"
    End Function

    Private Sub KillProcessByID(ByVal iProcessID As Integer)
        Try
            Process.GetProcessById(iProcessID).Kill()
            WriteToProgramLog("Killed process " & iProcessID)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "KillProcessByID", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Clears a schedule row's state and process ID.
    ''' </summary>
    Private Sub ResetMyScheduleLI(ByVal li As ListViewItem)
        li.SubItems(ListCol_e.Status_e).Text = ""
        li.SubItems(ListCol_e.pID_e).Text = ""
        If li.ListView IsNot Nothing Then ColorMyScheduleList(li.ListView)
    End Sub

    ''' <summary>
    ''' A schedule row's next run, "yyyy-MM-dd HH:mm", from its starting on, run at, every Nth
    ''' week and run on columns.
    ''' </summary>
    Private Function NextRunOf(ByVal li As ListViewItem) As String
        Return Format(NextScheduledTime(li.SubItems(ListCol_e.StartOn_e).Text, li.SubItems(ListCol_e.RunAt_e).Text, li.SubItems(ListCol_e.Week_e).Text, li.SubItems(ListCol_e.RunOn_e).Text), "yyyy-MM-dd HH:mm")
    End Function

    ''' <summary>
    ''' Connects the share with its credentials, to the drive letter of cboDriveToMap when
    ''' optUseDriveLetter is chosen.
    ''' </summary>
    Private Function MapMyDriveNow(ByVal sShare As String, ByVal sUser As String, ByVal sPassword As String) As Boolean
        Dim sDriveLetter As String = If(optUseDriveLetter.Checked, cboDriveToMap.Text, "")
        Dim bReturn As Boolean = (MapDrive(sDriveLetter, sShare, sUser, sPassword, lblStatus.Text) = "True")
        WriteToProgramLog("Mapping " & sShare & " " & sDriveLetter & ": " & lblStatus.Text)
        Return bReturn
    End Function

    Private Sub UnMapDriveUsingNet(ByVal sPath As String)
        If UnmapDrive(sPath) Then SetStatus("Removed " & sPath) Else SetStatus("Not connected: " & sPath, Color.LightPink)
    End Sub

    Private Function BrowseMyFile(ByVal oDialog As OpenFileDialog, ByVal sFile As String, ByVal sFolder As String) As Boolean
        oDialog.FileName = sFile
        oDialog.InitialDirectory = sFolder
        Return oDialog.ShowDialog(Me) = DialogResult.OK
    End Function

    ''' <summary>
    ''' True when a folder was chosen; it comes back in the backslash form the program uses.
    ''' </summary>
    Private Function BrowseMyFolder2(ByVal oDialog As FolderBrowserDialog, ByRef sPath As String) As Boolean
        oDialog.SelectedPath = sPath
        If oDialog.ShowDialog(Me) <> DialogResult.OK Then Return False
        sPath = oDialog.SelectedPath.Replace("/", "\")
        Return True
    End Function

    Private Sub SetVmWareSourceListCount()
        lblVmWareListCount.Text = CStr(lstSourceFiles.Items.Count)
    End Sub

    Private Sub SetFileLevelFolderCount()
        lblFileLevel_FolderCount.Text = CStr(lstFileLevelSourceFolders.Items.Count)
    End Sub

    Private Function ConfirmDelete(ByVal sWhat As String) As Boolean
        Return MsgBox("Delete " & If(sWhat = "", "the selected entries", sWhat) & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes
    End Function

    Private Sub ShowOrHidePassword(ByVal oTextBox As TextBox)
        oTextBox.PasswordChar = If(oTextBox.PasswordChar = ChrW(0), "*"c, ChrW(0))
    End Sub

#End Region

End Class
