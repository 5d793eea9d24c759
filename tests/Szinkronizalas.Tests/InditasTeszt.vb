Public Class InditasTeszt
    <Fact>
    Public Sub ElsoInditasAzUjFelhasznaloAblakotNyitjaMeg()
        For Each f In {"szinkronizal.skr", "sajatfelhasznalo.skr"}
            IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f))
        Next
        Later(Sub() Global.Szinkronizalas.My.MyProject.Forms.Form1.Show())
        Assert.True(WaitFor(Function() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo.Visible))
        Run(Sub() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo.Hide())
        Dim f1 = Main
        Assert.True(WaitFor(Function() f1.Text = "Szinkronizálás  -  Nincs bejelentkezve"))
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "szinkronizal.skr")))
        Assert.Empty(Errors)
    End Sub
End Class
