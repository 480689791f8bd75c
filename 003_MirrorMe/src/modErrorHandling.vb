' Builds a multi-line log record and prints it to the debug output. The record holds the time,
' module, routine, line number and message, followed by a separator. The same record is then
' appended to the file named by sLogFile, which is created when absent.
Imports System.IO

Module modErrorHandling

    ''' <summary>
    ''' Returns True only after the record has been written and the file closed. Any exception, such
    ''' as an unwritable path, is swallowed and gives False.
    ''' </summary>
    Public Function WriteToLog2(ByVal sModulemName As String, _
                                ByVal sRoutine As String, _
                                ByVal sText As String, _
                                    Optional ByVal ERL As Long = 0) As Boolean

        Dim bRetVal As Boolean = False

        Try

            Dim sLogMessage As String = ""
            sLogMessage = sLogMessage & "Date/Time: " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf
            sLogMessage = sLogMessage & "Module Name: " & sModulemName & vbCrLf
            sLogMessage = sLogMessage & "Routine: " & sRoutine & vbCrLf
            ' ERL defaults to 0, so callers that pass no line number log "Line Number: 0".
            sLogMessage = sLogMessage & "Line Number: " & ERL & vbCrLf
            sLogMessage = sLogMessage & "Message: " & sText & vbCrLf
            sLogMessage = sLogMessage & "----------------------------------------------" & vbCrLf & vbCrLf

            Debug.Print(sLogMessage)

            Dim fi As New FileInfo(sLogFile)
            Dim sw As StreamWriter

            If fi.Exists Then
                sw = File.AppendText(sLogFile)
            Else
                'Else create the file and append the message.
                sw = File.CreateText(sLogFile)
            End If

            'Write the message, flush and close the file.
            sw.Write(sLogMessage & vbCrLf)
            sw.Flush()
            sw.Close()
            sw = Nothing

            bRetVal = True

        Catch ex As Exception
            bRetVal = False
        End Try

        Return bRetVal

    End Function

End Module
