''' <summary>
''' Runs startup behind a splash window: mustradatos sets both labels, repaints, and then blocks the
''' UI thread for the given milliseconds, so Refresh is what makes each message appear. Once the
''' window is shown, sIniciar sets RLocaL to the application folder with a trailing backslash
''' ("C:\App" becomes "C:\App\"), copies it to RGlobaL, and stores the computer name in
''' OwnerIdentity. CONF_LOCAL_Def runs only when CONF_LOCAL_open returns False, and Main is then
''' shown.
''' </summary>
Public NotInheritable Class splash
    Private Sub mustradatos(ByVal etitulo As String, ByVal eexplica As String, ByVal tim1 As Integer)
        lbltitle.Text = etitulo
        lblexplica.Text = eexplica
        Me.Refresh()
        Threading.Thread.Sleep(tim1)
    End Sub

    Private Sub splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Poner el texto de la ventana en tiempo de ejecución.
        lblVersion.Text = "Versión: " & localVert
        lblCopyright.Text = "© 2015 Sistemas DordaBex. Reservados todos los derechos"
    End Sub

    Private Sub sIniciar()
        RLocaL = My.Application.Info.DirectoryPath
        If Microsoft.VisualBasic.Strings.Right$(RLocaL, 1) <> "\" Then
            RLocaL = RLocaL & "\"
        End If
        OwnerIdentity = My.Computer.Name
        RGlobaL = RLocaL
    End Sub

    Private Sub splash_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        mustradatos("Iniciando Verificación de Instancia", "Revisando....>", 200)
        sIniciar()
        mustradatos("Preparando Datos", "Iniciando....>", 100)

        mustradatos("Validando Base de Datos", "Conectando e Iniciando....>", 100)
        If CONF_LOCAL_open() = False Then CONF_LOCAL_Def()

        mustradatos("Revisando Conexiones de Red Activa", "Verificando Conexión ....>", 100)
        If My.Computer.Network.IsAvailable Then
        End If

        Main.Show()
    End Sub

End Class
