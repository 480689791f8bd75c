' Wraps file and folder chores: picking a folder through a dialog, copying and deleting through
' the Windows shell's SHFileOperation, copying with xcopy, emptying folders, and measuring folder
' contents and free drive space. Batch-based work follows one path: QuoteForBatch quotes the
' paths, WriteTextToFile saves the command line to a fixed-name .bat file, and Shell or
' RunMyProcess runs it and waits. CopyUsingXCopy then checks the copy by comparing DirectorySize
' totals for both folders, and DeleteEverythingInFolder removes its own batch file through
' DeleteMyFiles afterwards. Most failures are caught, logged through WriteToLog2 or Debug.Print,
' and returned as False, 0, -1 or a message instead of being thrown.
Option Explicit On
Imports System
Imports System.IO
Imports System.Windows.Forms

Module WindowsFile
    ''' <summary>
    ''' Members 1 to 4 are shell operation codes that go into wFunc; the &amp;H40 and &amp;H10
    ''' members are flag bits for fFlags and are combined with Or.
    ''' </summary>
    Private Enum FO_Func As Short
        FO_MOVE = &H1
        FO_COPY = &H2
        FO_DELETE = &H3
        FO_RENAME = &H4
        FOF_ALLOWUNDO = &H40
        FOF_NOCONFIRMATION = &H10
    End Enum

    ''' <summary>
    ''' Passed as the first argument of every WriteToLog2 call here, so log entries name this
    ''' module.
    ''' </summary>
    Private msModuleName As String = "WindowsFile"

    ''' <summary>
    ''' Returns False only when an exception is caught; a cancelled dialog still returns True and
    ''' leaves the text box unchanged.
    ''' </summary>
    Public Function BrowseMyFolder(ByVal oTextBox As TextBox, ByVal MyFolderBrowser As FolderBrowserDialog) As Boolean
        BrowseMyFolder = False
        Try
            ' The text box's folder is preselected in the dialog only when it names a folder that
            ' exists; otherwise the dialog keeps its previous SelectedPath.
            If oTextBox.Text <> "" Then
                Dim diSourceDir As DirectoryInfo = New DirectoryInfo(oTextBox.Text)
                If diSourceDir.Exists Then
                    MyFolderBrowser.SelectedPath = diSourceDir.ToString
                End If
                diSourceDir = Nothing
            End If
            If MyFolderBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then
                oTextBox.Text = MyFolderBrowser.SelectedPath
            End If
            BrowseMyFolder = True
        Catch Exp As Exception
            Debug.Print(Exp.Message)
            BrowseMyFolder = False
        End Try
    End Function

    ''' <summary>
    ''' Returns True even when the folder does not exist, since only a caught exception sets False;
    ''' the folder itself is kept and only its contents are removed.
    ''' </summary>
    Public Function DeleteEverythingInFolder(ByVal sFolder As String, ByRef MyForm As Form) As Boolean
        Dim diSourceDir As DirectoryInfo
        Dim diSub As DirectoryInfo
        Dim loDirectories() As DirectoryInfo
        Dim lsResult As String
        Dim lsKillFile As String

        DeleteEverythingInFolder = True
        ' The batch file has a fixed name under the user's local application data folder, so each
        ' call overwrites it.
        lsKillFile = System.Environment.GetFolderPath( _
            System.Environment.SpecialFolder.LocalApplicationData) + "\KillFolders.bat"
        Try
            lsResult = ""
            diSourceDir = New DirectoryInfo(sFolder)
            If diSourceDir.Exists Then
                ' Deletes the top-level files quietly; subfolders need the separate rd commands
                ' that follow.
                lsResult = lsResult & "del /q " & QuoteForBatch(sFolder & "\*.*") & " " & vbCrLf
                loDirectories = diSourceDir.GetDirectories()
                For Each diSub In loDirectories
                    lsResult = lsResult & "rd  /s /q " & QuoteForBatch(diSub.FullName) & vbCrLf
                Next
                If WriteTextToFile(lsResult, lsKillFile) Then
                    ' Runs the batch hidden and waits up to 1000*60*60 = 3,600,000 ms, one hour,
                    ' before carrying on.
                    Shell(lsKillFile, AppWinStyle.Hide, True, 1000 * 60 * 60)
                End If
            End If
            diSourceDir = Nothing
        Catch Exp As Exception
            DeleteEverythingInFolder = False
            WriteToLog2(msModuleName, "DeleteEverythingInFolder", Exp.Message, Erl())
        Finally
            ' Runs in Finally, so the batch file is sent to the shell delete whether or not it was
            ' run or an error occurred.
            DeleteMyFiles(lsKillFile, MyForm, "")
        End Try
    End Function

    ''' <summary>
    ''' Deletes through the shell, so the window behind MyForm owns any dialog; sResult is written
    ''' only on failure and otherwise keeps the caller's value.
    ''' </summary>
    Public Function DeleteMyFiles(ByVal source As String, ByRef MyForm As Form, ByRef sResult As String) As Boolean
        DeleteMyFiles = False
        Try
            Dim SFO2 As New SHFILEOPSTRUCT
            SFO2.hwnd = MyForm.Handle
            SFO2.wFunc = FO_Func.FO_DELETE
            ' The shell reads pFrom as a list of null-terminated names closed by one more null, so
            ' a single path needs two trailing nulls.
            SFO2.pFrom = source + vbNullChar + vbNullChar
            SFO2.fFlags = 785
            Dim ires As Integer = SHFileOperation(SFO2)
            DeleteMyFiles = True
            ' A nonzero return reports the Win32 error recorded after the call, while a zero
            ' return with fAnyOperationsAborted set means the operation was cancelled partway.
            If ires <> 0 Then
                DeleteMyFiles = False
                sResult = CStr(Err().LastDllError)
            ElseIf SFO2.fAnyOperationsAborted <> 0 Then
                DeleteMyFiles = False
                sResult = "Delete failed!!!"
            End If
        Catch Exp As Exception
            WriteToLog2(msModuleName, "DeleteMyFiles", Exp.Message, Erl())
            DeleteMyFiles = False
        End Try
    End Function

    ''' <summary>
    ''' Works like CopyMyFile but with a fixed flag value instead of the AllowUndo and NoConfirm
    ''' choices.
    ''' </summary>
    Public Function CopyMyFile2(ByVal source As String, ByVal destination As String, _
                                ByRef MyForm As Form, ByRef sResult As String) As Boolean
        CopyMyFile2 = False
        Try
            Dim SFO2 As New SHFILEOPSTRUCT
            SFO2.hwnd = MyForm.Handle
            SFO2.wFunc = FO_Func.FO_COPY
            SFO2.pFrom = source + vbNullChar + vbNullChar
            SFO2.pTo = destination + vbNullChar + vbNullChar
            SFO2.fFlags = 529
            Dim ires As Integer = SHFileOperation(SFO2)
            CopyMyFile2 = True
            If ires <> 0 Then
                CopyMyFile2 = False
                sResult = CStr(Err().LastDllError)
            ElseIf SFO2.fAnyOperationsAborted <> 0 Then
                CopyMyFile2 = False
                sResult = "Copy failed!!!"
            End If
        Catch Exp As Exception
            WriteToLog2(msModuleName, "CopyMyFile2", Exp.Message, Erl())
            CopyMyFile2 = False
        End Try
    End Function

    ''' <summary>
    ''' Both options default to True, giving fFlags &amp;H40 Or &amp;H10 = &amp;H50; for example
    ''' AllowUndo True with NoConfirm False gives &amp;H40 alone.
    ''' </summary>
    Public Function CopyMyFile( _
                    ByVal source As String, _
                    ByVal destination As String, _
                    ByRef MyForm As Form, _
                    ByRef sResult As String, _
                    Optional ByVal AllowUndo As Boolean = True, _
                    Optional ByVal NoConfirm As Boolean = True _
                  ) As Boolean
        Dim lSFO As New SHFILEOPSTRUCT
        Dim ires As Integer

        CopyMyFile = False
        Try

            lSFO.hwnd = MyForm.Handle
            lSFO.wFunc = FO_Func.FO_COPY
            lSFO.pFrom = source + vbNullChar + vbNullChar
            lSFO.pTo = destination + vbNullChar + vbNullChar

            ' When both options are False, no branch matches and fFlags stays 0.
            If AllowUndo And NoConfirm Then
                lSFO.fFlags = FO_Func.FOF_ALLOWUNDO Or FO_Func.FOF_NOCONFIRMATION
            ElseIf AllowUndo And Not NoConfirm Then
                lSFO.fFlags = FO_Func.FOF_ALLOWUNDO
            ElseIf Not AllowUndo And NoConfirm Then
                lSFO.fFlags = FO_Func.FOF_NOCONFIRMATION
            End If

            ires = SHFileOperation(lSFO)
            CopyMyFile = True
            If ires <> 0 Then
                CopyMyFile = False
                sResult = CStr(Err().LastDllError)
            ElseIf lSFO.fAnyOperationsAborted <> 0 Then
                CopyMyFile = False
                sResult = "Copy failed!!!"
            End If
        Catch Exp As Exception
            WriteToLog2(msModuleName, "CopyMyFile", Exp.Message, Erl())
            CopyMyFile = False
        End Try
    End Function

    ''' <summary>
    ''' Success here means the two folders measure the same, not that xcopy reported success;
    ''' oResult is not written.
    ''' </summary>
    Public Function CopyUsingXCopy(ByVal sSource As String, ByVal sDestination As String, _
        ByVal sParameters As String, ByRef MyForm As Form, ByRef oResult As Object) As Boolean
        Dim oThisProcess As Object
        Dim sThisWholeCommand As String
        Dim llFileCount As Long
        Dim llFolderCount As Long
        Dim llOldSize As Long
        Dim llNewFileCount As Long
        Dim llNewFolderCount As Long
        Dim llNewSize As Long

        CopyUsingXCopy = False
        Try
            ' Both paths are quoted and have their percent signs doubled because the command runs
            ' from a batch file; sParameters is appended exactly as given.
            sThisWholeCommand = " " & QuoteForBatch(sSource) & " " _
                    & QuoteForBatch(sDestination) & " " & sParameters
            oThisProcess = RunMyProcess( _
                                System.Environment.ExpandEnvironmentVariables("%windir%\system32") _
                                + "\xcopy.exe", sThisWholeCommand, True, True)

            ' Measured after RunMyProcess returns, which waits for the batch to end, so the
            ' destination totals reflect the finished copy.
            llOldSize = DirectorySize(sSource, llFileCount, llFolderCount, True)
            llNewSize = DirectorySize(sDestination, llNewFileCount, llNewFolderCount, True)

            ' The file count, folder count and byte total for each side are added into one number,
            ' and the two numbers must be equal.
            If llFileCount + llFolderCount + llOldSize = llNewFileCount + llNewFolderCount + llNewSize Then
                CopyUsingXCopy = True
            End If
        Catch Exp As System.Exception
            WriteToLog2(msModuleName, "CopyUsingXCopy", Exp.Message, Erl())
            CopyUsingXCopy = False
        End Try
    End Function
    ''' <summary>
    ''' Quotes are stripped from sPath first, so a path already wrapped by DoubleQuoteMyPath still
    ''' resolves.
    ''' </summary>
    Public Function DirectorySize(ByVal sPath As String, ByRef MyFileCount As Long, ByRef MyFolderCount As Long, Optional ByVal bRecursive As Boolean = True) As Long
        Dim lSize As Long = 0
        Dim diSourceDir As DirectoryInfo = New DirectoryInfo(sPath.Replace("""", ""))
        Dim lFileCount As Long
        Dim lFolderCount As Long

        lFileCount = 0
        lFolderCount = 0

        Try
            '   Add file sizes.
            Dim fiArr As FileInfo() = diSourceDir.GetFiles()
            Dim fri As FileInfo
            For Each fri In fiArr
                lFileCount = lFileCount + 1
                lSize = lSize + fri.Length
            Next
            If bRecursive Then
                '   Add subdirectory sizes.
                Dim diArr As DirectoryInfo() = diSourceDir.GetDirectories()
                Dim di As DirectoryInfo
                For Each di In diArr
                    ' Each subfolder counts into its own counters, which are then added here.
                    Dim lSubFileCount As Long = 0
                    Dim lSubFolderCount As Long = 0
                    ' Recurses through every level, so the byte total includes nested files.
                    lSize = lSize + DirectorySize(di.FullName, lSubFileCount, lSubFolderCount, True)
                    lFileCount = lFileCount + lSubFileCount
                    lFolderCount = lFolderCount + lSubFolderCount
                Next    '   di
            End If
        Catch Exp As FileNotFoundException
        Catch Exp As Exception
            Return 0
        End Try
        MyFileCount = lFileCount
        MyFolderCount = lFolderCount
        Return lSize
    End Function

    ''' <summary>
    ''' Any existing file is deleted first, so the text replaces the old contents instead of being
    ''' appended, and a CRLF is added after it.
    ''' </summary>
    Function WriteTextToFile(ByVal sText As String, ByVal sFile As String) As Boolean
        WriteTextToFile = False
        Try
            Dim fiThisFile As FileInfo = New FileInfo(sFile)
            If fiThisFile.Exists Then
                fiThisFile.Delete()
            Else
            End If
            Dim sw As StreamWriter = File.CreateText(sFile)
            sw.Write(sText & vbCrLf)
            sw.Flush()
            sw.Close()
            sw = Nothing
            WriteTextToFile = True
        Catch Exp As Exception
            Debug.Print(Exp.Message)
            WriteTextToFile = False
        End Try
    End Function
    ''' <summary>
    ''' The result type depends on the path taken: the Shell or exit-wait value in batch mode, the
    ''' exit code as a string otherwise, the exception message on failure, and Nothing if the batch
    ''' file cannot be written.
    ''' </summary>
    Function RunMyProcess(ByVal sProgram As String, ByVal sParameters As String, _
                               ByVal bWait As Boolean, ByVal AsBatchFile As Boolean, _
                               Optional ByVal sWorkingFolder As String = "", _
                               Optional ByVal iTimeOut As Integer = 0) As Object
        Dim oResult As Object = Nothing
        Dim sBatchFile As String
        Dim sThisText As String
        Dim oProcess As Process
        Dim oStartInfo As ProcessStartInfo
        Dim ExitCode As Integer

        Try
            If AsBatchFile Then
                ' The file name is fixed, so each call overwrites the previous batch file. Without
                ' a timeout (0) the wait has no time limit (-1).
                sBatchFile = System.IO.Path.GetTempPath & "\SnapshotMirror.bat"
                sThisText = sProgram.Trim & " " & sParameters.Trim
                If WriteTextToFile(sThisText, sBatchFile) Then
                    If Path.DirectorySeparatorChar = "/"c Then
                        ' Where paths take "/", /bin/sh runs the batch file, with no CR at its
                        ' line end. As Shell does, 0 means it finished within the wait.
                        File.WriteAllText(sBatchFile, sThisText & vbLf)
                        oStartInfo = New ProcessStartInfo("/bin/sh", DoubleQuoteMyPath(sBatchFile.Replace("\", "/")))
                        oStartInfo.UseShellExecute = False
                        oProcess = Process.Start(oStartInfo)
                        oResult = If(oProcess.WaitForExit(If(iTimeOut > 0, iTimeOut, -1)), 0, oProcess.Id)
                    Else
                        ' Shell with Wait set returns 0 when the batch finishes within the wait,
                        ' otherwise the process ID.
                        oResult = Shell(sBatchFile, AppWinStyle.NormalFocus, True, If(iTimeOut > 0, iTimeOut, -1))
                    End If
                End If
            Else
                ' A direct launch uses the shell, so sProgram may also be a document or a name
                ' found on the search path.
                oStartInfo = New ProcessStartInfo
                oStartInfo.UseShellExecute = True
                ' A program file is named by its full path, so that a path of mixed separators
                ' still finds the program's own .config beside it.
                oStartInfo.FileName = If(File.Exists(sProgram), New FileInfo(sProgram).FullName, sProgram)
                oStartInfo.Arguments = sParameters
                oStartInfo.WindowStyle = ProcessWindowStyle.Normal
                If sWorkingFolder <> "" Then oStartInfo.WorkingDirectory = sWorkingFolder
                oProcess = Process.Start(oStartInfo)
                If bWait Then
                    ' A timeout (in ms) ends a process still running when it runs out.
                    If iTimeOut > 0 AndAlso Not oProcess.WaitForExit(iTimeOut) Then oProcess.Kill()
                    ' Runs after a possible Kill so ExitCode can be read once the process has
                    ' truly ended.
                    oProcess.WaitForExit()
                End If
                ExitCode = oProcess.ExitCode
                oResult = ExitCode.ToString()
            End If
        Catch Exp As Exception
            WriteToLog2(msModuleName, "RunMyProcess", Exp.Message, Erl())
            oResult = Exp.Message
        End Try

        Return oResult
    End Function

    ''' <summary>
    ''' Returns True for a folder that does not exist; an exception on any delete stops the loop,
    ''' leaving the remaining items in place and returning False.
    ''' </summary>
    Public Function ClearMyFolder(ByVal sFolder As String) As Boolean
        '******************************************************************************
        ' Ver.    | Date       | By
        '--------------------------------------------------------------------------------
        ' 15.11.49| 20.10.2014 | Original-Programm
        '******************************************************************************
        Dim di As DirectoryInfo

        ClearMyFolder = False
        Try
            di = New DirectoryInfo(sFolder)
            Dim diSubDir As DirectoryInfo
            Dim diSubDirArray As DirectoryInfo() = Nothing

            If di.Exists Then
                '   First, delete the subdirs.
5:              diSubDirArray = di.GetDirectories()
                For Each diSubDir In diSubDirArray
6:                  diSubDir.Delete(True)
7:              Next
                Dim fi As FileInfo
8:              Dim fiArr As FileInfo() = di.GetFiles()
                '   Now find all the files in the directory.
                For Each fi In fiArr
9:                  fi.Delete()
10:             Next
                ClearMyFolder = True
            Else
                ClearMyFolder = True
            End If
        Catch Exp As Exception
            WriteToLog2(msModuleName, "ClearMyFolder", Exp.Message, Erl())
            ClearMyFolder = False
        End Try
    End Function

    ''' <summary>
    ''' Returns -1 when no drive matches the letter and 0 when reading the drives throws, for
    ''' example on a drive that is not ready.
    ''' </summary>
    Function FreeSpaceOnHD(Optional ByVal sLetter As String = "C") As Long
        Dim i As Integer
        FreeSpaceOnHD = -1
        Try

            For i = 0 To My.Computer.FileSystem.Drives.Count - 1
                ' Drive names take the form "C:\", so the letter is upper-cased and given ":\"
                ' before comparing; "d" matches "D:\".
                If My.Computer.FileSystem.Drives(i).Name.ToUpper = sLetter.ToUpper + ":\" Then
                    FreeSpaceOnHD = My.Computer.FileSystem.Drives(i).TotalFreeSpace
                End If
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
            FreeSpaceOnHD = 0
        End Try
    End Function

    ''' <summary>
    ''' Removes any existing quotes, then adds quotes only when a space appears, so "C:\My Docs"
    ''' comes back quoted and "C:\Docs" comes back bare; a Nothing argument throws inside and
    ''' returns an empty string.
    ''' </summary>
    Function DoubleQuoteMyPath(ByVal sPath As Object) As String
        Try
            Dim sResult As String = ""
            sResult = sPath.ToString.Replace("""", "")
            If sResult.Contains(" ") Then
                sResult = """" & sResult & """"
            End If
            DoubleQuoteMyPath = sResult
        Catch ex As Exception
            Debug.Print(ex.Message)
            DoubleQuoteMyPath = ""
        End Try
    End Function

    ''' <summary>
    ''' Always quotes and doubles every %, so cmd reads "C:\a%b" as the literal path instead of
    ''' expanding a variable; Nothing becomes "".
    ''' </summary>
    Private Function QuoteForBatch(ByVal sPath As String) As String
        If sPath Is Nothing Then sPath = ""
        Return """" & sPath.Replace("""", "").Replace("%", "%%") & """"
    End Function

#Region "API Functions"
    ''' <summary>
    ''' The Unicode entry point passes each path list whole, its inner nulls included.
    ''' </summary>
    Declare Unicode Function SHFileOperation Lib "shell32.dll" _
        Alias "SHFileOperationW" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer

    ''' <summary>
    ''' Sequential Unicode layout lets the marshaller lay out this structure field by field, in the
    ''' form SHFileOperationW expects.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Unicode)>
    Public Structure SHFILEOPSTRUCT
        Public hwnd As IntPtr
        Public wFunc As Integer
        Public pFrom As String
        Public pTo As String
        Public fFlags As Short
        Public fAnyOperationsAborted As Boolean
        Public hNameMaps As Integer
        Public lpszProgressTitle As String
    End Structure
#End Region

End Module
