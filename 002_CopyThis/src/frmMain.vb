Public Class frmMain
    Dim msModuleName As String = "frmMain"

#Region "DESIGNER VARIABLES"

    Private Const FOF_NOCONFIRMATION As Integer = &H10

    Public Enum NameMappings_Enum
        AllowUndo_nm = &H40                 ' Enable undo using name mappings.
        FilesOnly_nm = &H80                 ' Include only files in the name mapping object (to prevent directories from being included).
        SimpleProgress_nm = &H100           ' Minimized dialog to prevent the display of individual file names.
        NoConfirmMakeDir_nm = &H200         ' Do not confirm the creation of a new directory during a copy, move, or rename operation. For example, if a user is renaming a file to a folder that does not yet exist, the system can create the folder automatically. 
        NoErrorUI_nm = &H400                ' Do not display a dialog to the user if an error occurs.
        NoCopySecurityAttributes_nm = &H800 ' Do not copy the security attributes of the file.
        NoRecursion_nm = &H1000             ' Do not recursively copy or move the contents of source directories.
        NoConnectedElements_nm = &H2000     ' Do not copy or move connected files as a group. Only move the specified files.
        ShowNukeWarking_nm = &H4000         ' Display a warning dialog box before deleting files.
    End Enum
    Public Enum CopyExitCode_Enum As Integer
        Worked_e = 0
        NotEnoughSpace = 124
        Failed_e = 200
    End Enum
    Private Enum FO_Func As Short
        FO_COPY = &H2
        FO_DELETE = &H3
        FO_MOVE = &H1
        FO_RENAME = &H4
        FOF_ALLOWUNDO = &H40
        FOF_NOCONFIRMATION = &H10   ' Don't prompt the user.
    End Enum
    Public Enum CopyFlags_enum
        'MultipleDestinationFiles
        MultipleDestinationFiles_f = &H1
        'ConfirmMouse
        ConfirmMouse_f = &H2
        'Silent
        Silent_f = &H4
        'RenameCollision
        RenameCollision_f = &H8
        'NoConfirmation
        NoConfirmation_f = &H10
        'ShowMappingHandle
        ShowMappingHandle_f = &H20
        'NoRecurseParse
        NoRecurseParse_f = &H8000
    End Enum
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Unicode)>
    Public Structure SHFILEOPSTRUCT
        Public hwnd As IntPtr
        Public wFunc As IntPtr ' /* Copy Mode */
        Public pFrom As String
        Public pTo As String
        Public fFlags As Short
        Public fAnyOperationsAborted As Boolean
        Public hNameMappings As IntPtr
        Public lpszProgressTitle As String
    End Structure
    Private Declare Unicode Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationW" (ByRef lpFileOp As SHFILEOPSTRUCT) As IntPtr

#End Region

#Region "GLOBAL VARIABLES"

    Dim moCopyThread As System.Threading.Thread = Nothing
    Dim RST As CopyExitCode_Enum
    Dim FLOP As SHFILEOPSTRUCT
    Public sErrorLogFile As String = My.Application.Info.DirectoryPath & "\ErrorLog.txt"

#End Region

    ''' <summary>
    ''' Copies every source line to the target through the shell. It returns True once the worker
    ''' thread finishes, whatever the shell reported. The shell's code, or Failed_e when the call
    ''' itself throws, is in RST, and it becomes the process exit code.
    ''' </summary>
    Public Function WindowsCopyMyFile() As Boolean
        Dim b As Boolean = False
        Try
            FLOP = New SHFILEOPSTRUCT()
            FLOP.hwnd = Me.Handle
            FLOP.wFunc = CType(CInt(FO_Func.FO_COPY), IntPtr)
            ' The two bits are distinct, so adding them equals Or: &H200 + &H10 = &H210 (528),
            ' which fits in a Short.
            FLOP.fFlags = CShort(NameMappings_Enum.NoConfirmMakeDir_nm + FOF_NOCONFIRMATION)
            ' Each line of the box becomes one null-terminated path, and the extra null ends the
            ' list, since the shell expects a double-null-terminated list. For example "C:\a" CRLF
            ' "C:\b" is sent as "C:\a\0C:\b\0\0".
            FLOP.pFrom = txtSource.Text.Replace(vbCrLf, vbNullChar) & vbNullChar
            FLOP.pTo = txtTarget.Text.Replace(vbCrLf, vbNullChar) & vbNullChar
            ' FLOP must be filled in before the thread starts, because the worker reads it.
            moCopyThread = New System.Threading.Thread(AddressOf ExecuteMyCopyCommand)
            moCopyThread.Start()
            ' Pumps window messages while waiting so the form keeps repainting. RST is only read
            ' after the thread has ended.
            While moCopyThread.IsAlive
                My.Application.DoEvents()
            End While
            b = True
            Environment.ExitCode = RST
            txtResult.Text = txtResult.Text & RST & vbCrLf
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "WindowsCopyMyFile", Erl, ex.Message)
            txtResult.Text = txtResult.Text & ex.Message & vbCrLf
            b = False
        End Try
        Return b
    End Function
    Private Sub ExecuteMyCopyCommand()
        Try
            ' Any return value is kept as is, even one with no name in the enum.
            RST = CType(CInt(SHFileOperation(FLOP)), CopyExitCode_Enum)
        Catch ex As Exception
            Debug.Print(ex.Message)
            RST = CopyExitCode_Enum.Failed_e
            ' The box belongs to the form's thread, which pumps messages until this thread ends.
            Me.Invoke(New MethodInvoker(Sub() txtResult.Text = txtResult.Text & ex.Message & vbCrLf))
        End Try
    End Sub
    Public Function WriteToErrorLog(ByVal MyFormName As String, ByVal MyRoutine As String, ByVal LineNumber As Integer, ByVal sText As String) As Boolean
        Dim b As Boolean = False
        Try
            Dim sMsg As String = ""
            sMsg &= "Error Logged on " & Format(Now, "yyyy/MM/dd HH:mm:ss") & vbCrLf
            sMsg &= "From EXE:" & vbTab & My.Application.Info.AssemblyName.ToString & vbCrLf
            sMsg &= "From FORM:" & vbTab & MyFormName & vbCrLf
            sMsg &= "Routine: " & vbTab & MyRoutine & vbCrLf
            sMsg &= "Line Number: " & vbTab & LineNumber & vbCrLf
            sMsg &= "Error: " & vbTab & sText & vbCrLf
            sMsg &= "===============================================================" & vbCrLf
            sMsg &= " " & vbCrLf
            Dim objStreamWriter As System.IO.StreamWriter
            Dim mFileInfo As New System.IO.FileInfo(sErrorLogFile)
            ' Appends to an existing log, otherwise creates it next to the executable.
            If mFileInfo.Exists Then
                objStreamWriter = System.IO.File.AppendText(sErrorLogFile)
            Else
                objStreamWriter = System.IO.File.CreateText(sErrorLogFile)
            End If
            objStreamWriter.Write(sMsg & vbCrLf)
            objStreamWriter.Flush()
            objStreamWriter.Close()
            objStreamWriter = Nothing
            b = True
        Catch ex As Exception
            Debug.Print(ex.Message)
            b = False
        End Try
        Return b
    End Function
    ''' <summary>
    ''' On any error it logs and returns what was read so far, often an empty string, instead of
    ''' throwing.
    ''' </summary>
    Public Function ReadMyFile(ByVal sFile As String) As String
        ' Quotes are removed so a quoted path still resolves.
        sFile = sFile.Replace("""", "")
        Dim s As String = ""
        Try
            'read in the file
            Dim iSlash As Integer = InStrRev(sFile, "\")
            ' InStrRev is 1-based, so the folder keeps its trailing backslash and the rest is the
            ' file name or pattern. For example, "C:\logs\*.txt" gives iSlash 8, folder "C:\logs\"
            ' and pattern "*.txt". A name without a folder is looked up in the current folder.
            Dim oInfo As New System.IO.DirectoryInfo(If(iSlash = 0, ".", sFile.Substring(0, iSlash)))
            Dim sFileName As String = sFile.Substring(iSlash)
            Dim colFiles As System.IO.FileInfo() = oInfo.GetFiles(sFileName)
            Dim oFile As System.IO.FileInfo
            ' When the pattern matches several files, their contents are joined in the order
            ' GetFiles returns them.
            For Each oFile In colFiles
                Using sr As New System.IO.StreamReader(oFile.FullName)
                    s &= sr.ReadToEnd()
                End Using
            Next
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "ReadMyFile", Erl, ex.Message & ", File: " & sFile)
        End Try
        Return s
    End Function
    ''' <summary>
    ''' Reads one exact path with no pattern matching. On error it returns an empty string.
    ''' </summary>
    Public Function ReadMyFile2(ByVal sFile As String) As String
        sFile = sFile.Replace("""", "")
        Dim s As String = ""
        Try
            s = System.IO.File.ReadAllText(sFile)
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "ReadMyFile2", Erl, ex.Message & ", File: " & sFile)
        End Try
        Return s
    End Function
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Text = My.Application.Info.AssemblyName & ", v." & My.Application.Info.Version.ToString
            ' A missing setting yields an empty box.
            txtSource.Text = GetSetting("SnapshotLoader", "Copy", "Source", "")
            txtTarget.Text = GetSetting("SnapshotLoader", "Copy", "Target", "")
            lblLineCountSource.Text = "Line Count: " & txtSource.Lines.Length
            lblLineCountTarget.Text = "Line Count: " & txtTarget.Lines.Length
            ' Only exactly one argument, "AUTO" in any letter case, runs the copy and closes the
            ' form. Any other command line just shows the form.
            If My.Application.CommandLineArgs.Count = 1 Then
                If My.Application.CommandLineArgs(0).ToString.ToUpper = "AUTO" Then
                    If WindowsCopyMyFile() = True Then
                    End If
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, "frmMain_Load", Erl, ex.Message)
        End Try
    End Sub
    Private Sub SetLineCount()
    End Sub
    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
        ' WindowsCopyMyFile appends to the result box, so each click starts it empty.
        txtResult.Text = ""
        If WindowsCopyMyFile() = True Then
        End If
    End Sub
End Class
