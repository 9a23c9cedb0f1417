Imports CalviVia.MasterMod

Public Class StartTests
    ''' <summary>
    ''' The settings file sits under the application folder in Path\Data, which is where the splash
    ''' reads it.
    ''' </summary>
    Private ReadOnly Ini As String = IO.Path.Combine(Global.CalviVia.My.MyProject.Application.Info.DirectoryPath, "Path", "Data", "miconfi.ini")

    <Fact>
    Sub SplashReadsTheSettingsFileAndTitlesMain()
        ' The file is written before the splash starts, so it is read at load. Rates 19, 5 and 2
        ' and the FORMAL type are what the assertions below expect.
        IO.File.WriteAllLines(Ini, {"ÜTienda La Esquina", "ÜJ2", "ÜCHILE", "Ü$", "ÜNIF", "ÜIVA", "ÜCLP", "ÜCONTRIBUYENTE FORMAL", "Ü19", "Ü5", "Ü2", "Ü0", "Ü", "Ü"})
        Run(Sub()
                Forms.splash.Show()
                Pump()
                Assert.Equal("Tienda La Esquina", NombreEmpresa.ToString)
                Assert.Equal("CHILE", IntCountry)
                Assert.Equal({19.0, 5.0, 2.0}, {VatRate1, VatRate2, VatRate3})
                Assert.False(IsContribuyente)
                Assert.False(yesiva)
                Assert.Equal("Sistemas DordaBex - Etiquetas 1.0.0 - 24NV15 (Tienda La Esquina)", Forms.Main.Text)
                Assert.True(Forms.etiquet.Visible)
                Assert.Same(Forms.Main, Forms.etiquet.MdiParent)
            End Sub)
    End Sub

    <Fact>
    Sub SplashFallsBackToTheDefaultsWithoutASettingsFile()
        ' The file is removed and the shared values are pushed away from their defaults, so each
        ' assertion shows the splash reset them.
        IO.File.Delete(Ini)
        NombreEmpresa.Append("x")
        VatRate1 = 99
        yesiva = False
        IsContribuyente = False
        Run(Sub()
                Forms.splash.Show()
                Pump()
            End Sub)
        ' These checks run after Run returns, which works because the module's shared values
        ' outlive the form thread.
        Assert.Equal("Sistemas DordaBex", NombreEmpresa.ToString)
        Assert.Equal("REPUBLICA BOLIVARIANA DE VENEZUELA", IntCountry)
        Assert.Equal(12.0, VatRate1)
        Assert.True(yesiva)
        Assert.True(IsContribuyente)
    End Sub
End Class
