Imports System.IO

''' <summary>
''' Las pantallas de productos: alta, busqueda, modificacion masiva, inventario por deposito,
''' etiquetas y los informes de productos.
''' </summary>
Public Class ProductosTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this constructor runs once per
    ''' test and each test starts after IngresarAdministrador.
    ''' </summary>
    Public Sub New()
        IngresarAdministrador()
    End Sub

    Private Shared ReadOnly Property Central As inicioCentral
        Get
            ' Goes through the My.Forms default instance, so every test drives the same main
            ' window, and every helper and test reads and changes its public fields.
            Return LanteVia.My.MyProject.Forms.inicioCentral
        End Get
    End Property

    ''' <summary>La ventana principal a la vista, para que muestre sus pantallas hijas (MDI).</summary>
    Private Shared Sub VentanaPrincipal()
        ' Showing the window can bring up a dialog; the handler closes whatever dialog it is given
        ' as login. When the window is already visible nothing is opened.
        If Not Central.Visible Then ConDialogos(Sub() Central.Show(), Sub(login) login.Close())
    End Sub

    Private Shared Function Unico() As String
        ' Takes the first 10 hex digits of a GUID in the "N" format, which has no dashes, and
        ' upper-cases them. This gives each test its own codes and descriptions, so rows left by
        ' earlier runs don't match its filters.
        Return Guid.NewGuid().ToString("N").Substring(0, 10).ToUpper()
    End Function

    ''' <summary>Un producto con sus precios, cargado directo en la tabla.</summary>
    Private Shared Function Producto(ByVal desc As String, Optional ByVal costo As Double = 100, Optional ByVal precio As Double = 200, Optional ByVal marca As Integer = 1) As String
        ' The "P" prefix plus Unico gives an 11-character code.
        Dim codigo As String = "P" & Unico()
        ' Lists 2 to 4 are derived from precio in steps of 100. With the defaults, precos=100,
        ' pre1=200, pre2=300, pre3=400 and pre4=500; the mass-modification and price-list tests
        ' rely on these numbers. No productos_dep row is written, so the product starts with no
        ' stock in any deposit.
        Valor("INSERT INTO productos (prod_id, prod_descrip, prod_precos, prod_pre1, prod_pre2, prod_pre3, prod_pre4, marca_id) VALUES (?,?,?,?,?,?,?,?)",
              codigo, desc, costo, precio, precio + 100, precio + 200, precio + 300, marca)
        Return codigo
    End Function

    ''' <summary>Un deposito (negocio que envia, recibe y controla stock); devuelve su texto de combo "cod - descrip".</summary>
    Private Shared Function Deposito() As String
        Dim desc As String = "DEP " & Unico()
        ' The new row is flagged to send, receive and control stock, so stock screens and reports
        ' accept it as a deposit.
        Valor("INSERT INTO negocios (descrip, prefijo, stock_env, stock_rec, stock_cont) VALUES (?, 'NEG', 1, 1, 1)", desc)
        ' The id is read back by the unique description. The result has the combo text's form, for
        ' example id 42 gives "NEG42 - DEP 1A2B3C4D5E", and its first space-separated piece,
        ' "NEG42", is the dep_id used elsewhere.
        Return "NEG" & Valor("SELECT id FROM negocios WHERE descrip = ?", desc).ToString() & " - " & desc
    End Function

    Private Shared Sub Stock(ByVal codigo As String, ByVal deposito As String, ByVal cantidad As Double)
        ' Keeps only the "NEGnn" part of the combo text as dep_id. A product that already has a
        ' row for that deposit gets a second insert, not an update.
        Valor("INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) VALUES (?,?,?)", codigo, deposito.Split(" "c)(0), cantidad)
    End Sub

    Private Shared Function Numero(ByVal sql As String, ByVal ParamArray parametros() As Object) As Double
        ' Wraps Valor for scalar queries such as counts and prices, so the asserts can compare
        ' against Double literals like 1.0 or 250.0.
        Return Convert.ToDouble(Valor(sql, parametros))
    End Function

    ''' <summary>Las filas que muestra el visor de reportes, y el titulo.</summary>
    Private Shared Function FilasDelReporte(ByRef titulo As String) As DataTable
        ' Reads the report form's viewer directly, so a report must have been opened just before
        ' this call.
        Dim visor = LanteVia.My.MyProject.Forms.CrystalReport.CrystalReportViewer1
        ' Titulo is an out parameter: the texts of every Label in the viewer, joined by single
        ' spaces, so tests can search it for a heading with Contains.
        titulo = String.Join(" ", visor.Controls.OfType(Of Label)().Select(Function(l) l.Text))
        ' First throws when the viewer holds no grid, and the cast fails when the grid is not
        ' bound to a DataTable. Both make the calling test fail.
        Return CType(visor.Controls.OfType(Of DataGridView)().First().DataSource, DataTable)
    End Function

    Private Shared Sub CerrarReporte()
        ' Closing the report after each read means the next FilasDelReporte reads a fresh report
        ' form.
        LanteVia.My.MyProject.Forms.CrystalReport.Close()
    End Sub

    ''' <summary>Los codigos que Productos › Buscar Producto muestra para la descripcion tipeada.</summary>
    Private Shared Function Buscados(ByVal desc As String) As List(Of String)
        ' Each Assert.Empty around Responder requires the action to bring up no messages.
        Assert.Empty(Responder(Sub() Central.SubProductoBuscar.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_BUS
        Assert.Empty(Responder(Sub() f.brefresh.PerformClick()))
        ' No search button is clicked: the grid is read right after the text changes, so the
        ' filter applies as the description is typed.
        f.tbus.Text = desc
        ' Column 0 holds the code. A product listed once per deposit would appear as repeated
        ' codes here.
        Dim codigos = f.grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList()
        f.Close()
        Return codigos
    End Function

    <Fact>
    Public Sub AltaDeProductoLoGuarda()
        ' The "A" prefix keeps this code apart from the "P" codes made by Producto.
        Dim codigo As String = "A" & Unico()
        Assert.Empty(Responder(Sub() Central.SubProductoAlta.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_ABM
        f.tcod.Text = codigo
        f.tdes.Text = "ALTA " & codigo
        f.tprecos.Text = "80"
        f.tpre1.Text = "150"
        Dim mensajes = Responder(Sub() f.menuGuardar.PerformClick())
        f.Close()
        ' The save message is checked only after the form is closed, so a failed assert doesn't
        ' leave the form open.
        Assert.Contains("La operación fue realizada correctamente", mensajes)
        Assert.Equal(150.0, Numero("SELECT prod_pre1 FROM productos WHERE prod_id = ?", codigo))
        Assert.Equal("ALTA " & codigo, Valor("SELECT prod_descrip FROM productos WHERE prod_id = ?", codigo))
        ' Aun sin stock en ningun deposito, la busqueda lo muestra una vez.
        Assert.Equal({codigo}, Buscados("ALTA " & codigo))
    End Sub

    <Fact>
    Public Sub FichaDelProductoEditaYMuestraSuStockPorDepositoYSuImagen()
        ' Builds the product with default prices, one deposit holding 3 units, and a stored image
        ' before the form loads it.
        Dim codigo As String = Producto("FICHA " & Unico())
        Dim dep As String = Deposito()
        Stock(codigo, dep, 3)
        ' An 8×8 blank bitmap saved as PNG is enough for the form to show some image. Its bytes go
        ' into productos_imagen.
        Using imagen As New System.Drawing.Bitmap(8, 8), datos As New MemoryStream
            imagen.Save(datos, System.Drawing.Imaging.ImageFormat.Png)
            Valor("INSERT INTO productos_imagen (prod_id, imagen) VALUES (?, ?)", codigo, datos.ToArray())
        End Using
        Assert.Empty(Responder(Sub() Central.SubProductoAlta.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_ABM
        ' RecuperoDatosProducto fills the form from the database the same way it would for a code
        ' picked from a list.
        Assert.Empty(Responder(Sub() f.RecuperoDatosProducto(codigo)))
        ' The current stock field shows "3", the quantity given to Stock above.
        Assert.Equal("3", f.tstoact.Text)
        Assert.NotNull(f.pImagenTipo.Image)
        f.tpre1.Text = "250"
        Assert.Contains("La operación fue realizada correctamente", Responder(Sub() f.menuGuardar.PerformClick()))
        Assert.Equal(250.0, Numero("SELECT prod_pre1 FROM productos WHERE prod_id = ?", codigo))
        ' Opens the stock-by-deposit report. Its rows are kept in filas and checked only at the
        ' end of the test.
        f.bVerStock.PerformClick()
        Dim titulo As String = ""
        Dim filas = FilasDelReporte(titulo)
        CerrarReporte()
        ' Un codigo con apostrofo muestra su propio stock, desde la ficha y desde la busqueda.
        Dim conApostrofo As String = "D'" & codigo
        ' Only code and description are set; the price columns are not given.
        Valor("INSERT INTO productos (prod_id, prod_descrip) VALUES (?, ?)", conApostrofo, "APOSTROFO " & codigo)
        Stock(conApostrofo, dep, 5)
        ' Changing tcod alone, without reloading the form, is enough for bVerStock to take the new
        ' code.
        f.tcod.Text = conApostrofo
        f.bVerStock.PerformClick()
        Assert.Equal(conApostrofo, FilasDelReporte(titulo).Rows.Cast(Of DataRow)().Single()("prod_id"))
        CerrarReporte()
        Assert.Empty(Responder(Sub() Central.SubProductoBuscar.PerformClick()))
        Dim bus = LanteVia.My.MyProject.Forms.Productos_BUS
        Assert.Empty(Responder(Sub() bus.brefresh.PerformClick()))
        bus.tbus.Text = "APOSTROFO " & codigo
        ' A current cell in row 0 is needed so the context menu's Ver acts on the single filtered
        ' product.
        bus.grilla.CurrentCell = bus.grilla(0, 0)
        bus.VerToolStripMenuItem.PerformClick()
        Assert.Equal(conApostrofo, FilasDelReporte(titulo).Rows.Cast(Of DataRow)().Single()("prod_id"))
        CerrarReporte()
        bus.Close()
        ' El codigo se cambia desde la ficha.
        f.tcod.Text = codigo & "N"
        Assert.Contains("La operación fue realizada correctamente", Responder(Sub() f.menuGuardar.PerformClick()))
        Assert.Equal(250.0, Numero("SELECT prod_pre1 FROM productos WHERE prod_id = ?", codigo & "N"))
        f.Close()
        ' Checks the first report captured above: the product has stock in one deposit only, and
        ' that row's dep_id is the "NEGnn" prefix of the deposit text.
        Assert.Equal(1, filas.Rows.Count)
        Assert.Equal(dep.Split(" "c)(0), filas.Rows(0)("dep_id"))
    End Sub

    <Fact>
    Public Sub ProductoSeBorraSoloConLaClave()
        Dim codigo As String = Producto("BORRAR " & Unico())
        Assert.Empty(Responder(Sub() Central.SubProductoAlta.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_ABM
        f.RecuperoDatosProducto(codigo)
        Dim clave As String = "mala"
        ' The lambda reads clave when it runs, not when it is created. Changing clave before the
        ' second click changes the password that gets typed.
        Dim conClave = Sub(d As Form)
                           Dim t = CType(d, Password_CONF_USER).tpas1
                           t.Text = clave
                           ' Character 13 is Enter. It is raised through the OnKeyPress method, so
                           ' the password box handles it as if the key were pressed.
                           Disparar(t, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                       End Sub
        ' The wrong password must produce the permission message and leave the row in place, as
        ' the count of 1 below checks.
        Assert.Contains("La clave ingresada es incorrecta, Ud. no posee permisos", ConDialogos(Sub() f.menuEliminar.PerformClick(), conClave))
        Assert.Equal(1.0, Numero("SELECT count(*) FROM productos WHERE prod_id = ?", codigo))
        ' The second attempt uses Ayuda.Clave, with which deletion must succeed and remove the
        ' row.
        clave = Ayuda.Clave
        Assert.Contains("El producto ha sido eliminado definitivamente.", ConDialogos(Sub() f.menuEliminar.PerformClick(), conClave))
        f.Close()
        Assert.Equal(0.0, Numero("SELECT count(*) FROM productos WHERE prod_id = ?", codigo))
    End Sub

    <Fact>
    Public Sub EliminacionMasivaBorraLosProductosFiltrados()
        Dim desc As String = "ELIMINAR " & Unico()
        Dim codigo As String = Producto(desc)
        Dim otro As String = Producto("QUEDA " & Unico())
        ' Filas and mensajes are written inside the dialog handlers, so they are declared out here
        ' to be read after ConDialogos returns.
        Dim filas As Integer
        Dim mensajes As New List(Of String)
        ' La pantalla se abre modal; la clave la pide otro dialogo mientras se atiende el primero.
        ' El mensaje final lo puede contestar cualquiera de los dos, asi que se juntan ambos.
        mensajes.AddRange(ConDialogos(Sub() Central.SubMenuEliminacionMasiva.PerformClick(),
                    Sub(d)
                        Dim f = CType(d, Productos_ELIMINACION_MASIVA)
                        f.tbus.Text = desc
                        ' The query filters by the unique description, so only the product made
                        ' above is listed, which filas = 1 checks. Otro must survive the deletion.
                        f.bquery.PerformClick()
                        filas = f.grilla.Rows.Count
                        mensajes.AddRange(ConDialogos(Sub() f.menuEliminar.PerformClick(),
                                               Sub(clave)
                                                   ' Several dialogs can pass through this handler.
                                                   ' Only the password confirmation is filled in; any
                                                   ' other dialog is returned from untouched.
                                                   If Not TypeOf clave Is Password_CONF Then Return
                                                   CType(clave, Password_CONF).tpas1.Text = Ayuda.Clave
                                                   Disparar(CType(clave, Password_CONF).tpas1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
                                               End Sub))
                        ' Closing the modal screen from inside its own handler lets the outer
                        ' ConDialogos call return.
                        f.Close()
                    End Sub))
        Assert.Equal(1, filas)
        Assert.Contains("La eliminacion masiva concluyo correctamente", mensajes)
        Assert.Equal(0.0, Numero("SELECT count(*) FROM productos WHERE prod_id = ?", codigo))
        Assert.Equal(1.0, Numero("SELECT count(*) FROM productos WHERE prod_id = ?", otro))
    End Sub

    <Fact>
    Public Sub MovimientoDeStockMuestraLoCompradoYSuDetalle()
        Dim desc As String = "MOVIDO " & Unico()
        Dim codigo As String = Producto(desc)
        ' The purchase's invoice field holds the unique description, so the subqueries below can
        ' find this purchase's id with max(compra_id).
        Valor("INSERT INTO compras (prov_id, compra_fecha, compra_fact) VALUES (1, now(), ?)", desc)
        ' A single detail line of 6 units. Columns 3 and 4 of the movement grid both show 6 in the
        ' asserts below.
        Valor("INSERT INTO compras_det (compra_id, prod_id, prod_descrip, prod_cant) VALUES ((SELECT max(compra_id) FROM compras WHERE compra_fact = ?), ?, ?, 6)", desc, codigo, desc)
        Assert.Empty(Responder(Sub() Central.InformeDeMovimientosDeStockToolStripMenuItem.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Informe_Stock_MOV
        f.tdes.Text = desc
        ' The report query uses the description typed in tdes.
        Assert.Empty(Responder(Sub() f.bREQUERIR_REPORTE.PerformClick()))
        Assert.Equal(1, f.grilla.Rows.Count)
        Assert.Equal(6.0, Convert.ToDouble(f.grilla.Item(3, 0).Value))
        Assert.Equal(6.0, Convert.ToDouble(f.grilla.Item(4, 0).Value))
        ' Opens the detail for the selected movement as a report, which is read after the screen
        ' is closed. Its only row must be this product.
        f.VerDetalleToolStripMenuItem.PerformClick()
        f.Close()
        Dim titulo As String = ""
        Dim filas = FilasDelReporte(titulo)
        CerrarReporte()
        Assert.Equal(1, filas.Rows.Count)
        Assert.Equal(codigo, filas.Rows(0)("prod_id"))

        ' Dos renglones de compra iguales cuentan los dos.
        Dim otro As String = Producto(desc & " BIS")
        ' Inserts two identical detail lines of 3 units into the same purchase. The movement grid
        ' must add them up to 6, not collapse them into one line of 3.
        For i As Integer = 1 To 2
            Valor("INSERT INTO compras_det (compra_id, prod_id, prod_descrip, prod_cant) VALUES ((SELECT max(compra_id) FROM compras WHERE compra_fact = ?), ?, ?, 3)", desc, otro, desc & " BIS")
        Next
        Assert.Empty(Responder(Sub() Central.InformeDeMovimientosDeStockToolStripMenuItem.PerformClick()))
        f = LanteVia.My.MyProject.Forms.Informe_Stock_MOV
        f.tdes.Text = desc & " BIS"
        Assert.Empty(Responder(Sub() f.bREQUERIR_REPORTE.PerformClick()))
        ' Only the first grid row is read. The filter text "desc BIS" is matched by the second
        ' product's description.
        Assert.Equal(6.0, Convert.ToDouble(f.grilla.Item(3, 0).Value))
        f.Close()
    End Sub

    ''' <summary>
    ''' Cinco comprados por Compras y dos vendidos por la pantalla de venta; el resumen, abierto
    ''' desde la grilla de Compras, grafica las dos cantidades.
    ''' </summary>
    <Fact>
    Public Sub ResumenDelProductoGraficaSusComprasYVentas()
        Dim codigo As String = Producto("RESUMEN " & Unico())
        ' Compras opens as an MDI child, so the main window must be visible first.
        VentanaPrincipal()
        Central.ComprasToolStripMenuItem.PerformClick()
        Dim c = LanteVia.My.MyProject.Forms.Proveedores_COMPRAS
        c.cprov.Text = "Sin Especificar"
        c.Agrego_Un_Producto_A_Grilla_EXTERNO(codigo)
        ' Column 5 is the quantity cell; making it current before writing 5 lets the grid take the
        ' edit. The total of 500 is 5 units at the product's default cost of 100.
        c.grilla.CurrentCell = c.grilla.Item(5, 0)
        c.grilla.Item(5, 0).Value = "5"
        c.ttot.Text = "500"
        ' The save's messages are not asserted; the purchase is checked later through the
        ' summary's purchase line.
        Responder(Sub() c.menuGuardar.PerformClick())

        Dim v As New VENTAS_ABM
        v.Show()
        v.tcan.Text = "2"
        v.tcod.Text = codigo
        ' Enter on the sale form, with tcod and tcan set, adds 2 units of the product. The
        ' messages raised by adding the line are ignored.
        Responder(Sub() Disparar(v, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
        ' bcerrar must finish the sale without any message.
        Assert.Empty(Responder(Sub() v.bcerrar.PerformClick()))
        v.Close()

        ' Adds the product to the purchase grid again so that row 0 has a code for the summary to
        ' read.
        c.Agrego_Un_Producto_A_Grilla_EXTERNO(codigo)
        c.grilla.CurrentCell = c.grilla.Item(0, 0)
        Dim ventas As Double = 0, compras As Double = 0
        ConDialogos(Sub() c.VerResumenToolStripMenuItem.PerformClick(),
                    Sub(d)
                        Dim curvas = CType(d, Productos_RES).grafico_ventas.GraphPane.CurveList
                        ' The curve names are looked up as literal keys. Only the first point of
                        ' each line is read: 2 units sold and 5 bought.
                        ventas = curvas("Linea de Ventas").Points(0).Y
                        compras = curvas("Linea de Compras").Points(0).Y
                        d.Close()
                    End Sub)
        ' Closing Compras may raise a dialog, so it goes through Responder, and its messages are
        ' ignored.
        Responder(Sub() c.Close())
        Assert.Equal(2.0, ventas)
        Assert.Equal(5.0, compras)
    End Sub

    <Fact>
    Public Sub BusquedaEncuentraElProductoPorDescripcion()
        Dim desc As String = "BUSCADO " & Unico()
        Dim codigo As String = Producto(desc)
        ' The stock row is given so the search runs with the product present in a deposit. The
        ' result must still be its code exactly once.
        Stock(codigo, Deposito(), 3)
        Assert.Equal({codigo}, Buscados(desc))
    End Sub

    <Fact>
    Public Sub ModificacionMasivaSubeLosPreciosDeLosProductosFiltrados()
        Dim desc As String = "MASIVA " & Unico()
        Dim elegido As String = Producto(desc, 100, 200)
        Dim otro As String = Producto("OTRO " & Unico(), 100, 200)
        VentanaPrincipal()
        Assert.Empty(Responder(Sub() Central.SubProductoModificacionMasiva.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_MOD
        f.tbus.Text = desc
        Assert.Empty(Responder(Sub() f.bquery.PerformClick()))
        ' Only the product with the unique description matches. Otro, with the same prices, must
        ' keep its prices.
        Assert.Equal(1, f.grilla.Rows.Count)
        f.cprecio.Text = "Todos los Precios"
        f.tporc.Text = "10"
        ' DialogResult.Yes answers the confirmation. A 10% rise turns precos 100 into 110, pre1
        ' 200 into 220 and pre4 500 into 550.
        Dim mensajes = Responder(Sub() f.menuModificar.PerformClick(), DialogResult.Yes)
        f.Close()
        Assert.Contains("La modificacion masiva concluyo correctamente", mensajes)
        Assert.Equal(110.0, Numero("SELECT prod_precos FROM productos WHERE prod_id = ?", elegido))
        Assert.Equal(220.0, Numero("SELECT prod_pre1 FROM productos WHERE prod_id = ?", elegido))
        Assert.Equal(550.0, Numero("SELECT prod_pre4 FROM productos WHERE prod_id = ?", elegido))
        Assert.Equal(200.0, Numero("SELECT prod_pre1 FROM productos WHERE prod_id = ?", otro))
    End Sub

    <Fact>
    Public Sub ModificacionMasivaCambiaSoloElPrecioElegidoYNadaSiSeCancela()
        Dim desc As String = "MASIVA2 " & Unico()
        Dim codigo As String = Producto(desc, 100, 200)
        VentanaPrincipal()
        Assert.Empty(Responder(Sub() Central.SubProductoModificacionMasiva.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_MOD
        f.tbus.Text = desc
        Assert.Empty(Responder(Sub() f.bquery.PerformClick()))
        ' Only list 2 is chosen, with -10%.
        f.cprecio.Text = "Precio 2"
        f.tporc.Text = "-10"
        ' Answering No must leave pre2 at its starting 300.
        Responder(Sub() f.menuModificar.PerformClick(), DialogResult.No)
        Assert.Equal(300.0, Numero("SELECT prod_pre2 FROM productos WHERE prod_id = ?", codigo))
        ' Answering Yes applies the change: 300 − 10% = 270. Pre1 (200) and the cost (100) stay as
        ' they were.
        Responder(Sub() f.menuModificar.PerformClick(), DialogResult.Yes)
        f.Close()
        Assert.Equal(270.0, Numero("SELECT prod_pre2 FROM productos WHERE prod_id = ?", codigo))
        Assert.Equal(200.0, Numero("SELECT prod_pre1 FROM productos WHERE prod_id = ?", codigo))
        Assert.Equal(100.0, Numero("SELECT prod_precos FROM productos WHERE prod_id = ?", codigo))
    End Sub

    <Fact>
    Public Sub InventarioCuentaElStockEnElDepositoYSaltaLasFilasConError()
        Dim dep As String = Deposito()
        Dim codigo As String = Producto("CONTADO " & Unico())
        Dim otro As String = Producto("MAL CONTADO " & Unico())
        ' Only codigo gets a stock row (30). Otro has none, and the import must not create one.
        Stock(codigo, dep, 30)
        Dim archivo As String = Path.Combine(Path.GetTempPath(), "inventario_" & Unico() & ".csv")
        ' The CSV uses ';' as separator and a decimal comma, so "7,5" must be read as 7.5. The
        ' three data rows are a valid line, an unknown code and a non-numeric quantity.
        File.WriteAllLines(archivo, {"Codigo;Descripcion;Cantidad", codigo & ";CONTADO;7,5", "NOEXISTE" & Unico() & ";X;3", otro & ";MAL CONTADO;muchos"})
        Assert.Empty(Responder(Sub() Central.SubProductoImportar.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_IMPORT_INV
        f.cori.Text = dep
        ' Cargar loads the file straight into the grid, without a file dialog. Its three rows
        ' exclude the header.
        f.Cargar(archivo)
        Assert.Equal(3, f.grilla.Rows.Count)
        ' Importing before MenuControl is refused, and the stock is still 30.
        Assert.Contains("Antes de guardar la importacion debe presionar el boton Comprobar", Responder(Sub() f.MenuImportar.PerformClick()))
        Assert.Equal(30.0, Numero("SELECT prod_stock_act FROM productos_dep WHERE prod_id = ? AND dep_id = ?", codigo, dep.Split(" "c)(0)))
        f.MenuControl.PerformClick()
        ' The check flags two rows: the unknown code and the quantity "muchos".
        Assert.Equal("Registros con Error: 2", f.lcanerr.Text)
        Dim mensajes = Responder(Sub() f.MenuImportar.PerformClick())
        f.Close()
        File.Delete(archivo)
        ' Only the valid row is imported. Stock goes from 30 to 7.5, and one history row records
        ' that change.
        Assert.Contains("La importacion fue efectuada correctamente; se importaron 1 items.", mensajes)
        Assert.Equal(7.5, Numero("SELECT prod_stock_act FROM productos_dep WHERE prod_id = ? AND dep_id = ?", codigo, dep.Split(" "c)(0)))
        Assert.Equal(1.0, Numero("SELECT count(*) FROM productos_hist WHERE prod_id = ? AND forma_act LIKE 'Importacion de Producto%' AND stock_ant = 30 AND stock_nue = 7.5", codigo))
        ' The row with the non-numeric quantity creates no stock row for otro.
        Assert.Equal(0.0, Numero("SELECT count(*) FROM productos_dep WHERE prod_id = ?", otro))
    End Sub

    <Fact>
    Public Sub EtiquetasSeAgreganDesdeLaBusquedaRapidaYSeImprimenEnLaImpresoraPDF()
        Dim desc As String = "ETIQUETA " & Unico()
        ' With precio 25, the label queue must store 25 as the product's price.
        Dim codigo As String = Producto(desc, 10, 25)
        Assert.Empty(Responder(Sub() Central.GeneracionDeEtiquetasToolStripMenuItem.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_GESTION_ETIQUETAS
        ' The multi-select dialog filters by the unique description, and bAplicar adds the match
        ' to productos_temp and to the grid.
        ConDialogos(Sub() f.menuAgregar.PerformClick(),
                    Sub(buscar)
                        CType(buscar, Productos_MULTISELECT).tbus.Text = desc
                        CType(buscar, Productos_MULTISELECT).bAplicar.PerformClick()
                    End Sub)
        Assert.Equal(1.0, Numero("SELECT count(*) FROM productos_temp WHERE prod_id = ?", codigo))
        Assert.Equal(25.0, Numero("SELECT prod_precio FROM productos_temp WHERE prod_id = ?", codigo))
        Assert.Contains(f.grilla.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = codigo)

        ' PDF output is looked for in a PDF folder under the user's Personal folder.
        Dim carpeta As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        ' Allowing one second of slack lets a file written right at the start pass despite
        ' timestamp rounding.
        Dim antes As Date = Date.Now.AddSeconds(-1)
        Dim formato As String = Central.ctic_def, impresora As String = Central.ctic_imp_eti
        ' The label format and printer are switched just for this print. Finally restores them
        ' even if printing throws, so other tests see the original values.
        Central.ctic_def = "ZEBRA 40x30"
        Central.ctic_imp_eti = "PDF"
        Try
            f.menuImprimir.PerformClick()
        Finally
            Central.ctic_def = formato
            Central.ctic_imp_eti = impresora
        End Try
        ' Otros trabajos pueden caer en la misma carpeta: vale el PDF nuevo que trae el codigo.
        Dim impreso As Boolean = False
        ' Polls up to 60 times, 500 ms apart, so the printer has about 30 seconds to write the
        ' file. Every PDF written after antes has its text extracted and searched for the code.
        For i = 1 To 60
            ' When the folder doesn't exist yet, an empty array is used, so the loop just waits
            ' for the next round.
            For Each pdf In If(Directory.Exists(carpeta), Directory.GetFiles(carpeta, "*.pdf"), New String() {}).Where(Function(a) File.GetLastWriteTime(a) >= antes)
                ' The external text extractor writes to stdout ("-"), and the path is quoted in
                ' case it contains spaces.
                Dim lector = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                impreso = impreso OrElse lector.StandardOutput.ReadToEnd().Contains(codigo)
            Next
            If impreso Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.True(impreso)

        ' Selects this product's row, so the context menu's Eliminar removes it from the queue as
        ' well as from productos_temp.
        f.grilla.CurrentCell = f.grilla.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = codigo).Cells(0)
        f.MenuContextualEliminar.PerformClick()
        f.Close()
        Assert.Equal(0.0, Numero("SELECT count(*) FROM productos_temp WHERE prod_id = ?", codigo))
    End Sub

    <Fact>
    Public Sub EtiquetasDeGondolaMuestranLaColaYSeVacian()
        Dim codigo As String = Producto("GONDOLA " & Unico(), 10, 30)
        ' Queues the same code twice. Both grid and report must list it twice, not merge it.
        Valor("INSERT INTO productos_temp (prod_id, prod_descrip, prod_precio) VALUES (?, 'GONDOLA', 30), (?, 'GONDOLA', 30)", codigo, codigo)
        Assert.Empty(Responder(Sub() Central.SubProductosEtiquetas.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_LIST_BARRAS
        Assert.Equal(2, f.grilla.Rows.Cast(Of DataGridViewRow)().Count(Function(r) CStr(r.Cells(0).Value) = codigo))
        f.menuImprimir.PerformClick()
        Dim titulo As String = ""
        Dim filas = FilasDelReporte(titulo)
        CerrarReporte()
        ' DataTable.Select takes a filter expression, so the code is wrapped in single quotes;
        ' Unico's hex digits contain no quote.
        Assert.Equal(2, filas.Select("prod_id = '" & codigo & "'").Length)
        ' Vaciar is confirmed with Yes. It must empty the grid and the whole productos_temp table,
        ' not only this code's rows.
        Responder(Sub() f.menuVaciar.PerformClick(), DialogResult.Yes)
        Assert.Equal(0, f.grilla.Rows.Count)
        f.Close()
        Assert.Equal(0.0, Numero("SELECT count(*) FROM productos_temp"))
    End Sub

    <Fact>
    Public Sub ListaDePreciosMuestraElPrecioDeLaListaElegidaAunConComillasEnElFiltro()
        ' The brand includes an apostrophe and a backslash, so the brand filter must treat them as
        ' plain text.
        Dim marca As String = "O'BRIEN\ " & Unico()
        Valor("INSERT INTO marcas (descrip) VALUES (?)", marca)
        Dim codigo As String = Producto("LISTA " & Unico(), 100, 200, CInt(Valor("SELECT id FROM marcas WHERE descrip = ?", marca)))
        Assert.Empty(Responder(Sub() Central.SubProductoListaPrecios.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_LIST_PRECIOS
        ' Lista 2 reads prod_pre2, which Producto sets to precio + 100 = 300.
        f.clista.Text = "Lista 2"
        f.cmar.Text = marca
        Assert.Empty(Responder(Sub() f.bquery.PerformClick()))
        Assert.Equal(1, f.grilla.Rows.Count)
        Assert.Equal(300.0, Convert.ToDouble(f.grilla.Item(2, 0).Value))
        f.menuImprimir.PerformClick()
        f.Close()
        Dim titulo As String = ""
        Dim filas = FilasDelReporte(titulo)
        CerrarReporte()
        Assert.Equal(1, filas.Rows.Count)
        Assert.Equal(codigo, filas.Rows(0)("Codigo"))
        ' The report heading names the chosen list.
        Assert.Contains("Lista de Precios: Lista 2", titulo)
    End Sub

    <Fact>
    Public Sub InformeDeStockMuestraElStockDelDeposito()
        Dim dep As String = Deposito()
        Dim codigo As String = Producto("STOCK " & Unico())
        Stock(codigo, dep, 4)
        ' A second product with 9 units in another deposit must not show up in this deposit's
        ' report.
        Stock(Producto("EN OTRO " & Unico()), Deposito(), 9)
        Assert.Empty(Responder(Sub() Central.InformeDeStockToolStripMenuItem.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_INF_STOCK
        f.tdep.Text = dep
        Assert.Empty(Responder(Sub() f.bquery.PerformClick()))
        Assert.Equal(1, f.grilla.Rows.Count)
        ' Column 2 holds the stock, 4 units.
        Assert.Equal(4.0, Convert.ToDouble(f.grilla.Item(2, 0).Value))
        f.menuImprimir.PerformClick()
        f.Close()
        Dim titulo As String = ""
        Dim filas = FilasDelReporte(titulo)
        CerrarReporte()
        Assert.Equal(1, filas.Rows.Count)
        Assert.Equal(codigo, filas.Rows(0)("Codigo"))
    End Sub

    <Fact>
    Public Sub InformeValorizadoValuaElStockAlCosto()
        Dim dep As String = Deposito()
        ' Stock is valued at cost: 2.5 × 4 = 10. The sale price of 5 must not be used.
        Dim codigo As String = Producto("VALOR " & Unico(), 2.5, 5)
        Stock(codigo, dep, 4)
        Assert.Empty(Responder(Sub() Central.InformeDeStockValorizadoToolStripMenuItem.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_LIST_VALORIZADO
        f.tdep.Text = dep
        Assert.Empty(Responder(Sub() f.bquery.PerformClick()))
        Assert.Equal(1, f.grilla.Rows.Count)
        Assert.Equal(10.0, Convert.ToDouble(f.grilla.Item(4, 0).Value))
        ' The expected total is built with the same Format call, so the decimal separator follows
        ' the current culture.
        Assert.Equal("Total Valorizado: $" & Format(10, "0.00"), f.ltotal.Text)
        f.menuImprimir.PerformClick()
        f.Close()
        Dim titulo As String = ""
        Dim filas = FilasDelReporte(titulo)
        CerrarReporte()
        Assert.Equal(1, filas.Rows.Count)
        Assert.Contains("Stock Valorizado", titulo)
    End Sub

    <Fact>
    Public Sub ListadoDeProductosSeExportaConCodigoDescripcionYStock()
        Dim desc As String = "EXPORTADO " & Unico()
        Dim codigo As String = Producto(desc)
        Assert.Empty(Responder(Sub() Central.ListadoDeProductosToolStripMenuItem.PerformClick()))
        Dim f = LanteVia.My.MyProject.Forms.Productos_EXPORT
        f.tbus.Text = desc
        Assert.Empty(Responder(Sub() f.bquery.PerformClick()))
        Assert.Equal(1, f.grilla.Rows.Count)
        Responder(Sub() f.menuExportar.PerformClick())
        f.Close()
        ' The export goes to a fixed file next to the executable, and each run replaces what the
        ' test reads.
        Dim lineas = File.ReadAllLines(Application.StartupPath & "\productos_export.csv")
        Assert.StartsWith("Codigo;Descripcion;Stock;", lineas(0))
        ' With no rows in productos_dep, the exported stock for the product is 0.
        Assert.StartsWith(codigo & ";" & desc & ";0;", lineas(1))
    End Sub

    <Fact>
    Public Sub BotonesWebDelProductoUsanLaConexionRemota()
        Dim codigo As String = Producto("WEB " & Unico())
        ' Envio_web = 'SI' and an alternate code turn on the product's web features.
        Valor("UPDATE productos SET envio_web = 'SI', prod_cod_alternativo = '77' WHERE prod_id = ?", codigo)
        ' The sync flag and remote user are saved and then replaced with a user that cannot exist.
        ' Finally restores them whatever happens.
        Dim sinc As String = Central.com_sincroniza, usu As String = Central.com_host_usu
        Central.com_sincroniza = "1"
        Central.com_host_usu = "sin_acceso_" & Unico()
        Try
            Assert.Empty(Responder(Sub() Central.SubProductoAlta.PerformClick()))
            Dim f = LanteVia.My.MyProject.Forms.Productos_ABM
            f.RecuperoDatosProducto(codigo)
            ' With sync on and a web product loaded, the remote-view button is visible.
            Assert.True(f.bVerRemoto.Visible)
            Dim mensajes = Responder(Sub() f.bVerRemoto.PerformClick())
            mensajes.AddRange(Responder(Sub() f.bEnviarWeb.PerformClick()))
            f.Close()
            ' Each of the two buttons must report the failed remote connection once, so exactly
            ' two messages start with that text.
            Assert.Equal(2, mensajes.Where(Function(m) m.StartsWith("No se pudo conectar a la base de datos de la web")).Count())
        Finally
            Central.com_sincroniza = sinc
            Central.com_host_usu = usu
        End Try
    End Sub

End Class
