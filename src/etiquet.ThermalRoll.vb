' Prints thermal-roll labels for the rows of ItemsGrid, one label for each copy. Each label's
' parts are stacked top to bottom by moving a running vertical offset yy down after each part.
' Each loop pass reads the current row: column 0 is the code, 1 the description, 2 the price, 3
' the copy count, 4 the reference, 5 the date and 6 the tax tag. From these it builds the price
' text, then draws an optional header, barcode, up to three chosen text lines and a date. The
' fields linea and PorActual keep the row and copy position between pages, while ItemsActuales and
' ItemsImpresos count labels on this page and in the whole job. As a PrintPage handler it is
' called again for each new page while it sets HasMorePages.
Partial Public Class etiquet
    Inherits System.Windows.Forms.Form

    Private Sub PrintThermalRollPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim iva As Double

        Dim xx As Integer = 0
        Dim yy As Integer = 4

        Dim ivamt As String
        Dim precio, tot As Double, PreU As Double
        Dim PreUni As String
        Dim pUni As New StringFormat()
        Dim centerFormat As New StringFormat(StringFormatFlags.NoClip)
        Dim format1 As New StringFormat(StringFormatFlags.NoClip)
        Dim ftr As New Font("Arial", 8, FontStyle.Regular)
        Dim stlinea1, stlinea2, stlinea3, ImpUni As String
        pUni.Alignment = StringAlignment.Far
        centerFormat.Alignment = StringAlignment.Center
        format1.Alignment = StringAlignment.Near
        Dim Estilo As FontStyle
        Dim lineaPrecio As Short
        ' xx is the left edge of every part, derived from _labelWidth; a width of 100 gives
        ' 103.935 - 45.45 = 58.485, stored in the Integer as 58. Text rectangles start at xx, are
        ' _labelWidth - 10 wide, and center their text.
        xx = 103.935 - (_labelWidth / 2.2)
        yy = 0

        ' Each pass draws exactly one label; the page fills until maxItems labels are on it or
        ' maximoTotal labels are printed in the job.
        Do While ItemsActuales < maxItems And ItemsImpresos < maximoTotal
            ' A row with no copies prints none, as the total counts none for it.
            While Val(ItemsGrid.Item(3, linea).Value) < 1
                linea += 1
            End While

            ' The tag in column 6 picks one of three MasterMod rates; any other tag, EXENTO
            ' included, leaves the rate at 0.
            If ItemsGrid.Item(6, linea).Value = "IVA1" Then
                iva = MasterMod.VatRate1
            Else
                If ItemsGrid.Item(6, linea).Value = "IVA2" Then
                    iva = MasterMod.VatRate2
                Else
                    If ItemsGrid.Item(6, linea).Value = "IVA3" Then
                        iva = MasterMod.VatRate3
                    Else
                        iva = 0
                    End If
                End If
            End If

            ' With chkiva checked, a price line with tax detail and a separate TOTAL A PAGAR text
            ' are built; unchecked, only the rounded grid price is shown and ImpUni is empty, so
            ' no total row is drawn later.
            If chkiva.CheckState = CheckState.Checked Then
                ' Exempt items show the grid price as it stands with an (E) marker, and the total
                ' text repeats that same price.
                If (ItemsGrid.Item(6, linea).Value = "EXENTO") Then
                    ivamt = "PRODUCTO (E) "
                    precio = ItemsGrid.Item(2, linea).Value
                    tot = 0
                    PreUni = txtprex.Text + " " + ivamt
                    ImpUni = "TOTAL A PAGAR " & Mone & " " & Format(precio, "#,##0.00")
                Else
                    ' With yesiva set, the grid price already includes tax and is split back: 116
                    ' at 16% gives precio 116 / 1.16 = 100, tot 16, PreU 116. Otherwise the grid
                    ' price is net and tax is added on top: 100 gives tot 16 and PreU 116.
                    ' Formatting the rate as 00.00 before CDbl limits it to two decimals; every
                    ' amount is rounded to MasterMod.dectot places.
                    If (MasterMod.yesiva = True) Then
                        precio = Math.Round(ItemsGrid.Item(2, linea).Value / (1 + CDbl(Format(iva, "00.00")) / 100), MasterMod.dectot)
                        tot = Math.Round(precio * CDbl(Format(iva, "00.00")) / 100, MasterMod.dectot)
                        PreU = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), MasterMod.dectot)
                    Else
                        precio = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), MasterMod.dectot)
                        tot = Math.Round(precio * CDbl(Format(iva, "00.00")) / 100, MasterMod.dectot)
                        PreU = Math.Round(precio + tot, MasterMod.dectot)
                    End If

                    ' The tax suffix holds the tax label, the rate and the tax amount; tot is
                    ' joined as a plain number, not through the #,##0.00 format used for precio.
                    ivamt = " " & MasterMod.IVAPAIS & " " & iva & "% " & MasterMod.Mone & tot
                    PreUni = txtprex.Text & " " & MasterMod.Mone & " " & Format(precio, "#,##0.00") & ivamt
                    ImpUni = "TOTAL A PAGAR " & Mone & " " & Format(PreU, "#,##0.00")
                End If
            Else
                precio = Math.Round(CDbl(ItemsGrid.Item(2, linea).Value), MasterMod.dectot)
                PreUni = txtprex.Text & " " & MasterMod.Mone & " " & Format(precio, "#,##0.00")
                ivamt = ""
                ImpUni = ""
            End If

            ' The header uses 4-point type with NombreEmpresa and RifEmpresa joined by a space,
            ' and yy then drops by one line height so the next part starts below it.
            If chkdatos.CheckState = CheckState.Checked Then
                ftr = New Font("Arial", 4, FontStyle.Regular)
                Dim Cabecera As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                ev.Graphics.DrawString(MasterMod.NombreEmpresa.ToString + " " + MasterMod.RifEmpresa.ToString, ftr, Brushes.Black, Cabecera, centerFormat)
                yy += CSng(ftr.GetHeight(ev.Graphics))
            End If


            Dim proporx As Integer

            ' Barcode size comes from the label: for a width of 100, proporx is 10, so the barcode
            ' is 80 wide; proporx is then halved to 5 and used as the left inset. The height is
            ' half of _labelHeight.
            proporx = _labelWidth / 10
            sizecodeW = proporx * 8
            sizecodeH = CShort(_labelHeight / 2)
            proporx = proporx / 2
            If chkbarra.CheckState = CheckState.Checked Then
                If ComboBox1.Text = "Code39" Then
                    Dim generator As Code39
                    generator = New Code39
                    ev.Graphics.DrawImage(generator.Generate(ItemsGrid.Item(0, linea).Value), xx + proporx, yy, sizecodeW, sizecodeH)
                    ' Code39 moves yy down by the image height minus 2, the other symbologies by
                    ' height minus 10, so the next text starts that far up inside the image.
                    yy += (sizecodeH - 2)
                Else
                    If ComboBox1.Text = "Ean13" Then
                        ' EAN13 is used only for numeric codes of at least 13 characters; shorter
                        ' or non-numeric codes fall back to Code128 set B.
                        If Not (IsNumeric(ItemsGrid.Item(0, linea).Value)) OrElse (ItemsGrid.Item(0, linea).Value.ToString.Length < 13) Then

                            Dim generator As Code128_CharacterSetB
                            generator = New Code128_CharacterSetB()
                            ev.Graphics.DrawImage(generator.Generate(ItemsGrid.Item(0, linea).Value, True), xx + proporx, yy, sizecodeW, sizecodeH)
                            yy += (sizecodeH - 10)
                        Else
                            Dim generator As EAN13
                            generator = New EAN13
                            ev.Graphics.DrawImage(generator.Generate(ItemsGrid.Item(0, linea).Value), xx + proporx, yy, sizecodeW, sizecodeH)
                            yy += (sizecodeH - 10)
                        End If
                    Else
                        ' Any other choice in the combo box is overwritten with Code128 and
                        ' printed with Code128 set B.
                        ComboBox1.Text = "Code128"
                        Dim generator As Code128_CharacterSetB
                        generator = New Code128_CharacterSetB()
                        ev.Graphics.DrawImage(generator.Generate(ItemsGrid.Item(0, linea).Value, True), xx + proporx, yy, sizecodeW, sizecodeH)
                        yy += (sizecodeH - 10)
                    End If
                End If
            End If
            ' cad is shared by all text parts of the label, so each branch clears it with Length =
            ' 0 before appending.
            Dim cad As New System.Text.StringBuilder
            ' Each of the three lines shows one field picked by its combo box: the code in bold,
            ' the description or reference cut to 30 characters in regular style, or the price in
            ' bold, sized by that line's own up-down control. Choosing Precio also stores the
            ' total text and sets lineaPrecio to this line's number, so the total is drawn in a
            ' second row just below, in the same font.
            If Line1CheckBox.CheckState = CheckState.Checked Then
                stlinea1 = ""
                If (Level1ComboBox.Text = "Codigo") Then
                    cad.Length = 0
                    cad.Append(ItemsGrid.Item(0, linea).Value)
                    Estilo = FontStyle.Bold
                Else
                    If (Level1ComboBox.Text = "Descripción") Then
                        cad.Length = 0
                        cad.Append(Microsoft.VisualBasic.Left(ItemsGrid.Item(1, linea).Value, 30))
                        Estilo = FontStyle.Regular
                    Else
                        If (Level1ComboBox.Text = "Referencia") Then
                            cad.Length = 0
                            cad.Append("Ref: " & Microsoft.VisualBasic.Left(ItemsGrid.Item(4, linea).Value, 30))
                            Estilo = FontStyle.Regular
                        Else
                            If (Level1ComboBox.Text = "Precio") Then
                                cad.Length = 0
                                cad.Append(PreUni)
                                Estilo = FontStyle.Bold
                                stlinea1 = ImpUni

                                lineaPrecio = 1
                            End If
                        End If
                    End If
                End If
                ftr = New Font("Arial", Convert.ToSingle(Line1FontSizeUpDown.Value), Estilo)
                Dim forma As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                ev.Graphics.DrawString(cad.ToString, ftr, Brushes.Black, forma, centerFormat)

                yy += CSng(ftr.GetHeight(ev.Graphics))

                ' The total row appears only when ImpUni is non-empty, which happens only when
                ' chkiva is checked.
                If lineaPrecio = 1 Then
                    If stlinea1.Length > 0 Then
                        Dim forma1 As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                        ev.Graphics.DrawString(stlinea1, ftr, Brushes.Black, forma1, centerFormat)

                        yy += CSng(ftr.GetHeight(ev.Graphics))
                    End If
                End If
            End If

            ' Same layout and choices as the first line, driven by the second line's controls.
            If Line2CheckBox.CheckState = CheckState.Checked Then
                stlinea2 = ""
                If (Level2ComboBox.Text = "Codigo") Then
                    cad.Length = 0
                    cad.Append(ItemsGrid.Item(0, linea).Value)
                    Estilo = FontStyle.Bold
                Else
                    If (Level2ComboBox.Text = "Descripción") Then
                        cad.Length = 0
                        cad.Append(Microsoft.VisualBasic.Left(ItemsGrid.Item(1, linea).Value, 30))
                        Estilo = FontStyle.Regular
                    Else
                        If (Level2ComboBox.Text = "Referencia") Then
                            cad.Length = 0
                            cad.Append("Ref: " & Microsoft.VisualBasic.Left(ItemsGrid.Item(4, linea).Value, 30))
                            Estilo = FontStyle.Regular
                        Else
                            If (Level2ComboBox.Text = "Precio") Then
                                cad.Length = 0
                                cad.Append(PreUni)
                                Estilo = FontStyle.Bold
                                stlinea2 = ImpUni
                                lineaPrecio = 2
                            End If
                        End If
                    End If
                End If
                ftr = New Font("Arial", Convert.ToSingle(Line2FontSizeUpDown.Value), Estilo)
                Dim forma As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                ev.Graphics.DrawString(cad.ToString, ftr, Brushes.Black, forma, centerFormat)

                yy += CSng(ftr.GetHeight(ev.Graphics))

                If lineaPrecio = 2 Then
                    If stlinea2.Length > 0 Then
                        Dim forma1 As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                        ev.Graphics.DrawString(stlinea2, ftr, Brushes.Black, forma1, centerFormat)

                        yy += CSng(ftr.GetHeight(ev.Graphics))
                    End If
                End If
            End If

            ' Same layout and choices as the first line, driven by the third line's controls.
            If Line3CheckBox.CheckState = CheckState.Checked Then
                stlinea3 = ""
                If (Level3ComboBox.Text = "Codigo") Then
                    cad.Length = 0
                    cad.Append(ItemsGrid.Item(0, linea).Value)
                    Estilo = FontStyle.Bold
                Else
                    If (Level3ComboBox.Text = "Descripción") Then
                        cad.Length = 0
                        cad.Append(Microsoft.VisualBasic.Left(ItemsGrid.Item(1, linea).Value, 30))
                        Estilo = FontStyle.Regular
                    Else
                        If (Level3ComboBox.Text = "Referencia") Then
                            cad.Length = 0
                            cad.Append("Ref: " & Microsoft.VisualBasic.Left(ItemsGrid.Item(4, linea).Value, 30))
                            Estilo = FontStyle.Regular
                        Else
                            If (Level3ComboBox.Text = "Precio") Then
                                cad.Length = 0
                                cad.Append(PreUni)
                                Estilo = FontStyle.Bold
                                stlinea3 = ImpUni
                                lineaPrecio = 3
                            End If
                        End If
                    End If
                End If
                ftr = New Font("Arial", Convert.ToSingle(Line3FontSizeUpDown.Value), Estilo)
                Dim forma As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                ev.Graphics.DrawString(cad.ToString, ftr, Brushes.Black, forma, centerFormat)

                yy += CSng(ftr.GetHeight(ev.Graphics))

                If lineaPrecio = 3 Then
                    If stlinea3.Length > 0 Then
                        Dim forma1 As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                        ev.Graphics.DrawString(stlinea3, ftr, Brushes.Black, forma1, centerFormat)

                        yy += CSng(ftr.GetHeight(ev.Graphics))
                    End If
                End If
            End If

            ' The date uses 5-point type, taken from column 5 cut to 12 characters, or today's
            ' date when that cell is empty.
            If chkfecha.CheckState = CheckState.Checked Then
                ftr = New Font("Arial", 5, FontStyle.Regular)
                Dim swFec As String
                If ItemsGrid.Item(5, linea).Value <> "" Then
                    swFec = Microsoft.VisualBasic.Left(ItemsGrid.Item(5, linea).Value, 12)
                Else
                    swFec = Today.Date
                End If
                cad.Length = 0
                ' For this country setting only characters 4–5 and 9–10 of swFec are kept, so text
                ' in dd/MM/yyyy layout prints as MM/yy.
                If MasterMod.IntCountry = "REPUBLICA BOLIVARIANA DE VENEZUELA" Then
                    cad.Append("Fecha: " & Mid(swFec, 4, 2) & "/" & Mid(swFec, 9, 2))
                Else
                    cad.Append("Fecha: " & Microsoft.VisualBasic.Left(swFec, 12))
                End If
                Dim forma As New Rectangle(xx, yy, _labelWidth - 10, CInt(ftr.GetHeight(ev.Graphics)))
                ev.Graphics.DrawString(cad.ToString, ftr, Brushes.Black, forma, centerFormat)

                yy += CSng(ftr.GetHeight(ev.Graphics))
            End If

            ' PorActual counts copies already printed of the current row: with a count of 3 it
            ' goes 0, 1, and on the third label equals 2, so linea moves to the next row and
            ' PorActual resets to 0.
            If PorActual = Val(ItemsGrid.Item(3, linea).Value) - 1 Then
                linea += 1
                PorActual = 0
            Else
                PorActual += 1
            End If

            ItemsImpresos += 1
            ItemsActuales += 1
        Loop
        ' When the whole job is printed, both counters reset so a later job starts from zero, and
        ' HasMorePages False ends printing. Otherwise only the per-page count resets, and
        ' HasMorePages True makes the print system call this method again for a new page, resuming
        ' from linea and PorActual.
        If ItemsImpresos >= maximoTotal Then
            ItemsImpresos = 0
            ItemsActuales = 0
            yy = 4
            xx = 10
            ev.HasMorePages = False
        Else
            ItemsActuales = 0
            yy = 4
            xx = 10
            ev.HasMorePages = True
        End If
    End Sub

End Class
