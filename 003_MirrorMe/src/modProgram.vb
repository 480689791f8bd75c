' Holds program-wide state (the exit code, the log file path and the key string for password
' encryption) plus small helpers for folders, processes, numbers and logging. EncryptMyPassword
' and DecryptMyPassword each build a new modCrypt from sEncryptionKey, so a stored password
' decrypts only under the same key string. WriteToLog writes one-line entries to sLogFile, the
' same file WriteToLog2 fills with multi-line records.
Imports System.IO
Imports System.Security.Cryptography

Module modProgram

    Private msModuleName As String = "modProgram"

    Public Enum ExitCode_Enum
        AllIsWell = 0
        TargetDriveIsUnavailable = 1
        NotEnoughSpaceOnTarget = 2
        FailedToCreateTargetFolder = 3
        NoTargetFolder = 4
        CopyFailed = 5
        FailedToMapNetworkResource = 6
        FailedToUnMapDrive = 7
    End Enum


    Public sEncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"

    Public goExitCode As ExitCode_Enum = ExitCode_Enum.AllIsWell
    ''' <summary>
    ''' Computed once when the module initializes: the executable's folder plus "&lt;assembly
    ''' name&gt;_log.txt", e.g. MirrorMe_log.txt for an assembly named MirrorMe.
    ''' </summary>
    Public sLogFile As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & "_log.txt"

    ''' <summary>
    ''' True if the folder already existed, or was created and then found. DirectoryInfo.Create also
    ''' makes missing parent folders. Any exception gives False.
    ''' </summary>
    Public Function CreateMyFolder(ByVal sFolder As String) As Boolean

        Dim bRetVal As Boolean = False

        Try

            Dim di As DirectoryInfo = New DirectoryInfo(sFolder)

            If di.Exists Then
                bRetVal = True
            Else
                di.Create()

                If MyFolderExists(sFolder) Then
                    bRetVal = True
                End If
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            bRetVal = False
        End Try

        Return bRetVal
    End Function

    Public Sub KillThisProcess(ByVal sName As String)

        Try
            ' The matches are read once and each one is killed in turn, so a process still exiting
            ' is not found again. A failed Kill is printed and the loop goes on to the next match.
            Dim oProcesses() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(sName)
            For iAppCount As Integer = 0 To oProcesses.Length - 1

                Try
                    oProcesses(iAppCount).Kill()
                Catch ex As Exception
                    Debug.Print(ex.Message)
                End Try

            Next

        Catch ex As Exception

            Debug.Print(ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' Anything IsNumeric accepts, such as "3.5" or 7, comes back as a Double. Anything else,
    ''' including Nothing and DBNull, gives ValueIfNull. The catch returns 0 whatever ValueIfNull
    ''' was.
    ''' </summary>
    Public Function MakeZeroIfNull(ByVal oValue As Object, _
                                    Optional ByVal ValueIfNull As Double = 0) As Double

        Dim dRetVal As Double = 0
        Try

            If IsNumeric(oValue) Then
                dRetVal = CDbl(oValue)
            Else
                dRetVal = ValueIfNull
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            dRetVal = 0
        End Try

        Return dRetVal

    End Function

    Public Function MyFolderExists(ByVal sFolder As String) As Boolean

        Dim bRetVal As Boolean = False
        Try

            Dim di As DirectoryInfo = New DirectoryInfo(sFolder)

            If di.Exists = True Then
                bRetVal = True
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
            bRetVal = False
        End Try

        Return bRetVal
    End Function

    ''' <summary>
    ''' The error log under the name SnapshotLoader calls it by; hands on to WriteToLog2. The module
    ''' may come as a name or as the calling form.
    ''' </summary>
    Public Function WriteToErrorLog(ByVal oModuleName As Object, ByVal sRoutine As String, ByVal sText As String, Optional ByVal ERL As Long = 0) As Boolean
        Return WriteToLog2(oModuleName.ToString, sRoutine, sText, ERL)
    End Function

    ''' <summary>
    ''' Each entry is one line: a timestamp, a tab, then the message. Failures only reach the debug
    ''' output, so logging never throws into the caller.
    ''' </summary>
    Public Sub WriteToLog(ByVal sTextMessage As String)

        Try

            Dim sLogMessage As String = ""
            Dim fi As New FileInfo(sLogFile)
            Dim sw As StreamWriter

            sLogMessage = Format(Now, "yyyy-MM-dd HH:mm:ss") & vbTab & sTextMessage & vbCrLf

            If fi.Exists Then
                sw = File.AppendText(sLogFile)
            Else
                'Else create the file and append the message.
                sw = File.CreateText(sLogFile)
            End If

            'Write the message, flush and close the file.
            sw.Write(sLogMessage)
            sw.Flush()
            sw.Close()
            sw = Nothing


        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' A failed encryption is logged and returns "".
    ''' </summary>
    Public Function EncryptMyPassword(ByVal sUnEncryptedPassword As String) As String

        Dim sRetVal As String = ""
        Dim oCrypt As New modCrypt(sEncryptionKey)
        Try
            sRetVal = oCrypt.EncryptData(sUnEncryptedPassword)
        Catch ex As Exception
            WriteToLog(ex.Message)
        Finally
            oCrypt = Nothing
        End Try

        Return sRetVal

    End Function

    Public Function DecryptMyPassword(ByVal sPassword As String) As String

        Dim sRetVal As String = ""

        Dim oCrypt As New modCrypt(sEncryptionKey)

        Try

            ' An empty input comes back unchanged without decrypting; VB compares Nothing equal to
            ' "", so Nothing is also returned as is.
            If sPassword = "" Then
                sRetVal = sPassword
            Else
                ' Text that is not valid Base64 or was encrypted under another key throws here,
                ' and the error is logged while "" is returned.
                sRetVal = oCrypt.DecryptData(sPassword)
            End If
        Catch ex As Exception
            WriteToLog(ex.Message)
        Finally
            oCrypt = Nothing
        End Try

        Return sRetVal

    End Function

End Module
