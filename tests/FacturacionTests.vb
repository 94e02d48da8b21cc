Imports System.IO

''' <summary>
''' La facturacion de una venta que la prueba escribe, por LIBRERIA_FACTURACION_GRAL.GENERACION_DE_FACTURA
''' segun la forma de facturar del puesto: factura preimpresa (PDF), impresora fiscal Hasar (tique y
''' numero fiscal), nota de credito, cierre Z desde el menu y factura electronica (CAE concedido o
''' rechazado, detras de la validacion del modulo).
''' </summary>
Public Class FacturacionTests
    Implements IDisposable

    ' Solo cifras: el PDF une letras como "ff" en un glifo y su texto ya no se lee.
    Private ReadOnly g As String = (BitConverter.ToUInt32(Guid.NewGuid().ToByteArray(), 0) Mod 100000000UI).ToString("00000000")
    Private ReadOnly central As inicioCentral = LanteVia.My.MyProject.Forms.inicioCentral
    Private ReadOnly tiques As String = AppDomain.CurrentDomain.BaseDirectory & "hasar_fiscal.txt"
    Private ReadOnly carpetaPDF As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    Private ReadOnly guardada As Object()

    ''' <summary>Guarda la configuracion del puesto que las pruebas cambian, como lo haria Configuracion_ABM.</summary>
    Public Sub New()
        IngresarAdministrador()
        guardada = {central.sys_FormaFactura, central.sys_imp_factA, central.sys_imp_factB, central.sys_can_item_fb, central.vWSDL_PTO_VTA, central.com_cuit, central.ven_est_dev}
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        central.sys_FormaFactura = guardada(0)
        central.sys_imp_factA = guardada(1)
        central.sys_imp_factB = guardada(2)
        central.sys_can_item_fb = guardada(3)
        central.vWSDL_PTO_VTA = guardada(4)
        central.com_cuit = guardada(5)
        central.ven_est_dev = guardada(6)
        Permisos.DESHABILITO_FISCAL()
    End Sub

    ''' <summary>
    ''' Una venta del tipo dado como la cierra VENTAS_ABM: factura, cliente con CUIT y un renglon por
    ''' cantidad, de un producto a 121 con IVA 21%. ivaInformado cambia el IVA guardado de la venta.
    ''' </summary>
    Private Function Venta(ByVal cuit As String, ByVal cantidades As Double(), Optional ByVal tipo As String = "PEDIDO (X)", Optional ByVal ivaInformado As Double = -1) As Long
        Valor("INSERT IGNORE INTO productos (prod_id, prod_descrip, prod_stock_act) VALUES (?, ?, 10)", "P" & g, "Producto " & g)
        Dim total As Double = 121 * cantidades.Sum()
        Dim iva As Double = If(ivaInformado >= 0, ivaInformado, 21 * cantidades.Sum())
        Valor("INSERT INTO factura (fact_fecha, fact_total, fact_subtotal, fact_iva, fact_items, fact_tipo, fact_estado, fact_fpago, iva21) VALUES (NOW(), ?, ?, ?, ?, ?, 'Finalizado', 'EFECTIVO', ?)", total, total, iva, cantidades.Sum(), tipo, total)
        Dim id = CLng(Valor("SELECT LAST_INSERT_ID()"))
        Valor("INSERT INTO clientes (clie_nombres) VALUES (?)", "Cliente " & g)
        Valor("INSERT INTO factura_cliente (fact_id, clie_id, clie_nomyape, clie_direccion, clie_localidad, clie_iva, clie_cuit, clie_tipo_doc) VALUES (?, LAST_INSERT_ID(), ?, 'Calle 123', 'Ciudad', 'Resp. Inscripto', ?, 'CUIT')", id, "Cliente " & g, cuit)
        For Each cant In cantidades
            Valor("INSERT INTO factura_detalle (fact_id, prod_id, prod_desc, prod_cant, prod_preciou, prod_preciou_sin_iva, prod_iva_xcant, prod_precos) VALUES (?, ?, ?, ?, 121, 100, ?, 50)", id, "P" & g, "Producto " & g, cant, 21 * cant)
        Next
        Return id
    End Function

    ''' <summary>
    ''' Factura la venta como el usuario: Gestion de ventas desde el menu, la venta, Facturar, y en
    ''' Ventas_GESTION_FAC el comprobante y la pagina; de alli a GENERACION_DE_FACTURA.
    ''' </summary>
    Private Function Facturar(ByVal tipo As String, ByVal id As Long, Optional ByVal pagina As String = "Todo") As List(Of String)
        central.SubMenuGestion.PerformClick()
        Dim gestion = LanteVia.My.MyProject.Forms.Ventas_GESTION
        gestion.SeleccionoVentaRemotamente(id)
        Dim mensajes = ConDialogos(Sub() gestion.menuFacturar.PerformClick(),
                                   Sub(d)
                                       Dim fac = CType(d, Ventas_GESTION_FAC)
                                       fac.cfac.Text = tipo
                                       fac.cpag.Text = pagina
                                       fac.menuAplicar.PerformClick()
                                   End Sub)
        gestion.Close()
        Return mensajes
    End Function

    ''' <summary>La grilla de productos de la venta en el orden de columnas de VENTAS_ABM, como la recibe GeneroFE.</summary>
    Private Function Grilla(ByVal id As Long) As DataGridView
        Dim unaGrilla As New DataGridView With {.AllowUserToAddRows = False}
        For Each columna In {"codigo", "descripcion", "cantidad", "precio", "total", "iva", "precio_sin_iva", "costo"}
            unaGrilla.Columns.Add(columna, columna)
        Next
        Dim tabla As New DataTable
        Dim adaptador As New OdbcDataAdapter("SELECT prod_id, prod_desc, prod_cant, prod_preciou, prod_cant * prod_preciou, prod_iva_xcant, prod_preciou_sin_iva, prod_precos FROM factura_detalle WHERE fact_id = ? ORDER BY det_id", class_ConexionODBC.CONN_STRING)
        adaptador.SelectCommand.Parameters.AddWithValue("?", id)
        adaptador.Fill(tabla)
        For Each fila As DataRow In tabla.Rows
            unaGrilla.Rows.Add(fila.ItemArray)
        Next
        Return unaGrilla
    End Function

    ''' <summary>Lo que la impresora fiscal agrego a su archivo de tiques desde la posicion dada.</summary>
    Private Function TiquesDesde(ByVal posicion As Long) As String
        If Not File.Exists(tiques) Then Return ""
        Return File.ReadAllText(tiques).Substring(CInt(posicion))
    End Function

    Private Function FinDeTiques() As Long
        Return If(File.Exists(tiques), File.ReadAllText(tiques).Length, 0)
    End Function

    ''' <summary>
    ''' Espera los PDF que la impresora PDF (compartida) deja en ~/PDF despues del momento dado con el
    ''' texto dado, y devuelve su texto con los espacios y saltos de linea reducidos a un espacio.
    ''' </summary>
    Private Function PDFsDesde(ByVal desde As Date, ByVal texto As String, ByVal cantidad As Integer) As List(Of String)
        Dim textos As New List(Of String)
        For intento = 1 To 60
            Threading.Thread.Sleep(500)
            textos = Directory.GetFiles(carpetaPDF, "*.pdf").Where(Function(a) File.GetLastWriteTime(a) >= desde).
                Select(Function(a) Process.Start(New ProcessStartInfo("pdftotext", """" & a & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()).
                Select(Function(t) Text.RegularExpressions.Regex.Replace(t, "\s+", " ")).
                Where(Function(t) t.Contains(texto)).ToList()
            If textos.Count >= cantidad Then Exit For
        Next
        Return textos
    End Function

    <Fact>
    Public Sub FacturaPreimpresaSaleEnElPDFEnHojasDeSysCanItem()
        Valor("INSERT INTO conf_facturas (factura, campo, margen_izq, margen_sup, tamanio_tipog) VALUES ('FacturaB', 'DatosCliente', 3, 4, 12), ('FacturaB', 'Producto', 3, 8, 10), ('FacturaB', 'Total', 10, 14, 12) ON DUPLICATE KEY UPDATE margen_izq = VALUES(margen_izq), margen_sup = VALUES(margen_sup), tamanio_tipog = VALUES(tamanio_tipog)")
        central.sys_FormaFactura = "FACTURA PREIMPRESA"
        central.sys_imp_factB = "Impresora por defecto"
        central.sys_can_item_fb = 2
        Dim id = Venta("20123456786", {1, 2, 4})
        Dim desde = Now.AddSeconds(-1)

        ' Tres renglones de a dos por hoja: dos hojas, cada una con su total.
        Assert.Empty(Facturar("FACTURA B", id))
        Dim hojas = PDFsDesde(desde, "Cliente " & g, 2)
        Assert.Equal(2, hojas.Count)
        Assert.All(hojas, Sub(h) Assert.Contains("Cliente " & g, h))
        Assert.Single(hojas, Function(h) h.Contains(" 363 "))
        Assert.Single(hojas, Function(h) h.Contains(" 484 "))
        Assert.Equal("FACTURA B", Valor("SELECT fact_tipo FROM factura WHERE fact_id = ?", id))

        ' Una sola hoja, con el numero con que la lista de paginas la muestra.
        desde = Now
        Assert.Empty(Facturar("FACTURA B", id, "2"))
        Assert.Contains(" 484 ", PDFsDesde(desde, "Cliente " & g, 1).Single())

        ' El remito va por el reporte a la misma impresora.
        desde = Now
        Assert.Empty(Facturar("REMITO", id))
        Assert.Single(PDFsDesde(desde, "Numero " & id & " ", 1))
    End Sub

    <Fact>
    Public Sub ImpresoraFiscalImprimeElTiqueYGuardaSuNumero()
        central.sys_FormaFactura = "IMPRESORA FISCAL"
        Dim id = Venta("20123456786", {2})
        Dim antes = FinDeTiques()

        Assert.Empty(Facturar("FACTURA A", id))
        Dim tique = TiquesDesde(antes)
        Assert.Contains("TIQUE FACTURA A Nro ", tique)
        Assert.Contains("Cliente " & g, tique)
        Dim numero = CLng(tique.Substring(tique.IndexOf(" Nro ") + 5, 8))
        Assert.Equal(numero, CLng(Valor("SELECT fiscal_numero FROM factura WHERE fact_id = ?", id)))
        Assert.Equal(242.0, CDbl(Valor("SELECT fiscal_total FROM factura WHERE fact_id = ?", id)))
        Assert.Equal("FACTURA A", Valor("SELECT fact_tipo FROM factura WHERE fact_id = ?", id))

        ' Una factura A sin CUIT valido no llega a la impresora.
        Dim sinCuit = Venta("", {1})
        antes = FinDeTiques()
        Assert.Contains(Facturar("FACTURA A", sinCuit), Function(m) m.Contains("cuit no válido"))
        Assert.Equal("", TiquesDesde(antes))
    End Sub

    <Fact>
    Public Sub NotaDeCreditoFiscalSeGuardaNegativaYDevuelveElStock()
        central.sys_FormaFactura = "IMPRESORA FISCAL"
        central.ven_est_dev = "Nota de Credito"
        Dim id = Venta("20123456786", {3}, "FACTURA B")
        ' Una factura B antes: la nota de credito lleva su propia numeracion.
        Facturar("FACTURA B", Venta("20123456786", {1}))
        Dim antes = FinDeTiques()

        Assert.Empty(Facturar("NOTA CREDITO B", id))
        Dim tique = TiquesDesde(antes)
        Assert.Contains("NOTA DE CREDITO B Nro ", tique)
        Assert.Contains("REFERENCIA 1: " & id, tique)
        Dim numero = CLng(tique.Substring(tique.IndexOf(" Nro ") + 5, 8))
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM factura_notas_credito WHERE fact_id = ? AND fact_tipo = 'NOTA CREDITO B' AND fiscal_numero = ? AND fiscal_total = -363", id, numero)))
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM factura_notas_credito_det WHERE fact_id = ? AND prod_cant = 3", id)))
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM factura_hist WHERE fact_id = ? AND hst_accion LIKE 'Impresion de NOTA CREDITO B |%'", id)))
        Assert.Equal(13.0, CDbl(Valor("SELECT prod_stock_act FROM productos WHERE prod_id = ?", "P" & g)))
    End Sub

    <Fact>
    Public Sub CierreZDesdeElMenuSoloSiSeConfirma()
        central.sys_imp_factB = "IMPRESORA FISCAL"
        Permisos.DESHABILITO_FISCAL()
        Dim antes = FinDeTiques()

        Assert.Contains(Responder(Sub() central.CierreZToolStripMenuItem.PerformClick(), DialogResult.No), Function(m) m.Contains("Cierre Z"))
        Assert.Equal("", TiquesDesde(antes))

        Responder(Sub() central.SubMenuCierre2.PerformClick(), DialogResult.Yes)
        Assert.StartsWith("==== CIERRE Z Nro ", TiquesDesde(antes))
    End Sub

    ''' <summary>El menu llega hasta la validacion del modulo; la prueba sigue detras de ella, como GeneroFacturaELectronica.</summary>
    <Fact>
    Public Sub FacturaElectronicaObtieneElCAEYLoGuarda()
        central.sys_FormaFactura = "FACTURA ELECTRONICA"
        central.sys_imp_factB = "Impresora por defecto"
        central.com_cuit = "30-71234567-1"
        central.vWSDL_PTO_VTA = CStr(New Random().Next(1, 999))
        Dim id = Venta("20123456786", {1})
        Assert.Contains(Facturar("FACTURA B", id), Function(m) m.Contains("NO esta activo"))
        Assert.Equal("", Valor("SELECT cae FROM factura WHERE fact_id = ?", id))

        Dim numeros As New List(Of Long)
        For Each unaVenta In {id, Venta("20123456786", {2})}
            Dim v As New VENTAS_Class
            v.buscarUnaVenta(unaVenta)
            Dim fe As New FacturaElectronica
            fe.SolicitoAutorizacionTA()
            Assert.Contains(Responder(Sub() fe.GeneroFE(v, Grilla(unaVenta), "FACTURA B")), Function(m) m.Contains("APROBADA"))
            Dim cae = CStr(Valor("SELECT cae FROM factura WHERE fact_id = ?", unaVenta))
            Assert.Matches("^\d{14} - HOMOLOGACION$", cae)
            Assert.Equal(Format(Now.AddDays(10), "yyyyMMdd"), Valor("SELECT cae_venc FROM factura WHERE fact_id = ?", unaVenta))
            Assert.Equal(central.vWSDL_PTO_VTA, Valor("SELECT pto_venta FROM factura WHERE fact_id = ?", unaVenta))
            Assert.StartsWith(" 3071234567106" & central.vWSDL_PTO_VTA.PadLeft(4, "0"c) & cae.Substring(0, 14), CStr(Valor("SELECT codigo_afip FROM factura WHERE fact_id = ?", unaVenta)))
            numeros.Add(CLng(Valor("SELECT fiscal_numero FROM factura WHERE fact_id = ?", unaVenta)))
        Next
        Assert.Equal(numeros(0) + 1, numeros(1))

        ' La factura electronica impresa (A y B) lleva el CAE y el punto de venta guardados.
        Dim archivo = Path.Combine(Path.GetTempPath(), "fe" & g & ".pdf")
        For Each imprimir In New Action(Of Double, String, String, String)() {AddressOf ImpresionFacturaElectronicaB, AddressOf ImpresionFacturaElectronicaA}
            imprimir(id, "PDF", archivo, "FACTURA B")
            Dim lineas = File.ReadAllLines(archivo)
            Dim columnas = lineas(1).Split(";"c).ToList()
            Assert.Equal(central.vWSDL_PTO_VTA, lineas(2).Split(";"c)(columnas.IndexOf("pto_venta")))
            Assert.Contains(CStr(Valor("SELECT cae FROM factura WHERE fact_id = ?", id)), lineas(2))
        Next
        File.Delete(archivo)
    End Sub

    <Fact>
    Public Sub FacturaElectronicaRechazadaNoSeGuarda()
        central.com_cuit = "30-71234567-1"
        central.vWSDL_PTO_VTA = "1"
        Dim id = Venta("20123456786", {1}, ivaInformado:=20)
        Dim v As New VENTAS_Class
        v.buscarUnaVenta(id)
        Dim fe As New FacturaElectronica
        fe.SolicitoAutorizacionTA()

        Dim mensajes = Responder(Sub() fe.GeneroFE(v, Grilla(id), "FACTURA B"))
        Assert.Contains(mensajes, Function(m) m.Contains("Se produjo el siguiente Error") And m.Contains("IVA"))
        Assert.Equal("", Valor("SELECT cae FROM factura WHERE fact_id = ?", id))
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM factura_hist WHERE fact_id = ? AND hst_accion LIKE 'Error al Imprimir FE%'", id)))
    End Sub

End Class
