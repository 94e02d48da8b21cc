Imports System.IO
Imports System.Reflection

''' <summary>
''' Los informes de los menus Informes y Proveedores: cada uno, abierto desde su menu, muestra las
''' filas que la prueba escribio en un dia al azar (y no las del dia siguiente), las exporta y las
''' imprime en el visor de reportes.
''' </summary>
Public Class InformesTests

    ''' <summary>
    ''' Eight hex characters from a fresh GUID. Every row the tests write carries this in a name or
    ''' description, and Filas keeps only rows whose text contains it, so rows from other runs in
    ''' the same database are ignored.
    ''' </summary>
    Private ReadOnly g As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    ''' <summary>
    ''' A random day from 1990-01-01 up to about 33 years later (Next returns 0 to 11999). Each
    ''' report is asked for this single day, and most tests also write a row on the next day to
    ''' prove that the period excludes it.
    ''' </summary>
    Private ReadOnly dia As Date = New Date(1990, 1, 1).AddDays(New Random().Next(0, 12000))
    ''' <summary>
    ''' The shared default instance of the main window. Its menu items are clicked to open each
    ''' report the way the user does.
    ''' </summary>
    Private ReadOnly central As inicioCentral = LanteVia.My.MyProject.Forms.inicioCentral

    Public Sub New()
        ' Runs before every test, because xUnit builds a new instance of the class for each Fact.
        IngresarAdministrador()
        ' La ventana principal a la vista, para que muestre los informes que abre como hijos (MDI).
        If Not central.Visible Then ConDialogos(Sub() central.Show(), Sub(login) login.Close())
    End Sub

    ''' <summary>
    ''' Gives a datetime text at ten in the morning of the given day, for example 1995-03-07 becomes
    ''' "1995-03-07 10:00:00". The time lies inside the day, so the row matches a period that runs
    ''' from that day to the same day.
    ''' </summary>
    Private Function Fecha(ByVal unDia As Date) As String
        Return Format(unDia, "yyyy-MM-dd 10:00:00")
    End Function

    ''' <summary>
    ''' Returns the auto-increment id made by the insert, read with LAST_INSERT_ID straight after
    ''' it. Nothing may insert between the two calls, or the id would belong to another row.
    ''' </summary>
    Private Function Insertar(ByVal sql As String, ByVal ParamArray parametros() As Object) As Long
        Valor(sql, parametros)
        Return CLng(Valor("SELECT LAST_INSERT_ID()"))
    End Function

    ''' <summary>
    ''' Writes the sale header with fact_fecha at 10:00 and fecha_caduca as the bare date. It also
    ''' writes factura_cliente with the client name, which holds g. The total is stored as given and
    ''' is never summed from lines.
    ''' </summary>
    Private Function Venta(ByVal unDia As Date, ByVal cliente As String, ByVal tipo As String, ByVal total As Double, Optional ByVal estado As String = "Finalizado", Optional ByVal vendedor As String = "") As Long
        Dim id = Insertar("INSERT INTO factura (fact_fecha, fact_total, fact_tipo, fact_estado, fact_vendedor, fact_fpago, fecha_caduca) VALUES (?, ?, ?, ?, ?, 'Efectivo', ?)", Fecha(unDia), total, tipo, estado, vendedor, Format(unDia, "yyyy-MM-dd"))
        Valor("INSERT INTO factura_cliente (fact_id, clie_nomyape) VALUES (?, ?)", id, cliente)
        Return id
    End Function

    ''' <summary>
    ''' prod_desc gets the product code itself, so Filas on a description column finds the line
    ''' through g.
    ''' </summary>
    Private Sub Linea(ByVal venta As Long, ByVal producto As String, ByVal cant As Double, ByVal precio As Double, ByVal costo As Double, ByVal proveedor As Long)
        Valor("INSERT INTO factura_detalle (fact_id, prod_id, prod_desc, prod_cant, prod_preciou, prod_precos, prod_prov_id) VALUES (?, ?, ?, ?, ?, ?, ?)", venta, producto, producto, cant, precio, costo, proveedor)
    End Sub

    Private Function Proveedor(ByVal nombre As String) As Long
        ' Every provider gets this same CUIT, which the libro IVA test later expects to read back.
        Return Insertar("INSERT INTO proveedores (prov_razsoc, prov_cuit) VALUES (?, '20-12345678-9')", nombre)
    End Function

    ''' <summary>El reporte que muestra el visor: su titulo y sus filas.</summary>
    Private Function Reporte() As (titulo As String, filas As DataTable)
        ' Takes the title from the first Label and the rows from the DataSource of the first
        ' DataGridView inside the viewer. Both values reflect whatever the viewer printed last.
        Dim visor = LanteVia.My.MyProject.Forms.CrystalReport.CrystalReportViewer1
        Return (visor.Controls.OfType(Of Label)().First().Text, CType(visor.Controls.OfType(Of DataGridView)().First().DataSource, DataTable))
    End Function

    Private Function Filas(ByVal tabla As DataTable, ByVal columna As String) As List(Of DataRow)
        ' Convert.ToString turns DBNull into an empty string, so null cells simply don't match g.
        Return tabla.Rows.Cast(Of DataRow)().Where(Function(r) Convert.ToString(r(columna)).Contains(g)).ToList()
    End Function

    ''' <summary>
    ''' Abre el informe con su item de menu, pide el dia con el filtro dado, lo exporta e imprime.
    ''' Devuelve las filas de la prueba en la grilla (por la columna dada) y el reporte impreso.
    ''' </summary>
    Private Function Informe(ByVal item As ToolStripMenuItem, ByVal f As Informes_LIST, ByVal columna As String, Optional ByVal filtro As String = "Todos") As (filas As List(Of DataRow), reporte As DataTable)
        ' Clicking the menu item must show the same default-instance form that the caller passed
        ' as f.
        item.PerformClick()
        Assert.True(f.Visible)
        ' Both ends of the period are the same day, so rows written on dia+1 must not appear.
        f.fecha1.Value = dia
        f.fecha2.Value = dia
        f.cfiltro.Text = filtro
        f.menuNuevo.PerformClick()
        Dim tabla = CType(f.grilla.DataSource, DataTable)
        ' The count label must agree with the rows the query loaded into the grid.
        Assert.Equal("Cantidad de Registros: " & tabla.Rows.Count, f.lcant.Text)

        ' Reads the private field varchivo through reflection to build the export path in the
        ' startup folder. The old file is deleted first, so reading it afterwards proves this
        ' export wrote it.
        Dim csv = Path.Combine(Application.StartupPath, CStr(GetType(Informes_LIST).GetField("varchivo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) & ".csv")
        File.Delete(csv)
        Responder(Sub() f.menuExportar.PerformClick())
        Dim lineas = File.ReadAllLines(csv)
        ' One header line plus one line per grid row, with the header being the column names
        ' joined by ";".
        Assert.Equal(tabla.Rows.Count + 1, lineas.Length)
        Assert.Equal(String.Join(";", tabla.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)), lineas(0))

        f.menuImprimir.PerformClick()
        ' Printing sets the viewer title so that it ends with the period, as in "del 07/03/1995 al
        ' 07/03/1995".
        Assert.EndsWith("del " & Format(dia, "dd/MM/yyyy") & " al " & Format(dia, "dd/MM/yyyy"), Reporte().titulo)
        ' Both results are captured before f.Close, because the caller asserts on them after the
        ' form is gone.
        Dim resultado = (Filas(tabla, columna), Reporte().filas)
        f.Close()
        Return resultado
    End Function

    <Fact>
    Public Sub ListadosDeVentasMuestranLasDelPeriodoSegunSuTipo()
        Dim factura = Venta(dia, "Factura " & g, "FACTURA B", 121)
        ' Gives the invoice fiscal data. The fiscal list later shows Neto 100, which is
        ' fiscal_total 121 minus fiscal_iva 21.
        Valor("UPDATE factura SET fiscal_numero = 77, fiscal_total = 121, fiscal_iva = 21, fact_fecha_facturacion = ? WHERE fact_id = ?", Fecha(dia), factura)
        Linea(factura, "P" & g, 1, 121, 50, 1)
        Dim presupuesto = Venta(dia, "Presupuesto " & g, "PRESUPUESTO", 50)
        Venta(dia, "Eliminada " & g, "FACTURA B", 10, "Eliminado")
        Venta(dia.AddDays(1), "Otro dia " & g, "FACTURA B", 10)

        Dim ventas = Informe(central.minforme_ventas, LanteVia.My.MyProject.Forms.Ventas_LIST, "Cliente")
        ' Only the invoice and the quote appear. The "Eliminado" sale and the next-day sale are
        ' filtered out.
        Assert.Equal({"Factura " & g, "Presupuesto " & g}, ventas.filas.Select(Function(r) CStr(r("Cliente"))).OrderBy(Function(c) c))
        Assert.Equal(2, Filas(ventas.reporte, "cliente").Count)
        ' The PRESUPUESTO filter keeps just the quote among this test's rows.
        Assert.Single(Informe(central.minforme_ventas, LanteVia.My.MyProject.Forms.Ventas_LIST, "Cliente", "PRESUPUESTO").filas)

        ' Imprimir con ganancia y ver el detalle de la fila elegida.
        Dim lista = LanteVia.My.MyProject.Forms.Ventas_LIST
        central.minforme_ventas.PerformClick()
        lista.fecha1.Value = dia : lista.fecha2.Value = dia : lista.cfiltro.Text = "FACTURA B"
        lista.menuNuevo.PerformClick()
        ' With the FACTURA B filter, the profit print holds only the invoice, since the eliminated
        ' sale is still excluded.
        lista.bImprimirGanancia.PerformClick()
        Assert.Single(Filas(Reporte().filas, "cliente"))
        ' Points the current cell at the grid row whose first cell is the invoice id, so that Ver
        ' detalle prints that sale's single line.
        lista.grilla.CurrentCell = lista.grilla.Rows.Cast(Of DataGridViewRow)().First(Function(r) CLng(r.Cells(0).Value) = factura).Cells(0)
        lista.VerDetalleToolStripMenuItem.PerformClick()
        Assert.Equal("P" & g, Reporte().filas.Rows(0)("prod_id"))
        lista.Close()

        Dim caducidad = Informe(central.InformeDeVentasPorFechaDeCaducidadToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_LIST_CADUCIDAD, "Cliente")
        ' Both the invoice and the quote have fecha_caduca on dia, which gives two rows.
        Assert.Equal(2, caducidad.filas.Count)

        Assert.Contains(central.ListadoDePresupuestosToolStripMenuItem, central.InformesToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)())
        Dim presup = Informe(central.ListadoDePresupuestosToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_PRESUP, "Cliente")
        ' The Nro column carries the sale id of the quote.
        Assert.Equal(presupuesto, CLng(presup.filas.Single()("Nro")))
        Assert.Single(Filas(presup.reporte, "cliente"))

        Dim fiscal = Informe(central.ListadoDeVentasFiscalToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_FISCAL_LIST, "Cliente")
        Assert.Equal(100.0, CDbl(fiscal.filas.Single()("Neto")))
        Assert.Single(Filas(fiscal.reporte, "cliente"))
        Assert.StartsWith("Listado de Ventas Fiscal del ", Reporte().titulo)

        ' Un periodo sin ventas deja la grilla vacia y el total en 0, sin error.
        central.minforme_ventas.PerformClick()
        ' Read again because the earlier Close disposed the form, and My.Forms then hands out a
        ' new instance.
        lista = LanteVia.My.MyProject.Forms.Ventas_LIST
        lista.fecha1.Value = dia : lista.fecha2.Value = dia : lista.menuNuevo.PerformClick()
        ' 121 from the invoice plus 50 from the quote is 171. The two sales of 10 are not counted.
        Assert.Equal("Total: 171", lista.ltotal.Text)
        ' 1980 lies before the earliest random day, so this period holds none of the test's rows
        ' and must raise no message.
        lista.fecha1.Value = New Date(1980, 1, 1) : lista.fecha2.Value = New Date(1980, 1, 1)
        Assert.Empty(Responder(Sub() lista.menuNuevo.PerformClick()))
        Assert.Equal(0, lista.grilla.RowCount)
        Assert.Equal("Total: 0", lista.ltotal.Text)
        lista.Close()
    End Sub

    <Fact>
    Public Sub GananciasYProductosVendidosSumanLasLineasPorGrupo()
        Dim rubro = Insertar("INSERT INTO rubros (descrip) VALUES (?)", "Rubro " & g)
        Dim marca = Insertar("INSERT INTO marcas (descrip) VALUES (?)", "Marca " & g)
        Dim prov = Proveedor("Proveedor " & g)
        Valor("INSERT INTO productos (prod_id, prod_descrip, rubro_id, marca_id) VALUES (?, ?, ?, ?)", "X" & g, "X" & g, rubro, marca)
        Dim vta = Venta(dia, "Cliente " & g, "FACTURA B", 40)
        ' X sells 2 at 10 with cost 6, and Y sells 5 at 4 with cost 1. The next-day line of X
        ' stays outside the period.
        Linea(vta, "X" & g, 2, 10, 6, prov)
        Linea(vta, "Y" & g, 5, 4, 1, prov)
        Linea(Venta(dia.AddDays(1), "Cliente " & g, "FACTURA B", 10), "X" & g, 1, 10, 6, prov)

        Dim porProveedor = Informe(central.GananciaPorProveedorToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_GANANCIA_PROVEEDOR, "Proveedor")
        Dim fila = porProveedor.filas.Single()
        ' Totals for the one provider: quantity 2+5=7, sale 20+20=40, cost 12+5=17, profit
        ' 40-17=23.
        Assert.Equal({7.0, 40.0, 17.0, 23.0}, {"Cantidad", "Venta", "Costo", "Ganancia"}.Select(Function(c) CDbl(fila(c))))
        ' The printed report has a single row for this test, and its prod_cant column carries the
        ' provider's 23.
        Assert.Equal(23.0, CDbl(Filas(porProveedor.reporte, "prod_desc").Single()("prod_cant")))

        ' Only X has a productos row with rubro and marca. Its profit is 20 minus 12, which gives
        ' 8, and Y adds nothing to either report.
        Assert.Equal(8.0, CDbl(Informe(central.InformeDeGananciaPorRubroToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_GANANCIA_RUBRO, "Rubro").filas.Single()("Ganancia")))
        Assert.Equal(8.0, CDbl(Informe(central.InformeDeGananciaPorMarcasToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_GANANCIA_MARCAS, "Marca").filas.Single()("Ganancia")))

        Dim ranking = Informe(central.InformeDeProductosVendidosToolStripMenuItem, LanteVia.My.MyProject.Forms.Ventas_RANKING_PRODUCTOS, "Producto")
        ' Ordered by quantity sold: Y with 5 comes before X with 2.
        Assert.Equal({"Y" & g, "X" & g}, ranking.filas.Select(Function(r) CStr(r("Producto"))))
        Assert.Equal({5.0, 2.0}, Filas(ranking.reporte, "prod_desc").Select(Function(r) CDbl(r("prod_cant"))))
    End Sub

    <Fact>
    Public Sub MovimientosDeCajaDelPeriodoConLoQueSaleEnNegativo()
        Dim prov = Proveedor("Proveedor " & g)
        Dim clie = Insertar("INSERT INTO clientes (clie_nombres) VALUES (?)", "Cliente " & g)
        Valor("INSERT INTO gastos (gasto_descrip, gasto_monto, caja, gasto_fecha) VALUES (?, 30, 'SI', ?)", "Gasto " & g, Fecha(dia))
        ' A caja value of NO keeps this expense out of the cash report, and so does the next day
        ' for the expense after it.
        Valor("INSERT INTO gastos (gasto_descrip, gasto_monto, caja, gasto_fecha) VALUES (?, 99, 'NO', ?)", "Fuera de caja " & g, Fecha(dia))
        Valor("INSERT INTO gastos (gasto_descrip, gasto_monto, caja, gasto_fecha) VALUES (?, 99, 'SI', ?)", "Otro dia " & g, Fecha(dia.AddDays(1)))
        Valor("INSERT INTO caja_retiros (ret_descrip, ret_monto, caja, ret_fecha) VALUES (?, 20, 'SI', ?)", "Retiro " & g, Fecha(dia))
        Valor("INSERT INTO caja_ingresos (ing_descrip, ing_monto, caja, ing_fecha) VALUES (?, 50, 'SI', ?)", "Ingreso " & g, Fecha(dia))
        Valor("INSERT INTO cuenta_corriente_prov (operacion, monto, prov_id, fecha, caja) VALUES ('PAGO', 10, ?, ?, 'SI')", prov, Fecha(dia))
        Valor("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fecha, caja) VALUES ('PAGO', 40, ?, ?, 'SI')", clie, Fecha(dia))

        Dim movimientos = Informe(central.SubMenu_InfMov_Caja, LanteVia.My.MyProject.Forms.Ventas_MOVIM_CAJA_LIST, "Detalle")
        ' Outgoing money is shown negative: expense 30, withdrawal 20 and payment to a provider
        ' 10. The incoming cash of 50 and the account collection of 40 stay positive.
        Assert.Equal({"COBRO DE CUENTA CORRIENTE 40", "GASTOS -30", "INGRESO DE EFECTIVO 50", "PAGO A PROVEEDOR -10", "RETIRO DE EFECTIVO -20"},
                     movimientos.filas.Select(Function(r) r("Movimiento") & " " & CDbl(r("Monto"))).OrderBy(Function(t) t))
        Assert.Equal(5, Filas(movimientos.reporte, "Detalle").Count)
        ' The GASTOS filter leaves only the expense among this test's rows.
        Assert.Equal("GASTOS", Informe(central.SubMenu_InfMov_Caja, LanteVia.My.MyProject.Forms.Ventas_MOVIM_CAJA_LIST, "Detalle", "GASTOS").filas.Single()("Movimiento"))
    End Sub

    <Fact>
    Public Sub ComprasYLibroIvaDelPeriodoPorProveedor()
        Dim prov = Proveedor("Proveedor " & g)
        Dim compra = Insertar("INSERT INTO compras (prov_id, compra_fecha, compra_fact, compra_monto_fact, neto21, iva21, fact_tipo) VALUES (?, ?, '0001-1', 1210, 1000, 210, 'FACTURA A')", prov, Fecha(dia))
        Valor("INSERT INTO compras_det (compra_id, prod_id, prod_descrip, prod_cant, prod_total) VALUES (?, ?, ?, 1, 1210)", compra, "X" & g, "X" & g)
        ' A purchase on the next day with no g in its text, which is expected to be absent from
        ' the purchase list.
        Insertar("INSERT INTO compras (prov_id, compra_fecha, compra_monto_fact) VALUES (?, ?, 5)", prov, Fecha(dia.AddDays(1)))

        ' This list filters by the provider name, which contains g.
        Dim compras = Informe(central.ListadoDeComprasToolStripMenuItem, LanteVia.My.MyProject.Forms.Proveedores_COMPRAS_LIST, "Proveedor", "Proveedor " & g)
        Assert.Equal(compra, CLng(compras.filas.Single()("Nro")))
        Assert.Equal("X" & g, Filas(compras.reporte, "proveedor").Single()("prod_id"))

        Dim lista = LanteVia.My.MyProject.Forms.Proveedores_COMPRAS_LIST
        central.ListadoDeComprasToolStripMenuItem.PerformClick()
        lista.fecha1.Value = dia : lista.fecha2.Value = dia : lista.cfiltro.Text = "Proveedor " & g
        lista.menuNuevo.PerformClick()
        ' No row is picked, so the detail uses the grid's current row, which is the only purchase
        ' listed.
        lista.VerDetalleToolStripMenuItem.PerformClick()
        Assert.Equal(compra, CLng(Reporte().filas.Rows.Cast(Of DataRow)().Single()("compra_id")))
        lista.Close()

        Dim libro = Informe(central.LibroIVAComprasToolStripMenuItem, LanteVia.My.MyProject.Forms.Proveedores_LIBRO_IVA_COMPRAS, "Proveedor")
        Dim fila = libro.filas.Single()
        ' The CUIT comes from Proveedor, and the three amounts are those written at insert,
        ' compared as text.
        Assert.Equal({"20-12345678-9", "1000", "210", "1210"}, {"CUIT", "Neto21", "IVA21", "Total"}.Select(Function(c) Convert.ToString(fila(c))))
        Assert.Single(Filas(libro.reporte, "Proveedor"))
    End Sub

    <Fact>
    Public Sub BusquedaDeProveedoresAbreElElegidoEnSuFicha()
        Dim prov = Proveedor("Proveedor " & g)
        central.BusquedaDeProveedoresToolStripMenuItem.PerformClick()
        Dim bus = LanteVia.My.MyProject.Forms.Proveedores_BUS
        ' Typing in tbus filters the grid as the text changes. Only the new provider holds g, so
        ' one row is left.
        bus.tbus.Text = g
        Assert.Equal(prov, CLng(bus.grilla.Rows.Cast(Of DataGridViewRow)().Single().Cells(0).Value))
        Assert.Equal("Cantidad en Seleccion: 1", bus.lcant.Text)

        ' Raises the grid's protected double-click handler through Disparar, which opens the
        ' chosen provider in Proveedores_ABM.
        Disparar(bus.grilla, "OnDoubleClick", EventArgs.Empty)
        Dim ficha = LanteVia.My.MyProject.Forms.Proveedores_ABM
        Assert.Equal("Proveedor " & g, ficha.traz.Text)
        Assert.Equal(CStr(prov), ficha.tcod.Text)
        ' Closing the record form asks for confirmation, which is answered Yes.
        Responder(Sub() ficha.Close(), DialogResult.Yes)

        Dim csv = Path.Combine(Application.StartupPath, "proveedores_bus.csv")
        Responder(Sub() bus.menuExportar.PerformClick())
        ' The export starts each line with the id and the business name, separated by ";".
        Assert.Contains(File.ReadAllLines(csv), Function(l) l.StartsWith(prov & ";Proveedor " & g & ";"))
        bus.Close()
    End Sub

    <Fact>
    Public Sub ResumenDiarioDePedidosSoloSeAbreAlAplicarElDia()
        Dim prov = Proveedor("Proveedor " & g)
        Dim pedido = Insertar("INSERT INTO pedidos (prov_id, ped_fecha, ped_estado) VALUES (?, ?, 'Inicial')", prov, Fecha(dia))
        Valor("INSERT INTO pedidos_det (ped_id, prod_id, prod_descrip, prod_stock_ped) VALUES (?, ?, ?, 3)", pedido, "X" & g, "X" & g)
        central.ListadoDePedidosToolStripMenuItem.PerformClick()
        Dim lista = LanteVia.My.MyProject.Forms.Proveedores_PED_LIST
        Dim visor = LanteVia.My.MyProject.Forms.CrystalReport.CrystalReportViewer1

        ' Keeps the viewer's current source, so the test can show that closing the dialog without
        ' applying prints nothing new.
        Dim antes = visor.ReportSource
        ConDialogos(Sub() lista.boton_Resumen_diario.PerformClick(), Sub(d) d.Close())
        Assert.Same(antes, visor.ReportSource)

        ' On the second try the dialog gets dia and is applied, which fills the viewer with that
        ' day's order lines.
        ConDialogos(Sub() lista.boton_Resumen_diario.PerformClick(), Sub(d)
                                                                          Dim resumen = CType(d, Proveedores_Resumen_Diario)
                                                                          resumen.tfecha.Value = dia
                                                                          resumen.menuAplicar.PerformClick()
                                                                      End Sub)
        Assert.Equal("X" & g, Filas(Reporte().filas, "prod_id").Single()("prod_id"))
        ' The title names the chosen day as a long date.
        Assert.Contains(dia.ToLongDateString(), Reporte().titulo)
        lista.Close()
    End Sub

    <Fact>
    Public Sub ListadoDetalladoAbreLaVentaDeLaFilaYLiquidacionImprimeLasDelVendedor()
        Dim vta = Venta(dia, "Cliente " & g, "FACTURA B", 10, vendedor:="Vendedor " & g)
        Linea(vta, "P" & g, 1, 10, 5, 1)

        central.ListadoDeVentasDetalladoToolStripMenuItem.PerformClick()
        Dim det = LanteVia.My.MyProject.Forms.Ventas_LIST_DET
        ' Filters the detailed list by product text, so only the line holding g is listed and sits
        ' in the first row.
        det.fecha1.Value = dia : det.fecha2.Value = dia : det.tprod.Text = g
        det.menuNuevo.PerformClick()
        det.grilla.CurrentCell = det.grilla.Rows(0).Cells(0)
        ' Ver resumen prints the sale behind the current row, whose Numero must be this test's
        ' sale.
        det.VerResumenToolStripMenuItem.PerformClick()
        Assert.Equal(vta, CLng(Reporte().filas.Rows.Cast(Of DataRow)().Single()("Numero")))
        det.Close()

        ' unVendedor is set before Show, so printing covers only this test's seller and finds the
        ' one sale.
        Dim liq = New Ventas_LIQUIDACION With {.unVendedor = "Vendedor " & g}
        liq.Show()
        liq.menuImprimir.PerformClick()
        Assert.Equal(vta, CLng(Reporte().filas.Rows.Cast(Of DataRow)().Single()("Numero")))
        liq.Close()
    End Sub

End Class
