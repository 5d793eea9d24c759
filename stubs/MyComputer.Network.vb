' Stand-in for part of Visual Basic's runtime under Mono: My.Computer.Network.DownloadFile and
' UploadFile called with "" as user name and password. Mono turns the empty strings into empty
' credentials, which override the user and password of an ftp://user:password@host address and
' log in anonymously. Here those calls go through the Uri overloads with no credentials, so the
' address's own user and password are used, as on Windows. As on Windows, DownloadFile makes the
' target's folder when it is missing (Mono doesn't read "\" as a separator there). Every other
' member is the runtime's own.
' It is compiled into the program (see src/Szinkronizalas.vbproj).
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly halozat As New UrlHalozat

        Public Shadows ReadOnly Property Network() As UrlHalozat
            Get
                Return halozat
            End Get
        End Property
    End Class

    Friend Class UrlHalozat
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Overloads Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(destinationFileName.Replace("\", "/")))
            If userName = "" And password = "" Then
                MyBase.DownloadFile(New Uri(address), destinationFileName, Nothing, showUI, connectionTimeout, overwrite)
            Else
                MyBase.DownloadFile(address, destinationFileName, userName, password, showUI, connectionTimeout, overwrite)
            End If
        End Sub

        Public Overloads Sub UploadFile(ByVal sourceFileName As String, ByVal address As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer)
            If userName = "" And password = "" Then
                MyBase.UploadFile(sourceFileName, New Uri(address), Nothing, showUI, connectionTimeout)
            Else
                MyBase.UploadFile(sourceFileName, address, userName, password, showUI, connectionTimeout)
            End If
        End Sub
    End Class
End Namespace
