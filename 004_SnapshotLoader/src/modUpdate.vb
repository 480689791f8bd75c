Imports System.Net
Module modUpdate
    Private msUpdateExeName As String = "\SnapshotLoaderUpdate.exe"

    Private msUrlOfUpdateFile As String = "http://downloads.example/zips/Snapshot/Update.exe"
    ''' <summary>
    ''' The self-update download and UpdateEXEOnly both save to this single path in the temp folder,
    ''' and DeleteUpdateFile clears it before each of those downloads.
    ''' </summary>
    Private msTargetForDownloadUpdateFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & msUpdateExeName
    Private msModuleName As String = "modUpdate"
    Public goThisVersion As New Version_Struc
    ''' <summary>
    ''' Holds the four version parts read by CheckNewVersion together with the download location of
    ''' that version's program.
    ''' </summary>
    Public Structure Version_Struc
        Dim a_Major As Integer
        Dim b_Minor As Integer
        Dim c_Build As Integer
        Dim d_Revision As Integer
        Dim LatestExeLocation As String
    End Structure

    ''' <summary>
    ''' Checks the server for a newer version, downloads it to the temp path, starts it and ends
    ''' this process; any exception is logged and the cursor is restored. StatusLabel is accessed
    ''' late bound through its Text property.
    ''' </summary>
    Public Sub DownloadAndRunUpdate(ByRef MyForm As Windows.Forms.Form, ByVal LatestViersion As Version_Struc, ByRef StatusLabel As Object, Optional ByVal ForceDownload As Boolean = False)
        Dim MyWebClient As WebClient = Nothing


        Try
            MyForm.Cursor = Cursors.WaitCursor
            StatusLabel.Text = "Checking if there is a newer version..."
            MyForm.Refresh()
            MyWebClient = New WebClient()
            ' Unless RESTCheck returns True, nothing further happens and the label keeps the
            ' checking message.
            If RESTCheck(SecurityProtocolType.SystemDefault, -2, -2) Then
                ' Or evaluates both sides, so CheckNewVersion still runs and fills
                ' LatestExeLocation when ForceDownload is set; a forced download uses that
                ' location even when the server version is not newer.
                If CheckNewVersion(LatestViersion) Or ForceDownload Then
                    DeleteUpdateFile()
                    StatusLabel.Text = "New version found, downloading..."
                    MyForm.Refresh()
                    ' LatestViersion is passed ByVal, so the location filled in by CheckNewVersion
                    ' lives only in this call's copy of the structure.
                    MyWebClient.DownloadFile(LatestViersion.LatestExeLocation, msTargetForDownloadUpdateFile)
                    MyWebClient.Dispose()
                    MyWebClient = Nothing
                    Wait(1)
                    WriteBusyOrNotToIniFile(False)
                    ' The downloaded program is only started when a file exists at the temp path;
                    ' End then terminates this application at once.
                    Dim MyFile As New IO.FileInfo(msTargetForDownloadUpdateFile)
                    If MyFile.Exists Then
                        StatusLabel.Text = "Download complete, executing update..."
                        MyForm.Refresh()
                        Process.Start(MyFile.FullName)
                        End
                    End If


                Else
                    StatusLabel.Text = "No New Version Found."
                    MyForm.Refresh()
                End If


            End If


        Catch ex As Exception
            Debug.Print(ex.Message)
            modProgram.WriteToErrorLog(msModuleName, "DownloadAndRunUpdate", ex.Message, Erl)

        Finally
            MyForm.Cursor = Cursors.Default
            ' Only the download path disposes the client before this point.
            If MyWebClient IsNot Nothing Then MyWebClient.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Returns True only if the download finished without an exception; failures are logged, and
    ''' the client is disposed either way.
    ''' </summary>
    Public Function DownloadMyFile(ByVal sSourceFile As String, ByVal sTargetFile As String) As Boolean
        DownloadMyFile = False
        Dim MyWebClient As Net.WebClient = New Net.WebClient
        Try
            MyWebClient.DownloadFile(sSourceFile, sTargetFile)
            DownloadMyFile = True

        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "DownloadMyFile", ex.Message, Erl)
        Finally
            MyWebClient.Dispose()
            MyWebClient = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Removes any leftover file at the update path; failures are swallowed without being logged.
    ''' </summary>
    Private Sub DeleteUpdateFile()
        Try

            Dim MyFile As New IO.FileInfo(msTargetForDownloadUpdateFile)
            If MyFile.Exists Then
                MyFile.Delete()
                Wait(1)
            End If

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Reads the tblVersion rows through the REST service only when gbWebService is True; with no
    ''' rows it returns False and leaves the structure untouched.
    ''' </summary>
    Public Function CheckNewVersion(ByRef MyVersionStruc As Version_Struc) As Boolean
        CheckNewVersion = False
        Dim MyResults As New DataTable
        Try
            If gbWebService = True Then MyResults = modREST.RESTRead("Select * FROM tblVersion")
            If MyResults.Rows.Count > 0 Then

                ' Each row overwrites the structure, so the last row returned decides the result.
                For i = 0 To MyResults.Rows.Count - 1
                    MyVersionStruc.a_Major = MakeZeroIfNull(MyResults.Rows(i)("LatestMajor"), 0)
                    MyVersionStruc.b_Minor = MakeZeroIfNull(MyResults.Rows(i)("LatestMinor"), 0)
                    MyVersionStruc.c_Build = MakeZeroIfNull(MyResults.Rows(i)("LatestBuild"), 0)
                    MyVersionStruc.d_Revision = MakeZeroIfNull(MyResults.Rows(i)("LatestRevision"), 0)
                    MyVersionStruc.LatestExeLocation = MyResults.Rows(i)("LatestExeLocation").ToString

                Next
                If MyVersionStruc.a_Major > My.Application.Info.Version.Major Then
                    Return True
                Else
                    If MyVersionStruc.a_Major >= My.Application.Info.Version.Major Then
                        If MyVersionStruc.b_Minor > My.Application.Info.Version.Minor Then
                            Return True
                        Else
                            If MyVersionStruc.b_Minor >= My.Application.Info.Version.Minor Then
                                If MyVersionStruc.c_Build > My.Application.Info.Version.Build Then
                                    Return True
                                Else
                                    If MyVersionStruc.c_Build >= My.Application.Info.Version.Build Then
                                        If MyVersionStruc.d_Revision > My.Application.Info.Version.Revision Then Return True

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "CheckNewVersion", ex.Message, Erl)
        Finally

        End Try
        MyResults = Nothing


    End Function

    ''' <summary>
    ''' Fetches the newer program that CheckNewVersion finds, without running it.
    ''' </summary>
    Public Function UpdateEXEOnly() As Boolean
        UpdateEXEOnly = False
        Dim LatestVersion As New Version_Struc
        Try
            If CheckNewVersion(LatestVersion) Then
                DeleteUpdateFile()
                ' The result is the download's success; when no newer version is found it stays
                ' False and nothing is deleted.
                UpdateEXEOnly = DownloadMyFile(LatestVersion.LatestExeLocation, msTargetForDownloadUpdateFile)
            End If
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "UpdateEXEOnly", ex.Message, Erl)
        End Try
    End Function

    ''' <summary>
    ''' Starts the external program from its Program Files folder and returns True, or, when it is
    ''' absent and the user agrees, downloads its installer into the temp folder and starts that,
    ''' returning False in this case.
    ''' </summary>
    Public Function RunWinSCP() As Boolean
        RunWinSCP = False

        Try
            Dim sEXE As String = "WinSCP.exe"
            Dim sEXEInstallFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\WinSCP"
            Dim sEXEDisplayName As String = "WinSCP"
            Dim sEXEDownload As String = "https://winscp.net/download/WinSCP-5.13.4-Setup.exe"
            Dim sEXEInstallLocation As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\TempFile.exe"

            Dim FileInfo As New IO.FileInfo(sEXEInstallFolder & "\" & sEXE)
            If FileInfo.Exists Then
                RunWinSCP = True
                Shell(sEXEInstallFolder & "\" & sEXE, AppWinStyle.NormalFocus)
            Else
                If MsgBox("Cannot find " & sEXEDisplayName & ", do you want to download and install it?", vbYesNo) = vbYes Then

                    Using MyWebClient As WebClient = New WebClient()
                        ' File.Delete does nothing when the file is missing, so an installer left
                        ' from an earlier run is cleared before the new download.
                        IO.File.Delete(sEXEInstallLocation)
                        MyWebClient.DownloadFile(sEXEDownload, sEXEInstallLocation)
                    End Using
                    Wait(1)
                    ' The installer is started only if the download left a file at the temp path.
                    If IO.File.Exists(sEXEInstallLocation) Then
                        Process.Start(sEXEInstallLocation)
                    End If


                End If


            End If
            FileInfo = Nothing

        Catch ex As Exception
            ' Errors from this function are logged under the name "RunMyEXE".
            modProgram.WriteToErrorLog(msModuleName, "RunMyEXE", ex.Message, Erl)

        Finally

        End Try

    End Function



End Module
