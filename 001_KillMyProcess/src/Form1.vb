''' <summary>
''' Kills running processes whose name equals the text box, either when the button is clicked or
''' when a countdown from the command line runs out. On load, the first argument fills the name box
''' and the second sets lSeconds, and a positive count enables Timer1. Each tick lowers lSeconds and
''' shows it. At zero, the tick kills the named process and closes the form, and closing ends the
''' whole application.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Remaining tick count, shared by Form1_Load and Timer1_Tick; it stays 0 unless a numeric
    ''' second argument is given.
    ''' </summary>
    Dim lSeconds As Long = 0

     Public Sub KillThisProcess(ByVal sName As String)
        Try
            Dim processes() As Process = Process.GetProcesses()
            Dim myProcess As Process
            For Each myProcess In processes
                ' ProcessName omits ".exe" and this match is case-sensitive; a process that
                ' cannot be read or killed is printed and the loop goes on to the next one.
                Try
                    If myProcess.ProcessName = sName Then
                        myProcess.Kill()
                    End If
                Catch ex As Exception
                    Debug.Print(ex.Message)
                End Try
            Next
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try


    End Sub

    Private Sub cmdKill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKill.Click

        KillThisProcess(txtName.Text)

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            cmdKill.Focus()

            Me.Left = 10
            Me.Top = 10

            If My.Application.CommandLineArgs.Count > 0 Then
                txtName.Text = My.Application.CommandLineArgs(0).ToString
                ' With only one argument, index 1 throws and the Catch prints it, so the name is
                ' filled but the timer never starts.
                lSeconds = MakeZeroIfNull(My.Application.CommandLineArgs(1).ToString)
                lblInitialSeconds.Text = FormatNumber(lSeconds, 0, , , TriState.True)
            End If

            If lSeconds > 0 Then
                Timer1.Enabled = True
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' For example, "12.5" returns 12.5, which becomes 12 when stored in the Long, and "abc"
    ''' returns ValueIfNull.
    ''' </summary>
    Public Function MakeZeroIfNull(ByVal oValue As Object, Optional ByVal ValueIfNull As Double = 0) As Double
        Dim dblTemp As Double = 0
        Try
            If IsNumeric(oValue) = True Then
                dblTemp = oValue
            Else
                dblTemp = ValueIfNull
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
            dblTemp = 0
        End Try
        Return dblTemp
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' With a starting count of 3, the label shows 2, then 1, then 0, so the kill happens
            ' on the third tick.
            lSeconds -= 1

            lblTimeOut.Text = FormatNumber(lSeconds, 0, , , TriState.True)

            If lSeconds <= 0 Then
                KillThisProcess(txtName.Text)
                ' Close raises FormClosing, whose End stops the program.
                Me.Close()
            End If
        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
    End Sub
End Class
