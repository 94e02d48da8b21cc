' Main MDI window of the application: it holds public configuration fields that other code reads
' and writes, disables the business menus on load, and opens the login dialog once it is first
' shown. Most handlers open another form through its VB default instance in one of three ways: as
' an MDI child of this window, as a free-standing modeless window brought to the front, or as a
' modal dialog, sometimes disposed afterwards. The register (caja) menus depend on
' sys_control_caja and caja_estado through ControloMenuAperturaCaja. A BackgroundWorker runs the
' expiry process for pending orders at most once per calendar day, and a tray balloon reports its
' start and its end.
Imports Microsoft.Data.Odbc

''' <summary>
''' Nearly every field is public and has no initializer, so it starts as Nothing until other code
''' assigns it. Only the fiscal and web-service fields further down begin as empty strings.
''' </summary>
Public Class inicioCentral
    'Parametros Comercio
    Public com_nombre, com_direccion, com_telefono, com_cuit As String
    Public com_host, com_host_db, com_host_usu, com_host_pas, com_sincroniza, com_empcodigo As String
    Public cod_alta_vis As String ' 0=Visualiza Cod de Alta SI=0 NO=1
    Public cod_tamanio_font As Integer ' Tamaño de fuente para impresion de Codigos de Barra
    Public cod_margen_sup As Double ' Margen superior para impresion etiq
    Public cod_margen_izq As Double ' Margen izquierdo para impresion etiq
    Public sys_cant_dec As Integer
    Public sys_cant_dias As Integer
    ''' <summary>
    ''' ControloMenuAperturaCaja compares this field against "NO" only. Any other value, including
    ''' Nothing, makes the register menus follow caja_estado.
    ''' </summary>
    Public sys_control_caja As String
    Public sys_imp_factA As String
    Public sys_imp_factB As String 'Nombre de Impresora
    Public sys_imp_Remito As String
    Public sys_can_fa As Integer
    Public sys_can_fb As Integer
    Public sys_can_rem As Integer
    Public sys_imp_fis As String  'Tipo de impresora fiscal si existe.
    Public sys_imp_port As Integer
    Public sys_val_cuit As Integer
    Public sys_talles As Integer
    Public sys_transp As Integer
    Public sys_remimg As Integer
    Public sys_can_item_fa As Integer
    Public sys_can_item_fb As Integer
    Public sys_negocio As String
    Public sys_FormaFactura As String
    Public vcompra_prov_pre As Integer

    Public seg_gen_ven As String
    Public seg_gen_enc As String
    Public seg_mas_ven As String
    Public seg_mas_enc As String

    Public seg_imp_ven As String
    Public seg_imp_enc As String

    Public seg_det_ven As String
    Public seg_det_enc As String

    Public seg_det_adm As String

    ''' <summary>
    ''' Copied into ENTREGAS_ABM.lventa.Text each time the deliveries form is opened from
    ''' SubMenuVentas.
    ''' </summary>
    Public ven_tipo As String
    Public ven_entrega As String
    Public ven_imp_ped As String  'Impresora de Pedidos
    Public ven_imp_pre As String  'Impresora de Presupuestos
    Public ven_imp_fac As String  'Impresora de Facturas
    Public ven_conserva_lista As String
    Public ven_lista1 As String
    Public ven_lista2 As String
    Public ven_lista3 As String
    Public ven_act_pre As String
    Public ven_est_def As String
    Public ven_est_dev As String
    Public ven_dias_cad As Integer
    Public ctic_imp_eti As String
    Public ctic_def As String
    Public ctic_enc_rem As String
    ''' <summary>
    ''' Tested against "ABIERTA" and "CERRADA" here. Any other value leaves the opening and closing
    ''' menu items exactly as they were.
    ''' </summary>
    Public caja_estado As String

    'Variables para Configuracion de Facturador Fiscal
    Public vCondicionAdmin As String = ""
    ''' <summary>
    ''' These fields start as empty strings rather than Nothing, so code that concatenates them or
    ''' compares them to "" works before they are configured.
    ''' </summary>
    Public vWSDL_WSAA As String = ""
    Public vWSDL_WSFE As String = ""

    Public vWSDL_CERT_PFX As String = ""
    Public vWSDL_CERT_PAS As String = ""

    Public vWSDL_PTO_VTA As String = ""

    Public com_INIACT As String = ""
    Public com_IB As String = ""

    Public vTA As String = ""
    Public vToken As String = ""
    Public vSign As String = ""

    'Parametros de Servidor
    Public BD_host, BD_host_db, BD_host_usu, BD_host_pas, BD_tipo As String

    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Se crea un formulario como hijo
        inicioLogin.MdiParent = Me
        ' Display the new form.
        inicioLogin.Show()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click

    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
    End Sub
    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        ' control de visibilidad de la barra de estado
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Layout MDI Childs as Cascade
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub
    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Layout MDI Childs as Vertical
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Layout MDI Childs as Horizontal
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Layout MDI Childs as Arrange Icons
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Not attached to a menu item by a Handles clause in this class.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        ' MdiChildren returns an array snapshot of the children, so closing each form inside the
        ' loop does not disturb the iteration.
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    Private Sub inicioCentral_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close of the main window, including the one started by
        ' SalirToolStripMenuItem. It records an exit event with the name of the logged-in user.
        Call class_ConexionODBC.CargoEventoLog("Salida del Sistema", "Salida del sistema del usuario: " & mod_declaraciones.vclass_login.NombreUsuario)
    End Sub

    Private Sub inicioCentral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This first call acts on the menu items built by the constructor. The rebuild below
        ' replaces those items with new ones in their designer state, so the call is repeated
        ' afterwards.
        Call ControloMenusInicio(False)
        ' Set before InitializeComponent runs again, so the rebuilt controls are created under the
        ' Spanish UI culture.
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("es")
        ' The constructor has already built the controls once. Clearing them first keeps the
        ' rebuilt menu and status strip from being added on top of the old ones.
        ' The MDI client goes too, so the rebuild below creates a new one (Mono keeps a cleared one).
        Me.IsMdiContainer = False
        Me.Controls.Clear()
        InitializeComponent()
        ' Needed again because InitializeComponent produced fresh menu items. Without this call
        ' the business menus would be enabled before anyone logs in.
        Call ControloMenusInicio(False)
        ' Only the date is shown, as day/month/four-digit year. It is set once at load and is not
        ' refreshed while the application stays open.
        BarraEstado_Fecha.Text = Format(Now, "dd/MM/yyyy")
    End Sub
    ''' <summary>
    ''' Truth table: with sys_control_caja "NO", both items are disabled. Otherwise, with
    ''' caja_estado "ABIERTA", only Cierre is enabled; with "CERRADA", only Apertura is enabled. For
    ''' example, "SI" with "ABIERTA" gives Apertura off and Cierre on. An unexpected caja_estado
    ''' leaves both items unchanged.
    ''' </summary>
    Public Sub ControloMenuAperturaCaja()
        If sys_control_caja = "NO" Then
            SubMenuAperturaCaja.Enabled = False
            SubMenuCierreCaja.Enabled = False
        Else
            If caja_estado = "ABIERTA" Then
                SubMenuAperturaCaja.Enabled = False
                SubMenuCierreCaja.Enabled = True
            End If
            If caja_estado = "CERRADA" Then
                SubMenuAperturaCaja.Enabled = True
                SubMenuCierreCaja.Enabled = False
            End If
        End If
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call class_ConexionODBC.CrearConexion()

    End Sub

    Private Sub inicioCentral_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' ShowDialog blocks here until the login window closes. Menus stay disabled from Load
        ' until something calls ControloMenusInicio(True).
        inicioLogin.ShowDialog()
        ' Disposing the default instance means the next access to inicioLogin, for example from
        ' MenuInicioSesion, creates a new form in its initial state.
        inicioLogin.Dispose()
        ' Refreshes the alert button text after login, when the session user is known.
        LIBRERIAS.ALERTAS_TEXTO_BOTON(menuAlerta)
    End Sub

    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarraEstado_USER.Click

    End Sub

    Private Sub leerUnDato()
        ' The ? placeholder is positional in ODBC. The parameter name given below is only a label;
        ' the order in which parameters are added decides the binding.
        Dim sql As String = "SELECT * from usuarios where usu_nombre = ? "
        Dim command As New OdbcCommand(sql, class_ConexionODBC.CONN)
        command.Parameters.Add(New OdbcParameter("usu_nombre", mod_declaraciones.vclass_login.NombreUsuario))
        Dim reader As OdbcDataReader = command.ExecuteReader()
        If reader.Read() Then
            ' Shows column index 3 of the first matching row only. Rows after the first are
            ' ignored.
            MsgBox(reader.GetString(3))
        End If
        reader.Close()
    End Sub

    Private Sub MenuInicioSesion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInicioSesion.Click
        ' Creo un nuevo entorno de Inicio de Sesion
        inicioLogin.MdiParent = Me
        inicioLogin.Show()
    End Sub

    Private Sub AdminUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminUsuariosToolStripMenuItem.Click
        Usuarios_ABM.MdiParent = Me
        Usuarios_ABM.Show()
    End Sub

    Private Sub ABMItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABMItemToolStripMenuItem.Click
        rubros_ABM.MdiParent = Me
        rubros_ABM.Show()
    End Sub


    Private Sub PrueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioClaveToolStripMenuItem.Click
        Usuarios_PASS.MdiParent = Me
        Usuarios_PASS.Show()
    End Sub

    Private Sub ABMItem3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABMItem3ToolStripMenuItem.Click
        IVA_Tipos.MdiParent = Me
        ' WindowState is forced back to Normal before Show, so a previously maximized or minimized
        ' instance reopens at its normal size.
        IVA_Tipos.WindowState = FormWindowState.Normal
        IVA_Tipos.Show()

    End Sub

    Private Sub ConfiguracionDelSistemaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionDelSistemaToolStripMenuItem.Click
        ' Modal: the main window is blocked until the configuration dialog closes. Dispose then
        ' makes the next opening start from a new instance.
        Configuracion_ABM.ShowDialog()
        Configuracion_ABM.Dispose()
    End Sub

    Private Sub SucesosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SucesosToolStripMenuItem.Click
        Logs_LIST.MdiParent = Me
        Logs_LIST.WindowState = FormWindowState.Maximized
        Logs_LIST.Show()
    End Sub

    Private Sub MarcasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcasToolStripMenuItem.Click
        Marcas_ABM.MdiParent = Me
        Marcas_ABM.Show()
    End Sub

    Private Sub BusquedaDeProveedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BusquedaDeProveedoresToolStripMenuItem.Click
        ' Modeless and not an MDI child. If the search form is already open, Show leaves it as it
        ' is and Focus brings it to the front.
        Proveedores_BUS.Show()
        Proveedores_BUS.Focus()
    End Sub

    Private Sub NuevoProveedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoProveedorToolStripMenuItem.Click
        Proveedores_ABM.Show()
        Proveedores_ABM.Focus()
    End Sub

    Private Sub AltaDeProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubProductoAlta.Click
        Productos_ABM.Show()
        Productos_ABM.Focus()
    End Sub

    Private Sub BuscarProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubProductoBuscar.Click
        Productos_BUS.Show()
        Productos_BUS.Focus()
    End Sub

    Private Sub ModificacionMasivaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SubProductoModificacionMasiva.Click
        Productos_MOD.MdiParent = Me
        ' Opened as a maximized MDI child so it fills the client area of this window.
        Productos_MOD.WindowState = FormWindowState.Maximized
        Productos_MOD.Show()
    End Sub
    ''' <summary>
    ''' Enables or disables the business menus, the alert button, password change and SubMenuGestion
    ''' together. Items not listed here, such as session start and exit, are not touched and stay
    ''' usable before login.
    ''' </summary>
    Public Sub ControloMenusInicio(ByVal unBool As Boolean)
        ProductosMenu.Enabled = unBool
        ProveedoresMenu.Enabled = unBool
        ConfiguracionesMenu.Enabled = unBool
        ClientesToolStripMenuItem.Enabled = unBool
        GestionMenu.Enabled = unBool
        VendedoresMenu.Enabled = unBool
        InformesToolStripMenuItem.Enabled = unBool
        menuAlerta.Enabled = unBool
        CambioClaveToolStripMenuItem.Enabled = unBool
        SubMenuGestion.Enabled = unBool
    End Sub

    Private Sub SalirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripMenuItem.Click
        ' Close raises FormClosing, which writes the exit log entry, before Dispose runs.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GestionDePedidosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuGestionDePedidos.Click
        Proveedores_PED.MdiParent = Me
        Proveedores_PED.WindowState = FormWindowState.Maximized
        Proveedores_PED.Show()
    End Sub

    Private Sub ListadoDePedidosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDePedidosToolStripMenuItem.Click
        Proveedores_PED_LIST.Show()
    End Sub

    Private Sub ComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComprasToolStripMenuItem.Click
        Proveedores_COMPRAS.MdiParent = Me
        Proveedores_COMPRAS.WindowState = FormWindowState.Maximized
        Proveedores_COMPRAS.Show()
    End Sub

    Private Sub FormasDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormasDePagoToolStripMenuItem.Click
        Formas_Pago_ABM.MdiParent = Me
        Formas_Pago_ABM.Show()
    End Sub

    Private Sub NuevoCliente_MENU(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoClienteToolStripMenuItem.Click
        Clientes_ABM.Show()
        Clientes_ABM.Focus()
    End Sub

    Private Sub BuscarClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarClientesToolStripMenuItem.Click
        ' The flag is set before Show, so it is already in place when the search form is
        ' displayed.
        Clientes_BUS.vedicion_cliente = True
        Clientes_BUS.Show()
        Clientes_BUS.Focus()
    End Sub

    Private Sub VentasToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuVentas.Click
        ' Passes the configured sale type to the deliveries form through its label before the form
        ' is shown.
        ENTREGAS_ABM.lventa.Text = ven_tipo
        ENTREGAS_ABM.Show()
        ENTREGAS_ABM.Focus()
    End Sub

    Private Sub SubMenuPuntoDeVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuPuntoDeVenta.Click
        VENTAS_ABM.Show()
        VENTAS_ABM.Focus()
    End Sub

    Private Sub AperturaCajaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuAperturaCaja.Click
        'Valido que no haya una caja abierta..
        Call LIBRERIAS.RecuperoConf_Caja()
        If caja_estado = "ABIERTA" Then
            MsgBox("La caja se encuentra abierta", MsgBoxStyle.Critical, "ATENCION")
            ' The menu item was enabled even though the register is already open, so the enables
            ' are realigned with the current state before leaving.
            Call Me.ControloMenuAperturaCaja()
            Exit Sub
        End If
        ' Opening goes through a modal dialog, disposed afterwards so the next opening starts
        ' clean.
        Caja_Apertura.ShowDialog()
        Caja_Apertura.Dispose()
    End Sub

    Private Sub CierreDeCajaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuCierreCaja.Click
        ' The same re-check pattern as the opening handler, mirrored for a register that is
        ' already closed.
        Call LIBRERIAS.RecuperoConf_Caja()
        If caja_estado = "CERRADA" Then
            MsgBox("La caja ya se encuentra cerrada", MsgBoxStyle.Critical, "ATENCION")
            Call Me.ControloMenuAperturaCaja()
            Exit Sub
        End If

        ' Closing goes through a modal dialog, disposed afterwards so the next closing starts
        ' clean.
        Caja_Cierre.ShowDialog()
        Caja_Cierre.Dispose()
    End Sub

    Private Sub InformeDeStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeStockToolStripMenuItem.Click
        Productos_INF_STOCK.Show()

    End Sub

    Private Sub minforme_ventas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minforme_ventas.Click
        Ventas_LIST.Show()
    End Sub

    Private Sub ListasDePreciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubProductoListaPrecios.Click
        Productos_LIST_PRECIOS.Show()
    End Sub

    Private Sub InformeDeCierreDeCajaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenu_InfCierreCaja.Click
        Caja_LIST.Show()
    End Sub

    Private Sub EliminarVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuGestion.Click
        Ventas_GESTION.Show()
        Ventas_GESTION.Focus()
    End Sub

    Private Sub InformeDeMovimientosDeCajaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenu_InfMov_Caja.Click
        Ventas_MOVIM_CAJA_LIST.Show()
    End Sub

    Private Sub LocalidadesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LocalidadesToolStripMenuItem.Click
        Localidades_ABM.MdiParent = Me
        Localidades_ABM.Show()
    End Sub

    Private Sub ImportarProductosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubProductoImportar.Click
        Productos_IMPORT_INV.Show()
    End Sub


    Private Sub ConfiguracionFacturaBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionFacturaBToolStripMenuItem.Click
        Configuracion_FactB.MdiParent = Me
        Configuracion_FactB.Show()
    End Sub

    Private Sub ListadoDeClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeClientesToolStripMenuItem.Click
        Clientes_LIST.Show()
    End Sub

    Private Sub ConfiguracionFacturaAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracionFacturaAToolStripMenuItem.Click
        Configuracion_FactA.MdiParent = Me
        Configuracion_FactA.Show()
    End Sub

    Private Sub ListadoDeContactosTelefonicosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeContactosTelefonicosToolStripMenuItem.Click
        Clientes_LIST_TEL.Show()
    End Sub

    Private Sub InformeDeStockValorizadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeStockValorizadoToolStripMenuItem.Click
        Productos_LIST_VALORIZADO.Show()
    End Sub

    Private Sub ListadoDeVentasDetalladoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeVentasDetalladoToolStripMenuItem.Click
        Ventas_LIST_DET.Show()
    End Sub

    Private Sub EtiquetasParaGondolaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubProductosEtiquetas.Click
        Productos_LIST_BARRAS.Show()
    End Sub

    Private Sub CierreZToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CierreZToolStripMenuItem.Click

        ' MessageBox.Show returns a DialogResult, which is stored in a MsgBoxResult variable.
        ' DialogResult.Yes and MsgBoxResult.Yes share the value 6, so the test below matches a Yes
        ' answer.
        Dim dialogResult As New MsgBoxResult()

        ' Display the MessageBox
        dialogResult = MessageBox.Show("Esta seguro que desea efectuar el Cierre Z?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If dialogResult = MsgBoxResult.Yes Then
            ' Runs only after an explicit Yes. Any other answer, including closing the box, skips
            ' the closing.
            Call LIBRERIA_FISCAL_HASAR.CierreZ_HASAR()
        End If

    End Sub

    Private Sub ListadoDeVentasFiscalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeVentasFiscalToolStripMenuItem.Click
        Ventas_FISCAL_LIST.Show()
    End Sub

    Private Sub ListadoDeComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeComprasToolStripMenuItem.Click
        Proveedores_COMPRAS_LIST.Show()
    End Sub

    Private Sub LiquidacionDeVendedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Ventas_LIQUIDACION.Show()
    End Sub

    Private Sub GestionDeVendedoresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestionDeVendedoresToolStripMenuItem.Click
        Vendedores_ABM.MdiParent = Me
        Vendedores_ABM.Show()
    End Sub


    Private Sub LibroIVAComprasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LibroIVAComprasToolStripMenuItem.Click
        Proveedores_LIBRO_IVA_COMPRAS.Show()

    End Sub

    Private Sub ListadoDeProductosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDeProductosToolStripMenuItem.Click
        Productos_EXPORT.Show()
    End Sub

    Private Sub CierreZToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuCierre2.Click
        ' Same confirmation and call as CierreZToolStripMenuItem_Click, reached from the
        ' SubMenuCierre2 entry.
        Dim dialogResult As New MsgBoxResult()

        ' Display the MessageBox
        dialogResult = MessageBox.Show("Esta seguro que desea efectuar el Cierre Z?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        If dialogResult = MsgBoxResult.Yes Then
            Call LIBRERIA_FISCAL_HASAR.CierreZ_HASAR()
        End If
    End Sub

    Private Sub GeneracionDeEtiquetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneracionDeEtiquetasToolStripMenuItem.Click
        Productos_GESTION_ETIQUETAS.Show()
    End Sub

    Private Sub SubMenuEstadoCuentaClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuEstadoCuentaClientes.Click
        Clientes_INFORME_CUENTA.Show()
    End Sub

    Private Sub DetalleDeGastosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetalleDeGastosToolStripMenuItem.Click
        Gastos_Detalle_ABM.MdiParent = Me
        Gastos_Detalle_ABM.Show()
    End Sub

    Private Sub MovimientosEconomicosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovimientosEconomicosToolStripMenuItem.Click
        Movimientos_ECONOMICOS.MdiParent = Me
        Movimientos_ECONOMICOS.Show()
    End Sub

    Private Sub CargaDeGastosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CargaDeGastosToolStripMenuItem.Click
        ' An expense outside the register, as the GASTOS frame of Movimientos_ECONOMICOS records it.
        Ventas_Carga_Gastos.ShowDialog()
        ' Disposed after the modal closes so each expense entry starts from a new form.
        Ventas_Carga_Gastos.Dispose()
    End Sub


    Private Sub InformeDeProductosVendidosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeProductosVendidosToolStripMenuItem.Click
        Ventas_RANKING_PRODUCTOS.MdiParent = Me
        Ventas_RANKING_PRODUCTOS.Show()
    End Sub

    Private Sub GananciaPorProveedorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GananciaPorProveedorToolStripMenuItem.Click
        Ventas_GANANCIA_PROVEEDOR.MdiParent = Me
        Ventas_GANANCIA_PROVEEDOR.Show()
    End Sub

    Private Sub InformeDeGananciaPorRubroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeGananciaPorRubroToolStripMenuItem.Click
        Ventas_GANANCIA_RUBRO.MdiParent = Me
        Ventas_GANANCIA_RUBRO.Show()
    End Sub

    Private Sub InformeDeGananciaPorMarcasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeGananciaPorMarcasToolStripMenuItem.Click
        Ventas_GANANCIA_MARCAS.MdiParent = Me
        Ventas_GANANCIA_MARCAS.Show()
    End Sub

    Private Sub ListadoDePresupuestosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListadoDePresupuestosToolStripMenuItem.Click
        Ventas_PRESUP.MdiParent = Me
        Ventas_PRESUP.Show()
    End Sub

    Private Sub EliminacionMasivaDeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuEliminacionMasiva.Click
        ' Eliminacion Masiva de Registros en Inventario
        Productos_ELIMINACION_MASIVA.ShowDialog()
    End Sub

    Private Sub SubMenuTalles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuTalles.Click
        ' Modal, without a Dispose call, so the same default instance and its state are reused the
        ' next time it is opened.
        talles_ABM.ShowDialog()
    End Sub

    Private Sub SubMenuColores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuColores.Click
        colores_ABM.ShowDialog()
    End Sub

    Private Sub SubMenuTransportistas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuTransportistas.Click
        Transportistas_ABM.ShowDialog()
    End Sub

    Private Sub SubMenuBanco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuBanco.Click
        bancos_ABM.ShowDialog()
    End Sub

    Private Sub SubMenuCheques_Bus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuCheques_Bus.Click
        Cheques_Bus.Show()
    End Sub

    Private Sub SubMenuCheques_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubMenuCheques.Click
        CHEQUES_ABM.Show()
        CHEQUES_ABM.Focus()
    End Sub

    Private Sub InformeDeMovimientosDeStockToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeMovimientosDeStockToolStripMenuItem.Click
        Informe_Stock_MOV.Show()
    End Sub

    Private Sub SubRubrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SUB_Rubros_ABM.MdiParent = Me
        SUB_Rubros_ABM.Show()
    End Sub


    Private Sub mimp_pagofacil_CONF_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mimp_pagofacil_CONF.Click
        Pagos_IMPORT_PAGOFACIL.Show()
        Pagos_IMPORT_PAGOFACIL.Focus()
    End Sub

    Private Sub mListPagosImportadosPAGOFACIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mListPagosImportadosPAGOFACIL.Click
        PAGOS_IMORT_LIST_RAPIPAGO.Show()

    End Sub

    Private Sub InformeDeVentasPorFechaDeCaducidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformeDeVentasPorFechaDeCaducidadToolStripMenuItem.Click
        Ventas_LIST_CADUCIDAD.Show()
    End Sub

#Region "BackGround Anular Caducidad"
    Public Sub InicioProceso()
        ' Format then CDate reduces Now to today's date with no time part. The worker starts only
        ' when the last recorded expiry run is earlier than today. Example: if the last run was
        ' yesterday, the worker starts; DoWork stamps today's date, and a later call on the same
        ' day compares today with today and does nothing.
        If class_ConexionRemota.Fecha_Ultima_Actualizacion_CAD() < CDate(Format(Now, "dd/MM/yyyy")) Then
            ' RunWorkerAsync throws InvalidOperationException if the worker is still busy, so this
            ' start depends on the date check having already blocked a second run on the same day.
            BackgroundWorker1.RunWorkerAsync() 'iniciamos el evento
        End If

    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The previous run date is read before the UPDATE below overwrites it, because
        ' ProcesoCaduca needs that old date and not today's.
        Dim ultima_act As Date = class_ConexionRemota.Fecha_Ultima_Actualizacion_CAD() 'Devuelve la cadena, esta es la fecha de la ultima ves que se hizo una actualizacion.
        'Implementamos una actualización temprana para evitar procesos disparados al mismo tiempo
        Dim update As New OdbcCommand
        update.Connection = class_ConexionODBC.CONN
        ' The date is written into the SQL text as yyyy-MM-dd. The statement has no WHERE clause,
        ' so it stamps every row of conf_sistema.
        update.CommandText = "UPDATE conf_sistema SET cad_ult_act='" & Format(Now, "yyyy-MM-dd") & "'  "
        ' The stamp is written before the expiry work starts, so a second InicioProceso that runs
        ' while this one is still working already sees today's date and does not start again.
        update.ExecuteNonQuery()

        'fin actualizacion temprana

        NotifyCentral.Icon = SystemIcons.Application
        NotifyCentral.BalloonTipTitle = "Inicio de Proceso Automatizado"
        ' The count is queried before ProcesoCaduca runs, so the balloon announces how many orders
        ' are about to expire, not how many actually did.
        NotifyCentral.BalloonTipText = "Se enviaran " & class_ConexionRemota.Cantidad_de_Registros_a_Caducar().ToString & " pedidos al estado de Caducados." & vbCrLf & vbCrLf & "Se restaurará el stock automaticamente"
        NotifyCentral.BalloonTipIcon = ToolTipIcon.Info
        NotifyCentral.Visible = True
        ' The balloon timeout is given in milliseconds, here 10 seconds; the finish balloon below
        ' asks for 30.
        NotifyCentral.ShowBalloonTip(10000)



        ' The long-running expiry step, run on the worker's thread so the main window stays
        ' responsive meanwhile.
        class_ConexionRemota.ProcesoCaduca(ultima_act)


    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Raised once DoWork returns, including when it ends with an exception; this handler does
        ' not inspect e.Error.
        NotifyCentral.Visible = True
        NotifyCentral.Icon = SystemIcons.Application
        NotifyCentral.BalloonTipTitle = "Finalizacion de Proceso Automatizado"
        NotifyCentral.BalloonTipText = "Se ha devuelto el Stock de todos los Pedidos Caducados a la fecha"
        NotifyCentral.BalloonTipIcon = ToolTipIcon.Info
        NotifyCentral.ShowBalloonTip(30000)
    End Sub
    Private Sub NotifyCentral_BalloonTipClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyCentral.BalloonTipClosed, NotifyCentral.BalloonTipClicked
        ' The tray icon is hidden only after the finish balloon closes or is clicked. The start
        ' balloon leaves the icon visible, so it stays in the tray for the whole run.
        If NotifyCentral.BalloonTipTitle = "Finalizacion de Proceso Automatizado" Then NotifyCentral.Visible = False
    End Sub
#End Region

    Private Sub NegociosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NegociosToolStripMenuItem.Click
        Negocios_ABM.ShowDialog()
    End Sub


    Private Sub CargaDeTarjetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CargaDeTarjetasToolStripMenuItem.Click
        Tarjetas_ABM.ShowDialog()
    End Sub

    Private Sub menuAlerta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAlerta.Click
        ' Modal list of alerts. The alert button itself is enabled only through
        ' ControloMenusInicio.
        ALERTAS_LIST.ShowDialog()
    End Sub

    Private Sub menuImportarClientes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImportarClientes.Click
        Clientes_IMPORT.ShowDialog()
        ' Disposed after the modal import closes so the next import starts from a new form.
        Clientes_IMPORT.Dispose()
    End Sub

    Private Sub ImportarProductosConPreciosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarProductosConPreciosToolStripMenuItem.Click
        Productos_IMPORT.Show()

    End Sub

    Private Sub SucesosRemotosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SucesosRemotosToolStripMenuItem.Click
        ' Modal and not disposed, so later openings reuse the same default instance.
        SUCESOS_REMOTO_LIST.ShowDialog()
    End Sub
End Class
