' Stand-in for the WinSCP .NET assembly (WinSCPnet.dll), which no package registry here serves: only
' the members SnapshotLoader's WinSCP_class calls, doing the real SFTP and SCP transfers through
' the SSH.NET package, and refusing a host whose key does not match SshHostKeyFingerprint.
Imports Renci.SshNet
Imports Renci.SshNet.Common

Public Enum Protocol
    Sftp = 0
    Scp = 1
End Enum

Public Class SessionOptions
    Public Property Protocol As Protocol = Protocol.Sftp
    Public Property HostName As String = ""
    ''' <summary>0 takes the protocol's default, 22.</summary>
    Public Property PortNumber As Integer = 0
    Public Property UserName As String = ""
    Public Property Password As String = ""
    ''' <summary>"&lt;key type&gt; &lt;bits&gt; &lt;base64 SHA-256 of the key&gt;", as WinSCP shows it.</summary>
    Public Property SshHostKeyFingerprint As String = ""
End Class

Public Class TransferOperationResult
    Public ReadOnly Property Failures As New List(Of Exception)
    Public ReadOnly Property IsSuccess As Boolean
        Get
            Return Failures.Count = 0
        End Get
    End Property
End Class

Public Class Session
    Implements IDisposable

    Private moClient As BaseClient
    Private moOptions As SessionOptions

    Public ReadOnly Property Opened As Boolean
        Get
            Return moClient IsNot Nothing AndAlso moClient.IsConnected
        End Get
    End Property

    ''' <summary>Connects and logs in; throws SessionRemoteException when the host key or the login is refused.</summary>
    Public Sub Open(ByVal sessionOptions As SessionOptions)
        moOptions = sessionOptions
        Dim iPort As Integer = If(sessionOptions.PortNumber = 0, 22, sessionOptions.PortNumber)
        If sessionOptions.Protocol = Protocol.Scp Then
            moClient = New ScpClient(sessionOptions.HostName, iPort, sessionOptions.UserName, sessionOptions.Password)
        Else
            moClient = New SftpClient(sessionOptions.HostName, iPort, sessionOptions.UserName, sessionOptions.Password)
        End If
        AddHandler moClient.HostKeyReceived, AddressOf CheckHostKey
        Try
            moClient.Connect()
        Catch ex As Exception
            moClient.Dispose()
            moClient = Nothing
            Throw New SessionRemoteException(ex.Message, ex)
        End Try
    End Sub

    Private Sub CheckHostKey(ByVal sender As Object, ByVal e As HostKeyEventArgs)
        Dim asExpected() As String = moOptions.SshHostKeyFingerprint.Trim.Split(" "c)
        Dim sActual As String = Convert.ToBase64String(System.Security.Cryptography.SHA256.Create().ComputeHash(e.HostKey)).TrimEnd("="c)
        e.CanTrust = asExpected.Length >= 2 AndAlso asExpected(0) = e.HostKeyName AndAlso
            asExpected(asExpected.Length - 1).TrimEnd("="c) = sActual
    End Sub

    ''' <summary>Downloads one remote file to a local file; a failure lands in the result, not as an exception.</summary>
    Public Function GetFiles(ByVal remotePath As String, ByVal localPath As String) As TransferOperationResult
        Dim oResult As New TransferOperationResult
        Try
            If TypeOf moClient Is SftpClient Then
                Using oFile As IO.FileStream = IO.File.Create(localPath)
                    DirectCast(moClient, SftpClient).DownloadFile(remotePath, oFile)
                End Using
            Else
                DirectCast(moClient, ScpClient).Download(remotePath, New IO.FileInfo(localPath))
            End If
        Catch ex As Exception
            oResult.Failures.Add(New SessionRemoteException(ex.Message, ex))
            If IO.File.Exists(localPath) Then IO.File.Delete(localPath)
        End Try
        Return oResult
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If moClient IsNot Nothing Then moClient.Dispose()
        moClient = Nothing
    End Sub
End Class

Public Class SessionRemoteException
    Inherits Exception
    Public Sub New(ByVal sMessage As String, ByVal oInner As Exception)
        MyBase.New(sMessage, oInner)
    End Sub
End Class
