<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnumisce = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuetiquetas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurarParametrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirDelProgramaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcercaDelProductoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaEnLineaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoNuevoDelProductoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnumisce, Me.AyudaToolStripMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(784, 24)
        Me.MainMenu1.TabIndex = 36
        '
        'mnumisce
        '
        Me.mnumisce.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuetiquetas, Me.ConfigurarParametrosToolStripMenuItem, Me.ToolStripSeparator1, Me.SalirDelProgramaToolStripMenuItem})
        Me.mnumisce.Name = "mnumisce"
        Me.mnumisce.Size = New System.Drawing.Size(67, 20)
        Me.mnumisce.Text = "Etiquetas"
        '
        'mnuetiquetas
        '
        Me.mnuetiquetas.Name = "mnuetiquetas"
        Me.mnuetiquetas.Size = New System.Drawing.Size(194, 22)
        Me.mnuetiquetas.Text = "Diseñador de Etiquetas"
        '
        'ConfigurarParametrosToolStripMenuItem
        '
        Me.ConfigurarParametrosToolStripMenuItem.Name = "ConfigurarParametrosToolStripMenuItem"
        Me.ConfigurarParametrosToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ConfigurarParametrosToolStripMenuItem.Text = "Configurar Parametros"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'SalirDelProgramaToolStripMenuItem
        '
        Me.SalirDelProgramaToolStripMenuItem.Name = "SalirDelProgramaToolStripMenuItem"
        Me.SalirDelProgramaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SalirDelProgramaToolStripMenuItem.Text = "Salir del Programa"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaEnLineaToolStripMenuItem, Me.LoNuevoDelProductoToolStripMenuItem, Me.AcercaDelProductoToolStripMenuItem})
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'AcercaDelProductoToolStripMenuItem
        '
        Me.AcercaDelProductoToolStripMenuItem.Name = "AcercaDelProductoToolStripMenuItem"
        Me.AcercaDelProductoToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.AcercaDelProductoToolStripMenuItem.Text = "Acerca del Producto"
        '
        'AyudaEnLineaToolStripMenuItem
        '
        Me.AyudaEnLineaToolStripMenuItem.Name = "AyudaEnLineaToolStripMenuItem"
        Me.AyudaEnLineaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.AyudaEnLineaToolStripMenuItem.Text = "Ayuda en Linea"
        '
        'LoNuevoDelProductoToolStripMenuItem
        '
        Me.LoNuevoDelProductoToolStripMenuItem.Name = "LoNuevoDelProductoToolStripMenuItem"
        Me.LoNuevoDelProductoToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.LoNuevoDelProductoToolStripMenuItem.Text = "Lo Nuevo del Producto"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(784, 511)
        Me.Controls.Add(Me.MainMenu1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Etiquetas de Codigos de Barra"
        Me.TransparencyKey = System.Drawing.Color.Transparent
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnumisce As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuetiquetas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurarParametrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirDelProgramaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcercaDelProductoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaEnLineaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoNuevoDelProductoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
