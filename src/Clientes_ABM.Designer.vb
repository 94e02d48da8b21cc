<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Clientes_ABM
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.menuNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.bpagoCliente = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bInicializoSaldo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSalir = New System.Windows.Forms.ToolStripButton()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.tab_abm = New System.Windows.Forms.TabPage()
        Me.lsaldo1 = New System.Windows.Forms.Label()
        Me.chab_cta = New System.Windows.Forms.CheckBox()
        Me.chab = New System.Windows.Forms.CheckBox()
        Me.tobs = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ctransp = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.clista = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cven = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tcuit = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.civa = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tcel = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ttel2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ttel = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cloc = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tdir = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tnom = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tcod = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tab_ventas = New System.Windows.Forms.TabPage()
        Me.lsaldo2 = New System.Windows.Forms.Label()
        Me.lventas = New System.Windows.Forms.Label()
        Me.grilla_ventas = New System.Windows.Forms.DataGridView()
        Me.ContextMenuGrillaVentas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PagoParcialDeFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mov_cta_cte = New System.Windows.Forms.TabPage()
        Me.lsaldo = New System.Windows.Forms.Label()
        Me.cmovim = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lctacte = New System.Windows.Forms.Label()
        Me.grilla_ctacte = New System.Windows.Forms.DataGridView()
        Me.tab_tel = New System.Windows.Forms.TabPage()
        Me.bNuevoContacto = New System.Windows.Forms.Button()
        Me.ltel = New System.Windows.Forms.Label()
        Me.grilla_tel = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip.SuspendLayout()
        Me.Tab.SuspendLayout()
        Me.tab_abm.SuspendLayout()
        Me.tab_ventas.SuspendLayout()
        CType(Me.grilla_ventas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrillaVentas.SuspendLayout()
        Me.mov_cta_cte.SuspendLayout()
        CType(Me.grilla_ctacte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_tel.SuspendLayout()
        CType(Me.grilla_tel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNuevo, Me.ToolStripSeparator7, Me.menuGuardar, Me.ToolStripSeparator5, Me.menuEliminar, Me.ToolStripSeparator3, Me.bpagoCliente, Me.ToolStripSeparator2, Me.bInicializoSaldo, Me.ToolStripSeparator1, Me.menuSalir})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(764, 25)
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "ToolStrip"
        '
        'menuNuevo
        '
        Me.menuNuevo.Image = My.Resources.Resources.nuevo
        Me.menuNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuNuevo.Name = "menuNuevo"
        Me.menuNuevo.Size = New System.Drawing.Size(62, 22)
        Me.menuNuevo.Text = "Nuevo"
        Me.menuNuevo.ToolTipText = "Nuevo Cliente"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'menuGuardar
        '
        Me.menuGuardar.Image = My.Resources.Resources.disk_blue
        Me.menuGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuGuardar.Name = "menuGuardar"
        Me.menuGuardar.Size = New System.Drawing.Size(69, 22)
        Me.menuGuardar.Text = "Guardar"
        Me.menuGuardar.ToolTipText = "Guardar Datos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'menuEliminar
        '
        Me.menuEliminar.Image = My.Resources.Resources.delete2
        Me.menuEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuEliminar.Name = "menuEliminar"
        Me.menuEliminar.Size = New System.Drawing.Size(70, 22)
        Me.menuEliminar.Text = "Eliminar"
        Me.menuEliminar.ToolTipText = "Eliminar Cliente"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'bpagoCliente
        '
        Me.bpagoCliente.Image = My.Resources.Resources.requerir
        Me.bpagoCliente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bpagoCliente.Name = "bpagoCliente"
        Me.bpagoCliente.Size = New System.Drawing.Size(100, 22)
        Me.bpagoCliente.Text = "Pago Cta Cte"
        Me.bpagoCliente.ToolTipText = "Ingresar un pago a la cuenta corriente del cliente"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'bInicializoSaldo
        '
        Me.bInicializoSaldo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bInicializoSaldo.Name = "bInicializoSaldo"
        Me.bInicializoSaldo.Size = New System.Drawing.Size(100, 22)
        Me.bInicializoSaldo.Text = "Inicializar Saldo"
        Me.bInicializoSaldo.ToolTipText = "Reemplaza la cuenta corriente del cliente por un saldo inicial"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'menuSalir
        '
        Me.menuSalir.Image = My.Resources.Resources.isalir
        Me.menuSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSalir.Name = "menuSalir"
        Me.menuSalir.Size = New System.Drawing.Size(49, 22)
        Me.menuSalir.Text = "Salir"
        Me.menuSalir.ToolTipText = "Salir de Ventana Actual"
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.tab_abm)
        Me.Tab.Controls.Add(Me.tab_ventas)
        Me.Tab.Controls.Add(Me.mov_cta_cte)
        Me.Tab.Controls.Add(Me.tab_tel)
        Me.Tab.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab.Location = New System.Drawing.Point(12, 75)
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(740, 440)
        Me.Tab.TabIndex = 0
        '
        'tab_abm
        '
        Me.tab_abm.Controls.Add(Me.lsaldo1)
        Me.tab_abm.Controls.Add(Me.chab_cta)
        Me.tab_abm.Controls.Add(Me.chab)
        Me.tab_abm.Controls.Add(Me.tobs)
        Me.tab_abm.Controls.Add(Me.Label15)
        Me.tab_abm.Controls.Add(Me.ctransp)
        Me.tab_abm.Controls.Add(Me.Label14)
        Me.tab_abm.Controls.Add(Me.clista)
        Me.tab_abm.Controls.Add(Me.Label13)
        Me.tab_abm.Controls.Add(Me.cven)
        Me.tab_abm.Controls.Add(Me.Label12)
        Me.tab_abm.Controls.Add(Me.tcuit)
        Me.tab_abm.Controls.Add(Me.Label11)
        Me.tab_abm.Controls.Add(Me.civa)
        Me.tab_abm.Controls.Add(Me.Label10)
        Me.tab_abm.Controls.Add(Me.tmail)
        Me.tab_abm.Controls.Add(Me.Label9)
        Me.tab_abm.Controls.Add(Me.tcel)
        Me.tab_abm.Controls.Add(Me.Label8)
        Me.tab_abm.Controls.Add(Me.ttel2)
        Me.tab_abm.Controls.Add(Me.Label7)
        Me.tab_abm.Controls.Add(Me.ttel)
        Me.tab_abm.Controls.Add(Me.Label6)
        Me.tab_abm.Controls.Add(Me.cloc)
        Me.tab_abm.Controls.Add(Me.Label5)
        Me.tab_abm.Controls.Add(Me.tdir)
        Me.tab_abm.Controls.Add(Me.Label4)
        Me.tab_abm.Controls.Add(Me.tnom)
        Me.tab_abm.Controls.Add(Me.Label3)
        Me.tab_abm.Controls.Add(Me.tcod)
        Me.tab_abm.Controls.Add(Me.Label2)
        Me.tab_abm.Location = New System.Drawing.Point(4, 25)
        Me.tab_abm.Name = "tab_abm"
        Me.tab_abm.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_abm.Size = New System.Drawing.Size(732, 411)
        Me.tab_abm.TabIndex = 0
        Me.tab_abm.Text = "Datos del Cliente"
        Me.tab_abm.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 16)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Codigo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcod
        '
        Me.tcod.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.tcod.Location = New System.Drawing.Point(126, 15)
        Me.tcod.Name = "tcod"
        Me.tcod.ReadOnly = True
        Me.tcod.Size = New System.Drawing.Size(90, 22)
        Me.tcod.TabIndex = 99
        Me.tcod.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 16)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "Nombre"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tnom
        '
        Me.tnom.Location = New System.Drawing.Point(126, 45)
        Me.tnom.MaxLength = 145
        Me.tnom.Name = "tnom"
        Me.tnom.Size = New System.Drawing.Size(420, 22)
        Me.tnom.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 102
        Me.Label4.Text = "Direccion"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdir
        '
        Me.tdir.Location = New System.Drawing.Point(126, 75)
        Me.tdir.MaxLength = 145
        Me.tdir.Name = "tdir"
        Me.tdir.Size = New System.Drawing.Size(420, 22)
        Me.tdir.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 16)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Localidad"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cloc
        '
        Me.cloc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cloc.Location = New System.Drawing.Point(126, 105)
        Me.cloc.Name = "cloc"
        Me.cloc.Size = New System.Drawing.Size(250, 24)
        Me.cloc.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "Telefono"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ttel
        '
        Me.ttel.Location = New System.Drawing.Point(126, 135)
        Me.ttel.MaxLength = 45
        Me.ttel.Name = "ttel"
        Me.ttel.Size = New System.Drawing.Size(150, 22)
        Me.ttel.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(280, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Telefono 2"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ttel2
        '
        Me.ttel2.Location = New System.Drawing.Point(366, 135)
        Me.ttel2.MaxLength = 45
        Me.ttel2.Name = "ttel2"
        Me.ttel2.Size = New System.Drawing.Size(150, 22)
        Me.ttel2.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 106
        Me.Label8.Text = "Celular"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcel
        '
        Me.tcel.Location = New System.Drawing.Point(126, 165)
        Me.tcel.MaxLength = 45
        Me.tcel.Name = "tcel"
        Me.tcel.Size = New System.Drawing.Size(150, 22)
        Me.tcel.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(280, 168)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 107
        Me.Label9.Text = "Mail"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmail
        '
        Me.tmail.Location = New System.Drawing.Point(366, 165)
        Me.tmail.MaxLength = 145
        Me.tmail.Name = "tmail"
        Me.tmail.Size = New System.Drawing.Size(250, 22)
        Me.tmail.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(10, 198)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.TabIndex = 108
        Me.Label10.Text = "Categoria IVA"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'civa
        '
        Me.civa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.civa.Location = New System.Drawing.Point(126, 195)
        Me.civa.Name = "civa"
        Me.civa.Size = New System.Drawing.Size(150, 24)
        Me.civa.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(280, 198)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 16)
        Me.Label11.TabIndex = 109
        Me.Label11.Text = "CUIT / DNI"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcuit
        '
        Me.tcuit.Location = New System.Drawing.Point(366, 195)
        Me.tcuit.MaxLength = 45
        Me.tcuit.Name = "tcuit"
        Me.tcuit.Size = New System.Drawing.Size(150, 22)
        Me.tcuit.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 228)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 16)
        Me.Label12.TabIndex = 110
        Me.Label12.Text = "Vendedor"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cven
        '
        Me.cven.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cven.Location = New System.Drawing.Point(126, 225)
        Me.cven.Name = "cven"
        Me.cven.Size = New System.Drawing.Size(250, 24)
        Me.cven.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(380, 228)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 16)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "Lista de Precio"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clista
        '
        Me.clista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clista.Location = New System.Drawing.Point(486, 225)
        Me.clista.Name = "clista"
        Me.clista.Size = New System.Drawing.Size(130, 24)
        Me.clista.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 258)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 16)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "Transporte"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctransp
        '
        Me.ctransp.Location = New System.Drawing.Point(126, 255)
        Me.ctransp.MaxLength = 160
        Me.ctransp.Name = "ctransp"
        Me.ctransp.Size = New System.Drawing.Size(250, 24)
        Me.ctransp.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 318)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 16)
        Me.Label15.TabIndex = 113
        Me.Label15.Text = "Observaciones"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tobs
        '
        Me.tobs.Location = New System.Drawing.Point(126, 315)
        Me.tobs.MaxLength = 250
        Me.tobs.Multiline = True
        Me.tobs.Name = "tobs"
        Me.tobs.Size = New System.Drawing.Size(490, 60)
        Me.tobs.TabIndex = 14
        '
        'chab
        '
        Me.chab.AutoSize = True
        Me.chab.Checked = True
        Me.chab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chab.Location = New System.Drawing.Point(126, 288)
        Me.chab.Name = "chab"
        Me.chab.Size = New System.Drawing.Size(90, 20)
        Me.chab.TabIndex = 12
        Me.chab.Text = "Habilitado"
        Me.chab.UseVisualStyleBackColor = True
        '
        'chab_cta
        '
        Me.chab_cta.AutoSize = True
        Me.chab_cta.Location = New System.Drawing.Point(260, 288)
        Me.chab_cta.Name = "chab_cta"
        Me.chab_cta.Size = New System.Drawing.Size(200, 20)
        Me.chab_cta.TabIndex = 13
        Me.chab_cta.Text = "Habilitado en Cuenta Corriente"
        Me.chab_cta.UseVisualStyleBackColor = True
        '
        'lsaldo1
        '
        Me.lsaldo1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsaldo1.Location = New System.Drawing.Point(466, 383)
        Me.lsaldo1.Name = "lsaldo1"
        Me.lsaldo1.Size = New System.Drawing.Size(260, 22)
        Me.lsaldo1.TabIndex = 114
        Me.lsaldo1.Text = "Saldo $0"
        Me.lsaldo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tab_ventas
        '
        Me.tab_ventas.Controls.Add(Me.lsaldo2)
        Me.tab_ventas.Controls.Add(Me.lventas)
        Me.tab_ventas.Controls.Add(Me.grilla_ventas)
        Me.tab_ventas.Location = New System.Drawing.Point(4, 25)
        Me.tab_ventas.Name = "tab_ventas"
        Me.tab_ventas.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_ventas.Size = New System.Drawing.Size(732, 411)
        Me.tab_ventas.TabIndex = 1
        Me.tab_ventas.Text = "Ventas en Cta Cte"
        Me.tab_ventas.UseVisualStyleBackColor = True
        '
        'grilla_ventas
        '
        Me.grilla_ventas.AllowUserToAddRows = False
        Me.grilla_ventas.AllowUserToDeleteRows = False
        Me.grilla_ventas.AllowUserToResizeRows = False
        Me.grilla_ventas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_ventas.ContextMenuStrip = Me.ContextMenuGrillaVentas
        Me.grilla_ventas.Location = New System.Drawing.Point(6, 6)
        Me.grilla_ventas.MultiSelect = False
        Me.grilla_ventas.Name = "grilla_ventas"
        Me.grilla_ventas.ReadOnly = True
        Me.grilla_ventas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_ventas.Size = New System.Drawing.Size(720, 370)
        Me.grilla_ventas.TabIndex = 0
        '
        'ContextMenuGrillaVentas
        '
        Me.ContextMenuGrillaVentas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PagoParcialDeFacturaToolStripMenuItem})
        Me.ContextMenuGrillaVentas.Name = "ContextMenuGrillaVentas"
        Me.ContextMenuGrillaVentas.Size = New System.Drawing.Size(200, 26)
        '
        'PagoParcialDeFacturaToolStripMenuItem
        '
        Me.PagoParcialDeFacturaToolStripMenuItem.Image = My.Resources.Resources.requerir
        Me.PagoParcialDeFacturaToolStripMenuItem.Name = "PagoParcialDeFacturaToolStripMenuItem"
        Me.PagoParcialDeFacturaToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.PagoParcialDeFacturaToolStripMenuItem.Text = "Pago Parcial de Venta"
        '
        'lventas
        '
        Me.lventas.AutoSize = True
        Me.lventas.Location = New System.Drawing.Point(6, 385)
        Me.lventas.Name = "lventas"
        Me.lventas.Size = New System.Drawing.Size(150, 16)
        Me.lventas.TabIndex = 1
        Me.lventas.Text = "Cantidad de Registros: 0"
        '
        'lsaldo2
        '
        Me.lsaldo2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsaldo2.Location = New System.Drawing.Point(466, 383)
        Me.lsaldo2.Name = "lsaldo2"
        Me.lsaldo2.Size = New System.Drawing.Size(260, 22)
        Me.lsaldo2.TabIndex = 2
        Me.lsaldo2.Text = "Saldo $0"
        Me.lsaldo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mov_cta_cte
        '
        Me.mov_cta_cte.Controls.Add(Me.lsaldo)
        Me.mov_cta_cte.Controls.Add(Me.cmovim)
        Me.mov_cta_cte.Controls.Add(Me.Label16)
        Me.mov_cta_cte.Controls.Add(Me.lctacte)
        Me.mov_cta_cte.Controls.Add(Me.grilla_ctacte)
        Me.mov_cta_cte.Location = New System.Drawing.Point(4, 25)
        Me.mov_cta_cte.Name = "mov_cta_cte"
        Me.mov_cta_cte.Padding = New System.Windows.Forms.Padding(3)
        Me.mov_cta_cte.Size = New System.Drawing.Size(732, 411)
        Me.mov_cta_cte.TabIndex = 2
        Me.mov_cta_cte.Text = "Movimientos de Cta Cte"
        Me.mov_cta_cte.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 16)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Movimientos"
        '
        'cmovim
        '
        Me.cmovim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmovim.Items.AddRange(New Object() {"TODOS", "PAGO", "DEUDA"})
        Me.cmovim.Location = New System.Drawing.Point(92, 8)
        Me.cmovim.Name = "cmovim"
        Me.cmovim.Size = New System.Drawing.Size(130, 24)
        Me.cmovim.TabIndex = 0
        '
        'grilla_ctacte
        '
        Me.grilla_ctacte.AllowUserToAddRows = False
        Me.grilla_ctacte.AllowUserToDeleteRows = False
        Me.grilla_ctacte.AllowUserToResizeRows = False
        Me.grilla_ctacte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_ctacte.Location = New System.Drawing.Point(6, 38)
        Me.grilla_ctacte.MultiSelect = False
        Me.grilla_ctacte.Name = "grilla_ctacte"
        Me.grilla_ctacte.ReadOnly = True
        Me.grilla_ctacte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_ctacte.Size = New System.Drawing.Size(720, 338)
        Me.grilla_ctacte.TabIndex = 1
        '
        'lctacte
        '
        Me.lctacte.AutoSize = True
        Me.lctacte.Location = New System.Drawing.Point(6, 385)
        Me.lctacte.Name = "lctacte"
        Me.lctacte.Size = New System.Drawing.Size(170, 16)
        Me.lctacte.TabIndex = 2
        Me.lctacte.Text = "Cantidad de Movimientos: 0"
        '
        'lsaldo
        '
        Me.lsaldo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsaldo.Location = New System.Drawing.Point(466, 383)
        Me.lsaldo.Name = "lsaldo"
        Me.lsaldo.Size = New System.Drawing.Size(260, 22)
        Me.lsaldo.TabIndex = 4
        Me.lsaldo.Text = "Saldo $0"
        Me.lsaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tab_tel
        '
        Me.tab_tel.Controls.Add(Me.bNuevoContacto)
        Me.tab_tel.Controls.Add(Me.ltel)
        Me.tab_tel.Controls.Add(Me.grilla_tel)
        Me.tab_tel.Location = New System.Drawing.Point(4, 25)
        Me.tab_tel.Name = "tab_tel"
        Me.tab_tel.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_tel.Size = New System.Drawing.Size(732, 411)
        Me.tab_tel.TabIndex = 3
        Me.tab_tel.Text = "Contactos Telefonicos"
        Me.tab_tel.UseVisualStyleBackColor = True
        '
        'bNuevoContacto
        '
        Me.bNuevoContacto.Location = New System.Drawing.Point(6, 6)
        Me.bNuevoContacto.Name = "bNuevoContacto"
        Me.bNuevoContacto.Size = New System.Drawing.Size(140, 26)
        Me.bNuevoContacto.TabIndex = 0
        Me.bNuevoContacto.Text = "Nuevo Contacto"
        Me.bNuevoContacto.UseVisualStyleBackColor = True
        '
        'grilla_tel
        '
        Me.grilla_tel.AllowUserToAddRows = False
        Me.grilla_tel.AllowUserToDeleteRows = False
        Me.grilla_tel.AllowUserToResizeRows = False
        Me.grilla_tel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_tel.Location = New System.Drawing.Point(6, 38)
        Me.grilla_tel.MultiSelect = False
        Me.grilla_tel.Name = "grilla_tel"
        Me.grilla_tel.ReadOnly = True
        Me.grilla_tel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_tel.Size = New System.Drawing.Size(720, 338)
        Me.grilla_tel.TabIndex = 1
        '
        'ltel
        '
        Me.ltel.AutoSize = True
        Me.ltel.Location = New System.Drawing.Point(6, 385)
        Me.ltel.Name = "ltel"
        Me.ltel.Size = New System.Drawing.Size(160, 16)
        Me.ltel.TabIndex = 2
        Me.ltel.Text = "Cantidad de Contactos: 0"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SCC_Mini
        Me.PictureBox1.Location = New System.Drawing.Point(656, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 38)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Clientes_ABM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 527)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Clientes_ABM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ALTA DE CLIENTE"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.Tab.ResumeLayout(False)
        Me.tab_abm.ResumeLayout(False)
        Me.tab_abm.PerformLayout()
        Me.tab_ventas.ResumeLayout(False)
        Me.tab_ventas.PerformLayout()
        CType(Me.grilla_ventas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrillaVentas.ResumeLayout(False)
        Me.mov_cta_cte.ResumeLayout(False)
        Me.mov_cta_cte.PerformLayout()
        CType(Me.grilla_ctacte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_tel.ResumeLayout(False)
        Me.tab_tel.PerformLayout()
        CType(Me.grilla_tel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents menuNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bpagoCliente As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bInicializoSaldo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents tab_abm As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tcod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tnom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tdir As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cloc As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ttel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ttel2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tcel As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tmail As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents civa As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tcuit As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cven As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents clista As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ctransp As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tobs As System.Windows.Forms.TextBox
    Friend WithEvents chab As System.Windows.Forms.CheckBox
    Friend WithEvents chab_cta As System.Windows.Forms.CheckBox
    Friend WithEvents lsaldo1 As System.Windows.Forms.Label
    Friend WithEvents tab_ventas As System.Windows.Forms.TabPage
    Friend WithEvents grilla_ventas As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuGrillaVentas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PagoParcialDeFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lventas As System.Windows.Forms.Label
    Friend WithEvents lsaldo2 As System.Windows.Forms.Label
    Friend WithEvents mov_cta_cte As System.Windows.Forms.TabPage
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmovim As System.Windows.Forms.ComboBox
    Friend WithEvents grilla_ctacte As System.Windows.Forms.DataGridView
    Friend WithEvents lctacte As System.Windows.Forms.Label
    Friend WithEvents lsaldo As System.Windows.Forms.Label
    Friend WithEvents tab_tel As System.Windows.Forms.TabPage
    Friend WithEvents bNuevoContacto As System.Windows.Forms.Button
    Friend WithEvents grilla_tel As System.Windows.Forms.DataGridView
    Friend WithEvents ltel As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
