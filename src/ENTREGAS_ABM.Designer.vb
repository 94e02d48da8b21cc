<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ENTREGAS_ABM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ENTREGAS_ABM))
        Me.grilla = New System.Windows.Forms.DataGridView
        Me.ContextMenuGrilla = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AgregarProductoMENU = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarPrecioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EliminarProductosMENU = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.menuCantidad = New System.Windows.Forms.ToolStripMenuItem
        Me.CambiarTransportistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuObservaciones = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuTipoVenta = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.bAltaCliente = New System.Windows.Forms.ToolStripButton
        Me.bGestion = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.lventa = New System.Windows.Forms.Label
        Me.lventa_help = New System.Windows.Forms.Label
        Me.vTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NotStockCrit = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.trem_externo = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.trem = New System.Windows.Forms.TextBox
        Me.bDestino = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.fecha1 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.cdes = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cori = New System.Windows.Forms.ComboBox
        Me.bentrega_dom = New System.Windows.Forms.Button
        Me.binicializo_venta = New System.Windows.Forms.Button
        Me.bcerrar = New System.Windows.Forms.Button
        Me.bOrigen = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tcan = New System.Windows.Forms.Label
        Me.tcod = New System.Windows.Forms.TextBox
        Me.lfecha = New System.Windows.Forms.Label
        Me.lresp = New System.Windows.Forms.Label
        Me.lCantidadTotalItems = New System.Windows.Forms.Label
        Me.lnumero = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.bproducto = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lentrega = New System.Windows.Forms.Label
        Me.tobs = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.AplicationDataSet = New LanteVia.AplicationDataSet
        CType(Me.grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuGrilla.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AplicationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grilla
        '
        Me.grilla.AllowUserToAddRows = False
        Me.grilla.AllowUserToDeleteRows = False
        Me.grilla.AllowUserToResizeColumns = False
        Me.grilla.AllowUserToResizeRows = False
        Me.grilla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.grilla.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grilla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla.ContextMenuStrip = Me.ContextMenuGrilla
        Me.grilla.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grilla.Location = New System.Drawing.Point(11, 337)
        Me.grilla.MultiSelect = False
        Me.grilla.Name = "grilla"
        Me.grilla.ReadOnly = True
        Me.grilla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla.Size = New System.Drawing.Size(954, 253)
        Me.grilla.StandardTab = True
        Me.grilla.TabIndex = 7
        Me.grilla.TabStop = False
        '
        'ContextMenuGrilla
        '
        Me.ContextMenuGrilla.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgregarProductoMENU, Me.EditarPrecioToolStripMenuItem, Me.EliminarProductosMENU})
        Me.ContextMenuGrilla.Name = "ContextMenuGrilla"
        Me.ContextMenuGrilla.Size = New System.Drawing.Size(186, 70)
        '
        'AgregarProductoMENU
        '
        Me.AgregarProductoMENU.Image = CType(resources.GetObject("AgregarProductoMENU.Image"), System.Drawing.Image)
        Me.AgregarProductoMENU.Name = "AgregarProductoMENU"
        Me.AgregarProductoMENU.Size = New System.Drawing.Size(185, 22)
        Me.AgregarProductoMENU.Text = "Agregar un Producto"
        '
        'EditarPrecioToolStripMenuItem
        '
        Me.EditarPrecioToolStripMenuItem.Image = CType(resources.GetObject("EditarPrecioToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EditarPrecioToolStripMenuItem.Name = "EditarPrecioToolStripMenuItem"
        Me.EditarPrecioToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EditarPrecioToolStripMenuItem.Text = "Editar Precio"
        '
        'EliminarProductosMENU
        '
        Me.EliminarProductosMENU.Image = CType(resources.GetObject("EliminarProductosMENU.Image"), System.Drawing.Image)
        Me.EliminarProductosMENU.Name = "EliminarProductosMENU"
        Me.EliminarProductosMENU.Size = New System.Drawing.Size(185, 22)
        Me.EliminarProductosMENU.Text = "Eliminar del Pedido"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.menuTipoVenta, Me.ToolStripSeparator3, Me.bAltaCliente, Me.bGestion, Me.ToolStripSeparator5})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(992, 25)
        Me.ToolStrip.TabIndex = 84
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCantidad, Me.CambiarTransportistaToolStripMenuItem, Me.menuObservaciones})
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(111, 22)
        Me.ToolStripButton1.Text = "Mas Opciones"
        Me.ToolStripButton1.ToolTipText = "Ingreso de Cantidad manual"
        '
        'menuCantidad
        '
        Me.menuCantidad.Image = CType(resources.GetObject("menuCantidad.Image"), System.Drawing.Image)
        Me.menuCantidad.Name = "menuCantidad"
        Me.menuCantidad.Size = New System.Drawing.Size(190, 22)
        Me.menuCantidad.Text = "Cantidad Manual"
        '
        'CambiarTransportistaToolStripMenuItem
        '
        Me.CambiarTransportistaToolStripMenuItem.Image = CType(resources.GetObject("CambiarTransportistaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CambiarTransportistaToolStripMenuItem.Name = "CambiarTransportistaToolStripMenuItem"
        Me.CambiarTransportistaToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.CambiarTransportistaToolStripMenuItem.Text = "Cambiar Transportista"
        '
        'menuObservaciones
        '
        Me.menuObservaciones.Image = CType(resources.GetObject("menuObservaciones.Image"), System.Drawing.Image)
        Me.menuObservaciones.Name = "menuObservaciones"
        Me.menuObservaciones.Size = New System.Drawing.Size(190, 22)
        Me.menuObservaciones.Text = "Asignar Observacion"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'menuTipoVenta
        '
        Me.menuTipoVenta.Image = CType(resources.GetObject("menuTipoVenta.Image"), System.Drawing.Image)
        Me.menuTipoVenta.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuTipoVenta.Name = "menuTipoVenta"
        Me.menuTipoVenta.Size = New System.Drawing.Size(72, 22)
        Me.menuTipoVenta.Text = "Sel. Tipo"
        Me.menuTipoVenta.ToolTipText = "Seleccion de tipo de factura (A,B,Pedido,Presupuesto)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'bAltaCliente
        '
        Me.bAltaCliente.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.bAltaCliente.Image = CType(resources.GetObject("bAltaCliente.Image"), System.Drawing.Image)
        Me.bAltaCliente.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bAltaCliente.Name = "bAltaCliente"
        Me.bAltaCliente.Size = New System.Drawing.Size(130, 22)
        Me.bAltaCliente.Text = "Alta de Destinatario"
        Me.bAltaCliente.ToolTipText = "Cargar nuevo cliente al sistema"
        '
        'bGestion
        '
        Me.bGestion.Image = CType(resources.GetObject("bGestion.Image"), System.Drawing.Image)
        Me.bGestion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bGestion.Name = "bGestion"
        Me.bGestion.Size = New System.Drawing.Size(90, 22)
        Me.bGestion.Text = "Gestion (F4)"
        Me.bGestion.ToolTipText = "Ingresar Observacion"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'lventa
        '
        Me.lventa.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lventa.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lventa.ForeColor = System.Drawing.Color.Maroon
        Me.lventa.Location = New System.Drawing.Point(211, 49)
        Me.lventa.Name = "lventa"
        Me.lventa.Size = New System.Drawing.Size(551, 23)
        Me.lventa.TabIndex = 85
        Me.lventa.Text = "ENTREGA (E)"
        Me.lventa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lventa_help
        '
        Me.lventa_help.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lventa_help.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lventa_help.ForeColor = System.Drawing.Color.Maroon
        Me.lventa_help.Location = New System.Drawing.Point(213, 76)
        Me.lventa_help.Name = "lventa_help"
        Me.lventa_help.Size = New System.Drawing.Size(551, 13)
        Me.lventa_help.TabIndex = 86
        Me.lventa_help.Text = "Genera remito y resta del stock los productos entregados"
        Me.lventa_help.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'vTimer
        '
        Me.vTimer.Interval = 1000
        '
        'NotStockCrit
        '
        Me.NotStockCrit.Text = "NotifyIcon1"
        Me.NotStockCrit.Visible = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox2.Controls.Add(Me.trem_externo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.trem)
        Me.GroupBox2.Controls.Add(Me.bDestino)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.fecha1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cdes)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cori)
        Me.GroupBox2.Controls.Add(Me.bentrega_dom)
        Me.GroupBox2.Controls.Add(Me.binicializo_venta)
        Me.GroupBox2.Controls.Add(Me.bcerrar)
        Me.GroupBox2.Controls.Add(Me.bOrigen)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 125)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(955, 157)
        Me.GroupBox2.TabIndex = 87
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DATOS DE LA ENTREGA"
        '
        'trem_externo
        '
        Me.trem_externo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.trem_externo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trem_externo.Location = New System.Drawing.Point(130, 57)
        Me.trem_externo.Name = "trem_externo"
        Me.trem_externo.Size = New System.Drawing.Size(440, 25)
        Me.trem_externo.TabIndex = 101
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 19)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "Remito Externo"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'trem
        '
        Me.trem.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.trem.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trem.Location = New System.Drawing.Point(303, 23)
        Me.trem.Name = "trem"
        Me.trem.Size = New System.Drawing.Size(267, 25)
        Me.trem.TabIndex = 100
        '
        'bDestino
        '
        Me.bDestino.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bDestino.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bDestino.Image = CType(resources.GetObject("bDestino.Image"), System.Drawing.Image)
        Me.bDestino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bDestino.Location = New System.Drawing.Point(588, 119)
        Me.bDestino.Name = "bDestino"
        Me.bDestino.Size = New System.Drawing.Size(146, 26)
        Me.bDestino.TabIndex = 96
        Me.bDestino.TabStop = False
        Me.bDestino.Text = "Destino (F3)"
        Me.bDestino.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bDestino.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(242, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 19)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Nro Int:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(69, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 16)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Fecha"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fecha1
        '
        Me.fecha1.CalendarFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fecha1.Location = New System.Drawing.Point(130, 25)
        Me.fecha1.Name = "fecha1"
        Me.fecha1.Size = New System.Drawing.Size(106, 25)
        Me.fecha1.TabIndex = 99
        Me.fecha1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(47, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 16)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Destinatario"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cdes
        '
        Me.cdes.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdes.FormattingEnabled = True
        Me.cdes.Location = New System.Drawing.Point(130, 119)
        Me.cdes.Name = "cdes"
        Me.cdes.Size = New System.Drawing.Size(440, 25)
        Me.cdes.TabIndex = 103
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(78, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 16)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Origen"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cori
        '
        Me.cori.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cori.FormattingEnabled = True
        Me.cori.Location = New System.Drawing.Point(130, 88)
        Me.cori.Name = "cori"
        Me.cori.Size = New System.Drawing.Size(440, 25)
        Me.cori.TabIndex = 102
        '
        'bentrega_dom
        '
        Me.bentrega_dom.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bentrega_dom.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bentrega_dom.Image = CType(resources.GetObject("bentrega_dom.Image"), System.Drawing.Image)
        Me.bentrega_dom.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bentrega_dom.Location = New System.Drawing.Point(783, 32)
        Me.bentrega_dom.Name = "bentrega_dom"
        Me.bentrega_dom.Size = New System.Drawing.Size(146, 30)
        Me.bentrega_dom.TabIndex = 77
        Me.bentrega_dom.TabStop = False
        Me.bentrega_dom.Text = "Forma de Entrega (F5)"
        Me.bentrega_dom.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bentrega_dom.UseVisualStyleBackColor = True
        '
        'binicializo_venta
        '
        Me.binicializo_venta.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.binicializo_venta.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.binicializo_venta.Image = CType(resources.GetObject("binicializo_venta.Image"), System.Drawing.Image)
        Me.binicializo_venta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.binicializo_venta.Location = New System.Drawing.Point(783, 68)
        Me.binicializo_venta.Name = "binicializo_venta"
        Me.binicializo_venta.Size = New System.Drawing.Size(146, 30)
        Me.binicializo_venta.TabIndex = 81
        Me.binicializo_venta.TabStop = False
        Me.binicializo_venta.Text = "Cancelar Entrega (F10)"
        Me.binicializo_venta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.binicializo_venta.UseVisualStyleBackColor = True
        '
        'bcerrar
        '
        Me.bcerrar.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.bcerrar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bcerrar.Image = CType(resources.GetObject("bcerrar.Image"), System.Drawing.Image)
        Me.bcerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bcerrar.Location = New System.Drawing.Point(783, 104)
        Me.bcerrar.Name = "bcerrar"
        Me.bcerrar.Size = New System.Drawing.Size(146, 30)
        Me.bcerrar.TabIndex = 73
        Me.bcerrar.TabStop = False
        Me.bcerrar.Text = "Guardar Entrega (F12)"
        Me.bcerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bcerrar.UseVisualStyleBackColor = True
        '
        'bOrigen
        '
        Me.bOrigen.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bOrigen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bOrigen.Image = CType(resources.GetObject("bOrigen.Image"), System.Drawing.Image)
        Me.bOrigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bOrigen.Location = New System.Drawing.Point(588, 87)
        Me.bOrigen.Name = "bOrigen"
        Me.bOrigen.Size = New System.Drawing.Size(146, 26)
        Me.bOrigen.TabIndex = 78
        Me.bOrigen.TabStop = False
        Me.bOrigen.Text = "Origen (F2)"
        Me.bOrigen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bOrigen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 306)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 19)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Cantidad"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(153, 305)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 19)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Codigo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcan
        '
        Me.tcan.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tcan.BackColor = System.Drawing.Color.White
        Me.tcan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tcan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tcan.Location = New System.Drawing.Point(88, 300)
        Me.tcan.Name = "tcan"
        Me.tcan.Size = New System.Drawing.Size(53, 26)
        Me.tcan.TabIndex = 89
        Me.tcan.Text = "1"
        Me.tcan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tcod
        '
        Me.tcod.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.tcod.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tcod.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcod.Location = New System.Drawing.Point(228, 300)
        Me.tcod.Name = "tcod"
        Me.tcod.Size = New System.Drawing.Size(354, 26)
        Me.tcod.TabIndex = 104
        '
        'lfecha
        '
        Me.lfecha.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lfecha.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lfecha.Location = New System.Drawing.Point(743, 53)
        Me.lfecha.Name = "lfecha"
        Me.lfecha.Size = New System.Drawing.Size(198, 19)
        Me.lfecha.TabIndex = 91
        Me.lfecha.Text = "Fecha: 20/07/2011"
        Me.lfecha.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lresp
        '
        Me.lresp.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lresp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lresp.Location = New System.Drawing.Point(681, 78)
        Me.lresp.Name = "lresp"
        Me.lresp.Size = New System.Drawing.Size(260, 19)
        Me.lresp.TabIndex = 89
        Me.lresp.Text = "Responsable: Carlos Ramos"
        Me.lresp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lCantidadTotalItems
        '
        Me.lCantidadTotalItems.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lCantidadTotalItems.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lCantidadTotalItems.Location = New System.Drawing.Point(12, 678)
        Me.lCantidadTotalItems.Name = "lCantidadTotalItems"
        Me.lCantidadTotalItems.Size = New System.Drawing.Size(458, 19)
        Me.lCantidadTotalItems.TabIndex = 93
        Me.lCantidadTotalItems.Text = "Cantidad Total de Items: 0"
        Me.lCantidadTotalItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnumero
        '
        Me.lnumero.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lnumero.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnumero.Location = New System.Drawing.Point(743, 105)
        Me.lnumero.Name = "lnumero"
        Me.lnumero.Size = New System.Drawing.Size(194, 19)
        Me.lnumero.TabIndex = 94
        Me.lnumero.Text = "Ultimo Nro: 0"
        Me.lnumero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(943, 103)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(23, 21)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 95
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(944, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 21)
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(943, 76)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 21)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 90
        Me.PictureBox3.TabStop = False
        '
        'bproducto
        '
        Me.bproducto.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bproducto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bproducto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bproducto.Image = CType(resources.GetObject("bproducto.Image"), System.Drawing.Image)
        Me.bproducto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bproducto.Location = New System.Drawing.Point(600, 299)
        Me.bproducto.Name = "bproducto"
        Me.bproducto.Size = New System.Drawing.Size(146, 26)
        Me.bproducto.TabIndex = 79
        Me.bproducto.TabStop = False
        Me.bproducto.Text = "Producto (F1)"
        Me.bproducto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bproducto.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 48)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(96, 38)
        Me.PictureBox2.TabIndex = 68
        Me.PictureBox2.TabStop = False
        '
        'lentrega
        '
        Me.lentrega.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lentrega.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lentrega.ForeColor = System.Drawing.Color.Maroon
        Me.lentrega.Location = New System.Drawing.Point(752, 302)
        Me.lentrega.Name = "lentrega"
        Me.lentrega.Size = New System.Drawing.Size(214, 19)
        Me.lentrega.TabIndex = 105
        Me.lentrega.Text = "Retira en Origen"
        Me.lentrega.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tobs
        '
        Me.tobs.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.tobs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tobs.Location = New System.Drawing.Point(142, 609)
        Me.tobs.Multiline = True
        Me.tobs.Name = "tobs"
        Me.tobs.Size = New System.Drawing.Size(824, 65)
        Me.tobs.TabIndex = 106
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(43, 609)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 16)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Observaciones"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AplicationDataSet
        '
        Me.AplicationDataSet.DataSetName = "AplicationDataSet"
        Me.AplicationDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ENTREGAS_ABM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 706)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tobs)
        Me.Controls.Add(Me.lentrega)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.lnumero)
        Me.Controls.Add(Me.lCantidadTotalItems)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tcod)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tcan)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.lfecha)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lresp)
        Me.Controls.Add(Me.lventa_help)
        Me.Controls.Add(Me.lventa)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.bproducto)
        Me.Controls.Add(Me.grilla)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ENTREGAS_ABM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ENTREGA DE MERCADERIA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuGrilla.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AplicationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grilla As System.Windows.Forms.DataGridView
    Friend WithEvents AplicationDataSet As LanteVia.AplicationDataSet
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents bcerrar As System.Windows.Forms.Button
    Friend WithEvents bentrega_dom As System.Windows.Forms.Button
    Friend WithEvents bOrigen As System.Windows.Forms.Button
    Friend WithEvents bproducto As System.Windows.Forms.Button
    Friend WithEvents binicializo_venta As System.Windows.Forms.Button
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents lventa As System.Windows.Forms.Label
    Friend WithEvents menuTipoVenta As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lventa_help As System.Windows.Forms.Label
    Friend WithEvents ContextMenuGrilla As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AgregarProductoMENU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminarProductosMENU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bAltaCliente As System.Windows.Forms.ToolStripButton
    Friend WithEvents vTimer As System.Windows.Forms.Timer
    Friend WithEvents bGestion As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditarPrecioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotStockCrit As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents menuCantidad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuObservaciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarTransportistaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tcod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tcan As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lfecha As System.Windows.Forms.Label
    Friend WithEvents lresp As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cdes As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cori As System.Windows.Forms.ComboBox
    Friend WithEvents trem As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lCantidadTotalItems As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lnumero As System.Windows.Forms.Label
    Friend WithEvents bDestino As System.Windows.Forms.Button
    Friend WithEvents trem_externo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lentrega As System.Windows.Forms.Label
    Friend WithEvents tobs As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
