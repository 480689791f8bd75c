Imports System.IO
Imports Xunit
Imports Snapshot_Loader

''' <summary>
''' These tests cover saving and loading settings, the start-up read of the ini, the busy flag,
''' backup runs with the snapshot program, and scheduling.
''' </summary>
Public Class SnapshotLoaderTests

    <Fact>
    Public Sub SaveThenLoadRestoresTextsCheckBoxesPasswordsAndLists()
        Using oForm As frmLoader = NewLoader()
            oForm.txtSiteName.Text = "Site A"
            oForm.txtTargetLocation.Text = "\tmp\backup"
            oForm.chkMirror.Checked = True
            oForm.txtMirrorPassword.Text = "secret"
            oForm.lstExclusions.Items.Add("\tmp\skip")
            oForm.cmdSave.PerformClick()
            ' The ini is read as raw text: the target location must be there as typed, while the
            ' mirror password must not appear in plain form.
            Dim sIni As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SnapshotLoader.ini"))
            Assert.Contains("TargetLocation=\tmp\backup", sIni)
            Assert.DoesNotContain("secret", sIni)

            ' Every field is cleared before Load, so each assertion below shows a value that was
            ' restored.
            oForm.txtSiteName.Text = ""
            oForm.txtTargetLocation.Text = ""
            oForm.chkMirror.Checked = False
            oForm.txtMirrorPassword.Text = ""
            oForm.lstExclusions.Items.Clear()
            oForm.cmdLoad.PerformClick()
            Assert.Equal("Site A", oForm.txtSiteName.Text)
            Assert.Equal("\tmp\backup", oForm.txtTargetLocation.Text)
            Assert.True(oForm.chkMirror.Checked)
            ' Loading chkMirror as checked must also enable its group box.
            Assert.True(oForm.GroupMirror.Enabled)
            Assert.Equal("secret", oForm.txtMirrorPassword.Text)
            Assert.Equal("\tmp\skip", oForm.lstExclusions.Items(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheStartReadsTheIniAndItsWebServiceSettings()
        ' The globals are first set opposite to what the ini gives, so the assertions prove the
        ' start-up read them. The ini's gbWebServiceSecure=False must win, and TLS 1.2 must be
        ' chosen.
        modREST.gbWebServiceSecure = True
        modREST.goSecurityProtocolType = Net.SecurityProtocolType.Tls
        Using oForm As frmLoader = NewLoader("txtSiteName=From The Ini", "chkSendToSQL=True")
            Assert.Equal("From The Ini", oForm.txtSiteName.Text)
            Assert.True(oForm.GroupBoxSQL.Enabled)
            Assert.False(modREST.gbWebServiceSecure)
            Assert.Equal(Net.SecurityProtocolType.Tls12, modREST.goSecurityProtocolType)
            Assert.Equal("127.0.0.1:8081", oForm.txtWebService.Text)
            Assert.StartsWith("SnapshotLoader, v.", oForm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheBusyFlagIsKeptInTheIniAndResetFromItsMenu()
        Using oForm As frmLoader = NewLoader()
            ' The busy flag lives in the ini, so ProgramIsBusy reads back what
            ' WriteBusyOrNotToIniFile wrote until the Reset Busy menu clears it.
            WriteBusyOrNotToIniFile(True)
            Assert.True(ProgramIsBusy())
            oForm.ResetBusyToolStripMenuItem.PerformClick()
            Assert.False(ProgramIsBusy())
            Assert.Equal("False", oForm.lblProgramBusy.Text)
        End Using
    End Sub

    ''' <summary>A form set to back up drive C: with the Drive Snapshot stand-in into a new target folder.</summary>
    Friend Shared Function NewBackupLoader(ByRef sTarget As String) As frmLoader
        sTarget = NewTempFolder("backup")
        ' With drive C:, set 1 and FULL, the image is expected as C.sna under SET1\FULL in the new
        ' target.
        Dim oForm As frmLoader = NewLoader("TargetLocation=" & sTarget, "txtDrivesToBackup=C:", "cboBackupSet=1", "cboBackupType=FULL",
                                           "txtExePath=" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "snapshot.exe"))
        Return oForm
    End Function

    <Fact>
    Public Sub RunNowWritesTheImageAndALogWithTheToolsOutput()
        Dim sTarget As String = ""
        Using oForm As frmLoader = NewBackupLoader(sTarget)
            oForm.cmdRunNow.PerformClick()
            Assert.True(File.Exists(Path.Combine(sTarget, "SET1", "FULL", "C.sna")))
            Dim sLog As String = File.ReadAllText(oForm.lblLogFile.Text)
            Assert.Contains("Saving drive C:", sLog)
            ' The copy under gsAppPath's Logs folder must end with the form's log text.
            ' Backslashes become slashes before GetFileName so the name is split correctly where
            ' the separator is a slash.
            Assert.EndsWith(sLog, File.ReadAllText(Path.Combine(gsAppPath, "Logs", Path.GetFileName(oForm.lblLogFile.Text.Replace("\", "/")))))
            Assert.Equal("Successful", oForm.cboSendResult.Text)
            Assert.Equal("FULL", oForm.cboSendType.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AMissingSnapshotExecutableFailsAndTheLogSaysWhy()
        Dim sTarget As String = ""
        Using oForm As frmLoader = NewBackupLoader(sTarget)
            ' This exe path lies inside the target folder, where nothing was ever created.
            oForm.txtExePath.Text = Path.Combine(sTarget, "missing.exe")
            oForm.cmdRunNow.PerformClick()
            Assert.Equal("Failed", oForm.cboSendResult.Text)
            Assert.Contains("Drive Snapshot could not run", File.ReadAllText(oForm.lblLogFile.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ADifferentialNeedsTheFullBackupsHashFile()
        Dim sTarget As String = ""
        Using oForm As frmLoader = NewBackupLoader(sTarget)
            ' A DIFF with no earlier FULL fails, but after a FULL run the same DIFF succeeds, so
            ' the differential depends on what the full run leaves, such as its C.hsh file.
            oForm.cboBackupType.Text = "DIFF"
            oForm.cmdRunNow.PerformClick()
            Assert.Equal("Failed", oForm.cboSendResult.Text)
            oForm.cboBackupType.Text = "FULL"
            oForm.cmdRunNow.PerformClick()
            oForm.cboBackupType.Text = "DIFF"
            oForm.cmdRunNow.PerformClick()
            Assert.Equal("Successful", oForm.cboSendResult.Text)
            Assert.True(File.Exists(Path.Combine(sTarget, "SET1", "DIFF", "C.sna")))
        End Using
    End Sub

    <Fact>
    Public Sub ADueScheduleEntryRunsAndALongMissedOneMovesToItsNextTime()
        Dim sTarget As String = ""
        Using oForm As frmLoader = NewBackupLoader(sTarget)
            ' A fresh start: no Schedules.xml, so the scheduler sees only the entries added here.
            Dim lLogLength As Long = If(File.Exists(MirrorMe.sLogFile), New FileInfo(MirrorMe.sLogFile).Length, 0)
            oForm.AddEntryToolStripMenuItem.PerformClick()
            oForm.AddEntryToolStripMenuItem.PerformClick()
            Dim oMissed As ListViewItem = oForm.lstSchedules.Items(0)
            Dim oDue As ListViewItem = oForm.lstSchedules.Items(1)
            ' The missed entry's next run is set a whole day back, long past due.
            oMissed.SubItems(8).Text = Format(Now.AddDays(-1), "yyyy-MM-dd HH:mm")
            ' Next Run holds minutes only: the due entry is set to the coming minute and the
            ' schedule timer takes it within its first seconds.
            Do While Now.Second < 57
                Threading.Thread.Sleep(200)
            Loop
            ' AddMinutes carries minute 60 into the next hour, so 10:59:58 gives 11:00.
            Dim dDue As Date = Now.Date.AddHours(Now.Hour).AddMinutes(Now.Minute + 1)
            oDue.SubItems(8).Text = Format(dDue, "yyyy-MM-dd HH:mm")
            SaveSchedules(oForm.lstSchedules)
            Wait(CInt(Math.Ceiling((dDue - Now).TotalSeconds)) + 3)
            Assert.True(File.Exists(Path.Combine(sTarget, "SET1", "FULL", "C.sna")))
            oDue = oForm.lstSchedules.Items(1)
            ' The due entry must have moved past now after running, and the missed entry must have
            ' moved forward as well.
            Assert.True(CDate(oDue.SubItems(8).Text) > Now)
            Assert.True(CDate(oForm.lstSchedules.Items(0).SubItems(8).Text) > Now)
            ' The status column must be empty again once the run finishes.
            Assert.Equal("", oDue.SubItems(10).Text)
            ' No line naming TimerSchedule_Tick may appear in the part of the log written after
            ' the starting length.
            Assert.DoesNotContain("TimerSchedule_Tick", File.ReadAllText(MirrorMe.sLogFile).Substring(CInt(lLogLength)))
        End Using
    End Sub

    <Fact>
    Public Sub NextScheduledTimeTakesTheChosenWeekdayInEveryNthWeek()
        Dim dStart As Date = Now.Date
        For Each iWeek As Integer In {1, 2, 3, 4}
            ' The run is asked for at 11:30 PM every one to four weeks. Each result must be a
            ' Monday, later than now, and within iWeek weeks plus a day.
            Dim dNext As Date = NextScheduledTime(dStart, #11:30:00 PM#, iWeek, "_M_____")
            Assert.Equal(DayOfWeek.Monday, dNext.DayOfWeek)
            Assert.True(dNext > Now)
            Assert.True(dNext < Now.AddDays(7 * iWeek + 1))
            ' Weeks end on Saturday: the run lands on a week a whole number of iWeek weeks on.
            Dim iSaturdays As Integer = Enumerable.Range(0, CInt((dNext.Date - dStart).TotalDays)).Count(Function(d) dStart.AddDays(d).DayOfWeek = DayOfWeek.Saturday)
            Assert.Equal(0, iSaturdays Mod iWeek)
        Next
    End Sub

    <Fact>
    Public Sub ABackupWithTheMirrorLeavesTheSetInTheMirrorTarget()
        Dim sTarget As String = ""
        Dim sMirror As String = NewTempFolder("mirror")
        Using oForm As frmLoader = NewBackupLoader(sTarget)
            oForm.chkMirror.Checked = True
            oForm.txtMirror.Text = sMirror
            oForm.cboMirrorSet.Text = "1"
            oForm.cmdRunNow.PerformClick()
            ' cboSendMirror holds the mirror's result for the report.
            Assert.Equal("Successful", oForm.cboSendMirror.Text)
        End Using
        ' Both the image and its .hsh file must be found in the mirror's SET1\FULL folder once the
        ' form is disposed.
        Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "FULL", "C.sna")))
        Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "FULL", "C.hsh")))
    End Sub

End Class
