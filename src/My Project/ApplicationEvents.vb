Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Runs from the Startup event, which comes before the main form is created, so every
            ' form parses and shows dates with this culture from the start.
            MagyarDatumok()
        End Sub

        'The code reads dates in the Hungarian Windows form "2008.08.09. 16:22:22", on every thread.
        Friend Shared Sub MagyarDatumok()
            Dim magyar As New Globalization.CultureInfo("hu-HU")
            magyar.DateTimeFormat.ShortDatePattern = "yyyy.MM.dd."
            Globalization.CultureInfo.DefaultThreadCurrentCulture = magyar
            ' The default only reaches threads that have no culture set yet, so the thread already
            ' running is also set directly.
            Threading.Thread.CurrentThread.CurrentCulture = magyar
        End Sub
    End Class
End Namespace
