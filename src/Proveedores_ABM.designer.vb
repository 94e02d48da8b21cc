<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proveedores_ABM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Proveedores_ABM))
        Me.ContextMenuGrilla = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuContextualEliminarUsuario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.menuNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.bpagoProveedor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.tab_abm = New System.Windows.Forms.TabPage()
        Me.crec_stock = New System.Windows.Forms.CheckBox()
        Me.cenv_stock = New System.Windows.Forms.CheckBox()
        Me.tcuit = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.civa = New System.Windows.Forms.ComboBox()
        Me.tdia2 = New System.Windows.Forms.TextBox()
        Me.lsaldo1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tmail = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tdia = New System.Windows.Forms.TextBox()
        Me.tobs = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tcod = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ttel = New System.Windows.Forms.TextBox()
        Me.chab = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tdir = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tcon = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.traz = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tab_prod_asoc = New System.Windows.Forms.TabPage()
        Me.lProvGanancia = New System.Windows.Forms.Label()
        Me.tbus_prod_aso = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lcant = New System.Windows.Forms.Label()
        Me.grilla_productos_asociados = New System.Windows.Forms.DataGridView()
        Me.ContextMenuGrillaProdAsociados = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DesAsociarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tab_his_ped = New System.Windows.Forms.TabPage()
        Me.chist_ped = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lhist_ped = New System.Windows.Forms.Label()
        Me.grilla_hist_ped = New System.Windows.Forms.DataGridView()
        Me.ContextMenuGrillaHistoricoPedidos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tab_his_comp = New System.Windows.Forms.TabPage()
        Me.lsaldo2 = New System.Windows.Forms.Label()
        Me.chist_comp = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lhist_com = New System.Windows.Forms.Label()
        Me.grilla_compras = New System.Windows.Forms.DataGridView()
        Me.ContextMenuGrillaCompras = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagoTotalDeFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagoParcialDeFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mov_cta_cte = New System.Windows.Forms.TabPage()
        Me.tfac_nro = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lsaldo = New System.Windows.Forms.Label()
        Me.cmovim = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lctacte = New System.Windows.Forms.Label()
        Me.grilla_ctacte = New System.Windows.Forms.DataGridView()
        Me.ContextMenuGrillaCtaCte = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuEliminarGrillaCtaCte = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ccon_stock = New System.Windows.Forms.CheckBox()
        Me.ContextMenuGrilla.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.Tab.SuspendLayout()
        Me.tab_abm.SuspendLayout()
        Me.tab_prod_asoc.SuspendLayout()
        CType(Me.grilla_productos_asociados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrillaProdAsociados.SuspendLayout()
        Me.tab_his_ped.SuspendLayout()
        CType(Me.grilla_hist_ped, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrillaHistoricoPedidos.SuspendLayout()
        Me.tab_his_comp.SuspendLayout()
        CType(Me.grilla_compras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrillaCompras.SuspendLayout()
        Me.mov_cta_cte.SuspendLayout()
        CType(Me.grilla_ctacte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrillaCtaCte.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuGrilla
        '
        Me.ContextMenuGrilla.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuContextualEliminarUsuario})
        Me.ContextMenuGrilla.Name = "ContextMenuGrilla"
        Me.ContextMenuGrilla.Size = New System.Drawing.Size(161, 26)
        '
        'MenuContextualEliminarUsuario
        '
        Me.MenuContextualEliminarUsuario.Image = My.Resources.Resources.delete2
        Me.MenuContextualEliminarUsuario.Name = "MenuContextualEliminarUsuario"
        Me.MenuContextualEliminarUsuario.Size = New System.Drawing.Size(160, 22)
        Me.MenuContextualEliminarUsuario.Text = "Eliminar Usuario"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNuevo, Me.ToolStripSeparator7, Me.menuGuardar, Me.ToolStripSeparator5, Me.menuEliminar, Me.ToolStripSeparator3, Me.menuSalir, Me.ToolStripSeparator6, Me.bpagoProveedor})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(713, 25)
        Me.ToolStrip.TabIndex = 7
        Me.ToolStrip.Text = "ToolStrip"
        '
        'menuNuevo
        '
        Me.menuNuevo.Image = My.Resources.Resources.nuevo
        Me.menuNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuNuevo.Name = "menuNuevo"
        Me.menuNuevo.Size = New System.Drawing.Size(62, 22)
        Me.menuNuevo.Text = "Nuevo"
        Me.menuNuevo.ToolTipText = "Nuevo Item"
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
        Me.menuEliminar.ToolTipText = "Eliminar Item en Seleccion"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'bpagoProveedor
        '
        Me.bpagoProveedor.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.bpagoProveedor.Image = My.Resources.Resources.tipoiva
        Me.bpagoProveedor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bpagoProveedor.Name = "bpagoProveedor"
        Me.bpagoProveedor.Size = New System.Drawing.Size(164, 22)
        Me.bpagoProveedor.Text = "Generar Pago a Proveedor"
        Me.bpagoProveedor.ToolTipText = "Requerir Reporte con los filtros seleccionados"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 23)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.tab_abm)
        Me.Tab.Controls.Add(Me.tab_prod_asoc)
        Me.Tab.Controls.Add(Me.tab_his_ped)
        Me.Tab.Controls.Add(Me.tab_his_comp)
        Me.Tab.Controls.Add(Me.mov_cta_cte)
        Me.Tab.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab.Location = New System.Drawing.Point(19, 95)
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        Me.Tab.Size = New System.Drawing.Size(684, 470)
        Me.Tab.TabIndex = 19
        '
        'tab_abm
        '
        Me.tab_abm.Controls.Add(Me.ccon_stock)
        Me.tab_abm.Controls.Add(Me.crec_stock)
        Me.tab_abm.Controls.Add(Me.cenv_stock)
        Me.tab_abm.Controls.Add(Me.tcuit)
        Me.tab_abm.Controls.Add(Me.Label14)
        Me.tab_abm.Controls.Add(Me.Label17)
        Me.tab_abm.Controls.Add(Me.civa)
        Me.tab_abm.Controls.Add(Me.tdia2)
        Me.tab_abm.Controls.Add(Me.lsaldo1)
        Me.tab_abm.Controls.Add(Me.Label12)
        Me.tab_abm.Controls.Add(Me.tmail)
        Me.tab_abm.Controls.Add(Me.Label9)
        Me.tab_abm.Controls.Add(Me.tdia)
        Me.tab_abm.Controls.Add(Me.tobs)
        Me.tab_abm.Controls.Add(Me.Label8)
        Me.tab_abm.Controls.Add(Me.tcod)
        Me.tab_abm.Controls.Add(Me.Label7)
        Me.tab_abm.Controls.Add(Me.ttel)
        Me.tab_abm.Controls.Add(Me.chab)
        Me.tab_abm.Controls.Add(Me.Label6)
        Me.tab_abm.Controls.Add(Me.tdir)
        Me.tab_abm.Controls.Add(Me.Label5)
        Me.tab_abm.Controls.Add(Me.Label4)
        Me.tab_abm.Controls.Add(Me.tcon)
        Me.tab_abm.Controls.Add(Me.Label3)
        Me.tab_abm.Controls.Add(Me.traz)
        Me.tab_abm.Controls.Add(Me.Label2)
        Me.tab_abm.Controls.Add(Me.Label1)
        Me.tab_abm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab_abm.Location = New System.Drawing.Point(4, 25)
        Me.tab_abm.Name = "tab_abm"
        Me.tab_abm.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_abm.Size = New System.Drawing.Size(676, 441)
        Me.tab_abm.TabIndex = 0
        Me.tab_abm.Text = "Datos Proveedor"
        Me.tab_abm.UseVisualStyleBackColor = True
        '
        'crec_stock
        '
        Me.crec_stock.AutoSize = True
        Me.crec_stock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.crec_stock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.crec_stock.Location = New System.Drawing.Point(46, 401)
        Me.crec_stock.Name = "crec_stock"
        Me.crec_stock.Size = New System.Drawing.Size(98, 19)
        Me.crec_stock.TabIndex = 128
        Me.crec_stock.Text = "Recibe Stock"
        Me.crec_stock.UseVisualStyleBackColor = True
        '
        'cenv_stock
        '
        Me.cenv_stock.AutoSize = True
        Me.cenv_stock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cenv_stock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cenv_stock.Location = New System.Drawing.Point(55, 377)
        Me.cenv_stock.Name = "cenv_stock"
        Me.cenv_stock.Size = New System.Drawing.Size(89, 19)
        Me.cenv_stock.TabIndex = 127
        Me.cenv_stock.Text = "Envia Stock"
        Me.cenv_stock.UseVisualStyleBackColor = True
        '
        'tcuit
        '
        Me.tcuit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcuit.Location = New System.Drawing.Point(128, 258)
        Me.tcuit.Name = "tcuit"
        Me.tcuit.Size = New System.Drawing.Size(190, 22)
        Me.tcuit.TabIndex = 8
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(85, 261)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 16)
        Me.Label14.TabIndex = 126
        Me.Label14.Text = "CUIT"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(36, 231)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 16)
        Me.Label17.TabIndex = 125
        Me.Label17.Text = "Categoria IVA"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'civa
        '
        Me.civa.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.civa.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.civa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.civa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.civa.FormattingEnabled = True
        Me.civa.Location = New System.Drawing.Point(128, 228)
        Me.civa.Name = "civa"
        Me.civa.Size = New System.Drawing.Size(190, 24)
        Me.civa.TabIndex = 7
        '
        'tdia2
        '
        Me.tdia2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdia2.Location = New System.Drawing.Point(382, 113)
        Me.tdia2.Name = "tdia2"
        Me.tdia2.Size = New System.Drawing.Size(47, 22)
        Me.tdia2.TabIndex = 122
        Me.tdia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lsaldo1
        '
        Me.lsaldo1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsaldo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsaldo1.ForeColor = System.Drawing.Color.Maroon
        Me.lsaldo1.Location = New System.Drawing.Point(502, 412)
        Me.lsaldo1.Name = "lsaldo1"
        Me.lsaldo1.Size = New System.Drawing.Size(168, 16)
        Me.lsaldo1.TabIndex = 121
        Me.lsaldo1.Text = "Saldo $0  "
        Me.lsaldo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(324, 109)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 32)
        Me.Label12.TabIndex = 120
        Me.Label12.Text = "Cantidad"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmail
        '
        Me.tmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmail.Location = New System.Drawing.Point(128, 200)
        Me.tmail.Name = "tmail"
        Me.tmail.Size = New System.Drawing.Size(301, 22)
        Me.tmail.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(90, 203)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Mail"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdia
        '
        Me.tdia.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdia.Location = New System.Drawing.Point(128, 112)
        Me.tdia.Name = "tdia"
        Me.tdia.Size = New System.Drawing.Size(190, 22)
        Me.tdia.TabIndex = 2
        '
        'tobs
        '
        Me.tobs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tobs.Location = New System.Drawing.Point(128, 286)
        Me.tobs.Multiline = True
        Me.tobs.Name = "tobs"
        Me.tobs.Size = New System.Drawing.Size(410, 59)
        Me.tobs.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(31, 287)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 16)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Observaciones"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcod
        '
        Me.tcod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tcod.Enabled = False
        Me.tcod.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcod.Location = New System.Drawing.Point(128, 28)
        Me.tcod.Name = "tcod"
        Me.tcod.Size = New System.Drawing.Size(37, 22)
        Me.tcod.TabIndex = 46
        Me.tcod.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(150, 359)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(228, 12)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "* El proveedor esta habilitado para operar en el sistema"
        '
        'ttel
        '
        Me.ttel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ttel.Location = New System.Drawing.Point(128, 170)
        Me.ttel.Name = "ttel"
        Me.ttel.Size = New System.Drawing.Size(301, 22)
        Me.ttel.TabIndex = 5
        '
        'chab
        '
        Me.chab.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chab.Checked = True
        Me.chab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chab.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chab.Location = New System.Drawing.Point(56, 353)
        Me.chab.Name = "chab"
        Me.chab.Size = New System.Drawing.Size(88, 20)
        Me.chab.TabIndex = 10
        Me.chab.Text = "Habilitado:"
        Me.chab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chab.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(66, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 16)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Telefono"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdir
        '
        Me.tdir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdir.Location = New System.Drawing.Point(128, 142)
        Me.tdir.Name = "tdir"
        Me.tdir.Size = New System.Drawing.Size(301, 22)
        Me.tdir.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(60, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 16)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Direccion"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(53, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 16)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Dias Visita"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcon
        '
        Me.tcon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcon.Location = New System.Drawing.Point(128, 84)
        Me.tcon.Name = "tcon"
        Me.tcon.Size = New System.Drawing.Size(301, 22)
        Me.tcon.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(64, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Contacto"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'traz
        '
        Me.traz.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.traz.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traz.Location = New System.Drawing.Point(128, 56)
        Me.traz.Name = "traz"
        Me.traz.Size = New System.Drawing.Size(301, 22)
        Me.traz.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(74, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Codigo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Razon Social"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tab_prod_asoc
        '
        Me.tab_prod_asoc.Controls.Add(Me.lProvGanancia)
        Me.tab_prod_asoc.Controls.Add(Me.tbus_prod_aso)
        Me.tab_prod_asoc.Controls.Add(Me.Label10)
        Me.tab_prod_asoc.Controls.Add(Me.lcant)
        Me.tab_prod_asoc.Controls.Add(Me.grilla_productos_asociados)
        Me.tab_prod_asoc.Location = New System.Drawing.Point(4, 25)
        Me.tab_prod_asoc.Name = "tab_prod_asoc"
        Me.tab_prod_asoc.Size = New System.Drawing.Size(676, 423)
        Me.tab_prod_asoc.TabIndex = 3
        Me.tab_prod_asoc.Text = "Productos Asociados"
        Me.tab_prod_asoc.UseVisualStyleBackColor = True
        '
        'lProvGanancia
        '
        Me.lProvGanancia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lProvGanancia.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProvGanancia.ForeColor = System.Drawing.Color.Maroon
        Me.lProvGanancia.Location = New System.Drawing.Point(499, 393)
        Me.lProvGanancia.Name = "lProvGanancia"
        Me.lProvGanancia.Size = New System.Drawing.Size(168, 16)
        Me.lProvGanancia.TabIndex = 128
        Me.lProvGanancia.Text = "Ganancia Prov $0  "
        Me.lProvGanancia.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbus_prod_aso
        '
        Me.tbus_prod_aso.Enabled = False
        Me.tbus_prod_aso.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbus_prod_aso.Location = New System.Drawing.Point(503, 18)
        Me.tbus_prod_aso.Name = "tbus_prod_aso"
        Me.tbus_prod_aso.Size = New System.Drawing.Size(164, 22)
        Me.tbus_prod_aso.TabIndex = 46
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(421, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 16)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Filtro:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lcant
        '
        Me.lcant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lcant.AutoSize = True
        Me.lcant.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcant.Location = New System.Drawing.Point(6, 393)
        Me.lcant.Name = "lcant"
        Me.lcant.Size = New System.Drawing.Size(155, 16)
        Me.lcant.TabIndex = 45
        Me.lcant.Text = "Cantidad de Productos: 0"
        Me.lcant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grilla_productos_asociados
        '
        Me.grilla_productos_asociados.AllowUserToAddRows = False
        Me.grilla_productos_asociados.AllowUserToDeleteRows = False
        Me.grilla_productos_asociados.AllowUserToOrderColumns = True
        Me.grilla_productos_asociados.AllowUserToResizeRows = False
        Me.grilla_productos_asociados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grilla_productos_asociados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_productos_asociados.ContextMenuStrip = Me.ContextMenuGrillaProdAsociados
        Me.grilla_productos_asociados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_productos_asociados.Location = New System.Drawing.Point(9, 46)
        Me.grilla_productos_asociados.MultiSelect = False
        Me.grilla_productos_asociados.Name = "grilla_productos_asociados"
        Me.grilla_productos_asociados.ReadOnly = True
        Me.grilla_productos_asociados.RowHeadersVisible = False
        Me.grilla_productos_asociados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_productos_asociados.Size = New System.Drawing.Size(658, 337)
        Me.grilla_productos_asociados.StandardTab = True
        Me.grilla_productos_asociados.TabIndex = 47
        '
        'ContextMenuGrillaProdAsociados
        '
        Me.ContextMenuGrillaProdAsociados.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesAsociarToolStripMenuItem})
        Me.ContextMenuGrillaProdAsociados.Name = "ContextMenuStrip1"
        Me.ContextMenuGrillaProdAsociados.Size = New System.Drawing.Size(185, 26)
        '
        'DesAsociarToolStripMenuItem
        '
        Me.DesAsociarToolStripMenuItem.Image = My.Resources.Resources.desseleccionar
        Me.DesAsociarToolStripMenuItem.Name = "DesAsociarToolStripMenuItem"
        Me.DesAsociarToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.DesAsociarToolStripMenuItem.Text = "DesAsociar Producto"
        '
        'tab_his_ped
        '
        Me.tab_his_ped.Controls.Add(Me.chist_ped)
        Me.tab_his_ped.Controls.Add(Me.Label11)
        Me.tab_his_ped.Controls.Add(Me.lhist_ped)
        Me.tab_his_ped.Controls.Add(Me.grilla_hist_ped)
        Me.tab_his_ped.Location = New System.Drawing.Point(4, 25)
        Me.tab_his_ped.Name = "tab_his_ped"
        Me.tab_his_ped.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_his_ped.Size = New System.Drawing.Size(676, 423)
        Me.tab_his_ped.TabIndex = 2
        Me.tab_his_ped.Text = "Historico de Pedidos"
        Me.tab_his_ped.UseVisualStyleBackColor = True
        '
        'chist_ped
        '
        Me.chist_ped.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chist_ped.Enabled = False
        Me.chist_ped.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chist_ped.FormattingEnabled = True
        Me.chist_ped.Items.AddRange(New Object() {"TODOS", "INICIAL", "ENTREGADO"})
        Me.chist_ped.Location = New System.Drawing.Point(503, 12)
        Me.chist_ped.Name = "chist_ped"
        Me.chist_ped.Size = New System.Drawing.Size(164, 24)
        Me.chist_ped.TabIndex = 52
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(421, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 16)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Estado:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lhist_ped
        '
        Me.lhist_ped.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lhist_ped.AutoSize = True
        Me.lhist_ped.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lhist_ped.Location = New System.Drawing.Point(12, 371)
        Me.lhist_ped.Name = "lhist_ped"
        Me.lhist_ped.Size = New System.Drawing.Size(155, 16)
        Me.lhist_ped.TabIndex = 48
        Me.lhist_ped.Text = "Cantidad de Productos: 0"
        Me.lhist_ped.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grilla_hist_ped
        '
        Me.grilla_hist_ped.AllowUserToAddRows = False
        Me.grilla_hist_ped.AllowUserToDeleteRows = False
        Me.grilla_hist_ped.AllowUserToOrderColumns = True
        Me.grilla_hist_ped.AllowUserToResizeRows = False
        Me.grilla_hist_ped.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grilla_hist_ped.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_hist_ped.ContextMenuStrip = Me.ContextMenuGrillaHistoricoPedidos
        Me.grilla_hist_ped.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_hist_ped.Location = New System.Drawing.Point(9, 40)
        Me.grilla_hist_ped.MultiSelect = False
        Me.grilla_hist_ped.Name = "grilla_hist_ped"
        Me.grilla_hist_ped.ReadOnly = True
        Me.grilla_hist_ped.RowHeadersVisible = False
        Me.grilla_hist_ped.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_hist_ped.Size = New System.Drawing.Size(658, 317)
        Me.grilla_hist_ped.StandardTab = True
        Me.grilla_hist_ped.TabIndex = 50
        '
        'ContextMenuGrillaHistoricoPedidos
        '
        Me.ContextMenuGrillaHistoricoPedidos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuGrillaHistoricoPedidos.Name = "ContextMenuStrip1"
        Me.ContextMenuGrillaHistoricoPedidos.Size = New System.Drawing.Size(170, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.view
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 22)
        Me.ToolStripMenuItem1.Text = "Ver detalle pedido"
        '
        'tab_his_comp
        '
        Me.tab_his_comp.Controls.Add(Me.lsaldo2)
        Me.tab_his_comp.Controls.Add(Me.chist_comp)
        Me.tab_his_comp.Controls.Add(Me.Label15)
        Me.tab_his_comp.Controls.Add(Me.lhist_com)
        Me.tab_his_comp.Controls.Add(Me.grilla_compras)
        Me.tab_his_comp.Location = New System.Drawing.Point(4, 25)
        Me.tab_his_comp.Name = "tab_his_comp"
        Me.tab_his_comp.Size = New System.Drawing.Size(676, 423)
        Me.tab_his_comp.TabIndex = 4
        Me.tab_his_comp.Text = "Historico de Compras"
        Me.tab_his_comp.UseVisualStyleBackColor = True
        '
        'lsaldo2
        '
        Me.lsaldo2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsaldo2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsaldo2.ForeColor = System.Drawing.Color.Maroon
        Me.lsaldo2.Location = New System.Drawing.Point(499, 371)
        Me.lsaldo2.Name = "lsaldo2"
        Me.lsaldo2.Size = New System.Drawing.Size(168, 16)
        Me.lsaldo2.TabIndex = 61
        Me.lsaldo2.Text = "Saldo $0  "
        Me.lsaldo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chist_comp
        '
        Me.chist_comp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chist_comp.Enabled = False
        Me.chist_comp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chist_comp.FormattingEnabled = True
        Me.chist_comp.Items.AddRange(New Object() {"TODOS", "INICIAL", "ENTREGADO"})
        Me.chist_comp.Location = New System.Drawing.Point(503, 12)
        Me.chist_comp.Name = "chist_comp"
        Me.chist_comp.Size = New System.Drawing.Size(164, 24)
        Me.chist_comp.TabIndex = 56
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(421, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 16)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Estado:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lhist_com
        '
        Me.lhist_com.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lhist_com.AutoSize = True
        Me.lhist_com.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lhist_com.Location = New System.Drawing.Point(12, 371)
        Me.lhist_com.Name = "lhist_com"
        Me.lhist_com.Size = New System.Drawing.Size(155, 16)
        Me.lhist_com.TabIndex = 53
        Me.lhist_com.Text = "Cantidad de Productos: 0"
        Me.lhist_com.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grilla_compras
        '
        Me.grilla_compras.AllowUserToAddRows = False
        Me.grilla_compras.AllowUserToDeleteRows = False
        Me.grilla_compras.AllowUserToOrderColumns = True
        Me.grilla_compras.AllowUserToResizeRows = False
        Me.grilla_compras.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grilla_compras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_compras.ContextMenuStrip = Me.ContextMenuGrillaCompras
        Me.grilla_compras.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_compras.Location = New System.Drawing.Point(9, 40)
        Me.grilla_compras.MultiSelect = False
        Me.grilla_compras.Name = "grilla_compras"
        Me.grilla_compras.ReadOnly = True
        Me.grilla_compras.RowHeadersVisible = False
        Me.grilla_compras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_compras.Size = New System.Drawing.Size(658, 317)
        Me.grilla_compras.StandardTab = True
        Me.grilla_compras.TabIndex = 54
        '
        'ContextMenuGrillaCompras
        '
        Me.ContextMenuGrillaCompras.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.PagoTotalDeFacturaToolStripMenuItem, Me.PagoParcialDeFacturaToolStripMenuItem, Me.EliminarFacturaToolStripMenuItem})
        Me.ContextMenuGrillaCompras.Name = "ContextMenuStrip1"
        Me.ContextMenuGrillaCompras.Size = New System.Drawing.Size(198, 92)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.view
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem2.Text = "Ver detalle de Compra"
        '
        'PagoTotalDeFacturaToolStripMenuItem
        '
        Me.PagoTotalDeFacturaToolStripMenuItem.Image = My.Resources.Resources.tipoiva
        Me.PagoTotalDeFacturaToolStripMenuItem.Name = "PagoTotalDeFacturaToolStripMenuItem"
        Me.PagoTotalDeFacturaToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PagoTotalDeFacturaToolStripMenuItem.Text = "Pago Total de Factura"
        '
        'PagoParcialDeFacturaToolStripMenuItem
        '
        Me.PagoParcialDeFacturaToolStripMenuItem.Image = My.Resources.Resources.money_envelope
        Me.PagoParcialDeFacturaToolStripMenuItem.Name = "PagoParcialDeFacturaToolStripMenuItem"
        Me.PagoParcialDeFacturaToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PagoParcialDeFacturaToolStripMenuItem.Text = "Pago Parcial de Factura"
        '
        'EliminarFacturaToolStripMenuItem
        '
        Me.EliminarFacturaToolStripMenuItem.Image = My.Resources.Resources.delete2
        Me.EliminarFacturaToolStripMenuItem.Name = "EliminarFacturaToolStripMenuItem"
        Me.EliminarFacturaToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.EliminarFacturaToolStripMenuItem.Text = "Eliminar Factura"
        '
        'mov_cta_cte
        '
        Me.mov_cta_cte.Controls.Add(Me.tfac_nro)
        Me.mov_cta_cte.Controls.Add(Me.Label16)
        Me.mov_cta_cte.Controls.Add(Me.lsaldo)
        Me.mov_cta_cte.Controls.Add(Me.cmovim)
        Me.mov_cta_cte.Controls.Add(Me.Label13)
        Me.mov_cta_cte.Controls.Add(Me.lctacte)
        Me.mov_cta_cte.Controls.Add(Me.grilla_ctacte)
        Me.mov_cta_cte.Location = New System.Drawing.Point(4, 25)
        Me.mov_cta_cte.Name = "mov_cta_cte"
        Me.mov_cta_cte.Padding = New System.Windows.Forms.Padding(3)
        Me.mov_cta_cte.Size = New System.Drawing.Size(676, 423)
        Me.mov_cta_cte.TabIndex = 1
        Me.mov_cta_cte.Text = "Movimiento CtaCte"
        Me.mov_cta_cte.UseVisualStyleBackColor = True
        '
        'tfac_nro
        '
        Me.tfac_nro.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tfac_nro.Location = New System.Drawing.Point(104, 25)
        Me.tfac_nro.Name = "tfac_nro"
        Me.tfac_nro.Size = New System.Drawing.Size(142, 22)
        Me.tfac_nro.TabIndex = 62
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(13, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(85, 16)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Factura Nro:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lsaldo
        '
        Me.lsaldo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsaldo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsaldo.ForeColor = System.Drawing.Color.Maroon
        Me.lsaldo.Location = New System.Drawing.Point(494, 374)
        Me.lsaldo.Name = "lsaldo"
        Me.lsaldo.Size = New System.Drawing.Size(168, 16)
        Me.lsaldo.TabIndex = 60
        Me.lsaldo.Text = "Saldo $0  "
        Me.lsaldo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmovim
        '
        Me.cmovim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmovim.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmovim.FormattingEnabled = True
        Me.cmovim.Items.AddRange(New Object() {"TODOS", "DEUDA", "PAGO"})
        Me.cmovim.Location = New System.Drawing.Point(498, 23)
        Me.cmovim.Name = "cmovim"
        Me.cmovim.Size = New System.Drawing.Size(164, 24)
        Me.cmovim.TabIndex = 59
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(416, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 16)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "Filtro:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lctacte
        '
        Me.lctacte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lctacte.AutoSize = True
        Me.lctacte.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lctacte.Location = New System.Drawing.Point(9, 374)
        Me.lctacte.Name = "lctacte"
        Me.lctacte.Size = New System.Drawing.Size(168, 16)
        Me.lctacte.TabIndex = 56
        Me.lctacte.Text = "Cantidad de Movimientos: 0"
        Me.lctacte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grilla_ctacte
        '
        Me.grilla_ctacte.AllowUserToAddRows = False
        Me.grilla_ctacte.AllowUserToDeleteRows = False
        Me.grilla_ctacte.AllowUserToOrderColumns = True
        Me.grilla_ctacte.AllowUserToResizeRows = False
        Me.grilla_ctacte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grilla_ctacte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_ctacte.ContextMenuStrip = Me.ContextMenuGrillaCtaCte
        Me.grilla_ctacte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_ctacte.Location = New System.Drawing.Point(12, 53)
        Me.grilla_ctacte.MultiSelect = False
        Me.grilla_ctacte.Name = "grilla_ctacte"
        Me.grilla_ctacte.ReadOnly = True
        Me.grilla_ctacte.RowHeadersVisible = False
        Me.grilla_ctacte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_ctacte.Size = New System.Drawing.Size(650, 313)
        Me.grilla_ctacte.StandardTab = True
        Me.grilla_ctacte.TabIndex = 57
        '
        'ContextMenuGrillaCtaCte
        '
        Me.ContextMenuGrillaCtaCte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuEliminarGrillaCtaCte})
        Me.ContextMenuGrillaCtaCte.Name = "ContextMenuStrip1"
        Me.ContextMenuGrillaCtaCte.Size = New System.Drawing.Size(148, 26)
        '
        'menuEliminarGrillaCtaCte
        '
        Me.menuEliminarGrillaCtaCte.Image = My.Resources.Resources.delete2
        Me.menuEliminarGrillaCtaCte.Name = "menuEliminarGrillaCtaCte"
        Me.menuEliminarGrillaCtaCte.Size = New System.Drawing.Size(147, 22)
        Me.menuEliminarGrillaCtaCte.Text = "Eliminar Pago"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.proveedores_banner
        Me.PictureBox1.Location = New System.Drawing.Point(0, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(713, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.printer
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Imprimir Datos"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        '
        'ccon_stock
        '
        Me.ccon_stock.AutoSize = True
        Me.ccon_stock.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ccon_stock.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ccon_stock.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ccon_stock.Location = New System.Drawing.Point(432, 401)
        Me.ccon_stock.Name = "ccon_stock"
        Me.ccon_stock.Size = New System.Drawing.Size(106, 19)
        Me.ccon_stock.TabIndex = 132
        Me.ccon_stock.Text = "Controla Stock"
        Me.ccon_stock.UseVisualStyleBackColor = True
        '
        'Proveedores_ABM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 577)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Proveedores_ABM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestion de Proveedores"
        Me.ContextMenuGrilla.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.Tab.ResumeLayout(False)
        Me.tab_abm.ResumeLayout(False)
        Me.tab_abm.PerformLayout()
        Me.tab_prod_asoc.ResumeLayout(False)
        Me.tab_prod_asoc.PerformLayout()
        CType(Me.grilla_productos_asociados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrillaProdAsociados.ResumeLayout(False)
        Me.tab_his_ped.ResumeLayout(False)
        Me.tab_his_ped.PerformLayout()
        CType(Me.grilla_hist_ped, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrillaHistoricoPedidos.ResumeLayout(False)
        Me.tab_his_comp.ResumeLayout(False)
        Me.tab_his_comp.PerformLayout()
        CType(Me.grilla_compras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrillaCompras.ResumeLayout(False)
        Me.mov_cta_cte.ResumeLayout(False)
        Me.mov_cta_cte.PerformLayout()
        CType(Me.grilla_ctacte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrillaCtaCte.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
  Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
  Friend WithEvents menuNuevo As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents menuGuardar As System.Windows.Forms.ToolStripButton
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents menuEliminar As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ContextMenuGrilla As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents MenuContextualEliminarUsuario As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Tab As System.Windows.Forms.TabControl
  Friend WithEvents tab_abm As System.Windows.Forms.TabPage
  Friend WithEvents tdia As System.Windows.Forms.TextBox
  Friend WithEvents tobs As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents tcod As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents ttel As System.Windows.Forms.TextBox
  Friend WithEvents chab As System.Windows.Forms.CheckBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents tdir As System.Windows.Forms.TextBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents tcon As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents traz As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents mov_cta_cte As System.Windows.Forms.TabPage
  Friend WithEvents tab_his_ped As System.Windows.Forms.TabPage
  Friend WithEvents tab_prod_asoc As System.Windows.Forms.TabPage
  Friend WithEvents tmail As System.Windows.Forms.TextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents grilla_productos_asociados As System.Windows.Forms.DataGridView
  Friend WithEvents lcant As System.Windows.Forms.Label
  Friend WithEvents ContextMenuGrillaProdAsociados As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents DesAsociarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents lhist_ped As System.Windows.Forms.Label
  Friend WithEvents grilla_hist_ped As System.Windows.Forms.DataGridView
  Friend WithEvents tbus_prod_aso As System.Windows.Forms.TextBox
  Friend WithEvents chist_ped As System.Windows.Forms.ComboBox
  Friend WithEvents ContextMenuGrillaHistoricoPedidos As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents lsaldo As System.Windows.Forms.Label
  Friend WithEvents cmovim As System.Windows.Forms.ComboBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents lctacte As System.Windows.Forms.Label
  Friend WithEvents grilla_ctacte As System.Windows.Forms.DataGridView
  Friend WithEvents tab_his_comp As System.Windows.Forms.TabPage
  Friend WithEvents chist_comp As System.Windows.Forms.ComboBox
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents lhist_com As System.Windows.Forms.Label
  Friend WithEvents grilla_compras As System.Windows.Forms.DataGridView
  Friend WithEvents ContextMenuGrillaCompras As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bpagoProveedor As System.Windows.Forms.ToolStripButton
    Friend WithEvents lsaldo1 As System.Windows.Forms.Label
    Friend WithEvents lsaldo2 As System.Windows.Forms.Label
  Friend WithEvents ContextMenuGrillaCtaCte As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents menuEliminarGrillaCtaCte As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tdia2 As System.Windows.Forms.TextBox
  Friend WithEvents PagoTotalDeFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents tfac_nro As System.Windows.Forms.TextBox
    Friend WithEvents EliminarFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PagoParcialDeFacturaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tcuit As System.Windows.Forms.TextBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents civa As System.Windows.Forms.ComboBox
  Friend WithEvents lProvGanancia As System.Windows.Forms.Label
  Friend WithEvents crec_stock As System.Windows.Forms.CheckBox
  Friend WithEvents cenv_stock As System.Windows.Forms.CheckBox
  Friend WithEvents ccon_stock As System.Windows.Forms.CheckBox
End Class
