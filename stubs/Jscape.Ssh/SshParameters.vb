' Stand-in for Jscape.Ssh.SshParameters: the connection data that Jscape.Sftp.Sftp opens with.
Namespace Jscape.Ssh
    Public Class SshParameters
        Public ReadOnly Host As String, User As String, Password As String

        Public Sub New(ByVal host As String, ByVal user As String, ByVal password As String)
            Me.Host = host
            Me.User = user
            Me.Password = password
        End Sub
    End Class
End Namespace
