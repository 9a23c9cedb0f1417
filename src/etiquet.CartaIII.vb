' Prints sheets of price labels from the rows of ItemsGrid and sets up the label form when it
' opens. PrintCartaIIIPage handles one page: for each label it skips rows with no copies, works
' out price, tax and total from grid columns 2 and 6, then stacks an optional company line, logo,
' barcode, date and up to three chosen text lines inside a gray frame. The counters linea,
' PorActual, ItemsActuales and ItemsImpresos are form fields, so each call picks up at the row and
' copy where the previous page stopped. At load, the form fills its choice lists, lists template
' files, applies a template and opens the reserve file. The key handlers limit the combo boxes to
' picking from their lists.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text

Partial Public Class etiquet
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Filled at load with the class names IVA1, IVA2, IVA3 and EXENTO, which are the same strings
    ''' the print handler matches in grid column 6.
    ''' </summary>
    Friend WithEvents cmbiva As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Grid columns read here are 0 code, 1 description, 2 price, 3 copies, 4 reference, 5 date and
    ''' 6 tax class. Sets ev.HasMorePages to ask for another call until maximoTotal labels have
    ''' printed.
    ''' </summary>
    Private Sub PrintCartaIIIPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)

        ' Top-left corner of the current label in page units. They are locals, so every page
        ' starts again at 30, 50.
        Dim leftPos As Integer = 30
        Dim topPos As Integer = 50

        ' Running height already used inside the current label. Each DrawString adds the Single
        ' height of its font, which is rounded to Integer on each add.
        Dim verticalOffset As Integer = 0
        Dim lineStyle As System.Drawing.FontStyle
        ' Holds which of the three text lines (1 to 3) was given the price, so that only that line
        ' is followed by the tax and total lines.
        Dim lineaPrecio As Short

        Dim newFont As System.Drawing.Font
        Dim myRightFormat As New StringFormat()
        ' Both formats use NoClip, so text wider or taller than its rectangle still draws past the
        ' edge. cFormat centres the text and cFormat2 aligns it left.
        Dim cFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim cFormat2 As New StringFormat(StringFormatFlags.NoClip)

        newFont = New System.Drawing.Font("Arial", 8, _
           System.Drawing.FontStyle.Regular)

        myRightFormat.Alignment = StringAlignment.Far

        cFormat.Alignment = StringAlignment.Center

        cFormat2.Alignment = StringAlignment.Near

        ' ItemsActuales limits labels on this page to maxItems, and ItemsImpresos limits the whole
        ' job to maximoTotal. Both are checked before every label.
        While ((ItemsActuales < maxItems) And (ItemsImpresos < maximoTotal))
            ' A row with no copies prints none, as the total counts none for it.
            While Val(ItemsGrid.Item(3, linea).Value) < 1
                ' Val returns 0 for blank or non-numeric text, so those rows are skipped here as
                ' well.
                linea += 1
            End While


            ' The frame starts 5 units above topPos, so the first line of text sits just inside
            ' its top edge.
            ev.Graphics.DrawRectangle(System.Drawing.Pens.Gray, leftPos, topPos - 5, _labelWidth, _labelHeight)

            Dim prP As String, desglose As String, totalPagar As String
            Dim prpUnit As Double, ivaunit As Double, prpVeri As Double

            Dim iva As Double
            ' Picks the rate for the row's tax class. Any other text, including EXENTO or an empty
            ' cell, gives a rate of 0.
            If ItemsGrid.Item(6, linea).Value = "IVA1" Then
                iva = VatRate1
            ElseIf ItemsGrid.Item(6, linea).Value = "IVA2" Then
                iva = VatRate2
            ElseIf ItemsGrid.Item(6, linea).Value = "IVA3" Then
                iva = VatRate3
            Else
                iva = 0
            End If

            ' With tax on, the label shows a net price line, a tax line and a total line. An
            ' exempt row shows its price unchanged and gives a total equal to that price.
            If chkiva.CheckState = CheckState.Checked Then
                If ItemsGrid.Item(6, linea).Value = "EXENTO" Then
                    desglose = "PRODUCTO EXENTO"
                    ' This value is neither rounded to dectot nor converted with CDbl, unlike the
                    ' taxed branches.
                    prpUnit = ItemsGrid.Item(2, linea).Value
                    ivaunit = 0

                    prP = txtprex.Text & " " & Mone & " " & Format(prpUnit, "#,##0.00")

                    totalPagar = "TOTAL A PAGAR " & Mone & " " & Format(prpUnit, "#,##0.00")
                Else
                    If (yesiva) Then
                        ' Column 2 holds a tax-inclusive price, so this divides by 1 + rate to get
                        ' the net price. For example, with a rate of 16 a price of 116 gives 100
                        ' net plus 16 tax.
                        prpUnit = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value) / (1 + CDbl(Format(iva, "00.00")) / 100), dectot)
                        ' The total below uses the price as entered rather than net plus tax, so
                        ' it always matches column 2 even when the two rounded parts are one unit
                        ' off.
                        ivaunit = Math.Round((prpUnit * CDbl(Format(iva, "00.00"))) / 100, dectot)
                        prpVeri = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                    Else
                        ' Here column 2 is the net price and tax is added on top. For example, 100
                        ' at a rate of 16 gives 16 tax and a total of 116.
                        prpUnit = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                        ' Format(iva, "00.00") followed by CDbl rounds the rate to two decimals
                        ' before it is used, and the text is read back in the current culture.
                        ivaunit = Math.Round((prpUnit * CDbl(Format(iva, "00.00"))) / 100, dectot)
                        prpVeri = Math.Round(prpUnit + ivaunit, dectot)
                    End If
                    ' ivaunit is joined without the "#,##0.00" format, so a tax of 16 prints as
                    ' "16" while the prices show two decimals.
                    desglose = " " & IVAPAIS & " " & Format(iva, "0.00") & "% " & Mone & " " & ivaunit

                    prP = txtprex.Text & " " & Mone & " " & Format(prpUnit, "#,##0.00")

                    totalPagar = "TOTAL A PAGAR " & Mone & " " & Format(prpVeri, "#,##0.00")
                End If
            Else
                ' With tax off, desglose and totalPagar are empty, so the price line prints alone.
                prpUnit = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)

                prP = txtprex.Text & " " & Mone & " " & Format(prpUnit, "#,##0.00")

                desglose = ""
                totalPagar = ""
            End If

            ' Draws the company name and RifEmpresa in 4 pt, centred across the label width minus
            ' 10, above everything else.
            If chkdatos.CheckState = CheckState.Checked Then
                newFont = New System.Drawing.Font("Arial", 4, _
                   System.Drawing.FontStyle.Regular)
                Dim rect1 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                ev.Graphics.DrawString(NombreEmpresa.ToString & " " & RifEmpresa.ToString, newFont, _
                       System.Drawing.Brushes.Black, rect1, _
                       cFormat)

                verticalOffset += newFont.GetHeight(ev.Graphics)
            End If

            Dim addW As Integer = 0
            ' When the logo file exists, it is drawn 50 by 50 at the left, and addW reserves 70
            ' units so that the barcode and date start to its right.
            If My.Computer.FileSystem.FileExists(RGlobaL & Empfolder & "Servicios\logo.jpg") Then
                ev.Graphics.DrawImage(Image.FromStream(File.OpenRead(RGlobaL & Empfolder & "Servicios\logo.jpg")), leftPos + 10, topPos + (verticalOffset + 5), 50, 50)
                addW = 70
            End If

            ' The barcode fills the label width left over after the logo space and a 10-unit
            ' margin, at a fixed height of 50.
            sizecodeW = _labelWidth - (addW + 10)
            sizecodeH = 50

            If chkbarra.CheckState = CheckState.Checked Then


                If ComboBox1.Text = "Code39" Then

                    Dim c39 As New Code39()
                    ev.Graphics.DrawImage(c39.Generate(ItemsGrid.Item(0, linea).Value), leftPos + addW, topPos + (verticalOffset + 5), sizecodeW, sizecodeH)
                    ' Code39 and EAN-13 advance the offset by 48, while Code128 advances it by 40,
                    ' so text starts closer under a Code128 bar.
                    verticalOffset += sizecodeH - 2

                ElseIf ComboBox1.Text = "Ean13" Then

                    ' A value that is not numeric or is shorter than 13 characters falls back to
                    ' Code128 rather than EAN-13.
                    If Not IsNumeric(ItemsGrid.Item(0, linea).Value) OrElse CStr(ItemsGrid.Item(0, linea).Value).Length < 13 Then
                        Dim code128 As New Code128_CharacterSetB

                        ev.Graphics.DrawImage(code128.Generate(ItemsGrid.Item(0, linea).Value, True), leftPos + addW, topPos + (verticalOffset + 5), sizecodeW, sizecodeH)

                        verticalOffset += sizecodeH - 10
                    Else
                        Dim ean13 As New EAN13()
                        ev.Graphics.DrawImage(ean13.Generate(ItemsGrid.Item(0, linea).Value), leftPos + addW, topPos + (verticalOffset + 5), sizecodeW, sizecodeH)
                        verticalOffset += sizecodeH - 2
                    End If

                Else
                    ' Any other selection, including an empty one, is written back to the combo as
                    ' Code128 and printed with that symbology.
                    ComboBox1.Text = "Code128"
                    Dim code128 As New Code128_CharacterSetB
                    ev.Graphics.DrawImage(code128.Generate(ItemsGrid.Item(0, linea).Value, True), leftPos + addW, topPos + (verticalOffset + 5), sizecodeW, sizecodeH)
                    verticalOffset += sizecodeH - 10
                End If

            ElseIf addW > 0 Then
                ' With no barcode but a logo, the offset moves down 40 so the text lines start
                ' lower beside the 50-unit logo.
                verticalOffset += 5 + 35
            End If

            Dim items As New System.Text.StringBuilder()
            Dim fecha As String
            If (chkfecha.CheckState = CheckState.Checked) Then

                newFont = New System.Drawing.Font("Arial", 8, _
                              System.Drawing.FontStyle.Bold)

                If ItemsGrid.Item(5, linea).Value <> "" Then
                    ' Takes at most the first 12 characters of column 5. An empty cell uses
                    ' today's date converted to text in the current culture.
                    fecha = Strings.Left(ItemsGrid.Item(5, linea).Value, 12)
                Else
                    fecha = Today.Date
                End If


                items.Length = 0
                If IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA" Then
                    ' This keeps positions 4-5 and 9-10 of the text. For dd/MM/yyyy text, those
                    ' are the month and the last two digits of the year.
                    items.Append("Fecha: " & Mid(fecha, 4, 2) & "/" & Mid(fecha, 9, 2))
                Else
                    items.Append("Fecha: " & Strings.Left(fecha, 12))
                End If

                ' The date is drawn left-aligned in the barcode's column, so it lines up beside
                ' the logo rather than being centred on the label.
                Dim rect10 As New System.Drawing.Rectangle(leftPos + addW, _
                                                           topPos + verticalOffset, _
                                                           sizecodeW, _
                                                           CType(newFont.GetHeight(ev.Graphics), Integer))
                ev.Graphics.DrawString(items.ToString(), newFont, _
                                       System.Drawing.Brushes.Black, rect10, _
                                       cFormat2)
                verticalOffset += newFont.GetHeight(ev.Graphics)

            End If

            If Line1CheckBox.CheckState = CheckState.Checked Then
                Dim dt As String = "", vt As String = ""
                ' These comparisons use the exact list texts added at load, including "Codigo"
                ' without an accent and "Descripción" with one.
                If Level1ComboBox.Text = "Codigo" Then

                    items.Length = 0

                    items.Append("Código: " & ItemsGrid.Item(0, linea).Value)

                    lineStyle = System.Drawing.FontStyle.Bold

                ElseIf Level1ComboBox.Text = "Descripción" Then

                    items.Length = 0

                    items.Append(ItemsGrid.Item(1, linea).Value)

                    lineStyle = System.Drawing.FontStyle.Regular

                ElseIf Level1ComboBox.Text = "Referencia" Then

                    items.Length = 0

                    items.Append("Ref: " & Strings.Left(ItemsGrid.Item(4, linea).Value, 30))

                    lineStyle = System.Drawing.FontStyle.Regular

                ElseIf Level1ComboBox.Text = "Precio" Then

                    items.Length = 0
                    items.Append(prP)

                    lineStyle = System.Drawing.FontStyle.Bold

                    dt = desglose
                    vt = totalPagar
                    lineaPrecio = 1
                End If

                ' The tax and total lines below reuse this font, so they print at the same size
                ' and style as the price line.
                newFont = New System.Drawing.Font("Arial", Line1FontSizeUpDown.Value, lineStyle)

                Dim rect1 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                ev.Graphics.DrawString(items.ToString(), newFont, _
                       System.Drawing.Brushes.Black, rect1, _
                       cFormat)
                verticalOffset += newFont.GetHeight(ev.Graphics)

                ' lineaPrecio marks which line showed the price, so the tax and total lines print
                ' only under that line and in its font. dt and vt stay empty for any other choice.
                If (lineaPrecio = 1) Then
                    ' dt and vt are empty when tax is off, so in that case only the price line
                    ' appears.
                    If (dt.Length > 0) Then
                        Dim rect2 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                        ev.Graphics.DrawString(dt, newFont, _
                               System.Drawing.Brushes.Black, rect2, _
                               cFormat)
                        verticalOffset += newFont.GetHeight(ev.Graphics)
                    End If

                    If (vt.Length > 0) Then
                        Dim rect3 As New System.Drawing.Rectangle(leftPos, _
                       topPos + verticalOffset, _labelWidth - 10, _
                       CType(newFont.GetHeight(ev.Graphics), Integer))

                        ev.Graphics.DrawString(vt, newFont, _
                               System.Drawing.Brushes.Black, rect3, _
                               cFormat)
                        verticalOffset += newFont.GetHeight(ev.Graphics)
                    End If
                End If
            End If

            If Line2CheckBox.CheckState = CheckState.Checked Then
                Dim dt As String = "", vt As String = ""
                If Level2ComboBox.Text = "Codigo" Then

                    items.Length = 0

                    items.Append("Código: " & ItemsGrid.Item(0, linea).Value)

                    lineStyle = System.Drawing.FontStyle.Bold

                ElseIf Level2ComboBox.Text = "Descripción" Then

                    items.Length = 0

                    items.Append(ItemsGrid.Item(1, linea).Value)

                    lineStyle = System.Drawing.FontStyle.Regular

                ElseIf Level2ComboBox.Text = "Referencia" Then

                    items.Length = 0

                    items.Append("Ref: " & Strings.Left(ItemsGrid.Item(4, linea).Value, 30))

                    lineStyle = System.Drawing.FontStyle.Regular

                ElseIf Level2ComboBox.Text = "Precio" Then

                    items.Length = 0
                    items.Append(prP)

                    lineStyle = System.Drawing.FontStyle.Bold

                    dt = desglose
                    vt = totalPagar
                    lineaPrecio = 2
                End If

                newFont = New System.Drawing.Font("Arial", Line2FontSizeUpDown.Value, lineStyle)

                Dim rect1 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                ev.Graphics.DrawString(items.ToString(), newFont, _
                       System.Drawing.Brushes.Black, rect1, _
                       cFormat)
                verticalOffset += newFont.GetHeight(ev.Graphics)

                If (lineaPrecio = 2) Then
                    If (dt.Length > 0) Then
                        Dim rect2 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                        ev.Graphics.DrawString(dt, newFont, _
                               System.Drawing.Brushes.Black, rect2, _
                               cFormat)
                        verticalOffset += newFont.GetHeight(ev.Graphics)
                    End If

                    If (vt.Length > 0) Then
                        Dim rect3 As New System.Drawing.Rectangle(leftPos, _
                       topPos + verticalOffset, _labelWidth - 10, _
                       CType(newFont.GetHeight(ev.Graphics), Integer))

                        ev.Graphics.DrawString(vt, newFont, _
                               System.Drawing.Brushes.Black, rect3, _
                               cFormat)
                        verticalOffset += newFont.GetHeight(ev.Graphics)
                    End If
                End If
            End If

            If Line3CheckBox.CheckState = CheckState.Checked Then
                Dim dt As String = "", vt As String = ""
                If Level3ComboBox.Text = "Codigo" Then

                    items.Length = 0

                    items.Append("Código: " & ItemsGrid.Item(0, linea).Value)

                    lineStyle = System.Drawing.FontStyle.Bold

                ElseIf Level3ComboBox.Text = "Descripción" Then

                    items.Length = 0

                    items.Append(ItemsGrid.Item(1, linea).Value)

                    lineStyle = System.Drawing.FontStyle.Regular

                ElseIf Level3ComboBox.Text = "Referencia" Then

                    items.Length = 0

                    items.Append("Ref: " & Strings.Left(ItemsGrid.Item(4, linea).Value, 30))

                    lineStyle = System.Drawing.FontStyle.Regular

                ElseIf Level3ComboBox.Text = "Precio" Then

                    items.Length = 0
                    items.Append(prP)

                    lineStyle = System.Drawing.FontStyle.Bold

                    dt = desglose
                    vt = totalPagar
                    lineaPrecio = 3
                End If

                newFont = New System.Drawing.Font("Arial", Line3FontSizeUpDown.Value, lineStyle)

                Dim rect1 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                ev.Graphics.DrawString(items.ToString(), newFont, _
                       System.Drawing.Brushes.Black, rect1, _
                       cFormat)
                verticalOffset += newFont.GetHeight(ev.Graphics)

                If (lineaPrecio = 3) Then
                    If (dt.Length > 0) Then
                        Dim rect2 As New System.Drawing.Rectangle(leftPos, _
                        topPos + verticalOffset, _labelWidth - 10, _
                        CType(newFont.GetHeight(ev.Graphics), Integer))

                        ev.Graphics.DrawString(dt, newFont, _
                               System.Drawing.Brushes.Black, rect2, _
                               cFormat)
                        verticalOffset += newFont.GetHeight(ev.Graphics)
                    End If

                    If (vt.Length > 0) Then
                        Dim rect3 As New System.Drawing.Rectangle(leftPos, _
                       topPos + verticalOffset, _labelWidth - 10, _
                       CType(newFont.GetHeight(ev.Graphics), Integer))

                        ev.Graphics.DrawString(vt, newFont, _
                               System.Drawing.Brushes.Black, rect3, _
                               cFormat)
                        verticalOffset += newFont.GetHeight(ev.Graphics)
                    End If
                End If
            End If


            ' Each label lays out its contents from its own top edge again.
            verticalOffset = 0

            ' PorActual counts the copies already printed of the current row. With 3 copies it
            ' goes 0, 1, 2, and when it equals 3 - 1 the next label moves on to the next row.
            If PorActual = (Val(ItemsGrid.Item(3, linea).Value) - 1) Then
                linea += 1
                PorActual = 0

            Else
                PorActual += 1
            End If

            ' Labels fill across before going down. leftPos goes 30, 290, 550, and since 550 is at
            ' least 500, the fourth label starts a new row 165 units lower at 30.
            If leftPos >= 500 Then
                topPos += 165
                leftPos = 30
            Else
                leftPos += 260
            End If

            ' ItemsImpresos counts labels for the whole job, and ItemsActuales counts labels on
            ' this page only.
            ItemsImpresos += 1
            ItemsActuales += 1

        End While

        ' When the job is done, both counters go back to 0 so a later print starts from a fresh
        ' count. Otherwise only the page counter resets and another page is requested.
        If (ItemsImpresos >= maximoTotal) Then
            ItemsImpresos = 0
            ItemsActuales = 0
            topPos = 50
            leftPos = 30
            ev.HasMorePages = False
        Else
            topPos += 20
            ItemsActuales = 0
            topPos = 50
            leftPos = 30
            ev.HasMorePages = True
        End If

    End Sub

    ''' <summary>
    ''' Runs Local_Cierra on every close request. e.Cancel is never set here, so this handler does
    ''' not stop the form from closing.
    ''' </summary>
    Private Sub etiquet_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Local_Cierra()

    End Sub

    Private Sub etiquet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lbldress.Text = ""
        ' Local_inicia runs before the captions below are built from IVAPAIS and before the tax
        ' classes are chosen.
        Local_inicia()

        Label34.Text = IVAPAIS
        chkiva.Text = "Incluir Impuesto (" & IVAPAIS & ")"
        cmbiva.Items.Clear()

        ' A non-taxpayer is offered only EXENTO. A taxpayer always gets IVA1, gets IVA2 and IVA3
        ' only when their rates are above 0, and gets EXENTO last.
        If Not IsContribuyente Then
            cmbiva.Items.Add("EXENTO")
        Else
            cmbiva.Items.Add("IVA1")
            If VatRate2 > 0 Then cmbiva.Items.Add("IVA2")
            If VatRate3 > 0 Then cmbiva.Items.Add("IVA3")
            cmbiva.Items.Add("EXENTO")
        End If

        ' evenezuela is cleared on every load and holds "P.M.V.P" only when IntCountry matches
        ' this exact uppercase text.
        If IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA" Then
            evenezuela.Length = 0
            evenezuela.Append("P.M.V.P")
        Else
            evenezuela.Length = 0
        End If

        Label2.Text = "Precio " & Mone

        ' The selected text is passed unchanged to AplicaRConf and compared with "Termica
        ' Personalizada", so these entries act as keys as well as captions.
        cmbcombo.Items.Add("Carta I 30 Etiq. Hoja (5 x 2.5 cm)")
        cmbcombo.Items.Add("Carta II 50 Etiq. Hoja (3.7 x 2.5 cm)")
        cmbcombo.Items.Add("Carta III 18 Etiq. Hoja (6,7 x 4.2 cm)")
        cmbcombo.Items.Add("Termica 1 Rollo (5,5 cm x 3 cm)")
        cmbcombo.Items.Add("Termica 1 Rollo (5,5 cm x 1,5 cm)")
        cmbcombo.Items.Add("Termica 1 Rollo (3,18 cm x 2,54 cm)")
        cmbcombo.Items.Add("Termica 1 Rollo (2,5 cm x 1,5 cm)")
        cmbcombo.Items.Add("Termica Personalizada")

        ComboBox1.Items.Add("Code128")
        ComboBox1.Items.Add("Code39")
        ComboBox1.Items.Add("Ean13")

        cmbpre.Items.Add("Personalizada")
        cmbpre.Items.Add("Estilo 1")
        cmbpre.Items.Add("Estilo 2")

        ' The print handler matches these exact strings, so changing a caption here also means
        ' changing the comparisons there.
        Level1ComboBox.Items.Add("Codigo")
        Level1ComboBox.Items.Add("Descripción")
        Level1ComboBox.Items.Add("Referencia")
        Level1ComboBox.Items.Add("Precio")

        Level2ComboBox.Items.Add("Codigo")
        Level2ComboBox.Items.Add("Descripción")
        Level2ComboBox.Items.Add("Referencia")
        Level2ComboBox.Items.Add("Precio")

        Level3ComboBox.Items.Add("Codigo")
        Level3ComboBox.Items.Add("Descripción")
        Level3ComboBox.Items.Add("Referencia")
        Level3ComboBox.Items.Add("Precio")

        ' The template list is filled first, then the template named in lblplantilla is applied,
        ' and then Reserva.prc is loaded from RLocaL.
        mostrarFiles(RGlobaL & Empfolder & "Servicios\cde\")
        AplicaRConf(lblplantilla.Text)

        EtiquetasOpen(RLocaL & "Reserva.prc")

        lblreserva.Text = "Reserva.prc"

    End Sub

    ''' <summary>
    ''' Creates the folder if it is missing, then lists the names, without paths, of the .prc files
    ''' directly inside it. Any exception is swallowed, which leaves the list empty or part-filled.
    ''' </summary>
    Sub mostrarFiles(ByVal carpeta As String)
        ListBox1.Items.Clear()
        Try
            If My.Computer.FileSystem.DirectoryExists(carpeta) = False Then
                My.Computer.FileSystem.CreateDirectory(carpeta)
            End If

            Dim archivo As System.IO.FileInfo

            For Each sFileName As String In My.Computer.FileSystem.GetFiles(carpeta, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.prc")
                archivo = New System.IO.FileInfo(sFileName)
                ListBox1.Items.Add(archivo.Name)
            Next

        Catch ex As Exception

        End Try
    End Sub


    Private Sub Level1ComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Level1ComboBox.GotFocus
        ' Clears the system clipboard whenever the combo gains focus. Together with the key
        ' filter, this keeps text from being typed or pasted into it.
        My.Computer.Clipboard.Clear()
    End Sub

    Private Sub Level1ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Level1ComboBox.KeyPress
        Select Case e.KeyChar
            ' Enter (Chr(13)) passes through, and every other key is replaced with Chr(0) so no
            ' character is typed. As a result, values can only be picked from the list.
            Case Chr(13)
                Return
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Same focus guard as Level1ComboBox.
    ''' </summary>
    Private Sub Level2ComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Level2ComboBox.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same key filter as Level1ComboBox: only Enter gets through.
    ''' </summary>
    Private Sub Level2ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Level2ComboBox.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Return
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Same focus guard as Level1ComboBox.
    ''' </summary>
    Private Sub Level3ComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Level3ComboBox.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same key filter as Level1ComboBox: only Enter gets through.
    ''' </summary>
    Private Sub Level3ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Level3ComboBox.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Return
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Same focus guard as Level1ComboBox.
    ''' </summary>
    Private Sub cmbpre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbpre.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same key filter as Level1ComboBox: only Enter gets through.
    ''' </summary>
    Private Sub cmbpre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbpre.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Return
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Same focus guard as Level1ComboBox.
    ''' </summary>
    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same key filter as Level1ComboBox: only Enter gets through.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Return
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    ''' <summary>
    ''' Same focus guard as Level1ComboBox.
    ''' </summary>
    Private Sub cmbcombo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcombo.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Same key filter as Level1ComboBox: only Enter gets through.
    ''' </summary>
    Private Sub cmbcombo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbcombo.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Return
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    Private Sub cmbcombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcombo.SelectedIndexChanged

        ' An empty selection is ignored, so no template is applied and the size boxes keep their
        ' state.
        If cmbcombo.Text = "" Then Return

        ' The template is applied before Label13 is set, so Label13 shows the barcode type as it
        ' stands after AplicaRConf runs.
        AplicaRConf(cmbcombo.Text)

        Label13.Text = ComboBox1.Text


        ' Only the custom thermal size lets the user type a width and height. Every preset locks
        ' both boxes.
        If (cmbcombo.Text = "Termica Personalizada") Then
            WidthTextBox.Enabled = True
            HeightTextBox.Enabled = True
        Else
            WidthTextBox.Enabled = False
            HeightTextBox.Enabled = False
        End If


        ' Runs last, after the template and the size boxes have been set.
        adjustetiquet()
    End Sub

End Class
