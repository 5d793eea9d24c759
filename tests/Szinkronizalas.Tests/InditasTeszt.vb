Public Class InditasTeszt
    <Fact>
    Public Sub FoablakMegnyilik()
        Dim f = StartProgram()
        Assert.True(WaitFor(Function() f.Visible))
        Assert.StartsWith("Szinkronizálás", Run(Function() f.Text))
        Assert.NotNull(Run(Function() f.Icon))
    End Sub
End Class
