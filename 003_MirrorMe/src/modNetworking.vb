' Maps network shares to drive letters and removes such mappings through the Windows networking
' functions in mpr.dll. It also finds a free letter for a new mapping. MapDrive fills a
' NETRESOURCE with the share and the letter, then calls WNetAddConnection2 with or without
' credentials. It turns the numeric result into status text. UnmapDrive cancels a connection by
' its local name. FirstAvailableDriveLetter asks DriveLetterAvailable about each letter from C to
' Z in turn and returns it in the same "X:" form MapDrive takes as a local name.
Imports System.IO

Module modNetworking

    ''' <summary>
    ''' The ANSI entry point is used, so the credentials and NETRESOURCE strings go across as ANSI
    ''' text; the credentials as plain strings, so that Nothing goes as a null pointer.
    ''' </summary>
    Public Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (ByRef lpNetResource As NETRESOURCE, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpPassword As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpUserName As String, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' fForce is an Integer, so a Boolean passed in is converted, with True becoming -1.
    ''' </summary>
    Public Declare Function WNetCancelConnection2 Lib "mpr" Alias "WNetCancelConnection2A" (ByVal lpName As String, ByVal dwFlags As Integer, ByVal fForce As Integer) As Integer
    Public Const ForceDisconnect = 1

    'Error messages
    Public Const RESOURCETYPE_DISK As Long = &H1
    ''' <summary>
    ''' These are Windows system error codes that MapDrive compares its result against. Only these
    ''' get their own text; any other code is returned as a number.
    ''' </summary>
    Private Const ERROR_BAD_NETPATH As Long = &H35
    Private Const ERROR_NETWORK_ACCESS_DENIED As Long = &H41
    Private Const ERROR_ACCESS_DENIED As Integer = 5
    Private Const ERROR_INVALID_PASSWORD As Long = &H56
    Private Const ERROR_NETWORK_BUSY As Long = &H36
    Private Const ERROR_DRIVE_ALREADY_IN_USE As Long = &H55
    Private Const ERROR_UNCPATH_UNAVAILABLE As Long = &H43
    Private Const ERROR_LOGON_FAILURE As Integer = 1326

    ''' <summary>
    ''' Field order follows the Win32 NETRESOURCE: four integers, then local name, remote name,
    ''' comment and provider. MapDrive leaves scope, display type, usage and comment at zero or
    ''' Nothing.
    ''' </summary>
    Structure NETRESOURCE
        Dim dwScope As Integer
        Dim dwType As Integer
        Dim dwDisplayType As Integer
        Dim dwUsage As Integer
        Dim lpLocalName As String
        Dim lpRemoteName As String
        Dim lpComment As String
        Dim lpProvider As String
    End Structure


    ''' <summary>
    ''' Returns "True" on success and readable text on a known error. An unlisted error comes back
    ''' as its number in text, and an exception gives "". Callers must compare against the string
    ''' "True". sStatus receives the same text.
    ''' </summary>
    Public Function MapDrive(ByVal DriveLetter As String, _
                                ByVal UNCPath As String, _
                                Optional ByVal strUsername As String = Nothing, _
                                Optional ByVal strPassword As String = Nothing, _
                                Optional ByRef sStatus As String = "") As String

        Dim sRetVal As String = ""
        Dim lMapResult As Integer

        Try

            Dim net As New NETRESOURCE

            net.lpRemoteName = UNCPath
            net.lpLocalName = DriveLetter
            ' With no provider given, Windows chooses one from the remote name.
            net.lpProvider = Nothing
            net.dwType = RESOURCETYPE_DISK

            'Make the network connection
            If (strUsername = "" And strPassword = "") Or (strUsername = "None" And strPassword = "None") Then
                ' Blank credentials, or the literal "None" for both, pass Nothing, so the
                ' connection uses the default user context. VB treats Nothing as equal to "", so
                ' the optional arguments left at Nothing also come here. A pair where only one
                ' value is blank or "None" takes the Else branch unchanged.
                lMapResult = WNetAddConnection2(net, Nothing, Nothing, 0)
            Else
                lMapResult = WNetAddConnection2(net, strPassword, strUsername, 0)
            End If


            'Display the result of the connection
            If (lMapResult = 0) Then

                sRetVal = "True"
            Else
                Select Case lMapResult

                    Case ERROR_BAD_NETPATH
                        sRetVal = "Bad path could not connect to " & UNCPath

                    Case ERROR_INVALID_PASSWORD
                        sRetVal = "Invalid password could not connect to " & UNCPath

                    Case ERROR_NETWORK_ACCESS_DENIED
                        sRetVal = "Network access denied could not connect to " & UNCPath

                    Case ERROR_NETWORK_BUSY
                        sRetVal = "Network busy could not connect to " & UNCPath

                    Case ERROR_DRIVE_ALREADY_IN_USE
                        sRetVal = "Local drive is already in use"

                    Case ERROR_UNCPATH_UNAVAILABLE
                        sRetVal = UNCPath & " is not reachable"

                    Case ERROR_LOGON_FAILURE
                        sRetVal = UNCPath & " Logon Failure"

                    Case Else
                        sRetVal = lMapResult
                End Select

            End If

        Catch ex As Exception
            Debug.Print(ex.Message)

        End Try

        ' When the caller omits sStatus, the assignment goes to a temporary and is lost; the
        ' return value still carries the text.
        sStatus = sRetVal
        Return sRetVal

    End Function

    ''' <summary>
    ''' Cancels by the local name as given, e.g. "Z:", with dwFlags 0 and a nonzero force flag. That
    ''' flag asks Windows to drop the connection even with files open. Any nonzero result gives
    ''' False.
    ''' </summary>
    Public Function UnmapDrive(ByVal DriveLetter As String) As Boolean

        Dim lMapResult As Long
        lMapResult = WNetCancelConnection2(DriveLetter, 0, True)
        Return lMapResult = 0

    End Function

    ''' <summary>
    ''' Takes a root such as "e:\" and compares it against every drive Windows reports, mapped
    ''' network drives included. ToUpper on both names lets "e:\" match "E:\". Any match gives
    ''' False, and so does an exception, such as one for an invalid drive name.
    ''' </summary>
    Private Function DriveLetterAvailable(ByVal sLetter As String) As Boolean

        Dim bRetVal As Boolean = True

        Try

            Dim diNew As New DriveInfo(sLetter)
            Dim aDrives() As DriveInfo = DriveInfo.GetDrives
            For Each d As DriveInfo In aDrives
                If d.Name.ToUpper = diNew.Name.ToUpper Then
                    bRetVal = False
                End If
            Next

        Catch ex As Exception
            Debug.Print(ex.Message)
            bRetVal = False
        End Try

        Return bRetVal

    End Function

    ''' <summary>
    ''' Tests C through Z in order; A and B are never offered. For example, with C, D and E in use,
    ''' the F test is the first true one and "F:" comes back. If every letter is taken, the empty
    ''' string is returned, so callers must check for "" before mapping.
    ''' </summary>
    Public Function FirstAvailableDriveLetter() As String

        Dim sRetVal As String = ""

        Try

            'go trough the alphabet
            If DriveLetterAvailable("c:\") Then
                sRetVal = "C:"
                Return sRetVal
            End If

            If DriveLetterAvailable("d:\") Then
                sRetVal = "D:"
                Return sRetVal
            End If

            If DriveLetterAvailable("e:\") Then
                sRetVal = "E:"
                Return sRetVal
            End If

            If DriveLetterAvailable("f:\") Then
                sRetVal = "F:"
                Return sRetVal
            End If

            If DriveLetterAvailable("g:\") Then
                sRetVal = "G:"
                Return sRetVal
            End If

            If DriveLetterAvailable("h:\") Then
                sRetVal = "H:"
                Return sRetVal
            End If

            If DriveLetterAvailable("i:\") Then
                sRetVal = "I:"
                Return sRetVal
            End If

            If DriveLetterAvailable("j:\") Then
                sRetVal = "J:"
                Return sRetVal
            End If

            If DriveLetterAvailable("k:\") Then
                sRetVal = "K:"
                Return sRetVal
            End If

            If DriveLetterAvailable("l:\") Then
                sRetVal = "L:"
                Return sRetVal
            End If

            If DriveLetterAvailable("m:\") Then
                sRetVal = "M:"
                Return sRetVal
            End If

            If DriveLetterAvailable("n:\") Then
                sRetVal = "N:"
                Return sRetVal
            End If

            If DriveLetterAvailable("o:\") Then
                sRetVal = "O:"
                Return sRetVal
            End If

            If DriveLetterAvailable("p:\") Then
                sRetVal = "P:"
                Return sRetVal
            End If

            If DriveLetterAvailable("q:\") Then
                sRetVal = "Q:"
                Return sRetVal
            End If

            If DriveLetterAvailable("r:\") Then
                sRetVal = "R:"
                Return sRetVal
            End If

            If DriveLetterAvailable("s:\") Then
                sRetVal = "S:"
                Return sRetVal
            End If

            If DriveLetterAvailable("t:\") Then
                sRetVal = "T:"
                Return sRetVal
            End If

            If DriveLetterAvailable("u:\") Then
                sRetVal = "U:"
                Return sRetVal
            End If

            If DriveLetterAvailable("v:\") Then
                sRetVal = "V:"
                Return sRetVal
            End If

            If DriveLetterAvailable("w:\") Then
                sRetVal = "W:"
                Return sRetVal
            End If

            If DriveLetterAvailable("x:\") Then
                sRetVal = "X:"
                Return sRetVal
            End If

            If DriveLetterAvailable("y:\") Then
                sRetVal = "Y:"
                Return sRetVal
            End If

            If DriveLetterAvailable("z:\") Then
                sRetVal = "Z:"
                Return sRetVal
            End If


        Catch ex As Exception
            Debug.Print(ex.Message)
            sRetVal = ""
        End Try

        Return sRetVal

    End Function


End Module
