<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Productos_ABM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Productos_ABM))
        Me.ContextMenuGrilla = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EnviarAEtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuContextualImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.mrefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuGuardar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSalir = New System.Windows.Forms.ToolStripButton()
        Me.bEnviarWeb = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.bVerRemoto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ltitulo = New System.Windows.Forms.Label()
        Me.Tab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.bVerStock = New System.Windows.Forms.Button()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.crub3 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.crub2 = New System.Windows.Forms.ComboBox()
        Me.cweb = New System.Windows.Forms.CheckBox()
        Me.bSubirImagen = New System.Windows.Forms.Button()
        Me.pImagenTipo = New System.Windows.Forms.PictureBox()
        Me.lcolor = New System.Windows.Forms.Label()
        Me.ccolor = New System.Windows.Forms.ComboBox()
        Me.ltalle = New System.Windows.Forms.Label()
        Me.ctalle = New System.Windows.Forms.ComboBox()
        Me.crent = New System.Windows.Forms.CheckBox()
        Me.cman = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.caler = New System.Windows.Forms.CheckBox()
        Me.tpre1 = New System.Windows.Forms.TextBox()
        Me.tpre2 = New System.Windows.Forms.TextBox()
        Me.tren2 = New System.Windows.Forms.TextBox()
        Me.tren1 = New System.Windows.Forms.TextBox()
        Me.tpre3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tren3 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tobs = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cprov = New System.Windows.Forms.ComboBox()
        Me.tubi = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tcanbul = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tcodbul = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tcod = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tdes = New System.Windows.Forms.TextBox()
        Me.tcodalt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmar = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.crub = New System.Windows.Forms.ComboBox()
        Me.graf_stock = New ZedGraph.ZedGraphControl()
        Me.tstoped = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tstocri = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tstoact = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tprecos = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.civa = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chab = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lcant_prod_aso = New System.Windows.Forms.Label()
        Me.tbus_prod_aso = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grilla_productos_asociados = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.lcant_prov_aso = New System.Windows.Forms.Label()
        Me.tbus_prov_aso = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grilla_proveedor_asociado = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lhistorico = New System.Windows.Forms.Label()
        Me.tbus_prov = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grilla_historico = New System.Windows.Forms.DataGridView()
        Me.lbarcod = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.tpre4 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tren4 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ContextMenuGrilla.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.Tab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.pImagenTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.grilla_productos_asociados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.grilla_proveedor_asociado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.grilla_historico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuGrilla
        '
        Me.ContextMenuGrilla.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnviarAEtiquetasToolStripMenuItem, Me.MenuContextualImprimir})
        Me.ContextMenuGrilla.Name = "ContextMenuGrilla"
        resources.ApplyResources(Me.ContextMenuGrilla, "ContextMenuGrilla")
        '
        'EnviarAEtiquetasToolStripMenuItem
        '
        Me.EnviarAEtiquetasToolStripMenuItem.Image = My.Resources.Resources.arrow_right_blue
        Me.EnviarAEtiquetasToolStripMenuItem.Name = "EnviarAEtiquetasToolStripMenuItem"
        resources.ApplyResources(Me.EnviarAEtiquetasToolStripMenuItem, "EnviarAEtiquetasToolStripMenuItem")
        '
        'MenuContextualImprimir
        '
        Me.MenuContextualImprimir.Image = My.Resources.Resources.printer
        Me.MenuContextualImprimir.Name = "MenuContextualImprimir"
        resources.ApplyResources(Me.MenuContextualImprimir, "MenuContextualImprimir")
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mrefresh, Me.ToolStripSeparator4, Me.menuNuevo, Me.ToolStripSeparator7, Me.menuGuardar, Me.ToolStripSeparator5, Me.menuEliminar, Me.ToolStripSeparator3, Me.menuSalir, Me.bEnviarWeb, Me.ToolStripSeparator6, Me.bVerRemoto, Me.ToolStripSeparator8})
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Name = "ToolStrip"
        '
        'mrefresh
        '
        Me.mrefresh.Image = My.Resources.Resources.refresh1
        resources.ApplyResources(Me.mrefresh, "mrefresh")
        Me.mrefresh.Name = "mrefresh"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'menuNuevo
        '
        Me.menuNuevo.Image = My.Resources.Resources.nuevo
        resources.ApplyResources(Me.menuNuevo, "menuNuevo")
        Me.menuNuevo.Name = "menuNuevo"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'menuGuardar
        '
        Me.menuGuardar.Image = My.Resources.Resources.disk_blue
        resources.ApplyResources(Me.menuGuardar, "menuGuardar")
        Me.menuGuardar.Name = "menuGuardar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'menuEliminar
        '
        Me.menuEliminar.Image = My.Resources.Resources.delete2
        resources.ApplyResources(Me.menuEliminar, "menuEliminar")
        Me.menuEliminar.Name = "menuEliminar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'menuSalir
        '
        Me.menuSalir.Image = My.Resources.Resources.isalir
        resources.ApplyResources(Me.menuSalir, "menuSalir")
        Me.menuSalir.Name = "menuSalir"
        '
        'bEnviarWeb
        '
        Me.bEnviarWeb.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.bEnviarWeb.Image = My.Resources.Resources.website
        resources.ApplyResources(Me.bEnviarWeb, "bEnviarWeb")
        Me.bEnviarWeb.Name = "bEnviarWeb"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'bVerRemoto
        '
        Me.bVerRemoto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.bVerRemoto.Image = My.Resources.Resources.eye
        resources.ApplyResources(Me.bVerRemoto, "bVerRemoto")
        Me.bVerRemoto.Name = "bVerRemoto"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ltitulo
        '
        Me.ltitulo.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.ltitulo, "ltitulo")
        Me.ltitulo.Name = "ltitulo"
        '
        'Tab
        '
        Me.Tab.Controls.Add(Me.TabPage1)
        Me.Tab.Controls.Add(Me.TabPage2)
        Me.Tab.Controls.Add(Me.TabPage3)
        Me.Tab.Controls.Add(Me.TabPage4)
        resources.ApplyResources(Me.Tab, "Tab")
        Me.Tab.Name = "Tab"
        Me.Tab.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.tpre4)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.tren4)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.bVerStock)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.crub3)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.crub2)
        Me.TabPage1.Controls.Add(Me.cweb)
        Me.TabPage1.Controls.Add(Me.bSubirImagen)
        Me.TabPage1.Controls.Add(Me.pImagenTipo)
        Me.TabPage1.Controls.Add(Me.lcolor)
        Me.TabPage1.Controls.Add(Me.ccolor)
        Me.TabPage1.Controls.Add(Me.ltalle)
        Me.TabPage1.Controls.Add(Me.ctalle)
        Me.TabPage1.Controls.Add(Me.crent)
        Me.TabPage1.Controls.Add(Me.cman)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.caler)
        Me.TabPage1.Controls.Add(Me.tpre1)
        Me.TabPage1.Controls.Add(Me.tpre2)
        Me.TabPage1.Controls.Add(Me.tren2)
        Me.TabPage1.Controls.Add(Me.tren1)
        Me.TabPage1.Controls.Add(Me.tpre3)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.tren3)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.tobs)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.cprov)
        Me.TabPage1.Controls.Add(Me.tubi)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.tcanbul)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.tcodbul)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.tcod)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.tdes)
        Me.TabPage1.Controls.Add(Me.tcodalt)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.cmar)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.crub)
        Me.TabPage1.Controls.Add(Me.graf_stock)
        Me.TabPage1.Controls.Add(Me.tstoped)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.tstocri)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.tstoact)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.tprecos)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.civa)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.chab)
        Me.TabPage1.Controls.Add(Me.ShapeContainer1)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'bVerStock
        '
        resources.ApplyResources(Me.bVerStock, "bVerStock")
        Me.bVerStock.Name = "bVerStock"
        Me.bVerStock.UseVisualStyleBackColor = True
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'crub3
        '
        resources.ApplyResources(Me.crub3, "crub3")
        Me.crub3.FormattingEnabled = True
        Me.crub3.Name = "crub3"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'crub2
        '
        resources.ApplyResources(Me.crub2, "crub2")
        Me.crub2.FormattingEnabled = True
        Me.crub2.Name = "crub2"
        '
        'cweb
        '
        resources.ApplyResources(Me.cweb, "cweb")
        Me.cweb.Name = "cweb"
        Me.cweb.UseVisualStyleBackColor = True
        '
        'bSubirImagen
        '
        Me.bSubirImagen.Image = My.Resources.Resources.ico_upload_16x16
        resources.ApplyResources(Me.bSubirImagen, "bSubirImagen")
        Me.bSubirImagen.Name = "bSubirImagen"
        Me.bSubirImagen.UseVisualStyleBackColor = True
        '
        'pImagenTipo
        '
        resources.ApplyResources(Me.pImagenTipo, "pImagenTipo")
        Me.pImagenTipo.Name = "pImagenTipo"
        Me.pImagenTipo.TabStop = False
        '
        'lcolor
        '
        resources.ApplyResources(Me.lcolor, "lcolor")
        Me.lcolor.Name = "lcolor"
        '
        'ccolor
        '
        resources.ApplyResources(Me.ccolor, "ccolor")
        Me.ccolor.FormattingEnabled = True
        Me.ccolor.Name = "ccolor"
        '
        'ltalle
        '
        resources.ApplyResources(Me.ltalle, "ltalle")
        Me.ltalle.Name = "ltalle"
        '
        'ctalle
        '
        resources.ApplyResources(Me.ctalle, "ctalle")
        Me.ctalle.FormattingEnabled = True
        Me.ctalle.Name = "ctalle"
        '
        'crent
        '
        resources.ApplyResources(Me.crent, "crent")
        Me.crent.Name = "crent"
        Me.crent.UseVisualStyleBackColor = True
        '
        'cman
        '
        resources.ApplyResources(Me.cman, "cman")
        Me.cman.Name = "cman"
        Me.cman.UseVisualStyleBackColor = True
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'caler
        '
        resources.ApplyResources(Me.caler, "caler")
        Me.caler.Name = "caler"
        Me.caler.UseVisualStyleBackColor = True
        '
        'tpre1
        '
        resources.ApplyResources(Me.tpre1, "tpre1")
        Me.tpre1.Name = "tpre1"
        '
        'tpre2
        '
        resources.ApplyResources(Me.tpre2, "tpre2")
        Me.tpre2.Name = "tpre2"
        '
        'tren2
        '
        resources.ApplyResources(Me.tren2, "tren2")
        Me.tren2.Name = "tren2"
        '
        'tren1
        '
        resources.ApplyResources(Me.tren1, "tren1")
        Me.tren1.Name = "tren1"
        '
        'tpre3
        '
        resources.ApplyResources(Me.tpre3, "tpre3")
        Me.tpre3.Name = "tpre3"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'tren3
        '
        resources.ApplyResources(Me.tren3, "tren3")
        Me.tren3.Name = "tren3"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'tobs
        '
        resources.ApplyResources(Me.tobs, "tobs")
        Me.tobs.Name = "tobs"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'cprov
        '
        resources.ApplyResources(Me.cprov, "cprov")
        Me.cprov.FormattingEnabled = True
        Me.cprov.Name = "cprov"
        '
        'tubi
        '
        Me.tubi.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.tubi, "tubi")
        Me.tubi.Name = "tubi"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'tcanbul
        '
        resources.ApplyResources(Me.tcanbul, "tcanbul")
        Me.tcanbul.Name = "tcanbul"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'tcodbul
        '
        Me.tcodbul.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.tcodbul, "tcodbul")
        Me.tcodbul.Name = "tcodbul"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'tcod
        '
        Me.tcod.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tcod, "tcod")
        Me.tcod.Name = "tcod"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'tdes
        '
        resources.ApplyResources(Me.tdes, "tdes")
        Me.tdes.Name = "tdes"
        '
        'tcodalt
        '
        Me.tcodalt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.tcodalt, "tcodalt")
        Me.tcodalt.Name = "tcodalt"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'cmar
        '
        resources.ApplyResources(Me.cmar, "cmar")
        Me.cmar.FormattingEnabled = True
        Me.cmar.Name = "cmar"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'crub
        '
        resources.ApplyResources(Me.crub, "crub")
        Me.crub.FormattingEnabled = True
        Me.crub.Name = "crub"
        '
        'graf_stock
        '
        Me.graf_stock.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.graf_stock.BackColor = System.Drawing.Color.Transparent
        Me.graf_stock.EditButtons = System.Windows.Forms.MouseButtons.None
        Me.graf_stock.EditModifierKeys = System.Windows.Forms.Keys.None
        resources.ApplyResources(Me.graf_stock, "graf_stock")
        Me.graf_stock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.graf_stock.IsEnableHPan = False
        Me.graf_stock.IsEnableHZoom = False
        Me.graf_stock.IsEnableVPan = False
        Me.graf_stock.IsEnableVZoom = False
        Me.graf_stock.IsPrintFillPage = False
        Me.graf_stock.IsPrintKeepAspectRatio = False
        Me.graf_stock.IsPrintScaleAll = False
        Me.graf_stock.IsShowContextMenu = False
        Me.graf_stock.IsShowCopyMessage = False
        Me.graf_stock.LinkButtons = System.Windows.Forms.MouseButtons.None
        Me.graf_stock.LinkModifierKeys = System.Windows.Forms.Keys.None
        Me.graf_stock.Name = "graf_stock"
        Me.graf_stock.ScrollGrace = 0.0R
        Me.graf_stock.ScrollMaxX = 0.0R
        Me.graf_stock.ScrollMaxY = 0.0R
        Me.graf_stock.ScrollMaxY2 = 0.0R
        Me.graf_stock.ScrollMinX = 0.0R
        Me.graf_stock.ScrollMinY = 0.0R
        Me.graf_stock.ScrollMinY2 = 0.0R
        Me.graf_stock.ZoomButtons = System.Windows.Forms.MouseButtons.None
        '
        'tstoped
        '
        Me.tstoped.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        resources.ApplyResources(Me.tstoped, "tstoped")
        Me.tstoped.Name = "tstoped"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'tstocri
        '
        Me.tstocri.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tstocri, "tstocri")
        Me.tstocri.Name = "tstocri"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'tstoact
        '
        Me.tstoact.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.tstoact, "tstoact")
        Me.tstoact.Name = "tstoact"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'tprecos
        '
        resources.ApplyResources(Me.tprecos, "tprecos")
        Me.tprecos.Name = "tprecos"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'civa
        '
        Me.civa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.civa, "civa")
        Me.civa.FormattingEnabled = True
        Me.civa.Name = "civa"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'chab
        '
        resources.ApplyResources(Me.chab, "chab")
        Me.chab.Checked = True
        Me.chab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chab.Name = "chab"
        Me.chab.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        resources.ApplyResources(Me.ShapeContainer1, "ShapeContainer1")
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        resources.ApplyResources(Me.LineShape2, "LineShape2")
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        resources.ApplyResources(Me.LineShape1, "LineShape1")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lcant_prod_aso)
        Me.TabPage2.Controls.Add(Me.tbus_prod_aso)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.grilla_productos_asociados)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lcant_prod_aso
        '
        resources.ApplyResources(Me.lcant_prod_aso, "lcant_prod_aso")
        Me.lcant_prod_aso.Name = "lcant_prod_aso"
        '
        'tbus_prod_aso
        '
        resources.ApplyResources(Me.tbus_prod_aso, "tbus_prod_aso")
        Me.tbus_prod_aso.Name = "tbus_prod_aso"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'grilla_productos_asociados
        '
        Me.grilla_productos_asociados.AllowUserToAddRows = False
        Me.grilla_productos_asociados.AllowUserToDeleteRows = False
        Me.grilla_productos_asociados.AllowUserToOrderColumns = True
        Me.grilla_productos_asociados.AllowUserToResizeRows = False
        resources.ApplyResources(Me.grilla_productos_asociados, "grilla_productos_asociados")
        Me.grilla_productos_asociados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_productos_asociados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_productos_asociados.MultiSelect = False
        Me.grilla_productos_asociados.Name = "grilla_productos_asociados"
        Me.grilla_productos_asociados.ReadOnly = True
        Me.grilla_productos_asociados.RowHeadersVisible = False
        Me.grilla_productos_asociados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_productos_asociados.StandardTab = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lcant_prov_aso)
        Me.TabPage3.Controls.Add(Me.tbus_prov_aso)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.grilla_proveedor_asociado)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'lcant_prov_aso
        '
        resources.ApplyResources(Me.lcant_prov_aso, "lcant_prov_aso")
        Me.lcant_prov_aso.Name = "lcant_prov_aso"
        '
        'tbus_prov_aso
        '
        resources.ApplyResources(Me.tbus_prov_aso, "tbus_prov_aso")
        Me.tbus_prov_aso.Name = "tbus_prov_aso"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'grilla_proveedor_asociado
        '
        Me.grilla_proveedor_asociado.AllowUserToAddRows = False
        Me.grilla_proveedor_asociado.AllowUserToDeleteRows = False
        Me.grilla_proveedor_asociado.AllowUserToOrderColumns = True
        Me.grilla_proveedor_asociado.AllowUserToResizeRows = False
        resources.ApplyResources(Me.grilla_proveedor_asociado, "grilla_proveedor_asociado")
        Me.grilla_proveedor_asociado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_proveedor_asociado.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_proveedor_asociado.MultiSelect = False
        Me.grilla_proveedor_asociado.Name = "grilla_proveedor_asociado"
        Me.grilla_proveedor_asociado.ReadOnly = True
        Me.grilla_proveedor_asociado.RowHeadersVisible = False
        Me.grilla_proveedor_asociado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_proveedor_asociado.StandardTab = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lhistorico)
        Me.TabPage4.Controls.Add(Me.tbus_prov)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.grilla_historico)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lhistorico
        '
        resources.ApplyResources(Me.lhistorico, "lhistorico")
        Me.lhistorico.Name = "lhistorico"
        '
        'tbus_prov
        '
        resources.ApplyResources(Me.tbus_prov, "tbus_prov")
        Me.tbus_prov.Name = "tbus_prov"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'grilla_historico
        '
        Me.grilla_historico.AllowUserToAddRows = False
        Me.grilla_historico.AllowUserToDeleteRows = False
        Me.grilla_historico.AllowUserToOrderColumns = True
        Me.grilla_historico.AllowUserToResizeRows = False
        resources.ApplyResources(Me.grilla_historico, "grilla_historico")
        Me.grilla_historico.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grilla_historico.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grilla_historico.MultiSelect = False
        Me.grilla_historico.Name = "grilla_historico"
        Me.grilla_historico.ReadOnly = True
        Me.grilla_historico.RowHeadersVisible = False
        Me.grilla_historico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grilla_historico.StandardTab = True
        '
        'lbarcod
        '
        resources.ApplyResources(Me.lbarcod, "lbarcod")
        Me.lbarcod.ContextMenuStrip = Me.ContextMenuGrilla
        Me.lbarcod.Name = "lbarcod"
        Me.lbarcod.UseMnemonic = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SCC_Mini
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.printer
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton3, "ToolStripButton3")
        Me.ToolStripButton3.Name = "ToolStripButton3"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton4, "ToolStripButton4")
        Me.ToolStripButton4.Name = "ToolStripButton4"
        '
        'tpre4
        '
        resources.ApplyResources(Me.tpre4, "tpre4")
        Me.tpre4.Name = "tpre4"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'tren4
        '
        resources.ApplyResources(Me.tren4, "tren4")
        Me.tren4.Name = "tren4"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'Productos_ABM
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Tab)
        Me.Controls.Add(Me.lbarcod)
        Me.Controls.Add(Me.ltitulo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Productos_ABM"
        Me.ContextMenuGrilla.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.Tab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.pImagenTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.grilla_productos_asociados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.grilla_proveedor_asociado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.grilla_historico, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ltitulo As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuGrilla As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuContextualImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chab As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents civa As System.Windows.Forms.ComboBox
    Friend WithEvents tprecos As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tstoped As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tstocri As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tstoact As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents graf_stock As ZedGraph.ZedGraphControl
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmar As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents crub As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tcod As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tdes As System.Windows.Forms.TextBox
    Friend WithEvents tcodalt As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents tcanbul As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tcodbul As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tubi As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents tobs As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cprov As System.Windows.Forms.ComboBox
    Friend WithEvents tpre3 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tren3 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbarcod As System.Windows.Forms.Label
    Friend WithEvents tpre1 As System.Windows.Forms.TextBox
    Friend WithEvents tpre2 As System.Windows.Forms.TextBox
    Friend WithEvents tren2 As System.Windows.Forms.TextBox
    Friend WithEvents tren1 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tbus_prod_aso As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grilla_productos_asociados As System.Windows.Forms.DataGridView
    Friend WithEvents lcant_prod_aso As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents lcant_prov_aso As System.Windows.Forms.Label
    Friend WithEvents tbus_prov_aso As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grilla_proveedor_asociado As System.Windows.Forms.DataGridView
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents caler As System.Windows.Forms.CheckBox
    Friend WithEvents cman As System.Windows.Forms.CheckBox
    Friend WithEvents lhistorico As System.Windows.Forms.Label
    Friend WithEvents tbus_prov As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents grilla_historico As System.Windows.Forms.DataGridView
    Friend WithEvents crent As System.Windows.Forms.CheckBox
    Friend WithEvents EnviarAEtiquetasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mrefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ltalle As System.Windows.Forms.Label
    Friend WithEvents ctalle As System.Windows.Forms.ComboBox
    Friend WithEvents lcolor As System.Windows.Forms.Label
    Friend WithEvents ccolor As System.Windows.Forms.ComboBox
    Friend WithEvents bSubirImagen As System.Windows.Forms.Button
    Friend WithEvents pImagenTipo As System.Windows.Forms.PictureBox
    Friend WithEvents cweb As System.Windows.Forms.CheckBox
    Friend WithEvents bVerRemoto As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents crub2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents crub3 As System.Windows.Forms.ComboBox
    Friend WithEvents bEnviarWeb As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bVerStock As System.Windows.Forms.Button
    Friend WithEvents tpre4 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents tren4 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
End Class
