' Declares the loader form's default settings and its construction and cleanup; the constructor
' builds the designer controls, and Dispose frees them before disposing the base form.
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.ServiceProcess
Imports Microsoft.VisualBasic
Imports WinSCP

Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form

    'variables
    Private msModuleName As String = "frmLoader"

    Private msBackupResult As String = ""

    ''' <summary>
    ''' 21600000 ms is 6 × 60 × 60 × 1000.
    ''' </summary>
    Private iTimeOut As Integer = 21600000 '6 hours

    'Mirror data

    Private ReturnedErrorCode As String = ""

    Private mlMirrorSeconds As Long = 0

    Private iMinuteToCheckForUpdate As Integer = 0

    ''' <summary>
    ''' Resolved once, in the application's directory.
    ''' </summary>
    Private msEmailSettingsPath As String = My.Application.Info.DirectoryPath & "\SmtpSettings.ini"

    ''' <summary>
    ''' 3600 seconds is one hour.
    ''' </summary>
    Private iCheckInSeconds As Integer = 3600

    Private bStopTheClose As Boolean = True

    Private iRetryCount As Integer = 5

    Private mbEnableEmailDefaults As Boolean = False

    Private miResetCount As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Finally still disposes the base form if releasing the components throws.
            If disposing AndAlso Not components Is Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
