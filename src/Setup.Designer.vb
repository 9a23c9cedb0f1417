<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class setup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(setup))
        Me.mnusetup = New System.Windows.Forms.MenuStrip()
        Me.mnufile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnumodific = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnusalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusalirf = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtrifempresa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtnameenpresa = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbsimbolo = New System.Windows.Forms.ComboBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.cmbcountry = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cmbniva = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.cmrifa = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtiva3 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtiva2 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtiva1 = New System.Windows.Forms.TextBox()
        Me.cmbuseriva = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.chkpreciossiniva = New System.Windows.Forms.CheckBox()
        Me.PRT1 = New System.Windows.Forms.PrintDialog()
        Me.opl1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cmbmoneda = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.mnusetup.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnusetup
        '
        Me.mnusetup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnufile})
        Me.mnusetup.Location = New System.Drawing.Point(0, 0)
        Me.mnusetup.Name = "mnusetup"
        Me.mnusetup.Size = New System.Drawing.Size(508, 24)
        Me.mnusetup.TabIndex = 48
        '
        'mnufile
        '
        Me.mnufile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnumodific, Me.ToolStripSeparator1, Me.mnusalir, Me.mnusalirf})
        Me.mnufile.Name = "mnufile"
        Me.mnufile.Size = New System.Drawing.Size(60, 20)
        Me.mnufile.Text = "&Archivo"
        '
        'mnumodific
        '
        Me.mnumodific.Name = "mnumodific"
        Me.mnumodific.Size = New System.Drawing.Size(218, 22)
        Me.mnumodific.Text = "&Modificar Valores"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(215, 6)
        '
        'mnusalir
        '
        Me.mnusalir.Enabled = False
        Me.mnusalir.Name = "mnusalir"
        Me.mnusalir.Size = New System.Drawing.Size(218, 22)
        Me.mnusalir.Text = "&Salir y Guardar los Cambios"
        '
        'mnusalirf
        '
        Me.mnusalirf.Name = "mnusalirf"
        Me.mnusalirf.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnusalirf.Size = New System.Drawing.Size(218, 22)
        Me.mnusalirf.Text = "Sali&r"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(20, 37)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(130, 101)
        Me.PictureBox2.TabIndex = 315
        Me.PictureBox2.TabStop = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label86.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label86.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.Location = New System.Drawing.Point(3, 3)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(494, 22)
        Me.Label86.TabIndex = 312
        Me.Label86.Text = "Datos de la Empresa"
        '
        'txtrifempresa
        '
        Me.txtrifempresa.BackColor = System.Drawing.SystemColors.Window
        Me.txtrifempresa.Enabled = False
        Me.txtrifempresa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrifempresa.Location = New System.Drawing.Point(20, 231)
        Me.txtrifempresa.MaxLength = 22
        Me.txtrifempresa.Name = "txtrifempresa"
        Me.txtrifempresa.Size = New System.Drawing.Size(202, 25)
        Me.txtrifempresa.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Registro Fiscal (RIF/RUT/..)"
        '
        'txtnameenpresa
        '
        Me.txtnameenpresa.BackColor = System.Drawing.SystemColors.Window
        Me.txtnameenpresa.Enabled = False
        Me.txtnameenpresa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnameenpresa.Location = New System.Drawing.Point(20, 172)
        Me.txtnameenpresa.MaxLength = 200
        Me.txtnameenpresa.Name = "txtnameenpresa"
        Me.txtnameenpresa.Size = New System.Drawing.Size(472, 25)
        Me.txtnameenpresa.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre de la Empresa o Titular"
        '
        'cmbsimbolo
        '
        Me.cmbsimbolo.Enabled = False
        Me.cmbsimbolo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsimbolo.FormattingEnabled = True
        Me.cmbsimbolo.Location = New System.Drawing.Point(348, 111)
        Me.cmbsimbolo.MaxLength = 10
        Me.cmbsimbolo.Name = "cmbsimbolo"
        Me.cmbsimbolo.Size = New System.Drawing.Size(67, 25)
        Me.cmbsimbolo.TabIndex = 299
        Me.cmbsimbolo.Text = "VEB"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(345, 91)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(128, 17)
        Me.Label99.TabIndex = 298
        Me.Label99.Text = "Simbolo de Moneda"
        '
        'cmbcountry
        '
        Me.cmbcountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbcountry.Enabled = False
        Me.cmbcountry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcountry.FormattingEnabled = True
        Me.cmbcountry.Location = New System.Drawing.Point(18, 54)
        Me.cmbcountry.MaxLength = 10
        Me.cmbcountry.Name = "cmbcountry"
        Me.cmbcountry.Size = New System.Drawing.Size(231, 25)
        Me.cmbcountry.TabIndex = 297
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(15, 34)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(31, 17)
        Me.Label98.TabIndex = 296
        Me.Label98.Text = "Pais"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(15, 152)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(234, 17)
        Me.Label60.TabIndex = 291
        Me.Label60.Text = "Tipo de Contribuyente de Impuestos"
        '
        'cmbniva
        '
        Me.cmbniva.Enabled = False
        Me.cmbniva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbniva.FormattingEnabled = True
        Me.cmbniva.Location = New System.Drawing.Point(158, 111)
        Me.cmbniva.MaxLength = 10
        Me.cmbniva.Name = "cmbniva"
        Me.cmbniva.Size = New System.Drawing.Size(67, 25)
        Me.cmbniva.TabIndex = 41
        Me.cmbniva.Text = "IVA"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(155, 91)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(169, 17)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "Nombre de Impuesto (IVA) "
        '
        'cmrifa
        '
        Me.cmrifa.Enabled = False
        Me.cmrifa.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmrifa.FormattingEnabled = True
        Me.cmrifa.Location = New System.Drawing.Point(18, 111)
        Me.cmrifa.MaxLength = 10
        Me.cmrifa.Name = "cmrifa"
        Me.cmrifa.Size = New System.Drawing.Size(67, 25)
        Me.cmrifa.TabIndex = 39
        Me.cmrifa.Text = "RIF"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(15, 91)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(119, 17)
        Me.Label43.TabIndex = 38
        Me.Label43.Text = "Identificación Fiscal"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(268, 235)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 17)
        Me.Label41.TabIndex = 7
        Me.Label41.Text = "Tasa 3 (Iva3)"
        '
        'txtiva3
        '
        Me.txtiva3.Enabled = False
        Me.txtiva3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiva3.Location = New System.Drawing.Point(266, 255)
        Me.txtiva3.MaxLength = 8
        Me.txtiva3.Name = "txtiva3"
        Me.txtiva3.Size = New System.Drawing.Size(109, 25)
        Me.txtiva3.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(141, 235)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(85, 17)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Tasa 2 (Iva2)"
        '
        'txtiva2
        '
        Me.txtiva2.Enabled = False
        Me.txtiva2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiva2.Location = New System.Drawing.Point(140, 255)
        Me.txtiva2.MaxLength = 8
        Me.txtiva2.Name = "txtiva2"
        Me.txtiva2.Size = New System.Drawing.Size(109, 25)
        Me.txtiva2.TabIndex = 4
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(19, 235)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(85, 17)
        Me.Label39.TabIndex = 3
        Me.Label39.Text = "Tasa 1 (Iva1)"
        '
        'txtiva1
        '
        Me.txtiva1.Enabled = False
        Me.txtiva1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtiva1.Location = New System.Drawing.Point(18, 255)
        Me.txtiva1.MaxLength = 8
        Me.txtiva1.Name = "txtiva1"
        Me.txtiva1.Size = New System.Drawing.Size(109, 25)
        Me.txtiva1.TabIndex = 2
        '
        'cmbuseriva
        '
        Me.cmbuseriva.Enabled = False
        Me.cmbuseriva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbuseriva.FormattingEnabled = True
        Me.cmbuseriva.Location = New System.Drawing.Point(18, 194)
        Me.cmbuseriva.Name = "cmbuseriva"
        Me.cmbuseriva.Size = New System.Drawing.Size(414, 25)
        Me.cmbuseriva.TabIndex = 1
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(15, 174)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 17)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Contribuyente"
        '
        'chkpreciossiniva
        '
        Me.chkpreciossiniva.AutoSize = True
        Me.chkpreciossiniva.Enabled = False
        Me.chkpreciossiniva.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkpreciossiniva.Location = New System.Drawing.Point(18, 301)
        Me.chkpreciossiniva.Name = "chkpreciossiniva"
        Me.chkpreciossiniva.Size = New System.Drawing.Size(227, 21)
        Me.chkpreciossiniva.TabIndex = 282
        Me.chkpreciossiniva.Text = "Precios de Venta  con  Iva incluido"
        Me.chkpreciossiniva.UseVisualStyleBackColor = True
        '
        'PRT1
        '
        Me.PRT1.UseEXDialog = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(0, 27)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(508, 396)
        Me.TabControl2.TabIndex = 50
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label5)
        Me.TabPage6.Controls.Add(Me.Label4)
        Me.TabPage6.Controls.Add(Me.Label3)
        Me.TabPage6.Controls.Add(Me.txtnameenpresa)
        Me.TabPage6.Controls.Add(Me.Label1)
        Me.TabPage6.Controls.Add(Me.Label2)
        Me.TabPage6.Controls.Add(Me.txtrifempresa)
        Me.TabPage6.Controls.Add(Me.Label86)
        Me.TabPage6.Controls.Add(Me.PictureBox2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 26)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(500, 366)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "General"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(177, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(315, 45)
        Me.Label5.TabIndex = 318
        Me.Label5.Text = "Nombre de la Empresa o Titular"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(177, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(197, 17)
        Me.Label4.TabIndex = 317
        Me.Label4.Text = "Nombre de la Empresa o Titular"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(177, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 17)
        Me.Label3.TabIndex = 316
        Me.Label3.Text = "Nombre de la Empresa o Titular"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.cmbmoneda)
        Me.TabPage7.Controls.Add(Me.Label49)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.Label60)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.cmbuseriva)
        Me.TabPage7.Controls.Add(Me.txtiva1)
        Me.TabPage7.Controls.Add(Me.cmbsimbolo)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Controls.Add(Me.Label99)
        Me.TabPage7.Controls.Add(Me.txtiva2)
        Me.TabPage7.Controls.Add(Me.cmbcountry)
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.TabPage7.Controls.Add(Me.chkpreciossiniva)
        Me.TabPage7.Controls.Add(Me.Label98)
        Me.TabPage7.Controls.Add(Me.txtiva3)
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.TabPage7.Controls.Add(Me.cmbniva)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.Label50)
        Me.TabPage7.Controls.Add(Me.cmrifa)
        Me.TabPage7.Location = New System.Drawing.Point(4, 26)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(500, 366)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Formatos"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(3, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(494, 22)
        Me.Label30.TabIndex = 313
        Me.Label30.Text = "Configuración Regional"
        '
        'cmbmoneda
        '
        Me.cmbmoneda.Enabled = False
        Me.cmbmoneda.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbmoneda.FormattingEnabled = True
        Me.cmbmoneda.Location = New System.Drawing.Point(306, 54)
        Me.cmbmoneda.MaxLength = 10
        Me.cmbmoneda.Name = "cmbmoneda"
        Me.cmbmoneda.Size = New System.Drawing.Size(109, 25)
        Me.cmbmoneda.TabIndex = 315
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(303, 38)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(159, 17)
        Me.Label49.TabIndex = 314
        Me.Label49.Text = "Tipo de Moneda Principal"
        '
        'setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 423)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.mnusetup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setup - Configuración"
        Me.TopMost = True
        Me.mnusetup.ResumeLayout(False)
        Me.mnusetup.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents mnusetup As System.Windows.Forms.MenuStrip
    Public WithEvents mnufile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnumodific As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusalir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnusalirf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtrifempresa As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtnameenpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtiva3 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtiva2 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtiva1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbuseriva As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents chkpreciossiniva As System.Windows.Forms.CheckBox
    Friend WithEvents cmrifa As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cmbniva As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents PRT1 As System.Windows.Forms.PrintDialog
    Friend WithEvents opl1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents cmbcountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents cmbsimbolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbmoneda As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
End Class
