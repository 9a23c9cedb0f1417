Imports CalviVia.MasterMod

''' <summary>
''' Vista Previa as a user reaches it, on a printer (CUPS) that Mono's preview needs. Where a rule
''' shows only in what is drawn, pages that must read the same are compared pixel for pixel.
''' </summary>
Public Class PrintTests
    ''' <summary>
    ''' These are format names as the designer's format list offers them. They are public because
    ''' the template and label list tests choose them too.
    ''' </summary>
    Public Const CartaI As String = "Carta I 30 Etiq. Hoja (5 x 2.5 cm)"
    Public Const CartaII As String = "Carta II 50 Etiq. Hoja (3.7 x 2.5 cm)"
    Public Const CartaIII As String = "Carta III 18 Etiq. Hoja (6,7 x 4.2 cm)"
    Public Const Thermal As String = "Termica 1 Rollo (5,5 cm x 3 cm)"
    ''' <summary>
    ''' Feeds the MemberData theories, so each of them runs once per format.
    ''' </summary>
    Public Shared ReadOnly Layouts As New TheoryData(Of String) From {CartaI, CartaII, CartaIII, Thermal}

    ''' <summary>
    ''' The quantities add to 2 + 3 + last. The totals of 31, 51 and 19 are one more than the 30, 50
    ''' and 18 in each sheet's name, so each needs a second page. The roll's 2 + 3 + 4 = 9 labels
    ''' give 9 pages, one label each.
    ''' </summary>
    <Theory>
    <InlineData(CartaI, 26, 2)>
    <InlineData(CartaII, 46, 2)>
    <InlineData(CartaIII, 14, 2)>
    <InlineData(Thermal, 4, 9)>
    Sub EachRowPrintsItsQuantityOverAsManyPagesAsNeeded(ByVal format As String, ByVal lastQuantity As Integer, ByVal pages As Integer)
        Run(Sub()
                Dim f = Designer(format)
                Add(f, "A1", "10", "2")
                Add(f, "B2", "20", "3")
                Add(f, "C3", "30", lastQuantity)
                Assert.Equal(pages, Preview(f).Count)
            End Sub)
    End Sub

    ''' <summary>
    ''' The first page of a one-label list, drawn with the form as it is set.
    ''' </summary>
    Private Shared Function Label(ByVal f As etiquet, ByVal code As String, ByVal price As String, ByVal tax As String, Optional ByVal day As String = "15/12/2026") As Byte()
        ' Nuevo empties the list first, so the page holds only this one label.
        f.NuevoToolStripMenuItem.PerformClick()
        f.date1.Text = day
        Add(f, code, price, "1", tax)
        Return Bytes(Preview(f)(0))
    End Function

    ''' <summary>
    ''' Encoding as BMP turns each page into bytes that are equal only when every pixel is.
    ''' </summary>
    Private Shared Function Bytes(ByVal page As Bitmap) As Byte()
        Using ms As New IO.MemoryStream
            page.Save(ms, Imaging.ImageFormat.Bmp)
            Return ms.ToArray
        End Using
    End Function

    Private Shared Sub Uncheck(ByVal ParamArray parts() As CheckBox)
        For Each c In parts
            c.Checked = False
        Next
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Sub PricesTakeTheRateOfTheirTaxTypeOnTopOrOutOfTheTaxInclusivePrice(ByVal format As String)
        Run(Sub()
                Dim f = Designer(format)
                ' Everything but the price line is hidden, so two pages differ only where the
                ' price is drawn.
                Uncheck(f.chkbarra, f.chkfecha, f.chkdatos, f.Line2CheckBox, f.Line3CheckBox)
                f.Level1ComboBox.Text = "Precio"
                f.chkiva.Checked = True
                VatRate1 = 12 : VatRate2 = 8 : VatRate3 = 25
                Dim day = "15/12/2026"
                ' yesiva is set before each page is drawn and says whether the typed price already
                ' includes the tax.
                Dim page = Function(inclusive As Boolean, price As String, tax As String)
                               yesiva = inclusive
                               Return Label(f, "A1", price, tax, day)
                           End Function
                ' 100 before tax at IVA1's 12% draws the same as 112 typed with tax included,
                ' since 100 × 1.12 = 112.
                Dim net = page(False, "100", "IVA1")
                Assert.Equal(net, page(True, "112", "IVA1"))
                ' A tax-inclusive 100 must not be raised again.
                Assert.NotEqual(net, page(True, "100", "IVA1"))
                ' IVA2 and IVA3 use their own rates: 100 × 1.08 = 108 and 100 × 1.25 = 125.
                Assert.Equal(page(False, "100", "IVA2"), page(True, "108", "IVA2"))
                Assert.NotEqual(net, page(False, "100", "IVA2"))
                Assert.Equal(page(False, "100", "IVA3"), page(True, "125", "IVA3"))
                ' EXENTO takes no rate, so the setting of yesiva makes no difference to it.
                Dim exempt = page(True, "100", "EXENTO")
                Assert.Equal(exempt, page(False, "100", "EXENTO"))
                Assert.NotEqual(exempt, net)
                ' With chkiva unchecked, an IVA1 price is drawn like an exempt one.
                f.chkiva.Checked = False
                Dim untaxed = page(True, "100", "IVA1")
                Assert.Equal(untaxed, page(False, "100", "EXENTO"))
                Assert.NotEqual(untaxed, net)
                ' A fractional rate keeps its fraction where the decimal separator is a point.
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
                ' The date is typed month first, as en-US parses it.
                day = "12/15/2026"
                f.chkiva.Checked = True
                ' 100 × 1.125 = 112.5.
                VatRate1 = 12.5
                Assert.Equal(page(False, "100", "IVA1"), page(True, "112.5", "IVA1"))
            End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Sub Ean13FallsBackToCode128ForAShortOrNonNumericCode(ByVal format As String)
        Run(Sub()
                Dim f = Designer(format)
                ' Only the barcode stays on the page, so the pages compare only the barcode.
                Uncheck(f.chkfecha, f.chkdatos, f.Line1CheckBox, f.Line2CheckBox, f.Line3CheckBox)
                Dim page = Function(kind As String, code As String)
                               f.ComboBox1.Text = kind
                               Return Label(f, code, "10", "IVA1")
                           End Function
                ' A 5-digit code and a 13-character code holding a letter are both drawn as
                ' Code128 when Ean13 is chosen. The last pair, 13 digits, draws a true Ean13 that
                ' differs.
                Assert.Equal(page("Code128", "12345"), page("Ean13", "12345"))
                Assert.Equal(page("Code128", "A234567890123"), page("Ean13", "A234567890123"))
                Assert.NotEqual(page("Code128", "7501031311309"), page("Ean13", "7501031311309"))
            End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Sub VenezuelaDatesShowOnlyMonthAndYear(ByVal format As String)
        Run(Sub()
                Dim f = Designer(format)
                Uncheck(f.chkbarra, f.chkdatos, f.Line1CheckBox, f.Line2CheckBox, f.Line3CheckBox)
                ' All other lines are hidden, so the pages compare only the date.
                Dim page = Function(day As String) Label(f, "A1", "10", "IVA1", day)
                ' Mono's es-VE writes d/M/yyyy: two-digit days and months keep the dd/MM/yyyy places.
                Dim october = page("25/10/2024")
                ' Dates that differ only in the day draw the same, while a different month or year
                ' does not.
                Assert.Equal(october, page("11/10/2024"))
                Assert.NotEqual(october, page("25/11/2024"))
                Assert.NotEqual(october, page("25/10/2025"))
                ' With another country the day shows, so the two days draw differently.
                IntCountry = "CHILE"
                Assert.NotEqual(page("25/10/2024"), page("11/10/2024"))
            End Sub)
    End Sub

    <Theory, MemberData(NameOf(Layouts))>
    Sub ARowWithNoCopiesPrintsNone(ByVal format As String)
        Run(Sub()
                Dim f = Designer(format)
                ' Builds a list line with the given code and quantity, using the same cells for
                ' every other field.
                Dim row = Function(code As String, quantity As String) code & "|PRODUCTO|10|" & quantity & "||01/12/2026|IVA1"
                Dim history = RGlobaL.TrimEnd("\"c) & "/Path/Servicios/cde/"
                ' The "con" list holds the same two printable rows as "sin", plus one row with
                ' quantity 0 and one with an empty quantity.
                IO.File.WriteAllText(history & "con.prc", ListFile(row("Z9", "0"), row("A1", "2"), row("Y8", ""), row("B2", "3")))
                IO.File.WriteAllText(history & "sin.prc", ListFile(row("A1", "2"), row("B2", "3")))
                ' Fills the history list from the folder, so its files can be chosen below.
                f.mostrarFiles(history)
                ' Selecting a list loads it, and each of its preview pages is taken as bytes.
                Dim pages = Function(list As String)
                                f.ListBox1.SelectedItem = list
                                Return Preview(f).Select(AddressOf Bytes).ToArray
                            End Function
                Assert.Equal(pages("sin.prc"), pages("con.prc"))
            End Sub)
    End Sub

    <Fact>
    Sub CartaIIIDrawsTheLogoWhenThereIsOne()
        Run(Sub()
                Dim f = Designer(CartaIII)
                Add(f, "A1", "10", "1")
                ' The logo is solid red and saved where the program looks for it, so a red pixel
                ' on the page can only come from it.
                Dim logo As New Bitmap(20, 20)
                Graphics.FromImage(logo).Clear(Color.Red)
                logo.Save(RGlobaL.TrimEnd("\"c) & "/Path/Servicios/logo.jpg", Imaging.ImageFormat.Jpeg)
                Dim page = Preview(f)(0)
                ' The logo is drawn 50 wide at 10 from the label's left edge, 30.
                Dim c = page.GetPixel(65, 90)
                ' The tolerance allows for colour shifts from JPEG compression.
                Assert.True(c.R > 200 And c.G < 80, c.ToString)
            End Sub)
    End Sub

    <Fact>
    Sub PreviewAndPrintRefuseWithoutATemplate()
        Run(Sub()
                Dim f = Designer()
                Add(f, "A1", "10", "1")
                Dim pages As New List(Of Bitmap)
                Dim refusal = "¡No existe ninguna plantilla de configuración Seleccionada!"
                ' Designer without a format saves no template, so both Vista Previa and print are
                ' refused, with one message each.
                Assert.Equal({refusal, refusal}, Answering(DialogResult.OK, Sub()
                                                                              f.ToolStripButton7.PerformClick()
                                                                              f.ToolStripButton8.PerformClick()
                                                                          End Sub, pages))
                ' No preview was opened, so no pages were captured.
                Assert.Empty(pages)
            End Sub)
    End Sub
End Class
