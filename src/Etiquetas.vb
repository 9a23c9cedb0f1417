' Edits and previews label layouts. Each named template is a text file, one setting per line, at
' RGlobaL & Empfolder & "Servicios\CDB<name>.dll". GuardaNiConf writes it and AplicaRConf reads it
' back purely by line position, so the two must keep the same order. Local_inicia and Local_Cierra
' keep the last template name and the grid column widths in a local file, and the control event
' handlers copy the current choices onto the preview labels. Width and height are checked when the
' box loses focus and then applied through adjustetiquet. The history of .prc files under
' Servicios\cde can be listed, deleted one by one or cleared all at once.
Partial Public Class etiquet
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblreserva As System.Windows.Forms.Label
    Friend WithEvents lblplantilla As System.Windows.Forms.Label
    Friend WithEvents cmbpre As System.Windows.Forms.ComboBox
    Friend WithEvents VistaPreviaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Kept within 0 to 10 with at most two decimals by HeightTextBox_LostFocus; AplicaRConf only
    ''' overwrites it with numeric saved values.
    ''' </summary>
    Friend WithEvents HeightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WidthTextBox As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Writes 24 lines, indexes 0 to 23, each with the prefix "p" that AplicaRConf strips off with
    ''' Mid(line, 2); a checked box is written as "p1". Returns False on any exception, which can
    ''' leave a partly written file.
    ''' </summary>
    Private Function GuardaNiConf(ByVal TUnombre As String) As Boolean
        Try
            ' Every method in this form uses file number 1, so none may run while another holds it
            ' open.
            FileOpen(1, RGlobaL & Empfolder & "Servicios\CDB" & TUnombre & ".dll", OpenMode.Output)
            ' Index 0 is the template combo's text; AplicaRConf reads it but never applies it.
            PrintLine(1, "p" & cmbcombo.Text)
            PrintLine(1, "p" & ComboBox1.Text)
            PrintLine(1, "p" & cmbpre.Text)
            PrintLine(1, "p" & chkbarra.CheckState)
            PrintLine(1, "p" & chkfecha.CheckState)
            PrintLine(1, "p" & chkdatos.CheckState)
            PrintLine(1, "p" & Line1CheckBox.CheckState)
            PrintLine(1, "p" & Line2CheckBox.CheckState)
            PrintLine(1, "p" & Line3CheckBox.CheckState)
            PrintLine(1, "p" & Level1ComboBox.Text)
            PrintLine(1, "p" & Level2ComboBox.Text)
            PrintLine(1, "p" & Level3ComboBox.Text)
            PrintLine(1, "p" & txtprex.Text)
            PrintLine(1, "p" & WidthTextBox.Text)
            PrintLine(1, "p" & HeightTextBox.Text)
            PrintLine(1, "p" & Line1FontSizeUpDown.Value)
            PrintLine(1, "p" & Line2FontSizeUpDown.Value)
            PrintLine(1, "p" & Line3FontSizeUpDown.Value)
            PrintLine(1, "p" & chkcut.CheckState)
            PrintLine(1, "p" & chkiva.CheckState)
            ' Indexes 20 to 23 repeat chkcut only to fill the file to 24 lines; AplicaRConf
            ' ignores them.
            PrintLine(1, "p" & chkcut.CheckState)
            PrintLine(1, "p" & chkcut.CheckState)
            PrintLine(1, "p" & chkcut.CheckState)
            PrintLine(1, "p" & chkcut.CheckState)
            FileClose(1)
            Return True
        Catch ex As Exception
            FileClose(1)
            Return False
        Finally
            FileClose(1)
        End Try
    End Function
    ''' <summary>
    ''' Restores the controls from a template written by GuardaNiConf. When the file is missing or
    ''' unreadable, it clears the template name, sets the price prefix to "PMVP", loads the style
    ''' defaults and returns False; otherwise it records the template name. Both paths finish by
    ''' calling adjustetiquet.
    ''' </summary>
    Private Function AplicaRConf(ByVal TUnombre As String) As Boolean
        ' Has 24 slots, matching the 24 lines GuardaNiConf writes; a file with more lines overruns
        ' the array and goes to the Catch defaults.
        Dim linemaxre(23) As String
        Dim myFile As String = RGlobaL & Empfolder & "Servicios\CDB" & TUnombre & ".dll"
        If My.Computer.FileSystem.FileExists(myFile) = False Then
            lblplantilla.Text = ""
            txtprex.Text = "PMVP"
            ' linemaxre(2) is still Nothing here, and DefaulT_config ignores its argument anyway
            ' and picks defaults from cmbpre.Text.
            DefaulT_config(linemaxre(2))
            adjustetiquet()
            Return False
        End If
        Dim i As Int16
        Try
            FileOpen(1, myFile, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            While Not EOF(1)
                ' Mid(..., 2) removes the leading "p" marker, so "p1" becomes "1" and a saved
                ' empty value becomes "".
                linemaxre(i) = Mid(LineInput(1), 2)
                i += 1
            End While
            ComboBox1.Text = linemaxre(1)
            cmbpre.Text = linemaxre(2)
            ' Val gives 0 or 1 for normal saved states, which match CheckState.Unchecked and
            ' CheckState.Checked.
            chkbarra.CheckState = Val(linemaxre(3))
            chkfecha.CheckState = Val(linemaxre(4))
            chkdatos.CheckState = Val(linemaxre(5))
            Line1CheckBox.CheckState = Val(linemaxre(6))
            Line2CheckBox.CheckState = Val(linemaxre(7))
            Line3CheckBox.CheckState = Val(linemaxre(8))
            Level1ComboBox.Text = linemaxre(9)
            Level2ComboBox.Text = linemaxre(10)
            Level3ComboBox.Text = linemaxre(11)
            txtprex.Text = linemaxre(12)
            If txtprex.Text = "" Then
                txtprex.Text = "P.M.V.P"
            End If
            ' A non-numeric or empty saved size leaves the current width or height as it was.
            If IsNumeric(linemaxre(13)) Then WidthTextBox.Text = linemaxre(13)
            If IsNumeric(linemaxre(14)) Then HeightTextBox.Text = linemaxre(14)
            If IsNumeric(linemaxre(15)) Then Line1FontSizeUpDown.Value = linemaxre(15) Else Line1FontSizeUpDown.Value = 6
            If IsNumeric(linemaxre(16)) Then Line2FontSizeUpDown.Value = linemaxre(16) Else Line2FontSizeUpDown.Value = 6
            If IsNumeric(linemaxre(17)) Then Line3FontSizeUpDown.Value = linemaxre(17) Else Line3FontSizeUpDown.Value = 6
            ' Turns anything above 1 into Checked; an Indeterminate box saved as "p2" reads back
            ' as Checked.
            If Val(linemaxre(18)) > 1 Then linemaxre(18) = 1
            chkcut.CheckState = Val(linemaxre(18))
            If Val(linemaxre(19)) > 1 Then linemaxre(19) = 1
            chkiva.CheckState = Val(linemaxre(19))
            lblplantilla.Text = TUnombre
            FileClose(1)
            Call adjustetiquet()
            Return True
        Catch ex As Exception
            FileClose(1)
            lblplantilla.Text = ""
            txtprex.Text = "PMVP"
            DefaulT_config(linemaxre(2))
            adjustetiquet()
            Return False
        Finally
            FileClose(1)
        End Try
    End Function

    ''' <summary>
    ''' The TUnombre parameter is never read. All three branches check every box and set font size 6
    ''' and the same first two lines; they differ only in the third line, "Precio" for "Estilo 1"
    ''' and "Referencia" for any other style.
    ''' </summary>
    Private Sub DefaulT_config(ByVal TUnombre As String)
        If cmbpre.Text = "Estilo 1" Then
            chkbarra.CheckState = CheckState.Checked
            chkfecha.CheckState = CheckState.Checked
            chkdatos.CheckState = CheckState.Checked
            Line1CheckBox.CheckState = CheckState.Checked
            Line2CheckBox.CheckState = CheckState.Checked
            Line3CheckBox.CheckState = CheckState.Checked
            Level1ComboBox.Text = "Codigo"
            Level2ComboBox.Text = "Descripción"
            Level3ComboBox.Text = "Precio"
            Line1FontSizeUpDown.Value = 6
            Line2FontSizeUpDown.Value = 6
            Line3FontSizeUpDown.Value = 6
        ElseIf cmbpre.Text = "Estilo 2" Then
            chkbarra.CheckState = CheckState.Checked
            chkfecha.CheckState = CheckState.Checked
            chkdatos.CheckState = CheckState.Checked
            Line1CheckBox.CheckState = CheckState.Checked
            Line2CheckBox.CheckState = CheckState.Checked
            Line3CheckBox.CheckState = CheckState.Checked
            Level1ComboBox.Text = "Codigo"
            Level2ComboBox.Text = "Descripción"
            Level3ComboBox.Text = "Referencia"
            Line1FontSizeUpDown.Value = 6
            Line2FontSizeUpDown.Value = 6
            Line3FontSizeUpDown.Value = 6
        Else
            chkbarra.CheckState = CheckState.Checked
            chkfecha.CheckState = CheckState.Checked
            chkdatos.CheckState = CheckState.Checked
            Line1CheckBox.CheckState = CheckState.Checked
            Line2CheckBox.CheckState = CheckState.Checked
            Line3CheckBox.CheckState = CheckState.Checked
            Level1ComboBox.Text = "Codigo"
            Level2ComboBox.Text = "Descripción"
            Level3ComboBox.Text = "Referencia"
            Line1FontSizeUpDown.Value = 6
            Line2FontSizeUpDown.Value = 6
            Line3FontSizeUpDown.Value = 6
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Restores the last template name and the widths of grid columns 0 to 6 from the file written
    ''' by Local_Cierra. A missing file leaves everything unchanged. A read error clears the name
    ''' and applies fixed default widths.
    ''' </summary>
    Sub Local_inicia()
        If My.Computer.FileSystem.FileExists(RLocaL & "B8Tet8LI.DAT") = False Then Exit Sub
        Dim i As Integer
        ' 11 slots: the template name plus up to 10 widths; a grid with more than 10 columns makes
        ' the file overrun this array when read back.
        Dim linemax(10) As String
        Try
            FileOpen(1, RLocaL & "B8Tet8LI.DAT", OpenMode.Input)
            While Not EOF(1)
                linemax(i) = LineInput(1)
                i += 1
            End While
            lblplantilla.Text = linemax(0)
            ' Mirrors the template name into the template combo so the selection matches the
            ' label.
            cmbcombo.Text = lblplantilla.Text

            ' Val turns a missing or blank line into 0.
            ItemsGrid.Columns(0).Width = Val(linemax(1))
            ItemsGrid.Columns(1).Width = Val(linemax(2))
            ItemsGrid.Columns(2).Width = Val(linemax(3))
            ItemsGrid.Columns(3).Width = Val(linemax(4))
            ItemsGrid.Columns(4).Width = Val(linemax(5))
            ItemsGrid.Columns(5).Width = Val(linemax(6))
            ItemsGrid.Columns(6).Width = Val(linemax(7))

        Catch ex As Exception
            FileClose(1)
            lblplantilla.Text = ""
            ItemsGrid.Columns(0).Width = 100
            ItemsGrid.Columns(1).Width = 100
            ItemsGrid.Columns(2).Width = 200
            ItemsGrid.Columns(3).Width = 100
            ItemsGrid.Columns(4).Width = 50
            ItemsGrid.Columns(5).Width = 50
            ItemsGrid.Columns(6).Width = 70
        Finally
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the template name and then the width of every grid column, in column order, which is
    ''' the layout Local_inicia reads. Errors are swallowed, so a failed save leaves the previous
    ''' file or no file at all.
    ''' </summary>
    Private Sub Local_Cierra()
        Try
            FileOpen(1, RLocaL & "B8Tet8LI.DAT", OpenMode.Output)
            PrintLine(1, lblplantilla.Text)
            For i = 0 To ItemsGrid.Columns.Count - 1
                PrintLine(1, ItemsGrid.Columns(i).Width)
            Next
            FileClose(1)
        Catch ex As Exception

        Finally
            FileClose(1)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the preview text even while Line1CheckBox is unchecked, which overwrites the blank
    ''' the checkbox handler set.
    ''' </summary>
    Private Sub Level1ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level1ComboBox.SelectedIndexChanged
        Label15.Text = Level1ComboBox.Text
    End Sub

    Private Sub Level2ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level2ComboBox.SelectedIndexChanged
        Label17.Text = Level2ComboBox.Text
    End Sub

    Private Sub Level3ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Level3ComboBox.SelectedIndexChanged
        Label20.Text = Level3ComboBox.Text
    End Sub
    ''' <summary>
    ''' An unchecked line shows as empty in the preview; checking it again restores the current
    ''' field name.
    ''' </summary>
    Private Sub Line1CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line1CheckBox.CheckedChanged
        If Line1CheckBox.CheckState = CheckState.Unchecked Then
            Label15.Text = ""
        Else
            Label15.Text = Level1ComboBox.Text
        End If
    End Sub

    Private Sub Line2CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line2CheckBox.CheckedChanged
        If Line2CheckBox.CheckState = CheckState.Unchecked Then
            Label17.Text = ""
        Else
            Label17.Text = Level2ComboBox.Text
        End If
    End Sub

    Private Sub Line3CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line3CheckBox.CheckedChanged
        If Line3CheckBox.CheckState = CheckState.Unchecked Then
            Label20.Text = ""
        Else
            Label20.Text = Level3ComboBox.Text
        End If
    End Sub

    Private Sub chkdatos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdatos.CheckedChanged
        If chkdatos.CheckState = CheckState.Unchecked Then
            Label24.Text = "No"
        Else
            Label24.Text = "Si"
        End If
    End Sub

    Private Sub chkfecha_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkfecha.CheckedChanged
        If chkfecha.CheckState = CheckState.Unchecked Then
            Label22.Text = "No"
        Else
            Label22.Text = "Si"
        End If
    End Sub

    ''' <summary>
    ''' When checked, the barcode preview shows the type chosen in ComboBox1 instead of "Si".
    ''' </summary>
    Private Sub chkbarra_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbarra.CheckedChanged
        If chkbarra.CheckState = CheckState.Unchecked Then
            Label13.Text = "No"
        Else
            Label13.Text = ComboBox1.Text
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when the grid is empty. It warns when no template is loaded, because
    ''' PrintLabels needs a template name; the preview passes False as the second argument.
    ''' </summary>
    Private Sub VistaPreviaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VistaPreviaToolStripMenuItem.Click
        If ItemsGrid.Rows.Count = 0 Then
            Exit Sub
        End If
        If lblplantilla.Text = "" Then
            MsgBox("¡No existe ninguna plantilla de configuración Seleccionada!", MsgBoxStyle.Information, "Configurar Etiqueta")
            Exit Sub
        End If
        PrintLabels(lblplantilla.Text, False)
        Exit Sub
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Creates the folder if needed so a later listing works, then deletes only the top-level .prc
    ''' files. The first failure stops the loop silently, leaving the remaining files in place.
    ''' </summary>
    Private Sub eliminar_archivitos(ByVal carpeta As String)
        Try
            If My.Computer.FileSystem.DirectoryExists(carpeta) = False Then My.Computer.FileSystem.CreateDirectory(carpeta)
            For Each sFile As String In My.Computer.FileSystem.GetFiles(carpeta, FileIO.SearchOption.SearchTopLevelOnly, "*.prc")
                My.Computer.FileSystem.DeleteFile(sFile)
            Next sFile
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub EliminarHistorialDeEtiquetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarHistorialDeEtiquetasToolStripMenuItem.Click
        ' Deletes the history first and then reloads the list, so the list shows what actually
        ' remains.
        Call eliminar_archivitos(RGlobaL & Empfolder & "Servicios\cde\")
        Call mostrarFiles(RGlobaL & Empfolder & "Servicios\cde\")
    End Sub

    ''' <summary>
    ''' Turns "." into "," before filtering, so typing 1.5 gives "1,5"; the "." case in the filter
    ''' below can therefore never match. Only digits, the comma, Backspace and Enter get through,
    ''' and Chr(0) cancels any other key.
    ''' </summary>
    Private Sub WidthTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles WidthTextBox.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        Select Case e.KeyChar
            Case "0" To "9", vbBack, vbCr, ",", "."
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    Private Sub HeightTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles HeightTextBox.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
        Select Case e.KeyChar
            Case "0" To "9", vbBack, vbCr, ",", "."
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub

    Private Sub HeightTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeightTextBox.LostFocus
        ' Text that is not numeric becomes 0. IsNumeric and CDbl use the current culture, so "1,5"
        ' is read as 1.5 only where the comma is the decimal separator.
        If Not IsNumeric(HeightTextBox.Text) Then HeightTextBox.Text = 0
        ' The string is compared as a number here, so "12" is capped to 10.
        If HeightTextBox.Text > 10 Then HeightTextBox.Text = 10
        ' Rounds to two decimals, so 3,456 becomes 3,46. The size is then applied through
        ' adjustetiquet.
        HeightTextBox.Text = Math.Round(CDbl(HeightTextBox.Text), 2)
        Call adjustetiquet()
    End Sub

    Private Sub WidthTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles WidthTextBox.LostFocus
        If Not IsNumeric(WidthTextBox.Text) Then WidthTextBox.Text = 0
        If WidthTextBox.Text > 10 Then WidthTextBox.Text = 10
        WidthTextBox.Text = Math.Round(CDbl(WidthTextBox.Text), 2)
        Call adjustetiquet()
    End Sub

    ''' <summary>
    ''' Does nothing if the file is not in Servicios/cde. After a delete it clears the reserve and
    ''' address labels and the grid, reloads the list and selects its first entry if there is one.
    ''' Errors are shown in a message box.
    ''' </summary>
    Private Sub deletefila(ByVal archivo As String)
        If My.Computer.FileSystem.FileExists(RGlobaL & Empfolder & "Servicios/cde/" & archivo) Then
            Try
                My.Computer.FileSystem.DeleteFile(RGlobaL & Empfolder & "Servicios/cde/" & archivo)
                lblreserva.Text = ""
                lbldress.Text = Nothing
                ItemsGrid.Rows.Clear()
                Call mostrarFiles(RGlobaL & Empfolder & "Servicios\cde\")
                If ListBox1.Items.Count > 0 Then ListBox1.SetSelected(0, True)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Cancels every key except Enter, so typing cannot change the combo's text; Enter moves focus
    ''' on to txtcant.
    ''' </summary>
    Private Sub cmbiva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbiva.KeyPress
        If e.KeyChar = Chr(13) Then

        Else
            e.KeyChar = Chr(0)
        End If
        If e.KeyChar = Chr(13) Then
            txtcant.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The toolbar buttons call PerformClick on their menu items, so each action runs through a
    ''' single handler.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        NuevoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        AbrirPedidoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        VistaPreviaToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ImprimirToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        SalirToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Needs rows in the grid, then deletes the history file named by the item selected in
    ''' ListBox1.
    ''' </summary>
    Private Sub btndevol1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ItemsGrid.RowCount = 0 Then Exit Sub
        Call deletefila(ListBox1.SelectedItem)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        GuardarPedidoToolStripMenuItem.PerformClick()
    End Sub

    Private Sub etiquet_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Focus()
    End Sub
End Class
