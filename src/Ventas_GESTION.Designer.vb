<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ventas_GESTION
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
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.menuNuevo = New System.Windows.Forms.ToolStripButton
        Me.menuEstado = New System.Windows.Forms.ToolStripButton
        Me.menuFormaPago = New System.Windows.Forms.ToolStripButton
        Me.menuVendedor = New System.Windows.Forms.ToolStripButton
        Me.menuTransportista = New System.Windows.Forms.ToolStripButton
        Me.menuCaducidad = New System.Windows.Forms.ToolStripButton
        Me.menuFechaRemito = New System.Windows.Forms.ToolStripButton
        Me.menuObservacion = New System.Windows.Forms.ToolStripButton
        Me.menuFacturar = New System.Windows.Forms.ToolStripButton
        Me.menuEditar = New System.Windows.Forms.ToolStripButton
        Me.menuSalir = New System.Windows.Forms.ToolStripButton
        Me.grilla = New System.Windows.Forms.DataGridView
        Me.grilla_det = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tnumero = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tcliente = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ctipo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cest = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.fecha2 = New System.Windows.Forms.DateTimePicker
        Me.fecha1 = New System.Windows.Forms.DateTimePicker
        Me.lcant = New System.Windows.Forms.Label
        Me.lventa = New System.Windows.Forms.Label
        Me.lobs = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        CType(Me.grilla, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grilla_det, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNuevo, Me.menuEstado, Me.menuFormaPago, Me.menuVendedor, Me.menuTransportista, Me.menuCaducidad, Me.menuFechaRemito, Me.menuObservacion, Me.menuFacturar, Me.menuEditar, Me.menuSalir})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1049, 25)
        Me.ToolStrip.TabIndex = 15
        Me.ToolStrip.Text = "ToolStrip"
        '
        'menuNuevo
        '
        Me.menuNuevo.Image = My.Resources.Resources.requerir
        Me.menuNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuNuevo.Name = "menuNuevo"
        Me.menuNuevo.Text = "Buscar"
        Me.menuNuevo.ToolTipText = "Buscar las ventas con los filtros seleccionados"
        '
        'menuEstado
        '
        Me.menuEstado.Image = My.Resources.Resources.eye
        Me.menuEstado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuEstado.Name = "menuEstado"
        Me.menuEstado.Text = "Estado"
        Me.menuEstado.ToolTipText = "Cambiar el estado de la venta"
        '
        'menuFormaPago
        '
        Me.menuFormaPago.Image = My.Resources.Resources.eye
        Me.menuFormaPago.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuFormaPago.Name = "menuFormaPago"
        Me.menuFormaPago.Text = "Forma de Pago"
        Me.menuFormaPago.ToolTipText = "Cambiar la forma de pago"
        '
        'menuVendedor
        '
        Me.menuVendedor.Image = My.Resources.Resources.eye
        Me.menuVendedor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuVendedor.Name = "menuVendedor"
        Me.menuVendedor.Text = "Vendedor"
        Me.menuVendedor.ToolTipText = "Cambiar el vendedor"
        '
        'menuTransportista
        '
        Me.menuTransportista.Image = My.Resources.Resources.eye
        Me.menuTransportista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuTransportista.Name = "menuTransportista"
        Me.menuTransportista.Text = "Transportista"
        Me.menuTransportista.ToolTipText = "Cambiar el transportista"
        '
        'menuCaducidad
        '
        Me.menuCaducidad.Image = My.Resources.Resources.eye
        Me.menuCaducidad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuCaducidad.Name = "menuCaducidad"
        Me.menuCaducidad.Text = "Caducidad"
        Me.menuCaducidad.ToolTipText = "Cambiar la fecha de caducidad"
        '
        'menuFechaRemito
        '
        Me.menuFechaRemito.Image = My.Resources.Resources.eye
        Me.menuFechaRemito.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuFechaRemito.Name = "menuFechaRemito"
        Me.menuFechaRemito.Text = "Fecha Remito"
        Me.menuFechaRemito.ToolTipText = "Cambiar la fecha del remito"
        '
        'menuObservacion
        '
        Me.menuObservacion.Image = My.Resources.Resources.eye
        Me.menuObservacion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuObservacion.Name = "menuObservacion"
        Me.menuObservacion.Text = "Observacion"
        Me.menuObservacion.ToolTipText = "Cambiar la observacion"
        '
        'menuFacturar
        '
        Me.menuFacturar.Image = My.Resources.Resources.printer
        Me.menuFacturar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuFacturar.Name = "menuFacturar"
        Me.menuFacturar.Text = "Facturar"
        Me.menuFacturar.ToolTipText = "Facturar la venta"
        '
        'menuEditar
        '
        Me.menuEditar.Image = My.Resources.Resources.view
        Me.menuEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuEditar.Name = "menuEditar"
        Me.menuEditar.Text = "Editar"
        Me.menuEditar.ToolTipText = "Editar el pedido o presupuesto en la pantalla de ventas"
        '
        'menuSalir
        '
        Me.menuSalir.Image = My.Resources.Resources.isalir
        Me.menuSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSalir.Name = "menuSalir"
        Me.menuSalir.Text = "Salir"
        Me.menuSalir.ToolTipText = "Salir de Ventana Actual"
        '
        'grilla
        '
        Me.grilla.AllowUserToAddRows = False
        Me.grilla.AllowUserToDeleteRows = False
        Me.grilla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grilla.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla.Location = New System.Drawing.Point(12, 130)
        Me.grilla.MultiSelect = False
        Me.grilla.Name = "grilla"
        Me.grilla.ReadOnly = True
        Me.grilla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla.Size = New System.Drawing.Size(1025, 260)
        Me.grilla.TabIndex = 16
        '
        'grilla_det
        '
        Me.grilla_det.AllowUserToAddRows = False
        Me.grilla_det.AllowUserToDeleteRows = False
        Me.grilla_det.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grilla_det.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_det.Location = New System.Drawing.Point(12, 440)
        Me.grilla_det.Name = "grilla_det"
        Me.grilla_det.ReadOnly = True
        Me.grilla_det.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_det.Size = New System.Drawing.Size(1025, 170)
        Me.grilla_det.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tnumero)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.tcliente)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ctipo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cest)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.fecha2)
        Me.GroupBox1.Controls.Add(Me.fecha1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1025, 96)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Fecha desde"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fecha1
        '
        Me.fecha1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fecha1.Location = New System.Drawing.Point(110, 19)
        Me.fecha1.Name = "fecha1"
        Me.fecha1.Size = New System.Drawing.Size(106, 22)
        Me.fecha1.TabIndex = 23
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(224, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Fecha hasta"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fecha2
        '
        Me.fecha2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecha2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fecha2.Location = New System.Drawing.Point(315, 19)
        Me.fecha2.Name = "fecha2"
        Me.fecha2.Size = New System.Drawing.Size(106, 22)
        Me.fecha2.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(440, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Nro de Venta"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tnumero
        '
        Me.tnumero.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tnumero.Location = New System.Drawing.Point(536, 19)
        Me.tnumero.Name = "tnumero"
        Me.tnumero.Size = New System.Drawing.Size(106, 22)
        Me.tnumero.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Tipo"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctipo
        '
        Me.ctipo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ctipo.FormattingEnabled = True
        Me.ctipo.Location = New System.Drawing.Point(110, 55)
        Me.ctipo.Name = "ctipo"
        Me.ctipo.Size = New System.Drawing.Size(192, 22)
        Me.ctipo.TabIndex = 30
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(310, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 16)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Estado"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cest
        '
        Me.cest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cest.FormattingEnabled = True
        Me.cest.Location = New System.Drawing.Point(376, 55)
        Me.cest.Name = "cest"
        Me.cest.Size = New System.Drawing.Size(192, 22)
        Me.cest.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(580, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 16)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Cliente"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcliente
        '
        Me.tcliente.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcliente.Location = New System.Drawing.Point(646, 55)
        Me.tcliente.Name = "tcliente"
        Me.tcliente.Size = New System.Drawing.Size(250, 22)
        Me.tcliente.TabIndex = 34
        '
        'lcant
        '
        Me.lcant.AutoSize = True
        Me.lcant.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcant.Location = New System.Drawing.Point(9, 394)
        Me.lcant.Name = "lcant"
        Me.lcant.Size = New System.Drawing.Size(151, 16)
        Me.lcant.TabIndex = 51
        Me.lcant.Text = "Cantidad de Registros: 0"
        '
        'lventa
        '
        Me.lventa.AutoSize = True
        Me.lventa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lventa.Location = New System.Drawing.Point(9, 414)
        Me.lventa.Name = "lventa"
        Me.lventa.Size = New System.Drawing.Size(0, 16)
        Me.lventa.TabIndex = 52
        '
        'lobs
        '
        Me.lobs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lobs.AutoSize = True
        Me.lobs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lobs.Location = New System.Drawing.Point(9, 618)
        Me.lobs.Name = "lobs"
        Me.lobs.Size = New System.Drawing.Size(0, 16)
        Me.lobs.TabIndex = 53
        '
        'Ventas_GESTION
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1049, 643)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grilla)
        Me.Controls.Add(Me.grilla_det)
        Me.Controls.Add(Me.lcant)
        Me.Controls.Add(Me.lventa)
        Me.Controls.Add(Me.lobs)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "Ventas_GESTION"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GESTION DE VENTAS"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grilla, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grilla_det, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents menuNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuEstado As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuFormaPago As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuVendedor As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuTransportista As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuCaducidad As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuFechaRemito As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuObservacion As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuFacturar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents grilla As System.Windows.Forms.DataGridView
    Friend WithEvents grilla_det As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tnumero As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tcliente As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ctipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cest As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fecha2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents fecha1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lcant As System.Windows.Forms.Label
    Friend WithEvents lventa As System.Windows.Forms.Label
    Friend WithEvents lobs As System.Windows.Forms.Label
End Class
