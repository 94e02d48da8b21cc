''' <summary>
''' Ventas: la pantalla de venta (VENTAS_ABM), las entregas (ENTREGAS_ABM), la gestion de ventas
''' (Ventas_GESTION) y los dialogos que abren.
''' </summary>
Public Class VentasTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test and
    ''' each one starts after an administrator login.
    ''' </summary>
    Public Sub New()
        IngresarAdministrador()
    End Sub

    ''' <summary>
    ''' Default instance of the main form; the tests read and temporarily overwrite its sys_ and
    ''' ven_ settings through it.
    ''' </summary>
    Private Shared ReadOnly Property Central As inicioCentral
        Get
            Return LanteVia.My.MyProject.Forms.inicioCentral
        End Get
    End Property

    ''' <summary>
    ''' Ten upper-case hex characters from a GUID. The "N" format has no hyphens, so the text is
    ''' safe to glue into codes and names. Tests rely on it so their rows never clash with rows from
    ''' earlier runs.
    ''' </summary>
    Private Shared Function Unico() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 10).ToUpper()
    End Function

    ''' <summary>
    ''' Converts the first value the query returns into a Double, so the asserts can compare counts,
    ''' totals and stock as plain numbers.
    ''' </summary>
    Private Shared Function Numero(ByVal sql As String, ByVal ParamArray parametros() As Object) As Double
        Return Convert.ToDouble(Valor(sql, parametros))
    End Function

    ''' <summary>Un producto con precio de lista 1 y stock, cargado directo en la tabla.</summary>
    Private Shared Function Producto(ByVal precio As Double, ByVal stock As Double, Optional ByVal alerta As String = "NO", Optional ByVal manual As String = "NO") As String
        ' The random suffix makes the code unique. That lets VentaDe and the stock queries find
        ' exactly the rows this test created.
        Dim codigo As String = "V" & Unico()
        ' The cost is half the list price. For example Producto(100, 10) stores cost 50, list
        ' price 100 and stock 10. The alert and manual-price flags default to "NO".
        Valor("INSERT INTO productos (prod_id, prod_descrip, prod_precos, prod_pre1, prod_stock_act, prod_alerta, prod_precio_manual) VALUES (?,?,?,?,?,?,?)",
              codigo, "VENTA " & codigo, precio / 2, precio, stock, alerta, manual)
        Return codigo
    End Function

    ''' <summary>Un negocio que envia y recibe; devuelve su texto de combo "cod - descrip".</summary>
    Private Shared Function Deposito(ByVal controla As Integer) As String
        ' The random description is what the id is read back by, so it must not repeat.
        Dim desc As String = "DEP " & Unico()
        ' The depot can both send and receive; stock_cont takes the argument. The tests pass 1 for
        ' a depot whose stock is checked and moved, and 0 for one that is not.
        Valor("INSERT INTO negocios (descrip, prefijo, stock_env, stock_rec, stock_cont) VALUES (?, 'NEG', 1, 1, ?)", desc, controla)
        ' Builds the combo text as prefix plus id, for example "NEG12 - DEP ...". The part before
        ' the first space is the dep_id used in productos_dep.
        Return "NEG" & Valor("SELECT id FROM negocios WHERE descrip = ?", desc).ToString() & " - " & desc
    End Function

    Private Shared Function StockEn(ByVal codigo As String, ByVal deposito As String) As Double
        ' Keeps only the "NEG12" part of the combo text. SUM with IFNULL returns 0 when the
        ' product has no row for that depot, so a destination without stock reads 0 instead of
        ' failing.
        Return Numero("SELECT IFNULL(SUM(prod_stock_act),0) FROM productos_dep WHERE prod_id = ? AND dep_id = ?", codigo, deposito.Split(" "c)(0))
    End Function

    Private Shared Function Stock(ByVal codigo As String) As Double
        Return Numero("SELECT prod_stock_act FROM productos WHERE prod_id = ?", codigo)
    End Function

    ''' <summary>La venta (o entrega) que lleva el producto.</summary>
    Private Shared Function VentaDe(ByVal codigo As String) As Double
        ' Product codes are unique per test, so the highest invoice id among its detail lines is
        ' the sale or delivery just closed for it.
        Return Numero("SELECT MAX(fact_id) FROM factura_detalle WHERE prod_id = ?", codigo)
    End Function

    ''' <summary>Tipea el codigo y la cantidad y da Enter, como en el mostrador.</summary>
    Private Shared Function Ingreso(ByVal f As Form, ByVal codigo As String, ByVal cantidad As Integer) As List(Of String)
        ' The search covers nested controls; taking item (0) assumes the form has a control named
        ' tcod.
        Dim tcod = CType(f.Controls.Find("tcod", True)(0), TextBox)
        ' The quantity goes in before the code, because the Enter that follows adds the line with
        ' whatever tcan holds at that moment.
        f.Controls.Find("tcan", True)(0).Text = cantidad.ToString()
        tcod.Text = codigo
        ' Enter is sent as a form-level key press, not typed into the box. The returned list is
        ' what the asserts inspect for messages shown while the line was added.
        Return Responder(Sub() Disparar(f, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
    End Function

    ''' <summary>
    ''' Sends a function key to the form, for example F12 to close or F10 to clear. Any question
    ''' asked meanwhile is answered with respuesta, which is Yes unless given.
    ''' </summary>
    Private Shared Function Tecla(ByVal f As Form, ByVal k As Keys, Optional ByVal respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Return Responder(Sub() Disparar(f, "OnKeyDown", New KeyEventArgs(k)), respuesta)
    End Function

    ''' <summary>Elige la forma de pago con F11 en su dialogo.</summary>
    Private Shared Function FormaDePago(ByVal f As VENTAS_ABM, ByVal forma As String, Optional ByVal efectivo As String = "0", Optional ByVal entrega As String = "0") As List(Of String)
        ' F11 opens the payment dialog, and the second lambda fills that dialog while it is open.
        Return ConDialogos(Sub() Disparar(f, "OnKeyDown", New KeyEventArgs(Keys.F11)),
                           Sub(d)
                               Dim fp = CType(d, Ventas_Formas_Pago)
                               ' The payment is picked by its displayed text. If no item matches,
                               ' the dialog keeps its current selection.
                               For i As Integer = 0 To fp.cfpago.Items.Count - 1
                                   If fp.cfpago.GetItemText(fp.cfpago.Items(i)) = forma Then fp.cfpago.SelectedIndex = i
                               Next
                               fp.tefectivo.Text = efectivo
                               fp.tentrega.Text = entrega
                               ' Cash and down payment are applied together with the payment type.
                               ' For PAGO COMBINADO the cash amount decides the card part.
                               fp.menuAplicar.PerformClick()
                           End Sub)
    End Function

    ''' <summary>Elige el cliente con F2 en la busqueda de clientes.</summary>
    Private Shared Sub ElijoCliente(ByVal f As VENTAS_ABM, ByVal nombre As String)
        ' F2 opens the customer search, where the name typed into tbus filters the grid.
        ConDialogos(Sub() Disparar(f, "OnKeyDown", New KeyEventArgs(Keys.F2)),
                    Sub(d)
                        CType(d, Clientes_BUS).tbus.Text = nombre
                        ' Enter on the result grid picks the matching customer and returns it to
                        ' the sale.
                        Disparar(CType(d, Clientes_BUS).grilla, "OnKeyDown", New KeyEventArgs(Keys.Return))
                    End Sub)
    End Sub

    ''' <summary>
    ''' clie_hab_cta is "SI" or "NO". The current-account tests use it to get a customer with or
    ''' without credit enabled.
    ''' </summary>
    Private Shared Function Cliente(ByVal habilitado As String) As String
        Dim nombre As String = "CLIENTE " & Unico()
        Valor("INSERT INTO clientes (clie_nombres, clie_hab_cta) VALUES (?, ?)", nombre, habilitado)
        Return nombre
    End Function

    Private Shared Function NuevaVenta() As VENTAS_ABM
        ' A fresh instance rather than the My.Forms default one, so state left on the default sale
        ' form does not leak into the test.
        Dim f As New VENTAS_ABM
        f.Show()
        Return f
    End Function

    ''' <summary>Un pedido cerrado por la pantalla de venta; devuelve su numero.</summary>
    Private Shared Function PedidoCerrado(ByVal codigo As String, ByVal cantidad As Integer) As Double
        Dim f = NuevaVenta()
        Ingreso(f, codigo, cantidad)
        ' Closes through the bcerrar button instead of F12. The assert after it requires no
        ' messages, so a plain order closes without questions.
        Dim mensajes = Responder(Sub() f.bcerrar.PerformClick())
        f.Close()
        Assert.Empty(mensajes)
        Return VentaDe(codigo)
    End Function

    Private Shared Function Gestion(ByVal venta As Double) As Ventas_GESTION
        ' Uses the default instance because other screens, such as the delivery form's bGestion
        ' button, open that same one.
        Dim g = LanteVia.My.MyProject.Forms.Ventas_GESTION
        g.Show()
        ' Loads one sale by id so the grid and detail grid show just that sale.
        g.SeleccionoVentaRemotamente(venta)
        Return g
    End Function

    Private Shared Sub CambioEstado(ByVal g As Ventas_GESTION, ByVal estado As String)
        ' The status dialog sets fact_estado. The Cancelado tests show it also moves stock.
        ConDialogos(Sub() g.menuEstado.PerformClick(),
                    Sub(d)
                        CType(d, Ventas_GESTION_EST).cest.SelectedItem = estado
                        CType(d, Ventas_GESTION_EST).menuAplicar.PerformClick()
                    End Sub)
    End Sub

    <Fact>
    Public Sub VentaConDosProductosYFormaDePagoSeCierra()
        ' List prices 100 and 50, stock 10 and 5.
        Dim p1 = Producto(100, 10)
        Dim p2 = Producto(50, 5)
        LanteVia.My.MyProject.Forms.inicioCentral.SubMenuPuntoDeVenta.PerformClick()
        Dim f = LanteVia.My.MyProject.Forms.VENTAS_ABM
        Assert.True(f.Visible)
        Assert.Empty(Ingreso(f, p1, 2))
        Assert.Empty(Ingreso(f, p2, 1))
        ' Quantities add up: 2 + 1 = 3 items.
        Assert.Equal("Cant. Items: 3", f.lcantidad.Text)
        ' The total is 2 x 100 + 1 x 50 = 250, formatted with the configured number of decimals.
        Assert.Equal("$" & FormatNumber(250, Central.sys_cant_dec), f.ltotal.Text)

        ' In a combined payment of 250 with 100 in cash, the remaining 150 goes to card, which is
        ' what combinado_tar is checked for below.
        Assert.Empty(FormaDePago(f, "PAGO COMBINADO", efectivo:="100"))
        Assert.Equal("PAGO COMBINADO", f.lformapago.Text)
        ' El historial de una nota de credito lleva el numero fiscal, que puede coincidir con el de esta venta.
        Dim historial = Numero("SELECT IFNULL(MAX(id), 0) FROM factura_hist")
        ' Closing must show no messages and leave the grid empty for the next sale.
        Dim mensajes = Responder(Sub() f.bcerrar.PerformClick())
        Assert.Empty(mensajes)
        Assert.Equal(0, f.grilla.RowCount)
        f.Close()

        Dim venta = VentaDe(p1)
        Assert.Equal(venta, VentaDe(p2))
        Assert.Equal("PAGO COMBINADO", Valor("SELECT fact_fpago FROM factura WHERE fact_id = ?", venta))
        Assert.Equal(250.0, Numero("SELECT fact_total FROM factura WHERE fact_id = ?", venta))
        ' 250 total minus 100 cash = 150 on card.
        Assert.Equal(150.0, Numero("SELECT combinado_tar FROM factura WHERE fact_id = ?", venta))
        Assert.True(Numero("SELECT fact_numero FROM factura WHERE fact_id = ?", venta) > 0)
        Assert.Equal(1.0, Numero("SELECT COUNT(*) FROM factura_cliente WHERE fact_id = ?", venta))
        ' Counts only history rows newer than the snapshot, and expects two of them for this sale.
        Assert.Equal(2.0, Numero("SELECT COUNT(*) FROM factura_hist WHERE fact_id = ? AND id > ?", venta, historial))
        ' Closing a sale lowers stock by the quantity sold: 10 - 2 = 8 and 5 - 1 = 4.
        Assert.Equal(8.0, Stock(p1))
        Assert.Equal(4.0, Stock(p2))
        Assert.Equal(1.0, Numero("SELECT COUNT(*) FROM productos_hist WHERE prod_id = ?", p2))
    End Sub

    <Fact>
    Public Sub EntregaSeGuardaConSuNumeroDeTalonario()
        ' Both depots check stock, so the delivery must take from one and add to the other.
        Dim ori = Deposito(1)
        Dim des = Deposito(1)
        Dim p = Producto(100, 0)
        ' The origin gets 10 units in productos_dep, while the product's general stock stays 0.
        Valor("INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) VALUES (?,?,10)", p, ori.Split(" "c)(0))
        LanteVia.My.MyProject.Forms.inicioCentral.SubMenuVentas.PerformClick()
        Dim f = LanteVia.My.MyProject.Forms.ENTREGAS_ABM
        ' menuTipoVenta cycles the document type; one click is enough when the label is not
        ' already "ENTREGA (E)".
        If f.lventa.Text <> "ENTREGA (E)" Then f.menuTipoVenta.PerformClick()
        Assert.Equal("ENTREGA (E)", f.lventa.Text)
        f.cori.Text = ori
        f.cdes.Text = des
        Assert.Empty(Ingreso(f, p, 3))
        ' Reads the counter before closing. The delivery must take this number, and the counter
        ' must then move on by one.
        Dim talonario = Numero("SELECT tal_numero FROM talonario WHERE tal_id = 'ENTREGA (E)'")
        Assert.Empty(Tecla(f, Keys.F12))
        f.Close()

        Dim entrega = VentaDe(p)
        Assert.Equal("ENTREGA (E)", Valor("SELECT fact_tipo FROM factura WHERE fact_id = ?", entrega))
        Assert.Equal(talonario, Numero("SELECT fact_numero FROM factura WHERE fact_id = ?", entrega))
        ' Each closed delivery advances its book number by one.
        Assert.Equal(talonario + 1, Numero("SELECT tal_numero FROM talonario WHERE tal_id = 'ENTREGA (E)'"))
        ' Moves 3 units: the origin goes 10 to 7, and the destination goes from no row to 3.
        Assert.Equal(7.0, StockEn(p, ori))
        Assert.Equal(3.0, StockEn(p, des))
    End Sub

    <Fact>
    Public Sub GestionEncuentraYCambiaVentaYEntrega()
        Dim p = Producto(100, 10)
        Dim venta = PedidoCerrado(p, 2)
        ' These depots do not check stock, so product q can be delivered with 0 stock.
        Dim ori = Deposito(0)
        Dim des = Deposito(0)
        Dim e As New ENTREGAS_ABM
        e.Show()
        e.cori.Text = ori
        e.cdes.Text = des
        Dim q = Producto(10, 0)
        ' No message check here; only the F12 close must be silent.
        Ingreso(e, q, 1)
        Assert.Empty(Tecla(e, Keys.F12))
        e.Close()
        Dim entrega = VentaDe(q)

        LanteVia.My.MyProject.Forms.inicioCentral.SubMenuGestion.PerformClick()
        Dim g = Gestion(venta)
        ' The sale has one line, product p, in the detail grid.
        Assert.Equal(1, g.grilla.RowCount)
        Assert.Equal(1, g.grilla_det.RowCount)
        Assert.Equal(p, g.grilla_det(0, 0).Value)
        CambioEstado(g, "En Ruta")
        Assert.Equal("En Ruta", Valor("SELECT fact_estado FROM factura WHERE fact_id = ?", venta))

        ' The same screen switches to the delivery, so it lists sales and deliveries alike.
        g.SeleccionoVentaRemotamente(entrega)
        Assert.Equal(q, g.grilla_det(0, 0).Value)
        ConDialogos(Sub() g.menuObservacion.PerformClick(),
                    Sub(d)
                        CType(d, Ventas_GESTION_OBS).tobs.Text = "ENTREGADO EN MANO"
                        CType(d, Ventas_GESTION_OBS).menuAplicar.PerformClick()
                    End Sub)
        Assert.Equal("ENTREGADO EN MANO", Valor("SELECT fact_obs FROM factura WHERE fact_id = ?", entrega))
        Assert.Contains("ENTREGADO EN MANO", g.lobs.Text)
        g.Close()
    End Sub

    <Fact>
    Public Sub CierreRechazaVentaVaciaCajaCerradaYFacturaASinCuit()
        Dim f = NuevaVenta()
        ' With no lines, F12 is refused with this exact message.
        Assert.Contains("Error, no es posible cerrar una venta vacia." & vbNewLine & vbNewLine & "Verifique los productos ingresados.", Tecla(f, Keys.F12))

        Dim p = Producto(100, 10)
        Ingreso(f, p, 1)
        Dim control = Central.sys_control_caja
        Dim negocio = Central.sys_negocio
        ' Forces per-business cash control onto a business name that cannot have an open cash
        ' register. Closing must then ask for the register to be opened.
        Central.sys_control_caja = "NEGOCIO"
        Central.sys_negocio = "SIN CAJA " & Unico()
        ' The original settings are put back and reloaded even if the assert fails, so later tests
        ' see the real cash configuration.
        Try
            Assert.Contains("Realice la Apertura de Caja", String.Join("|", Tecla(f, Keys.F12)))
        Finally
            Central.sys_control_caja = control
            Central.sys_negocio = negocio
            RecuperoConf_Caja()
        End Try

        ' Clicks through the types until FACTURA A comes up. The sale has no customer, so it has
        ' no CUIT.
        While f.lventa.Text <> "FACTURA A"
            f.menuTipoVenta.PerformClick()
        End While
        Assert.Contains("Error, una FACTURA A requiere un cliente con un numero de CUIT válido.", Tecla(f, Keys.F12))
        Assert.Equal(1, f.grilla.RowCount)
        f.Close()
        ' None of the three refusals wrote a detail line or touched stock.
        Assert.Equal(0.0, Numero("SELECT COUNT(*) FROM factura_detalle WHERE prod_id = ?", p))
        Assert.Equal(10.0, Stock(p))
    End Sub

    <Fact>
    Public Sub PresupuestoNoAlteraStock()
        Dim p = Producto(100, 10)
        Dim f = NuevaVenta()
        ' Clicks through the types until PRESUPUESTO comes up.
        While f.lventa.Text <> "PRESUPUESTO"
            f.menuTipoVenta.PerformClick()
        End While
        Ingreso(f, p, 4)
        Assert.Empty(Tecla(f, Keys.F12))
        f.Close()
        Assert.Equal("PRESUPUESTO", Valor("SELECT fact_tipo FROM factura WHERE fact_id = ?", VentaDe(p)))
        ' A quote is saved as a document, but stock stays 10 and no stock history row is written.
        Assert.Equal(10.0, Stock(p))
        Assert.Equal(0.0, Numero("SELECT COUNT(*) FROM productos_hist WHERE prod_id = ?", p))
    End Sub

    <Fact>
    Public Sub CuentaCorrienteDejaLaDeudaYRechazaLaCuentaBloqueada()
        Dim p = Producto(100, 10)
        Dim f = NuevaVenta()
        ' The first customer has the current account disabled.
        ElijoCliente(f, Cliente("NO"))
        Ingreso(f, p, 2)
        ' The refusal leaves the payment at EFECTIVO.
        Assert.Contains("El cliente seleccionado no tiene habilitada la Cuenta Corriente.", FormaDePago(f, "CUENTA CORRIENTE"))
        Assert.Equal("EFECTIVO", f.lformapago.Text)

        ElijoCliente(f, Cliente("SI"))
        ' With account enabled and 30 paid now, 200 - 30 = 170 goes to the account.
        Assert.Empty(FormaDePago(f, "CUENTA CORRIENTE", entrega:="30"))
        Assert.Equal("A Cuenta Corriente $ " & FormatNumber(170, Central.sys_cant_dec), f.lcuenta.Text)
        Assert.Empty(Tecla(f, Keys.F12))
        f.Close()

        Dim venta = VentaDe(p)
        ' The account holds the full 200 as debt and the 30 as a separate payment.
        Assert.Equal(200.0, Numero("SELECT monto FROM cuenta_corriente WHERE fact_id = ? AND operacion = 'DEUDA'", venta))
        Assert.Equal(30.0, Numero("SELECT monto FROM cuenta_corriente WHERE fact_id = ? AND operacion = 'PAGO'", venta))
        Assert.Equal(30.0, Numero("SELECT fact_ctacte FROM factura WHERE fact_id = ?", venta))
        Assert.Equal("NO", Valor("SELECT comision_vendedor FROM factura WHERE fact_id = ?", venta))
    End Sub

    <Fact>
    Public Sub DescuentoDeLaFormaDePagoBajaElTotal()
        Dim detalle = "DESC " & Unico()
        ' Adds a detail of -10 to payment type 1. On a 200 subtotal it gives a discount of 20, so
        ' the value works as a percentage.
        Valor("INSERT INTO formas_pago_det (descrip, valor, fpago_id) VALUES (?, -10, 1)", detalle)
        Try
            Dim p = Producto(100, 10)
            Dim f = NuevaVenta()
            Ingreso(f, p, 2)
            Assert.Empty(FormaDePago(f, "EFECTIVO"))
            ' 2 x 100 = 200, minus 10 percent = 20, which leaves 180.
            Assert.Equal(FormatNumber(20, Central.sys_cant_dec), f.ldes.Text)
            Assert.Equal("$" & FormatNumber(180, Central.sys_cant_dec), f.ltotal.Text)
            Assert.Empty(Tecla(f, Keys.F12))
            f.Close()
            Assert.Equal(180.0, Numero("SELECT fact_total FROM factura WHERE fact_id = ?", VentaDe(p)))
            Assert.Equal(20.0, Numero("SELECT fact_desc FROM factura WHERE fact_id = ?", VentaDe(p)))
        Finally
            ' Removed even on failure, so other tests paying in cash get no discount.
            Valor("DELETE FROM formas_pago_det WHERE descrip = ?", detalle)
        End Try
    End Sub

    <Fact>
    Public Sub LimpiarVentaPreguntaAntes()
        Dim f = NuevaVenta()
        Ingreso(f, Producto(100, 10), 1)
        ' F10 asks before clearing; answering No must keep the line.
        Dim mensajes = Tecla(f, Keys.F10, DialogResult.No)
        Assert.Contains("Se perderan los datos actuales", String.Join("|", mensajes))
        Assert.Equal(1, f.grilla.RowCount)
        ' The button clears the sale; afterwards both the grid and the item count are empty.
        Responder(Sub() f.binicializo_venta.PerformClick())
        Assert.Equal(0, f.grilla.RowCount)
        Assert.Equal("Cant. Items: 0", f.lcantidad.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AlertaDeStockCuentaLoQueYaEstaEnLaGrilla()
        Dim p = Producto(100, 3, alerta:="SI")
        Dim f = NuevaVenta()
        ' Stock 3 with the alert on: the first 2 fit.
        Assert.Empty(Ingreso(f, p, 2))
        ' Another 2 would make 4 against a stock of 3. The check counts what is already in the
        ' grid, and the grid keeps one row.
        Dim mensajes = Ingreso(f, p, 2)
        Assert.Contains("No dispone de stock suficiente", String.Join("|", mensajes))
        Assert.Equal(1, f.grilla.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub PrecioManualSeIngresaEnSuDialogo()
        Dim p = Producto(0, 10, manual:="SI")
        Dim f = NuevaVenta()
        f.tcod.Text = p
        ' Pressing Enter on a manual-price product opens the price dialog instead of adding the
        ' line directly.
        Dim mensajes = ConDialogos(Sub() Disparar(f, "OnKeyPress", New KeyPressEventArgs(ChrW(13))),
                                   Sub(d)
                                       Dim pre = CType(d, Ventas_PRE_Man)
                                       pre.tprecio.Text = "x"
                                       pre.menuAplicar.PerformClick()
                                       pre.tprecio.Text = "75"
                                       pre.menuAplicar.PerformClick()
                                   End Sub)
        ' The non-numeric "x" gives exactly one message; the second apply with 75 is accepted.
        Assert.Equal(New List(Of String) From {"Verifique el precio ingresado."}, mensajes)
        ' Column 3 of the sale grid holds the unit price.
        Assert.Equal(75.0, CDbl(f.grilla(3, 0).Value))
        f.Close()
    End Sub

    <Fact>
    Public Sub EdicionDesdeGestionReescribeLaMismaVenta()
        Dim p = Producto(100, 10)
        Dim venta = PedidoCerrado(p, 2)
        Dim g = Gestion(venta)
        Dim f = LanteVia.My.MyProject.Forms.VENTAS_ABM
        ' Clears whatever an earlier test left on the default sale form, so the edit loads into an
        ' empty grid.
        If f.Visible Then Responder(Sub() f.binicializo_venta.PerformClick())
        ' Editing opens the sale in the default VENTAS_ABM with its one saved line.
        g.menuEditar.PerformClick()
        g.Close()
        Assert.Equal(1, f.grilla.RowCount)
        Ingreso(f, p, 1)
        Assert.Empty(Tecla(f, Keys.F12))
        f.Close()

        ' Editing rewrites the same invoice id rather than creating a new one.
        Assert.Equal(venta, VentaDe(p))
        Assert.Equal(2.0, Numero("SELECT COUNT(*) FROM factura_detalle WHERE fact_id = ?", venta))
        Assert.Equal("SI", Valor("SELECT fact_editada FROM factura WHERE fact_id = ?", venta))
        ' The edited sale has lines of 2 and 1 at 100, so 300. Stock ends at 10 - 3 = 7.
        Assert.Equal(300.0, Numero("SELECT fact_total FROM factura WHERE fact_id = ?", venta))
        Assert.Equal(7.0, Stock(p))
    End Sub

    <Fact>
    Public Sub CancelarDevuelveElStockYSalirDeCanceladoLoRetira()
        Dim p = Producto(100, 10)
        Dim venta = PedidoCerrado(p, 4)
        ' Closing the 4-unit order left 10 - 4 = 6.
        Assert.Equal(6.0, Stock(p))
        Dim g = Gestion(venta)
        CambioEstado(g, "Cancelado")
        ' Cancelling returns the 4 units, logs 6 to 10, and marks devol_stock "SI".
        Assert.Equal(10.0, Stock(p))
        Assert.Equal(1.0, Numero("SELECT COUNT(*) FROM productos_hist WHERE prod_id = ? AND forma_act = 'Devolucion de Stock' AND stock_ant = 6 AND stock_nue = 10", p))
        Assert.Equal("SI", Valor("SELECT devol_stock FROM factura WHERE fact_id = ?", venta))
        ' Leaving Cancelado takes the units out again and resets devol_stock to "NO".
        CambioEstado(g, "En Ruta")
        Assert.Equal(6.0, Stock(p))
        Assert.Equal("NO", Valor("SELECT devol_stock FROM factura WHERE fact_id = ?", venta))
        g.Close()
    End Sub

    ''' <summary>Una recepcion del producto desde el origen al destino, cerrada con F12.</summary>
    Private Shared Sub Recepcion(ByVal ori As String, ByVal des As String, ByVal p As String, ByVal cantidad As Integer)
        ' The current type is saved and restored in Finally, because the form reads ven_tipo and
        ' it is shared with other tests.
        Dim tipo = Central.ven_tipo
        Central.ven_tipo = "RECEPCION (R)"
        Try
            Dim f As New ENTREGAS_ABM
            ' The label and the setting are both set before Show, so the form opens as a
            ' reception.
            f.lventa.Text = "RECEPCION (R)"
            f.Show()
            f.cori.Text = ori
            f.cdes.Text = des
            Ingreso(f, p, cantidad)
            Assert.Empty(Tecla(f, Keys.F12))
            f.Close()
        Finally
            Central.ven_tipo = tipo
        End Try
    End Sub

    <Fact>
    Public Sub RecepcionSumaAlDestinoYRestaDelOrigenQueControlaStock()
        Dim des = Deposito(1)
        Dim p = Producto(100, 0)
        ' The destination starts with 4 units.
        Valor("INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) VALUES (?,?,4)", p, des.Split(" "c)(0))
        ' The origin does not check stock, so only the destination changes: 4 + 5 = 9.
        Recepcion(Deposito(0), des, p, 5)
        Assert.Equal(9.0, StockEn(p, des))

        Dim sucursal = Deposito(1)
        Valor("INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) VALUES (?,?,10)", p, sucursal.Split(" "c)(0))
        ' The branch checks stock: the destination goes 9 + 2 = 11, the branch 10 - 2 = 8, with
        ' one send-history row.
        Recepcion(sucursal, des, p, 2)
        Assert.Equal(11.0, StockEn(p, des))
        Assert.Equal(8.0, StockEn(p, sucursal))
        Assert.Equal(1.0, Numero("SELECT COUNT(*) FROM productos_hist WHERE prod_id = ? AND forma_act LIKE 'Envio de Stock a %' AND stock_ant = 10 AND stock_nue = 8", p))
    End Sub

    <Fact>
    Public Sub EntregaLimpiaConF10YCorrigeCantidadYDescripcion()
        Dim ori = Deposito(0)
        Dim f As New ENTREGAS_ABM
        f.Show()
        f.cori.Text = ori
        Ingreso(f, Producto(100, 0), 1)
        ' The edit menu acts on the current cell, so the first row is selected first.
        f.grilla.CurrentCell = f.grilla(0, 0)
        ConDialogos(Sub() f.EditarPrecioToolStripMenuItem.PerformClick(),
                    Sub(d)
                        CType(d, Entregas_Cant_PROD_MANUAL).tcantidad.Text = "3"
                        CType(d, Entregas_Cant_PROD_MANUAL).tdes.Text = "CORREGIDO"
                        CType(d, Entregas_Cant_PROD_MANUAL).menuAplicar.PerformClick()
                    End Sub)
        Assert.Equal(3, CInt(f.grilla(2, 0).Value))
        Assert.Equal("CORREGIDO", f.grilla(1, 0).Value)
        ' Columns 1, 2 and 4 are description, quantity and line total: 3 x 100 = 300.
        Assert.Equal(300.0, CDbl(f.grilla(4, 0).Value))

        ' F10 answered Yes empties the delivery.
        Tecla(f, Keys.F10, DialogResult.Yes)
        Assert.Equal(0, f.grilla.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub CodigoDeBultoIngresaLaCantidadDelBultoEnVentaYEntrega()
        Dim p = Producto(100, 50)
        Dim bulto = "B" & Unico()
        ' The bulk code stands for 12 units of the product.
        Valor("UPDATE productos SET prod_cod_bulto = ?, prod_cant_bulto = 12 WHERE prod_id = ?", bulto, p)
        Dim f = NuevaVenta()
        Assert.Empty(Ingreso(f, bulto, 1))
        ' Entering the bulk code once adds 12 units, not 1.
        Assert.Equal(12.0, CDbl(f.grilla(2, 0).Value))
        f.Close()

        Dim e As New ENTREGAS_ABM
        e.Show()
        e.cori.Text = Deposito(0)
        ' Delivery forms resolve bulk codes the same way.
        Assert.Empty(Ingreso(e, bulto, 1))
        Assert.Equal(12, CInt(e.grilla(2, 0).Value))
        e.Close()
    End Sub

    <Fact>
    Public Sub EntregaNoCorrigeLaCantidadPorEncimaDelStockDelOrigen()
        Dim ori = Deposito(1)
        Dim p = Producto(100, 0)
        ' The origin checks stock and holds 3 units.
        Valor("INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) VALUES (?,?,3)", p, ori.Split(" "c)(0))
        Dim f As New ENTREGAS_ABM
        f.Show()
        f.cori.Text = ori
        Assert.Empty(Ingreso(f, p, 1))
        f.grilla.CurrentCell = f.grilla(0, 0)
        Dim mensajes = ConDialogos(Sub() f.EditarPrecioToolStripMenuItem.PerformClick(),
                                   Sub(d)
                                       CType(d, Entregas_Cant_PROD_MANUAL).tcantidad.Text = "5"
                                       CType(d, Entregas_Cant_PROD_MANUAL).menuAplicar.PerformClick()
                                   End Sub)
        ' Raising the quantity to 5 is refused, and the line keeps 1.
        Assert.Contains("No hay stock suficiente", String.Join("|", mensajes))
        Assert.Equal(1, CInt(f.grilla(2, 0).Value))
        f.Close()
    End Sub

    <Fact>
    Public Sub GestionYAgregarProductoDeLaEntregaAbrenSusPantallas()
        Dim f As New ENTREGAS_ABM
        f.Show()
        Dim abiertos As New List(Of String)
        ' Each dialog opened is recorded and closed. Exactly one dialog must open: the product
        ' search.
        ConDialogos(Sub() f.AgregarProductoMENU.PerformClick(),
                    Sub(d)
                        abiertos.Add(d.GetType().Name)
                        d.Close()
                    End Sub)
        Assert.Equal(New List(Of String) From {"Productos_BUS_OBJ_DEP"}, abiertos)

        ' Read before opening the management screen, which is expected to point at the newest
        ' invoice.
        Dim ultima = Numero("SELECT MAX(fact_id) FROM factura")
        f.bGestion.PerformClick()
        f.Close()
        Dim g = LanteVia.My.MyProject.Forms.Ventas_GESTION
        Assert.True(g.Visible)
        ' The current row's Numero column holds the latest fact_id.
        Assert.Equal(ultima, CDbl(g.grilla.CurrentRow.Cells("Numero").Value))
        g.Close()
    End Sub

End Class
