Imports System.IO
Imports Xunit
Imports Snapshot_Loader

''' <summary>
''' Each test gets its own form from NewLoader and its own temp folders. NewLoader first deletes the
''' ini and the xml lists beside the test binaries, so no earlier test's settings carry over.
''' </summary>
Public Class MirrorTests

    ''' <summary>A form whose backup target holds SET1 with the given files (relative paths), mirroring to a new folder.</summary>
    Private Shared Function NewMirrorLoader(ByRef sSet As String, ByRef sMirror As String, ByVal ParamArray asFiles() As String) As frmLoader
        ' sSet and sMirror come back ByRef so the caller can change the source set and inspect the
        ' mirror. Each file's content is its own relative path, so a copy can be checked by
        ' reading it back. With no files given, SET1 is never created.
        Dim sTarget As String = NewTempFolder("backup")
        sSet = Path.Combine(sTarget, "SET1")
        For Each sFile As String In asFiles
            ' Parent folders are made per file, so nested paths such as FULL\a.img work, while a
            ' file at the set's root only creates SET1 itself.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(sSet, sFile)))
            File.WriteAllText(Path.Combine(sSet, sFile), sFile)
        Next
        sMirror = NewTempFolder("mirror")
        ' Mirror set 1 matches the SET1 folder made above, and any forward slashes in the temp
        ' path become backslashes before they reach the ini.
        Return NewLoader("TargetLocation=" & sTarget, "chkMirror=True", "txtMirror=" & sMirror.Replace("/", "\"), "cboMirrorSet=1")
    End Function

    <Fact>
    Public Sub ASecondMirrorNowToARootedTargetLeavesTheMirrorEqualToTheSet()
        Dim sSet As String = "", sMirror As String = ""
        Using oForm As frmLoader = NewMirrorLoader(sSet, sMirror, Path.Combine("FULL", "a.img"), Path.Combine("FULL", "b.img"))
            ClickOn(oForm.cmdCopyMirrorNow)
            Assert.Equal("Mirror Successful", oForm.lblStatus.Text)
            ' After a first successful mirror, the set is changed so the second run must both
            ' delete a.img from the mirror and replace b.img.
            File.Delete(Path.Combine(sSet, "FULL", "a.img"))
            File.WriteAllText(Path.Combine(sSet, "FULL", "b.img"), "changed")
            ' Moving the write time a minute ahead makes the changed b.img differ from its
            ' mirrored copy in time as well as content.
            File.SetLastWriteTime(Path.Combine(sSet, "FULL", "b.img"), Now.AddMinutes(1))
            ClickOn(oForm.cmdCopyMirrorNow)
            Assert.Equal("Mirror Successful", oForm.lblStatus.Text)
        End Using
        ' The mirror is checked after the form is disposed and must now match the set: a.img gone
        ' and b.img holding the new text.
        Assert.False(File.Exists(Path.Combine(sMirror, "SET1", "FULL", "a.img")))
        Assert.Equal("changed", File.ReadAllText(Path.Combine(sMirror, "SET1", "FULL", "b.img")))
    End Sub

    <Fact>
    Public Sub OnlyCurrentJobMirrorsTheWholeSetAfterAFullAndTheDiffFolderAfterADiff()
        Dim sSet As String = "", sMirror As String = ""
        Using oForm As frmLoader = NewMirrorLoader(sSet, sMirror, Path.Combine("FULL", "a.img"), Path.Combine("DIFF", "d.img"))
            ' With only the current job, a FULL run is expected to mirror the whole set, so the
            ' DIFF folder arrives as well.
            oForm.optMirrorOnlyCurrentJob.Checked = True
            oForm.cboMirrorType.Text = "FULL"
            ClickOn(oForm.cmdCopyMirrorNow)
            Assert.Equal("Mirror Successful", oForm.lblStatus.Text)
            Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "FULL", "a.img")))
            Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "DIFF", "d.img")))

            ' A file that exists only in the mirror's FULL folder and a new file in the set's DIFF
            ' folder tell a DIFF-only run apart from a whole-set mirror. e.img must arrive and
            ' mirror_only.img must survive.
            File.WriteAllText(Path.Combine(sMirror, "SET1", "FULL", "mirror_only.img"), "kept")
            File.WriteAllText(Path.Combine(sSet, "DIFF", "e.img"), "e")
            oForm.cboMirrorType.Text = "DIFF"
            ClickOn(oForm.cmdCopyMirrorNow)
            Assert.Equal("Mirror Successful", oForm.lblStatus.Text)
        End Using
        Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "DIFF", "e.img")))
        Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "FULL", "mirror_only.img")))
    End Sub

    <Fact>
    Public Sub AMirrorOfASetThatIsNotThereFailsAndLeavesTheMirrorAlone()
        Dim sSet As String = "", sMirror As String = ""
        ' No files are given, so SET1 is absent from the backup target. The mirror gets a file of
        ' its own that must survive the failed run.
        Using oForm As frmLoader = NewMirrorLoader(sSet, sMirror)
            Directory.CreateDirectory(Path.Combine(sMirror, "SET1", "FULL"))
            File.WriteAllText(Path.Combine(sMirror, "SET1", "FULL", "a.img"), "a")
            ClickOn(oForm.cmdCopyMirrorNow)
            Assert.Equal("Mirror Failed", oForm.lblStatus.Text)
        End Using
        Assert.True(File.Exists(Path.Combine(sMirror, "SET1", "FULL", "a.img")))
    End Sub

    <Fact>
    Public Sub ScanThenAnalyzeMarkANewFileToCopyAndAStaleOneToDelete()
        Dim sSet As String = "", sMirror As String = ""
        Using oForm As frmLoader = NewMirrorLoader(sSet, sMirror, "new.img")
            Directory.CreateDirectory(Path.Combine(sMirror, "SET1"))
            File.WriteAllText(Path.Combine(sMirror, "SET1", "stale.img"), "stale")
            ' Scan fills both lists and Analyze sets the action column, SubItems(6). A file only
            ' the source has is marked Copy, and one only the mirror has is marked Delete.
            ClickOn(oForm.cmdMirrorScan)
            ClickOn(oForm.cmdAnalyze)
            Assert.Equal({"new.img", "Copy"}, {oForm.lstSource.Items(0).Text, oForm.lstSource.Items(0).SubItems(6).Text})
            Assert.Equal({"stale.img", "Delete"}, {oForm.lstTarget.Items(0).Text, oForm.lstTarget.Items(0).SubItems(6).Text})
        End Using
    End Sub

    <Fact>
    Public Sub TheFileLevelCopyCopiesEachFolderUnderItsNameAtAnyPathLength()
        Dim sSource As String = NewTempFolder("filelevel")
        Dim sTarget As String = NewTempFolder("filelevel")
        Using oForm As frmLoader = NewLoader("txtFileLevelTargetFolder=" & sTarget)
            ' One short folder name and one of 66 characters test the copy at two path lengths.
            For Each sFolder As String In {"a", "a_much_longer_folder_name_" & New String("x"c, 40)}
                Directory.CreateDirectory(Path.Combine(sSource, sFolder))
                File.WriteAllText(Path.Combine(sSource, sFolder, "f.txt"), sFolder)
                ' Each source row gets an empty second column, which the copy fills with its
                ' result text.
                oForm.lstFileLevelSourceFolders.Items.Add(Path.Combine(sSource, sFolder).Replace("/", "\")).SubItems.Add("")
            Next
            ClickOn(oForm.cmdFileLevelCopyNow)
            For Each oItem As ListViewItem In oForm.lstFileLevelSourceFolders.Items
                Assert.StartsWith("Success", oItem.SubItems(1).Text)
                ' The folder name is taken after the last backslash, which is why the rows were
                ' added with backslash paths.
                Dim sName As String = oItem.Text.Substring(oItem.Text.LastIndexOf("\") + 1)
                Assert.Equal(sName, File.ReadAllText(Path.Combine(sTarget, sName, "f.txt")))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheFileLevelFolderCountFollowsAddRemoveAndLoad()
        Using oForm As frmLoader = NewLoader()
            ' AnswerDialogs picks the folder tree's top node named Desktop, so the dialog must
            ' offer that node.
            AnswerDialogs(Sub() oForm.cmdFileLevel_AddFolder.PerformClick(), "Desktop")
            Assert.Equal("1", oForm.lblFileLevel_FolderCount.Text)
            ' Saving while one folder is listed gives the Load below something to restore after
            ' the removal.
            oForm.cmdSave.PerformClick()
            ShowTabOf(oForm.lstFileLevelSourceFolders)
            oForm.lstFileLevelSourceFolders.Items(0).Selected = True
            oForm.cmdFileLevel_RemoveFolder.PerformClick()
            Assert.Equal("0", oForm.lblFileLevel_FolderCount.Text)
            oForm.cmdLoad.PerformClick()
            Assert.Equal("1", oForm.lblFileLevel_FolderCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MapDriveWithNoCredentialsConnectsTheShare()
        ' A new share name on every run keeps a share left from an earlier run out of the result.
        ' The empty first argument and Nothing credentials are the case under test.
        Dim sShare As String = "\\server\share" & Guid.NewGuid.ToString("N")
        Assert.Equal("True", MirrorMe.MapDrive("", sShare, Nothing, Nothing))
        Assert.True(MirrorMe.UnmapDrive(sShare))
    End Sub

End Class
