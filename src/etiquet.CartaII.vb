' Prints labels from the rows of ItemsGrid in the PrintPage handler PrintCartaIIPage, one page per
' call. Labels fill the page left to right and then top to bottom. Each label can carry a company
' line, a barcode, up to three chosen text lines and a date. Progress lives in form fields shared
' between calls: linea is the grid row, PorActual the copies of that row already printed,
' ItemsActuales the labels on this page and ItemsImpresos the labels in the whole job.
' HasMorePages tells the print system whether to call again and resume from those fields.
Imports System.Text
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Partial Public Class etiquet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns read from ItemsGrid: 0 code, 1 description, 2 price, 3 copies, 4 reference, 5 date,
    ''' 6 tax code. vPosition is the running vertical offset inside the current label, and topMargin
    ''' and leftMargin give its corner. All three are locals, so every page starts at 46, 20.
    ''' </summary>
    Private Sub PrintCartaIIPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim vPosition As Integer
        Dim FStilo As FontStyle
        Dim topMargin = 46
        Dim leftMargin = 20
        Dim myFont As Font
        Dim sf As StringFormat
        sf = New StringFormat()
        Dim csf As StringFormat
        csf = New StringFormat(StringFormatFlags.NoClip)
        Dim clf As StringFormat
        clf = New StringFormat(StringFormatFlags.NoClip)
        myFont = New Font("Arial", 8, FontStyle.Regular)
        sf.Alignment = StringAlignment.Far
        csf.Alignment = StringAlignment.Center
        clf.Alignment = StringAlignment.Near
        Dim IvaLinea As Double
        Dim lineaPrecio As Integer
        Dim IbisFinal, ImporteFinal As Double
        Dim PrecioTotal As Double
        Dim OpcIva, PrecioFinal As String
        Dim PrecioFinal2 As String
        ' The loop stops at whichever limit comes first: the per-page maxItems or the job-wide
        ' maximoTotal.
        While ItemsActuales < maxItems And ItemsImpresos < maximoTotal
            ' A row with no copies prints none, as the total counts none for it.
            While Val(ItemsGrid.Item(3, linea).Value) < 1
                linea += 1
            End While
            ' The tax code in column 6 picks one of three configured rates. Any other code, EXENTO
            ' included, gives a rate of 0.
            If ItemsGrid.Item(6, linea).Value = "IVA1" Then
                IvaLinea = VatRate1
            ElseIf ItemsGrid.Item(6, linea).Value = "IVA2" Then
                IvaLinea = VatRate2
            ElseIf ItemsGrid.Item(6, linea).Value = "IVA3" Then
                IvaLinea = VatRate3
            Else
                IvaLinea = 0
            End If
            ' With tax display on there are three cases. EXENTO prints the price unchanged with an
            ' (E) mark. When yesiva is set, the grid price already includes tax and the base is
            ' backed out. Otherwise tax is added on top. PrecioFinal is the main price line and
            ' PrecioFinal2 the total line.
            If chkiva.CheckState = Windows.Forms.CheckState.Checked Then
                If ItemsGrid.Item(6, linea).Value = "EXENTO" Then
                    OpcIva = "(E) "
                    ImporteFinal = CDbl(ItemsGrid.Item(2, linea).Value)
                    IbisFinal = 0.0
                    PrecioFinal = txtprex.Text & " " & Mone & Format(ImporteFinal, "#,##0.00") & OpcIva
                    PrecioFinal2 = "TOTAL A PAGAR " & Mone & " " & Format(ImporteFinal, "#,##0.00")
                Else
                    If yesiva = True Then
                        ' The divisor is 1 + rate/100. A rate of 16 gives 1.16, and a price of 116
                        ' then gives a base of 100.
                        ImporteFinal = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value) / (1 + CDbl(Format(IvaLinea, "00.00")) / 100), dectot)
                        ' The rate goes through Format with two decimals, so the base and the tax
                        ' both use the rate rounded to two places.
                        IbisFinal = Math.Round((ImporteFinal * Format(IvaLinea, "00.00")) / 100, dectot)
                        PrecioTotal = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                    Else
                        ' Here the grid price is the base. A price of 100 at a rate of 16 gives a
                        ' tax of 16 and a PrecioTotal of 116, each rounded to dectot decimals.
                        ImporteFinal = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                        IbisFinal = Math.Round((ImporteFinal * Format(IvaLinea, "00.00")) / 100, dectot)
                        PrecioTotal = Math.Round(ImporteFinal + IbisFinal, dectot)
                    End If
                    OpcIva = IVAPAIS & " " & IvaLinea & "% " & Mone & IbisFinal
                    PrecioFinal = txtprex.Text & " " & Mone & Format(ImporteFinal, "#,##0.00") & OpcIva
                    PrecioFinal2 = "TOTAL A PAGAR " & Mone & " " & Format(PrecioTotal, "#,##0.00")
                End If
            Else
                ' Without tax display the price is only rounded and PrecioFinal2 stays empty, so a
                ' Precio text line prints as one line.
                ImporteFinal = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                PrecioFinal = txtprex.Text & " " & Mone & " " & Format(ImporteFinal, "#,##0.00")
                OpcIva = "" : PrecioFinal2 = ""
            End If
            ' The company name and tax id go in a 4-point line, centred across the label width
            ' minus 10.
            If chkdatos.CheckState = Windows.Forms.CheckState.Checked Then
                myFont = New Font("Arial", 4, FontStyle.Regular)
                Dim r1 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(NombreEmpresa.ToString & " " & RifEmpresa.ToString, myFont, Brushes.Black, r1, csf)
                vPosition += myFont.GetHeight(ev.Graphics)
            End If
            Dim anchoQuiet As Integer
            ' The side inset is a twelfth of the label, which is a tenth of the barcode width left.
            anchoQuiet = _labelWidth / 12
            sizecodeW = _labelWidth - (anchoQuiet * 2)
            ' The barcode image is stretched into this box whatever its own size, and the box is
            ' half the label tall.
            sizecodeH = _labelHeight / 2
            If chkbarra.CheckState = Windows.Forms.CheckState.Checked Then
                If ComboBox1.Text = "Code39" Then
                    Dim x As New Code39
                    ev.Graphics.DrawImage(x.Generate(ItemsGrid.Item(0, linea).Value), leftMargin + anchoQuiet, topMargin + vPosition, CInt(sizecodeW), CInt(sizecodeH))
                    ' The offset after the barcode is 2 less than its height for Code39 and EAN13
                    ' and 10 less for Code128. The next text therefore starts that far up inside
                    ' the barcode box.
                    vPosition += sizecodeH - 2
                ElseIf ComboBox1.Text = "Ean13" Then
                    ' EAN13 is drawn only for a numeric value of at least 13 characters. Anything
                    ' else falls back to Code128 set B, for example ABC123 or a 12-digit number.
                    If Not IsNumeric(ItemsGrid.Item(0, linea).Value) OrElse CStr(ItemsGrid.Item(0, linea).Value).Length < 13 Then
                        Dim x As New Code128_CharacterSetB
                        ev.Graphics.DrawImage(x.Generate(ItemsGrid.Item(0, linea).Value, True), leftMargin + anchoQuiet, topMargin + vPosition, CInt(sizecodeW), CInt(sizecodeH))
                        vPosition += sizecodeH - 10
                    Else
                        Dim x As New EAN13
                        ev.Graphics.DrawImage(x.Generate(ItemsGrid.Item(0, linea).Value), leftMargin + anchoQuiet, topMargin + vPosition, CInt(sizecodeW), CInt(sizecodeH))
                        vPosition += sizecodeH - 2
                    End If
                Else
                    ' Any other symbology choice is rewritten to Code128 on the combo itself, so
                    ' the setting matches the barcode drawn.
                    ComboBox1.Text = "Code128"
                    Dim x As New Code128_CharacterSetB
                    ev.Graphics.DrawImage(x.Generate(ItemsGrid.Item(0, linea).Value, True), leftMargin + anchoQuiet, topMargin + vPosition, CInt(sizecodeW), CInt(sizecodeH))
                    vPosition += sizecodeH - 10
                End If
            End If
            ' One builder serves the three text lines and the date, and each branch clears it
            ' before appending. When a level combo matches none of the four choices, the builder
            ' and FStilo keep what the previous line left, and that text is drawn again.
            Dim valorTexto As New StringBuilder()
            If Line1CheckBox.CheckState = Windows.Forms.CheckState.Checked Then
                Dim PreciomL As String = ""
                ' Codigo prints the code in bold. Descripción and Referencia print the first 30
                ' characters of their column. Precio prints the price line in bold and marks this
                ' line for a following total line.
                If Level1ComboBox.Text = "Codigo" Then
                    valorTexto.Length = 0
                    valorTexto.Append(ItemsGrid.Item(0, linea).Value)
                    FStilo = FontStyle.Bold
                ElseIf Level1ComboBox.Text = "Descripción" Then
                    valorTexto.Length = 0
                    valorTexto.Append(Microsoft.VisualBasic.Left(ItemsGrid.Item(1, linea).Value, 30))
                    FStilo = FontStyle.Regular
                ElseIf Level1ComboBox.Text = "Referencia" Then
                    valorTexto.Length = 0
                    valorTexto.Append("Ref: " & Microsoft.VisualBasic.Left(ItemsGrid.Item(4, linea).Value, 30))
                    FStilo = FontStyle.Regular
                ElseIf Level1ComboBox.Text = "Precio" Then
                    valorTexto.Length = 0
                    valorTexto.Append(PrecioFinal)
                    FStilo = FontStyle.Bold
                    PreciomL = PrecioFinal2
                    lineaPrecio = 1
                End If
                myFont = New Font("Arial", Convert.ToSingle(Line1FontSizeUpDown.Value), FStilo)
                Dim r1 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(valorTexto.ToString, myFont, Brushes.Black, r1, csf)
                vPosition += myFont.GetHeight(ev.Graphics)
                ' lineaPrecio is not reset between labels, but PreciomL is cleared for each line.
                ' The total line therefore follows only the line that chose Precio, and only when
                ' tax display produced a total.
                If lineaPrecio = 1 Then
                    If PreciomL.Length > 0 Then
                        Dim r2 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(PreciomL, myFont, Brushes.Black, r2, csf)
                        vPosition += myFont.GetHeight(ev.Graphics)
                    End If
                End If

            End If
            ' The second and third lines repeat this pattern, each with its own combo and font
            ' size.
            If Line2CheckBox.CheckState = Windows.Forms.CheckState.Checked Then
                Dim PreciomL As String = ""
                If Level2ComboBox.Text = "Codigo" Then
                    valorTexto.Length = 0
                    valorTexto.Append(ItemsGrid.Item(0, linea).Value)
                    FStilo = FontStyle.Bold
                ElseIf Level2ComboBox.Text = "Descripción" Then
                    valorTexto.Length = 0
                    valorTexto.Append(Microsoft.VisualBasic.Left(ItemsGrid.Item(1, linea).Value, 30))
                    FStilo = FontStyle.Regular
                ElseIf Level2ComboBox.Text = "Referencia" Then
                    valorTexto.Length = 0
                    valorTexto.Append("Ref: " & Microsoft.VisualBasic.Left(ItemsGrid.Item(4, linea).Value, 30))
                    FStilo = FontStyle.Regular
                ElseIf Level2ComboBox.Text = "Precio" Then
                    valorTexto.Length = 0
                    valorTexto.Append(PrecioFinal)
                    FStilo = FontStyle.Bold
                    PreciomL = PrecioFinal2
                    lineaPrecio = 2
                End If
                myFont = New Font("Arial", Convert.ToSingle(Line2FontSizeUpDown.Value), FStilo)
                Dim r1 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(valorTexto.ToString, myFont, Brushes.Black, r1, csf)
                vPosition += myFont.GetHeight(ev.Graphics)
                If lineaPrecio = 2 Then
                    If PreciomL.Length > 0 Then
                        Dim r2 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(PreciomL, myFont, Brushes.Black, r2, csf)
                        vPosition += myFont.GetHeight(ev.Graphics)
                    End If
                End If

            End If
            If Line3CheckBox.CheckState = Windows.Forms.CheckState.Checked Then
                Dim PreciomL As String = ""
                If Level3ComboBox.Text = "Codigo" Then
                    valorTexto.Length = 0
                    valorTexto.Append(ItemsGrid.Item(0, linea).Value)
                    FStilo = FontStyle.Bold
                ElseIf Level3ComboBox.Text = "Descripción" Then
                    valorTexto.Length = 0
                    valorTexto.Append(Microsoft.VisualBasic.Left(ItemsGrid.Item(1, linea).Value, 30))
                    FStilo = FontStyle.Regular
                ElseIf Level3ComboBox.Text = "Referencia" Then
                    valorTexto.Length = 0
                    valorTexto.Append("Ref: " & Microsoft.VisualBasic.Left(ItemsGrid.Item(4, linea).Value, 30))
                    FStilo = FontStyle.Regular
                ElseIf Level3ComboBox.Text = "Precio" Then
                    valorTexto.Length = 0
                    valorTexto.Append(PrecioFinal)
                    FStilo = FontStyle.Bold
                    PreciomL = PrecioFinal2
                    lineaPrecio = 3
                End If
                myFont = New Font("Arial", Convert.ToSingle(Line3FontSizeUpDown.Value), FStilo)
                Dim r1 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(valorTexto.ToString, myFont, Brushes.Black, r1, csf)
                vPosition += myFont.GetHeight(ev.Graphics)
                If lineaPrecio = 3 Then
                    If PreciomL.Length > 0 Then
                        Dim r2 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(PreciomL, myFont, Brushes.Black, r2, csf)
                        vPosition += myFont.GetHeight(ev.Graphics)
                    End If
                End If

            End If
            If chkfecha.CheckState = Windows.Forms.CheckState.Checked Then
                myFont = New Font("Arial", 5, FontStyle.Regular)
                Dim FechaEn As String
                ' The date is column 5 cut to 12 characters, or today's date as a string when that
                ' cell is empty.
                If ItemsGrid.Item(5, linea).Value <> "" Then
                    FechaEn = Microsoft.VisualBasic.Left(ItemsGrid.Item(5, linea).Value, 12)
                Else
                    FechaEn = Today.Date
                End If
                valorTexto.Length = 0
                ' For Venezuela only the month and two-digit year are shown, taken by position. A
                ' value such as 25/03/2024 gives Fecha: 03/24, so this depends on a dd/MM/yyyy
                ' layout.
                If IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA" Then
                    valorTexto.Append("Fecha: " & Mid(FechaEn, 4, 2) & "/" & Mid(FechaEn, 9, 2))
                Else
                    valorTexto.Append("Fecha: " & Microsoft.VisualBasic.Left(FechaEn, 12))
                End If
                Dim r1 As New Rectangle(leftMargin, topMargin + vPosition, _labelWidth - 10, myFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(valorTexto.ToString, myFont, Brushes.Black, r1, csf)
                vPosition += myFont.GetHeight(ev.Graphics)
            End If
            ' The reset lets the next label draw from the top of its own cell, so the vertical cut
            ' guide below starts at topMargin.
            vPosition = 0
            If chkcut.CheckState = Windows.Forms.CheckState.Checked Then
                ' The horizontal cut guide sits 90 below the row top, inside the 100-unit row
                ' pitch.
                ev.Graphics.DrawLine(Pens.LightGray, 1, topMargin + 90, 800, topMargin + 90)
            End If
            ' With 3 copies PorActual runs 0, 1, 2. On the third label linea moves to the next row
            ' and the count restarts.
            If PorActual = Val(ItemsGrid.Item(3, linea).Value) - 1 Then
                linea = linea + 1
                PorActual = 0
            Else
                PorActual = PorActual + 1
            End If
            ' Columns fall at 20, 180, 340, 500 and 660, and after 660 the test passes, so a row
            ' holds five labels before moving down 100. The vertical cut guide, 150 right of the
            ' label, is drawn only when another column follows.
            If leftMargin >= 640 Then
                topMargin += 100
                leftMargin = 20
            Else
                If chkcut.CheckState = Windows.Forms.CheckState.Checked Then
                    ev.Graphics.DrawLine(Pens.LightGray, leftMargin + 150, topMargin + vPosition, leftMargin + 150, 1020)
                End If
                leftMargin += 160
            End If
            ItemsImpresos = ItemsImpresos + 1
            ItemsActuales = ItemsActuales + 1
        End While
        ' When the job total is reached, both counters reset for a new print and no more pages are
        ' requested. Otherwise only the page counter resets and another page is requested, and
        ' linea and PorActual carry the position into the next call.
        If ItemsImpresos >= maximoTotal Then
            ItemsImpresos = 0
            ItemsActuales = 0
            topMargin = 46 : leftMargin = 20
            ev.HasMorePages = False
        Else
            topMargin += 20
            ItemsActuales = 0
            topMargin = 46 : leftMargin = 20
            ev.HasMorePages = True
        End If
    End Sub

End Class
