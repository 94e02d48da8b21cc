Imports System.IO
Imports System.Reflection
Imports CrystalDecisions.Shared

''' <summary>
''' Clientes: alta, busqueda, edicion, cuenta corriente, listados, contactos, importaciones y los
''' pagos de PagoFacil, por las pantallas del programa y sus menues.
''' </summary>
Public Class ClientesTests

    ''' <summary>
    ''' Returns the main form's default instance from My.Forms, so every test drives the same window
    ''' and its menu items. Anything a test leaves open or changed on that form carries over to
    ''' later tests.
    ''' </summary>
    Private ReadOnly Property Central As inicioCentral
        Get
            Return LanteVia.My.MyProject.Forms.inicioCentral
        End Get
    End Property

    ''' <summary>
    ''' Adds the first 8 hex digits of a new GUID to the prefix, for example "Cliente Alta
    ''' 3f2a9c1b". Searches that filter by this name then match only the client created by this run,
    ''' not rows left by earlier runs.
    ''' </summary>
    Private Shared Function Unico(ByVal prefijo As String) As String
        Return prefijo & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Un cliente de prueba cargado directo en la tabla; devuelve su codigo.</summary>
    Private Shared Function ClienteEnBase(ByVal nombre As String) As Integer
        ' Only the name and address are given, so the other columns take their table defaults. The
        ' name is passed as a positional ODBC "?" parameter through Valor.
        Valor("INSERT INTO clientes (clie_nombres, clie_direccion) VALUES (?, 'Calle 1')", nombre)
        ' last_insert_id() is scoped to the connection. It works here because Valor sends both
        ' statements over the same shared class_ConexionODBC.CONN, right after the insert.
        Return CInt(Valor("SELECT last_insert_id()"))
    End Function

    ''' <summary>
    ''' Looks up the field on the object's base type rather than its own type. A private field
    ''' declared on a base class is not found when GetField is called on the derived type.
    ''' </summary>
    Private Shared Function CampoPrivado(ByVal o As Object, ByVal nombre As String) As Object
        Return o.GetType().BaseType.GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Clave de administrador en Password_CONF: se escribe y se confirma con Enter.</summary>
    Private Shared Sub Autorizo(ByVal clave As Password_CONF)
        ' Enters the administrator password defined in Ayuda into the confirmation box.
        clave.tpas1.Text = Ayuda.Clave
        ' ChrW(13) is Enter. Raising the protected OnKeyPress through reflection runs the box's
        ' KeyPress handlers exactly as a typed key would, and that is how the confirmation gets
        ' accepted.
        Disparar(clave.tpas1, "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
    End Sub

    <Fact>
    Public Sub ClienteNuevoDesdeElMenuSeBuscaYSeEdita()
        ' Logs in only when the administrator is not already connected, and makes sure a stock
        ' deposit exists, so tests can run in any order.
        IngresarAdministrador()
        Dim nombre = Unico("Cliente Alta")

        ' The menu item shows the default instance of Clientes_ABM. That is why the next line
        ' reads the form from My.Forms instead of creating a new one.
        Central.NuevoClienteToolStripMenuItem.PerformClick()
        Dim alta = LanteVia.My.MyProject.Forms.Clientes_ABM
        Assert.True(alta.Visible)
        alta.tnom.Text = nombre
        alta.tdir.Text = "San Martin 100"
        alta.ttel.Text = "4455667"
        alta.chab_cta.Checked = True
        alta.cloc.Text = "Sin Especificar"
        ' Responder collects the text of every message box shown during the save. An empty list
        ' means the save raised no warning or error.
        Assert.Empty(Responder(Sub() alta.menuGuardar.PerformClick()))
        ' The code is read back from the form after saving, because the database id shows up in
        ' tcod only once the row has been inserted.
        Dim codigo = CInt(alta.tcod.Text)
        Assert.Equal("San Martin 100", Valor("SELECT clie_direccion FROM clientes WHERE clie_id = ?", codigo))
        alta.menuSalir.PerformClick()

        ' Buscar Clientes: el filtro encuentra al cliente y el doble click lo abre para editar.
        Central.BuscarClientesToolStripMenuItem.PerformClick()
        Dim busqueda = LanteVia.My.MyProject.Forms.Clientes_BUS
        busqueda.tbus.Text = nombre
        ' Setting tbus filters the grid. Exactly one row shows that the unique name matches this
        ' client alone.
        Assert.Equal(1, busqueda.grilla.Rows.Count)
        ' OnDoubleClick is protected, so it is invoked by reflection. The grid's DoubleClick
        ' handler then opens the selected client in a Clientes_ABM.
        Disparar(busqueda.grilla, "OnDoubleClick", EventArgs.Empty)
        ' Single throws if zero or more than one Clientes_ABM is open. This confirms that the
        ' creation form closed and only the edit form remains.
        Dim edicion = Application.OpenForms.OfType(Of Clientes_ABM)().Single()
        Assert.Equal(codigo.ToString, edicion.tcod.Text)
        Assert.Equal("4455667", edicion.ttel.Text)
        Assert.True(edicion.chab_cta.Checked)
        edicion.tdir.Text = "Belgrano 200"
        Assert.Empty(Responder(Sub() edicion.menuGuardar.PerformClick()))
        edicion.menuSalir.PerformClick()
        busqueda.menuSalir.PerformClick()

        ' Builds the client from its code as a string. This reads the stored row independently of
        ' any open form, so it checks what actually reached the database.
        Dim cliente As New Clientes_CLASS(codigo.ToString)
        Assert.Equal(nombre, cliente.nombre_cliente)
        Assert.Equal("Belgrano 200", cliente.direccion_cliente)
        Assert.Equal("Sin Especificar", cliente.direccion_localidad)
        Assert.True(cliente.habilitado_cta_cte)
    End Sub

    <Fact>
    Public Sub VentasYEntregasReciben_ElClienteDadoDeAlta_OElElegido()
        IngresarAdministrador()
        Dim nombre = Unico("Cliente Venta")

        ' Como VENTAS_ABM: el alta por la instancia por defecto, como dialogo, vuelve al guardar.
        Dim abm = LanteVia.My.MyProject.Forms.Clientes_ABM
        ' Set before ShowDialog so the form runs the branch used when the sales screen calls it.
        abm.vLlamadoPor = "VENTAS"
        ' ShowDialog blocks in its own message loop. ConDialogos's timer keeps ticking inside that
        ' loop and hands the dialog once to the lambda, which fills in the name and saves; saving
        ' is what lets ShowDialog return.
        ConDialogos(Sub() abm.ShowDialog(),
                    Sub(f)
                        CType(f, Clientes_ABM).tnom.Text = nombre
                        CType(f, Clientes_ABM).menuGuardar.PerformClick()
                    End Sub)
        ' tcod is read before Dispose. After disposal, the next My.Forms access builds a fresh
        ' default instance without this data.
        Dim codigo = abm.tcod.Text
        abm.Dispose()
        Assert.Equal(nombre, New Clientes_CLASS(codigo).nombre_cliente)

        ' Como ENTREGAS_ABM: la busqueda en modo seleccion devuelve el codigo elegido.
        Dim bus As New Clientes_BUS
        ' Must be set before the dialog opens. With this set to False, confirming a row selects
        ' the client instead of opening it for editing.
        bus.vedicion_cliente = False
        ConDialogos(Sub() bus.ShowDialog(),
                    Sub(f)
                        CType(f, Clientes_BUS).tbus.Text = nombre
                        ' Return in the grid's KeyDown is the selection gesture. It sets
                        ' vseleccion and the code that RetornoProducto returns, then closes the
                        ' dialog.
                        Disparar(CType(f, Clientes_BUS).grilla, "OnKeyDown", New KeyEventArgs(Keys.Return))
                    End Sub)
        Assert.True(bus.vseleccion)
        ' codigo is the text taken from tcod, so it is compared as a string with what the search
        ' returns.
        Assert.Equal(codigo, bus.RetornoProducto())
        bus.Dispose()

        ' Cerrada sin elegir, el codigo igual sirve para New Clientes_CLASS y no es ningun cliente.
        Dim cancelada As New Clientes_BUS
        ' Leaving through menuSalir closes the search without choosing anything.
        ConDialogos(Sub() cancelada.ShowDialog(), Sub(f) CType(f, Clientes_BUS).menuSalir.PerformClick())
        Assert.False(cancelada.vseleccion)
        Dim ninguno As New Clientes_CLASS(cancelada.RetornoProducto())
        ' The returned value still builds a Clientes_CLASS, but it matches no row, so
        ' nombre_cliente stays Nothing.
        Assert.Null(ninguno.nombre_cliente)
        cancelada.Dispose()
    End Sub

    <Fact>
    Public Sub PagoParcialYPagoACuentaSaldanLaVentaYLoQueSobraQuedaAFavor()
        IngresarAdministrador()
        Dim nombre = Unico("Cliente Deudor")
        ' The client is inserted directly, because this test covers payments, not the creation
        ' screen.
        Dim codigo = ClienteEnBase(nombre)
        ' Una venta de 1000 a cuenta corriente.
        Valor("INSERT INTO factura (fact_fecha, fact_total, fact_tipo) VALUES (now(), 1000, 'PEDIDO (X)')")
        ' The sale id links the client row and the 1000 debt entry to this sale.
        Dim venta = CInt(Valor("SELECT last_insert_id()"))
        Valor("INSERT INTO factura_cliente (fact_id, clie_id, clie_nomyape) VALUES (?, ?, ?)", venta, codigo, nombre)
        ' A DEUDA entry tied to the sale is the amount the screens treat as owed: no payments yet,
        ' so the balance is -1000.
        Valor("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id) VALUES ('DEUDA', 1000, ?, ?)", codigo, venta)

        Dim abm As New Clientes_ABM
        abm.Show()
        ' The form must already be shown, so the load fills live controls.
        abm.RecuperoDatosCLIENTE(codigo)
        Assert.Equal("Saldo $-1000", abm.lsaldo1.Text)
        ' Selecting tab 1 fills grilla_ventas. Column 5 holds what is still owed on the sale, 1000
        ' before any payment.
        abm.Tab.SelectedIndex = 1
        Assert.Equal(1000.0, CDbl(abm.grilla_ventas.Item(5, 0).Value))

        ' The lambda returns the captured messages. ConDialogos passes each modal form once, so
        ' the payment form and the password confirmation are each handled whichever one appears
        ' first.
        Dim parcial = Function(importe As String)
                          Return ConDialogos(Sub() abm.PagoParcialDeFacturaToolStripMenuItem.PerformClick(),
                                             Sub(f)
                                                 If TypeOf f Is Clientes_PAGO_PARCIAL Then
                                                     CType(f, Clientes_PAGO_PARCIAL).tcant.Text = importe
                                                     CType(f, Clientes_PAGO_PARCIAL).menuAplicar.PerformClick()
                                                 ElseIf TypeOf f Is Password_CONF Then
                                                     Autorizo(CType(f, Password_CONF))
                                                 End If
                                             End Sub)
                      End Function
        ' Mas de lo adeudado se rechaza sin registrar nada.
        Assert.Contains("El pago parcial no puede ser mayor al adeudado.", parcial("1500"))
        ' After rejecting 1500 against 1000 owed, no PAGO row may exist for the client.
        Assert.Equal(0L, CLng(Valor("SELECT count(*) FROM cuenta_corriente WHERE cliente_id = ? AND operacion = 'PAGO'", codigo)))
        ' A payment of 400 is accepted.
        Assert.Contains("El pago ha sido efectuado correctamente", parcial("400"))
        ' The grid reloads after the payment: 1000 - 400 = 600 still owed.
        Assert.Equal(600.0, CDbl(abm.grilla_ventas.Item(5, 0).Value))

        ' El pago a cuenta cubre primero lo que queda de la venta y el resto queda sin venta.
        ConDialogos(Sub() abm.bpagoCliente.PerformClick(),
                    Sub(f)
                        ' Clientes_PAGO_MAN is the payment-on-account form. 700 is more than the
                        ' 600 still owed on the sale.
                        If TypeOf f Is Clientes_PAGO_MAN Then
                            CType(f, Clientes_PAGO_MAN).tcant.Text = "700"
                            CType(f, Clientes_PAGO_MAN).menuAplicar.PerformClick()
                        ElseIf TypeOf f Is Password_CONF Then
                            Autorizo(CType(f, Password_CONF))
                        End If
                    End Sub)
        ' The payments linked to the sale add up to its full amount: 400 partial + 600 of the 700
        ' = 1000.
        Assert.Equal(1000.0, CDbl(Valor("SELECT sum(monto) FROM cuenta_corriente WHERE cliente_id = ? AND operacion = 'PAGO' AND fact_id = ?", codigo, venta)))
        ' The remainder, 700 - 600 = 100, is stored with fact_id 0, meaning it belongs to no sale.
        Assert.Equal(100.0, CDbl(Valor("SELECT sum(monto) FROM cuenta_corriente WHERE cliente_id = ? AND operacion = 'PAGO' AND fact_id = 0", codigo)))
        ' autoriza holds the user whose password confirmed the payment, here the administrator.
        Assert.Equal(Ayuda.Usuario, Valor("SELECT max(autoriza) FROM cuenta_corriente WHERE cliente_id = ? AND operacion = 'PAGO'", codigo))
        ' Payments of 1100 against a debt of 1000 leave a credit of 100.
        Assert.Equal("Saldo $100", abm.lsaldo.Text)
        ' Four account rows: the debt, the 400, the 600 applied to the sale and the 100 kept on
        ' account.
        Assert.Equal(4, abm.grilla_ctacte.RowCount)

        ' Un cliente con ventas no se elimina.
        Assert.Contains("El cliente no puede ser eliminado ya que tiene ventas asociadas", Responder(Sub() abm.menuEliminar.PerformClick()))
        ' The refusal message comes with no deletion; the client row is still there.
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM clientes WHERE clie_id = ?", codigo)))
        abm.menuSalir.PerformClick()
    End Sub

    <Fact>
    Public Sub InicializarSaldoReemplazaLaCuentaYEliminarDejaElCodigoVacio()
        IngresarAdministrador()
        Dim codigo = ClienteEnBase(Unico("Cliente Saldo"))
        ' Starts the account at a balance of +50 through a PAGO row not tied to any sale.
        Valor("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id) VALUES ('PAGO', 50, ?, 0)", codigo)
        Dim abm As New Clientes_ABM
        abm.Show()
        abm.RecuperoDatosCLIENTE(codigo)

        ' With an empty amount, the payment form is closed without applying anything. Otherwise
        ' the amount is entered and applied, and the password box, when it appears, is confirmed.
        Dim inicializo = Sub(importe As String)
                             ConDialogos(Sub() abm.bInicializoSaldo.PerformClick(),
                                         Sub(f)
                                             If TypeOf f Is Clientes_PAGO_MAN And importe = "" Then
                                                 f.Close()
                                             ElseIf TypeOf f Is Clientes_PAGO_MAN Then
                                                 CType(f, Clientes_PAGO_MAN).tcant.Text = importe
                                                 CType(f, Clientes_PAGO_MAN).menuAplicar.PerformClick()
                                             ElseIf TypeOf f Is Password_CONF Then
                                                 Autorizo(CType(f, Password_CONF))
                                             End If
                                         End Sub)
                         End Sub
        ' Cerrada sin importe, la cuenta queda como estaba.
        inicializo("")
        ' The sum is unchanged at 50, so closing the form added and removed nothing.
        Assert.Equal(50.0, CDbl(Valor("SELECT sum(monto) FROM cuenta_corriente WHERE cliente_id = ?", codigo)))
        ' Un saldo negativo queda como una sola deuda.
        inicializo("-250")
        ' Only non-zero rows count. A result of exactly "DEUDA" means that, after resetting to
        ' -250, one debt row is all the account holds.
        Assert.Equal("DEUDA", Valor("SELECT group_concat(operacion) FROM cuenta_corriente WHERE cliente_id = ? AND monto <> 0", codigo))
        Assert.Equal("Saldo $-250", abm.lsaldo.Text)

        ' Sin ventas se elimina, y el codigo vacio es lo que VENTAS_ABM lee como cliente dado de baja.
        Responder(Sub() abm.menuEliminar.PerformClick())
        ' Deleting clears tcod on the form that stays open.
        Assert.Equal("", abm.tcod.Text)
        ' The row is gone, because this client has no sales.
        Assert.Equal(0L, CLng(Valor("SELECT count(*) FROM clientes WHERE clie_id = ?", codigo)))
        abm.menuSalir.PerformClick()
    End Sub

    <Fact>
    Public Sub ListadosYEstadoDeCuentaMuestranAlCliente()
        IngresarAdministrador()
        Dim nombre = Unico("Cliente Lista")
        Dim codigo = ClienteEnBase(nombre)
        ' A debt of 80 with no sale, so the lists and the account statement have something to
        ' show.
        Valor("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id) VALUES ('DEUDA', 80, ?, 0)", codigo)

        ' Un contacto telefonico cargado desde la ficha del cliente.
        Dim abm As New Clientes_ABM
        abm.Show()
        abm.RecuperoDatosCLIENTE(codigo)
        ' Tab 3 holds the phone contacts; bNuevoContacto opens Clientes_TEL_CON as a modal.
        abm.Tab.SelectedIndex = 3
        ConDialogos(Sub() abm.bNuevoContacto.PerformClick(),
                    Sub(f)
                        CType(f, Clientes_TEL_CON).tdet.Text = "Llamar por el saldo"
                        CType(f, Clientes_TEL_CON).menuGuardar.PerformClick()
                    End Sub)
        ' The new contact appears in the grid after saving.
        Assert.Equal(1, abm.grilla_tel.RowCount)
        abm.menuSalir.PerformClick()

        Central.ListadoDeClientesToolStripMenuItem.PerformClick()
        Dim lista = LanteVia.My.MyProject.Forms.Clientes_LIST
        lista.tbus.Text = nombre
        ' Setting tbus alone does not run the query; menuNuevo reloads the grid with the filter.
        lista.menuNuevo.PerformClick()
        Assert.Equal(1, lista.grilla.RowCount)
        Assert.Equal(codigo, CInt(lista.grilla.Item(0, 0).Value))
        ' Column 0 holds the client code and column 10 the amount owed, 80, shown as a positive
        ' number here.
        Assert.Equal(80.0, CDbl(lista.grilla.Item(10, 0).Value))
        lista.menuSalir.PerformClick()

        Central.ListadoDeContactosTelefonicosToolStripMenuItem.PerformClick()
        Dim contactos = LanteVia.My.MyProject.Forms.Clientes_LIST_TEL
        contactos.cclie.Text = nombre
        contactos.menuNuevo.PerformClick()
        Assert.Equal(1, contactos.grilla.RowCount)
        ' Column 4 holds the contact text and column 3 the user who recorded it.
        Assert.Equal("Llamar por el saldo", contactos.grilla.Item(4, 0).Value)
        Assert.Equal(Ayuda.Usuario, contactos.grilla.Item(3, 0).Value)
        contactos.menuSalir.PerformClick()

        Central.SubMenuEstadoCuentaClientes.PerformClick()
        Dim cuenta = LanteVia.My.MyProject.Forms.Clientes_INFORME_CUENTA
        cuenta.cclie.Text = nombre
        cuenta.menuNuevo.PerformClick()
        Assert.Equal(1, cuenta.grilla.RowCount)
        ' The statement shows the same debt as a negative balance.
        Assert.Equal("Saldo $-80", cuenta.lsaldo.Text)
        ' Printing opens the default CrystalReport form with the report loaded in its viewer.
        cuenta.menuImprimir.PerformClick()
        ' El reporte lleva el cliente y, en el subreporte, su movimiento.
        Dim visor = LanteVia.My.MyProject.Forms.CrystalReport.CrystalReportViewer1
        Dim reporte = CType(visor.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' Only the destination file is set here, so the export keeps whatever format the report
        ' already carries. The checks below expect semicolon-separated text.
        Dim archivo = Path.GetTempFileName()
        reporte.ExportOptions.DestinationOptions = New DiskFileDestinationOptions With {.DiskFileName = archivo}
        reporte.Export()
        Dim texto = File.ReadAllText(archivo)
        File.Delete(archivo)
        ' The first parameter of the viewer carries the report title, built from the client name.
        Assert.Equal("ESTADO DE CUENTA: " & nombre, visor.ParameterFieldInfo(0).CurrentValues(0).Value)
        Assert.Contains(";" & nombre & ";", texto)
        ' Operation, amount and client code appear as adjacent fields of the movement row in the
        ' subreport.
        Assert.Contains("DEUDA;80;" & codigo, texto)
        ' Closes the report form so it does not stay open for later tests.
        LanteVia.My.MyProject.Forms.CrystalReport.Close()
        cuenta.menuSalir.PerformClick()
    End Sub

    <Fact>
    Public Sub ImportarClientesSinJetNoTocaLosClientes()
        IngresarAdministrador()
        Dim codigo = ClienteEnBase(Unico("Cliente Import"))
        ' Import and exit run in the same visit to the import form; the message raised by the
        ' import is captured by the Responder inside ConDialogos.
        Dim mensajes = ConDialogos(Sub() Central.menuImportarClientes.PerformClick(),
                                   Sub(f)
                                       CType(f, Clientes_IMPORT).menuImportar.PerformClick()
                                       CType(f, Clientes_IMPORT).menuSalir.PerformClick()
                                   End Sub)
        ' La base Access se lee con Jet, que fuera de Windows no existe: se avisa y no se borra nada.
        Assert.Contains("La importacion de clientes lee una base Access con Microsoft Jet y requiere Windows.", mensajes)
        ' The client created before the import attempt still exists.
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM clientes WHERE clie_id = ?", codigo)))
    End Sub

    ''' <summary>Una linea de 128 caracteres con cada texto en su posicion (base 1).</summary>
    Private Shared Function Linea(ByVal ParamArray campos() As Object) As String
        ' Starts from 128 spaces, a fixed-width record. Positions are 1-based, so each copy starts
        ' at position - 1.
        Dim l As Char() = New String(" "c, 128).ToCharArray()
        ' Arguments alternate between position and text. An odd number of arguments would index
        ' past the end of the array.
        For i As Integer = 0 To campos.Length - 1 Step 2
            Dim t As String = CStr(campos(i + 1))
            ' CopyTo overwrites the characters in place. Text running past column 128 throws
            ' instead of being cut off.
            t.CopyTo(0, l, CInt(campos(i)) - 1, t.Length)
        Next
        Return New String(l)
    End Function

    <Fact>
    Public Sub ArchivoDePagoFacilSeImportaUnaVezYSeLista()
        IngresarAdministrador()
        Dim nombre = Unico("Cliente PagoFacil")
        Dim codigo = ClienteEnBase(nombre)
        Dim azar As New Random
        ' A random six-digit terminal keeps this run's payment apart from earlier ones. Terminal
        ' and client code are the keys the later queries filter on.
        Dim terminal = azar.Next(100000, 999999).ToString
        Dim hoy = Format(Today, "yyyyMMdd")
        ' Cabecera, registro "5" con su linea "6" (codigo de barras con el cliente) y cola "9", en una
        ' carpeta de nombre largo.
        Dim carpeta = Directory.CreateDirectory("/tmp/pagos_pagofacil_recibidos_de_la_cobranza_diaria").FullName
        ' A unique file name keeps runs from reading each other's files in the shared folder.
        Dim archivo = Path.Combine(carpeta, "pf_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".txt")
        ' Each text goes at a fixed column. The amount field "0000012345" comes out as 12345 after
        ' import, and the client code is padded to 8 digits so the import can find the client from
        ' it.
        File.WriteAllLines(archivo, {
            Linea(1, "1", 2, hoy, 44, "MI COMERCIO"),
            Linea(1, "5", 9, hoy, 17, hoy, 46, "ARS", 49, "0000012345", 59, terminal, 65, hoy, 73, "0930", 77, "0001"),
            Linea(1, "6", 2, "1639", 6, codigo.ToString("00000000"), 14, "00"),
            Linea(1, "9", 16, "0000001")})

        Central.mimp_pagofacil_CONF.PerformClick()
        Dim importacion = LanteVia.My.MyProject.Forms.Pagos_IMPORT_PAGOFACIL
        ' MenuArchivo opens the form's OpenFileDialog as a modal. The lambda reaches the dialog's
        ' inner file-name box and open button through their base-type fields and confirms the
        ' path, as a user would.
        Dim leo = Sub() ConDialogos(Sub() importacion.MenuArchivo.PerformClick(),
                                    Sub(f)
                                        Dim dialogo = importacion.OpenFileDialog1
                                        CType(CampoPrivado(dialogo, "fileNameComboBox"), ComboBox).Text = archivo
                                        CType(CampoPrivado(dialogo, "openSaveButton"), Button).PerformClick()
                                    End Sub)
        leo()
        ' The file yields one record, and column 4 shows the client name looked up from the code
        ' in the "6" line.
        Assert.Equal(1, importacion.grilla.RowCount)
        Assert.Equal(nombre, importacion.grilla.Item(4, 0).Value)
        Assert.Equal("Registros a Importar: 1", importacion.lcanimp.Text)
        ' The check marks each row. Column 12 empty means no error was found.
        importacion.MenuControl.PerformClick()
        Assert.Equal("", importacion.grilla.Item(12, 0).Value)
        ' The stored amount matches the 12345 taken from the file.
        Assert.Contains("La importacion fue efectuada correctamente; se importaron 1 items.", Responder(Sub() importacion.MenuImportar.PerformClick()))
        Assert.Equal(12345.0, CDbl(Valor("SELECT importe FROM import_rapipago WHERE terminal = ? AND identclie = ?", terminal, codigo.ToString)))
        ' Importar otra vez sin comprobar no vuelve a guardar el pago.
        Assert.Contains("Antes de guardar la importacion debe presionar el boton Comprobar", Responder(Sub() importacion.MenuImportar.PerformClick()))
        Assert.Equal(1L, CLng(Valor("SELECT COUNT(*) FROM import_rapipago WHERE terminal = ? AND identclie = ?", terminal, codigo.ToString)))

        ' El mismo archivo otra vez: el pago ya existe y no se vuelve a importar.
        leo()
        importacion.MenuControl.PerformClick()
        Assert.Contains("YA EXISTE", CStr(importacion.grilla.Item(12, 0).Value))
        ' The error counter shows the one duplicate.
        Assert.Equal("Registros con Error: 1", importacion.lcanerr.Text)
        importacion.menuSalir.PerformClick()
        ' The temporary file is deleted; the folder is kept.
        File.Delete(archivo)

        ' Opens the list of imported payments.
        Central.mListPagosImportadosPAGOFACIL.PerformClick()
        Dim lista = LanteVia.My.MyProject.Forms.PAGOS_IMORT_LIST_RAPIPAGO
        lista.cclie.Text = nombre
        lista.menuNuevo.PerformClick()
        Assert.Equal(1, lista.grilla.RowCount)
        ' Column 5 shows the imported amount of the payment found for this client.
        Assert.Equal(12345.0, CDbl(lista.grilla.Item(5, 0).Value))
        lista.menuSalir.PerformClick()
        ' Leaving disposes the list form rather than hiding it, so the next My.Forms access
        ' creates a new one.
        Assert.True(lista.IsDisposed)
    End Sub

End Class
