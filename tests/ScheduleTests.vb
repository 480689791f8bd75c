Imports System.IO
Imports Xunit
Imports Snapshot_Loader

''' <summary>
''' The backup runs here use NewBackupLoader from SnapshotLoaderTests, which backs up into a new
''' temp folder with the snapshot.exe that sits beside the test binaries.
''' </summary>
Public Class ScheduleTests

    <Fact>
    Public Sub ExclusionsAreAddedEditedAndDeletedAndReachTheExcludeArgument()
        Dim sTarget As String = ""
        Dim sFolder As String = NewTempFolder("exclude")
        Using oForm As frmLoader = SnapshotLoaderTests.NewBackupLoader(sTarget)
            oForm.FolderBrowserDialog1.SelectedPath = sFolder
            ' Each Add opens a folder dialog, and an empty answer only presses OK. The path preset
            ' on FolderBrowserDialog1 therefore becomes the first row.
            AnswerDialogs(Sub() ClickOn(oForm.cmdAddExclusion), "")
            AnswerDialogs(Sub() ClickOn(oForm.cmdAddExclusion), "")
            Assert.Equal(sFolder.Replace("/", "\"), oForm.lstExclusions.Items(0).Text)
            oForm.lstExclusions.Items(1).Selected = True
            ' The edit dialog takes the typed text as the new path of the selected second row.
            AnswerDialogs(Sub() oForm.EditToolStripMenuItem.PerformClick(), "\tmp\edited")
            Assert.Equal("\tmp\edited", oForm.lstExclusions.Items(1).Text)
            ' Delete asks for confirmation. Once answered, the still-selected edited row goes,
            ' leaving only the folder row.
            AnswerDialogs(Sub() oForm.DeleteToolStripMenuItem.PerformClick(), "")
            Assert.Equal(1, oForm.lstExclusions.Items.Count)
            oForm.cmdRunNow.PerformClick()
            ' The run log is expected to pass the kept folder to the snapshot program as an
            ' --exclude: argument.
            Assert.Contains("--exclude:" & sFolder, File.ReadAllText(oForm.lblLogFile.Text))
        End Using
    End Sub

    <Fact>
    Public Sub RunBeforeAndRunAfterCommandsRunWithTheBackup()
        Dim sTarget As String = ""
        Using oForm As frmLoader = SnapshotLoaderTests.NewBackupLoader(sTarget)
            ' Only the pre-command's check box is set, yet both files must appear, so the
            ' post-command is expected to run on its text alone.
            oForm.chkPreCommand.Checked = True
            oForm.txtPreCommand.Text = "touch " & Path.Combine(sTarget, "before")
            oForm.txtPostCommand.Text = "touch " & Path.Combine(sTarget, "after")
            oForm.cmdRunNow.PerformClick()
            Assert.True(File.Exists(Path.Combine(sTarget, "before")))
            Assert.True(File.Exists(Path.Combine(sTarget, "after")))
        End Using
    End Sub

    <Fact>
    Public Sub AddEntryTakesTheFormsSetTypeAndTarget()
        Using oForm As frmLoader = NewLoader("cboBackupSet=2", "cboBackupType=DIFF", "TargetLocation=\tmp\set2")
            oForm.AddEntryToolStripMenuItem.PerformClick()
            ' Reloading from Schedules.xml checks what was saved rather than what the list shows:
            ' set in column 2, type in 3, target in 13.
            LoadSchedules(oForm.lstSchedules)
            Dim li As ListViewItem = oForm.lstSchedules.Items(0)
            Assert.Equal({"2", "DIFF", "\tmp\set2"}, {li.SubItems(2).Text, li.SubItems(3).Text, li.SubItems(13).Text})
        End Using
    End Sub

    ''' <summary>Edit, Disable, Enable, Reset and Delete on the selected entry, each read back from Schedules.xml.</summary>
    <Fact>
    Public Sub TheScheduleMenuChangesAreSavedInSchedulesXml()
        Using oForm As frmLoader = NewLoader()
            Dim oList As ListView = oForm.lstSchedules
            ShowTabOf(oList)
            oForm.AddEntryToolStripMenuItem.PerformClick()
            oForm.AddEntryToolStripMenuItem.PerformClick()
            oList.Items(0).Selected = True
            ' The answers fill the edit dialog's text boxes one per dialog, in order. The test
            ' expects the _M_____ day field to give Monday runs.
            AnswerDialogs(Sub() oForm.EditEntryToolStripMenuItem.PerformClick(), "Nightly", "2", "DIFF", "_M_____", "1", "23:30", Format(Now, "yyyy-MM-dd"))
            oForm.DisableToolStripMenuItem.PerformClick()
            LoadSchedules(oList)
            Dim li As ListViewItem = oList.Items(0)
            Assert.Equal({"False", "Nightly", "2", "DIFF", "_M_____", "1", "23:30"}, {li.Text, li.SubItems(1).Text, li.SubItems(2).Text, li.SubItems(3).Text, li.SubItems(4).Text, li.SubItems(5).Text, li.SubItems(6).Text})
            ' Column 8 holds the next run, which must fall on a Monday at the edited 23:30.
            Dim dNext As Date = CDate(li.SubItems(8).Text)
            Assert.Equal(DayOfWeek.Monday, dNext.DayOfWeek)
            Assert.Equal("23:30", Format(dNext, "HH:mm"))

            li.Selected = True
            oForm.EnableToolStripMenuItem.PerformClick()
            ' A Running status is written straight into column 10 and saved, so that Reset has
            ' something to clear.
            li.SubItems(10).Text = "Running"
            SaveSchedules(oList)
            oForm.ResetToolStripMenuItem.PerformClick()
            LoadSchedules(oList)
            Assert.Equal({"True", ""}, {oList.Items(0).Text, oList.Items(0).SubItems(10).Text})

            oList.Items(1).Selected = True
            ' Deleting the second entry after confirmation must leave only the edited Nightly
            ' entry.
            AnswerDialogs(Sub() oForm.DeleteEntryToolStripMenuItem.PerformClick(), "")
            LoadSchedules(oList)
            Assert.Equal(1, oList.Items.Count)
            Assert.Equal("Nightly", oList.Items(0).SubItems(1).Text)
        End Using
    End Sub

End Class
