Imports System.IO.Directory
Imports System.IO.Path
Imports System.Threading
Imports System.Net.Mail
Imports Jscape.Ssh
Imports Jscape.Util

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
