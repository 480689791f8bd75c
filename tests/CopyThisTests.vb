Imports System.IO
Imports Xunit

''' <summary>
''' Each test rewrites the shared "SnapshotLoader"/"Copy" settings before CopyThis reads them, so
''' one test's sources and target never carry over into another.
''' </summary>
Public Class CopyThisTests

    ''' <summary>Two source files in a new folder, saved with the target as CopyThis's settings.</summary>
    Private Shared Function SaveTwoFilesToCopy(ByRef sTarget As String) As String()
        Dim sDir As String = NewTempFolder("copythis")
        Dim asFiles() As String = {Path.Combine(sDir, "a.txt"), Path.Combine(sDir, "b.txt")}
        File.WriteAllText(asFiles(0), "first")
        File.WriteAllText(asFiles(1), "second")
        sTarget = Path.Combine(sDir, "target")
        Directory.CreateDirectory(sTarget)
        ' Source is stored as the paths joined by line breaks; the form is expected to count one
        ' line per path, hence "Line Count: 2".
        SaveSetting("SnapshotLoader", "Copy", "Source", String.Join(vbCrLf, asFiles))
        SaveSetting("SnapshotLoader", "Copy", "Target", sTarget)
        Return asFiles
    End Function

    <Fact>
    Public Sub CopyNowCopiesTheSavedSourcesAndShowsTheShellCode()
        Dim sTarget As String = ""
        SaveTwoFilesToCopy(sTarget)
        Using oForm As New CopyThis.frmMain
            oForm.Show()
            Assert.Equal(sTarget, oForm.txtTarget.Text)
            Assert.Equal("Line Count: 2", oForm.lblLineCountSource.Text)
            ' The click runs the copy, and the result box is expected to hold exactly "0" and a
            ' line break, the shell code of a copy that succeeded.
            oForm.cmdCopy.PerformClick()
            Assert.Equal("0" & vbCrLf, oForm.txtResult.Text)
        End Using
        Assert.Equal("first", File.ReadAllText(Path.Combine(sTarget, "a.txt")))
        Assert.Equal("second", File.ReadAllText(Path.Combine(sTarget, "b.txt")))
    End Sub

    <Fact>
    Public Sub AutoCopiesWithoutAClickAndExitsWithTheShellCode()
        Dim sTarget As String = ""
        SaveTwoFilesToCopy(sTarget)
        ' The "auto" argument makes the program copy without a click and then exit; the 30000 ms
        ' limit on WaitForExit turns a hang into a failed test instead of a stalled run.
        Dim oCopy As Process = StartProgram("002_CopyThis", "CopyThis.exe", "auto")
        Assert.True(oCopy.WaitForExit(30000))
        Assert.Equal(0, oCopy.ExitCode)
        Assert.True(File.Exists(Path.Combine(sTarget, "a.txt")))
        Assert.True(File.Exists(Path.Combine(sTarget, "b.txt")))
    End Sub

    <Fact>
    Public Sub AMissingSourceGivesANonZeroCodeAndTheGoodFileIsStillCopied()
        Dim sTarget As String = ""
        Dim asFiles() As String = SaveTwoFilesToCopy(sTarget)
        ' With the first source deleted, WindowsCopyMyFile is still expected to return True, show
        ' a non-zero code and set the process exit code, while b.txt is copied anyway.
        File.Delete(asFiles(0))
        Using oForm As New CopyThis.frmMain
            oForm.Show()
            Assert.True(oForm.WindowsCopyMyFile())
            Assert.NotEqual("0" & vbCrLf, oForm.txtResult.Text)
            Assert.NotEqual(0, Environment.ExitCode)
            ' Environment.ExitCode belongs to the whole test process, so it is put back to 0 to
            ' keep the failure code from becoming the run's own exit code.
            Environment.ExitCode = 0
        End Using
        Assert.True(File.Exists(Path.Combine(sTarget, "b.txt")))
    End Sub

End Class
