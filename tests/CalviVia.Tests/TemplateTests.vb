''' <summary>
''' The designer's second tab: label formats, their saved templates and style defaults.
''' </summary>
Public Class TemplateTests
    Private Const Custom As String = "Termica Personalizada"

    ''' <summary>
    ''' Takes every value a template keeps, so equal arrays show that all of them came back.
    ''' </summary>
    Private Shared Function Settings(ByVal f As etiquet) As Object()
        Return {f.ComboBox1.Text, f.cmbpre.Text, f.chkbarra.Checked, f.chkfecha.Checked, f.chkdatos.Checked, f.Line1CheckBox.Checked, f.Line2CheckBox.Checked, f.Line3CheckBox.Checked,
                f.Level1ComboBox.Text, f.Level2ComboBox.Text, f.Level3ComboBox.Text, f.txtprex.Text, f.WidthTextBox.Text, f.HeightTextBox.Text,
                f.Line1FontSizeUpDown.Value, f.Line2FontSizeUpDown.Value, f.Line3FontSizeUpDown.Value, f.chkcut.Checked, f.chkiva.Checked}
    End Function

    <Fact>
    Sub ChoosingASavedFormatAgainBringsBackEverySetting()
        Run(Sub()
                Dim f = Designer()
                f.TabControl1.SelectedTab = f.TabPage2
                f.cmbcombo.Text = Custom
                f.cmbpre.Text = "Estilo 2"
                f.ComboBox1.Text = "Code39"
                f.chkbarra.Checked = False : f.chkdatos.Checked = False : f.Line2CheckBox.Checked = False
                f.Level1ComboBox.Text = "Precio" : f.Level2ComboBox.Text = "Codigo" : f.Level3ComboBox.Text = "Descripción"
                f.txtprex.Text = "PVP"
                f.WidthTextBox.Text = "4,5" : f.HeightTextBox.Text = "2"
                f.Line1FontSizeUpDown.Value = 7 : f.Line2FontSizeUpDown.Value = 8 : f.Line3FontSizeUpDown.Value = 9
                f.chkcut.Checked = True : f.chkiva.Checked = True
                Dim saved = Settings(f)
                Assert.Equal({"¡Configuración Almacenada Satisfactoriamente!"}, Answering(DialogResult.OK, AddressOf f.cmdsalvar.PerformClick))
                ' Switching to another format changes the settings, and switching back restores
                ' the saved ones.
                f.cmbcombo.Text = PrintTests.CartaI
                Assert.NotEqual(saved, Settings(f))
                f.cmbcombo.Text = Custom
                Assert.Equal(saved, Settings(f))
                Assert.Equal(Custom, f.lblplantilla.Text)
            End Sub)
    End Sub

    <Fact>
    Sub AFormatWithoutATemplateTakesTheStyleDefaultsAndItsFixedSize()
        Run(Sub()
                Dim f = Designer()
                f.TabControl1.SelectedTab = f.TabPage2
                f.cmbpre.Text = "Estilo 1"
                f.Line2CheckBox.Checked = False
                f.cmbcombo.Text = "Termica 1 Rollo (3,18 cm x 2,54 cm)"
                Assert.Equal("", f.lblplantilla.Text)
                Assert.Equal("PMVP", f.txtprex.Text)
                Assert.Equal({"Codigo", "Descripción", "Precio"}, {f.Level1ComboBox.Text, f.Level2ComboBox.Text, f.Level3ComboBox.Text})
                Assert.True(f.Line2CheckBox.Checked)
                Assert.Equal({"3,18", "2,54", "120,19", "96"}, {f.WidthTextBox.Text, f.HeightTextBox.Text, f.WidthLabel.Text, f.HeightLabel.Text})
                Assert.False(f.WidthTextBox.Enabled)
                f.cmbcombo.Text = Custom
                Assert.True(f.WidthTextBox.Enabled And f.HeightTextBox.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub StylesSetTheLinesAndOnlyPersonalizadaLeavesThemToTheUser()
        Run(Sub()
                Dim f = Designer()
                ' A preset style sets the line contents itself and disables gppersonal. Only
                ' Personalizada enables it.
                f.cmbpre.Text = "Estilo 2"
                Assert.Equal("Referencia", f.Level3ComboBox.Text)
                Assert.False(f.gppersonal.Enabled)
                f.cmbpre.Text = "Personalizada"
                Assert.True(f.gppersonal.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub SavingRefusesNoFormatAndAZeroSize()
        Run(Sub()
                Dim f = Designer()
                f.TabControl1.SelectedTab = f.TabPage2
                ' Saving with no format chosen is refused, and so is a custom format with zero
                ' width.
                Assert.Equal({"¡No ha seleccionado ninguna plantilla (Tamaño de Etiquetas)!"}, Answering(DialogResult.OK, AddressOf f.cmdsalvar.PerformClick))
                f.cmbcombo.Text = Custom
                f.WidthTextBox.Text = "0"
                Assert.Equal({"¡No existe un tamaño de etiqueta valido para almacenar!"}, Answering(DialogResult.OK, AddressOf f.cmdsalvar.PerformClick))
                ' Neither refusal left a CDB file in Path/Servicios.
                Assert.Empty(IO.Directory.GetFiles(RGlobaL.TrimEnd("\"c) & "/Path/Servicios", "CDB*"))
            End Sub)
    End Sub
End Class
