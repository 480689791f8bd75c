' Stand-in for the Windows service manager's sc.exe, a host program that cannot be had here. It answers
' create, start, stop, delete and query as sc.exe does, keeping the services it was told about in
' sc_services.txt beside it (name|state|binPath|obj|password), so that query reports what the
' earlier commands did. No service program is ever run: start and stop only change the state.
Imports System.IO

Module modSC

    Private ReadOnly msStateFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sc_services.txt")

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.WriteLine("DESCRIPTION:" & vbCrLf & "        SC is a command line program used for communicating with the Service Control Manager and services.")
            Return 1
        End If
        Dim dServices As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        If File.Exists(msStateFile) Then
            For Each sLine As String In File.ReadAllLines(msStateFile)
                Dim asFields() As String = sLine.Split("|"c)
                If asFields.Length = 5 Then dServices(asFields(0)) = asFields
            Next
        End If
        Dim sName As String = args(1)
        Dim sCommand As String = args(0).ToLower
        If sCommand <> "create" And Not dServices.ContainsKey(sName) Then
            Return Failed(If(sCommand = "query", "EnumQueryServicesStatus:OpenService", sCommand.Substring(0, 1).ToUpper & sCommand.Substring(1) & "Service: OpenService"), 1060, "The specified service does not exist as an installed service.")
        End If
        Select Case sCommand
            Case "create"
                If dServices.ContainsKey(sName) Then Return Failed("CreateService", 1073, "The specified service already exists.")
                dServices(sName) = {sName, "STOPPED", Setting(args, "binPath="), Setting(args, "obj="), Setting(args, "password=")}
                Console.WriteLine("[SC] CreateService SUCCESS")
            Case "start"
                If dServices(sName)(1) = "RUNNING" Then Return Failed("StartService", 1056, "An instance of the service is already running.")
                dServices(sName)(1) = "RUNNING"
                WriteState(sName, "2  START_PENDING")
            Case "stop"
                If dServices(sName)(1) <> "RUNNING" Then Return Failed("ControlService", 1062, "The service has not been started.")
                dServices(sName)(1) = "STOPPED"
                WriteState(sName, "3  STOP_PENDING")
            Case "delete"
                dServices.Remove(sName)
                Console.WriteLine("[SC] DeleteService SUCCESS")
            Case "query"
                WriteState(sName, If(dServices(sName)(1) = "RUNNING", "4  RUNNING", "1  STOPPED"))
            Case Else
                Console.WriteLine("[SC] Unknown command: " & args(0))
                Return 1
        End Select
        File.WriteAllLines(msStateFile, dServices.Values.Select(Function(a) String.Join("|", a)))
        Return 0
    End Function

    ''' <summary>The value after "key=" on the command line, "" when it is not given.</summary>
    Private Function Setting(ByVal args() As String, ByVal sKey As String) As String
        Dim i As Integer = Array.FindIndex(args, Function(s) s.Equals(sKey, StringComparison.OrdinalIgnoreCase))
        Return If(i >= 0 And i < args.Length - 1, args(i + 1), "")
    End Function

    Private Sub WriteState(ByVal sName As String, ByVal sState As String)
        Console.WriteLine(vbCrLf & "SERVICE_NAME: " & sName & vbCrLf & "        TYPE               : 10  WIN32_OWN_PROCESS" & vbCrLf & "        STATE              : " & sState)
    End Sub

    Private Function Failed(ByVal sCall As String, ByVal iCode As Integer, ByVal sMessage As String) As Integer
        Console.WriteLine("[SC] " & sCall & " FAILED " & iCode & ":" & vbCrLf & vbCrLf & sMessage)
        Return iCode
    End Function

End Module
