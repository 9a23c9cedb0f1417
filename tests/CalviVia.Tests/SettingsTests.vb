Imports CalviVia.MasterMod

''' <summary>
''' The settings form, opened from Main's menu as a user opens it.
''' </summary>
Public Class SettingsTests
    Private Shared Function OpenSetup() As setup
        NewProgramFolder()
        Forms.Main.Show()
        Forms.Main.ConfigurarParametrosToolStripMenuItem.PerformClick()
        Dim s = Forms.setup
        s.mnumodific.PerformClick()
        s.txtnameenpresa.Text = "Bodega El Sol"
        s.txtrifempresa.Text = "J305551112"
        s.cmbuseriva.Text = "CONTRIBUYENTE FORMAL"
        s.txtiva1.Text = "16"
        ' The rate is typed with a comma as the decimal separator.
        s.txtiva2.Text = "8,5"
        s.chkpreciossiniva.Checked = False
        Return s
    End Function

    <Fact>
    Sub SalirYGuardarWritesWhatTheStartReadsBackAndRetitlesMain()
        Run(Sub()
                Dim s = OpenSetup()
                Assert.True(s.txtnameenpresa.Enabled)
                Assert.Equal({"¡Los cambios se han realizado y Aplicado satisfactoriamente!"}, Answering(DialogResult.OK, AddressOf s.mnusalir.PerformClick))
                Assert.False(s.Visible)
                ' The defaults are restored before reading, so the values checked next can only
                ' come from the written file.
                CONF_LOCAL_Def()
                Assert.True(CONF_LOCAL_open())
                Assert.Equal("Bodega El Sol", NombreEmpresa.ToString)
                Assert.Equal("J305551112", RifEmpresa.ToString)
                ' The country was not changed, so the default Venezuelan values are saved.
                Assert.Equal({"REPUBLICA BOLIVARIANA DE VENEZUELA", "Bs.", "RIF", "IVA", "VEB"}, {IntCountry, Mone, IDPAIS, IVAPAIS, monesimb})
                ' "8,5" is read back as 8.5. The third rate was never typed and stays 0.
                Assert.Equal({16, 8.5, 0}, {VatRate1, VatRate2, VatRate3})
                ' A formal taxpayer counts as not a taxpayer, and the unchecked chkpreciossiniva
                ' leaves yesiva False.
                Assert.False(IsContribuyente)
                Assert.False(yesiva)
                Assert.Equal("Sistemas DordaBex - Etiquetas 1.0.0 - 24NV15 (Bodega El Sol)", Forms.Main.Text)
            End Sub)
    End Sub

    <Fact>
    Sub SalirYGuardarRefusesAnEmptyCountryOrTaxpayerType()
        Run(Sub()
                Dim s = OpenSetup()
                s.cmbcountry.Text = ""
                ' An empty country is refused first. With a country chosen, an empty taxpayer type
                ' is refused next.
                Assert.Equal({"¡Debe escoger el nombre de Pais!"}, Answering(DialogResult.OK, AddressOf s.mnusalir.PerformClick))
                s.cmbcountry.Text = "PERU"
                s.cmbuseriva.Text = ""
                Assert.Equal({"¡Falta seleccionar el tipo de contribuyente!"}, Answering(DialogResult.OK, AddressOf s.mnusalir.PerformClick))
                ' Neither refusal wrote the settings file, and the form stays open.
                Assert.False(IO.File.Exists(RGlobaL.TrimEnd("\"c) & "/Path/Data/miconfi.ini"))
                Assert.True(s.Visible)
            End Sub)
    End Sub

    <Theory>
    <InlineData("PERU", "S/.", "RUC", "IGV", "PEN")>
    <InlineData("REPUBLICA DOMINICANA", "RD $", "RNC", "ITBIS", "DOP")>
    Sub ACountryFillsItsCurrencyIdTaxNameAndSymbol(ByVal country As String, ByVal currency As String, ByVal id As String, ByVal tax As String, ByVal symbol As String)
        Run(Sub()
                Dim s = OpenSetup()
                ' Choosing a country fills the currency, id, tax name and symbol boxes on its own.
                s.cmbcountry.SelectedItem = country
                Assert.Equal({currency, id, tax, symbol}, {s.cmbmoneda.Text, s.cmrifa.Text, s.cmbniva.Text, s.cmbsimbolo.Text})
            End Sub)
    End Sub

    <Fact>
    Sub RateBoxesTakeDigitsAndTheDecimalSeparatorOnly()
        Run(Sub()
                Dim s = OpenSetup()
                ' Runs the private KeyPress handler and returns the character it leaves. Chr(0)
                ' means the key was swallowed.
                Dim typed = Function(key As Char)
                                Dim e As New KeyPressEventArgs(key)
                                GetType(setup).GetMethod("txtiva1_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(s, {s.txtiva1, e})
                                Return e.KeyChar
                            End Function
                ' A point becomes a comma, a comma and digits pass, and letters and the minus sign
                ' are swallowed.
                Assert.Equal({"7"c, ","c, ","c, Chr(0), Chr(0)}, {typed("7"c), typed("."c), typed(","c), typed("a"c), typed("-"c)})
            End Sub)
    End Sub

    ''' <summary>
    ''' CoContribuy changes only shared values, so this test needs no form thread.
    ''' </summary>
    <Fact>
    Sub OnlyFormalAndNoSujetoAreNotTaxpayers()
        For Each kind In {"CONTRIBUYENTE FORMAL", "CONTRIBUYENTE NO SUJETO"}
            CoContribuy(kind)
            Assert.False(IsContribuyente, kind)
        Next
        ' Any other type, including an empty or unknown one, counts as a taxpayer.
        For Each kind In {"CONTRIBUYENTE ORDINARIO", "", "OTRO"}
            CoContribuy(kind)
            Assert.True(IsContribuyente, kind)
        Next
    End Sub
End Class
