''' <summary>
''' Navigates the web browser control wbro1 to the text in AddressComboBox when the toolbar button
''' is clicked or Enter (character 13) is pressed there; both paths skip empty text, since VB
''' compares Nothing as an empty string. The exit item closes and disposes the form.
''' </summary>
Public Class BrowserForm

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If AddressComboBox.Text <> Nothing Then
            wbro1.Navigate(AddressComboBox.Text)
        End If
    End Sub

    Private Sub AddressComboBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles AddressComboBox.KeyPress
        If e.KeyChar = Chr(13) Then
            If AddressComboBox.Text <> Nothing Then
                wbro1.Navigate(AddressComboBox.Text)
            End If
        End If
    End Sub

    Private Sub SalirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalirToolStripMenuItem.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub BrowserForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
