' Prints product labels from the rows of ItemsGrid, as a PrintPage handler. Each label stacks an
' optional company line, an optional barcode, up to three text lines and an optional date. The
' handler walks the rows with linea and prints each row as many times as its column 3 count,
' keeping the copy number in PorActual. Labels fill a grid three columns wide, and a page ends
' once maxItems labels are drawn or maximoTotal labels have been printed in all. The counters and
' the row position are fields, so they carry over between the PrintPage events of one job and must
' hold their starting values when printing begins.
Imports System.Drawing.Printing

Partial Public Class etiquet
    Inherits System.Windows.Forms.Form

#Region "Variables Privadas"
    ''' <summary>
    ''' Labels placed per page; each layout's page handler ends the page once this many are drawn.
    ''' </summary>
    Private maxItems As Integer
    ''' <summary>
    ''' Labels printed so far in the whole job, across pages; compared with maximoTotal to decide
    ''' whether another page follows, and reset to 0 when the job ends.
    ''' </summary>
    Private ItemsImpresos As Integer
    ''' <summary>
    ''' Labels drawn on the current page; reset to 0 at the end of every page, whether or not
    ''' another page follows.
    ''' </summary>
    Private ItemsActuales As Integer
    ''' <summary>
    ''' Total labels the job must print; the drawing loop stops as soon as ItemsImpresos reaches it.
    ''' </summary>
    Private maximoTotal As Integer
    ''' <summary>
    ''' Zero-based copy number within the current grid row; returns to 0 when linea moves to the
    ''' next row.
    ''' </summary>
    Private PorActual As Integer
    ''' <summary>
    ''' Index of the ItemsGrid row being printed; it persists between pages so the next page resumes
    ''' at the same row and copy, and it is not reset when the job ends.
    ''' </summary>
    Private linea As Integer
    ''' <summary>
    ''' Barcode drawing size, recomputed for every label from the label size; with a 200 by 80 label
    ''' it comes to 166 by 40.
    ''' </summary>
    Private sizecodeW As Short
    Private sizecodeH As Short
    ''' <summary>
    ''' Set to 200 by 80 at the start of each page event; the text boxes, the quiet zone and the
    ''' barcode size all derive from these two values.
    ''' </summary>
    Private _labelWidth As Integer
    Private _labelHeight As Integer
#End Region

    Friend WithEvents Line1FontSizeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Line3FontSizeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Line2FontSizeUpDown As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Text placed before the currency symbol and the net price on the price line.
    ''' </summary>
    Friend WithEvents txtprex As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When checked, light gray cutting guides are drawn between label rows and columns.
    ''' </summary>
    Friend WithEvents chkcut As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' When checked, the price line gains a tax breakdown line and a total line beneath it.
    ''' </summary>
    Friend WithEvents chkiva As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Draws as many labels as fit on one page. X starts at 20 and steps 280 per label, so the
    ''' columns sit at 20, 300 and 580; once X reaches 580 the next label wraps to X = 20 and Y
    ''' moves down 100. offsetY stacks each part of a label downward from Y and is cleared before
    ''' the next label.
    ''' </summary>
    Private Sub PrintCartaIPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        Dim offsetY As Integer
        Dim fs As FontStyle
        Dim lineaPrecio As Short
        Dim X As Integer = 20
        Dim Y As Integer = 40
        Dim rect As System.Drawing.Rectangle

        Dim arialFont As New Font("Arial", 8, FontStyle.Regular)
        Dim rightFormat As New StringFormat
        Dim centerFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim leftFormat As New StringFormat(StringFormatFlags.NoClip)

        rightFormat.Alignment = StringAlignment.Far
        centerFormat.Alignment = StringAlignment.Center
        leftFormat.Alignment = StringAlignment.Near

        _labelWidth = 200
        _labelHeight = 80


        ' Stops when the page quota or the job total is reached, whichever comes first.
        While ItemsActuales < maxItems And ItemsImpresos < maximoTotal
            ' A row with no copies prints none, as the total counts none for it.
            While Val(ItemsGrid.Item(3, linea).Value) < 1
                ' Val gives 0 for a blank or non-numeric cell, so such rows are skipped as well.
                linea += 1
            End While
            Dim calculoiva As Double
            ' Column 6 holds a tax code that selects one of three rates; any other code, EXENTO
            ' included, gives a rate of 0.
            If ItemsGrid.Item(6, linea).Value = "IVA1" Then
                calculoiva = VatRate1
            ElseIf ItemsGrid.Item(6, linea).Value = "IVA2" Then
                calculoiva = VatRate2
            ElseIf ItemsGrid.Item(6, linea).Value = "IVA3" Then
                calculoiva = VatRate3
            Else
                calculoiva = 0
            End If
            Dim txtprecio As String
            Dim txtDesglose As String
            Dim txtTotal As String
            Dim precioLINEA_NETO As Double
            Dim precioLINEA_IVA As Double
            Dim precioLINEA_TOTAL As Double
            ' With the tax option off, only the price text is built and the breakdown and total
            ' are empty, so the Length checks under the price line draw nothing more.
            If chkiva.CheckState = CheckState.Checked Then
                ' An exempt product prints its column 2 price unrounded, and the total line
                ' repeats that same amount.
                If ItemsGrid.Item(6, linea).Value = "EXENTO" Then
                    txtDesglose = "PRODUCTO EXENTO"
                    precioLINEA_NETO = ItemsGrid.Item(2, linea).Value
                    precioLINEA_IVA = 0

                    txtprecio = txtprex.Text & " " & Mone & " " & Format(precioLINEA_NETO, "#,##0.00")
                    txtTotal = "TOTAL A PAGAR " & Mone & " " & Format(precioLINEA_NETO, "#,##0.00")
                Else
                    If yesiva = True Then
                        ' The price is divided by 1 + rate/100. A price of 112 at 12% gives net
                        ' 100, tax 12 and total 112.
                        precioLINEA_NETO = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value) / (1 + CDbl(Format(calculoiva, "00.00")) / 100), dectot)
                        ' Formatting the rate as "00.00" and converting it back rounds it to two
                        ' decimals before it is used.
                        precioLINEA_IVA = Math.Round(precioLINEA_NETO * CDbl(Format(calculoiva, "00.00")) / 100, dectot)
                        precioLINEA_TOTAL = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                    Else
                        ' Here the price is taken as net and the tax is added on top. A price of
                        ' 100 at 12% gives tax 12 and total 112.
                        precioLINEA_NETO = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                        precioLINEA_IVA = Math.Round(precioLINEA_NETO * CDbl(Format(calculoiva, "00.00")) / 100, dectot)
                        precioLINEA_TOTAL = Math.Round(precioLINEA_NETO + precioLINEA_IVA, dectot)
                    End If
                    txtDesglose = " " & IVAPAIS & " " & Format(calculoiva, "0.00") & "% " & Mone & " " & precioLINEA_IVA
                    txtprecio = txtprex.Text & " " & Mone & " " & Format(precioLINEA_NETO, "#,##0.00")
                    txtTotal = "TOTAL A PAGAR " & Mone & " " & Format(precioLINEA_TOTAL, "#,##0.00")
                End If
            Else
                precioLINEA_NETO = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), dectot)
                txtprecio = txtprex.Text & " " & Mone & " " & Format(precioLINEA_NETO, "#,##0.00")
                txtDesglose = ""
                txtTotal = ""
            End If
            'datos---------------------------------------------------------------------------------------------------------------
            If chkdatos.CheckState = CheckState.Checked Then
                ' The company name and tax id line uses a 4-point font and is drawn only above the
                ' barcode.
                arialFont = New Font("Arial", 4, FontStyle.Regular)
                rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(NombreEmpresa.ToString & " " & RifEmpresa.ToString, arialFont, Brushes.Black, rect, centerFormat)
                offsetY += arialFont.GetHeight(ev.Graphics)
            End If
            '--------------------------------------------------------------------------------------------------------------------
            'barras--------------------------------------------------------------------------------------------------------------
            Dim anchoQuiet As Integer
            ' A twelfth of the label on each side, which is a tenth of the barcode width left.
            anchoQuiet = Math.Round(_labelWidth / 12)

            ' With a width of 200 the quiet zone is Math.Round(16.67) = 17, which leaves 200 - 34
            ' = 166 for the barcode, inset 17 from X.
            sizecodeW = _labelWidth - (anchoQuiet * 2)
            sizecodeH = Math.Round(_labelHeight / 2)

            If chkbarra.CheckState = CheckState.Checked Then
                If ComboBox1.Text = "Code39" Then
                    Dim c As New Code39
                    ev.Graphics.DrawImage(c.Generate(ItemsGrid.Item(0, linea).Value), X + anchoQuiet, Y + offsetY, sizecodeW, sizecodeH)
                    offsetY += (sizecodeH - 2)
                ElseIf ComboBox1.Text = "Ean13" Then
                    ' Even when Ean13 is chosen, a code that is not numeric or has fewer than 13
                    ' characters is drawn as Code128 set B.
                    If Not (IsNumeric(ItemsGrid.Item(0, linea).Value)) OrElse CStr(ItemsGrid.Item(0, linea).Value).Length < 13 Then
                        Dim c As New Code128_CharacterSetB
                        ev.Graphics.DrawImage(c.Generate(ItemsGrid.Item(0, linea).Value, True), X + anchoQuiet, Y + offsetY, sizecodeW, sizecodeH)
                        ' Code128 images move the next line up by 10 units rather than 2, so the
                        ' text that follows overlaps the lower part of the image.
                        offsetY += (sizecodeH - 10)
                    Else
                        Dim c As New EAN13
                        ev.Graphics.DrawImage(c.Generate(ItemsGrid.Item(0, linea).Value), X + anchoQuiet, Y + offsetY, sizecodeW, sizecodeH)
                        offsetY += (sizecodeH - 2)

                    End If
                Else
                    ' Any barcode choice other than Code39 or Ean13 is replaced on the form by
                    ' "Code128", so later labels and later jobs see that value.
                    ComboBox1.Text = "Code128"
                    Dim c As New Code128_CharacterSetB
                    ev.Graphics.DrawImage(c.Generate(ItemsGrid.Item(0, linea).Value, True), X + anchoQuiet, Y + offsetY, sizecodeW, sizecodeH)
                    offsetY += (sizecodeH - 10)

                End If
            End If
            '--------------------------------------------------------------------------------------------------------------------
            'linea 1-------------------------------------------------------------------------------------------------------------
            Dim instexto As New System.Text.StringBuilder
            ' Each text line shows one of four fields chosen by its combo box. If the text matches
            ' none of them, the builder and the font style keep the earlier values.
            If Line1CheckBox.CheckState = CheckState.Checked Then
                Dim txt1 As String = ""
                Dim txt2 As String = ""

                If Level1ComboBox.Text = "Codigo" Then
                    instexto.Length = 0
                    instexto.Append(ItemsGrid.Item(0, linea).Value)
                    fs = FontStyle.Bold
                ElseIf Level1ComboBox.Text = "Descripción" Then
                    instexto.Length = 0
                    ' Descriptions and references are cut to their first 30 characters so that
                    ' they fit the label width.
                    instexto.Append(Strings.Left(ItemsGrid.Item(1, linea).Value, 30))
                    fs = FontStyle.Regular
                ElseIf Level1ComboBox.Text = "Referencia" Then
                    instexto.Length = 0
                    instexto.Append("Ref: " & Strings.Left(ItemsGrid.Item(4, linea).Value, 30))
                    fs = FontStyle.Regular
                ElseIf Level1ComboBox.Text = "Precio" Then
                    instexto.Length = 0
                    instexto.Append(txtprecio)
                    fs = FontStyle.Bold
                    txt1 = txtDesglose
                    txt2 = txtTotal
                    ' lineaPrecio records which line holds the price. The tax breakdown and total
                    ' are drawn only under that line, in its font.
                    lineaPrecio = 1
                End If
                ' The rectangle is one font line high, and offsetY advances by that height, so a
                ' larger point size pushes everything below it further down.
                arialFont = New Font("Arial", CSng(Line1FontSizeUpDown.Value), fs)
                rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(instexto.ToString, arialFont, Brushes.Black, rect, centerFormat)
                offsetY += arialFont.GetHeight(ev.Graphics)

                ' lineaPrecio is declared once per page, not per label; as every label uses the
                ' same settings, the same line keeps matching.
                If lineaPrecio = 1 Then
                    If txt1.Length > 0 Then
                        rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(txt1, arialFont, Brushes.Black, rect, centerFormat)
                        offsetY += arialFont.GetHeight(ev.Graphics)
                    End If

                    If txt2.Length > 0 Then
                        rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(txt2, arialFont, Brushes.Black, rect, centerFormat)
                        offsetY += arialFont.GetHeight(ev.Graphics)
                    End If
                End If
            End If
            '---------------------------------------------------------------------------------------------------------------'
            'linea 2-------------------------------------------------------------------------------------------------------------
            If Line2CheckBox.CheckState = CheckState.Checked Then
                Dim txt1 As String = ""
                Dim txt2 As String = ""

                If Level2ComboBox.Text = "Codigo" Then
                    instexto.Length = 0
                    instexto.Append(ItemsGrid.Item(0, linea).Value)
                    fs = FontStyle.Bold
                ElseIf Level2ComboBox.Text = "Descripción" Then
                    instexto.Length = 0
                    instexto.Append(Strings.Left(ItemsGrid.Item(1, linea).Value, 30))
                    fs = FontStyle.Regular
                ElseIf Level2ComboBox.Text = "Referencia" Then
                    instexto.Length = 0
                    instexto.Append("Ref: " & Strings.Left(ItemsGrid.Item(4, linea).Value, 30))
                    fs = FontStyle.Regular
                ElseIf Level2ComboBox.Text = "Precio" Then
                    instexto.Length = 0
                    instexto.Append(txtprecio)
                    fs = FontStyle.Bold
                    txt1 = txtDesglose
                    txt2 = txtTotal
                    lineaPrecio = 2
                End If
                arialFont = New Font("Arial", CSng(Line2FontSizeUpDown.Value), fs)
                rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(instexto.ToString, arialFont, Brushes.Black, rect, centerFormat)
                offsetY += arialFont.GetHeight(ev.Graphics)

                If lineaPrecio = 2 Then
                    If txt1.Length > 0 Then
                        rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(txt1, arialFont, Brushes.Black, rect, centerFormat)
                        offsetY += arialFont.GetHeight(ev.Graphics)
                    End If

                    If txt2.Length > 0 Then
                        rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(txt2, arialFont, Brushes.Black, rect, centerFormat)
                        offsetY += arialFont.GetHeight(ev.Graphics)
                    End If
                End If
            End If
            '---------------------------------------------------------------------------------------------------------------'

            'linea 3-------------------------------------------------------------------------------------------------------------
            If Line3CheckBox.CheckState = CheckState.Checked Then
                Dim txt1 As String = ""
                Dim txt2 As String = ""

                If Level3ComboBox.Text = "Codigo" Then
                    instexto.Length = 0
                    instexto.Append(ItemsGrid.Item(0, linea).Value)
                    fs = FontStyle.Bold
                ElseIf Level3ComboBox.Text = "Descripción" Then
                    instexto.Length = 0
                    instexto.Append(Strings.Left(ItemsGrid.Item(1, linea).Value, 30))
                    fs = FontStyle.Regular
                ElseIf Level3ComboBox.Text = "Referencia" Then
                    instexto.Length = 0
                    instexto.Append("Ref: " & Strings.Left(ItemsGrid.Item(4, linea).Value, 30))
                    fs = FontStyle.Regular
                ElseIf Level3ComboBox.Text = "Precio" Then
                    instexto.Length = 0
                    instexto.Append(txtprecio)
                    fs = FontStyle.Bold
                    txt1 = txtDesglose
                    txt2 = txtTotal
                    lineaPrecio = 3
                End If
                arialFont = New Font("Arial", CSng(Line3FontSizeUpDown.Value), fs)
                rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(instexto.ToString, arialFont, Brushes.Black, rect, centerFormat)
                offsetY += arialFont.GetHeight(ev.Graphics)

                If lineaPrecio = 3 Then
                    If txt1.Length > 0 Then
                        rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(txt1, arialFont, Brushes.Black, rect, centerFormat)
                        offsetY += arialFont.GetHeight(ev.Graphics)
                    End If

                    If txt2.Length > 0 Then
                        rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                        ev.Graphics.DrawString(txt2, arialFont, Brushes.Black, rect, centerFormat)
                        offsetY += arialFont.GetHeight(ev.Graphics)
                    End If
                End If
            End If
            '---------------------------------------------------------------------------------------------------------------
            'fecha---------------------------------------------------------------------------------------------------------------
            If chkfecha.CheckState = CheckState.Checked Then
                arialFont = New Font("Arial", 5, FontStyle.Regular)
                Dim fechastring As String
                ' Column 5 supplies the date, cut to 12 characters; when it is empty, today's date
                ' is converted to a string in the current culture's short date format.
                If ItemsGrid.Item(5, linea).Value <> "" Then
                    fechastring = Strings.Left(ItemsGrid.Item(5, linea).Value, 12)
                Else
                    fechastring = Today.Date
                End If
                instexto.Length = 0

                If IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA" Then
                    ' For that country only characters 4-5 and 9-10 are kept; for a dd/MM/yyyy
                    ' string this gives the month and the last two digits of the year.
                    instexto.Append("Fecha: " & Mid(fechastring, 4, 2) & "/" & Mid(fechastring, 9, 2))
                Else
                    instexto.Append("Fecha: " & Strings.Left(fechastring, 12))
                End If

                rect = New System.Drawing.Rectangle(X, Y + offsetY, _labelWidth - 10, arialFont.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(instexto.ToString, arialFont, Brushes.Black, rect, centerFormat)
                offsetY += arialFont.GetHeight(ev.Graphics)

            End If
            ' Resets the stack so the next label starts at the top of its cell; the vertical cut
            ' line below therefore starts at Y itself.
            offsetY = 0
            '--------------------------------------------------------------------------------------------------------------------
            If chkcut.CheckState = CheckState.Checked Then
                With ev.Graphics
                    ' The horizontal guide runs across the page at Y + 90, which is 10 units above
                    ' the next row, since rows are 100 apart.
                    .DrawLine(Pens.LightGray, 1, Y + 90, 800, Y + 90)
                End With
            End If


            ' Moves to the next grid row once its column 3 count is reached: a count of 3 prints
            ' copies 0, 1 and 2.
            If PorActual = Val(ItemsGrid.Item(3, linea).Value) - 1 Then
                linea += 1
                PorActual = 0
            Else
                PorActual += 1
            End If


            ' Three labels per row: a label at X = 580 ends the row and the next starts at X = 20,
            ' 100 units lower.
            If X >= 560 Then
                Y += 100
                X = 20
            Else
                If chkcut.CheckState = CheckState.Checked Then
                    With ev.Graphics
                        ' The vertical guide lies at X + 250, in the 80-unit gap between a
                        ' 200-wide label and the next column, and runs down to 1020.
                        .DrawLine(Pens.LightGray, X + 250, Y + offsetY, X + 250, 1020)
                    End With

                End If
                X += 280
            End If

            ItemsImpresos += 1
            ItemsActuales += 1

        End While
        ' At the end of the job the page and total counters return to 0, so a new print can start
        ' again from zero.
        If ItemsImpresos >= maximoTotal Then
            ItemsImpresos = 0
            ItemsActuales = 0
            Y = 40
            X = 20
            ev.HasMorePages = False

        Else
            ' Another page is requested; it resumes from the linea and PorActual values kept in
            ' the fields, with a fresh page count.
            Y += 20
            ItemsActuales = 0
            X = 20
            Y = 40
            ev.HasMorePages = True


        End If
    End Sub


End Class
