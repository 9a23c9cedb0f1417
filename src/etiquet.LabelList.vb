' Runs a label-printing form. The user picks a label template, and its size in centimetres becomes
' pixels. Product rows are checked and added to ItemsGrid, then printed through a page handler
' chosen by template name. sumar1 sums the quantity column into lbltotalA, and PrintLabels reads
' that total, so sumar1 must run after every grid change. Lists are saved and reloaded as
' tab-separated .prc text files through file number 1. A reserve file picked in ListBox1 replaces
' the grid contents, and slrow tracks the row a double-click pulls back into the entry fields.
Imports System.Text
Partial Public Class etiquet
    Inherits System.Windows.Forms.Form

''' <summary>
''' Index of the last grid row, reset to Rows.Count - 1 at the start of every print job.
''' </summary>
Private lineamaxima As Int32
''' <summary>
''' Row index taken from the last grid click or key press. ItemsGrid_DoubleClick uses it to choose
''' which row to edit.
''' </summary>
Private slrow As Int32
''' <summary>
''' 96 pixels per inch divided by 2.54 cm per inch; for example 5.5 cm * 37.795275591 = 207.87
''' pixels after rounding.
''' </summary>
Private Const PixelsPerCentimeter As Double = 37.795275591 'un centimetro = 37.795275591 a 96 ppi que por defecto es el standar en windows

    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents WidthLabel As System.Windows.Forms.Label

''' <summary>
''' Non-numeric width or height first falls back to 5.5 x 3 cm, so the CDbl calls below get numbers.
''' A known cmbcombo preset then overwrites both boxes, and any other text keeps the typed values.
''' Example: "Carta I" gives 5 x 2.5 cm, which is 188.98 x 94.49 pixels, stored as 189 and 94.
''' </summary>
Public Sub adjustetiquet()
    If Not (IsNumeric(WidthTextBox.Text)) Then WidthTextBox.Text = 5.5
    If Not (IsNumeric(HeightTextBox.Text)) Then HeightTextBox.Text = 3

    If cmbcombo.Text = "Termica 1 Rollo (5,5 cm x 3 cm)" Then
        WidthTextBox.Text = 5.5
        HeightTextBox.Text = 3
    ElseIf cmbcombo.Text = "Termica 1 Rollo (3,18 cm x 2,54 cm)" Then
        WidthTextBox.Text = 3.18
        HeightTextBox.Text = 2.54
    ElseIf cmbcombo.Text = "Termica 1 Rollo (5,5 cm x 1,5 cm)" Then
        WidthTextBox.Text = 5.5
        HeightTextBox.Text = 1.5
    ElseIf cmbcombo.Text = "Termica 1 Rollo (2,5 cm x 1,5 cm)" Then
        WidthTextBox.Text = 2.5
        HeightTextBox.Text = 1.5
    ElseIf cmbcombo.Text = "Carta I 30 Etiq. Hoja (5 x 2.5 cm)" Then
        WidthTextBox.Text = 5
        HeightTextBox.Text = 2.5
    ElseIf cmbcombo.Text = "Carta II 50 Etiq. Hoja (3.7 x 2.5 cm)" Then
        WidthTextBox.Text = 3.7
        HeightTextBox.Text = 2.5
    ElseIf cmbcombo.Text = "Carta III 18 Etiq. Hoja (6,7 x 4.2 cm)" Then
        WidthTextBox.Text = 6.7
        HeightTextBox.Text = 4.2
    End If

    ' The labels keep the pixel size rounded to two decimals, and the integer fields below are
    ' read back from them, so the shown and stored sizes agree.
    WidthLabel.Text = Math.Round(CDbl(WidthTextBox.Text) * PixelsPerCentimeter, 2)
    HeightLabel.Text = Math.Round(CDbl(HeightTextBox.Text) * PixelsPerCentimeter, 2)

    ' CInt rounds to the nearest integer. _labelHeight becomes the page height of the thermal roll
    ' in PrintLabels; for example 3 cm gives 113.39, then 113.
    _labelWidth = CInt(WidthLabel.Text)
    _labelHeight = CInt(HeightLabel.Text)
    LogoPictureBox.Width = CInt(WidthLabel.Text)
    LogoPictureBox.Height = CInt(HeightLabel.Text)
End Sub


    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, focusing the field that failed.
    ''' Code and description are stored in upper case.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If txtcode.Text = "" Then
            MsgBox("¡No existe ningún producto para agregar!", vbExclamation + vbOKOnly, "Agregar Productos")
            txtcode.Focus()
            Exit Sub
        ElseIf txtdescribe.Text = "" Then
            MsgBox("¡No existe descripción para el producto actual!", vbExclamation + vbOKOnly, "Agregar Productos")
            txtdescribe.Focus()
            Exit Sub
        ElseIf Not (IsNumeric(txtcant.Text)) Then
            MsgBox("¡Cantidad incorrecta de etiquetas!", vbExclamation + vbOKOnly, "Agregar Productos")
            txtcant.Focus()
            Exit Sub
        ElseIf CInt(txtcant.Text) < 1 Then
            MsgBox("¡Cantidad incorrecta de etiquetas!", vbExclamation + vbOKOnly, "Agregar Productos")
            txtcant.Focus()
            Exit Sub
        ElseIf Not (IsNumeric(txtprecio.Text)) Then
            MsgBox("¡Precio incorrecto!", vbExclamation + vbOKOnly, "Agregar Productos")
            txtprecio.Focus()
            Exit Sub
        ElseIf cmbiva.Text = "" Then
            MsgBox("¡Debe especificar el Tipo de " & IVAPAIS & "!", vbExclamation + vbOKOnly, "Agregar Productos")
            cmbiva.Focus()
            Exit Sub
        Else
            ' Column order is 0 code, 1 description, 2 price (text), 3 quantity (integer), 4
            ' reference, 5 date, 6 tax type. LEtiquetasGuarda, EtiquetasOpen, sumar1 and
            ' ItemsGrid_DoubleClick all index by these positions.
            ItemsGrid.Rows.Add(txtcode.Text.ToUpper, txtdescribe.Text.ToUpper, txtprecio.Text, CInt(txtcant.Text), txtref.Text, date1.Text, cmbiva.Text)
        End If

        ' Refreshes lbltotalA before the reserve file is rewritten.
        sumar1()
        ' When the loaded list is a reserve file, it is rewritten after every added item so the
        ' file always matches the grid: the local one opened with the form, or the history one
        ' chosen in ListBox1.
        If lblreserva.Text = "Reserva.prc" Then LEtiquetasGuarda(If(ListBox1.SelectedItem Is Nothing, RLocaL, RGlobaL & Empfolder & "Servicios/cde/") & "Reserva.prc")

        ' Clears the entry fields, resets the date to today and returns focus to the code box for
        ' the next item.
        txtcode.Text = ""
        txtdescribe.Text = ""
        txtprecio.Text = ""
        txtcant.Text = ""
        txtref.Text = ""
        cmbiva.Text = ""
        date1.Text = Today.Date
        txtcode.Focus()
    End Sub

    ''' <summary>
    ''' Sums column 3 with Val, so a text cell that does not start with a number counts as 0. An
    ''' empty grid gives 0. Example: quantities 3, 2 and 5 give 10. A Long total leaves room beyond
    ''' the Int32 range.
    ''' </summary>
    Public Sub sumar1()
        Dim t As Long = 0

        For i = 0 To ItemsGrid.RowCount - 1
            t += Val(ItemsGrid.Item(3, i).Value)
        Next
        lbltotalA.Text = t
    End Sub


    ''' <summary>
    ''' Prints through the print dialog (EF True) rather than preview. An empty grid is ignored, and
    ''' a template must have been chosen.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripMenuItem.Click
        'imprimir una etiqueta
        If ItemsGrid.Rows.Count = 0 Then Exit Sub

        If lblplantilla.Text = "" Then
            MsgBox("¡No existe ninguna plantilla de configuración Seleccionada!", MsgBoxStyle.Information, "Configurar Etiqueta")
        Else
            PrintLabels(lblplantilla.Text, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the PrintPage handler by template name. The three letter-sheet templates set
    ''' maxItems to 30, 50 or 18 labels per sheet. Any other name is printed as a thermal roll, one
    ''' label per page. Every branch resets the counters the handlers advance, so each job starts
    ''' from the first row. EF True prints after the dialog returns OK, EF False opens a preview,
    ''' and errors are shown in a message box.
    ''' </summary>
    Private Sub PrintLabels(ByVal enombre As String, ByVal EF As Boolean)
        'Determina el tamaño de la Pagina o Formulario 
        Dim PrintDocument As New System.Drawing.Printing.PrintDocument
        Dim ps As New System.Drawing.Printing.PageSettings

        Dim PrintDialog As New PrintDialog
        Dim PrintPreviewDlg As New PrintPreviewDialog

        PrintDialog.UseEXDialog = True

        Dim pkSize As Printing.PaperKind
        pkSize = Printing.PaperKind.Letter 'Tamaño de Papel

        If enombre = "Carta I 30 Etiq. Hoja (5 x 2.5 cm)" Then
            maxItems = 30
            ' The total to print comes from lbltotalA, so it depends on sumar1 having run after
            ' the last grid change.
            maximoTotal = Val(lbltotalA.Text)
            ItemsImpresos = 0
            ItemsActuales = 0
            PorActual = 0
            lineamaxima = ItemsGrid.Rows.Count - 1
            linea = 0
            Try
                PrintDocument.DefaultPageSettings.PaperSize.RawKind = pkSize
                PrintDocument.DefaultPageSettings = ps
                PrintDialog.Document = PrintDocument

                PrintDocument.DefaultPageSettings.Landscape = False

                If EF = True Then 'Determina Si se puede imprimir sin Vista Preliminar
                    Dim diagresult As DialogResult = PrintDialog.ShowDialog()
                    If diagresult = DialogResult.OK Then
                        ' The handler is attached only after OK, so cancelling the dialog prints
                        ' nothing.
                        AddHandler PrintDocument.PrintPage, AddressOf PrintCartaIPage
                        PrintDocument.Print()
                    End If
                Else
                    AddHandler PrintDocument.PrintPage, AddressOf PrintCartaIPage
                    PrintPreviewDlg.Document = PrintDocument
                    PrintPreviewDlg.ShowDialog()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        ElseIf enombre = "Carta II 50 Etiq. Hoja (3.7 x 2.5 cm)" Then
            maxItems = 50
            maximoTotal = Val(lbltotalA.Text)
            ItemsImpresos = 0
            ItemsActuales = 0
            PorActual = 0
            lineamaxima = ItemsGrid.Rows.Count - 1
            linea = 0
            Try
                PrintDocument.DefaultPageSettings.PaperSize.RawKind = pkSize
                PrintDocument.DefaultPageSettings = ps
                PrintDialog.Document = PrintDocument

                PrintDocument.DefaultPageSettings.Landscape = False
                If EF = True Then 'Determina Si se puede imprimir sin Vista Preliminar
                    Dim diagresult As DialogResult = PrintDialog.ShowDialog()
                    If diagresult = DialogResult.OK Then
                        AddHandler PrintDocument.PrintPage, AddressOf PrintCartaIIPage
                        PrintDocument.Print()
                    End If
                Else
                    AddHandler PrintDocument.PrintPage, AddressOf PrintCartaIIPage
                    PrintPreviewDlg.Document = PrintDocument
                    PrintPreviewDlg.ShowDialog()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        ElseIf enombre = "Carta III 18 Etiq. Hoja (6,7 x 4.2 cm)" Then
            maxItems = 18
            maximoTotal = Val(lbltotalA.Text)
            ItemsImpresos = 0
            ItemsActuales = 0
            PorActual = 0
            lineamaxima = ItemsGrid.Rows.Count - 1
            linea = 0
            Try
                PrintDocument.DefaultPageSettings.PaperSize.RawKind = pkSize
                PrintDocument.DefaultPageSettings = ps
                PrintDialog.Document = PrintDocument

                PrintDocument.DefaultPageSettings.Landscape = False
                If EF = True Then 'Determina Si se puede imprimir sin Vista Preliminar
                    Dim diagresult As DialogResult = PrintDialog.ShowDialog()
                    If diagresult = DialogResult.OK Then
                        AddHandler PrintDocument.PrintPage, AddressOf PrintCartaIIIPage
                        PrintDocument.Print()
                    End If
                Else
                    AddHandler PrintDocument.PrintPage, AddressOf PrintCartaIIIPage
                    PrintPreviewDlg.Document = PrintDocument
                    PrintPreviewDlg.ShowDialog()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                ' The roll page uses a fixed width of 208 and the height in pixels computed by
                ' adjustetiquet.
                Dim myPaperSize As New System.Drawing.Printing.PaperSize(enombre, 208, _labelHeight)

                PrintDocument.DefaultPageSettings = ps
                PrintDocument.DefaultPageSettings.Landscape = False
                PrintDocument.DefaultPageSettings.PaperSize = myPaperSize
                ' One label per page, because each roll label is its own page.
                maxItems = 1
                maximoTotal = Val(lbltotalA.Text)
                ItemsImpresos = 0
                ItemsActuales = 0
                PorActual = 0
                lineamaxima = ItemsGrid.Rows.Count - 1
                linea = 0

                PrintDialog.Document = PrintDocument

                If EF = True Then 'Determina Si se puede imprimir sin Vista Preliminar
                    Dim diagresult As DialogResult = PrintDialog.ShowDialog()
                    If diagresult = DialogResult.OK Then
                        AddHandler PrintDocument.PrintPage, AddressOf PrintThermalRollPage
                        PrintDocument.Print()
                    End If
                Else
                    AddHandler PrintDocument.PrintPage, AddressOf PrintThermalRollPage
                    PrintPreviewDlg.Document = PrintDocument
                    PrintPreviewDlg.ShowDialog()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the grid is empty. Any exception is caught without a message, and lbldress
    ''' shows the saved path.
    ''' </summary>
    Private Sub GuardarPedidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuardarPedidoToolStripMenuItem.Click
        If ItemsGrid.Rows.Count = 0 Then Exit Sub

        Dim RutaE As New SaveFileDialog()
        RutaE.Title = "Guardar Grupo de Etiquetas" 'titulo para el explorador
        RutaE.Filter = "Archivos internos de DordaBex |*.prc"
        Try
            If RutaE.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'Escribimos los datos del DataGridView en el fichero guardado
                LEtiquetasGuarda(RutaE.FileName) 'Lleva Extensión
                lbldress.Text = RutaE.FileName
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' lbldress changes only when the file loads. sumar1 runs even when the dialog is cancelled.
    ''' </summary>
    Private Sub AbrirPedidoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirPedidoToolStripMenuItem.Click
        Dim openFD As New OpenFileDialog 'para buscar el fichero 

        openFD.Title = "Abrir Grupo de Etiquetas" 'titulo para el explorador
        openFD.Filter = "Archivos internos de DordaBex |*.prc"
        Try
            If openFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If EtiquetasOpen(openFD.FileName) = True Then
                    lbldress.Text = openFD.FileName
                End If
            End If
            sumar1()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears the grid and the current file path so a new list can be entered.
    ''' </summary>
    Private Sub NuevoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripMenuItem.Click
        lbldress.Text = Nothing
        ItemsGrid.Rows.Clear()
        txtcode.Focus()
    End Sub


    ''' <summary>
    ''' Writes one line per row with the seven columns joined by tabs, in grid order, replacing the
    ''' file's contents. EtiquetasOpen uses the same file number 1, so the two must not overlap.
    ''' Finally closes it on every path, and errors are shown in a message box.
    ''' </summary>
    Private Sub LEtiquetasGuarda(ByVal ruta As String)
        '' Try Guardar Archivos 
        Try
            FileSystem.FileOpen(1, ruta, OpenMode.Output)
            For n As Integer = 0 To ItemsGrid.Rows.Count - 1
                PrintLine(1, ItemsGrid.Item(0, n).Value & vbTab & ItemsGrid.Item(1, n).Value & vbTab & ItemsGrid.Item(2, n).Value & vbTab & ItemsGrid.Item(3, n).Value & vbTab & ItemsGrid.Item(4, n).Value & vbTab & ItemsGrid.Item(5, n).Value & vbTab & ItemsGrid.Item(6, n).Value)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            FileSystem.FileClose(1)
            Exit Sub
        Finally
            FileSystem.FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the grid before reading, so a read that fails partway leaves the rows loaded so far
    ''' and returns False. Each line is split on tabs into the seven grid columns.
    ''' </summary>
    Private Function EtiquetasOpen(ByVal ruta As String) As Boolean
        Dim builder As New StringBuilder
        Dim matriz() As String
        Try
            ItemsGrid.Rows.Clear()
            FileSystem.FileOpen(1, ruta, OpenMode.Input)
            'añadir 6toa "columna" simulada que sera IVA
            While Not EOF(1)
                ReDim matriz(5)
                builder.Length = 0
                ' Two tabs are added so a line without a tax type still yields index 6. Example:
                ' "A1, PEN, 2.5, 4, R, d" joined by tabs splits into eight parts, and matriz(6) is
                ' "".
                builder.Append(LineInput(1) & vbTab & vbTab)
                matriz = Split(builder.ToString, vbTab)
                ' An empty tax type is filled in: "EXENTO" when IsContribuyente is False,
                ' otherwise "IVA1".
                If matriz(6) = "" Then
                    'si viene configurado con empresa exenta, asignar exento de lo contrario asigme IVA1 hasta modificar
                    If IsContribuyente = False Then
                        matriz(6) = "EXENTO"
                    Else
                        matriz(6) = "IVA1"
                    End If
                End If
                ' The quantity is added here as text, while Button1 adds an Integer. sumar1 totals
                ' both kinds through Val.
                ItemsGrid.Rows.Add(matriz(0), matriz(1), matriz(2), matriz(3), matriz(4), matriz(5), matriz(6))
            End While
            FileSystem.FileClose(1)

            ' Recomputes the total for the loaded rows.
            sumar1()
            Return True
        Catch ex As Exception
            FileSystem.FileClose(1)
            Return False
        Finally
            FileSystem.FileClose(1)
        End Try
    End Function

    ''' <summary>
    ''' Records the clicked row for the double-click edit; an empty grid is ignored.
    ''' </summary>
    Private Sub ItemsGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsGrid.Click
        If ItemsGrid.Rows.Count < 1 Then Exit Sub
        slrow = ItemsGrid.CurrentRow.Index
    End Sub

    Private Sub ItemsGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemsGrid.KeyDown
        If ItemsGrid.Rows.Count = 0 Then
            Exit Sub ' controla si el grid tiene visible alguna fila
        End If
        slrow = ItemsGrid.CurrentRow.Index
    End Sub

    ''' <summary>
    ''' Keeps the total in step after deletions, but returns early once the grid is empty.
    ''' </summary>
    Private Sub ItemsGrid_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles ItemsGrid.RowsRemoved
        If ItemsGrid.Rows.Count = 0 Then
            Exit Sub ' controla si el grid tiene visible alguna fila
        End If
        sumar1()
    End Sub

    ''' <summary>
    ''' The Delete key passes the selected reserve entry to deletefila. Nothing happens while the
    ''' grid is empty.
    ''' </summary>
    Private Sub ListBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyUp
        If ItemsGrid.RowCount = 0 Then
            Exit Sub ' controla si el grid tiene visible alguna fila
        ElseIf e.KeyCode = Keys.Delete Then
            deletefila(ListBox1.SelectedItem)
        End If
    End Sub
    ''' <summary>
    ''' Sets lblreserva to the chosen file name, which Button1 compares with "Reserva.prc". The file
    ''' is then loaded from the "Servicios/cde/" folder, replacing the grid. The load result is
    ''' ignored, and lbldress is left unchanged.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        lblreserva.Text = ListBox1.SelectedItem
        '' reservas
        EtiquetasOpen(RGlobaL & Empfolder & "Servicios/cde/" & ListBox1.SelectedItem)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    End Sub

    ''' <summary>
    ''' Copies the slrow row into the entry fields and removes it from the grid. The edited row is
    ''' saved by adding it again with Button1, which also rewrites a reserve file.
    ''' </summary>
    Private Sub ItemsGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsGrid.DoubleClick
        If ItemsGrid.RowCount = 0 Then
            Exit Sub ' controla si el grid tiene visible alguna fila
        Else
            txtcode.Text = ItemsGrid.Item(0, slrow).Value
            txtdescribe.Text = ItemsGrid.Item(1, slrow).Value
            txtprecio.Text = ItemsGrid.Item(2, slrow).Value
            txtcant.Text = ItemsGrid.Item(3, slrow).Value
            txtref.Text = ItemsGrid.Item(4, slrow).Value
            date1.Text = ItemsGrid.Item(5, slrow).Value
            cmbiva.Text = ItemsGrid.Item(6, slrow).Value
            ItemsGrid.Rows.RemoveAt(slrow)
            sumar1()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus in order: code, description, price, tax type; quantity, reference, date,
    ''' then Button1.
    ''' </summary>
    Private Sub txtcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcode.KeyPress
        If e.KeyChar = Chr(13) Then
            txtdescribe.Focus()
        End If
    End Sub

    Private Sub txtdescribe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtdescribe.KeyPress
        If e.KeyChar = Chr(13) Then
            txtprecio.Focus()
        End If
    End Sub

    Private Sub txtprecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtprecio.KeyPress
        ' Both separators go through Cambiadecimales first. The filter then keeps only digits,
        ' Enter, comma, backspace and period, and blanks every other key.
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = Chr(Cambiadecimales(e.KeyChar))
        End If
        Select Case e.KeyChar
            Case Chr(48) To Chr(57), Chr(13), Chr(44), Chr(8), Chr(46) ' numeros, INtro,Coma, rerolceso y punto
            Case Else
                e.KeyChar = Nothing
        End Select
        If e.KeyChar = Chr(13) Then
            cmbiva.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only digits, Enter and backspace are allowed, so the quantity can hold no separator or sign.
    ''' </summary>
    Private Sub txtcant_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtcant.KeyPress
        Select Case e.KeyChar
            Case Chr(48) To Chr(57), Chr(13), Chr(8) ' numeros y Enter para balanza y rerolceso
            Case Else
                e.KeyChar = Nothing
        End Select
        If e.KeyChar = Chr(13) Then
            txtref.Focus() ' recuerda que cuando se lee de la balanza da un enter al final
        End If
    End Sub

    Private Sub txtref_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtref.KeyPress
        If e.KeyChar = Chr(13) Then
            date1.Focus()
        End If
    End Sub

    Private Sub date1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles date1.KeyPress
        If e.KeyChar = Chr(13) Then
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Requires a template name and a nonzero width and height. The configuration is stored under
    ''' the template name, and after a successful save it is applied through AplicaRConf.
    ''' </summary>
    Private Sub cmdsalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsalvar.Click
        If cmbcombo.Text = "" Then
            MsgBox("¡No ha seleccionado ninguna plantilla (Tamaño de Etiquetas)!", MsgBoxStyle.Exclamation, "Datos incompletos")
            Exit Sub
        ElseIf WidthTextBox.Text = 0 Or HeightTextBox.Text = 0 Then
            MsgBox("¡No existe un tamaño de etiqueta valido para almacenar!", MsgBoxStyle.Exclamation, "Tamaño de etiqueta incorrecto")
            Exit Sub
        End If

        If GuardaNiConf(cmbcombo.Text) = True Then
            MsgBox("¡Configuración Almacenada Satisfactoriamente!", MsgBoxStyle.Information, "Almacenar configuración")
            AplicaRConf(cmbcombo.Text)
        End If
    End Sub

    ''' <summary>
    ''' "Personalizada" unlocks the custom size group. Any other preset locks the group and applies
    ''' its default sizes through DefaulT_config.
    ''' </summary>
    Private Sub cmbpre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbpre.SelectedIndexChanged
        If cmbpre.Text = "Personalizada" Then
            gppersonal.Enabled = True
        Else
            gppersonal.Enabled = False
            'Resize de tamaño a las etiquetas
            DefaulT_config(cmbpre.Text)
        End If
    End Sub
End Class
