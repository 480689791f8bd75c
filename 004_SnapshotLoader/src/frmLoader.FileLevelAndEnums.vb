' Event handlers for the file-level copy tab and the email settings, plus enums used elsewhere in
' the form. Browsing stores the chosen target folder in gsFileLevel_Target, and removing source
' folders refreshes the folder count. Both copy commands go through DoFileLevelCopyNow, with a
' flag that limits copying to the selected rows. Errors are written to the error log with the
' module and procedure name rather than shown to the user.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Threading

Partial Public Class frmLoader
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "File Level"

    Private Sub cmdFileLevel_BrowseFolder_Click(sender As Object, e As EventArgs) Handles cmdFileLevel_BrowseFolder.Click
        Const mcProcName As String = "cmdFileLevel_BrowseFolder_Click"
        Try
            Dim obj As New FolderBrowserDialog
            ' The global is read from the textbox after the browse call, so it holds whatever the
            ' textbox shows once the dialog closes.
            Call BrowseMyFolder2(obj, txtFileLevelTargetFolder.Text)
            gsFileLevel_Target = txtFileLevelTargetFolder.Text
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, mcProcName, ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdFileLevel_RemoveFolder_Click(sender As Object, e As EventArgs) Handles cmdFileLevel_RemoveFolder.Click
        Const mcProcName As String = "cmdFileLevel_RemoveFolder_Click"

        Try
            If lstFileLevelSourceFolders.SelectedItems.Count > 0 Then
                For Each selectedItem As ListViewItem In lstFileLevelSourceFolders.SelectedItems
                    selectedItem.Remove()
                Next
                ' The count is refreshed once, after all selected rows are gone, and only when at
                ' least one row was selected.
                SetFileLevelFolderCount()
            End If
        Catch ex As Exception
            Call WriteToErrorLog(msModuleName, mcProcName, ex.Message, Erl)
        End Try
    End Sub

    Private Sub CopySelectedOnlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopySelectedOnlyToolStripMenuItem.Click
        ' Nothing runs with an empty selection; True limits the copy to the selected rows.
        If lstFileLevelSourceFolders.SelectedItems.Count > 0 Then Call DoFileLevelCopyNow(True) 'Copy selected Task(s) Only - for testing purposes
    End Sub

    Private Sub cmdFileLevelCopyNow_Click(sender As Object, e As EventArgs) Handles cmdFileLevelCopyNow.Click
        Call DoFileLevelCopyNow(False) 'Copy ALL Tasks - Scheduled
    End Sub

    Private Sub CancelToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CancelToolStripMenuItem1.Click
        Call Wait(0)
    End Sub

    Private Sub chkRescan_CheckedChanged(sender As Object, e As EventArgs) Handles chkRescan.CheckedChanged
    End Sub

#End Region

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub Label10_DoubleClick(sender As Object, e As EventArgs) Handles Label10.DoubleClick
        Call ShowOrHidePassword(txtSmtpPassword)
    End Sub

    Private Sub txtSmtpServer_TextChanged(sender As Object, e As EventArgs) Handles txtSmtpServer.TextChanged

    End Sub

    Private Sub cmdSendEmail_Click(sender As Object, e As EventArgs) Handles cmdSendEmail.Click
        Call SendEmailNowUsingNewFunction()
    End Sub

    Private Sub cmdWindowsScheduler_Refresh_Click(sender As Object, e As EventArgs) Handles cmdWindowsScheduler_Refresh.Click

    End Sub

    ''' <summary>
    ''' Named exit codes for comparing a copy result, with zero meaning success.
    ''' </summary>
    Public Enum CopyExitCode_Enum
        Worked_e = 0
        NotEnoughSpace = 124
        TargetNotAvailable = 1223
        NetworkPathUnreachable = 53
    End Enum

    ''' <summary>
    ''' No explicit values, so ToBeCopied_e is 0 and ToBeDeleted_e is 1.
    ''' </summary>
    Private Enum Function_e
        ToBeCopied_e
        ToBeDeleted_e
    End Enum

    ''' <summary>
    ''' Column indexes for the task list starting at 0, so each member's value is its position; for
    ''' example Status_e is 10 and BackupLog is 12.
    ''' </summary>
    Private Enum ListCol_e
        Enable_e = 0
        TaskName_e
        Set_e
        Type_e
        RunOn_e
        Week_e
        RunAt_e
        StartOn_e
        NextRun_e
        LastRun_e
        Status_e
        pID_e
        BackupLog
    End Enum

    ''' <summary>
    ''' File list column indexes, from FileName at 0 to Updated at 7.
    ''' </summary>
    Private Enum ListColumns_enum
        FileName = 0
        FileSize
        CreationDate
        ModificationDate
        FullPath
        RelativePath
        Action
        Updated
    End Enum

End Class
