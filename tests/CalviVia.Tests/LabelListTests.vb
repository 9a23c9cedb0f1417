Imports System.Reflection
Imports CalviVia.MasterMod

''' <summary>
''' The designer's first tab: the list of products to label, its files and its history.
''' </summary>
Public Class LabelListTests
    ''' <summary>
    ''' Joins each row's cell values with "|", the same shape that Written returns and ListFile
    ''' takes, so grid rows and list files compare as string arrays.
    ''' </summary>
    Private Shared Function Rows(ByVal f As etiquet) As String()
        Return (From r As DataGridViewRow In f.ItemsGrid.Rows Select String.Join("|", From c As DataGridViewCell In r.Cells Select c.Value)).ToArray
    End Function

    ''' <summary>
    ''' List files are tab-separated, so replacing each tab with "|" lets their lines be compared
    ''' with the arrays that Rows returns.
    ''' </summary>
    Private Shared Function Written(ByVal file As String) As String()
        Return (From l In IO.File.ReadAllLines(file) Select l.Replace(vbTab, "|")).ToArray
    End Function

    ''' <summary>
    ''' Invokes a private instance handler by its name, with the form as sender. A misspelled
    ''' handler name fails here, because GetMethod then returns Nothing.
    ''' </summary>
    Private Shared Sub Raise(ByVal f As etiquet, ByVal handler As String, ByVal e As EventArgs)
        GetType(etiquet).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, e})
    End Sub

    ''' <summary>
    ''' Closes the designer with Salir and opens it again, as Main's menu does.
    ''' </summary>
    Private Shared Function Reopen(ByVal f As etiquet) As etiquet
        ' The form is closed first, so the instance taken from Forms below is the one that loads
        ' from disk again, not the one still holding its state in memory.
        f.ToolStripButton14.PerformClick()
        f = Forms.etiquet
        f.Show()
        ' Pump lets the messages queued by Show run before anything is read from the form.
        Pump()
        Return f
    End Function

    <Fact>
    Sub AddingRefusesEachIncompleteProduct()
        Run(Sub()
                Dim f = Designer()
                ' Fills all five fields, clicks Button1 and answers each box with OK. Single also
                ' checks that exactly one message was shown for each incomplete product.
                Dim refusal = Function(code As String, description As String, price As String, quantity As String, tax As String)
                                  Return Answering(DialogResult.OK, Sub()
                                                                        f.txtcode.Text = code
                                                                        f.txtdescribe.Text = description
                                                                        f.txtprecio.Text = price
                                                                        f.txtcant.Text = quantity
                                                                        f.cmbiva.Text = tax
                                                                        f.Button1.PerformClick()
                                                                    End Sub).Single
                              End Function
                Assert.Equal("¡No existe ningún producto para agregar!", refusal("", "Leche", "10", "1", "IVA1"))
                Assert.Equal("¡No existe descripción para el producto actual!", refusal("A1", "", "10", "1", "IVA1"))
                ' A quantity that is not a number and a quantity of zero get the same refusal.
                Assert.Equal("¡Cantidad incorrecta de etiquetas!", refusal("A1", "Leche", "10", "x", "IVA1"))
                Assert.Equal("¡Cantidad incorrecta de etiquetas!", refusal("A1", "Leche", "10", "0", "IVA1"))
                Assert.Equal("¡Precio incorrecto!", refusal("A1", "Leche", "diez", "1", "IVA1"))
                Assert.Equal("¡Debe especificar el Tipo de IVA!", refusal("A1", "Leche", "10", "1", ""))
                ' None of the refused products reached the grid.
                Assert.Equal(0, f.ItemsGrid.Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Sub AddedProductsKeepTheTotalAndReservaInStepAndComeBackAtOpening()
        Run(Sub()
                Dim f = Designer()
                f.date1.Text = "15/12/2026"
                Add(f, "a1", "10,5", "2")
                Add(f, "B2", "20", "3", "EXENTO")
                ' The total is the sum of the quantities, 2 + 3 = 5.
                Assert.Equal("5", f.lbltotalA.Text)
                ' The lowercase code "a1" comes back as "A1" and the description "Producto a1" as
                ' "PRODUCTO A1". The price keeps its "10,5" text and the empty fifth cell is the
                ' reference.
                Dim list = {"A1|PRODUCTO A1|10,5|2||15/12/2026|IVA1", "B2|PRODUCTO B2|20|3||15/12/2026|EXENTO"}
                Assert.Equal(list, Written(RLocaL & "Reserva.prc"))
                f = Reopen(f)
                Assert.Equal(list, Rows(f))
                Assert.Equal("5", f.lbltotalA.Text)
                ' The history folder's Reserva.prc, once chosen, is the one kept in step.
                Dim history = RGlobaL.TrimEnd("\"c) & "/Path/Servicios/cde/Reserva.prc"
                ' The file is written before reopening so that the history list shows it when the
                ' form loads.
                IO.File.WriteAllText(history, ListFile("C3|CAFE|30|1||01/12/2026|IVA1"))
                f = Reopen(f)
                f.ListBox1.SelectedItem = "Reserva.prc"
                Add(f, "D4", "40", "1")
                ' After choosing it, the history file holds its own C3 line plus the added D4,
                ' while the local Reserva.prc is left with the earlier two rows.
                Assert.Equal(2, Written(history).Length)
                Assert.Equal(list, Written(RLocaL & "Reserva.prc"))
            End Sub)
    End Sub

    <Fact>
    Sub GuardarThenAbrirGivesTheSameRowsAndALineWithoutTaxTypeTakesOneFromTheTaxpayer()
        Run(Sub()
                Dim f = Designer()
                Add(f, "A1", "10", "2")
                Add(f, "B2", "20", "3", "EXENTO")
                Dim saved = Rows(f)
                Dim file = RGlobaL & "lista.prc"
                ' LEtiquetasGuarda is private, so it is called through reflection with the target
                ' path as its only argument.
                GetType(etiquet).GetMethod("LEtiquetasGuarda", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {file})
                Dim open = Function(name As String) GetType(etiquet).GetMethod("EtiquetasOpen", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {name})
                ' Nuevo is clicked before opening, so the rows checked next are the ones the open
                ' put in the grid.
                f.NuevoToolStripMenuItem.PerformClick()
                Assert.True(open(file))
                Assert.Equal(saved, Rows(f))
                ' This line has only six cells, with "R" as the reference and no tax type, so the
                ' tax column must be filled in when it is read.
                IO.File.WriteAllText(RGlobaL & "old.prc", ListFile("C3|CAFE|30|1|R|01/12/2026"))
                For Each taxpayer In {True, False}
                    IsContribuyente = taxpayer
                    Assert.True(open(RGlobaL & "old.prc"))
                    ' Column 6 is the tax type. A taxpayer gets IVA1 and anyone else gets EXENTO.
                    Assert.Equal(If(taxpayer, "IVA1", "EXENTO"), f.ItemsGrid.Item(6, 0).Value)
                Next
                ' Opening a file that does not exist returns False.
                Assert.False(open(RGlobaL & "missing.prc"))
            End Sub)
    End Sub

    <Fact>
    Sub TheHistoryListLoadsAListSuprDeletesItsFileAndEliminarHistorialDeletesAll()
        Run(Sub()
                Dim f = Designer()
                Dim history = RGlobaL.TrimEnd("\"c) & "/Path/Servicios/cde/"
                IO.File.WriteAllText(history & "lunes.prc", ListFile("A1|LECHE|10|4||01/12/2026|IVA1"))
                IO.File.WriteAllText(history & "martes.prc", ListFile("B2|PAN|5|1||02/12/2026|IVA1"))
                f = Reopen(f)
                ' The listing order is not relied on, so the names are sorted before they are
                ' compared.
                Assert.Equal({"lunes.prc", "martes.prc"}, f.ListBox1.Items.Cast(Of String).OrderBy(Function(n) n))
                f.ListBox1.SelectedItem = "lunes.prc"
                ' Selecting a history entry loads its rows into the grid. The total, 4, is that
                ' single row's quantity, and the entry's name shows in lblreserva.
                Assert.Equal({"A1|LECHE|10|4||01/12/2026|IVA1"}, Rows(f))
                Assert.Equal("4", f.lbltotalA.Text)
                Assert.Equal("lunes.prc", f.lblreserva.Text)
                ' Delete on the history list removes the selected file from disk and its entry
                ' from the list.
                Raise(f, "ListBox1_KeyUp", New KeyEventArgs(Keys.Delete))
                Assert.False(IO.File.Exists(history & "lunes.prc"))
                Assert.Equal({"martes.prc"}, f.ListBox1.Items.Cast(Of String))
                f.EliminarHistorialDeEtiquetasToolStripMenuItem.PerformClick()
                Assert.Empty(IO.Directory.GetFiles(history))
                Assert.Equal(0, f.ListBox1.Items.Count)
            End Sub)
    End Sub

    <Fact>
    Sub DoubleClickPutsARowBackIntoTheFields()
        Run(Sub()
                Dim f = Designer()
                f.txtref.Text = "R7"
                f.date1.Text = "20/11/2026"
                Add(f, "A1", "10", "2")
                Add(f, "B2", "20", "3", "EXENTO")
                ' The cell is made current and Click is raised before DoubleClick, so the double
                ' click acts on row 0.
                f.ItemsGrid.CurrentCell = f.ItemsGrid.Item(0, 0)
                Raise(f, "ItemsGrid_Click", EventArgs.Empty)
                Raise(f, "ItemsGrid_DoubleClick", EventArgs.Empty)
                ' The date is compared through Value formatted as dd/MM/yyyy, because its Text
                ' form depends on the culture.
                Assert.Equal({"A1", "PRODUCTO A1", "10", "2", "R7", "20/11/2026", "IVA1"}, {f.txtcode.Text, f.txtdescribe.Text, f.txtprecio.Text, f.txtcant.Text, f.txtref.Text, f.date1.Value.ToString("dd/MM/yyyy"), f.cmbiva.Text})
                ' The row that went back into the fields left the grid. The total of 3 is what B2
                ' leaves.
                Assert.Equal(1, f.ItemsGrid.Rows.Count)
                Assert.Equal("3", f.lbltotalA.Text)
            End Sub)
    End Sub

    <Fact>
    Sub SalirRemembersTheTemplateAndColumnWidthsForTheNextOpening()
        Run(Sub()
                ' Passing a format to Designer saves it as the template before the width is
                ' changed.
                Dim f = Designer(PrintTests.CartaII)
                f.ItemsGrid.Columns(1).Width = 180
                f = Reopen(f)
                Assert.Equal(PrintTests.CartaII, f.lblplantilla.Text)
                Assert.Equal(PrintTests.CartaII, f.cmbcombo.Text)
                Assert.Equal(180, f.ItemsGrid.Columns(1).Width)
            End Sub)
    End Sub
End Class
