' Stand-in for Jscape.Sftp.Sftp: an SFTP session with the members the program calls, run by SSH.NET.
' LicenseKey is only kept; no key is made or checked here. A missing remote file fails with a
' message that begins "File or directory", which the program's login looks for.
Imports System.IO
Imports Renci.SshNet

Namespace Jscape.Sftp
    Public Class Sftp
        Private ReadOnly client As SftpClient
        Public Property LicenseKey As String

        Public Sub New(ByVal parameters As Jscape.Ssh.SshParameters)
            client = New SftpClient(parameters.Host, parameters.User, parameters.Password)
        End Sub

        Public Sub Connect()
            client.Connect()
        End Sub

        Public Sub Disconnect()
            client.Disconnect()
        End Sub

        Public Sub Upload(ByVal localFile As String, ByVal remoteFile As String)
            Using stream As FileStream = File.OpenRead(localFile)
                client.UploadFile(stream, remoteFile, True)
            End Using
        End Sub

        Public Sub Download(ByVal localFile As String, ByVal remoteFile As String)
            Using stream As New MemoryStream()
                Try
                    client.DownloadFile(remoteFile, stream)
                Catch ex As Common.SftpPathNotFoundException
                    Throw New IOException("File or directory not found: " & remoteFile, ex)
                End Try
                File.WriteAllBytes(localFile, stream.ToArray())
            End Using
        End Sub

        Public Sub MakeDir(ByVal remoteFolder As String)
            client.CreateDirectory(remoteFolder)
        End Sub

        Public Function GetNameListing(ByVal remoteFolder As String) As String()
            Dim nevek As New List(Of String)
            For Each f In client.ListDirectory(remoteFolder)
                If f.IsRegularFile Then nevek.Add(f.Name)
            Next
            Return nevek.ToArray()
        End Function

        Public Sub DeleteFile(ByVal remoteFile As String)
            client.DeleteFile(remoteFile)
        End Sub
    End Class
End Namespace
