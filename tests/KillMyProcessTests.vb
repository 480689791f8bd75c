Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class KillMyProcessTests

    ''' <summary>Starts a copy of sleep under a name of its own, so only it matches.</summary>
    Friend Shared Function StartNamedSleep(ByVal sName As String) As Process
        Dim sExe As String = Path.Combine(Path.GetTempPath(), sName)
        If File.Exists(sExe) Then File.Delete(sExe)
        File.Copy("/bin/sleep", sExe)
        Shell("chmod +x " & sExe, AppWinStyle.Hide, True)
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

    <Fact>
    Public Sub MakeZeroIfNullKeepsNumbersAndDefaultsTheRest()
        Using oForm As New KillMyProcess.Form1
            Assert.Equal(5.0, oForm.MakeZeroIfNull("5"))
            Assert.Equal(7.0, oForm.MakeZeroIfNull("abc", 7))
            Assert.Equal(0.0, oForm.MakeZeroIfNull(Nothing))
        End Using
    End Sub

End Class
