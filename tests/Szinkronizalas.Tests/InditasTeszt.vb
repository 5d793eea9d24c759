Public Class InditasTeszt
    <Fact>
    Public Sub ElsoInditasAzUjFelhasznaloAblakotNyitjaMeg()
        Restart("szinkronizal.skr", Nothing, "sajatfelhasznalo.skr", Nothing)
        Assert.True(WaitFor(Function() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo.Visible))
        Run(Sub() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo.Hide())
        Dim f1 = Main
        Assert.True(WaitFor(Function() f1.Text = "Szinkronizálás  -  Nincs bejelentkezve"))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "szinkronizal.skr")))
        Assert.Empty(Errors)
    End Sub
End Class
