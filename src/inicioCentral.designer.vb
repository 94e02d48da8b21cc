<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inicioCentral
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inicioCentral))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.GestionMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuAperturaCaja = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuCierreCaja = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.SubMenuVentas = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuPuntoDeVenta = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.SubMenuGestion = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuCierre2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuEstadoCuentaClientes = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.SubMenuCheques = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuCheques_Bus = New System.Windows.Forms.ToolStripMenuItem
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuInicioSesion = New System.Windows.Forms.ToolStripMenuItem
        Me.CambioClaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductosMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SubProductoAlta = New System.Windows.Forms.ToolStripMenuItem
        Me.SubProductoBuscar = New System.Windows.Forms.ToolStripMenuItem
        Me.SubProductoModificacionMasiva = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuEliminacionMasiva = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.SubProductoImportar = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportarProductosConPreciosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeProductosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.SubProductoListaPrecios = New System.Windows.Forms.ToolStripMenuItem
        Me.SubProductosEtiquetas = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.GeneracionDeEtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuscarClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeClientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeContactosTelefonicosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mLineaSeparador20 = New System.Windows.Forms.ToolStripSeparator
        Me.mimp_pagofacil_CONF = New System.Windows.Forms.ToolStripMenuItem
        Me.mListPagosImportadosPAGOFACIL = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.menuImportarClientes = New System.Windows.Forms.ToolStripMenuItem
        Me.InformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.minforme_ventas = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeVentasDetalladoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformeDeVentasPorFechaDeCaducidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDePresupuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.SubMenu_InfCierreCaja = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenu_InfMov_Caja = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.InformeDeStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformeDeStockValorizadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformeDeProductosVendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformeDeMovimientosDeStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GananciaPorProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformeDeGananciaPorRubroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformeDeGananciaPorMarcasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.CierreZToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeVentasFiscalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.MovimientosEconomicosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CargaDeGastosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProveedoresMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.BusquedaDeProveedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.SubMenuGestionDePedidos = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDePedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LibroIVAComprasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VendedoresMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.GestionDeVendedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionesMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionDelSistemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionFacturaAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionFacturaBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AdminUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABMItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABMItem3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormasDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CargaDeTarjetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MarcasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetalleDeGastosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuTalles = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuColores = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuTransportistas = New System.Windows.Forms.ToolStripMenuItem
        Me.SubMenuBanco = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalidadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NegociosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.SucesosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.menuAlerta = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BarraEstado_Fecha = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.BarraEstado_CONN = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BarraEstado_USER = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.NotifyCentral = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.SucesosRemotosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestionMenu, Me.FileMenu, Me.ProductosMenu, Me.ClientesToolStripMenuItem, Me.InformesToolStripMenuItem, Me.ProveedoresMenu, Me.VendedoresMenu, Me.ConfiguracionesMenu, Me.ViewMenu, Me.EditMenu, Me.menuAlerta, Me.ToolStripMenuItem1})
        resources.ApplyResources(Me.MenuStrip, "MenuStrip")
        Me.MenuStrip.Name = "MenuStrip"
        '
        'GestionMenu
        '
        Me.GestionMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubMenuAperturaCaja, Me.SubMenuCierreCaja, Me.ToolStripSeparator12, Me.SubMenuVentas, Me.SubMenuPuntoDeVenta, Me.ToolStripSeparator19, Me.SubMenuGestion, Me.SubMenuCierre2, Me.SubMenuEstadoCuentaClientes, Me.ToolStripSeparator13, Me.SubMenuCheques, Me.SubMenuCheques_Bus})
        Me.GestionMenu.Name = "GestionMenu"
        resources.ApplyResources(Me.GestionMenu, "GestionMenu")
        '
        'SubMenuAperturaCaja
        '
        Me.SubMenuAperturaCaja.Image = My.Resources.Resources.caja_abrir
        Me.SubMenuAperturaCaja.Name = "SubMenuAperturaCaja"
        resources.ApplyResources(Me.SubMenuAperturaCaja, "SubMenuAperturaCaja")
        '
        'SubMenuCierreCaja
        '
        Me.SubMenuCierreCaja.Image = My.Resources.Resources.caja_cerrar
        Me.SubMenuCierreCaja.Name = "SubMenuCierreCaja"
        resources.ApplyResources(Me.SubMenuCierreCaja, "SubMenuCierreCaja")
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        resources.ApplyResources(Me.ToolStripSeparator12, "ToolStripSeparator12")
        '
        'SubMenuVentas
        '
        Me.SubMenuVentas.Image = My.Resources.Resources.ventas
        Me.SubMenuVentas.Name = "SubMenuVentas"
        resources.ApplyResources(Me.SubMenuVentas, "SubMenuVentas")
        '
        'SubMenuPuntoDeVenta
        '
        Me.SubMenuPuntoDeVenta.Image = My.Resources.Resources.ventas
        Me.SubMenuPuntoDeVenta.Name = "SubMenuPuntoDeVenta"
        resources.ApplyResources(Me.SubMenuPuntoDeVenta, "SubMenuPuntoDeVenta")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'SubMenuGestion
        '
        Me.SubMenuGestion.Image = My.Resources.Resources.eye
        Me.SubMenuGestion.Name = "SubMenuGestion"
        resources.ApplyResources(Me.SubMenuGestion, "SubMenuGestion")
        '
        'SubMenuCierre2
        '
        Me.SubMenuCierre2.Image = My.Resources.Resources.z
        Me.SubMenuCierre2.Name = "SubMenuCierre2"
        resources.ApplyResources(Me.SubMenuCierre2, "SubMenuCierre2")
        '
        'SubMenuEstadoCuentaClientes
        '
        Me.SubMenuEstadoCuentaClientes.Image = My.Resources.Resources.Account
        Me.SubMenuEstadoCuentaClientes.Name = "SubMenuEstadoCuentaClientes"
        resources.ApplyResources(Me.SubMenuEstadoCuentaClientes, "SubMenuEstadoCuentaClientes")
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        resources.ApplyResources(Me.ToolStripSeparator13, "ToolStripSeparator13")
        '
        'SubMenuCheques
        '
        Me.SubMenuCheques.Image = My.Resources.Resources.cheq_ico
        Me.SubMenuCheques.Name = "SubMenuCheques"
        resources.ApplyResources(Me.SubMenuCheques, "SubMenuCheques")
        '
        'SubMenuCheques_Bus
        '
        Me.SubMenuCheques_Bus.Image = My.Resources.Resources.busca_icon2
        Me.SubMenuCheques_Bus.Name = "SubMenuCheques_Bus"
        resources.ApplyResources(Me.SubMenuCheques_Bus, "SubMenuCheques_Bus")
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuInicioSesion, Me.CambioClaveToolStripMenuItem, Me.SalirToolStripMenuItem})
        resources.ApplyResources(Me.FileMenu, "FileMenu")
        Me.FileMenu.Name = "FileMenu"
        '
        'MenuInicioSesion
        '
        Me.MenuInicioSesion.Image = My.Resources.Resources.users
        Me.MenuInicioSesion.Name = "MenuInicioSesion"
        resources.ApplyResources(Me.MenuInicioSesion, "MenuInicioSesion")
        '
        'CambioClaveToolStripMenuItem
        '
        Me.CambioClaveToolStripMenuItem.Image = My.Resources.Resources.key2
        Me.CambioClaveToolStripMenuItem.Name = "CambioClaveToolStripMenuItem"
        resources.ApplyResources(Me.CambioClaveToolStripMenuItem, "CambioClaveToolStripMenuItem")
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Image = My.Resources.Resources.salir
        Me.SalirToolStripMenuItem.Name = "SalirToolStripMenuItem"
        resources.ApplyResources(Me.SalirToolStripMenuItem, "SalirToolStripMenuItem")
        '
        'ProductosMenu
        '
        Me.ProductosMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SubProductoAlta, Me.SubProductoBuscar, Me.SubProductoModificacionMasiva, Me.SubMenuEliminacionMasiva, Me.ToolStripSeparator11, Me.SubProductoImportar, Me.ImportarProductosConPreciosToolStripMenuItem, Me.ListadoDeProductosToolStripMenuItem, Me.ToolStripMenuItem2, Me.SubProductoListaPrecios, Me.SubProductosEtiquetas, Me.ToolStripSeparator17, Me.GeneracionDeEtiquetasToolStripMenuItem})
        Me.ProductosMenu.Name = "ProductosMenu"
        resources.ApplyResources(Me.ProductosMenu, "ProductosMenu")
        '
        'SubProductoAlta
        '
        Me.SubProductoAlta.Image = My.Resources.Resources.altaprod
        Me.SubProductoAlta.Name = "SubProductoAlta"
        resources.ApplyResources(Me.SubProductoAlta, "SubProductoAlta")
        '
        'SubProductoBuscar
        '
        Me.SubProductoBuscar.Image = My.Resources.Resources.busca
        Me.SubProductoBuscar.Name = "SubProductoBuscar"
        resources.ApplyResources(Me.SubProductoBuscar, "SubProductoBuscar")
        '
        'SubProductoModificacionMasiva
        '
        Me.SubProductoModificacionMasiva.Image = My.Resources.Resources.update
        Me.SubProductoModificacionMasiva.Name = "SubProductoModificacionMasiva"
        resources.ApplyResources(Me.SubProductoModificacionMasiva, "SubProductoModificacionMasiva")
        '
        'SubMenuEliminacionMasiva
        '
        Me.SubMenuEliminacionMasiva.Image = My.Resources.Resources.data_error
        Me.SubMenuEliminacionMasiva.Name = "SubMenuEliminacionMasiva"
        resources.ApplyResources(Me.SubMenuEliminacionMasiva, "SubMenuEliminacionMasiva")
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        resources.ApplyResources(Me.ToolStripSeparator11, "ToolStripSeparator11")
        '
        'SubProductoImportar
        '
        Me.SubProductoImportar.Image = My.Resources.Resources.prod_imp
        Me.SubProductoImportar.Name = "SubProductoImportar"
        resources.ApplyResources(Me.SubProductoImportar, "SubProductoImportar")
        '
        'ImportarProductosConPreciosToolStripMenuItem
        '
        Me.ImportarProductosConPreciosToolStripMenuItem.Name = "ImportarProductosConPreciosToolStripMenuItem"
        resources.ApplyResources(Me.ImportarProductosConPreciosToolStripMenuItem, "ImportarProductosConPreciosToolStripMenuItem")
        '
        'ListadoDeProductosToolStripMenuItem
        '
        Me.ListadoDeProductosToolStripMenuItem.Image = My.Resources.Resources.excel1
        Me.ListadoDeProductosToolStripMenuItem.Name = "ListadoDeProductosToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDeProductosToolStripMenuItem, "ListadoDeProductosToolStripMenuItem")
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        resources.ApplyResources(Me.ToolStripMenuItem2, "ToolStripMenuItem2")
        '
        'SubProductoListaPrecios
        '
        Me.SubProductoListaPrecios.Image = My.Resources.Resources.etiqueta_dondola
        Me.SubProductoListaPrecios.Name = "SubProductoListaPrecios"
        resources.ApplyResources(Me.SubProductoListaPrecios, "SubProductoListaPrecios")
        '
        'SubProductosEtiquetas
        '
        Me.SubProductosEtiquetas.Image = My.Resources.Resources.barcode
        Me.SubProductosEtiquetas.Name = "SubProductosEtiquetas"
        resources.ApplyResources(Me.SubProductosEtiquetas, "SubProductosEtiquetas")
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'GeneracionDeEtiquetasToolStripMenuItem
        '
        Me.GeneracionDeEtiquetasToolStripMenuItem.Image = My.Resources.Resources.barcodePrinter
        Me.GeneracionDeEtiquetasToolStripMenuItem.Name = "GeneracionDeEtiquetasToolStripMenuItem"
        resources.ApplyResources(Me.GeneracionDeEtiquetasToolStripMenuItem, "GeneracionDeEtiquetasToolStripMenuItem")
        '
        'ClientesToolStripMenuItem
        '
        Me.ClientesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoClienteToolStripMenuItem, Me.BuscarClientesToolStripMenuItem, Me.ListadoDeClientesToolStripMenuItem, Me.ListadoDeContactosTelefonicosToolStripMenuItem, Me.mLineaSeparador20, Me.mimp_pagofacil_CONF, Me.mListPagosImportadosPAGOFACIL, Me.ToolStripSeparator20, Me.menuImportarClientes})
        Me.ClientesToolStripMenuItem.Name = "ClientesToolStripMenuItem"
        resources.ApplyResources(Me.ClientesToolStripMenuItem, "ClientesToolStripMenuItem")
        '
        'NuevoClienteToolStripMenuItem
        '
        Me.NuevoClienteToolStripMenuItem.Image = My.Resources.Resources.clientes
        Me.NuevoClienteToolStripMenuItem.Name = "NuevoClienteToolStripMenuItem"
        resources.ApplyResources(Me.NuevoClienteToolStripMenuItem, "NuevoClienteToolStripMenuItem")
        '
        'BuscarClientesToolStripMenuItem
        '
        Me.BuscarClientesToolStripMenuItem.Image = My.Resources.Resources.view
        Me.BuscarClientesToolStripMenuItem.Name = "BuscarClientesToolStripMenuItem"
        resources.ApplyResources(Me.BuscarClientesToolStripMenuItem, "BuscarClientesToolStripMenuItem")
        '
        'ListadoDeClientesToolStripMenuItem
        '
        Me.ListadoDeClientesToolStripMenuItem.Image = My.Resources.Resources.list_
        Me.ListadoDeClientesToolStripMenuItem.Name = "ListadoDeClientesToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDeClientesToolStripMenuItem, "ListadoDeClientesToolStripMenuItem")
        '
        'ListadoDeContactosTelefonicosToolStripMenuItem
        '
        Me.ListadoDeContactosTelefonicosToolStripMenuItem.Image = My.Resources.Resources.telefono_24px
        Me.ListadoDeContactosTelefonicosToolStripMenuItem.Name = "ListadoDeContactosTelefonicosToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDeContactosTelefonicosToolStripMenuItem, "ListadoDeContactosTelefonicosToolStripMenuItem")
        '
        'mLineaSeparador20
        '
        Me.mLineaSeparador20.Name = "mLineaSeparador20"
        resources.ApplyResources(Me.mLineaSeparador20, "mLineaSeparador20")
        '
        'mimp_pagofacil_CONF
        '
        Me.mimp_pagofacil_CONF.Image = My.Resources.Resources.pagofacil
        Me.mimp_pagofacil_CONF.Name = "mimp_pagofacil_CONF"
        resources.ApplyResources(Me.mimp_pagofacil_CONF, "mimp_pagofacil_CONF")
        '
        'mListPagosImportadosPAGOFACIL
        '
        Me.mListPagosImportadosPAGOFACIL.Image = My.Resources.Resources.list_04
        Me.mListPagosImportadosPAGOFACIL.Name = "mListPagosImportadosPAGOFACIL"
        resources.ApplyResources(Me.mListPagosImportadosPAGOFACIL, "mListPagosImportadosPAGOFACIL")
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'menuImportarClientes
        '
        Me.menuImportarClientes.Image = My.Resources.Resources.data
        Me.menuImportarClientes.Name = "menuImportarClientes"
        resources.ApplyResources(Me.menuImportarClientes, "menuImportarClientes")
        '
        'InformesToolStripMenuItem
        '
        Me.InformesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.minforme_ventas, Me.ListadoDeVentasDetalladoToolStripMenuItem, Me.InformeDeVentasPorFechaDeCaducidadToolStripMenuItem, Me.ListadoDePresupuestosToolStripMenuItem, Me.ToolStripSeparator15, Me.SubMenu_InfCierreCaja, Me.SubMenu_InfMov_Caja, Me.ToolStripSeparator14, Me.InformeDeStockToolStripMenuItem, Me.InformeDeStockValorizadoToolStripMenuItem, Me.InformeDeProductosVendidosToolStripMenuItem, Me.InformeDeMovimientosDeStockToolStripMenuItem, Me.GananciaPorProveedorToolStripMenuItem, Me.InformeDeGananciaPorRubroToolStripMenuItem, Me.InformeDeGananciaPorMarcasToolStripMenuItem, Me.ToolStripSeparator16, Me.CierreZToolStripMenuItem, Me.ListadoDeVentasFiscalToolStripMenuItem, Me.ToolStripSeparator18, Me.MovimientosEconomicosToolStripMenuItem, Me.CargaDeGastosToolStripMenuItem})
        Me.InformesToolStripMenuItem.Name = "InformesToolStripMenuItem"
        resources.ApplyResources(Me.InformesToolStripMenuItem, "InformesToolStripMenuItem")
        '
        'minforme_ventas
        '
        Me.minforme_ventas.Image = My.Resources.Resources.inf_ventas
        Me.minforme_ventas.Name = "minforme_ventas"
        resources.ApplyResources(Me.minforme_ventas, "minforme_ventas")
        '
        'ListadoDeVentasDetalladoToolStripMenuItem
        '
        Me.ListadoDeVentasDetalladoToolStripMenuItem.Image = My.Resources.Resources.book_open
        Me.ListadoDeVentasDetalladoToolStripMenuItem.Name = "ListadoDeVentasDetalladoToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDeVentasDetalladoToolStripMenuItem, "ListadoDeVentasDetalladoToolStripMenuItem")
        '
        'InformeDeVentasPorFechaDeCaducidadToolStripMenuItem
        '
        Me.InformeDeVentasPorFechaDeCaducidadToolStripMenuItem.Name = "InformeDeVentasPorFechaDeCaducidadToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeVentasPorFechaDeCaducidadToolStripMenuItem, "InformeDeVentasPorFechaDeCaducidadToolStripMenuItem")
        '
        'ListadoDePresupuestosToolStripMenuItem
        '
        Me.ListadoDePresupuestosToolStripMenuItem.Name = "ListadoDePresupuestosToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDePresupuestosToolStripMenuItem, "ListadoDePresupuestosToolStripMenuItem")
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'SubMenu_InfCierreCaja
        '
        Me.SubMenu_InfCierreCaja.Image = My.Resources.Resources.inf_caja
        Me.SubMenu_InfCierreCaja.Name = "SubMenu_InfCierreCaja"
        resources.ApplyResources(Me.SubMenu_InfCierreCaja, "SubMenu_InfCierreCaja")
        '
        'SubMenu_InfMov_Caja
        '
        Me.SubMenu_InfMov_Caja.Image = My.Resources.Resources.inf_movcaja
        Me.SubMenu_InfMov_Caja.Name = "SubMenu_InfMov_Caja"
        resources.ApplyResources(Me.SubMenu_InfMov_Caja, "SubMenu_InfMov_Caja")
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        resources.ApplyResources(Me.ToolStripSeparator14, "ToolStripSeparator14")
        '
        'InformeDeStockToolStripMenuItem
        '
        Me.InformeDeStockToolStripMenuItem.Image = My.Resources.Resources.inf_stock
        Me.InformeDeStockToolStripMenuItem.Name = "InformeDeStockToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeStockToolStripMenuItem, "InformeDeStockToolStripMenuItem")
        '
        'InformeDeStockValorizadoToolStripMenuItem
        '
        Me.InformeDeStockValorizadoToolStripMenuItem.Image = My.Resources.Resources.valorizado1
        Me.InformeDeStockValorizadoToolStripMenuItem.Name = "InformeDeStockValorizadoToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeStockValorizadoToolStripMenuItem, "InformeDeStockValorizadoToolStripMenuItem")
        '
        'InformeDeProductosVendidosToolStripMenuItem
        '
        Me.InformeDeProductosVendidosToolStripMenuItem.Image = My.Resources.Resources.altaprod
        Me.InformeDeProductosVendidosToolStripMenuItem.Name = "InformeDeProductosVendidosToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeProductosVendidosToolStripMenuItem, "InformeDeProductosVendidosToolStripMenuItem")
        '
        'InformeDeMovimientosDeStockToolStripMenuItem
        '
        Me.InformeDeMovimientosDeStockToolStripMenuItem.Image = My.Resources.Resources.delicious
        Me.InformeDeMovimientosDeStockToolStripMenuItem.Name = "InformeDeMovimientosDeStockToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeMovimientosDeStockToolStripMenuItem, "InformeDeMovimientosDeStockToolStripMenuItem")
        '
        'GananciaPorProveedorToolStripMenuItem
        '
        Me.GananciaPorProveedorToolStripMenuItem.Image = My.Resources.Resources.prove_gan
        Me.GananciaPorProveedorToolStripMenuItem.Name = "GananciaPorProveedorToolStripMenuItem"
        resources.ApplyResources(Me.GananciaPorProveedorToolStripMenuItem, "GananciaPorProveedorToolStripMenuItem")
        '
        'InformeDeGananciaPorRubroToolStripMenuItem
        '
        Me.InformeDeGananciaPorRubroToolStripMenuItem.Image = My.Resources.Resources.rubros
        Me.InformeDeGananciaPorRubroToolStripMenuItem.Name = "InformeDeGananciaPorRubroToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeGananciaPorRubroToolStripMenuItem, "InformeDeGananciaPorRubroToolStripMenuItem")
        '
        'InformeDeGananciaPorMarcasToolStripMenuItem
        '
        Me.InformeDeGananciaPorMarcasToolStripMenuItem.Image = My.Resources.Resources.marcas
        Me.InformeDeGananciaPorMarcasToolStripMenuItem.Name = "InformeDeGananciaPorMarcasToolStripMenuItem"
        resources.ApplyResources(Me.InformeDeGananciaPorMarcasToolStripMenuItem, "InformeDeGananciaPorMarcasToolStripMenuItem")
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'CierreZToolStripMenuItem
        '
        Me.CierreZToolStripMenuItem.Image = My.Resources.Resources.z
        Me.CierreZToolStripMenuItem.Name = "CierreZToolStripMenuItem"
        resources.ApplyResources(Me.CierreZToolStripMenuItem, "CierreZToolStripMenuItem")
        '
        'ListadoDeVentasFiscalToolStripMenuItem
        '
        Me.ListadoDeVentasFiscalToolStripMenuItem.Image = My.Resources.Resources.Product_documentation256
        Me.ListadoDeVentasFiscalToolStripMenuItem.Name = "ListadoDeVentasFiscalToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDeVentasFiscalToolStripMenuItem, "ListadoDeVentasFiscalToolStripMenuItem")
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'MovimientosEconomicosToolStripMenuItem
        '
        Me.MovimientosEconomicosToolStripMenuItem.Image = My.Resources.Resources.cashreg
        Me.MovimientosEconomicosToolStripMenuItem.Name = "MovimientosEconomicosToolStripMenuItem"
        resources.ApplyResources(Me.MovimientosEconomicosToolStripMenuItem, "MovimientosEconomicosToolStripMenuItem")
        '
        'CargaDeGastosToolStripMenuItem
        '
        Me.CargaDeGastosToolStripMenuItem.Name = "CargaDeGastosToolStripMenuItem"
        resources.ApplyResources(Me.CargaDeGastosToolStripMenuItem, "CargaDeGastosToolStripMenuItem")
        '
        'ProveedoresMenu
        '
        Me.ProveedoresMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BusquedaDeProveedoresToolStripMenuItem, Me.NuevoProveedorToolStripMenuItem, Me.ToolStripSeparator5, Me.SubMenuGestionDePedidos, Me.ListadoDePedidosToolStripMenuItem, Me.ToolStripSeparator4, Me.ComprasToolStripMenuItem, Me.ListadoDeComprasToolStripMenuItem, Me.LibroIVAComprasToolStripMenuItem})
        Me.ProveedoresMenu.Name = "ProveedoresMenu"
        resources.ApplyResources(Me.ProveedoresMenu, "ProveedoresMenu")
        '
        'BusquedaDeProveedoresToolStripMenuItem
        '
        Me.BusquedaDeProveedoresToolStripMenuItem.Image = My.Resources.Resources.view
        Me.BusquedaDeProveedoresToolStripMenuItem.Name = "BusquedaDeProveedoresToolStripMenuItem"
        resources.ApplyResources(Me.BusquedaDeProveedoresToolStripMenuItem, "BusquedaDeProveedoresToolStripMenuItem")
        '
        'NuevoProveedorToolStripMenuItem
        '
        Me.NuevoProveedorToolStripMenuItem.Image = My.Resources.Resources.users_family
        Me.NuevoProveedorToolStripMenuItem.Name = "NuevoProveedorToolStripMenuItem"
        resources.ApplyResources(Me.NuevoProveedorToolStripMenuItem, "NuevoProveedorToolStripMenuItem")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'SubMenuGestionDePedidos
        '
        Me.SubMenuGestionDePedidos.Image = My.Resources.Resources.pedido_prov
        Me.SubMenuGestionDePedidos.Name = "SubMenuGestionDePedidos"
        resources.ApplyResources(Me.SubMenuGestionDePedidos, "SubMenuGestionDePedidos")
        '
        'ListadoDePedidosToolStripMenuItem
        '
        Me.ListadoDePedidosToolStripMenuItem.Image = My.Resources.Resources.listado1
        Me.ListadoDePedidosToolStripMenuItem.Name = "ListadoDePedidosToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDePedidosToolStripMenuItem, "ListadoDePedidosToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ComprasToolStripMenuItem
        '
        Me.ComprasToolStripMenuItem.Image = My.Resources.Resources.compras
        Me.ComprasToolStripMenuItem.Name = "ComprasToolStripMenuItem"
        resources.ApplyResources(Me.ComprasToolStripMenuItem, "ComprasToolStripMenuItem")
        '
        'ListadoDeComprasToolStripMenuItem
        '
        Me.ListadoDeComprasToolStripMenuItem.Image = My.Resources.Resources.altaprod
        Me.ListadoDeComprasToolStripMenuItem.Name = "ListadoDeComprasToolStripMenuItem"
        resources.ApplyResources(Me.ListadoDeComprasToolStripMenuItem, "ListadoDeComprasToolStripMenuItem")
        '
        'LibroIVAComprasToolStripMenuItem
        '
        Me.LibroIVAComprasToolStripMenuItem.Image = My.Resources.Resources.book_open
        Me.LibroIVAComprasToolStripMenuItem.Name = "LibroIVAComprasToolStripMenuItem"
        resources.ApplyResources(Me.LibroIVAComprasToolStripMenuItem, "LibroIVAComprasToolStripMenuItem")
        '
        'VendedoresMenu
        '
        Me.VendedoresMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GestionDeVendedoresToolStripMenuItem})
        Me.VendedoresMenu.Name = "VendedoresMenu"
        resources.ApplyResources(Me.VendedoresMenu, "VendedoresMenu")
        '
        'GestionDeVendedoresToolStripMenuItem
        '
        Me.GestionDeVendedoresToolStripMenuItem.Image = My.Resources.Resources.vendedores
        Me.GestionDeVendedoresToolStripMenuItem.Name = "GestionDeVendedoresToolStripMenuItem"
        resources.ApplyResources(Me.GestionDeVendedoresToolStripMenuItem, "GestionDeVendedoresToolStripMenuItem")
        '
        'ConfiguracionesMenu
        '
        Me.ConfiguracionesMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfiguracionDelSistemaToolStripMenuItem, Me.ConfiguracionFacturaAToolStripMenuItem, Me.ConfiguracionFacturaBToolStripMenuItem, Me.ToolStripSeparator2, Me.AdminUsuariosToolStripMenuItem, Me.ABMItemToolStripMenuItem, Me.ABMItem3ToolStripMenuItem, Me.FormasDePagoToolStripMenuItem, Me.CargaDeTarjetasToolStripMenuItem, Me.MarcasToolStripMenuItem, Me.DetalleDeGastosToolStripMenuItem, Me.SubMenuTalles, Me.SubMenuColores, Me.SubMenuTransportistas, Me.SubMenuBanco, Me.LocalidadesToolStripMenuItem, Me.NegociosToolStripMenuItem, Me.ToolStripSeparator10, Me.SucesosToolStripMenuItem, Me.SucesosRemotosToolStripMenuItem})
        Me.ConfiguracionesMenu.Name = "ConfiguracionesMenu"
        resources.ApplyResources(Me.ConfiguracionesMenu, "ConfiguracionesMenu")
        '
        'ConfiguracionDelSistemaToolStripMenuItem
        '
        Me.ConfiguracionDelSistemaToolStripMenuItem.Image = My.Resources.Resources.configuracion
        Me.ConfiguracionDelSistemaToolStripMenuItem.Name = "ConfiguracionDelSistemaToolStripMenuItem"
        resources.ApplyResources(Me.ConfiguracionDelSistemaToolStripMenuItem, "ConfiguracionDelSistemaToolStripMenuItem")
        '
        'ConfiguracionFacturaAToolStripMenuItem
        '
        Me.ConfiguracionFacturaAToolStripMenuItem.Image = My.Resources.Resources.factb
        Me.ConfiguracionFacturaAToolStripMenuItem.Name = "ConfiguracionFacturaAToolStripMenuItem"
        resources.ApplyResources(Me.ConfiguracionFacturaAToolStripMenuItem, "ConfiguracionFacturaAToolStripMenuItem")
        '
        'ConfiguracionFacturaBToolStripMenuItem
        '
        Me.ConfiguracionFacturaBToolStripMenuItem.Image = My.Resources.Resources.factb
        Me.ConfiguracionFacturaBToolStripMenuItem.Name = "ConfiguracionFacturaBToolStripMenuItem"
        resources.ApplyResources(Me.ConfiguracionFacturaBToolStripMenuItem, "ConfiguracionFacturaBToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'AdminUsuariosToolStripMenuItem
        '
        Me.AdminUsuariosToolStripMenuItem.Image = My.Resources.Resources.users2
        Me.AdminUsuariosToolStripMenuItem.Name = "AdminUsuariosToolStripMenuItem"
        resources.ApplyResources(Me.AdminUsuariosToolStripMenuItem, "AdminUsuariosToolStripMenuItem")
        '
        'ABMItemToolStripMenuItem
        '
        Me.ABMItemToolStripMenuItem.Image = My.Resources.Resources.rubros
        Me.ABMItemToolStripMenuItem.Name = "ABMItemToolStripMenuItem"
        resources.ApplyResources(Me.ABMItemToolStripMenuItem, "ABMItemToolStripMenuItem")
        '
        'ABMItem3ToolStripMenuItem
        '
        Me.ABMItem3ToolStripMenuItem.Image = My.Resources.Resources.tipoiva
        Me.ABMItem3ToolStripMenuItem.Name = "ABMItem3ToolStripMenuItem"
        resources.ApplyResources(Me.ABMItem3ToolStripMenuItem, "ABMItem3ToolStripMenuItem")
        '
        'FormasDePagoToolStripMenuItem
        '
        Me.FormasDePagoToolStripMenuItem.Image = My.Resources.Resources.tarjeta2
        Me.FormasDePagoToolStripMenuItem.Name = "FormasDePagoToolStripMenuItem"
        resources.ApplyResources(Me.FormasDePagoToolStripMenuItem, "FormasDePagoToolStripMenuItem")
        '
        'CargaDeTarjetasToolStripMenuItem
        '
        Me.CargaDeTarjetasToolStripMenuItem.Image = My.Resources.Resources.visa32
        Me.CargaDeTarjetasToolStripMenuItem.Name = "CargaDeTarjetasToolStripMenuItem"
        resources.ApplyResources(Me.CargaDeTarjetasToolStripMenuItem, "CargaDeTarjetasToolStripMenuItem")
        '
        'MarcasToolStripMenuItem
        '
        Me.MarcasToolStripMenuItem.Image = My.Resources.Resources.marcas
        Me.MarcasToolStripMenuItem.Name = "MarcasToolStripMenuItem"
        resources.ApplyResources(Me.MarcasToolStripMenuItem, "MarcasToolStripMenuItem")
        '
        'DetalleDeGastosToolStripMenuItem
        '
        Me.DetalleDeGastosToolStripMenuItem.Image = My.Resources.Resources.Account
        Me.DetalleDeGastosToolStripMenuItem.Name = "DetalleDeGastosToolStripMenuItem"
        resources.ApplyResources(Me.DetalleDeGastosToolStripMenuItem, "DetalleDeGastosToolStripMenuItem")
        '
        'SubMenuTalles
        '
        Me.SubMenuTalles.Image = My.Resources.Resources.tshirt_ico
        Me.SubMenuTalles.Name = "SubMenuTalles"
        resources.ApplyResources(Me.SubMenuTalles, "SubMenuTalles")
        '
        'SubMenuColores
        '
        Me.SubMenuColores.Image = My.Resources.Resources.export
        Me.SubMenuColores.Name = "SubMenuColores"
        resources.ApplyResources(Me.SubMenuColores, "SubMenuColores")
        '
        'SubMenuTransportistas
        '
        Me.SubMenuTransportistas.Image = My.Resources.Resources.ico_camion_pesa
        Me.SubMenuTransportistas.Name = "SubMenuTransportistas"
        resources.ApplyResources(Me.SubMenuTransportistas, "SubMenuTransportistas")
        '
        'SubMenuBanco
        '
        Me.SubMenuBanco.Image = My.Resources.Resources.ico_banco
        Me.SubMenuBanco.Name = "SubMenuBanco"
        resources.ApplyResources(Me.SubMenuBanco, "SubMenuBanco")
        '
        'LocalidadesToolStripMenuItem
        '
        Me.LocalidadesToolStripMenuItem.Image = My.Resources.Resources.localida
        Me.LocalidadesToolStripMenuItem.Name = "LocalidadesToolStripMenuItem"
        resources.ApplyResources(Me.LocalidadesToolStripMenuItem, "LocalidadesToolStripMenuItem")
        '
        'NegociosToolStripMenuItem
        '
        Me.NegociosToolStripMenuItem.Image = My.Resources.Resources.id_card2
        Me.NegociosToolStripMenuItem.Name = "NegociosToolStripMenuItem"
        resources.ApplyResources(Me.NegociosToolStripMenuItem, "NegociosToolStripMenuItem")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'SucesosToolStripMenuItem
        '
        Me.SucesosToolStripMenuItem.Image = My.Resources.Resources.sucesos
        Me.SucesosToolStripMenuItem.Name = "SucesosToolStripMenuItem"
        resources.ApplyResources(Me.SucesosToolStripMenuItem, "SucesosToolStripMenuItem")
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        resources.ApplyResources(Me.ViewMenu, "ViewMenu")
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        resources.ApplyResources(Me.ToolBarToolStripMenuItem, "ToolBarToolStripMenuItem")
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        resources.ApplyResources(Me.StatusBarToolStripMenuItem, "StatusBarToolStripMenuItem")
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.SelectAllToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        resources.ApplyResources(Me.EditMenu, "EditMenu")
        '
        'UndoToolStripMenuItem
        '
        resources.ApplyResources(Me.UndoToolStripMenuItem, "UndoToolStripMenuItem")
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        '
        'RedoToolStripMenuItem
        '
        resources.ApplyResources(Me.RedoToolStripMenuItem, "RedoToolStripMenuItem")
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        '
        'CutToolStripMenuItem
        '
        resources.ApplyResources(Me.CutToolStripMenuItem, "CutToolStripMenuItem")
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        '
        'CopyToolStripMenuItem
        '
        resources.ApplyResources(Me.CopyToolStripMenuItem, "CopyToolStripMenuItem")
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        '
        'PasteToolStripMenuItem
        '
        resources.ApplyResources(Me.PasteToolStripMenuItem, "PasteToolStripMenuItem")
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        resources.ApplyResources(Me.SelectAllToolStripMenuItem, "SelectAllToolStripMenuItem")
        '
        'menuAlerta
        '
        Me.menuAlerta.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.menuAlerta.Image = My.Resources.Resources.warning
        resources.ApplyResources(Me.menuAlerta, "menuAlerta")
        Me.menuAlerta.Name = "menuAlerta"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'StatusStrip
        '
        Me.StatusStrip.AllowDrop = True
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator9, Me.ToolStripSeparator1, Me.BarraEstado_Fecha, Me.ToolStripSeparator8, Me.BarraEstado_CONN, Me.ToolStripSeparator3, Me.BarraEstado_USER})
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'BarraEstado_Fecha
        '
        resources.ApplyResources(Me.BarraEstado_Fecha, "BarraEstado_Fecha")
        Me.BarraEstado_Fecha.Name = "BarraEstado_Fecha"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'BarraEstado_CONN
        '
        Me.BarraEstado_CONN.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.BarraEstado_CONN.Image = My.Resources.Resources.data_error
        Me.BarraEstado_CONN.Name = "BarraEstado_CONN"
        resources.ApplyResources(Me.BarraEstado_CONN, "BarraEstado_CONN")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'BarraEstado_USER
        '
        Me.BarraEstado_USER.Image = My.Resources.Resources.users2
        Me.BarraEstado_USER.Name = "BarraEstado_USER"
        resources.ApplyResources(Me.BarraEstado_USER, "BarraEstado_USER")
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'NotifyCentral
        '
        resources.ApplyResources(Me.NotifyCentral, "NotifyCentral")
        '
        'SucesosRemotosToolStripMenuItem
        '
        Me.SucesosRemotosToolStripMenuItem.Image = My.Resources.Resources.softmanager
        Me.SucesosRemotosToolStripMenuItem.Name = "SucesosRemotosToolStripMenuItem"
        resources.ApplyResources(Me.SucesosRemotosToolStripMenuItem, "SucesosRemotosToolStripMenuItem")
        '
        'inicioCentral
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Fondo_Inventarios
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "inicioCentral"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents BarraEstado_CONN As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BarraEstado_Fecha As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuInicioSesion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BarraEstado_USER As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CambioClaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminUsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABMItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABMItem3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionDelSistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SucesosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProveedoresMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BusquedaDeProveedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductosMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubProductoAlta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubProductoBuscar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubProductoModificacionMasiva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubMenuGestionDePedidos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoDePedidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormasDePagoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoClienteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BuscarClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuAperturaCaja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuVentas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuPuntoDeVenta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuCierreCaja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents minforme_ventas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubProductoListaPrecios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubProductosEtiquetas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubMenu_InfCierreCaja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuGestion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenu_InfMov_Caja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LocalidadesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubProductoImportar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionFacturaBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoDeClientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracionFacturaAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDeContactosTelefonicosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeStockValorizadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoDeVentasDetalladoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CierreZToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDeVentasFiscalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoDeComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendedoresMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestionDeVendedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibroIVAComprasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDeProductosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuCierre2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneracionDeEtiquetasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubMenuEstadoCuentaClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetalleDeGastosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MovimientosEconomicosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargaDeGastosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeProductosVendidosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GananciaPorProveedorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeGananciaPorRubroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeGananciaPorMarcasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuEliminacionMasiva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuTalles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuColores As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuTransportistas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuBanco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubMenuCheques As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SubMenuCheques_Bus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeMovimientosDeStockToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mLineaSeparador20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mimp_pagofacil_CONF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mListPagosImportadosPAGOFACIL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformeDeVentasPorFechaDeCaducidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDePresupuestosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents NotifyCentral As System.Windows.Forms.NotifyIcon
    Friend WithEvents NegociosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargaDeTarjetasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuAlerta As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuImportarClientes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarProductosConPreciosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SucesosRemotosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
