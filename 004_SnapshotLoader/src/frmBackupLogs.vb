''' <summary>
''' Lists the .txt files in the application's Logs folder and shows the contents of a chosen one.
''' Loading the form or pressing refresh rebuilds the list view, giving each file four columns:
''' name, creation time, last-write time and full path. Selecting a row copies its path and dates
''' into the text boxes, then reads that path into the log box; the reload button rereads it. Each
''' step's exceptions go to the error log instead of being raised.
''' </summary>
Public Class frmBackupLogs
    Private msModuleName As String = "frmBackupLogs"
    Private Sub frmBackupLogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LoadTheList()
    End Sub
    Private Sub LoadTheList()
        Try
            Dim DirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(gsAppPath & "\Logs")
            If DirInfo.Exists = True Then
                ListView1.Items.Clear()
                For Each foundFile As System.IO.FileInfo In DirInfo.GetFiles("*.txt")
                    Dim lst As New ListViewItem
                    lst.Text = foundFile.Name
                    ' This fixed-width, largest-unit-first format means text order matches time
                    ' order. For example, "2023-01-05 09:30" comes before "2023-01-12 08:00".
                    lst.SubItems.Add(Format(foundFile.CreationTime, "yyyy-MM-dd HH:mm"))
                    lst.SubItems.Add(Format(foundFile.LastWriteTime, "yyyy-MM-dd HH:mm"))
                    ' The full path is kept as sub-item 3 so that a selected row can later be read
                    ' from disk.
                    lst.SubItems.Add(foundFile.FullName)
                    ListView1.Items.Add(lst)
                Next
            End If
            lblListCount.Text = ListView1.Items.Count
            ' The list is re-sorted on column 1, the creation time, after every reload.
            Call SortMyListViewByColumn2(ListView1, 1, False, True)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheList", ex.Message, CLng(Erl()))
        End Try
    End Sub

    Private Sub btnRefreshTheList_Click(sender As Object, e As EventArgs) Handles btnRefreshTheList.Click
        Call LoadTheList()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            If ListView1.SelectedItems.Count > 0 Then
                Dim lst As ListViewItem = ListView1.SelectedItems(0)
                ' The sub-item indices depend on the column order built in LoadTheList. If those
                ' columns are reordered, these lines must change too.
                txtLogPath.Text = lst.SubItems(3).Text
                txtDateCreated.Text = lst.SubItems(1).Text
                txtDateModified.Text = lst.SubItems(2).Text
                Call ReloadTheLog()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ListView1_SelectedIndexChanged", ex.Message, CLng(Erl()))
        End Try
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        Call ReloadTheLog()
    End Sub

    ''' <summary>
    ''' Reads the log named in txtLogPath into txtLog.
    ''' </summary>
    Private Sub ReloadTheLog()
        Try
            ' The path comes from the text box, not the list. A path edited by hand is therefore
            ' read as typed.
            txtLog.Text = System.IO.File.ReadAllText(txtLogPath.Text)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReloadTheLog", ex.Message, CLng(Erl()))
        End Try
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        Call SortMyListViewByColumn2(ListView1, e.Column, False, False)
    End Sub
End Class
