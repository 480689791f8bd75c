Imports System.IO
Imports Xunit

''' <summary>
''' The source folder has one file at the top and one in a subfolder, so each test also checks that
''' subfolders are mirrored.
''' </summary>
Public Class MirrorMeTests

    ''' <summary>A new source folder holding a file and a subfolder with a file, and a target path beside it.</summary>
    Friend Shared Function MakeSourceFolder(ByRef sTarget As String) As String
        Dim sDir As String = NewTempFolder("mirror")
        Directory.CreateDirectory(Path.Combine(sDir, "src", "sub"))
        File.WriteAllText(Path.Combine(sDir, "src", "a.txt"), "a")
        File.WriteAllText(Path.Combine(sDir, "src", "sub", "b.txt"), "b")
        ' The target is only named, not created, which lets each test decide whether it already
        ' exists.
        sTarget = Path.Combine(sDir, "dst")
        Return Path.Combine(sDir, "src")
    End Function

    <Fact>
    Public Sub AutoMirrorsTheFoldersTheIniNamesAndExitsZero()
        Dim sTarget As String = ""
        Dim sSource As String = MakeSourceFolder(sTarget)
        ' The settings file is written beside the built MirrorMe.exe with backslash paths and vbLf
        ' line ends; it names the source, the target, the Windows copy and creating the target.
        Dim sIni As String = Path.Combine(Path.GetDirectoryName(ProgramPath("003_MirrorMe", "MirrorMe.exe")), "MirrorMe_Settings.ini")
        File.WriteAllText(sIni, "[Settings]" & vbLf & "txtSource=" & sSource.Replace("/", "\") & vbLf &
                          "txtTarget=" & sTarget.Replace("/", "\") & vbLf & "RadioUseWindowsCopy=True" & vbLf & "chkCreateTarget=True" & vbLf)
        ' Started with "AUTO", the program is expected to mirror what the ini names and exit 0;
        ' sub\b.txt proves the subfolder came along.
        Dim oMirror As Process = StartProgram("003_MirrorMe", "MirrorMe.exe", "AUTO")
        Assert.True(oMirror.WaitForExit(30000))
        Assert.Equal(0, oMirror.ExitCode)
        Assert.Equal("a", File.ReadAllText(Path.Combine(sTarget, "a.txt")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(sTarget, "sub", "b.txt")))
    End Sub

    <Fact>
    Public Sub AMissingTargetWithoutCreateTargetGivesNoTargetFolderAndCopiesNothing()
        Dim sTarget As String = ""
        Using oForm As New MirrorMe.frmMain
            oForm.Show()
            oForm.txtSource.Text = MakeSourceFolder(sTarget)
            oForm.txtTarget.Text = sTarget
            oForm.chkCreateTarget.Checked = False
            oForm.cmdMirror.PerformClick()
            ' With chkCreateTarget off and no target folder, the result reads "4 NoTargetFolder"
            ' and the target must still be missing afterwards.
            Assert.Equal("4 NoTargetFolder", oForm.lblResult.Text)
        End Using
        Assert.False(Directory.Exists(sTarget))
        ' The failed mirror leaves a non-zero process exit code, which is reset so it does not end
        ' up as the test run's own code.
        Environment.ExitCode = 0
    End Sub

    <Fact>
    Public Sub ClearTargetRemovesAStaleFileBeforeTheCopy()
        Dim sTarget As String = ""
        Using oForm As New MirrorMe.frmMain
            oForm.Show()
            oForm.txtSource.Text = MakeSourceFolder(sTarget)
            ' A file that the source lacks is put in the target first; with chkClearTarget on it
            ' must be gone after MirrorNow, while a.txt arrives.
            Directory.CreateDirectory(sTarget)
            File.WriteAllText(Path.Combine(sTarget, "stale.txt"), "old")
            oForm.txtTarget.Text = sTarget
            oForm.RadioUseWindowsCopy.Checked = True
            oForm.chkClearTarget.Checked = True
            Assert.True(oForm.MirrorNow())
        End Using
        Assert.False(File.Exists(Path.Combine(sTarget, "stale.txt")))
        Assert.True(File.Exists(Path.Combine(sTarget, "a.txt")))
    End Sub

    <Fact>
    Public Sub WindowsCopyCopiesThroughTheShellAndReportsIt()
        Dim sTarget As String = ""
        Dim sSource As String = MakeSourceFolder(sTarget)
        ' The target folder is made first so that WindowsCopy copies a single file into a folder
        ' that already exists.
        Directory.CreateDirectory(sTarget)
        Assert.True(MirrorMe.WindowsCopy(Path.Combine(sSource, "a.txt"), sTarget))
        Assert.Equal("a", File.ReadAllText(Path.Combine(sTarget, "a.txt")))
    End Sub

    <Fact>
    Public Sub TheXCopyCheckCountsTheFilesOfTheFolderAndOfEverySubfolder()
        Dim sTarget As String = ""
        Dim lFileCount As Long
        ' The folder holds two one-byte files, one of them in sub, so both the returned value and
        ' lFileCount are expected to be 2.
        Assert.Equal(2L, MirrorMe.DirectorySize(MakeSourceFolder(sTarget), lFileCount, 0))
        Assert.Equal(2L, lFileCount)
    End Sub

    <Fact>
    Public Sub IniWritesReplaceKeysAndMissingKeysFallBackToTheirDefault()
        Dim sIni As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".ini")
        Assert.Equal("none", MirrorMe.ReadIni(sIni, "Settings", "txtSource", "none"))
        MirrorMe.WriteIni(sIni, "Settings", "txtSource", "\tmp\one")
        MirrorMe.WriteIni(sIni, "Other", "txtSource", "\tmp\other")
        MirrorMe.WriteIni(sIni, "Settings", "txtTarget", "\tmp\two")
        ' Keys and sections match without regard to case, so TXTSOURCE replaces txtSource in
        ' Settings while the Other section keeps its own value.
        MirrorMe.WriteIni(sIni, "Settings", "TXTSOURCE", "\tmp\three")
        Assert.Equal("\tmp\three", MirrorMe.ReadIni(sIni, "settings", "txtSource", "none"))
        Assert.Equal("\tmp\two", MirrorMe.ReadIni(sIni, "Settings", "txtTarget", "none"))
        Assert.Equal("\tmp\other", MirrorMe.ReadIni(sIni, "Other", "txtSource", "none"))
        Assert.Equal("none", MirrorMe.ReadIni(sIni, "Settings", "chkClearTarget", "none"))
        ' Five lines, two section headers and three keys, show that the replaced key was rewritten
        ' in place rather than added again.
        Assert.Equal(5, File.ReadAllLines(sIni).Length)
    End Sub

End Class
