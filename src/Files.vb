' Saves the open dialog's chosen file path to rm2le.dat in the working directory and restores the
' dialog's folder and name from it. Errors are swallowed.
Imports System.IO
Public Class files
    Public Shared Sub WriteDefaultFile()
        Try
            File.WriteAllText("rm2le.dat", Form1.OpenFileDialog1.FileName)
        Catch ex As Exception

        End Try
    End Sub
    Public Shared Sub ReadDefaultFile()
        If Not File.Exists("rm2le.dat") Then Exit Sub
        Try
            Dim all() As String = File.ReadAllLines("rm2le.dat")
            Dim line As String
            ' Every non-blank line naming an existing file is applied, so the last such line wins.
            For Each line In all
                line = line.Trim
                If Not String.IsNullOrEmpty(line) Then
                    If File.Exists(line) = True Then
                        Form1.OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(line)
                        Form1.OpenFileDialog1.FileName = Path.GetFileName(line)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

End Class
