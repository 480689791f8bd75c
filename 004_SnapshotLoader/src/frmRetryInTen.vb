''' <summary>
''' Shows a modal countdown dialog with a message and reports whether the caller should retry.
''' LoadTheForm resets the count and the shared mOk flag, starts the timer, and blocks in
''' ShowDialog. The tick handler, Retry and Cancel each set mOk before closing, and LoadTheForm
''' returns it. Letting the count reach zero counts as choosing Retry.
''' </summary>
Public Class frmRetryInTen

    Private msModuleName As String = "frmRetryInTen"

    Private iSeconds As Integer = 10
    Private mOk As Boolean = False

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            ' The timer stays off while the tick runs and is re-enabled only if seconds remain, so
            ' it stops at zero.
            Timer1.Enabled = False
            iSeconds = iSeconds - 1
            lblSeconds.Text = iSeconds
            Me.Refresh()

            If iSeconds <= 0 Then
                mOk = True
                Me.Close()
            Else
                Timer1.Enabled = True
            End If

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "Timer1_Tick", ex.Message, Erl)
        End Try
    End Sub

    Public Function LoadTheForm(ByVal sText As String, ByVal CallingForm As System.Windows.Forms.Form) As Boolean
        Dim bReturn As Boolean = False
        Try
            iSeconds = 10
            mOk = False
            lblMessage.Text = sText
            Timer1.Enabled = True
            Me.ShowDialog(CallingForm)
            ' If anything above throws, bReturn stays False and the caller sees Cancel.
            bReturn = mOk
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", ex.Message, Erl)
        End Try
        Return bReturn
    End Function

    Private Sub cmdRetry_Click(sender As Object, e As EventArgs) Handles cmdRetry.Click
        mOk = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        mOk = False
        Me.Close()
    End Sub

    Private Sub frmRetryInTen_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
