Imports System.IO

''' <summary>
''' What SnapshotLoader's forms and modules share: the program folder, the busy flag in the ini,
''' list helpers, the pause and the Windows service control.
''' </summary>
Module modLoader
    Private msModuleName As String = "modLoader"

    ''' <summary>The program's folder, set when frmLoader loads.</summary>
    Public gsAppPath As String = My.Application.Info.DirectoryPath
    Public gsFileLevel_Target As String = ""
    Public giCopyTryCount As Integer = 0
    Public gbCancelCurrentBackup As Boolean = False
    Public gbRunningAsService As Boolean = False

    Public Enum ServiceFunction_enum
        Start_e
        Stop_e
        Install_e
        UnInstall_e
    End Enum

    ''' <summary>
    ''' Pauses for the given seconds while the forms keep handling their events.
    ''' </summary>
    Public Sub Wait(ByVal iSeconds As Integer)
        Dim dEnd As Date = Now.AddSeconds(iSeconds)
        Do While Now < dEnd
            My.Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Public Sub WriteBusyOrNotToIniFile(ByVal bBusy As Boolean)
        WriteIni(msIniFileName, "Settings", "Busy", CStr(bBusy))
    End Sub

    Public Function ProgramIsBusy() As Boolean
        Dim bReturn As Boolean = False
        Try
            bReturn = CBool(ReadIni(msIniFileName, "Settings", "Busy", CStr(False)))
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "ProgramIsBusy", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Schedule rows: running ones green, disabled ones grey, the rest plain.
    ''' </summary>
    Public Sub ColorMyScheduleList(ByVal MyList As ListView)
        Try
            For Each MyItem As ListViewItem In MyList.Items
                If MyItem.SubItems.Count > 10 AndAlso MyItem.SubItems(10).Text = "Running" Then
                    MyItem.BackColor = Color.LightGreen
                ElseIf MyItem.Text = "True" Then
                    MyItem.BackColor = SystemColors.Window
                Else
                    MyItem.BackColor = Color.LightGray
                End If
            Next
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "ColorMyScheduleList", ex.Message, Erl)
        End Try
    End Sub

    Public Sub SortMyListViewByColumn(ByVal MyList As ListView, ByVal iColumn As Integer, ByVal bDescending As Boolean)
        SortMyListViewByColumn2(MyList, iColumn, False, bDescending)
    End Sub

    ''' <summary>
    ''' Reorders the rows by one column, as numbers when bNumeric, else as text ignoring case.
    ''' </summary>
    Public Sub SortMyListViewByColumn2(ByVal MyList As ListView, ByVal iColumn As Integer, ByVal bNumeric As Boolean, ByVal bDescending As Boolean)
        Try
            Dim lstItems As New List(Of ListViewItem)
            For Each MyItem As ListViewItem In MyList.Items
                lstItems.Add(MyItem)
            Next
            lstItems.Sort(Function(a As ListViewItem, b As ListViewItem)
                              Dim sA As String = If(iColumn < a.SubItems.Count, a.SubItems(iColumn).Text, "")
                              Dim sB As String = If(iColumn < b.SubItems.Count, b.SubItems(iColumn).Text, "")
                              Dim iOrder As Integer = If(bNumeric, MakeZeroIfNull(sA).CompareTo(MakeZeroIfNull(sB)), String.Compare(sA, sB, True))
                              Return If(bDescending, -iOrder, iOrder)
                          End Function)
            MyList.Items.Clear()
            MyList.Items.AddRange(lstItems.ToArray)
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "SortMyListViewByColumn2", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Drives the Windows service through the service manager's sc.exe: Install_e registers this
    ''' program's service (as the local system, or as sUser when one is given), the others start,
    ''' stop or remove it. The manager's answer is shown and logged.
    ''' </summary>
    Public Function ServiceControl(ByVal sServiceName As String, ByVal MyFunction As ServiceFunction_enum, ByVal MyForm As Form,
                                   ByVal sServiceExe As String, ByVal sUser As String, ByVal sPassword As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim sArguments As String = ""
            Select Case MyFunction
                Case ServiceFunction_enum.Install_e
                    If sServiceExe = "" Then sServiceExe = gsAppPath & "\SnapshotLoaderService.exe"
                    sArguments = "create " & sServiceName & " binPath= """ & sServiceExe & """ start= auto"
                    If sUser <> "" Then sArguments &= " obj= """ & sUser & """ password= """ & sPassword & """"
                Case ServiceFunction_enum.Start_e
                    sArguments = "start " & sServiceName
                Case ServiceFunction_enum.Stop_e
                    sArguments = "stop " & sServiceName
                Case ServiceFunction_enum.UnInstall_e
                    sArguments = "delete " & sServiceName
            End Select
            Dim sAnswer As String = ""
            bReturn = RunServiceManager(sArguments, sAnswer)
            WriteToLog("Service " & MyFunction.ToString & ": " & sAnswer)
            If TypeOf MyForm Is frmLoader Then
                DirectCast(MyForm, frmLoader).SetStatus(sAnswer.Trim, If(bReturn, Nothing, Color.LightPink))
                DirectCast(MyForm, frmLoader).lblService.Text = ServiceStatus(sServiceName)
            End If
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "ServiceControl", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' "Running" or "Not Running", as the service manager reports the service.
    ''' </summary>
    Public Function ServiceStatus(ByVal sServiceName As String) As String
        Dim sAnswer As String = ""
        RunServiceManager("query " & sServiceName, sAnswer)
        Return If(sAnswer.Contains("RUNNING"), "Running", "Not Running")
    End Function

    ''' <summary>
    ''' Runs sc.exe from the Windows system folder, or the one beside the program; True when it
    ''' exits 0. sAnswer receives what it printed.
    ''' </summary>
    Private Function RunServiceManager(ByVal sArguments As String, ByRef sAnswer As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim sSC As String = Environment.ExpandEnvironmentVariables("%windir%\system32\sc.exe")
            If Not File.Exists(sSC) Then sSC = New FileInfo(gsAppPath & "\sc.exe").FullName
            Dim oStartInfo As New ProcessStartInfo(sSC, sArguments)
            oStartInfo.UseShellExecute = False
            oStartInfo.CreateNoWindow = True
            oStartInfo.RedirectStandardOutput = True
            Using oProcess As Process = Process.Start(oStartInfo)
                sAnswer = oProcess.StandardOutput.ReadToEnd
                oProcess.WaitForExit()
                bReturn = (oProcess.ExitCode = 0)
            End Using
        Catch ex As Exception
            sAnswer = ex.Message
            modProgram.WriteToErrorLog(msModuleName, "RunServiceManager", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

End Module
