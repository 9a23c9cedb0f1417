''' <summary>
''' Lets the user edit the company's local settings (name, tax ID, country, currency, tax labels,
''' taxpayer type, three VAT rates and whether sale prices include tax) and writes them to a
''' settings file. On load the lists are filled and the controls are set from shared global values.
''' After the modify menu unlocks the inputs, the save menu validates the form, writes the file, and
''' then refreshes shared state and the main window title. Choosing a country fills the currency,
''' ID-type, tax-name and currency-code boxes with that country's values.
''' </summary>
Public Class setup

    Private Sub mnusalirf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusalirf.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Country is checked before taxpayer type, so an empty country is reported first and the form
    ''' switches to the tab at index 1. Nothing is written until both checks pass.
    ''' </summary>
    Private Sub mnusalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusalir.Click

        If cmbcountry.Text = "" Then
            MsgBox("¡Debe escoger el nombre de Pais!", MsgBoxStyle.Exclamation, "Nombre del Pais")
            TabControl2.SelectTab(1)
            Exit Sub
        End If

        If cmbuseriva.Text = "" Then
            MsgBox("¡Falta seleccionar el tipo de contribuyente!", MsgBoxStyle.Exclamation, "Error en campo")

            Exit Sub
        End If

        ' CONF_LOCAL_open, the title rebuild, CountryFormat and closing the form all run only
        ' after the file write succeeds. For example, SoftName "App", localVert "2" and company
        ' "Shop" give the title "App 2 (Shop)".
        If CONF_LOCAL_closed() = True Then
            MsgBox("¡Los cambios se han realizado y Aplicado satisfactoriamente!", MsgBoxStyle.Information, "Configuración Realizada")
            CONF_LOCAL_open()
            Main.Text = SoftName & " " & localVert & " (" & NombreEmpresa.ToString & ")"
            CountryFormat()
            Me.Close()
        Else
            MsgBox("¡No se han ejecutado los cambios porque existen errores de datos!", MsgBoxStyle.Exclamation, "Configuración Fallida")
        End If
    End Sub
    Private Sub setup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label86.BackColor = MyColorDordaBex
        Label30.BackColor = MyColorDordaBex
        Label3.Text = SoftName
        Label4.Text = localVert
        Label5.Text = " Soluciones Profesionales en Software Administrativo Comercial y Especializado.  Visitenos en www.labelsoft.example"
        ' The three rate labels and the checkbox caption use the tax name already stored in
        ' IVAPAIS, not the value currently chosen in cmbniva.
        Label39.Text = "Tasa 1 (" & IVAPAIS & ")"
        Label40.Text = "Tasa 2 (" & IVAPAIS & ")"
        Label41.Text = "Tasa 3 (" & IVAPAIS & ")"
        chkpreciossiniva.Text = "Precios de Venta con (" & IVAPAIS & ") Incluido"

        cargarSetup()
        ' If a pending logo1.jpg exists, it replaces logo.jpg. The old file is deleted first
        ' because RenameFile throws when the target name already exists. Any failure is swallowed,
        ' and the old logo may be left in place.
        If My.Computer.FileSystem.FileExists(RGlobaL & Empfolder & "Servicios\logo1.jpg") = True Then
            Try
                If My.Computer.FileSystem.FileExists(RGlobaL & Empfolder & "Servicios\logo.jpg") = True Then
                    My.Computer.FileSystem.DeleteFile(RGlobaL & Empfolder & "Servicios\logo.jpg")
                End If
                My.Computer.FileSystem.RenameFile(RGlobaL & Empfolder & "Servicios\logo1.jpg", "logo.jpg")
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each list is cleared before it is filled, so calling this again does not duplicate items.
    ''' The stored globals are then copied into the controls.
    ''' </summary>
    Sub cargarSetup()
        cmbmoneda.Items.Clear()
        cmbmoneda.Items.Add("Bs.")
        cmbmoneda.Items.Add("$")
        cmbmoneda.Items.Add("$a")
        cmbmoneda.Items.Add("£")
        cmbmoneda.Items.Add("€")
        cmbmoneda.Items.Add("¢")
        cmbmoneda.Items.Add("RD $")
        cmbmoneda.Items.Add("B/.")
        cmbmoneda.Items.Add("S/.")
        cmrifa.Items.Clear()
        cmrifa.Items.Add("RIF")
        cmrifa.Items.Add("RUC")
        cmrifa.Items.Add("RUT")
        cmrifa.Items.Add("CJ")
        cmrifa.Items.Add("ID")
        cmrifa.Items.Add("NIF")
        cmrifa.Items.Add("NIT")
        cmbcountry.Items.Clear()
        cmbcountry.Items.Add("ARGENTINA")
        cmbcountry.Items.Add("CHILE")
        cmbcountry.Items.Add("COLOMBIA")
        cmbcountry.Items.Add("COSTA RICA")
        cmbcountry.Items.Add("ECUADOR")
        cmbcountry.Items.Add("ESTADOS UNIDOS")
        cmbcountry.Items.Add("MEXICO")
        cmbcountry.Items.Add("PANAMA")
        cmbcountry.Items.Add("PERU")
        cmbcountry.Items.Add("REPUBLICA BOLIVARIANA DE VENEZUELA")
        cmbcountry.Items.Add("REPUBLICA DOMINICANA")
        cmbsimbolo.Items.Clear()
        cmbsimbolo.Items.Add("ARP")
        cmbsimbolo.Items.Add("COP")
        cmbsimbolo.Items.Add("CLP")
        cmbsimbolo.Items.Add("CRC")
        cmbsimbolo.Items.Add("MXN")
        cmbsimbolo.Items.Add("USD")
        cmbsimbolo.Items.Add("VEB")
        cmbsimbolo.Items.Add("DOP")
        cmbsimbolo.Items.Add("PAB")
        cmbsimbolo.Items.Add("PEN")

        cmbniva.Items.Clear()
        cmbniva.Items.Add("IVA")
        cmbniva.Items.Add("IV")
        cmbniva.Items.Add("TAX")
        cmbniva.Items.Add("IGV")
        cmbniva.Items.Add("ITBMS")
        cmbuseriva.Items.Clear()

        cmbuseriva.Items.Add("CONTRIBUYENTE ORDINARIO")
        cmbuseriva.Items.Add("CONTRIBUYENTE FORMAL")
        cmbuseriva.Items.Add("CONTRIBUYENTE NO SUJETO")

        txtnameenpresa.Text = NombreEmpresa.ToString
        txtrifempresa.Text = RifEmpresa.ToString
        ' Setting the country can raise SelectedIndexChanged, which makes cambio_Country overwrite
        ' the four boxes below with country defaults. Those boxes are assigned after the country,
        ' so the stored values win.
        cmbcountry.Text = IntCountry
        cmbmoneda.Text = Mone
        cmrifa.Text = IDPAIS
        cmbniva.Text = IVAPAIS
        cmbsimbolo.Text = monesimb

        cmbuseriva.Text = eMyContribuyentE
        txtiva1.Text = VatRate1
        txtiva2.Text = VatRate2
        txtiva3.Text = VatRate3
        ' The checkbox mirrors yesiva: True gives Checked and anything else gives Unchecked. On
        ' save it is written back as its CheckState number.
        If yesiva = True Then
            chkpreciossiniva.CheckState = CheckState.Checked
        Else
            chkpreciossiniva.CheckState = CheckState.Unchecked
        End If

    End Sub

    ''' <summary>
    ''' Saving stays disabled until the user asks to modify. After that, the modify item turns off
    ''' so unlocking happens only once per opening.
    ''' </summary>
    Private Sub mnumodific_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnumodific.Click
        DesbloquearAqui()
        mnusalir.Enabled = True
        mnumodific.Enabled = False
    End Sub

    Private Sub DesbloquearAqui()


        txtnameenpresa.Enabled = True
        txtrifempresa.Enabled = True

        cmbuseriva.Enabled = True
        txtiva1.Enabled = True
        txtiva2.Enabled = True
        txtiva3.Enabled = True
        cmbmoneda.Enabled = True

        cmbcountry.Enabled = True
        cmrifa.Enabled = True
        cmbniva.Enabled = True
        cmbsimbolo.Enabled = True
        chkpreciossiniva.Enabled = True
    End Sub
    ''' <summary>
    ''' Period and comma are first mapped through Cambiadecimales, which returns a character code.
    ''' Then only digits, Backspace (8), Enter (13), comma and period are let through. Any other key
    ''' is replaced with Chr(0), so the box never receives it.
    ''' </summary>
    Private Sub txtiva1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtiva1.KeyPress
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = Chr(Cambiadecimales(CStr(e.KeyChar)))
        End If

        Select Case e.KeyChar
            Case "0" To "9", Chr(8), Chr(13), ",", "."
            Case Else
                e.KeyChar = Chr(0)
        End Select
        ' Enter moves on to the second rate, and the second rate moves on to the third. Enter in
        ' the third box moves nowhere.
        If e.KeyChar = ChrW(13) Then
            txtiva2.Focus()
        End If

    End Sub
    ''' <summary>
    ''' A box left empty or holding something like "abc" fails IsNumeric and is reset to 0. A pasted
    ''' non-numeric value is corrected the same way.
    ''' </summary>
    Private Sub txtiva1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtiva1.LostFocus
        If Not IsNumeric(txtiva1.Text) Then
            txtiva1.Text = 0
        End If
    End Sub
    Private Sub txtiva2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtiva2.KeyPress
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = Chr(Cambiadecimales(CStr(e.KeyChar)))
        End If

        Select Case e.KeyChar
            Case "0" To "9", Chr(8), Chr(13), ",", "."
            Case Else
                e.KeyChar = Chr(0)
        End Select
        If e.KeyChar = ChrW(13) Then
            txtiva3.Focus()
        End If

    End Sub
    Private Sub txtiva2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtiva2.LostFocus
        If Not IsNumeric(txtiva2.Text) Then
            txtiva2.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Same filter as the first rate, but with no Enter jump.
    ''' </summary>
    Private Sub txtiva3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtiva3.KeyPress
        If e.KeyChar = "." Or e.KeyChar = "," Then
            e.KeyChar = Chr(Cambiadecimales(CStr(e.KeyChar)))
        End If

        Select Case e.KeyChar
            Case "0" To "9", Chr(8), Chr(13), ",", "."
            Case Else
                e.KeyChar = Chr(0)
        End Select

    End Sub
    Private Sub txtiva3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtiva3.LostFocus
        If Not IsNumeric(txtiva3.Text) Then
            txtiva3.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from the company name to the tax ID. No other keys are filtered.
    ''' </summary>
    Private Sub txtnameenpresa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtnameenpresa.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtrifempresa.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The system clipboard is emptied whenever the country box gets focus, so a paste into it has
    ''' nothing to insert. Text the user copied elsewhere is lost too.
    ''' </summary>
    Private Sub cmbcountry_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcountry.GotFocus
        My.Computer.Clipboard.Clear()
    End Sub
    ''' <summary>
    ''' Every typed character except Enter is suppressed, so the country can only be changed by
    ''' picking from the list.
    ''' </summary>
    Private Sub cmbcountry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbcountry.KeyPress
        Select Case e.KeyChar
            Case ChrW(13)
            Case Else
                e.KeyChar = Chr(0)
        End Select
    End Sub
    ''' <summary>
    ''' Each change of selection re-applies the country defaults, replacing any manual edits made in
    ''' the four dependent boxes.
    ''' </summary>
    Private Sub cmbcountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbcountry.SelectedIndexChanged
        cambio_Country(cmbcountry.Text)
    End Sub
    ''' <summary>
    ''' Any name not matched below falls through to Bs., RIF, IVA and VEB. For example, "REPUBLICA
    ''' BOLIVARIANA DE VENEZUELA" or an empty string both get those four values.
    ''' </summary>
    Sub cambio_Country(ByVal pais As String)
        ' Each matched country sets all four boxes and returns with Exit Sub, so the fallback
        ' defaults at the end do not run. Some values, such as C.U.I.T. or ITBIS, are not in the
        ' lists that cargarSetup fills.
        If pais = "ARGENTINA" Then
            cmbmoneda.Text = "$a"
            cmrifa.Text = "C.U.I.T."
            cmbniva.Text = "IVA"
            cmbsimbolo.Text = "ARP"
            Exit Sub
        ElseIf pais = "CHILE" Then
            cmbmoneda.Text = "$"
            cmrifa.Text = "NIF"
            cmbniva.Text = "IVA"
            cmbsimbolo.Text = "CLP"
            Exit Sub
        ElseIf pais = "COLOMBIA" Then
            cmbmoneda.Text = "$"
            cmrifa.Text = "NIT"
            cmbniva.Text = "IVA"
            cmbsimbolo.Text = "COP"
            Exit Sub
        ElseIf pais = "COSTA RICA" Then
            cmbmoneda.Text = "¢"
            cmrifa.Text = "CJ"
            cmbniva.Text = "IV"
            cmbsimbolo.Text = "CRC"
            Exit Sub
        ElseIf pais = "ECUADOR" Then
            cmbmoneda.Text = "USD"
            cmrifa.Text = "RUC"
            cmbniva.Text = "IVA"
            cmbsimbolo.Text = "USD"
            Exit Sub
        ElseIf pais = "ESTADOS UNIDOS" Then
            cmbmoneda.Text = "USD"
            cmrifa.Text = "ID"
            cmbniva.Text = "TAX"
            cmbsimbolo.Text = "USD"
            Exit Sub
        ElseIf pais = "PANAMA" Then
            cmbmoneda.Text = "B/."
            cmrifa.Text = "RUC"
            cmbniva.Text = "ITBMS"
            cmbsimbolo.Text = "PAB"
            Exit Sub
        ElseIf pais = "PERU" Then
            cmbmoneda.Text = "S/."
            cmrifa.Text = "RUC"
            cmbniva.Text = "IGV"
            cmbsimbolo.Text = "PEN"
            Exit Sub
        ElseIf pais = "MEXICO" Then
            cmbmoneda.Text = "$"
            cmrifa.Text = "R.F.C."
            cmbniva.Text = "IVA"
            cmbsimbolo.Text = "MXN"
            Exit Sub
        ElseIf pais = "REPUBLICA DOMINICANA" Then
            cmbmoneda.Text = "RD $"
            cmrifa.Text = "RNC"
            cmbniva.Text = "ITBIS"
            cmbsimbolo.Text = "DOP"
            Exit Sub
        End If
        cmbmoneda.Text = "Bs."
        cmrifa.Text = "RIF"
        cmbniva.Text = "IVA"
        cmbsimbolo.Text = "VEB"
    End Sub
    ''' <summary>
    ''' The result is returned by assigning to the function name: True after all lines are written,
    ''' and False if anything throws. File number 1 is fixed, so it must not be open elsewhere when
    ''' this runs.
    ''' </summary>
    Private Function CONF_LOCAL_closed() As Boolean
        Dim archi As String
        archi = RGlobaL & Empfolder & "Data\miconfi.ini"
        Try
            ' Output mode creates the file or truncates an existing one, so a failure partway
            ' through can leave it incomplete.
            FileOpen(1, archi, OpenMode.Output)
            ' The file holds 14 lines, each starting with "Ü". The order is name, tax ID, country,
            ' currency symbol, ID type, tax name, currency code, taxpayer type, rates 1 to 3, and
            ' price-includes-tax. Two marker-only lines come last. Any reader must expect exactly
            ' this order.
            PrintLine(1, "Ü" & txtnameenpresa.Text)
            PrintLine(1, "Ü" & txtrifempresa.Text)
            PrintLine(1, "Ü" & cmbcountry.Text)
            PrintLine(1, "Ü" & cmbmoneda.Text)
            PrintLine(1, "Ü" & cmrifa.Text)
            PrintLine(1, "Ü" & cmbniva.Text)
            PrintLine(1, "Ü" & cmbsimbolo.Text)
            PrintLine(1, "Ü" & cmbuseriva.Text)
            PrintLine(1, "Ü" & txtiva1.Text)
            PrintLine(1, "Ü" & txtiva2.Text)
            PrintLine(1, "Ü" & txtiva3.Text)
            ' Concatenating the enum writes its number: 1 when checked, 0 when unchecked.
            PrintLine(1, "Ü" & chkpreciossiniva.CheckState)
            PrintLine(1, "Ü")
            PrintLine(1, "Ü")
            FileClose(1)
            CONF_LOCAL_closed = True
        Catch ex As Exception
            ' The file is closed in the error path as well, so file number 1 is released before
            ' False goes back to the save handler.
            FileClose(1)
            CONF_LOCAL_closed = False
        End Try

    End Function
End Class
