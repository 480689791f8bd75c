Imports System.IO

Module modINI

    Private msModuleName As String = "modINI"

    ''' <summary>
    ''' The settings file each program reads and writes by default; every call still names its file.
    ''' </summary>
    Public msIniFileName As String = ""

    ''' <summary>
    ''' Reads Key=Value under [Section]. Section and key ignore case. A missing file, section or key
    ''' gives sDefault.
    ''' </summary>
    Public Function ReadIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String) As String
        Dim sReturn As String = sDefault
        Try
            If File.Exists(sFile) Then
                Dim bInSection As Boolean = False
                For Each sLine As String In File.ReadAllLines(sFile)
                    Dim sThisLine As String = sLine.Trim
                    If sThisLine.StartsWith("[") Then
                        bInSection = (sThisLine.ToUpper = "[" & sSection.ToUpper & "]")
                    ElseIf bInSection And IniKey(sThisLine) = sKey.ToUpper Then
                        sReturn = sThisLine.Substring(sThisLine.IndexOf("=") + 1).Trim
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            WriteToLog2(msModuleName, "ReadIni", ex.Message, Erl)
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Writes Key=Value under [Section], replacing the key where it stands, adding the key at the end
    ''' of its section, and the section at the end of the file, and the file itself, when missing.
    ''' </summary>
    Public Function WriteIni(ByVal sFile As String, ByVal sSection As String, ByVal sKey As String, ByVal sValue As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            Dim lstLines As New List(Of String)
            If File.Exists(sFile) Then lstLines.AddRange(File.ReadAllLines(sFile))
            Dim iSection As Integer = -1
            Dim iInsertAt As Integer = -1
            Dim iKey As Integer = -1
            For i As Integer = 0 To lstLines.Count - 1
                Dim sThisLine As String = lstLines(i).Trim
                If sThisLine.StartsWith("[") Then
                    If iSection >= 0 And iInsertAt < 0 Then iInsertAt = i
                    If sThisLine.ToUpper = "[" & sSection.ToUpper & "]" Then iSection = i
                ElseIf iSection >= 0 And iInsertAt < 0 And IniKey(sThisLine) = sKey.ToUpper Then
                    iKey = i
                End If
            Next
            If iKey >= 0 Then
                lstLines(iKey) = sKey & "=" & sValue
            ElseIf iSection >= 0 Then
                lstLines.Insert(If(iInsertAt < 0, lstLines.Count, iInsertAt), sKey & "=" & sValue)
            Else
                lstLines.Add("[" & sSection & "]")
                lstLines.Add(sKey & "=" & sValue)
            End If
            File.WriteAllLines(sFile, lstLines)
            bReturn = True
        Catch ex As Exception
            WriteToLog2(msModuleName, "WriteIni", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' The key of a Key=Value line in capitals, or "" for any other line.
    ''' </summary>
    Private Function IniKey(ByVal sLine As String) As String
        If sLine.Contains("=") Then Return sLine.Substring(0, sLine.IndexOf("=")).Trim.ToUpper
        Return ""
    End Function

End Module
