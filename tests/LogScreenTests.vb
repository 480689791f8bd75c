Imports System.IO
Imports Xunit
Imports Snapshot_Loader

''' <summary>
''' Each test builds frmLoader through NewLoader and finds the form a click opened through
''' Application.OpenForms, taking the last of that type as the one just opened.
''' </summary>
Public Class LogScreenTests

    <Fact>
    Public Sub ViewLogsListsTheLogsOnOpeningAndShowsTheSelectedOne()
        Using oForm As frmLoader = NewLoader()
            Dim asLogs As New List(Of String)
            For Each sName As String In {"first", "second"}
                ' A GUID before each name keeps the files unique in the shared Logs folder;
                ' backslashes become slashes because the form is expected to show the path that
                ' way in txtLogPath.
                asLogs.Add(Path.Combine(gsAppPath, "Logs", Guid.NewGuid.ToString("N") & "_" & sName & ".txt").Replace("\", "/"))
                Directory.CreateDirectory(Path.GetDirectoryName(asLogs.Last))
                File.WriteAllText(asLogs.Last, "log " & sName)
            Next
            ' Both logs are written before the click, since the test expects them in the list as
            ' soon as the logs form opens.
            ClickOn(oForm.cmdLogs)
            Using oLogs As frmBackupLogs = Application.OpenForms.OfType(Of frmBackupLogs).Last
                Dim lstNames As List(Of String) = oLogs.ListView1.Items.Cast(Of ListViewItem).Select(Function(o) o.Text).ToList
                Assert.Contains(Path.GetFileName(asLogs(0)), lstNames)
                ' The row is found by its name because the folder may hold other logs; selecting
                ' it is expected to load that log's text and full path.
                Dim oItem As ListViewItem = oLogs.ListView1.Items(lstNames.IndexOf(Path.GetFileName(asLogs(1))))
                oItem.Selected = True
                Assert.Equal("log second", oLogs.txtLog.Text)
                Assert.Equal(asLogs(1), oLogs.txtLogPath.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ErrorLogOpensTheProgramsLogInTheViewer()
        Using oForm As frmLoader = NewLoader()
            ' Deleting the log first leaves only the one written line in it, so the viewer must
            ' show the file's whole contents.
            File.Delete(MirrorMe.sLogFile)
            MirrorMe.WriteToLog("A line of the program's log")
            oForm.cmdLog.PerformClick()
            Using oViewer As frmViewer = Application.OpenForms.OfType(Of frmViewer).Last
                Assert.Equal(File.ReadAllText(MirrorMe.sLogFile), oViewer.txtText.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClipboardImportTakesEachLineCleanAndCountsThem()
        Using oForm As frmLoader = NewLoader("chkWinSCP=True")
            ' The trailing line break on the clipboard must not add an empty row: two lines are
            ' expected to give exactly two rows and a count of "2".
            Clipboard.SetText("/vmfs/a/one.vmx" & vbCrLf & "/vmfs/a/two.vmdk" & vbCrLf)
            ClickOn(oForm.cmdWinSCPSourceFilesImport)
            Assert.Equal({"/vmfs/a/one.vmx", "/vmfs/a/two.vmdk"}, oForm.lstSourceFiles.Items.Cast(Of ListViewItem).Select(Function(o) o.Text).ToArray)
            Assert.Equal("2", oForm.lblVmWareListCount.Text)
        End Using
    End Sub

End Class
