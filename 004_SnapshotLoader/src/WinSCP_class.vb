Imports WinSCP

''' <summary>
''' One WinSCP session to the VMware host: connect, then download files one by one.
''' </summary>
Public Class WinSCP_class

    ''' <summary>
    ''' Used only as the module name passed to every WriteToErrorLog call in this class.
    ''' </summary>
    Private msModuleName As String = "WinSCP_class"

    ''' <summary>
    ''' Built once in New and reused by each reconnect, so host, credentials, protocol and
    ''' fingerprint stay fixed for the object's life.
    ''' </summary>
    Private moSessionOptions As SessionOptions
    ''' <summary>
    ''' Nothing until ConnectToServer opens a session, and set back to Nothing when opening fails,
    ''' so Connected then reads False.
    ''' </summary>
    Private moSession As Session

    ''' <summary>
    ''' sPort is the SSH port, empty for the protocol's default; iProtocol is the index of
    ''' cboWinSCPProtocol: 0 SFTP, 1 SCP.
    ''' </summary>
    Public Sub New(ByVal sHost As String, ByVal sUser As String, ByVal sPassword As String,
                   ByVal sFingerPrint As String, ByVal sPort As String, ByVal iProtocol As Integer)
        moSessionOptions = New SessionOptions
        With moSessionOptions
            .Protocol = If(iProtocol = 1, Protocol.Scp, Protocol.Sftp)
            .HostName = sHost
            ' An empty port box gives 0, which leaves WinSCP on the protocol's default port.
            .PortNumber = CInt(MakeZeroIfNull(sPort, 0))
            .UserName = sUser
            .Password = sPassword
            .SshHostKeyFingerprint = sFingerPrint
        End With
    End Sub

    Public ReadOnly Property Connected As Boolean
        Get
            Return moSession IsNot Nothing AndAlso moSession.Opened
        End Get
    End Property

    Public Function ConnectToServer() As Boolean
        Dim bReturn As Boolean = False
        Try
            ' Any earlier session is disposed first, so each connect starts from a fresh Session
            ' with the stored options.
            If moSession IsNot Nothing Then moSession.Dispose()
            moSession = New Session
            moSession.Open(moSessionOptions)
            bReturn = True
        Catch ex As Exception
            moSession = Nothing
            modProgram.WriteToErrorLog(msModuleName, "ConnectToServer", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    Public Function DownloadUsingWinSCP(ByVal sRemoteFile As String, ByVal sLocalFile As String) As Boolean
        Dim bReturn As Boolean = False
        Try
            ' After a failed reconnect moSession is Nothing, so GetFiles throws; the catch logs it
            ' and the result stays False.
            If Not Connected Then ConnectToServer()
            Dim oResult As TransferOperationResult = moSession.GetFiles(sRemoteFile, sLocalFile)
            ' IsSuccess is False when any file failed; each failure is logged on its own with the
            ' remote path.
            bReturn = oResult.IsSuccess
            For Each ex As Exception In oResult.Failures
                modProgram.WriteToErrorLog(msModuleName, "DownloadUsingWinSCP", sRemoteFile & ": " & ex.Message, Erl)
            Next
        Catch ex As Exception
            modProgram.WriteToErrorLog(msModuleName, "DownloadUsingWinSCP", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

End Class
