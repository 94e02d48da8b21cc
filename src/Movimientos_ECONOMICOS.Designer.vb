<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Movimientos_ECONOMICOS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Movimientos_ECONOMICOS))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmov = New System.Windows.Forms.ComboBox
        Me.frame_gasto = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cgas = New System.Windows.Forms.ComboBox
        Me.tgas_det = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tgas_monto = New System.Windows.Forms.TextBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.menuAplicar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.frame_retiro = New System.Windows.Forms.GroupBox
        Me.tretiro_det = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tretiro_monto = New System.Windows.Forms.TextBox
        Me.frame_ingreso = New System.Windows.Forms.GroupBox
        Me.ting_det = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ting_mon = New System.Windows.Forms.TextBox
        Me.frame_pagoprov = New System.Windows.Forms.GroupBox
        Me.check_cheque = New System.Windows.Forms.RadioButton
        Me.check_efectivo = New System.Windows.Forms.RadioButton
        Me.lprov_deuda = New System.Windows.Forms.Label
        Me.cprov = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tprov_monto = New System.Windows.Forms.TextBox
        Me.frame_cliente_cta = New System.Windows.Forms.GroupBox
        Me.lclie_deuda = New System.Windows.Forms.Label
        Me.cclie = New System.Windows.Forms.ComboBox
        Me.lchota = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tclie_monto = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.frame_gasto.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.frame_retiro.SuspendLayout()
        Me.frame_ingreso.SuspendLayout()
        Me.frame_pagoprov.SuspendLayout()
        Me.frame_cliente_cta.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmov)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(681, 65)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(134, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 16)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Seleccione Movimiento"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmov
        '
        Me.cmov.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cmov.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmov.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmov.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmov.FormattingEnabled = True
        Me.cmov.Items.AddRange(New Object() {"SELECCIONE", "GASTOS", "RETIRO DE EFECTIVO", "INGRESO DE EFECTIVO", "PAGO A PROVEEDOR", "COBRO DE CUENTA CORRIENTE"})
        Me.cmov.Location = New System.Drawing.Point(286, 21)
        Me.cmov.Name = "cmov"
        Me.cmov.Size = New System.Drawing.Size(260, 25)
        Me.cmov.TabIndex = 0
        '
        'frame_gasto
        '
        Me.frame_gasto.Controls.Add(Me.Label14)
        Me.frame_gasto.Controls.Add(Me.cgas)
        Me.frame_gasto.Controls.Add(Me.tgas_det)
        Me.frame_gasto.Controls.Add(Me.Label1)
        Me.frame_gasto.Controls.Add(Me.Label7)
        Me.frame_gasto.Controls.Add(Me.tgas_monto)
        Me.frame_gasto.Location = New System.Drawing.Point(555, 179)
        Me.frame_gasto.Name = "frame_gasto"
        Me.frame_gasto.Size = New System.Drawing.Size(117, 171)
        Me.frame_gasto.TabIndex = 90
        Me.frame_gasto.TabStop = False
        Me.frame_gasto.Text = "CARGA DE GASTOS"
        Me.frame_gasto.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(96, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 16)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "Tipo de Gasto"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cgas
        '
        Me.cgas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cgas.FormattingEnabled = True
        Me.cgas.Location = New System.Drawing.Point(191, 72)
        Me.cgas.Name = "cgas"
        Me.cgas.Size = New System.Drawing.Size(314, 24)
        Me.cgas.TabIndex = 11
        '
        'tgas_det
        '
        Me.tgas_det.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgas_det.Location = New System.Drawing.Point(191, 102)
        Me.tgas_det.Name = "tgas_det"
        Me.tgas_det.Size = New System.Drawing.Size(314, 25)
        Me.tgas_det.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(115, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Detalle"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(115, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 16)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "Monto $"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tgas_monto
        '
        Me.tgas_monto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgas_monto.Location = New System.Drawing.Point(191, 41)
        Me.tgas_monto.Name = "tgas_monto"
        Me.tgas_monto.Size = New System.Drawing.Size(73, 25)
        Me.tgas_monto.TabIndex = 10
        Me.tgas_monto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAplicar, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(852, 25)
        Me.ToolStrip1.TabIndex = 91
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'menuAplicar
        '
        Me.menuAplicar.Image = My.Resources.Resources.requerir
        Me.menuAplicar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuAplicar.Name = "menuAplicar"
        Me.menuAplicar.Size = New System.Drawing.Size(64, 22)
        Me.menuAplicar.Text = "Aplicar"
        Me.menuAplicar.ToolTipText = "Guardar Datos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'frame_retiro
        '
        Me.frame_retiro.Controls.Add(Me.tretiro_det)
        Me.frame_retiro.Controls.Add(Me.Label2)
        Me.frame_retiro.Controls.Add(Me.Label4)
        Me.frame_retiro.Controls.Add(Me.tretiro_monto)
        Me.frame_retiro.Location = New System.Drawing.Point(254, 179)
        Me.frame_retiro.Name = "frame_retiro"
        Me.frame_retiro.Size = New System.Drawing.Size(84, 95)
        Me.frame_retiro.TabIndex = 92
        Me.frame_retiro.TabStop = False
        Me.frame_retiro.Text = "RETIRO DE EFECTIVO"
        Me.frame_retiro.Visible = False
        '
        'tretiro_det
        '
        Me.tretiro_det.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tretiro_det.Location = New System.Drawing.Point(190, 72)
        Me.tretiro_det.Name = "tretiro_det"
        Me.tretiro_det.Size = New System.Drawing.Size(314, 25)
        Me.tretiro_det.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(115, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Detalle"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(115, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "Importe $"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tretiro_monto
        '
        Me.tretiro_monto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tretiro_monto.Location = New System.Drawing.Point(190, 41)
        Me.tretiro_monto.Name = "tretiro_monto"
        Me.tretiro_monto.Size = New System.Drawing.Size(73, 25)
        Me.tretiro_monto.TabIndex = 20
        Me.tretiro_monto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frame_ingreso
        '
        Me.frame_ingreso.Controls.Add(Me.ting_det)
        Me.frame_ingreso.Controls.Add(Me.Label5)
        Me.frame_ingreso.Controls.Add(Me.Label6)
        Me.frame_ingreso.Controls.Add(Me.ting_mon)
        Me.frame_ingreso.Location = New System.Drawing.Point(374, 179)
        Me.frame_ingreso.Name = "frame_ingreso"
        Me.frame_ingreso.Size = New System.Drawing.Size(143, 81)
        Me.frame_ingreso.TabIndex = 93
        Me.frame_ingreso.TabStop = False
        Me.frame_ingreso.Text = "INGRESO DE EFECTIVO"
        Me.frame_ingreso.Visible = False
        '
        'ting_det
        '
        Me.ting_det.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ting_det.Location = New System.Drawing.Point(190, 74)
        Me.ting_det.Name = "ting_det"
        Me.ting_det.Size = New System.Drawing.Size(314, 25)
        Me.ting_det.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(114, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 16)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = "Detalle"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(114, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 16)
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "Importe $"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ting_mon
        '
        Me.ting_mon.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ting_mon.Location = New System.Drawing.Point(190, 41)
        Me.ting_mon.Name = "ting_mon"
        Me.ting_mon.Size = New System.Drawing.Size(73, 25)
        Me.ting_mon.TabIndex = 30
        Me.ting_mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frame_pagoprov
        '
        Me.frame_pagoprov.Controls.Add(Me.check_cheque)
        Me.frame_pagoprov.Controls.Add(Me.check_efectivo)
        Me.frame_pagoprov.Controls.Add(Me.lprov_deuda)
        Me.frame_pagoprov.Controls.Add(Me.cprov)
        Me.frame_pagoprov.Controls.Add(Me.Label8)
        Me.frame_pagoprov.Controls.Add(Me.Label9)
        Me.frame_pagoprov.Controls.Add(Me.tprov_monto)
        Me.frame_pagoprov.Location = New System.Drawing.Point(121, 179)
        Me.frame_pagoprov.Name = "frame_pagoprov"
        Me.frame_pagoprov.Size = New System.Drawing.Size(108, 104)
        Me.frame_pagoprov.TabIndex = 94
        Me.frame_pagoprov.TabStop = False
        Me.frame_pagoprov.Text = "PAGO A PROVEEDOR"
        Me.frame_pagoprov.Visible = False
        '
        'check_cheque
        '
        Me.check_cheque.AutoSize = True
        Me.check_cheque.Location = New System.Drawing.Point(408, 74)
        Me.check_cheque.Name = "check_cheque"
        Me.check_cheque.Size = New System.Drawing.Size(62, 17)
        Me.check_cheque.TabIndex = 103
        Me.check_cheque.Text = "Cheque"
        Me.check_cheque.UseVisualStyleBackColor = True
        '
        'check_efectivo
        '
        Me.check_efectivo.AutoSize = True
        Me.check_efectivo.Checked = True
        Me.check_efectivo.Location = New System.Drawing.Point(288, 73)
        Me.check_efectivo.Name = "check_efectivo"
        Me.check_efectivo.Size = New System.Drawing.Size(64, 17)
        Me.check_efectivo.TabIndex = 102
        Me.check_efectivo.TabStop = True
        Me.check_efectivo.Text = "Efectivo"
        Me.check_efectivo.UseVisualStyleBackColor = True
        '
        'lprov_deuda
        '
        Me.lprov_deuda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lprov_deuda.ForeColor = System.Drawing.Color.Maroon
        Me.lprov_deuda.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lprov_deuda.Location = New System.Drawing.Point(117, 117)
        Me.lprov_deuda.Name = "lprov_deuda"
        Me.lprov_deuda.Size = New System.Drawing.Size(149, 16)
        Me.lprov_deuda.TabIndex = 101
        Me.lprov_deuda.Text = "Deuda $500"
        Me.lprov_deuda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cprov
        '
        Me.cprov.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cprov.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cprov.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cprov.FormattingEnabled = True
        Me.cprov.Location = New System.Drawing.Point(193, 33)
        Me.cprov.Name = "cprov"
        Me.cprov.Size = New System.Drawing.Size(277, 24)
        Me.cprov.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(117, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 16)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "Proveedor"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(117, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 16)
        Me.Label9.TabIndex = 97
        Me.Label9.Text = "Importe $"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tprov_monto
        '
        Me.tprov_monto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tprov_monto.Location = New System.Drawing.Point(193, 70)
        Me.tprov_monto.Name = "tprov_monto"
        Me.tprov_monto.Size = New System.Drawing.Size(73, 25)
        Me.tprov_monto.TabIndex = 2
        Me.tprov_monto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frame_cliente_cta
        '
        Me.frame_cliente_cta.Controls.Add(Me.lclie_deuda)
        Me.frame_cliente_cta.Controls.Add(Me.cclie)
        Me.frame_cliente_cta.Controls.Add(Me.lchota)
        Me.frame_cliente_cta.Controls.Add(Me.Label12)
        Me.frame_cliente_cta.Controls.Add(Me.tclie_monto)
        Me.frame_cliente_cta.Location = New System.Drawing.Point(12, 177)
        Me.frame_cliente_cta.Name = "frame_cliente_cta"
        Me.frame_cliente_cta.Size = New System.Drawing.Size(74, 94)
        Me.frame_cliente_cta.TabIndex = 95
        Me.frame_cliente_cta.TabStop = False
        Me.frame_cliente_cta.Text = "PAGO DE CLIENTE POR CUENTA CORRIENTE"
        Me.frame_cliente_cta.Visible = False
        '
        'lclie_deuda
        '
        Me.lclie_deuda.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lclie_deuda.ForeColor = System.Drawing.Color.Navy
        Me.lclie_deuda.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lclie_deuda.Location = New System.Drawing.Point(117, 111)
        Me.lclie_deuda.Name = "lclie_deuda"
        Me.lclie_deuda.Size = New System.Drawing.Size(149, 16)
        Me.lclie_deuda.TabIndex = 101
        Me.lclie_deuda.Text = "Deuda $500"
        Me.lclie_deuda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cclie
        '
        Me.cclie.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cclie.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cclie.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cclie.FormattingEnabled = True
        Me.cclie.Location = New System.Drawing.Point(193, 33)
        Me.cclie.Name = "cclie"
        Me.cclie.Size = New System.Drawing.Size(277, 24)
        Me.cclie.TabIndex = 1
        '
        'lchota
        '
        Me.lchota.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lchota.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lchota.Location = New System.Drawing.Point(117, 38)
        Me.lchota.Name = "lchota"
        Me.lchota.Size = New System.Drawing.Size(70, 16)
        Me.lchota.TabIndex = 99
        Me.lchota.Text = "Cliente"
        Me.lchota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(117, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 16)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "Importe $"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tclie_monto
        '
        Me.tclie_monto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tclie_monto.Location = New System.Drawing.Point(193, 70)
        Me.tclie_monto.Name = "tclie_monto"
        Me.tclie_monto.Size = New System.Drawing.Size(73, 25)
        Me.tclie_monto.TabIndex = 2
        Me.tclie_monto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.banner_curve
        Me.PictureBox2.Location = New System.Drawing.Point(0, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(729, 78)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 85
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(302, 24)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "MOVIMIENTOS ECONOMICOS"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(371, 72)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(337, 18)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = "Los movimientos economicos aqui cargados NO afectan la Caja"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Movimientos_ECONOMICOS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 518)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.frame_cliente_cta)
        Me.Controls.Add(Me.frame_pagoprov)
        Me.Controls.Add(Me.frame_ingreso)
        Me.Controls.Add(Me.frame_retiro)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.frame_gasto)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Movimientos_ECONOMICOS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GESTION DE MOVIMIENTOS"
        Me.GroupBox2.ResumeLayout(False)
        Me.frame_gasto.ResumeLayout(False)
        Me.frame_gasto.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.frame_retiro.ResumeLayout(False)
        Me.frame_retiro.PerformLayout()
        Me.frame_ingreso.ResumeLayout(False)
        Me.frame_ingreso.PerformLayout()
        Me.frame_pagoprov.ResumeLayout(False)
        Me.frame_pagoprov.PerformLayout()
        Me.frame_cliente_cta.ResumeLayout(False)
        Me.frame_cliente_cta.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmov As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents frame_gasto As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tgas_monto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents menuAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents frame_retiro As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tretiro_monto As System.Windows.Forms.TextBox
    Friend WithEvents tretiro_det As System.Windows.Forms.TextBox
    Friend WithEvents tgas_det As System.Windows.Forms.TextBox
    Friend WithEvents frame_ingreso As System.Windows.Forms.GroupBox
    Friend WithEvents ting_det As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ting_mon As System.Windows.Forms.TextBox
    Friend WithEvents frame_pagoprov As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tprov_monto As System.Windows.Forms.TextBox
    Friend WithEvents lprov_deuda As System.Windows.Forms.Label
    Friend WithEvents cprov As System.Windows.Forms.ComboBox
    Friend WithEvents frame_cliente_cta As System.Windows.Forms.GroupBox
    Friend WithEvents lclie_deuda As System.Windows.Forms.Label
    Friend WithEvents cclie As System.Windows.Forms.ComboBox
    Friend WithEvents lchota As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tclie_monto As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cgas As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents check_efectivo As System.Windows.Forms.RadioButton
    Friend WithEvents check_cheque As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
