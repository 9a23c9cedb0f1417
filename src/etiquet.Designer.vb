Partial Class etiquet
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(etiquet))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbrirPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminarHistorialDeEtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblreserva = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.ItemsGrid = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.date1 = New System.Windows.Forms.DateTimePicker()
        Me.cmbiva = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblplantilla = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbltotalA = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbldress = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtref = New System.Windows.Forms.TextBox()
        Me.txtcode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtdescribe = New System.Windows.Forms.TextBox()
        Me.txtcant = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtprecio = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.chkiva = New System.Windows.Forms.CheckBox()
        Me.txtprex = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.HeightLabel = New System.Windows.Forms.Label()
        Me.WidthLabel = New System.Windows.Forms.Label()
        Me.HeightTextBox = New System.Windows.Forms.TextBox()
        Me.WidthTextBox = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmdsalvar = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmbpre = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.gppersonal = New System.Windows.Forms.GroupBox()
        Me.chkcut = New System.Windows.Forms.CheckBox()
        Me.Line3FontSizeUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Line2FontSizeUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Line1FontSizeUpDown = New System.Windows.Forms.NumericUpDown()
        Me.Level3ComboBox = New System.Windows.Forms.ComboBox()
        Me.Line3CheckBox = New System.Windows.Forms.CheckBox()
        Me.Level2ComboBox = New System.Windows.Forms.ComboBox()
        Me.Line2CheckBox = New System.Windows.Forms.CheckBox()
        Me.Level1ComboBox = New System.Windows.Forms.ComboBox()
        Me.chkdatos = New System.Windows.Forms.CheckBox()
        Me.chkfecha = New System.Windows.Forms.CheckBox()
        Me.Line1CheckBox = New System.Windows.Forms.CheckBox()
        Me.chkbarra = New System.Windows.Forms.CheckBox()
        Me.cmbcombo = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gppersonal.SuspendLayout()
        CType(Me.Line3FontSizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2FontSizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1FontSizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArchivoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(754, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem, Me.AbrirPedidoToolStripMenuItem, Me.GuardarPedidoToolStripMenuItem, Me.VistaPreviaToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.ToolStripSeparator1, Me.EliminarHistorialDeEtiquetasToolStripMenuItem, Me.ToolStripSeparator2, Me.SalirToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ArchivoToolStripMenuItem.Text = "&Archivo"
        '
        'NuevoToolStripMenuItem
        '
        Me.NuevoToolStripMenuItem.Name = "NuevoToolStripMenuItem"
        Me.NuevoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.NuevoToolStripMenuItem.Text = "Nuevo"
        '
        'AbrirPedidoToolStripMenuItem
        '
        Me.AbrirPedidoToolStripMenuItem.Name = "AbrirPedidoToolStripMenuItem"
        Me.AbrirPedidoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.AbrirPedidoToolStripMenuItem.Text = "Abrir"
        '
        'GuardarPedidoToolStripMenuItem
        '
        Me.GuardarPedidoToolStripMenuItem.Name = "GuardarPedidoToolStripMenuItem"
        Me.GuardarPedidoToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.GuardarPedidoToolStripMenuItem.Text = "Guardar "
        '
        'VistaPreviaToolStripMenuItem
        '
        Me.VistaPreviaToolStripMenuItem.Name = "VistaPreviaToolStripMenuItem"
        Me.VistaPreviaToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.VistaPreviaToolStripMenuItem.Text = "Vista Previa"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.ImprimirToolStripMenuItem.Text = "&Imprimir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(226, 6)
        '
        'EliminarHistorialDeEtiquetasToolStripMenuItem
        '
        Me.EliminarHistorialDeEtiquetasToolStripMenuItem.Name = "EliminarHistorialDeEtiquetasToolStripMenuItem"
        Me.EliminarHistorialDeEtiquetasToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EliminarHistorialDeEtiquetasToolStripMenuItem.Text = "Eliminar historial de Etiquetas"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(226, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        Me.SalirToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.SalirToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.SalirToolStripMenuItem.Text = "&Salir"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(754, 437)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage1.Controls.Add(Me.ToolStrip1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(746, 407)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Creación de Etiquetas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 42)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(740, 362)
        Me.TableLayoutPanel3.TabIndex = 213
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblreserva)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 345)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(734, 14)
        Me.Panel2.TabIndex = 2
        '
        'lblreserva
        '
        Me.lblreserva.AutoSize = True
        Me.lblreserva.ForeColor = System.Drawing.Color.Blue
        Me.lblreserva.Location = New System.Drawing.Point(176, -3)
        Me.lblreserva.Name = "lblreserva"
        Me.lblreserva.Size = New System.Drawing.Size(76, 17)
        Me.lblreserva.TabIndex = 50
        Me.lblreserva.Text = "Reserva.prc"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, -3)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(167, 17)
        Me.Label10.TabIndex = 48
        Me.Label10.Text = "Listado de etiquetas actual."
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 179.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.ItemsGrid, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ListBox1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 133)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(734, 206)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'ItemsGrid
        '
        Me.ItemsGrid.AllowUserToAddRows = False
        Me.ItemsGrid.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.ItemsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ItemsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column6, Me.Column4, Me.Column5, Me.Column7})
        Me.ItemsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemsGrid.Location = New System.Drawing.Point(182, 3)
        Me.ItemsGrid.Name = "ItemsGrid"
        Me.ItemsGrid.Size = New System.Drawing.Size(549, 200)
        Me.ItemsGrid.TabIndex = 8
        '
        'Column1
        '
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "Codigo"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Descripción"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Precio"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.HeaderText = "Cantidad"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.HeaderText = "Referencia"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.HeaderText = "Fecha"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.HeaderText = "Impuesto"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(3, 3)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(173, 200)
        Me.ListBox1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.date1)
        Me.Panel1.Controls.Add(Me.cmbiva)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.lblplantilla)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.lbltotalA)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lbldress)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtref)
        Me.Panel1.Controls.Add(Me.txtcode)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.txtdescribe)
        Me.Panel1.Controls.Add(Me.txtcant)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtprecio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(734, 124)
        Me.Panel1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(211, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 17)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Ruta Almacenamiento"
        '
        'date1
        '
        Me.date1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.date1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.date1.Location = New System.Drawing.Point(113, 63)
        Me.date1.MinDate = New Date(2007, 12, 1, 0, 0, 0, 0)
        Me.date1.Name = "date1"
        Me.date1.Size = New System.Drawing.Size(95, 25)
        Me.date1.TabIndex = 43
        '
        'cmbiva
        '
        Me.cmbiva.FormattingEnabled = True
        Me.cmbiva.Location = New System.Drawing.Point(581, 19)
        Me.cmbiva.MaxLength = 5
        Me.cmbiva.Name = "cmbiva"
        Me.cmbiva.Size = New System.Drawing.Size(58, 25)
        Me.cmbiva.TabIndex = 57
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(578, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(24, 17)
        Me.Label34.TabIndex = 56
        Me.Label34.Text = "Iva"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Location = New System.Drawing.Point(477, 52)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(187, 12)
        Me.Label29.TabIndex = 55
        Me.Label29.Text = "Para Borrar Filas.  ¡Seleccione y presione SUPR!"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Location = New System.Drawing.Point(477, 76)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(200, 12)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "Para Editar Fila.  ¡Haga doble click sobre la misma!"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(113, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(38, 26)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblplantilla
        '
        Me.lblplantilla.AutoSize = True
        Me.lblplantilla.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblplantilla.ForeColor = System.Drawing.Color.Blue
        Me.lblplantilla.Location = New System.Drawing.Point(104, 107)
        Me.lblplantilla.Name = "lblplantilla"
        Me.lblplantilla.Size = New System.Drawing.Size(52, 13)
        Me.lblplantilla.TabIndex = 52
        Me.lblplantilla.Text = "Ninguna"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(104, 90)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 17)
        Me.Label27.TabIndex = 51
        Me.Label27.Text = "Plantilla actual"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 17)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Total Etiquetas"
        '
        'lbltotalA
        '
        Me.lbltotalA.AutoSize = True
        Me.lbltotalA.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotalA.ForeColor = System.Drawing.Color.Blue
        Me.lbltotalA.Location = New System.Drawing.Point(3, 107)
        Me.lbltotalA.Name = "lbltotalA"
        Me.lbltotalA.Size = New System.Drawing.Size(70, 13)
        Me.lbltotalA.TabIndex = 46
        Me.lbltotalA.Text = "15 Etiquetas"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(110, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Fecha"
        '
        'lbldress
        '
        Me.lbldress.AutoSize = True
        Me.lbldress.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldress.ForeColor = System.Drawing.Color.Blue
        Me.lbldress.Location = New System.Drawing.Point(351, 95)
        Me.lbldress.Name = "lbldress"
        Me.lbldress.Size = New System.Drawing.Size(21, 13)
        Me.lbldress.TabIndex = 42
        Me.lbldress.Text = "dir"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 17)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Código"
        '
        'txtref
        '
        Me.txtref.Location = New System.Drawing.Point(6, 63)
        Me.txtref.MaxLength = 15
        Me.txtref.Name = "txtref"
        Me.txtref.Size = New System.Drawing.Size(105, 25)
        Me.txtref.TabIndex = 40
        '
        'txtcode
        '
        Me.txtcode.Location = New System.Drawing.Point(6, 19)
        Me.txtcode.MaxLength = 15
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(105, 25)
        Me.txtcode.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 17)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Ref"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(157, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 17)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Descripción"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.add
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(214, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(256, 42)
        Me.Button1.TabIndex = 39
        Me.Button1.Text = "Añadir Etiqueta a Listado"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtdescribe
        '
        Me.txtdescribe.Location = New System.Drawing.Point(157, 19)
        Me.txtdescribe.MaxLength = 80
        Me.txtdescribe.Name = "txtdescribe"
        Me.txtdescribe.Size = New System.Drawing.Size(313, 25)
        Me.txtdescribe.TabIndex = 31
        '
        'txtcant
        '
        Me.txtcant.Location = New System.Drawing.Point(645, 19)
        Me.txtcant.MaxLength = 5
        Me.txtcant.Name = "txtcant"
        Me.txtcant.Size = New System.Drawing.Size(59, 25)
        Me.txtcant.TabIndex = 35
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(473, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 17)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Precio Unitario"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(645, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 17)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Cantidad"
        '
        'txtprecio
        '
        Me.txtprecio.Location = New System.Drawing.Point(476, 19)
        Me.txtprecio.MaxLength = 15
        Me.txtprecio.Name = "txtprecio"
        Me.txtprecio.Size = New System.Drawing.Size(99, 25)
        Me.txtprecio.TabIndex = 33
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripSeparator6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator5, Me.ToolStripButton14})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(740, 39)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 212
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.page_white
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(76, 36)
        Me.ToolStripButton1.Text = "Nuevo"
        Me.ToolStripButton1.ToolTipText = "Nuevo Grupo de Etiquetas"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = My.Resources.Resources.folder_table
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(68, 36)
        Me.ToolStripButton4.Text = "Abrir"
        Me.ToolStripButton4.ToolTipText = "Abrir Grupo de Etiquetas Existente"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.disk
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(85, 36)
        Me.ToolStripButton2.Text = "Guardar"
        Me.ToolStripButton2.ToolTipText = "Guardar Grupo de Etiquetas"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = My.Resources.Resources.Printprev
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(101, 36)
        Me.ToolStripButton7.Text = "Vista Previa"
        Me.ToolStripButton7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButton7.ToolTipText = "Vista Previa de Impresión"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.printer_empty
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(85, 36)
        Me.ToolStripButton8.Text = "Imprimir"
        Me.ToolStripButton8.ToolTipText = "Imprimir Grupo de Etiquetas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.Image = My.Resources.Resources.door_out
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(65, 36)
        Me.ToolStripButton14.Text = "Salir"
        Me.ToolStripButton14.ToolTipText = "Cerrar esta Ventana"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.chkiva)
        Me.TabPage2.Controls.Add(Me.txtprex)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.cmdsalvar)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.cmbpre)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.gppersonal)
        Me.TabPage2.Controls.Add(Me.cmbcombo)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(746, 407)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Configuración de Etiquetas"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'chkiva
        '
        Me.chkiva.AutoSize = True
        Me.chkiva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkiva.ForeColor = System.Drawing.Color.Blue
        Me.chkiva.Location = New System.Drawing.Point(192, 149)
        Me.chkiva.Name = "chkiva"
        Me.chkiva.Size = New System.Drawing.Size(150, 21)
        Me.chkiva.TabIndex = 308
        Me.chkiva.Text = "Incluir Impuesto (IVA)"
        Me.chkiva.UseVisualStyleBackColor = True
        '
        'txtprex
        '
        Me.txtprex.Location = New System.Drawing.Point(127, 147)
        Me.txtprex.MaxLength = 15
        Me.txtprex.Name = "txtprex"
        Me.txtprex.Size = New System.Drawing.Size(59, 25)
        Me.txtprex.TabIndex = 308
        Me.txtprex.Text = "P.M.V.P"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.HeightLabel)
        Me.GroupBox1.Controls.Add(Me.WidthLabel)
        Me.GroupBox1.Controls.Add(Me.HeightTextBox)
        Me.GroupBox1.Controls.Add(Me.WidthTextBox)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(192, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 94)
        Me.GroupBox1.TabIndex = 305
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tamaño Etiqueta (Pixeles)"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(34, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(87, 17)
        Me.Label33.TabIndex = 309
        Me.Label33.Text = "Centimetros "
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Location = New System.Drawing.Point(125, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 17)
        Me.Label32.TabIndex = 308
        Me.Label32.Text = "Pixeles"
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeightLabel.Location = New System.Drawing.Point(123, 68)
        Me.HeightLabel.Name = "HeightLabel"
        Me.HeightLabel.Size = New System.Drawing.Size(15, 17)
        Me.HeightLabel.TabIndex = 307
        Me.HeightLabel.Text = "0"
        Me.HeightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WidthLabel.Location = New System.Drawing.Point(123, 41)
        Me.WidthLabel.Name = "WidthLabel"
        Me.WidthLabel.Size = New System.Drawing.Size(15, 17)
        Me.WidthLabel.TabIndex = 306
        Me.WidthLabel.Text = "0"
        Me.WidthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HeightTextBox
        '
        Me.HeightTextBox.Enabled = False
        Me.HeightTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeightTextBox.Location = New System.Drawing.Point(65, 64)
        Me.HeightTextBox.Name = "HeightTextBox"
        Me.HeightTextBox.Size = New System.Drawing.Size(52, 25)
        Me.HeightTextBox.TabIndex = 305
        '
        'WidthTextBox
        '
        Me.WidthTextBox.Enabled = False
        Me.WidthTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WidthTextBox.Location = New System.Drawing.Point(65, 38)
        Me.WidthTextBox.Name = "WidthTextBox"
        Me.WidthTextBox.Size = New System.Drawing.Size(52, 25)
        Me.WidthTextBox.TabIndex = 304
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(28, 67)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(31, 17)
        Me.Label30.TabIndex = 303
        Me.Label30.Text = "Alto"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(21, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 17)
        Me.Label11.TabIndex = 302
        Me.Label11.Text = "Ancho "
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(18, 150)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(103, 17)
        Me.Label31.TabIndex = 307
        Me.Label31.Text = "Prefijo en Precio"
        '
        'cmdsalvar
        '
        Me.cmdsalvar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdsalvar.Image = My.Resources.Resources.disk
        Me.cmdsalvar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdsalvar.Location = New System.Drawing.Point(10, 341)
        Me.cmdsalvar.Name = "cmdsalvar"
        Me.cmdsalvar.Size = New System.Drawing.Size(202, 44)
        Me.cmdsalvar.TabIndex = 303
        Me.cmdsalvar.Text = "A&lmacenar Configuración"
        Me.cmdsalvar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdsalvar.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(17, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(169, 17)
        Me.Label28.TabIndex = 304
        Me.Label28.Text = "Configuracion de plantilla"
        '
        'cmbpre
        '
        Me.cmbpre.FormattingEnabled = True
        Me.cmbpre.Location = New System.Drawing.Point(18, 118)
        Me.cmbpre.Name = "cmbpre"
        Me.cmbpre.Size = New System.Drawing.Size(168, 25)
        Me.cmbpre.TabIndex = 303
        Me.cmbpre.Text = "Personalizada"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.LogoPictureBox)
        Me.GroupBox2.Location = New System.Drawing.Point(383, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 376)
        Me.GroupBox2.TabIndex = 302
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Resultado"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(132, 343)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 17)
        Me.Label24.TabIndex = 315
        Me.Label24.Text = "15 * 25"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 343)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(133, 17)
        Me.Label25.TabIndex = 314
        Me.Label25.Text = "Datos de la empresa:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(66, 321)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 17)
        Me.Label22.TabIndex = 313
        Me.Label22.Text = "15 * 25"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(19, 321)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(44, 17)
        Me.Label23.TabIndex = 312
        Me.Label23.Text = "Fecha:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(66, 298)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(49, 17)
        Me.Label20.TabIndex = 311
        Me.Label20.Text = "15 * 25"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(19, 298)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 17)
        Me.Label21.TabIndex = 310
        Me.Label21.Text = "linea 3:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(66, 276)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 17)
        Me.Label17.TabIndex = 309
        Me.Label17.Text = "15 * 25"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(19, 276)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 17)
        Me.Label18.TabIndex = 308
        Me.Label18.Text = "linea 2:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(66, 254)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 17)
        Me.Label15.TabIndex = 307
        Me.Label15.Text = "15 * 25"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(19, 254)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 17)
        Me.Label16.TabIndex = 306
        Me.Label16.Text = "linea 1:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(132, 228)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 17)
        Me.Label13.TabIndex = 305
        Me.Label13.Text = "15 * 25"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(19, 228)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(118, 17)
        Me.Label14.TabIndex = 304
        Me.Label14.Text = "Codigos de Barra: "
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LogoPictureBox.Location = New System.Drawing.Point(22, 24)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(287, 195)
        Me.LogoPictureBox.TabIndex = 301
        Me.LogoPictureBox.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 17)
        Me.Label8.TabIndex = 298
        Me.Label8.Text = "Tipo de Codigos de Barra"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(18, 66)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(168, 25)
        Me.ComboBox1.TabIndex = 297
        Me.ComboBox1.Text = "Code128"
        '
        'gppersonal
        '
        Me.gppersonal.Controls.Add(Me.chkcut)
        Me.gppersonal.Controls.Add(Me.Line3FontSizeUpDown)
        Me.gppersonal.Controls.Add(Me.Line2FontSizeUpDown)
        Me.gppersonal.Controls.Add(Me.Label12)
        Me.gppersonal.Controls.Add(Me.Line1FontSizeUpDown)
        Me.gppersonal.Controls.Add(Me.Level3ComboBox)
        Me.gppersonal.Controls.Add(Me.Line3CheckBox)
        Me.gppersonal.Controls.Add(Me.Level2ComboBox)
        Me.gppersonal.Controls.Add(Me.Line2CheckBox)
        Me.gppersonal.Controls.Add(Me.Level1ComboBox)
        Me.gppersonal.Controls.Add(Me.chkdatos)
        Me.gppersonal.Controls.Add(Me.chkfecha)
        Me.gppersonal.Controls.Add(Me.Line1CheckBox)
        Me.gppersonal.Controls.Add(Me.chkbarra)
        Me.gppersonal.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gppersonal.Location = New System.Drawing.Point(10, 176)
        Me.gppersonal.Name = "gppersonal"
        Me.gppersonal.Size = New System.Drawing.Size(367, 159)
        Me.gppersonal.TabIndex = 296
        Me.gppersonal.TabStop = False
        Me.gppersonal.Text = "Configuración de Etiqueta "
        '
        'chkcut
        '
        Me.chkcut.AutoSize = True
        Me.chkcut.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkcut.Location = New System.Drawing.Point(249, 19)
        Me.chkcut.Name = "chkcut"
        Me.chkcut.Size = New System.Drawing.Size(112, 21)
        Me.chkcut.TabIndex = 307
        Me.chkcut.Text = "Linea de Corte"
        Me.chkcut.UseVisualStyleBackColor = True
        '
        'Line3FontSizeUpDown
        '
        Me.Line3FontSizeUpDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line3FontSizeUpDown.Location = New System.Drawing.Point(287, 123)
        Me.Line3FontSizeUpDown.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Line3FontSizeUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Line3FontSizeUpDown.Name = "Line3FontSizeUpDown"
        Me.Line3FontSizeUpDown.Size = New System.Drawing.Size(56, 25)
        Me.Line3FontSizeUpDown.TabIndex = 306
        Me.Line3FontSizeUpDown.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Line2FontSizeUpDown
        '
        Me.Line2FontSizeUpDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line2FontSizeUpDown.Location = New System.Drawing.Point(287, 97)
        Me.Line2FontSizeUpDown.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Line2FontSizeUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Line2FontSizeUpDown.Name = "Line2FontSizeUpDown"
        Me.Line2FontSizeUpDown.Size = New System.Drawing.Size(56, 25)
        Me.Line2FontSizeUpDown.TabIndex = 305
        Me.Line2FontSizeUpDown.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label12.Location = New System.Drawing.Point(228, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(116, 17)
        Me.Label12.TabIndex = 304
        Me.Label12.Text = "Tamaño de Fuente"
        '
        'Line1FontSizeUpDown
        '
        Me.Line1FontSizeUpDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line1FontSizeUpDown.Location = New System.Drawing.Point(287, 71)
        Me.Line1FontSizeUpDown.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Line1FontSizeUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.Line1FontSizeUpDown.Name = "Line1FontSizeUpDown"
        Me.Line1FontSizeUpDown.Size = New System.Drawing.Size(56, 25)
        Me.Line1FontSizeUpDown.TabIndex = 303
        Me.Line1FontSizeUpDown.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Level3ComboBox
        '
        Me.Level3ComboBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Level3ComboBox.FormattingEnabled = True
        Me.Level3ComboBox.Location = New System.Drawing.Point(102, 122)
        Me.Level3ComboBox.Name = "Level3ComboBox"
        Me.Level3ComboBox.Size = New System.Drawing.Size(179, 25)
        Me.Level3ComboBox.TabIndex = 302
        '
        'Line3CheckBox
        '
        Me.Line3CheckBox.AutoSize = True
        Me.Line3CheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line3CheckBox.Location = New System.Drawing.Point(10, 124)
        Me.Line3CheckBox.Name = "Line3CheckBox"
        Me.Line3CheckBox.Size = New System.Drawing.Size(68, 21)
        Me.Line3CheckBox.TabIndex = 301
        Me.Line3CheckBox.Text = "Linea 3"
        Me.Line3CheckBox.UseVisualStyleBackColor = True
        '
        'Level2ComboBox
        '
        Me.Level2ComboBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Level2ComboBox.FormattingEnabled = True
        Me.Level2ComboBox.Location = New System.Drawing.Point(102, 96)
        Me.Level2ComboBox.Name = "Level2ComboBox"
        Me.Level2ComboBox.Size = New System.Drawing.Size(179, 25)
        Me.Level2ComboBox.TabIndex = 300
        '
        'Line2CheckBox
        '
        Me.Line2CheckBox.AutoSize = True
        Me.Line2CheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line2CheckBox.Location = New System.Drawing.Point(10, 98)
        Me.Line2CheckBox.Name = "Line2CheckBox"
        Me.Line2CheckBox.Size = New System.Drawing.Size(68, 21)
        Me.Line2CheckBox.TabIndex = 299
        Me.Line2CheckBox.Text = "Linea 2"
        Me.Line2CheckBox.UseVisualStyleBackColor = True
        '
        'Level1ComboBox
        '
        Me.Level1ComboBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Level1ComboBox.FormattingEnabled = True
        Me.Level1ComboBox.Location = New System.Drawing.Point(102, 71)
        Me.Level1ComboBox.Name = "Level1ComboBox"
        Me.Level1ComboBox.Size = New System.Drawing.Size(179, 25)
        Me.Level1ComboBox.TabIndex = 298
        '
        'chkdatos
        '
        Me.chkdatos.AutoSize = True
        Me.chkdatos.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkdatos.Location = New System.Drawing.Point(10, 46)
        Me.chkdatos.Name = "chkdatos"
        Me.chkdatos.Size = New System.Drawing.Size(149, 21)
        Me.chkdatos.TabIndex = 5
        Me.chkdatos.Text = "Datos de la empresa"
        Me.chkdatos.UseVisualStyleBackColor = True
        '
        'chkfecha
        '
        Me.chkfecha.AutoSize = True
        Me.chkfecha.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfecha.Location = New System.Drawing.Point(164, 19)
        Me.chkfecha.Name = "chkfecha"
        Me.chkfecha.Size = New System.Drawing.Size(60, 21)
        Me.chkfecha.TabIndex = 3
        Me.chkfecha.Text = "Fecha"
        Me.chkfecha.UseVisualStyleBackColor = True
        '
        'Line1CheckBox
        '
        Me.Line1CheckBox.AutoSize = True
        Me.Line1CheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Line1CheckBox.Location = New System.Drawing.Point(10, 72)
        Me.Line1CheckBox.Name = "Line1CheckBox"
        Me.Line1CheckBox.Size = New System.Drawing.Size(68, 21)
        Me.Line1CheckBox.TabIndex = 1
        Me.Line1CheckBox.Text = "Linea 1"
        Me.Line1CheckBox.UseVisualStyleBackColor = True
        '
        'chkbarra
        '
        Me.chkbarra.AutoSize = True
        Me.chkbarra.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbarra.Location = New System.Drawing.Point(10, 19)
        Me.chkbarra.Name = "chkbarra"
        Me.chkbarra.Size = New System.Drawing.Size(124, 21)
        Me.chkbarra.TabIndex = 0
        Me.chkbarra.Text = "Codigo de Barra"
        Me.chkbarra.UseVisualStyleBackColor = True
        '
        'cmbcombo
        '
        Me.cmbcombo.FormattingEnabled = True
        Me.cmbcombo.Location = New System.Drawing.Point(18, 21)
        Me.cmbcombo.Name = "cmbcombo"
        Me.cmbcombo.Size = New System.Drawing.Size(359, 25)
        Me.cmbcombo.TabIndex = 295
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 17)
        Me.Label9.TabIndex = 293
        Me.Label9.Text = "Tamaño de Etiqueta"
        '
        'etiquet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 461)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "etiquet"
        Me.Text = "Creador de Etiquetas"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.ItemsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gppersonal.ResumeLayout(False)
        Me.gppersonal.PerformLayout()
        CType(Me.Line3FontSizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2FontSizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1FontSizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
