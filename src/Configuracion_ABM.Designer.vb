Partial Class Configuracion_ABM
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim OutlookBarButton1 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton2 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton3 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton4 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton5 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton6 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton7 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim OutlookBarButton8 As LanteVia.OutlookStyleControls.OutlookBarButton = New LanteVia.OutlookStyleControls.OutlookBarButton
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuracion_ABM))
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.menuGuardar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.menuSalir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.bImportProdSCC = New System.Windows.Forms.ToolStripButton
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.confBD = New System.Windows.Forms.GroupBox
        Me.bProbarConexionRemota = New System.Windows.Forms.Button
        Me.Label100 = New System.Windows.Forms.Label
        Me.cbd_tipo = New System.Windows.Forms.ComboBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.tdb_bd = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.tdb_pas = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.tdb_usu = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.tdb_host = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.confFacEle = New System.Windows.Forms.GroupBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.tptovta = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.lcuit = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label71 = New System.Windows.Forms.Label
        Me.twsdl_pass = New System.Windows.Forms.TextBox
        Me.bFileBus = New System.Windows.Forms.Button
        Me.Label69 = New System.Windows.Forms.Label
        Me.twsdl_arch = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.cwsdl_fe = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.cwsdl_aut = New System.Windows.Forms.ComboBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.confVentas = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.ven_dias_cad = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.tven_dev = New System.Windows.Forms.ComboBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.tven_est = New System.Windows.Forms.ComboBox
        Me.tven_listas_act = New System.Windows.Forms.CheckBox
        Me.tven_listas = New System.Windows.Forms.CheckBox
        Me.tven_fac = New System.Windows.Forms.CheckBox
        Me.tven_pre = New System.Windows.Forms.CheckBox
        Me.tven_ped = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.tven_ent = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.tven_tip = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ConfSeg = New System.Windows.Forms.GroupBox
        Me.seg_det_adm = New System.Windows.Forms.CheckBox
        Me.seg_det_ven = New System.Windows.Forms.CheckBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.seg_det_enc = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.seg_imp_ven = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.seg_imp_enc = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.seg_mas_ven = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.seg_mas_enc = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.seg_gen_ven = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.seg_gen_enc = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ConfSistema = New System.Windows.Forms.GroupBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.tcompra_prov_pre = New System.Windows.Forms.CheckBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.csys_form_fact = New System.Windows.Forms.ComboBox
        Me.csys_negocio = New System.Windows.Forms.ComboBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.csys_remimg = New System.Windows.Forms.CheckBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.csys_transp = New System.Windows.Forms.CheckBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.csys_talle = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.csys_val_cuit = New System.Windows.Forms.CheckBox
        Me.csys_port = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.csys_imp_fis = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.csys_can_rem = New System.Windows.Forms.ComboBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.csys_can_fb = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.csys_can_fa = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.csys_imp_rem = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.csys_imp_fb = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.csys_imp_fa = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.csys_caj = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.csys_dias = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cdec_sys = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ConfBarcode = New System.Windows.Forms.GroupBox
        Me.tcodmarsup = New System.Windows.Forms.TextBox
        Me.tcodmarizq = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.ccod_font = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tcod_visua = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ConfTickets = New System.Windows.Forms.GroupBox
        Me.ctic_def = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.tenc_rem = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.ctic_imp = New System.Windows.Forms.ComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.tobs = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.confCom = New System.Windows.Forms.GroupBox
        Me.pImagenTipo = New System.Windows.Forms.PictureBox
        Me.bSubirImagen = New System.Windows.Forms.Button
        Me.Label75 = New System.Windows.Forms.Label
        Me.tcom_IB = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.tcom_INIACT = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.tcom_db = New System.Windows.Forms.TextBox
        Me.bProbarConn = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.tcom_codigo = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.tcom_sincroniza = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tcom_pas = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tcom_usu = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tcom_host = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tcom_tel = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tcom_cuit = New System.Windows.Forms.TextBox
        Me.tcom_dir = New System.Windows.Forms.TextBox
        Me.tcom_com = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.OutlookBar1 = New LanteVia.OutlookStyleControls.OutlookBar
        Me.ToolStrip.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.confBD.SuspendLayout()
        Me.confFacEle.SuspendLayout()
        Me.confVentas.SuspendLayout()
        Me.ConfSeg.SuspendLayout()
        Me.ConfSistema.SuspendLayout()
        Me.ConfBarcode.SuspendLayout()
        Me.ConfTickets.SuspendLayout()
        Me.confCom.SuspendLayout()
        CType(Me.pImagenTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 19)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Configuracion del Sistema"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuGuardar, Me.ToolStripSeparator5, Me.menuSalir, Me.ToolStripSeparator3, Me.bImportProdSCC})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(857, 25)
        Me.ToolStrip.TabIndex = 15
        Me.ToolStrip.Text = "ToolStrip"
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
        'menuSalir
        '
        Me.menuSalir.Image = My.Resources.Resources.isalir
        Me.menuSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSalir.Name = "menuSalir"
        Me.menuSalir.Size = New System.Drawing.Size(49, 22)
        Me.menuSalir.Text = "Salir"
        Me.menuSalir.ToolTipText = "Salir de Ventana Actual"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'bImportProdSCC
        '
        Me.bImportProdSCC.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.bImportProdSCC.Image = My.Resources.Resources.tickets
        Me.bImportProdSCC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.bImportProdSCC.Name = "bImportProdSCC"
        Me.bImportProdSCC.Size = New System.Drawing.Size(174, 22)
        Me.bImportProdSCC.Text = "Importar Productos de SCC "
        Me.bImportProdSCC.ToolTipText = "Requerir Reporte con los filtros seleccionados"
        Me.bImportProdSCC.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(16, 84)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.Highlight
        Me.SplitContainer1.Panel1.Controls.Add(Me.OutlookBar1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.confBD)
        Me.SplitContainer1.Panel2.Controls.Add(Me.confFacEle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.confVentas)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ConfSeg)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ConfSistema)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ConfBarcode)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ConfTickets)
        Me.SplitContainer1.Panel2.Controls.Add(Me.confCom)
        Me.SplitContainer1.Size = New System.Drawing.Size(828, 465)
        Me.SplitContainer1.SplitterDistance = 177
        Me.SplitContainer1.TabIndex = 97
        '
        'confBD
        '
        Me.confBD.Controls.Add(Me.bProbarConexionRemota)
        Me.confBD.Controls.Add(Me.Label100)
        Me.confBD.Controls.Add(Me.cbd_tipo)
        Me.confBD.Controls.Add(Me.Label99)
        Me.confBD.Controls.Add(Me.tdb_bd)
        Me.confBD.Controls.Add(Me.Label101)
        Me.confBD.Controls.Add(Me.tdb_pas)
        Me.confBD.Controls.Add(Me.Label102)
        Me.confBD.Controls.Add(Me.tdb_usu)
        Me.confBD.Controls.Add(Me.Label103)
        Me.confBD.Controls.Add(Me.tdb_host)
        Me.confBD.Controls.Add(Me.Label104)
        Me.confBD.Location = New System.Drawing.Point(19, 25)
        Me.confBD.Name = "confBD"
        Me.confBD.Size = New System.Drawing.Size(572, 418)
        Me.confBD.TabIndex = 128
        Me.confBD.TabStop = False
        '
        'bProbarConexionRemota
        '
        Me.bProbarConexionRemota.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bProbarConexionRemota.Location = New System.Drawing.Point(270, 218)
        Me.bProbarConexionRemota.Name = "bProbarConexionRemota"
        Me.bProbarConexionRemota.Size = New System.Drawing.Size(87, 23)
        Me.bProbarConexionRemota.TabIndex = 150
        Me.bProbarConexionRemota.Text = "Probar Conexion"
        Me.bProbarConexionRemota.UseVisualStyleBackColor = True
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(27, 83)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(112, 16)
        Me.Label100.TabIndex = 149
        Me.Label100.Text = "Tipo de Conexion:"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbd_tipo
        '
        Me.cbd_tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbd_tipo.Enabled = False
        Me.cbd_tipo.FormattingEnabled = True
        Me.cbd_tipo.Items.AddRange(New Object() {"SCC Inventarios -> SCC Prof"})
        Me.cbd_tipo.Location = New System.Drawing.Point(149, 79)
        Me.cbd_tipo.Name = "cbd_tipo"
        Me.cbd_tipo.Size = New System.Drawing.Size(208, 21)
        Me.cbd_tipo.TabIndex = 148
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(27, 189)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(112, 16)
        Me.Label99.TabIndex = 147
        Me.Label99.Text = "Nombre BD:"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdb_bd
        '
        Me.tdb_bd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdb_bd.Location = New System.Drawing.Point(149, 189)
        Me.tdb_bd.Name = "tdb_bd"
        Me.tdb_bd.Size = New System.Drawing.Size(208, 22)
        Me.tdb_bd.TabIndex = 142
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(27, 162)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(112, 16)
        Me.Label101.TabIndex = 145
        Me.Label101.Text = "Contraseña:"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdb_pas
        '
        Me.tdb_pas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdb_pas.Location = New System.Drawing.Point(149, 162)
        Me.tdb_pas.Name = "tdb_pas"
        Me.tdb_pas.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tdb_pas.Size = New System.Drawing.Size(208, 22)
        Me.tdb_pas.TabIndex = 141
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(27, 134)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(112, 16)
        Me.Label102.TabIndex = 144
        Me.Label102.Text = "Usuario:"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdb_usu
        '
        Me.tdb_usu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdb_usu.Location = New System.Drawing.Point(149, 134)
        Me.tdb_usu.Name = "tdb_usu"
        Me.tdb_usu.Size = New System.Drawing.Size(208, 22)
        Me.tdb_usu.TabIndex = 140
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(27, 109)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(112, 16)
        Me.Label103.TabIndex = 143
        Me.Label103.Text = "Host:"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tdb_host
        '
        Me.tdb_host.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tdb_host.Location = New System.Drawing.Point(149, 106)
        Me.tdb_host.Name = "tdb_host"
        Me.tdb_host.Size = New System.Drawing.Size(208, 22)
        Me.tdb_host.TabIndex = 139
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(14, 26)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(249, 16)
        Me.Label104.TabIndex = 110
        Me.Label104.Text = "Conexion con Base de Datos Remotas"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'confFacEle
        '
        Me.confFacEle.Controls.Add(Me.Label76)
        Me.confFacEle.Controls.Add(Me.tptovta)
        Me.confFacEle.Controls.Add(Me.Label73)
        Me.confFacEle.Controls.Add(Me.lcuit)
        Me.confFacEle.Controls.Add(Me.Button2)
        Me.confFacEle.Controls.Add(Me.Label71)
        Me.confFacEle.Controls.Add(Me.twsdl_pass)
        Me.confFacEle.Controls.Add(Me.bFileBus)
        Me.confFacEle.Controls.Add(Me.Label69)
        Me.confFacEle.Controls.Add(Me.twsdl_arch)
        Me.confFacEle.Controls.Add(Me.Label68)
        Me.confFacEle.Controls.Add(Me.Label66)
        Me.confFacEle.Controls.Add(Me.cwsdl_fe)
        Me.confFacEle.Controls.Add(Me.Label65)
        Me.confFacEle.Controls.Add(Me.cwsdl_aut)
        Me.confFacEle.Controls.Add(Me.Label67)
        Me.confFacEle.Controls.Add(Me.Label70)
        Me.confFacEle.Location = New System.Drawing.Point(614, 359)
        Me.confFacEle.Name = "confFacEle"
        Me.confFacEle.Size = New System.Drawing.Size(562, 46)
        Me.confFacEle.TabIndex = 126
        Me.confFacEle.TabStop = False
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Arial", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(149, 335)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(197, 12)
        Me.Label76.TabIndex = 155
        Me.Label76.Text = "El punto de venta debe contener 4 digitos Ej: 0001"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tptovta
        '
        Me.tptovta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tptovta.Location = New System.Drawing.Point(151, 310)
        Me.tptovta.Name = "tptovta"
        Me.tptovta.Size = New System.Drawing.Size(63, 22)
        Me.tptovta.TabIndex = 154
        Me.tptovta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(37, 311)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(108, 22)
        Me.Label73.TabIndex = 153
        Me.Label73.Text = "Punto de Venta:"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lcuit
        '
        Me.lcuit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcuit.Location = New System.Drawing.Point(11, 158)
        Me.lcuit.Name = "lcuit"
        Me.lcuit.Size = New System.Drawing.Size(136, 16)
        Me.lcuit.TabIndex = 136
        Me.lcuit.Text = "CUIT:"
        Me.lcuit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(501, 260)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 22)
        Me.Button2.TabIndex = 135
        Me.Button2.Text = "Buscar"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(15, 264)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(130, 16)
        Me.Label71.TabIndex = 134
        Me.Label71.Text = "Llave KEY"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'twsdl_pass
        '
        Me.twsdl_pass.Enabled = False
        Me.twsdl_pass.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.twsdl_pass.Location = New System.Drawing.Point(151, 260)
        Me.twsdl_pass.Name = "twsdl_pass"
        Me.twsdl_pass.Size = New System.Drawing.Size(344, 22)
        Me.twsdl_pass.TabIndex = 133
        '
        'bFileBus
        '
        Me.bFileBus.Location = New System.Drawing.Point(500, 231)
        Me.bFileBus.Name = "bFileBus"
        Me.bFileBus.Size = New System.Drawing.Size(48, 22)
        Me.bFileBus.TabIndex = 132
        Me.bFileBus.Text = "Buscar"
        Me.bFileBus.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(15, 236)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(130, 16)
        Me.Label69.TabIndex = 131
        Me.Label69.Text = "Certificado CRT"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'twsdl_arch
        '
        Me.twsdl_arch.Enabled = False
        Me.twsdl_arch.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.twsdl_arch.Location = New System.Drawing.Point(151, 232)
        Me.twsdl_arch.Name = "twsdl_arch"
        Me.twsdl_arch.Size = New System.Drawing.Size(344, 22)
        Me.twsdl_arch.TabIndex = 130
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(17, 206)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(133, 16)
        Me.Label68.TabIndex = 129
        Me.Label68.Text = "Certificado Digital AFIP"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(11, 128)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(136, 16)
        Me.Label66.TabIndex = 128
        Me.Label66.Text = "Fact. Electonica (WSFEv1)"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cwsdl_fe
        '
        Me.cwsdl_fe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cwsdl_fe.FormattingEnabled = True
        Me.cwsdl_fe.Items.AddRange(New Object() {"https://wswhomo.afip.gov.ar/wsfev1/service.asmx?wsdl", "https://servicios1.afip.gov.ar/wsfev1/service.asmx?WSDL"})
        Me.cwsdl_fe.Location = New System.Drawing.Point(151, 126)
        Me.cwsdl_fe.Name = "cwsdl_fe"
        Me.cwsdl_fe.Size = New System.Drawing.Size(397, 22)
        Me.cwsdl_fe.TabIndex = 127
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(17, 100)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(130, 16)
        Me.Label65.TabIndex = 126
        Me.Label65.Text = "Autentificacion (WSAA)"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cwsdl_aut
        '
        Me.cwsdl_aut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cwsdl_aut.FormattingEnabled = True
        Me.cwsdl_aut.Items.AddRange(New Object() {"https://wsaahomo.afip.gov.ar/ws/services/LoginCms?wsdl", "https://wsaa.afip.gov.ar/ws/services/LoginCms?wsdl"})
        Me.cwsdl_aut.Location = New System.Drawing.Point(151, 98)
        Me.cwsdl_aut.Name = "cwsdl_aut"
        Me.cwsdl_aut.Size = New System.Drawing.Size(397, 22)
        Me.cwsdl_aut.TabIndex = 125
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(23, 68)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(133, 16)
        Me.Label67.TabIndex = 124
        Me.Label67.Text = "Servicios Web AFIP"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 26)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(278, 16)
        Me.Label70.TabIndex = 110
        Me.Label70.Text = "Configuracion de Factura Electronica AFIP"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'confVentas
        '
        Me.confVentas.Controls.Add(Me.Label63)
        Me.confVentas.Controls.Add(Me.ven_dias_cad)
        Me.confVentas.Controls.Add(Me.Label62)
        Me.confVentas.Controls.Add(Me.Label61)
        Me.confVentas.Controls.Add(Me.Label60)
        Me.confVentas.Controls.Add(Me.tven_dev)
        Me.confVentas.Controls.Add(Me.Label57)
        Me.confVentas.Controls.Add(Me.Label58)
        Me.confVentas.Controls.Add(Me.tven_est)
        Me.confVentas.Controls.Add(Me.tven_listas_act)
        Me.confVentas.Controls.Add(Me.tven_listas)
        Me.confVentas.Controls.Add(Me.tven_fac)
        Me.confVentas.Controls.Add(Me.tven_pre)
        Me.confVentas.Controls.Add(Me.tven_ped)
        Me.confVentas.Controls.Add(Me.Label29)
        Me.confVentas.Controls.Add(Me.Label30)
        Me.confVentas.Controls.Add(Me.tven_ent)
        Me.confVentas.Controls.Add(Me.Label28)
        Me.confVentas.Controls.Add(Me.Label27)
        Me.confVentas.Controls.Add(Me.tven_tip)
        Me.confVentas.Controls.Add(Me.Label26)
        Me.confVentas.Location = New System.Drawing.Point(614, 309)
        Me.confVentas.Name = "confVentas"
        Me.confVentas.Size = New System.Drawing.Size(563, 43)
        Me.confVentas.TabIndex = 124
        Me.confVentas.TabStop = False
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(192, 336)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(311, 43)
        Me.Label63.TabIndex = 140
        Me.Label63.Text = "Cantidad de dias habiles en caducar automatiacmente. Si se encuentra en 0 No se e" & _
            "fectua la actualizacion automatica al abrir el sistema"
        '
        'ven_dias_cad
        '
        Me.ven_dias_cad.Location = New System.Drawing.Point(144, 334)
        Me.ven_dias_cad.Name = "ven_dias_cad"
        Me.ven_dias_cad.Size = New System.Drawing.Size(42, 20)
        Me.ven_dias_cad.TabIndex = 139
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(9, 337)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(129, 16)
        Me.Label62.TabIndex = 138
        Me.Label62.Text = "Dias Caduca:"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(323, 309)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(230, 12)
        Me.Label61.TabIndex = 137
        Me.Label61.Text = "Devuelve al Stock al cambiar al estado seleccionado "
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(9, 303)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(129, 16)
        Me.Label60.TabIndex = 136
        Me.Label60.Text = "Devolucion Stock:"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tven_dev
        '
        Me.tven_dev.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tven_dev.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tven_dev.FormattingEnabled = True
        Me.tven_dev.Items.AddRange(New Object() {"Retira en Comercio", "Envio a Domicilio"})
        Me.tven_dev.Location = New System.Drawing.Point(145, 301)
        Me.tven_dev.Name = "tven_dev"
        Me.tven_dev.Size = New System.Drawing.Size(172, 23)
        Me.tven_dev.TabIndex = 135
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(323, 275)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(60, 12)
        Me.Label57.TabIndex = 134
        Me.Label57.Text = "* por defecto"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(40, 271)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(98, 16)
        Me.Label58.TabIndex = 133
        Me.Label58.Text = "Estado:"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tven_est
        '
        Me.tven_est.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tven_est.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tven_est.FormattingEnabled = True
        Me.tven_est.Items.AddRange(New Object() {"Retira en Comercio", "Envio a Domicilio"})
        Me.tven_est.Location = New System.Drawing.Point(145, 269)
        Me.tven_est.Name = "tven_est"
        Me.tven_est.Size = New System.Drawing.Size(172, 23)
        Me.tven_est.TabIndex = 132
        '
        'tven_listas_act
        '
        Me.tven_listas_act.AutoSize = True
        Me.tven_listas_act.Location = New System.Drawing.Point(145, 234)
        Me.tven_listas_act.Name = "tven_listas_act"
        Me.tven_listas_act.Size = New System.Drawing.Size(281, 17)
        Me.tven_listas_act.TabIndex = 131
        Me.tven_listas_act.Text = "Actualizar Precios de Grilla al Cambiar Lista de Precios"
        Me.tven_listas_act.UseVisualStyleBackColor = True
        '
        'tven_listas
        '
        Me.tven_listas.AutoSize = True
        Me.tven_listas.Location = New System.Drawing.Point(145, 211)
        Me.tven_listas.Name = "tven_listas"
        Me.tven_listas.Size = New System.Drawing.Size(203, 17)
        Me.tven_listas.TabIndex = 130
        Me.tven_listas.Text = "Conservar Lista de Precios en Ventas"
        Me.tven_listas.UseVisualStyleBackColor = True
        '
        'tven_fac
        '
        Me.tven_fac.AutoSize = True
        Me.tven_fac.Location = New System.Drawing.Point(144, 154)
        Me.tven_fac.Name = "tven_fac"
        Me.tven_fac.Size = New System.Drawing.Size(171, 17)
        Me.tven_fac.TabIndex = 129
        Me.tven_fac.Text = "Imprimir Factura al cerrar venta"
        Me.tven_fac.UseVisualStyleBackColor = True
        '
        'tven_pre
        '
        Me.tven_pre.AutoSize = True
        Me.tven_pre.Location = New System.Drawing.Point(144, 131)
        Me.tven_pre.Name = "tven_pre"
        Me.tven_pre.Size = New System.Drawing.Size(194, 17)
        Me.tven_pre.TabIndex = 128
        Me.tven_pre.Text = "Imprimir Presupuesto al cerrar venta"
        Me.tven_pre.UseVisualStyleBackColor = True
        '
        'tven_ped
        '
        Me.tven_ped.AutoSize = True
        Me.tven_ped.Location = New System.Drawing.Point(144, 108)
        Me.tven_ped.Name = "tven_ped"
        Me.tven_ped.Size = New System.Drawing.Size(168, 17)
        Me.tven_ped.TabIndex = 127
        Me.tven_ped.Text = "Imprimir Pedido al cerrar venta"
        Me.tven_ped.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(322, 184)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 12)
        Me.Label29.TabIndex = 126
        Me.Label29.Text = "* por defecto"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(40, 180)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(98, 16)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "Forma Entrega:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tven_ent
        '
        Me.tven_ent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tven_ent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tven_ent.FormattingEnabled = True
        Me.tven_ent.Items.AddRange(New Object() {"Retira en Comercio", "Envio a Domicilio"})
        Me.tven_ent.Location = New System.Drawing.Point(144, 178)
        Me.tven_ent.Name = "tven_ent"
        Me.tven_ent.Size = New System.Drawing.Size(172, 23)
        Me.tven_ent.TabIndex = 124
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(322, 86)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 12)
        Me.Label28.TabIndex = 123
        Me.Label28.Text = "* por defecto"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(24, 82)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(117, 16)
        Me.Label27.TabIndex = 122
        Me.Label27.Text = "Tipo por Defecto: "
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tven_tip
        '
        Me.tven_tip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tven_tip.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tven_tip.FormattingEnabled = True
        Me.tven_tip.Items.AddRange(New Object() {"PEDIDO (X)", "RECEPCION (R)", "ENTREGA (E)"})
        Me.tven_tip.Location = New System.Drawing.Point(144, 80)
        Me.tven_tip.Name = "tven_tip"
        Me.tven_tip.Size = New System.Drawing.Size(172, 23)
        Me.tven_tip.TabIndex = 111
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(176, 16)
        Me.Label26.TabIndex = 110
        Me.Label26.Text = "Configuracion de Entregas"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ConfSeg
        '
        Me.ConfSeg.Controls.Add(Me.seg_det_adm)
        Me.ConfSeg.Controls.Add(Me.seg_det_ven)
        Me.ConfSeg.Controls.Add(Me.Label52)
        Me.ConfSeg.Controls.Add(Me.seg_det_enc)
        Me.ConfSeg.Controls.Add(Me.CheckBox3)
        Me.ConfSeg.Controls.Add(Me.seg_imp_ven)
        Me.ConfSeg.Controls.Add(Me.Label42)
        Me.ConfSeg.Controls.Add(Me.seg_imp_enc)
        Me.ConfSeg.Controls.Add(Me.CheckBox2)
        Me.ConfSeg.Controls.Add(Me.seg_mas_ven)
        Me.ConfSeg.Controls.Add(Me.Label24)
        Me.ConfSeg.Controls.Add(Me.seg_mas_enc)
        Me.ConfSeg.Controls.Add(Me.Label23)
        Me.ConfSeg.Controls.Add(Me.CheckBox1)
        Me.ConfSeg.Controls.Add(Me.seg_gen_ven)
        Me.ConfSeg.Controls.Add(Me.Label22)
        Me.ConfSeg.Controls.Add(Me.Label21)
        Me.ConfSeg.Controls.Add(Me.Label20)
        Me.ConfSeg.Controls.Add(Me.seg_gen_enc)
        Me.ConfSeg.Controls.Add(Me.Label7)
        Me.ConfSeg.Location = New System.Drawing.Point(613, 175)
        Me.ConfSeg.Name = "ConfSeg"
        Me.ConfSeg.Size = New System.Drawing.Size(449, 49)
        Me.ConfSeg.TabIndex = 123
        Me.ConfSeg.TabStop = False
        '
        'seg_det_adm
        '
        Me.seg_det_adm.AutoSize = True
        Me.seg_det_adm.Location = New System.Drawing.Point(390, 134)
        Me.seg_det_adm.Name = "seg_det_adm"
        Me.seg_det_adm.Size = New System.Drawing.Size(15, 14)
        Me.seg_det_adm.TabIndex = 129
        Me.seg_det_adm.UseVisualStyleBackColor = True
        '
        'seg_det_ven
        '
        Me.seg_det_ven.AutoSize = True
        Me.seg_det_ven.Location = New System.Drawing.Point(254, 134)
        Me.seg_det_ven.Name = "seg_det_ven"
        Me.seg_det_ven.Size = New System.Drawing.Size(15, 14)
        Me.seg_det_ven.TabIndex = 128
        Me.seg_det_ven.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(6, 134)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(242, 21)
        Me.Label52.TabIndex = 127
        Me.Label52.Text = "Modificación de Descripcion en Venta"
        '
        'seg_det_enc
        '
        Me.seg_det_enc.AutoSize = True
        Me.seg_det_enc.Location = New System.Drawing.Point(321, 134)
        Me.seg_det_enc.Name = "seg_det_enc"
        Me.seg_det_enc.Size = New System.Drawing.Size(15, 14)
        Me.seg_det_enc.TabIndex = 126
        Me.seg_det_enc.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Enabled = False
        Me.CheckBox3.Location = New System.Drawing.Point(390, 112)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 125
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'seg_imp_ven
        '
        Me.seg_imp_ven.AutoSize = True
        Me.seg_imp_ven.Location = New System.Drawing.Point(254, 112)
        Me.seg_imp_ven.Name = "seg_imp_ven"
        Me.seg_imp_ven.Size = New System.Drawing.Size(15, 14)
        Me.seg_imp_ven.TabIndex = 124
        Me.seg_imp_ven.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(6, 112)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(242, 21)
        Me.Label42.TabIndex = 123
        Me.Label42.Text = "Importacion de Productos desde Excel"
        '
        'seg_imp_enc
        '
        Me.seg_imp_enc.AutoSize = True
        Me.seg_imp_enc.Location = New System.Drawing.Point(321, 112)
        Me.seg_imp_enc.Name = "seg_imp_enc"
        Me.seg_imp_enc.Size = New System.Drawing.Size(15, 14)
        Me.seg_imp_enc.TabIndex = 122
        Me.seg_imp_enc.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Enabled = False
        Me.CheckBox2.Location = New System.Drawing.Point(390, 89)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 121
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'seg_mas_ven
        '
        Me.seg_mas_ven.AutoSize = True
        Me.seg_mas_ven.Location = New System.Drawing.Point(254, 89)
        Me.seg_mas_ven.Name = "seg_mas_ven"
        Me.seg_mas_ven.Size = New System.Drawing.Size(15, 14)
        Me.seg_mas_ven.TabIndex = 120
        Me.seg_mas_ven.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 89)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(242, 21)
        Me.Label24.TabIndex = 119
        Me.Label24.Text = "Modificacion Masiva de Productos"
        '
        'seg_mas_enc
        '
        Me.seg_mas_enc.AutoSize = True
        Me.seg_mas_enc.Location = New System.Drawing.Point(321, 89)
        Me.seg_mas_enc.Name = "seg_mas_enc"
        Me.seg_mas_enc.Size = New System.Drawing.Size(15, 14)
        Me.seg_mas_enc.TabIndex = 118
        Me.seg_mas_enc.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(365, 41)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 12)
        Me.Label23.TabIndex = 117
        Me.Label23.Text = "Administrador"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Enabled = False
        Me.CheckBox1.Location = New System.Drawing.Point(390, 66)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 116
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'seg_gen_ven
        '
        Me.seg_gen_ven.AutoSize = True
        Me.seg_gen_ven.Location = New System.Drawing.Point(254, 66)
        Me.seg_gen_ven.Name = "seg_gen_ven"
        Me.seg_gen_ven.Size = New System.Drawing.Size(15, 14)
        Me.seg_gen_ven.TabIndex = 115
        Me.seg_gen_ven.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(235, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 12)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "Vendedor"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(300, 41)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 12)
        Me.Label21.TabIndex = 113
        Me.Label21.Text = "Encargado"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 66)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(242, 21)
        Me.Label20.TabIndex = 112
        Me.Label20.Text = "Generacion de Pedidos"
        '
        'seg_gen_enc
        '
        Me.seg_gen_enc.AutoSize = True
        Me.seg_gen_enc.Location = New System.Drawing.Point(321, 66)
        Me.seg_gen_enc.Name = "seg_gen_enc"
        Me.seg_gen_enc.Size = New System.Drawing.Size(15, 14)
        Me.seg_gen_enc.TabIndex = 111
        Me.seg_gen_enc.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(187, 16)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "Configuracion de Seguridad"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ConfSistema
        '
        Me.ConfSistema.Controls.Add(Me.Label77)
        Me.ConfSistema.Controls.Add(Me.tcompra_prov_pre)
        Me.ConfSistema.Controls.Add(Me.Label72)
        Me.ConfSistema.Controls.Add(Me.csys_form_fact)
        Me.ConfSistema.Controls.Add(Me.csys_negocio)
        Me.ConfSistema.Controls.Add(Me.Label64)
        Me.ConfSistema.Controls.Add(Me.Label51)
        Me.ConfSistema.Controls.Add(Me.csys_remimg)
        Me.ConfSistema.Controls.Add(Me.Label50)
        Me.ConfSistema.Controls.Add(Me.csys_transp)
        Me.ConfSistema.Controls.Add(Me.Label46)
        Me.ConfSistema.Controls.Add(Me.csys_talle)
        Me.ConfSistema.Controls.Add(Me.Label40)
        Me.ConfSistema.Controls.Add(Me.csys_val_cuit)
        Me.ConfSistema.Controls.Add(Me.csys_port)
        Me.ConfSistema.Controls.Add(Me.Label39)
        Me.ConfSistema.Controls.Add(Me.Label38)
        Me.ConfSistema.Controls.Add(Me.csys_imp_fis)
        Me.ConfSistema.Controls.Add(Me.Label37)
        Me.ConfSistema.Controls.Add(Me.csys_can_rem)
        Me.ConfSistema.Controls.Add(Me.Label36)
        Me.ConfSistema.Controls.Add(Me.csys_can_fb)
        Me.ConfSistema.Controls.Add(Me.Label35)
        Me.ConfSistema.Controls.Add(Me.csys_can_fa)
        Me.ConfSistema.Controls.Add(Me.Label34)
        Me.ConfSistema.Controls.Add(Me.csys_imp_rem)
        Me.ConfSistema.Controls.Add(Me.Label33)
        Me.ConfSistema.Controls.Add(Me.csys_imp_fb)
        Me.ConfSistema.Controls.Add(Me.Label32)
        Me.ConfSistema.Controls.Add(Me.csys_imp_fa)
        Me.ConfSistema.Controls.Add(Me.Label31)
        Me.ConfSistema.Controls.Add(Me.csys_caj)
        Me.ConfSistema.Controls.Add(Me.Label25)
        Me.ConfSistema.Controls.Add(Me.csys_dias)
        Me.ConfSistema.Controls.Add(Me.Label9)
        Me.ConfSistema.Controls.Add(Me.cdec_sys)
        Me.ConfSistema.Controls.Add(Me.Label19)
        Me.ConfSistema.Controls.Add(Me.Label8)
        Me.ConfSistema.Location = New System.Drawing.Point(613, 128)
        Me.ConfSistema.Name = "ConfSistema"
        Me.ConfSistema.Size = New System.Drawing.Size(537, 49)
        Me.ConfSistema.TabIndex = 121
        Me.ConfSistema.TabStop = False
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(218, 79)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(155, 23)
        Me.Label77.TabIndex = 152
        Me.Label77.Text = "Guarda Precios Compra Prov"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcompra_prov_pre
        '
        Me.tcompra_prov_pre.AutoSize = True
        Me.tcompra_prov_pre.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tcompra_prov_pre.Location = New System.Drawing.Point(379, 83)
        Me.tcompra_prov_pre.Name = "tcompra_prov_pre"
        Me.tcompra_prov_pre.Size = New System.Drawing.Size(15, 14)
        Me.tcompra_prov_pre.TabIndex = 151
        Me.tcompra_prov_pre.UseVisualStyleBackColor = True
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(44, 158)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 32)
        Me.Label72.TabIndex = 150
        Me.Label72.Text = "Forma de Facturacion:"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_form_fact
        '
        Me.csys_form_fact.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.csys_form_fact.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_form_fact.FormattingEnabled = True
        Me.csys_form_fact.Items.AddRange(New Object() {"SIN FACTURA", "FACTURA PREIMPRESA", "IMPRESORA FISCAL", "FACTURA ELECTRONICA"})
        Me.csys_form_fact.Location = New System.Drawing.Point(170, 163)
        Me.csys_form_fact.Name = "csys_form_fact"
        Me.csys_form_fact.Size = New System.Drawing.Size(224, 22)
        Me.csys_form_fact.TabIndex = 124
        '
        'csys_negocio
        '
        Me.csys_negocio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_negocio.FormattingEnabled = True
        Me.csys_negocio.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.csys_negocio.Location = New System.Drawing.Point(170, 275)
        Me.csys_negocio.Name = "csys_negocio"
        Me.csys_negocio.Size = New System.Drawing.Size(224, 22)
        Me.csys_negocio.TabIndex = 148
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(6, 275)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(158, 22)
        Me.Label64.TabIndex = 147
        Me.Label64.Text = "Negocio"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(386, 17)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(123, 23)
        Me.Label51.TabIndex = 146
        Me.Label51.Text = "INVISIBLE NO VA"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label51.Visible = False
        '
        'csys_remimg
        '
        Me.csys_remimg.AutoSize = True
        Me.csys_remimg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.csys_remimg.Location = New System.Drawing.Point(515, 21)
        Me.csys_remimg.Name = "csys_remimg"
        Me.csys_remimg.Size = New System.Drawing.Size(15, 14)
        Me.csys_remimg.TabIndex = 145
        Me.csys_remimg.UseVisualStyleBackColor = True
        Me.csys_remimg.Visible = False
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(250, 102)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(123, 23)
        Me.Label50.TabIndex = 144
        Me.Label50.Text = "Modulo Transportistas"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_transp
        '
        Me.csys_transp.AutoSize = True
        Me.csys_transp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.csys_transp.Location = New System.Drawing.Point(379, 106)
        Me.csys_transp.Name = "csys_transp"
        Me.csys_transp.Size = New System.Drawing.Size(15, 14)
        Me.csys_transp.TabIndex = 143
        Me.csys_transp.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(279, 125)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(94, 23)
        Me.Label46.TabIndex = 142
        Me.Label46.Text = "Modulo de Talles"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_talle
        '
        Me.csys_talle.AutoSize = True
        Me.csys_talle.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.csys_talle.Location = New System.Drawing.Point(379, 129)
        Me.csys_talle.Name = "csys_talle"
        Me.csys_talle.Size = New System.Drawing.Size(15, 14)
        Me.csys_talle.TabIndex = 141
        Me.csys_talle.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(247, 387)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(126, 22)
        Me.Label40.TabIndex = 140
        Me.Label40.Text = "Valida Cuit de Cliente:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_val_cuit
        '
        Me.csys_val_cuit.AutoSize = True
        Me.csys_val_cuit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.csys_val_cuit.Location = New System.Drawing.Point(379, 391)
        Me.csys_val_cuit.Name = "csys_val_cuit"
        Me.csys_val_cuit.Size = New System.Drawing.Size(15, 14)
        Me.csys_val_cuit.TabIndex = 139
        Me.csys_val_cuit.UseVisualStyleBackColor = True
        '
        'csys_port
        '
        Me.csys_port.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_port.Location = New System.Drawing.Point(170, 387)
        Me.csys_port.Name = "csys_port"
        Me.csys_port.Size = New System.Drawing.Size(42, 22)
        Me.csys_port.TabIndex = 138
        Me.csys_port.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(99, 388)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(65, 22)
        Me.Label39.TabIndex = 137
        Me.Label39.Text = "Puerto:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(6, 327)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(226, 16)
        Me.Label38.TabIndex = 136
        Me.Label38.Text = "Configuracion de Impresora Fiscal"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_imp_fis
        '
        Me.csys_imp_fis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_imp_fis.FormattingEnabled = True
        Me.csys_imp_fis.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.csys_imp_fis.Location = New System.Drawing.Point(170, 359)
        Me.csys_imp_fis.Name = "csys_imp_fis"
        Me.csys_imp_fis.Size = New System.Drawing.Size(224, 22)
        Me.csys_imp_fis.TabIndex = 135
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(44, 353)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 32)
        Me.Label37.TabIndex = 134
        Me.Label37.Text = "Impresora Fiscal:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_can_rem
        '
        Me.csys_can_rem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.csys_can_rem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_can_rem.FormattingEnabled = True
        Me.csys_can_rem.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.csys_can_rem.Location = New System.Drawing.Point(450, 247)
        Me.csys_can_rem.Name = "csys_can_rem"
        Me.csys_can_rem.Size = New System.Drawing.Size(42, 22)
        Me.csys_can_rem.TabIndex = 133
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(397, 247)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 23)
        Me.Label36.TabIndex = 132
        Me.Label36.Text = "Copias"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_can_fb
        '
        Me.csys_can_fb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.csys_can_fb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_can_fb.FormattingEnabled = True
        Me.csys_can_fb.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.csys_can_fb.Location = New System.Drawing.Point(450, 219)
        Me.csys_can_fb.Name = "csys_can_fb"
        Me.csys_can_fb.Size = New System.Drawing.Size(42, 22)
        Me.csys_can_fb.TabIndex = 131
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(397, 219)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 23)
        Me.Label35.TabIndex = 130
        Me.Label35.Text = "Copias"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_can_fa
        '
        Me.csys_can_fa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.csys_can_fa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_can_fa.FormattingEnabled = True
        Me.csys_can_fa.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.csys_can_fa.Location = New System.Drawing.Point(450, 191)
        Me.csys_can_fa.Name = "csys_can_fa"
        Me.csys_can_fa.Size = New System.Drawing.Size(42, 22)
        Me.csys_can_fa.TabIndex = 129
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(397, 191)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 23)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "Copias"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_imp_rem
        '
        Me.csys_imp_rem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_imp_rem.FormattingEnabled = True
        Me.csys_imp_rem.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.csys_imp_rem.Location = New System.Drawing.Point(170, 247)
        Me.csys_imp_rem.Name = "csys_imp_rem"
        Me.csys_imp_rem.Size = New System.Drawing.Size(224, 22)
        Me.csys_imp_rem.TabIndex = 127
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 241)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(158, 32)
        Me.Label33.TabIndex = 126
        Me.Label33.Text = "Impresora Remitos y Presupuestos"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_imp_fb
        '
        Me.csys_imp_fb.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_imp_fb.FormattingEnabled = True
        Me.csys_imp_fb.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.csys_imp_fb.Location = New System.Drawing.Point(170, 219)
        Me.csys_imp_fb.Name = "csys_imp_fb"
        Me.csys_imp_fb.Size = New System.Drawing.Size(224, 22)
        Me.csys_imp_fb.TabIndex = 125
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(44, 213)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 32)
        Me.Label32.TabIndex = 124
        Me.Label32.Text = "Impresora Factura B"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_imp_fa
        '
        Me.csys_imp_fa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_imp_fa.FormattingEnabled = True
        Me.csys_imp_fa.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.csys_imp_fa.Location = New System.Drawing.Point(170, 191)
        Me.csys_imp_fa.Name = "csys_imp_fa"
        Me.csys_imp_fa.Size = New System.Drawing.Size(224, 22)
        Me.csys_imp_fa.TabIndex = 123
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(44, 185)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 32)
        Me.Label31.TabIndex = 122
        Me.Label31.Text = "Impresora Factura A"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_caj
        '
        Me.csys_caj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.csys_caj.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_caj.FormattingEnabled = True
        Me.csys_caj.Items.AddRange(New Object() {"NO", "UNICA", "NEGOCIO"})
        Me.csys_caj.Location = New System.Drawing.Point(170, 125)
        Me.csys_caj.Name = "csys_caj"
        Me.csys_caj.Size = New System.Drawing.Size(85, 22)
        Me.csys_caj.TabIndex = 121
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(44, 119)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 32)
        Me.Label25.TabIndex = 120
        Me.Label25.Text = "Control de Caja"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'csys_dias
        '
        Me.csys_dias.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.csys_dias.Location = New System.Drawing.Point(170, 97)
        Me.csys_dias.Name = "csys_dias"
        Me.csys_dias.Size = New System.Drawing.Size(42, 22)
        Me.csys_dias.TabIndex = 119
        Me.csys_dias.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(158, 32)
        Me.Label9.TabIndex = 118
        Me.Label9.Text = "Cantidad de dias por defecto"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cdec_sys
        '
        Me.cdec_sys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cdec_sys.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cdec_sys.FormattingEnabled = True
        Me.cdec_sys.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cdec_sys.Location = New System.Drawing.Point(170, 69)
        Me.cdec_sys.Name = "cdec_sys"
        Me.cdec_sys.Size = New System.Drawing.Size(42, 22)
        Me.cdec_sys.TabIndex = 117
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(44, 63)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 32)
        Me.Label19.TabIndex = 114
        Me.Label19.Text = "Cantidad de Decimales"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 16)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Configuracion del Sistema"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ConfBarcode
        '
        Me.ConfBarcode.Controls.Add(Me.tcodmarsup)
        Me.ConfBarcode.Controls.Add(Me.tcodmarizq)
        Me.ConfBarcode.Controls.Add(Me.Label18)
        Me.ConfBarcode.Controls.Add(Me.Label17)
        Me.ConfBarcode.Controls.Add(Me.ccod_font)
        Me.ConfBarcode.Controls.Add(Me.Label14)
        Me.ConfBarcode.Controls.Add(Me.tcod_visua)
        Me.ConfBarcode.Controls.Add(Me.Label15)
        Me.ConfBarcode.Controls.Add(Me.Label16)
        Me.ConfBarcode.Location = New System.Drawing.Point(614, 230)
        Me.ConfBarcode.Name = "ConfBarcode"
        Me.ConfBarcode.Size = New System.Drawing.Size(372, 66)
        Me.ConfBarcode.TabIndex = 122
        Me.ConfBarcode.TabStop = False
        '
        'tcodmarsup
        '
        Me.tcodmarsup.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcodmarsup.Location = New System.Drawing.Point(354, 134)
        Me.tcodmarsup.Name = "tcodmarsup"
        Me.tcodmarsup.Size = New System.Drawing.Size(61, 22)
        Me.tcodmarsup.TabIndex = 117
        Me.tcodmarsup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tcodmarizq
        '
        Me.tcodmarizq.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcodmarizq.Location = New System.Drawing.Point(91, 134)
        Me.tcodmarizq.Name = "tcodmarizq"
        Me.tcodmarizq.Size = New System.Drawing.Size(61, 22)
        Me.tcodmarizq.TabIndex = 116
        Me.tcodmarizq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(269, 129)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 32)
        Me.Label18.TabIndex = 115
        Me.Label18.Text = "Margen Sup"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 32)
        Me.Label17.TabIndex = 114
        Me.Label17.Text = "Margen Izq"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ccod_font
        '
        Me.ccod_font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ccod_font.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ccod_font.FormattingEnabled = True
        Me.ccod_font.Location = New System.Drawing.Point(354, 101)
        Me.ccod_font.Name = "ccod_font"
        Me.ccod_font.Size = New System.Drawing.Size(65, 22)
        Me.ccod_font.TabIndex = 113
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(342, 32)
        Me.Label14.TabIndex = 112
        Me.Label14.Text = "Tamaño de Fuente de Codigo de Barras al Imprimir"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcod_visua
        '
        Me.tcod_visua.AutoSize = True
        Me.tcod_visua.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tcod_visua.Location = New System.Drawing.Point(354, 73)
        Me.tcod_visua.Name = "tcod_visua"
        Me.tcod_visua.Size = New System.Drawing.Size(15, 14)
        Me.tcod_visua.TabIndex = 111
        Me.tcod_visua.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(237, 16)
        Me.Label15.TabIndex = 110
        Me.Label15.Text = "Configuracion de Codigos de Barras"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(342, 32)
        Me.Label16.TabIndex = 109
        Me.Label16.Text = "Visualizar Codigo de Barras durante el alta de productos"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ConfTickets
        '
        Me.ConfTickets.Controls.Add(Me.ctic_def)
        Me.ConfTickets.Controls.Add(Me.Label49)
        Me.ConfTickets.Controls.Add(Me.tenc_rem)
        Me.ConfTickets.Controls.Add(Me.Label48)
        Me.ConfTickets.Controls.Add(Me.ctic_imp)
        Me.ConfTickets.Controls.Add(Me.Label45)
        Me.ConfTickets.Controls.Add(Me.TextBox1)
        Me.ConfTickets.Controls.Add(Me.Label43)
        Me.ConfTickets.Controls.Add(Me.tobs)
        Me.ConfTickets.Controls.Add(Me.Label44)
        Me.ConfTickets.Controls.Add(Me.Label12)
        Me.ConfTickets.Location = New System.Drawing.Point(613, 65)
        Me.ConfTickets.Name = "ConfTickets"
        Me.ConfTickets.Size = New System.Drawing.Size(521, 54)
        Me.ConfTickets.TabIndex = 119
        Me.ConfTickets.TabStop = False
        '
        'ctic_def
        '
        Me.ctic_def.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctic_def.FormattingEnabled = True
        Me.ctic_def.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.ctic_def.Location = New System.Drawing.Point(128, 91)
        Me.ctic_def.Name = "ctic_def"
        Me.ctic_def.Size = New System.Drawing.Size(354, 22)
        Me.ctic_def.TabIndex = 129
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(6, 85)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(120, 32)
        Me.Label49.TabIndex = 128
        Me.Label49.Text = "Medida por Defecto"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tenc_rem
        '
        Me.tenc_rem.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tenc_rem.Location = New System.Drawing.Point(128, 125)
        Me.tenc_rem.Name = "tenc_rem"
        Me.tenc_rem.Size = New System.Drawing.Size(354, 22)
        Me.tenc_rem.TabIndex = 127
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(6, 119)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(120, 32)
        Me.Label48.TabIndex = 126
        Me.Label48.Text = "Encabezado de Remito"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ctic_imp
        '
        Me.ctic_imp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctic_imp.FormattingEnabled = True
        Me.ctic_imp.Items.AddRange(New Object() {"NO", "SIMPLE", "MULTIPLE"})
        Me.ctic_imp.Location = New System.Drawing.Point(128, 63)
        Me.ctic_imp.Name = "ctic_imp"
        Me.ctic_imp.Size = New System.Drawing.Size(354, 22)
        Me.ctic_imp.TabIndex = 125
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(6, 57)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(120, 32)
        Me.Label45.TabIndex = 124
        Me.Label45.Text = "Impresora Etiquetas"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(128, 250)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(354, 47)
        Me.TextBox1.TabIndex = 117
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(24, 250)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(99, 16)
        Me.Label43.TabIndex = 118
        Me.Label43.Text = "Pie de Ticket"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tobs
        '
        Me.tobs.Location = New System.Drawing.Point(128, 182)
        Me.tobs.Multiline = True
        Me.tobs.Name = "tobs"
        Me.tobs.Size = New System.Drawing.Size(354, 47)
        Me.tobs.TabIndex = 115
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(9, 182)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(114, 36)
        Me.Label44.TabIndex = 116
        Me.Label44.Text = "Ticket Encabezado"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 26)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(235, 16)
        Me.Label12.TabIndex = 110
        Me.Label12.Text = "Configuracion de Tickets / Etiquetas"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'confCom
        '
        Me.confCom.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.confCom.Controls.Add(Me.pImagenTipo)
        Me.confCom.Controls.Add(Me.bSubirImagen)
        Me.confCom.Controls.Add(Me.Label75)
        Me.confCom.Controls.Add(Me.tcom_IB)
        Me.confCom.Controls.Add(Me.Label74)
        Me.confCom.Controls.Add(Me.tcom_INIACT)
        Me.confCom.Controls.Add(Me.Label53)
        Me.confCom.Controls.Add(Me.tcom_db)
        Me.confCom.Controls.Add(Me.bProbarConn)
        Me.confCom.Controls.Add(Me.Label47)
        Me.confCom.Controls.Add(Me.tcom_codigo)
        Me.confCom.Controls.Add(Me.Label41)
        Me.confCom.Controls.Add(Me.tcom_sincroniza)
        Me.confCom.Controls.Add(Me.Label13)
        Me.confCom.Controls.Add(Me.tcom_pas)
        Me.confCom.Controls.Add(Me.Label11)
        Me.confCom.Controls.Add(Me.tcom_usu)
        Me.confCom.Controls.Add(Me.Label10)
        Me.confCom.Controls.Add(Me.tcom_host)
        Me.confCom.Controls.Add(Me.Label6)
        Me.confCom.Controls.Add(Me.Label5)
        Me.confCom.Controls.Add(Me.tcom_tel)
        Me.confCom.Controls.Add(Me.Label3)
        Me.confCom.Controls.Add(Me.Label2)
        Me.confCom.Controls.Add(Me.tcom_cuit)
        Me.confCom.Controls.Add(Me.tcom_dir)
        Me.confCom.Controls.Add(Me.tcom_com)
        Me.confCom.Controls.Add(Me.Label4)
        Me.confCom.Location = New System.Drawing.Point(614, 16)
        Me.confCom.Name = "confCom"
        Me.confCom.Size = New System.Drawing.Size(594, 43)
        Me.confCom.TabIndex = 118
        Me.confCom.TabStop = False
        '
        'pImagenTipo
        '
        Me.pImagenTipo.Image = My.Resources.Resources.logoYour
        Me.pImagenTipo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.pImagenTipo.Location = New System.Drawing.Point(391, 44)
        Me.pImagenTipo.Name = "pImagenTipo"
        Me.pImagenTipo.Size = New System.Drawing.Size(197, 139)
        Me.pImagenTipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pImagenTipo.TabIndex = 144
        Me.pImagenTipo.TabStop = False
        '
        'bSubirImagen
        '
        Me.bSubirImagen.Image = My.Resources.Resources.ico_upload_16x16
        Me.bSubirImagen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bSubirImagen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.bSubirImagen.Location = New System.Drawing.Point(391, 191)
        Me.bSubirImagen.Name = "bSubirImagen"
        Me.bSubirImagen.Size = New System.Drawing.Size(197, 20)
        Me.bSubirImagen.TabIndex = 143
        Me.bSubirImagen.Text = "Cargar LOGO"
        Me.bSubirImagen.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(6, 160)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(99, 16)
        Me.Label75.TabIndex = 142
        Me.Label75.Text = "Ingresos Brutos"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_IB
        '
        Me.tcom_IB.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_IB.Location = New System.Drawing.Point(128, 157)
        Me.tcom_IB.Name = "tcom_IB"
        Me.tcom_IB.Size = New System.Drawing.Size(208, 22)
        Me.tcom_IB.TabIndex = 104
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 188)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(104, 16)
        Me.Label74.TabIndex = 140
        Me.Label74.Text = "Incio Actividades"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_INIACT
        '
        Me.tcom_INIACT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_INIACT.Location = New System.Drawing.Point(128, 185)
        Me.tcom_INIACT.Name = "tcom_INIACT"
        Me.tcom_INIACT.Size = New System.Drawing.Size(208, 22)
        Me.tcom_INIACT.TabIndex = 105
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 366)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(75, 16)
        Me.Label53.TabIndex = 138
        Me.Label53.Text = "Nombre BD"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_db
        '
        Me.tcom_db.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_db.Location = New System.Drawing.Point(128, 366)
        Me.tcom_db.Name = "tcom_db"
        Me.tcom_db.Size = New System.Drawing.Size(208, 22)
        Me.tcom_db.TabIndex = 110
        '
        'bProbarConn
        '
        Me.bProbarConn.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bProbarConn.Location = New System.Drawing.Point(249, 394)
        Me.bProbarConn.Name = "bProbarConn"
        Me.bProbarConn.Size = New System.Drawing.Size(87, 23)
        Me.bProbarConn.TabIndex = 112
        Me.bProbarConn.Text = "Probar Conexion"
        Me.bProbarConn.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(6, 216)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(108, 16)
        Me.Label47.TabIndex = 135
        Me.Label47.Text = "Codigo Empresa:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_codigo
        '
        Me.tcom_codigo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_codigo.Location = New System.Drawing.Point(128, 213)
        Me.tcom_codigo.Name = "tcom_codigo"
        Me.tcom_codigo.Size = New System.Drawing.Size(208, 22)
        Me.tcom_codigo.TabIndex = 106
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 260)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(265, 15)
        Me.Label41.TabIndex = 133
        Me.Label41.Text = "Configuracion de Conexion con osCommerce"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_sincroniza
        '
        Me.tcom_sincroniza.AutoSize = True
        Me.tcom_sincroniza.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tcom_sincroniza.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_sincroniza.Location = New System.Drawing.Point(8, 394)
        Me.tcom_sincroniza.Name = "tcom_sincroniza"
        Me.tcom_sincroniza.Size = New System.Drawing.Size(204, 20)
        Me.tcom_sincroniza.TabIndex = 111
        Me.tcom_sincroniza.Text = "Habilitar Actualizacion Remota"
        Me.tcom_sincroniza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tcom_sincroniza.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 339)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 16)
        Me.Label13.TabIndex = 131
        Me.Label13.Text = "Clave Host"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_pas
        '
        Me.tcom_pas.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_pas.Location = New System.Drawing.Point(128, 339)
        Me.tcom_pas.Name = "tcom_pas"
        Me.tcom_pas.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tcom_pas.Size = New System.Drawing.Size(208, 22)
        Me.tcom_pas.TabIndex = 109
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 311)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 129
        Me.Label11.Text = "Usuario Host:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_usu
        '
        Me.tcom_usu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_usu.Location = New System.Drawing.Point(128, 311)
        Me.tcom_usu.Name = "tcom_usu"
        Me.tcom_usu.Size = New System.Drawing.Size(208, 22)
        Me.tcom_usu.TabIndex = 108
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 283)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 16)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "Nombre de Host:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_host
        '
        Me.tcom_host.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_host.Location = New System.Drawing.Point(128, 283)
        Me.tcom_host.Name = "tcom_host"
        Me.tcom_host.Size = New System.Drawing.Size(208, 22)
        Me.tcom_host.TabIndex = 107
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(173, 16)
        Me.Label6.TabIndex = 125
        Me.Label6.Text = "Informacion del Comercio"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 16)
        Me.Label5.TabIndex = 124
        Me.Label5.Text = "Telefono"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_tel
        '
        Me.tcom_tel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_tel.Location = New System.Drawing.Point(128, 101)
        Me.tcom_tel.Name = "tcom_tel"
        Me.tcom_tel.Size = New System.Drawing.Size(208, 22)
        Me.tcom_tel.TabIndex = 102
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 123
        Me.Label3.Text = "Cuit: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 16)
        Me.Label2.TabIndex = 121
        Me.Label2.Text = "Nombre Comercio:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tcom_cuit
        '
        Me.tcom_cuit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_cuit.Location = New System.Drawing.Point(128, 129)
        Me.tcom_cuit.Name = "tcom_cuit"
        Me.tcom_cuit.Size = New System.Drawing.Size(208, 22)
        Me.tcom_cuit.TabIndex = 103
        '
        'tcom_dir
        '
        Me.tcom_dir.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_dir.Location = New System.Drawing.Point(128, 73)
        Me.tcom_dir.Name = "tcom_dir"
        Me.tcom_dir.Size = New System.Drawing.Size(208, 22)
        Me.tcom_dir.TabIndex = 101
        '
        'tcom_com
        '
        Me.tcom_com.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tcom_com.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcom_com.Location = New System.Drawing.Point(128, 44)
        Me.tcom_com.Name = "tcom_com"
        Me.tcom_com.Size = New System.Drawing.Size(208, 22)
        Me.tcom_com.TabIndex = 100
        Me.tcom_com.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 16)
        Me.Label4.TabIndex = 122
        Me.Label4.Text = "Direccion: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PictureBox1.Image = My.Resources.Resources.banner_green
        Me.PictureBox1.Location = New System.Drawing.Point(-2, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(859, 43)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'OutlookBar1
        '
        Me.OutlookBar1.BackColor = System.Drawing.SystemColors.Highlight
        Me.OutlookBar1.ButtonHeight = 30
        OutlookBarButton1.Enabled = True
        OutlookBarButton1.Image = My.Resources.Resources.id_card2
        OutlookBarButton1.Tag = Nothing
        OutlookBarButton1.Text = "Datos Comerciales"
        OutlookBarButton2.Enabled = True
        OutlookBarButton2.Image = My.Resources.Resources.tickets
        OutlookBarButton2.Tag = Nothing
        OutlookBarButton2.Text = "Configurar Tickets"
        OutlookBarButton3.Enabled = True
        OutlookBarButton3.Image = My.Resources.Resources.configuracion
        OutlookBarButton3.Tag = Nothing
        OutlookBarButton3.Text = "Configuracion Sistema"
        OutlookBarButton4.Enabled = True
        OutlookBarButton4.Image = My.Resources.Resources.key1
        OutlookBarButton4.Tag = Nothing
        OutlookBarButton4.Text = "Seguridad"
        OutlookBarButton5.Enabled = True
        OutlookBarButton5.Image = My.Resources.Resources.barcode
        OutlookBarButton5.Tag = Nothing
        OutlookBarButton5.Text = "Codigos de Barras"
        OutlookBarButton6.Enabled = True
        OutlookBarButton6.Image = My.Resources.Resources.altaprod
        OutlookBarButton6.Tag = Nothing
        OutlookBarButton6.Text = "Configuracion Entregas"
        OutlookBarButton7.Enabled = True
        OutlookBarButton7.Image = My.Resources.Resources.afip2_ico
        OutlookBarButton7.Tag = Nothing
        OutlookBarButton7.Text = "Factura Electronica"
        OutlookBarButton8.Enabled = True
        OutlookBarButton8.Image = My.Resources.Resources.data
        OutlookBarButton8.Tag = Nothing
        OutlookBarButton8.Text = "Sincronizacion BD"
        Me.OutlookBar1.Buttons.Add(OutlookBarButton1)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton2)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton3)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton4)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton5)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton6)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton7)
        Me.OutlookBar1.Buttons.Add(OutlookBarButton8)
        Me.OutlookBar1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OutlookBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.OutlookBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutlookBar1.GradientButtonHoverDark = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.OutlookBar1.GradientButtonHoverLight = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.OutlookBar1.GradientButtonNormalDark = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.OutlookBar1.GradientButtonNormalLight = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.OutlookBar1.GradientButtonSelectedDark = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.OutlookBar1.GradientButtonSelectedLight = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.OutlookBar1.Location = New System.Drawing.Point(0, 0)
        Me.OutlookBar1.Name = "OutlookBar1"
        Me.OutlookBar1.SelectedButton = OutlookBarButton1
        Me.OutlookBar1.Size = New System.Drawing.Size(175, 344)
        Me.OutlookBar1.TabIndex = 2
        '
        'Configuracion_ABM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 561)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configuracion_ABM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CONFIGURACION DEL SISTEMA"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.confBD.ResumeLayout(False)
        Me.confBD.PerformLayout()
        Me.confFacEle.ResumeLayout(False)
        Me.confFacEle.PerformLayout()
        Me.confVentas.ResumeLayout(False)
        Me.confVentas.PerformLayout()
        Me.ConfSeg.ResumeLayout(False)
        Me.ConfSeg.PerformLayout()
        Me.ConfSistema.ResumeLayout(False)
        Me.ConfSistema.PerformLayout()
        Me.ConfBarcode.ResumeLayout(False)
        Me.ConfBarcode.PerformLayout()
        Me.ConfTickets.ResumeLayout(False)
        Me.ConfTickets.PerformLayout()
        Me.confCom.ResumeLayout(False)
        Me.confCom.PerformLayout()
        CType(Me.pImagenTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
