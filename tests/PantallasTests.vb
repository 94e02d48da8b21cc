Imports System.IO
Imports System.Reflection

''' <summary>
''' Las pantallas de catalogos, vendedores, cheques, proveedores y caja: cada una se abre con su
''' item del menu principal y hace su trabajo sobre datos escritos en sus campos.
''' </summary>
Public Class PantallasTests

    ''' <summary>
    ''' Eight hex characters of a new GUID, added to every name these tests create so that searches
    ''' find only this test's rows; xUnit builds a new class instance for each test, so each test
    ''' gets its own suffix.
    ''' </summary>
    Private ReadOnly g As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    ''' <summary>La ventana principal visible, con el administrador adentro, como al iniciar.</summary>
    Private Function Central() As inicioCentral
        ' Every caller gets the same My.Forms default instance of the main window; only the first
        ' call shows it, and each dialog raised while it opens, such as the login, is closed.
        IngresarAdministrador()
        Dim f = LanteVia.My.MyProject.Forms.inicioCentral
        If Not f.Visible Then ConDialogos(Sub() f.Show(), Sub(d) d.Close())
        Return f
    End Function

    ''' <summary>
    ''' Abre la pantalla T con su item del menu y hace con ella el trabajo: adentro del dialogo si
    ''' el menu la abre modal, o sobre la ventana abierta si no. Despues la cierra.
    ''' </summary>
    Private Sub EnPantalla(Of T As Form)(ByVal item As ToolStripMenuItem, ByVal trabajo As Action(Of T))
        ' Casts the form to T and passes the work on to the Type-based overload.
        EnPantalla(item, GetType(T), Sub(f) trabajo(CType(f, T)))
    End Sub

    Private Sub EnPantalla(ByVal item As ToolStripMenuItem, ByVal tipo As Type, ByVal trabajo As Action(Of Form))
        ' The screen is first treated as a modal dialog; EnDialogo returns a form only when the
        ' work already ran on it and closed it, so nothing is left to do.
        If EnDialogo(Sub() item.PerformClick(), tipo, trabajo) IsNot Nothing Then Exit Sub
        ' Otherwise the click opened a modeless window, and Single requires exactly one open form
        ' of that type, failing if there is none or more than one.
        Dim f = Application.OpenForms.Cast(Of Form)().Single(Function(x) tipo.IsInstanceOfType(x))
        trabajo(f)
        ' The close goes through Responder so that any message box shown on closing is answered.
        Responder(Sub() f.Close())
    End Sub

    ''' <summary>
    ''' Corre la accion; si abre modal la pantalla del tipo dado, hace con ella el trabajo y la
    ''' cierra. Un reloj propio y no ConDialogos: asi cada Responder del trabajo recibe sus mensajes.
    ''' </summary>
    Private Shared Function EnDialogo(ByVal accion As Action, ByVal tipo As Type, ByVal trabajo As Action(Of Form)) As Form
        ' hecho is the dialog the work ran on and becomes the return value; visto is the candidate
        ' seen on the previous tick.
        Dim hecho As Form = Nothing, visto As Form = Nothing
        ' A Windows Forms Timer ticks on the UI thread through the message loop that ShowDialog
        ' runs, which is how this handler reaches the dialog while accion is still blocked inside
        ' it.
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) tipo.IsInstanceOfType(x) AndAlso x.Modal AndAlso x.Visible)
                                   ' se atiende en la vuelta siguiente a la que aparece, ya armada y pintada
                                   If d Is Nothing OrElse d IsNot visto Then visto = d : Exit Sub
                                   ' The timer stops before the work because the work can run its
                                   ' own modal loops, and the handler must not fire again on the
                                   ' same dialog.
                                   reloj.Stop()
                                   hecho = d
                                   trabajo(d)
                                   ' Closing the modal ends its ShowDialog so accion can return,
                                   ' unless the work already disposed the form.
                                   If Not d.IsDisposed Then d.Close()
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            ' The timer is disposed even when accion throws, so it cannot tick into a later test.
            reloj.Dispose()
        End Try
        ' In Windows Forms, closing a form shown with ShowDialog hides it without disposing it, so
        ' it is disposed here.
        If hecho IsNot Nothing Then hecho.Dispose() ' quien la abre a veces solo la cierra
        ' Nothing means no visible modal of the given type appeared while accion ran.
        Return hecho
    End Function

    ''' <summary>Un control o item de la pantalla por su nombre (los de la barra no estan en Controls).</summary>
    Private Shared Function Ctl(ByVal f As Form, ByVal nombre As String) As Object
        ' Controls are looked up as properties, the way Visual Basic exposes WithEvents members,
        ' and non-public ones are included.
        Return f.GetType().GetProperty(nombre, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f)
    End Function

    Private Shared Sub Clic(ByVal f As Form, ByVal nombre As String)
        ' The cast to ToolStripItem covers menu items and toolbar buttons alike.
        CType(Ctl(f, nombre), ToolStripItem).PerformClick()
    End Sub

    ''' <summary>Elige una fila de la grilla como el usuario: la celda actual y su CellClick.</summary>
    Private Shared Sub ElijoFila(ByVal grilla As DataGridView, ByVal fila As Integer)
        ' Selecting the cell and then raising the cell-click handling loads the row into the
        ' screen's fields; the tests read tcod straight after this to get the row's id.
        grilla.CurrentCell = grilla.Item(1, fila)
        Disparar(grilla, "OnCellClick", New DataGridViewCellEventArgs(1, fila))
    End Sub

    ''' <summary>Clave de administrador en Password_CONF o Password_CONF_USER, confirmada con Enter.</summary>
    Private Shared Sub Autorizo(ByVal d As Form)
        ' Any other dialog is ignored, so this can be passed straight to ConDialogos, which hands
        ' it every dialog that appears.
        If Not (TypeOf d Is Password_CONF Or TypeOf d Is Password_CONF_USER) Then Exit Sub
        Dim t = CType(d.Controls.Find("tpas1", True)(0), TextBox)
        t.Text = Ayuda.Clave
        ' Character 13 is Enter; the password screens confirm on that key press, so no button is
        ' clicked.
        Disparar(t, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>Las filas que recibio el visor de reportes.</summary>
    Private Shared Function Reporte() As DataTable
        ' The rows given to the report are read from the first DataGridView among the viewer's
        ' child controls.
        Return CType(LanteVia.My.MyProject.Forms.CrystalReport.CrystalReportViewer1.Controls.OfType(Of DataGridView)().First().DataSource, DataTable)
    End Function

    Private Shared Function Texto(ByVal o As Object) As String
        ' Convert.ToString returns an empty string for Nothing and DBNull, so a missing row or
        ' null column becomes "" in the checks.
        Return Convert.ToString(o)
    End Function

    ''' <summary>
    ''' Los catalogos de una descripcion (mas un valor en IVA y transportistas): alta, busqueda,
    ''' edicion, exportacion, baja rechazada mientras algo los usa y baja cuando ya no.
    ''' </summary>
    <Fact>
    Public Sub CatalogosAltaBusquedaEdicionExportacionYBaja()
        Dim m = Central()
        Dim uso = "U" & g
        ' menu, pantalla, tabla, campo de la descripcion, campo y texto del valor que algunos piden,
        ' sql que lo deja en uso con (clave, id o descripcion) y sql que lo libera
        Dim casos As Object()() = {
            New Object() {m.ABMItemToolStripMenuItem, GetType(rubros_ABM), "rubros", "descrip", Nothing, Nothing, "INSERT INTO productos (prod_id, rubro_id) VALUES (?, ?)", "DELETE FROM productos WHERE prod_id = ?"},
            New Object() {m.MarcasToolStripMenuItem, GetType(Marcas_ABM), "marcas", "descrip", Nothing, Nothing, "INSERT INTO productos (prod_id, marca_id) VALUES (?, ?)", "DELETE FROM productos WHERE prod_id = ?"},
            New Object() {m.SubMenuTalles, GetType(talles_ABM), "talles", "descrip", Nothing, Nothing, "INSERT INTO productos (prod_id, talle_id) VALUES (?, ?)", "DELETE FROM productos WHERE prod_id = ?"},
            New Object() {m.SubMenuColores, GetType(colores_ABM), "colores", "descrip", Nothing, Nothing, "INSERT INTO productos (prod_id, color_id) VALUES (?, ?)", "DELETE FROM productos WHERE prod_id = ?"},
            New Object() {m.ABMItem3ToolStripMenuItem, GetType(IVA_Tipos), "iva_tipo", "descrip", "valor", "10,5", "INSERT INTO productos (prod_id, iva_id) VALUES (?, ?)", "DELETE FROM productos WHERE prod_id = ?"},
            New Object() {m.LocalidadesToolStripMenuItem, GetType(Localidades_ABM), "localidades", "descrip", Nothing, Nothing, "INSERT INTO clientes (clie_nombres, loc_id) VALUES (?, ?)", "DELETE FROM clientes WHERE clie_nombres = ?"},
            New Object() {m.SubMenuTransportistas, GetType(Transportistas_ABM), "transportista", "nomyape", "documento", "20123456", "INSERT INTO clientes (clie_nombres, transp_des) VALUES (?, ?)", "DELETE FROM clientes WHERE clie_nombres = ?"},
            New Object() {m.SubMenuBanco, GetType(bancos_ABM), "bancos", "descrip", Nothing, Nothing, "INSERT INTO cheques (cheque_nro, banco_id) VALUES (?, ?)", "DELETE FROM cheques WHERE cheque_nro = ?"},
            New Object() {m.CargaDeTarjetasToolStripMenuItem, GetType(Tarjetas_ABM), "tarjetas", "descrip", Nothing, Nothing, Nothing, Nothing},
            New Object() {m.DetalleDeGastosToolStripMenuItem, GetType(Gastos_Detalle_ABM), "gastos_det", "descrip", Nothing, Nothing, "INSERT INTO gastos (gasto_descrip, gasto_det_id) VALUES (?, ?)", "DELETE FROM gastos WHERE gasto_descrip = ?"},
            New Object() {m.FormasDePagoToolStripMenuItem, GetType(Formas_Pago_ABM), "formas_pago", "descrip", Nothing, Nothing, "INSERT INTO factura (fact_obs, fact_fpago) VALUES (?, ?)", "DELETE FROM factura WHERE fact_obs = ?"}}
        For Each caso In casos
            Dim item = CType(caso(0), ToolStripMenuItem)
            ' campoValor is Nothing for the catalogs that hold only a description.
            Dim tipo = CType(caso(1), Type), tabla = CStr(caso(2)), campo = CStr(caso(3)), campoValor = CStr(caso(4))
            ' Putting the table name in the description keeps each catalog's test row unique
            ' within one run.
            Dim nombre = tabla & " " & g
            Dim visible = item.Visible
            item.Visible = True ' talles, colores y transportistas se ven cuando la configuracion los usa
            EnPantalla(item, tipo, Sub(f)
                Dim grilla = CType(Ctl(f, "grilla"), DataGridView)
                ' Only the IVA and transportista screens get a value before saving.
                If campoValor IsNot Nothing Then CType(Ctl(f, "tval"), TextBox).Text = CStr(caso(5))
                CType(Ctl(f, "tdes"), TextBox).Text = nombre
                Responder(Sub() Clic(f, "menuGuardar"))
                ' The new id is found by the unique description; when no row exists it reads as
                ' "", and the assertion fails naming the table.
                Dim id = Texto(Valor("SELECT id FROM " & tabla & " WHERE " & campo & " = ?", nombre))
                Assert.True(id <> "", tabla)
                ' The value is typed with a decimal comma and read back with a dot, so "10,5" is
                ' expected as "10.5"; the document "20123456" has no comma and is compared
                ' unchanged.
                If campoValor IsNot Nothing Then Assert.Equal(Replace(CStr(caso(5)), ",", "."), Texto(Valor("SELECT CAST(" & campoValor & " AS CHAR) FROM " & tabla & " WHERE id = ?", id)))

                CType(Ctl(f, "tbus"), ToolStripTextBox).Text = nombre
                Clic(f, "menuBuscar")
                ' The unique name must find exactly the row just saved.
                Assert.Equal(1, grilla.RowCount)
                ElijoFila(grilla, 0)
                ' The row click puts the id into tcod, and the following save changes that same
                ' id, as the next check confirms.
                Assert.Equal(id, CType(Ctl(f, "tcod"), TextBox).Text)
                CType(Ctl(f, "tdes"), TextBox).Text = nombre & " bis"
                Responder(Sub() Clic(f, "menuGuardar"))
                Assert.Equal(nombre & " bis", Texto(Valor("SELECT " & campo & " FROM " & tabla & " WHERE id = ?", id)))

                ' The export file is named after the window caption and sits in the startup
                ' folder; deleting it first means the read sees only this export.
                Dim csv = Path.Combine(Application.StartupPath, f.Text & ".csv")
                File.Delete(csv)
                Responder(Sub() Clic(f, "menuExportar"))
                Dim lineas = File.ReadAllLines(csv)
                ' The first line is the grid's column names joined with semicolons.
                Assert.Equal(String.Join(";", grilla.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Name)), lineas(0))
                ' The data line for this id must start with the id and the edited description.
                Assert.StartsWith(id & ";" & nombre & " bis", lineas.Single(Function(l) l.StartsWith(id & ";")))

                CType(Ctl(f, "tbus"), ToolStripTextBox).Text = nombre
                Clic(f, "menuBuscar")
                If caso(6) IsNot Nothing Then
                    ' Transportistas and formas de pago are referenced by their edited
                    ' description, and the other catalogs by id; the reference is keyed by uso so
                    ' that the release statement can delete it.
                    Valor(CStr(caso(6)), uso, If(tabla = "transportista" Or tabla = "formas_pago", nombre & " bis", id))
                    ElijoFila(grilla, 0)
                    Dim rechazo = Responder(Sub() Clic(f, "menuEliminar"))
                    ' The refusal is exactly one message mentioning the association, and the row
                    ' is still there afterwards.
                    Assert.Contains("asociad", rechazo.Single())
                    Assert.Equal("1", Texto(Valor("SELECT count(*) FROM " & tabla & " WHERE id = ?", id)))
                    ' Deleting the referencing row frees the catalog entry; tarjetas has no
                    ' reference statement and goes straight to the real delete.
                    Valor(CStr(caso(7)), uso)
                End If
                ElijoFila(grilla, 0)
                Responder(Sub() Clic(f, "menuEliminar"))
                Assert.Equal("0", Texto(Valor("SELECT count(*) FROM " & tabla & " WHERE id = ?", id)))
                ' After the delete both the database row and the grid row are gone.
                Assert.Equal(0, grilla.RowCount)
            End Sub)
            item.Visible = visible
        Next
    End Sub

    ''' <summary>
    ''' Los niveles de los rubros y las cuotas de una forma de pago, que se abren desde el menu
    ''' contextual de su catalogo: alta en cada nivel y bajas rechazadas mientras el nivel de abajo o
    ''' un producto los usan.
    ''' </summary>
    <Fact>
    Public Sub SubrubrosYCuotasDesdeSuCatalogo()
        Dim m = Central()
        EnPantalla(Of rubros_ABM)(m.ABMItemToolStripMenuItem, Sub(r)
            r.tdes.Text = "Rubro " & g
            Responder(Sub() r.menuGuardar.PerformClick())
            r.tbus.Text = "Rubro " & g
            r.menuBuscar.PerformClick()
            ElijoFila(r.grilla, 0)
            ' The new rubro's id, loaded into tcod by the row click, is the parent the sub-screens
            ' must use.
            Dim rubro = CInt(r.tcod.Text)
            ' The dialogs nest: the work of one EnDialogo opens the next, and each outer timer has
            ' already stopped before its work runs, so the inner timer alone finds the new modal.
            EnDialogo(Sub() r.AgregarSubRubroToolStripMenuItem.PerformClick(), GetType(SUB_Rubros_ABM), Sub(d)
                Dim s1 = CType(d, SUB_Rubros_ABM)
                ' The sub-rubro screen shows the selected rubro's description, proving it received
                ' that parent.
                Assert.Equal("Rubro " & g, s1.lrubro.Text)
                s1.tdes.Text = "Sub " & g
                Responder(Sub() s1.menuGuardar.PerformClick())
                ' The rubro is new, so the sub-rubro just saved is the only row in the grid.
                ElijoFila(s1.grilla, 0)
                Dim subrubro = CInt(s1.tcod.Text)
                Assert.Equal(rubro, CInt(Valor("SELECT rubro_id FROM subrubros WHERE id = ? AND descrip = ?", subrubro, "Sub " & g)))
                EnDialogo(Sub() s1.AgregarSubToolStripMenuItem.PerformClick(), GetType(SUB_Rubros_3_ABM), Sub(d3)
                    Dim s3 = CType(d3, SUB_Rubros_3_ABM)
                    s3.tdes.Text = "Sub3 " & g
                    Responder(Sub() s3.menuGuardar.PerformClick())
                    ElijoFila(s3.grilla, 0)
                    Assert.Equal(subrubro, CInt(Valor("SELECT subrubro_id FROM subrubros3 WHERE id = ? AND descrip = ?", CInt(s3.tcod.Text), "Sub3 " & g)))
                    ' One product points at all three levels, which blocks deletion at each of
                    ' them.
                    Valor("INSERT INTO productos (prod_id, rubro_id, subrubro_id, subrubro3_id) VALUES (?, ?, ?, ?)", "S" & g, rubro, subrubro, CInt(s3.tcod.Text))
                    Assert.Contains("asociado a productos", Responder(Sub() s3.menuEliminar.PerformClick()).Single())
                    Assert.Equal(1, CInt(Valor("SELECT count(*) FROM subrubros3 WHERE descrip = ?", "Sub3 " & g)))
                End Sub)
                ElijoFila(s1.grilla, 0)
                ' The same product also blocks the middle level, and its row count stays at 1.
                Assert.Contains("asociado a productos", Responder(Sub() s1.menuEliminar.PerformClick()).Single())
                Assert.Equal(1, CInt(Valor("SELECT count(*) FROM subrubros WHERE id = ?", subrubro)))
            End Sub)
            ' The rubro's refusal names its sub-rubros, the level below it.
            Assert.Contains("subrubros", Responder(Sub() r.menuEliminar.PerformClick()).Single())
            Assert.Equal(1, CInt(Valor("SELECT count(*) FROM rubros WHERE id = ?", rubro)))
        End Sub)

        EnPantalla(Of Formas_Pago_ABM)(m.FormasDePagoToolStripMenuItem, Sub(fp)
            fp.tdes.Text = "Pago " & g
            Responder(Sub() fp.menuGuardar.PerformClick())
            fp.tbus.Text = "Pago " & g
            fp.menuBuscar.PerformClick()
            ElijoFila(fp.grilla, 0)
            Dim fpago = CInt(fp.tcod.Text)
            EnDialogo(Sub() fp.AgregarCuotasToolStripMenuItem.PerformClick(), GetType(Formas_Pago_DET), Sub(d)
                Dim det = CType(d, Formas_Pago_DET)
                Assert.Equal("Pago " & g, det.ltitulo.Text)
                ' The rate is typed with a decimal comma and stored as 5.5.
                det.tdes.Text = "3 cuotas" : det.tinr.Text = "5,5"
                Responder(Sub() det.menuGuardar.PerformClick())
                Assert.Equal("3 cuotas 5.5", Texto(Valor("SELECT concat(descrip, ' ', valor) FROM formas_pago_det WHERE fpago_id = ?", fpago)))
                ' With the row selected, the save changes its rate to 7.5 instead of adding a
                ' second instalment; the zero count after a single delete confirms only one row
                ' existed.
                ElijoFila(det.grilla, 0)
                det.tinr.Text = "7,5"
                Responder(Sub() det.menuGuardar.PerformClick())
                Assert.Equal("3 cuotas 7.5", Texto(Valor("SELECT concat(descrip, ' ', valor) FROM formas_pago_det WHERE fpago_id = ?", fpago)))
                ElijoFila(det.grilla, 0)
                Responder(Sub() det.menuEliminar.PerformClick())
                Assert.Equal(0, CInt(Valor("SELECT count(*) FROM formas_pago_det WHERE fpago_id = ?", fpago)))
            End Sub)
        End Sub)
    End Sub

    ''' <summary>
    ''' Un vendedor con dos ventas y un cobro a comision: su liquidacion lista y guarda las tres y
    ''' deja las ventas liquidadas; las liquidaciones anteriores la muestran e imprimen; sus
    ''' clientes y su sabana de deuda salen en los reportes, y no se puede borrar con clientes.
    ''' </summary>
    <Fact>
    Public Sub VendedorLiquidaSusComisiones()
        Dim m = Central()
        Dim vendedor = "Vendedor " & g, cliente = "Cliente " & g
        EnPantalla(Of Vendedores_ABM)(m.GestionDeVendedoresToolStripMenuItem, Sub(v)
            ' The vendor is first saved with commission 5, then edited to 7.5.
            v.tdes.Text = vendedor : v.tval.Text = "5"
            Responder(Sub() v.menuGuardar.PerformClick())
            v.tbus.Text = vendedor
            v.menuBuscar.PerformClick()
            ElijoFila(v.grilla, 0)
            v.tval.Text = "7,5"
            Responder(Sub() v.menuGuardar.PerformClick())
            ' The lookup requires commission 7.5, so it finds the vendor only if the edit was
            ' stored.
            Dim id = CInt(Valor("SELECT id FROM vendedores WHERE nomyape = ? AND comision = 7.5", vendedor))

            Valor("INSERT INTO clientes (clie_nombres, clie_vendedor) VALUES (?, ?)", cliente, id)
            ' last_insert_id() returns the id generated by the previous insert on the same MySQL
            ' connection.
            Dim clie = CInt(Valor("SELECT last_insert_id()"))
            Dim ventas As New List(Of Integer)
            For Each total In {1000, 2000}
                ' Two finished REMITO sales flagged for commission; fact_vendedor holds the
                ' vendor's name, not its id.
                Valor("INSERT INTO factura (fact_fecha, fact_total, fact_tipo, fact_vendedor, comision_vendedor, fact_estado) VALUES (now(), ?, 'REMITO', ?, 'SI', 'Finalizada')", total, vendedor)
                ventas.Add(CInt(Valor("SELECT last_insert_id()")))
                Valor("INSERT INTO factura_cliente (fact_id, clie_id, clie_nomyape) VALUES (?, ?, ?)", ventas.Last(), clie, cliente)
            Next
            ' A 2000 debt on the second sale and a 500 payment flagged for commission: the payment
            ' becomes the third liquidation row, and the debt leaves 1500 owed.
            Valor("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id) VALUES ('DEUDA', 2000, ?, ?)", clie, ventas(1))
            Valor("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id, comision_vendedor) VALUES ('PAGO', 500, ?, ?, 'SI')", clie, ventas(1))

            v.tbus.Text = vendedor
            v.menuBuscar.PerformClick()
            ElijoFila(v.grilla, 0)
            EnDialogo(Sub() v.LiquidacionDeComisionesToolStripMenuItem.PerformClick(), GetType(Ventas_LIQUIDACION), Sub(d)
                Dim l = CType(d, Ventas_LIQUIDACION)
                ' 5% de lo cobrado sin el 21%: 1000 da 39,50; 2000 da 79; el cobro de 500 da 19,75
                Assert.Equal(3, l.grilla.RowCount)
                ' The three bases are 790, 1580 and 395, each collected amount less 21%, and their
                ' commissions 39.50 + 79 + 19.75 add up to 138.25.
                Assert.Equal("Total Comision $ " & 138.25.ToString(), l.lcom.Text)
                Assert.Contains("guardada", Responder(Sub() l.menuGuardar.PerformClick()).Last())
                ' After saving, the liquidation grid is expected to be empty.
                Assert.Equal(0, l.grilla.RowCount)
            End Sub)
            Dim liq = CInt(Valor("SELECT id FROM liquidaciones WHERE vendedor = ? AND monto = 138.25", vendedor))
            Assert.Equal(3, CInt(Valor("SELECT count(*) FROM liquidaciones_det WHERE liq_id = ?", liq)))
            ' Both sales are marked 'XX' once liquidated.
            Assert.Equal(2, CInt(Valor("SELECT count(*) FROM factura WHERE fact_vendedor = ? AND comision_vendedor = 'XX'", vendedor)))

            EnDialogo(Sub() v.LiquidacionesAnterioresToolStripMenuItem.PerformClick(), GetType(Ventas_LIQUIDACION_ANTERIOR), Sub(d)
                Dim a = CType(d, Ventas_LIQUIDACION_ANTERIOR)
                ' Row 0 of the previous liquidations must be the one just saved.
                Assert.Equal(liq, CInt(a.grilla.Item(0, 0).Value))
                a.grilla.CurrentCell = a.grilla.Item(1, 0)
                a.VerResumenToolStripMenuItem.PerformClick()
                Assert.Equal(3, Reporte().Rows.Count)
                ' The report receives the three detail rows, whose commissions add back up to
                ' 138.25.
                Assert.Equal(138.25, Reporte().Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("comision"))))
            End Sub)

            v.VerClientesToolStripMenuItem.PerformClick()
            Assert.Equal(cliente, Texto(Reporte().Rows.Cast(Of DataRow)().Single()("clie_nombres")))
            v.SabanaDeClientesToolStripMenuItem.PerformClick()
            ' The client's debt in the report is 2000 less the 500 paid, so 1500.
            Assert.Equal(1500.0, CDbl(Reporte().Rows.Cast(Of DataRow)().Single()("deuda")))
            ' All three reports used the My.Forms report window, which is closed here.
            LanteVia.My.MyProject.Forms.CrystalReport.Close()

            ElijoFila(v.grilla, 0)
            ' The vendor is still linked to the client through clie_vendedor, so deleting it is
            ' refused.
            Assert.Contains("asociado a un cliente", Responder(Sub() v.menuEliminar.PerformClick()).Single())
            Assert.Equal(1, CInt(Valor("SELECT count(*) FROM vendedores WHERE id = ?", id)))
        End Sub)
    End Sub

    ''' <summary>
    ''' Un cheque se carga, se modifica y se borra desde Cheques; la busqueda lo lista sin error,
    ''' lo filtra y lo abre con sus datos.
    ''' </summary>
    <Fact>
    Public Sub ChequeAltaModificacionBusquedaYBaja()
        Dim m = Central()
        Dim banco = "Banco " & g, nro = "CH" & g
        ' The bank is inserted directly; the screen finds it by the description typed into tbco.
        Valor("INSERT INTO bancos (descrip) VALUES (?)", banco)
        EnPantalla(Of CHEQUES_ABM)(m.SubMenuCheques, Sub(c)
            ' En el importe, el punto se escribe como la coma decimal.
            Dim punto As New KeyPressEventArgs("."c)
            ' The handler changes KeyChar on the same arguments object, which the test then reads
            ' back.
            Disparar(c.timp, "OnKeyPress", punto)
            Assert.Equal(","c, punto.KeyChar)
            c.tnum.Text = nro : c.tbco.Text = banco : c.timp.Text = "1500" : c.tdes.Text = "Destino " & g : c.tobs.Text = "obs"
            c.tfecemi.Value = New Date(2024, 3, 5)
            Responder(Sub() c.botonGUARDAR.PerformClick())
            ' A new cheque has no collection date and the state "Inicial", and the bank is joined
            ' by id.
            Assert.Equal("1500 2024-03-05 00:00:00 null Inicial " & banco, Texto(Valor("SELECT concat(cheque_imp, ' ', fecha_emi, ' ', ifnull(fecha_cob, 'null'), ' ', estado, ' ', b.descrip) FROM cheques c JOIN bancos b ON b.id = c.banco_id WHERE cheque_nro = ?", nro)))
            c.cestado.Text = "Cobrado" : c.timp.Text = "1600"
            Responder(Sub() c.botonGUARDAR.PerformClick())
            ' A count of 1 shows that the second save changed the cheque instead of adding one.
            Assert.Equal("1 1600 Cobrado", Texto(Valor("SELECT concat(count(*), ' ', max(cheque_imp), ' ', max(estado)) FROM cheques WHERE cheque_nro = ?", nro)))
            ' Vuelto a abrir con la misma fecha en el selector, el cheque la conserva al guardar.
            c.menuNuevo.PerformClick()
            ' RecuperoCheque loads the cheque by cheque_id into the cleared screen and reports
            ' success.
            Assert.True(c.RecuperoCheque(CDbl(Valor("SELECT cheque_id FROM cheques WHERE cheque_nro = ?", nro))))
            Responder(Sub() c.botonGUARDAR.PerformClick())
            Assert.Equal("2024-03-05 00:00:00", Texto(Valor("SELECT concat(fecha_emi, '') FROM cheques WHERE cheque_nro = ?", nro)))

            ' Opening the search screen raises no message box; it is modeless and reached through
            ' My.Forms.
            Assert.Empty(Responder(Sub() m.SubMenuCheques_Bus.PerformClick()))
            Dim b = LanteVia.My.MyProject.Forms.Cheques_Bus
            ' Typing into tbus filters the grid with no search click; one row and the count label
            ' follow at once.
            b.tbus.Text = nro
            Assert.Equal(1, b.grilla.RowCount)
            Assert.Equal("Cantidad en Seleccion: 1", b.lcant.Text)
            b.grilla.CurrentCell = b.grilla.Item(1, 0)
            b.AbrirProductoToolStripMenuItem.PerformClick()
            ' The cheque opens in a second CHEQUES_ABM, so c is excluded to pick out the new one.
            Dim abierto = Application.OpenForms.OfType(Of CHEQUES_ABM)().Single(Function(x) x IsNot c)
            Assert.Equal({nro, banco, "1600", "Cobrado"}, {abierto.tnum.Text, abierto.tbco.Text, abierto.timp.Text, abierto.cestado.Text})
            abierto.Close()
            b.Close()

            Assert.Contains(nro, Responder(Sub() c.menuEliminar.PerformClick()).Single())
            Assert.Equal(0, CInt(Valor("SELECT count(*) FROM cheques WHERE cheque_nro = ?", nro)))
            ' After the delete the screen's fields are cleared.
            Assert.Equal("", c.tnum.Text)
        End Sub)
    End Sub

    ''' <summary>
    ''' Un proveedor nuevo: una compra con sus impuestos suma stock, deja la deuda en su cuenta y el
    ''' precio en su lista; un pedido armado con su lista se guarda e imprime, y la compra que lo
    ''' trae lo da por entregado; su ficha muestra todo, recibe pagos y rechaza las bajas que lo
    ''' dejarian sin respaldo.
    ''' </summary>
    <Fact>
    Public Sub ProveedorCompraPedidoYCuenta()
        Dim m = Central()
        Dim razon = "Proveedor " & g, prod = "PR" & g
        Dim p = LanteVia.My.MyProject.Forms.Proveedores_ABM
        ' p is the My.Forms default instance; it stays open for the whole test and is closed at
        ' its end.
        m.NuevoProveedorToolStripMenuItem.PerformClick()
        p.traz.Text = razon : p.tcon.Text = "Juan"
        Responder(Sub() p.menuGuardar.PerformClick())
        ' The first save fills tcod with the new id, so the second save changes the contact on
        ' that provider.
        Dim prov = CInt(p.tcod.Text)
        p.tcon.Text = "Pedro"
        Responder(Sub() p.menuGuardar.PerformClick())
        Assert.Equal("Pedro", Texto(Valor("SELECT prov_contacto FROM proveedores WHERE prov_id = ? AND prov_razsoc = ?", prov, razon)))
        ' A product with cost 100 and stock 5, linked to the new provider.
        Valor("INSERT INTO productos (prod_id, prod_descrip, prod_precos, prod_stock_act, prov_id) VALUES (?, ?, 100, 5, ?)", prod, "Producto " & g, prov)

        EnPantalla(Of Proveedores_COMPRAS)(m.ComprasToolStripMenuItem, Sub(c)
            c.cprov.Text = razon
            ' El porcentaje de Imp entra en el total del renglon.
            c.timp.Text = "10"
            c.Agrego_Un_Producto_A_Grilla_EXTERNO(prod)
            ' One unit at 100 plus 10% gives 110.
            Assert.Equal("Total $110", c.ltotal.Text)
            c.grilla.Rows.Clear()
            c.timp.Text = "0"
            c.Agrego_Un_Producto_A_Grilla_EXTERNO(prod)
            c.grilla.CurrentCell = c.grilla.Item(5, 0)
            c.grilla.Item(5, 0).Value = "2"
            ' Setting the quantity column to 2 recalculates the total as 2 × 100 = 200.
            Assert.Equal("Total $200", c.ltotal.Text)
            c.tfac.Text = "0001-00000001"
            EnDialogo(Sub() c.bDatosAdicionales.PerformClick(), GetType(Proveedores_COMPRAS_IMP), Sub(d)
                Dim imp = CType(d, Proveedores_COMPRAS_IMP)
                imp.tneto21.Text = "200" : imp.tiva21.Text = "42"
                imp.menuAplicar.PerformClick()
            End Sub)
            ' The added taxes give 200 net plus 42 VAT = 242 as the invoice total.
            Assert.Equal("242", c.ttot.Text)
            Responder(Sub() c.menuGuardar.PerformClick())
        End Sub)
        ' compra_monto holds the goods (200) and compra_monto_fact the invoice with VAT (242).
        Dim compra1 = CInt(Valor("SELECT compra_id FROM compras WHERE prov_id = ? AND compra_monto = 200 AND compra_monto_fact = 242 AND iva21 = 42 AND neto21 = 200", prov))
        ' The deposit stock holds only the 2 units bought; the 5 written into productos are not
        ' counted there.
        Assert.Equal(2.0, CDbl(Valor("SELECT sum(prod_stock_act) FROM productos_dep WHERE prod_id = ?", prod)))
        ' The provider's debt is the invoice total of 242, not the goods amount.
        Assert.Equal("DEUDA 242", Texto(Valor("SELECT group_concat(concat(operacion, ' ', monto)) FROM cuenta_corriente_prov WHERE compra_id = ?", compra1)))
        ' The purchase puts cost 100 in the provider's price list as primary, and the product
        ' still points at the provider.
        Assert.Equal("100 SI " & prov, Texto(Valor("SELECT concat(l.precio, ' ', l.primario, ' ', p.prov_id) FROM proveedores_listas l JOIN productos p ON p.prod_id = l.prod_id WHERE l.prov_id = ? AND l.prod_id = ?", prov, prod)))

        Dim pedido As Integer
        EnPantalla(Of Proveedores_PED)(m.SubMenuGestionDePedidos, Sub(pe)
            pe.tbus.Text = ""
            Assert.Equal({"Ingrese un numero de pedido válido"}, Responder(Sub() pe.menuBuscar.PerformClick()))
            pe.tbus.Text = "999999999"
            ' A missing order number is refused and not shown in the order label.
            Assert.Equal({"El numero de pedido ingresado no existe o figura como ENTREGADO"}, Responder(Sub() pe.menuBuscar.PerformClick()))
            Assert.NotEqual("Nro Pedido: 999999999", pe.lnroped.Text)
            pe.MenuContextualImprimir.PerformClick()
            pe.cprov.Text = razon
            Responder(Sub() pe.bquery.PerformClick())
            ' bquery loads the provider's listed products, and the first row is the test product.
            Assert.Equal(prod, Texto(pe.grilla.Item(0, 0).Value))
            pe.grilla.Item(4, 0).Value = "3"
            ' A quantity of 3 in column 4 at cost 100 gives 300.
            Assert.Equal("Total $300", pe.ltotal.Text)
            Responder(Sub() pe.menuGuardar.PerformClick())
            ' The order is saved as INICIAL with one item and 300 in all.
            pedido = CInt(Valor("SELECT ped_id FROM pedidos WHERE prov_id = ? AND ped_cant_items = 1 AND ped_monto = 300 AND ped_estado = 'INICIAL'", prov))
            Assert.Equal("3 300", Texto(Valor("SELECT concat(prod_stock_ped, ' ', prod_total_costo) FROM pedidos_det WHERE ped_id = ? AND prod_id = ?", pedido, prod)))
            pe.menuImprimir.PerformClick()
            Assert.Equal(pedido, CInt(Reporte().Rows.Cast(Of DataRow)().Single()("ped_id")))
        End Sub)

        EnPantalla(Of Proveedores_COMPRAS)(m.ComprasToolStripMenuItem, Sub(c)
            c.tbus.Text = CStr(pedido)
            ' Searching purchases by order number loads the provider and the ordered quantity 3.
            Responder(Sub() c.menuBuscar.PerformClick())
            Assert.Equal(razon, c.cprov.Text)
            Assert.Equal("3", Texto(c.grilla.Item(5, 0).Value))
            c.tfac.Text = "0001-00000002"
            c.ttot.Text = "363" : c.tiva21.Text = "63" : c.tpag.Text = "400"
            ' 363 is 300 plus 63 VAT; a payment of 400 is above it and is refused.
            Assert.Contains("no puede ser mayor", Responder(Sub() c.menuGuardar.PerformClick()).Single())
            c.tpag.Text = "100"
            Responder(Sub() c.menuGuardar.PerformClick())
        End Sub)
        ' Saving the purchase marks the order ENTREGADO and links it to the new purchase.
        Dim compra2 = CInt(Valor("SELECT compra_id FROM pedidos WHERE ped_id = ? AND ped_estado = 'ENTREGADO'", pedido))
        Assert.Equal("DEUDA 363,PAGO 100", Texto(Valor("SELECT group_concat(concat(operacion, ' ', monto) ORDER BY id) FROM cuenta_corriente_prov WHERE compra_id = ?", compra2)))
        ' The stock grows to 2 + 3 = 5.
        Assert.Equal(5.0, CDbl(Valor("SELECT sum(prod_stock_act) FROM productos_dep WHERE prod_id = ?", prod)))

        EnPantalla(Of Proveedores_PED_LIST)(m.ListadoDePedidosToolStripMenuItem, Sub(pl)
            ' With no row selected, the summary item raises no message.
            Assert.Empty(Responder(Sub() pl.VerResumenToolStripMenuItem.PerformClick()))
            pl.cprov.Text = razon
            Assert.Empty(Responder(Sub() pl.menuNuevo.PerformClick()))
            Assert.Equal("ENTREGADO", Texto(pl.grilla.Item(5, 0).Value))
            pl.grilla.CurrentCell = pl.grilla.Item(1, 0)
            ' The item shows a report whose single row is the purchase that delivered the order.
            Assert.Empty(Responder(Sub() pl.AgregarUnProductoToolStripMenuItem.PerformClick()))
            Assert.Equal(compra2, CInt(Reporte().Rows.Cast(Of DataRow)().Single()("compra_id")))
            pl.menuSalir.PerformClick()
            ' Salir disposes this list instead of hiding it.
            Assert.True(pl.IsDisposed)
        End Sub)

        p.RecuperoDatosProveedor(prov)
        ' Tabs 1 to 4 are each selected in turn before their grids are checked.
        For i = 1 To 4
            p.Tab.SelectedIndex = i
        Next
        ' One linked product, one order, two purchases and three account rows: debts of 242 and
        ' 363 and the 100 payment.
        Assert.Equal({1, 1, 2, 3}, {p.grilla_productos_asociados.RowCount, p.grilla_hist_ped.RowCount, p.grilla_compras.RowCount, p.grilla_ctacte.RowCount})
        ' The balance is 100 - 242 - 363 = -505.
        Assert.Equal("Saldo $-505", p.lsaldo.Text)
        ' The manual payment dialog gets 50, and Autorizo answers the password prompt; -505 + 50 =
        ' -455.
        ConDialogos(Sub() p.bpagoProveedor.PerformClick(), Sub(d)
                                                               If TypeOf d Is Proveedores_PAGO_MAN Then
                                                                   CType(d, Proveedores_PAGO_MAN).tcant.Text = "50"
                                                                   CType(d, Proveedores_PAGO_MAN).menuAplicar.PerformClick()
                                                               End If
                                                               Autorizo(d)
                                                           End Sub)
        Assert.Equal("Saldo $-455", p.lsaldo.Text)
        ' The first purchase's row is found by its id in column 0, not by position.
        Dim fila = p.grilla_compras.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = compra1).Index
        p.grilla_compras.CurrentCell = p.grilla_compras.Item(1, fila)
        ConDialogos(Sub() p.PagoParcialDeFacturaToolStripMenuItem.PerformClick(), Sub(d)
                                                                                     If TypeOf d Is Proveedores_PAGO_PARCIAL Then
                                                                                         ' The manual 50 went to the first purchase, so 242 -
                                                                                         ' 50 = 192 remains; paying 42 leaves 150.
                                                                                         Assert.Equal("192", CType(d, Proveedores_PAGO_PARCIAL).tmonto.Text)
                                                                                         CType(d, Proveedores_PAGO_PARCIAL).tcant.Text = "42"
                                                                                         CType(d, Proveedores_PAGO_PARCIAL).menuAplicar.PerformClick()
                                                                                     End If
                                                                                     Autorizo(d)
                                                                                 End Sub)
        ' The row is looked up again after the payment instead of reusing the earlier index.
        fila = p.grilla_compras.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = compra1).Index
        p.grilla_compras.CurrentCell = p.grilla_compras.Item(1, fila)
        ConDialogos(Sub() p.PagoTotalDeFacturaToolStripMenuItem.PerformClick(), AddressOf Autorizo)
        ' The total payment pays the remaining 150, after 50 and 42.
        Assert.Equal("PAGO 50,PAGO 42,PAGO 150", Texto(Valor("SELECT group_concat(concat(operacion, ' ', monto) ORDER BY id) FROM cuenta_corriente_prov WHERE compra_id = ? AND operacion = 'PAGO'", compra1)))
        ' -455 + 42 + 150 = -263.
        Assert.Equal("Saldo $-263", p.lsaldo.Text)

        p.grilla_compras.CurrentCell = p.grilla_compras.Item(1, fila)
        ' A purchase that has payments cannot be deleted.
        Assert.Contains("pagos asociados", Responder(Sub() p.EliminarFacturaToolStripMenuItem.PerformClick()).Single())
        Assert.Contains("asociado a productos", Responder(Sub() p.menuEliminar.PerformClick()).Single())
        p.Tab.SelectedIndex = 1
        p.grilla_productos_asociados.CurrentCell = p.grilla_productos_asociados.Item(1, 0)
        Responder(Sub() p.DesAsociarToolStripMenuItem.PerformClick())
        ' Unlinking sets the product's prov_id to 0, which frees the provider for deletion.
        Assert.Equal(0, CInt(Valor("SELECT prov_id FROM productos WHERE prod_id = ?", prod)))
        Responder(Sub() p.menuEliminar.PerformClick())
        Assert.Equal(0, CInt(Valor("SELECT count(*) FROM proveedores WHERE prov_id = ?", prov)))
        Responder(Sub() p.Close())
    End Sub

    ''' <summary>
    ''' Con control de caja: la apertura, los cinco movimientos de caja de la venta, un gasto fuera
    ''' de la caja que el cierre no cuenta, el cierre con lo contado y su diferencia, y el informe
    ''' de cierres.
    ''' </summary>
    <Fact>
    Public Sub CajaAperturaMovimientosYCierre()
        Dim m = Central()
        Dim tipo = "Tipo " & g, razon = "Proveedor " & g, cliente = "Cliente " & g
        Valor("INSERT INTO gastos_det (descrip) VALUES (?)", tipo)
        Valor("INSERT INTO proveedores (prov_razsoc, prov_contacto) VALUES (?, 'x')", razon)
        Valor("INSERT INTO clientes (clie_nombres) VALUES (?)", cliente)
        Dim control = m.sys_control_caja
        ' Box control is forced to UNICA here; the Finally block restores the setting and
        ' refreshes the menus.
        m.sys_control_caja = "UNICA"
        Try
            ' Reloads the box configuration and enables the open and close items to match the box
            ' state.
            LIBRERIAS.RecuperoConf_Caja()
            m.ControloMenuAperturaCaja()
            ' A box left open from before is first passed through the closing dialog, which is
            ' simply closed.
            If m.caja_estado = "ABIERTA" Then EnDialogo(Sub() m.SubMenuCierreCaja.PerformClick(), GetType(Caja_Cierre), Sub(d) d.Close())
            EnDialogo(Sub() m.SubMenuAperturaCaja.PerformClick(), GetType(Caja_Apertura), Sub(d)
                CType(d, Caja_Apertura).tmon.Text = "1000"
                Responder(Sub() CType(d, Caja_Apertura).menuGuardar.PerformClick())
            End Sub)
            Dim caja = CInt(Valor("SELECT caja_id FROM caja WHERE caja_estado = 'ABIERTA' AND caja_monto_apertura = 1000"))
            ' While the box is open, the opening item is disabled and the closing item enabled.
            Assert.Equal({"ABIERTA", "False", "True"}, {m.caja_estado, CStr(m.SubMenuAperturaCaja.Enabled), CStr(m.SubMenuCierreCaja.Enabled)})

            ' movimiento, caja de texto del monto, monto, caja del detalle
            For Each mov In {({"GASTOS", "tgas_monto", "200", "tgas_det"}), ({"RETIRO DE EFECTIVO", "tretiro_monto", "150", "tretiro_det"}), ({"INGRESO DE EFECTIVO", "ting_mon", "300", "ting_det"}), ({"PAGO A PROVEEDOR", "tprov_monto", "70", Nothing}), ({"COBRO DE CUENTA CORRIENTE", "tclie_monto", "80", Nothing})}
                ' A new instance shown with ShowDialog; the work fills frm, which is the dialog
                ' being handled.
                Dim frm As New Ventas_MOVIM_CAJA ' como la abre la venta con su boton de movimientos de caja
                EnDialogo(Sub() frm.ShowDialog(), GetType(Ventas_MOVIM_CAJA), Sub(d)
                    frm.cmov.Text = mov(0)
                    CType(frm.Controls.Find(mov(1), True)(0), TextBox).Text = mov(2)
                    If mov(3) IsNot Nothing Then CType(frm.Controls.Find(mov(3), True)(0), TextBox).Text = "Caja " & g
                    ' All three combos are filled on every pass, whatever the movement.
                    frm.cgas.Text = tipo : frm.cprov.Text = razon : frm.cclie.Text = cliente
                    ConDialogos(Sub() frm.menuAplicar.PerformClick(), AddressOf Autorizo)
                End Sub)
            Next
            m.MovimientosEconomicosToolStripMenuItem.PerformClick()
            Dim eco = LanteVia.My.MyProject.Forms.Movimientos_ECONOMICOS
            eco.cmov.Text = "GASTOS" : eco.tgas_monto.Text = "999" : eco.cgas.Text = tipo : eco.tgas_det.Text = "Fuera " & g
            ConDialogos(Sub() eco.menuAplicar.PerformClick(), AddressOf Autorizo)
            ' The box gasto is flagged SI and the one from Movimientos Economicos NO.
            Assert.Equal("SI NO", Texto(Valor("SELECT concat((SELECT caja FROM gastos WHERE gasto_descrip = ?), ' ', (SELECT caja FROM gastos WHERE gasto_descrip = ?))", "Caja " & g, "Fuera " & g)))

            EnDialogo(Sub() m.SubMenuCierreCaja.PerformClick(), GetType(Caja_Cierre), Sub(d)
                Dim c = CType(d, Caja_Cierre)
                ' The 999 expense made outside the box does not appear among the closing lines.
                Assert.Equal({"Apertura de Caja=1000", "Pago a Proveedores=-70", "Cobro Cuenta Corriente=80", "Gastos=-200", "Retiros de Caja=-150", "Ingresos a Caja=300"}, c.lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "=" & i.SubItems(1).Text).ToArray())
                ' Income is 1000 + 80 + 300 = 1380, outflow 70 + 200 + 150 = 420, and 1380 - 420 =
                ' 960.
                Assert.Equal({"$ 1380", "$ 420", "$ 960"}, {c.ltoting.Text, c.ltotegr.Text, c.ltotal.Text})
                c.tmon.Focus()
                c.tmon.Text = "900"
                ' Counting 900 against the expected 960 gives a difference of -60.
                Assert.Equal(" $ -60", c.ldif.Text)
                c.menuSalir.PerformClick()
            End Sub)
            ' The saved row holds the state, the expected close, each movement total, the counted
            ' amount and the difference.
            Assert.Equal("CERRADA 960 300 150 200 70 80 900 -60", Texto(Valor("SELECT concat_ws(' ', caja_estado, caja_monto_cierre, caja_ingresos, caja_retiros, caja_gastos, caja_pago_prov, caja_cta_cte, caja_total_real, caja_diferencia) FROM caja WHERE caja_id = ?", caja)))
            ' Once the box is closed, the menu items swap.
            Assert.Equal({"CERRADA", "True", "False"}, {m.caja_estado, CStr(m.SubMenuAperturaCaja.Enabled), CStr(m.SubMenuCierreCaja.Enabled)})

            EnPantalla(Of Caja_LIST)(m.SubMenu_InfCierreCaja, Sub(l)
                Assert.Empty(Responder(Sub() l.menuNuevo.PerformClick()))
                Dim fila = l.grilla.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CInt(r.Cells(0).Value) = caja)
                ' The closure row is found by box id, and its Monto is the expected 960.
                Assert.Equal(960.0, CDbl(fila.Cells("Monto").Value))
                l.grilla.CurrentCell = fila.Cells(1)
                l.VerResumenToolStripMenuItem.PerformClick()
                Assert.Equal(caja, CInt(Reporte().Rows.Cast(Of DataRow)().Single()("caja_id")))
                l.menuSalir.PerformClick()
                Assert.True(l.IsDisposed)
            End Sub)
        Finally
            m.sys_control_caja = control
            ' Refreshes the menus with the restored setting.
            m.ControloMenuAperturaCaja()
        End Try
    End Sub

    ''' <summary>
    ''' Lo que no pasa por la caja: un gasto desde Carga de Gastos y, desde Movimientos Economicos,
    ''' un retiro, un ingreso, un pago con cheque a un proveedor y un cobro a un cliente.
    ''' </summary>
    <Fact>
    Public Sub GastosYMovimientosFueraDeLaCaja()
        Dim m = Central()
        Dim tipo = "Tipo " & g, razon = "Proveedor " & g, cliente = "Cliente " & g
        Valor("INSERT INTO gastos_det (descrip) VALUES (?)", tipo)
        Valor("INSERT INTO proveedores (prov_razsoc, prov_contacto) VALUES (?, 'x')", razon)
        Dim prov = CInt(Valor("SELECT last_insert_id()"))
        Valor("INSERT INTO clientes (clie_nombres) VALUES (?)", cliente)
        Dim clie = CInt(Valor("SELECT last_insert_id()"))

        ' Carga de Gastos opens modal; Autorizo answers its password prompt.
        EnDialogo(Sub() m.CargaDeGastosToolStripMenuItem.PerformClick(), GetType(Ventas_Carga_Gastos), Sub(d)
            Dim c = CType(d, Ventas_Carga_Gastos)
            c.tgas_monto.Text = "45" : c.cgas.Text = tipo : c.tgas_det.Text = "Gasto " & g
            ConDialogos(Sub() c.menuAplicar.PerformClick(), AddressOf Autorizo)
        End Sub)
        ' A gasto loaded here is flagged NO for the box and records the logged-in user.
        Assert.Equal("45 NO " & Ayuda.Usuario, Texto(Valor("SELECT concat_ws(' ', gasto_monto, caja, usuario) FROM gastos g JOIN gastos_det d ON d.id = g.gasto_det_id WHERE gasto_descrip = ? AND d.descrip = ?", "Gasto " & g, tipo)))

        For Each mov In {({"RETIRO DE EFECTIVO", "tretiro_monto", "150", "tretiro_det"}), ({"INGRESO DE EFECTIVO", "ting_mon", "300", "ting_det"}), ({"PAGO A PROVEEDOR", "tprov_monto", "70", Nothing}), ({"COBRO DE CUENTA CORRIENTE", "tclie_monto", "80", Nothing})}
            ' The form was disposed after each apply, so My.Forms creates a new default instance
            ' on each pass.
            m.MovimientosEconomicosToolStripMenuItem.PerformClick()
            Dim eco = LanteVia.My.MyProject.Forms.Movimientos_ECONOMICOS
            eco.cmov.Text = mov(0)
            CType(eco.Controls.Find(mov(1), True)(0), TextBox).Text = mov(2)
            If mov(3) IsNot Nothing Then CType(eco.Controls.Find(mov(3), True)(0), TextBox).Text = "Eco " & g
            ' The cheque option is checked on every pass; only the provider payment records it, as
            ' "Cheque".
            eco.cprov.Text = razon : eco.cclie.Text = cliente : eco.check_cheque.Checked = True
            ConDialogos(Sub() eco.menuAplicar.PerformClick(), AddressOf Autorizo)
            Assert.True(eco.IsDisposed)
        Next
        Assert.Equal("150 NO", Texto(Valor("SELECT concat_ws(' ', ret_monto, caja) FROM caja_retiros WHERE ret_descrip = ?", "Eco " & g)))
        Assert.Equal("300 NO", Texto(Valor("SELECT concat_ws(' ', ing_monto, caja) FROM caja_ingresos WHERE ing_descrip = ?", "Eco " & g)))
        ' The provider payment is not in the box and is paid by cheque.
        Assert.Equal("PAGO 70 NO Cheque", Texto(Valor("SELECT concat_ws(' ', operacion, monto, caja, forma) FROM cuenta_corriente_prov WHERE prov_id = ?", prov)))
        ' The client payment is stored as PAGO 80 outside the box.
        Assert.Equal("PAGO 80 NO", Texto(Valor("SELECT concat_ws(' ', operacion, monto, caja) FROM cuenta_corriente WHERE cliente_id = ?", clie)))
    End Sub

End Class
