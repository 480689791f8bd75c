' Stand-in for Drive Snapshot (snapshot.exe), a commercial disk-imaging tool that is not rebuilt here.
' It reads the command line SnapshotLoader builds:
'   snapshot.exe <drives joined by +> <image path with $disk> [-h<hash file with $disk>] [--UseVSS|--novss] [--exclude:<folders>]
' and writes, per drive, one plain image file (what was asked and when) and its hash file beside it.
' A differential (-h) needs the full backup's hash file. It exits 0, or non-zero with a message
' when it cannot do what was asked.
Imports System.IO

Module modSnapshot

    Function Main(ByVal args() As String) As Integer
        Try
            If args.Length < 2 Then
                Console.WriteLine("Usage: snapshot <drives> <image file> [-h<hash file>] [--UseVSS|--novss] [--exclude:<folders>]")
                Return 1
            End If
            Dim sHashFile As String = ""
            Dim sOptions As String = ""
            For Each sArg As String In args.Skip(2)
                If sArg.StartsWith("-h") Then sHashFile = sArg.Substring(2)
                sOptions &= " " & sArg
            Next
            For Each sDrive As String In args(0).Split("+"c)
                Dim sDisk As String = sDrive.Replace(":", "-").TrimEnd("-"c)
                Dim sImage As String = args(1).Replace("$disk", sDisk)
                If sHashFile <> "" AndAlso Not File.Exists(sHashFile.Replace("$disk", sDisk)) Then
                    Console.WriteLine("Error: hash file " & sHashFile.Replace("$disk", sDisk) & " of the full backup not found")
                    Return 2
                End If
                Console.WriteLine("Saving drive " & sDrive & " to " & sImage)
                Dim sContent As String = "Image of drive " & sDrive & vbCrLf & "Made " & Format(Now, "yyyy-MM-dd HH:mm:ss") & vbCrLf & "Options:" & sOptions & vbCrLf
                File.WriteAllText(sImage, sContent)
                File.WriteAllText(Path.ChangeExtension(sImage, ".hsh"), "Hash of drive " & sDrive & vbCrLf)
                Console.WriteLine("100% of drive " & sDrive & " saved, " & sContent.Length & " bytes")
            Next
            Console.WriteLine("Snapshot finished")
            Return 0
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
            Return 3
        End Try
    End Function

End Module
