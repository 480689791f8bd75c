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

    ''' <summary>
    ''' A new frmLoader as the program starts it, over an ini that points it at this machine's
    ''' services, plus the given Settings lines; the settings, schedules and lists of earlier tests
    ''' are removed first.
    ''' </summary>
    Friend Function NewLoader(ByVal ParamArray asIniLines() As String) As Snapshot_Loader.frmLoader
        Dim sDir As String = AppDomain.CurrentDomain.BaseDirectory
        For Each sFile As String In {"SnapshotLoader.ini", "Schedules.xml", "Exclusions.xml", "FileLevelFolders.xml", "WinSCPSourceFiles.xml"}
            File.Delete(Path.Combine(sDir, sFile))
        Next
        File.WriteAllLines(Path.Combine(sDir, "SnapshotLoader.ini"), New String() {"[Settings]", "gsWebService=127.0.0.1:8081",
            "gbWebServiceOverWriteSecurity=True", "gbWebServiceSecure=False", "txtVmWareIP=127.0.0.1"}.Concat(asIniLines))
        Dim oForm As New Snapshot_Loader.frmLoader
        oForm.Show()
        Return oForm
    End Function

    ''' <summary>Brings the control's tab to the front, as a user would.</summary>
    Friend Sub ShowTabOf(ByVal oControl As Control)
        Dim oParent As Control = oControl.Parent
        Do Until oParent Is Nothing OrElse TypeOf oParent Is TabPage
            oParent = oParent.Parent
        Loop
        If oParent IsNot Nothing Then DirectCast(oParent.Parent, TabControl).SelectedTab = DirectCast(oParent, TabPage)
    End Sub

    ''' <summary>Brings the button's tab to the front and clicks it.</summary>
    Friend Sub ClickOn(ByVal oButton As Button)
        ShowTabOf(oButton)
        oButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs the action and answers the modal dialogs it opens, in turn, as a user would: each
    ''' answer is typed into the dialog's text boxes and picks the folder tree's top folder of that
    ''' name, then its OK or Yes button is pressed.
    ''' </summary>
    Friend Sub AnswerDialogs(ByVal oAction As Action, ByVal ParamArray asAnswers() As String)
        Dim oAnswers As New Queue(Of String)(asAnswers)
        Using oTimer As New Timer With {.Interval = 200}
            AddHandler oTimer.Tick,
                Sub()
                    Dim oDialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                    If oDialog Is Nothing OrElse oAnswers.Count = 0 Then Return
                    Dim sAnswer As String = oAnswers.Dequeue()
                    Dim lstControls As New List(Of Control)({oDialog})
                    Dim i As Integer = 0
                    Do While i < lstControls.Count
                        lstControls.AddRange(lstControls(i).Controls.Cast(Of Control))
                        i += 1
                    Loop
                    For Each oText As TextBox In lstControls.OfType(Of TextBox)
                        oText.Text = sAnswer
                    Next
                    For Each oTree As TreeView In lstControls.OfType(Of TreeView)
                        For Each oNode As TreeNode In oTree.Nodes
                            If oNode.Text = sAnswer Then oTree.SelectedNode = oNode
                        Next
                    Next
                    lstControls.OfType(Of Button).First(Function(b) {"OK", "Yes"}.Contains(b.Text.Replace("&", ""))).PerformClick()
                End Sub
            oTimer.Start()
            oAction()
        End Using
    End Sub

    Friend Function NewTempFolder(ByVal sPrefix As String) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), sPrefix & "_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sDir)
        Return sDir
    End Function

End Module
