Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class KillMyProcessTests

    ''' <summary>
    ''' Starts a copy of sleep under a name of its own, so only it matches; with bBareName its
    ''' command line names it without the folder, as another user reads the name of a root process.
    ''' </summary>
    Friend Shared Function StartNamedSleep(ByVal sName As String, Optional ByVal bBareName As Boolean = False) As Process
        Dim sExe As String = Path.Combine(Path.GetTempPath(), sName)
        If File.Exists(sExe) Then File.Delete(sExe)
        File.Copy("/bin/sleep", sExe)
        Shell("chmod +x " & sExe, AppWinStyle.Hide, True)
        If bBareName Then Return Process.Start("bash", "-c ""exec -a " & sName & " " & sExe & " 60""")
        Return Process.Start(sExe, "60")
    End Function

    <Fact>
    Public Sub KillNowKillsEveryProcessOfThatName()
        Dim oFirst As Process = StartNamedSleep("kmpnow")
        Dim oSecond As Process = Process.Start(oFirst.StartInfo.FileName, "60")
        Using oForm As New KillMyProcess.Form1
            oForm.txtName.Text = "kmpnow"
            oForm.KillThisProcess(oForm.txtName.Text)
        End Using
        Assert.True(oFirst.WaitForExit(5000))
        Assert.True(oSecond.WaitForExit(5000))
    End Sub

    <Fact>
    Public Sub StartWithNameAndSecondsKillsAfterCountdownAndExits()
        Dim oSleep As Process = StartNamedSleep("kmpcount")
        Dim oKiller As Process = StartProgram("001_KillMyProcess", "KillMyProcess.exe", "kmpcount 2")
        Assert.False(oSleep.WaitForExit(1000))
        Assert.True(oSleep.WaitForExit(15000))
        Assert.True(oKiller.WaitForExit(15000))
    End Sub

    ''' <summary>Starts the command as the user nobody.</summary>
    Private Shared Function StartAsNobody(ByVal sCommand As String) As Process
        Dim oInfo As New ProcessStartInfo("setpriv", "--reuid=65534 --regid=65534 --clear-groups " & sCommand)
        oInfo.UseShellExecute = False
        Return Process.Start(oInfo)
    End Function

    <Fact>
    Public Sub AMatchThatCannotBeKilledLeavesTheLaterMatchesKilled()
        ' Root's copy comes first in the list, and nobody may not kill it.
        Dim oDenied As Process = StartNamedSleep("kmpdenied", True)
        Dim oAllowed As Process = StartAsNobody(Path.Combine(Path.GetTempPath(), "kmpdenied") & " 60")
        ' The program runs from a copy in the temporary folder, which nobody may read wherever the
        ' build lies.
        Dim sDir As String = NewTempFolder("kmp")
        For Each sFile As String In Directory.GetFiles(Path.GetDirectoryName(ProgramPath("001_KillMyProcess", "KillMyProcess.exe")))
            File.Copy(sFile, Path.Combine(sDir, Path.GetFileName(sFile)))
        Next
        Dim oKiller As Process = StartAsNobody("env HOME=/tmp MONO_IOMAP=all xvfb-run -a mono " & Path.Combine(sDir, "KillMyProcess.exe") & " kmpdenied 1")
        Try
            Assert.True(oAllowed.WaitForExit(30000))
            Assert.True(oKiller.WaitForExit(30000))
            Assert.False(oDenied.HasExited)
        Finally
            oDenied.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub MakeZeroIfNullKeepsNumbersAndDefaultsTheRest()
        Using oForm As New KillMyProcess.Form1
            Assert.Equal(5.0, oForm.MakeZeroIfNull("5"))
            Assert.Equal(7.0, oForm.MakeZeroIfNull("abc", 7))
            Assert.Equal(0.0, oForm.MakeZeroIfNull(Nothing))
        End Using
    End Sub

End Class
