Imports System.IO

Friend Module TestHelpers

    ''' <summary>Full path of a program's own build output, where its .exe.config sits beside it.</summary>
    Friend Function ProgramPath(ByVal sFolder As String, ByVal sExe As String) As String
        Dim oTestDir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Dim sRoot As String = oTestDir.Parent.Parent.Parent.Parent.FullName
        Return Path.Combine(sRoot, sFolder, "src", "bin", oTestDir.Parent.Name, oTestDir.Name, sExe)
    End Function

    ''' <summary>Runs a built program under Mono with MONO_IOMAP=all, as the README starts it.</summary>
    Friend Function StartProgram(ByVal sFolder As String, ByVal sExe As String, ByVal sArgs As String) As Process
        Dim oInfo As New ProcessStartInfo("mono", """" & ProgramPath(sFolder, sExe) & """ " & sArgs)
        oInfo.UseShellExecute = False
        oInfo.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(oInfo)
    End Function

End Module
