' The main MDI parent window: on load it titles itself from shared values and opens the etiquet
' form inside itself. Its menu items open the etiquet, setup and BrowserForm forms as children,
' show an about box, or launch the online manual. Every attempt to close it asks the user to
' confirm first.
Imports System.Windows.Forms

Public Class Main
    ''' <summary>
    ''' Every close request passes through this prompt, including the exit menu's Me.Close;
    ''' answering No sets e.Cancel so the window stays open.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim MsgBoxButtons As MsgBoxResult
        MsgBoxButtons = MsgBox("¿Desea Salir del Programa?", vbQuestion + vbYesNo, "Cerrar Programa")
        If MsgBoxButtons = MsgBoxResult.Yes Then
            ' End stops the whole process right away, not just this handler.
            e.Cancel = False
            End 'A diferencia del Exit Sub hace que tenga que cerrarse el programa 
        Else
            'Si no cumple la condición entonces e.Cancel es verdadero
            e.Cancel = True
        End If
    End Sub
    Private Sub Main_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' SoftName, localVert and NombreEmpresa are not declared in this class, so they must
        ' already hold values when the form loads.
        Me.Text = SoftName + " " + localVert + " (" + NombreEmpresa.ToString + ")"

        ' MdiParent is set before Show so the form opens inside this window rather than as a
        ' separate top-level window.
        etiquet.MdiParent = Me
        etiquet.Show()

    End Sub
    Private Sub LoNuevoDelProductoToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LoNuevoDelProductoToolStripMenuItem.Click
        ' The address box shows only the site root, while the browser navigates to a page under
        ' it.
        BrowserForm.AddressComboBox.Text = "http:\\www.etiquetas.example"
        BrowserForm.wbro1.Navigate("http:\\www.etiquetas.example\vistas\lonuevo\gisin3")
        BrowserForm.MdiParent = Me
        BrowserForm.Show()

    End Sub

        Private Sub mnuetiquetas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuetiquetas.Click
            Try            'Esto es para que pueda visualizar el formulario dentro del formulario padre
                ' Any exception from attaching or showing the form is caught and ignored, so the
                ' user sees no message.
                etiquet.MdiParent = Me
                'Aqui hace que llame al formulario
                etiquet.Show()

            Catch ex As Exception

            End Try
        End Sub

        Private Sub SalirDelProgramaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirDelProgramaToolStripMenuItem.Click
            ' Close raises FormClosing, so exiting from the menu goes through the same
            ' confirmation.
            Me.Close()
        End Sub

        Private Sub AcercaDelProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDelProductoToolStripMenuItem.Click
            ' Uses the same localVert version value as the window title.
            MsgBox("Versión Gratuita de Etiquetas" + vbCrLf + "Versión: " + localVert + vbCrLf + "Desarrollado por: Sistemas DordaBex, C.A.", MsgBoxStyle.Information, "Sistemas DordaBex, C.A.")
        End Sub

        Private Sub ConfigurarParametrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurarParametrosToolStripMenuItem.Click
            Try            'Esto es para que pueda visualizar el formulario dentro del formulario
                ' Same pattern as the etiquet menu: attach to this window, then show, ignoring any
                ' exception.
                setup.MdiParent = Me
                'Aqui hace que llame al formulario
                setup.Show()

            Catch ex As Exception

            End Try
        End Sub


        Private Sub AyudaEnLineaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AyudaEnLineaToolStripMenuItem.Click
            Try
                ' Opens the manual's URL with the system's default handler; if that throws, the
                ' user gets the site address in a message instead.
                System.Diagnostics.Process.Start("http://www.etiquetas.example/descarga/manual_etiqueta.pdf")
            Catch ex As Exception
                MsgBox("¡Visite nuestra pagina web: www.etiquetas.example!", MsgBoxStyle.Information, "Ayuda en linea")
                Exit Sub
            End Try
        End Sub
    End Class
