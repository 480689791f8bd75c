''' <summary>
''' Shows a block of text in a window: LoadTheForm puts the text in txtText, moves the caret to the
''' start, shows the form modelessly and returns True, or logs the exception message under
''' msModuleName and returns False. The Cancel button closes the form.
''' </summary>
Public Class frmViewer
    Private msModuleName As String = "frmViewer"
    Private Sub frmViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Function LoadTheForm(sText As String) As Boolean
        LoadTheForm = False

        Try
            txtText.Text = sText
            txtText.SelectionStart = 0
            Me.Show()
            LoadTheForm = True

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)

        End Try
    End Function

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
