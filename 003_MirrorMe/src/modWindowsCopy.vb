Module modWindowsCopy

    ''' <summary>
    ''' Field order and sizes follow the shell's SHFILEOPSTRUCT: the window and the name mappings
    ''' are pointers, wFunc a UINT and fFlags a WORD.
    ''' </summary>
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Unicode)>
    Public Structure SHFILEOPSTRUCT
        Dim hWnd As IntPtr
        Dim wFunc As Integer
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAborted As Boolean
        Dim hNameMaps As IntPtr
        Dim sProgress As String
    End Structure

    ''' <summary>
    ''' Values match the shell's FO_ operation codes 1 to 4.
    ''' </summary>
    Public Enum CopyOperation_Enum
        MOVE_o = 1
        COPY_o = 2
        DELETE_o = 3
        RENAME_o = 4
    End Enum

    ''' <summary>
    ''' Bit values, combined with Or into fFlags.
    ''' </summary>
    Public Enum CopyFlags_enum
        MultipleDestinationFiles_f = &H1
        ConfirmMouse_f = &H2
        Silent_f = &H4
        RenameCollision_f = &H8
        NoConfirmation_f = &H10
        ShowMappingHandle_f = &H20
        NoRecurseParse_f = &H8000
    End Enum

    Public Enum NameMappings_Enum
        AllowUndo_nm = &H40
        FilesOnly_nm = &H80
        SimpleProgress_nm = &H100
        NoConfirmMakeDir_nm = &H200
        NoErrorUI_nm = &H400
        NoRecursion_nm = &H1000
        NoCopySecurityAttributes_nm = &H800
        NoConnectedElements_nm = &H2000
        ShowNukeWarking_nm = &H4000
    End Enum

    Public Declare Unicode Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationW" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer

    Const MAX_PATH = 260&

    Private msModuleName As String = "modWindowsCopy"

    ''' <summary>
    ''' Copies through the Windows shell. True when the shell reports success and nothing was
    ''' aborted. Exceptions are logged through WriteToLog2 and never reach the caller.
    ''' </summary>
    Public Function WindowsCopy(ByVal sSource As String, _
                                ByVal sDestination As String) As Boolean

        Dim bRetVal As Boolean = False

        Try
            Dim copyfile As SHFILEOPSTRUCT

            ' Makes frmMain the owner of any shell progress or error dialogs.
            copyfile.hWnd = frmMain.Handle
            copyfile.wFunc = CopyOperation_Enum.COPY_o
            ' Each list ends with a double null, as the shell expects.
            copyfile.pFrom = sSource + vbNullChar + vbNullChar
            ' fFlags stays 0, so the shell shows its usual progress and confirmation prompts.
            copyfile.pTo = sDestination + vbNullChar + vbNullChar

            bRetVal = SHFileOperation(copyfile) = 0 AndAlso Not copyfile.fAborted

        Catch ex As Exception
            Call WriteToLog2(msModuleName, "WindowsCopy", ex.Message, Erl)
        End Try

        Return bRetVal

    End Function

End Module
