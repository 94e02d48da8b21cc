' Keeps one sale and its customer details in memory, loads them from the factura table joined with
' factura_cliente, and moves product stock for that sale's detail lines. The constructor runs
' inicializo, which fills in defaults for a walk-in sale. Either buscarUnaVenta overload then
' overwrites the fields from the database. The three stock methods read factura_detalle for
' whatever is in venta_numero, so that number must be set first, either by a load or through
' factura_numero. Most properties are typed String over Double fields, so values pass through
' Visual Basic's implicit conversions; this only compiles because Option Strict is off.
Option Explicit On
Imports Microsoft.Data.Odbc
Public Class ENTREGA_Class
    Private venta_fecha As DateTime
    ''' <summary>
    ''' Sale key matched against fact_id in every query here. The three stock methods read only this
    ''' field to pick which detail lines to process.
    ''' </summary>
    Private venta_numero As Double
    ''' <summary>
    ''' Set only from the current login in inicializo; neither load overload reads a seller id from
    ''' the row.
    ''' </summary>
    Private venta_vendedor_id As Integer
    Private venta_vendedor, venta_host, venta_estado As String
    ''' <summary>
    ''' venta_descuentos and venta_intereses are read as percentages of venta_subtotal by
    ''' total_venta. venta_total is stored but never used in that calculation.
    ''' </summary>
    Private venta_total, venta_subtotal, venta_total_iva, venta_cant_items, venta_intereses, venta_descuentos As Double
    Private venta_forma_pago, venta_forma_pago_det As String
    Private venta_total_ctacte, venta_precio_costo As Double
    Private venta_tipo_venta As String
    Private venta_cliente_desc As String
    Private venta_cliente_id As Double
    Private venta_cliente_dir, venta_cliente_tel, venta_cliente_tel2, venta_entrega_forma, venta_cliente_localidad, venta_cliente_iva, venta_cliente_vendedor As String
    Private venta_cliente_lista_precio As String
    Private venta_cliente_cuit, venta_cliente_tipo_doc As String
    Private venta_cliente_hab_cta As Boolean
    Private venta_cliente_transp As String
    Private venta_Observacion As String
    Private venta_combinado_efe, venta_combinado_tar As Double
    Private vventa_POSTNET As String
    Private venta_tarjeta As String
    Private venta_devol_stock As String
    ''' <summary>
    ''' Neither of these two fields is set by inicializo. A fresh object therefore starts with the
    ''' type defaults, 0 and Date.MinValue, the same values the first load uses for a sale without
    ''' fiscal data.
    ''' </summary>
    Private venta_numero_fis As Double
    Private venta_fecha_fis As DateTime

    ''' <summary>
    ''' Sets every field except the fiscal pair to a starting state: the current login for seller,
    ''' host and customer seller, cash payment, all amounts at zero, and no stock returned ("NO").
    ''' Sale type and state are taken from inicioCentral. Calling it again discards any loaded sale,
    ''' except for the fiscal fields.
    ''' </summary>
    Sub inicializo()
        venta_fecha = Now
        venta_numero = 0
        venta_vendedor_id = vclass_login.IdUsuario
        venta_vendedor = vclass_login.DatosUsuario
        venta_host = vclass_login.HostUsuario
        venta_total = 0
        venta_subtotal = 0
        venta_total_iva = 0
        venta_cant_items = 0
        venta_forma_pago = "EFECTIVO"
        venta_forma_pago_det = ""
        venta_descuentos = 0
        venta_intereses = 0
        venta_precio_costo = 0
        venta_combinado_efe = 0
        venta_combinado_tar = 0
        vventa_POSTNET = ""
        venta_tarjeta = ""
        venta_devol_stock = "NO"
        venta_cliente_desc = "Consumidor Final"
        venta_cliente_id = 0
        venta_entrega_forma = "Retira en Comercio"
        venta_cliente_dir = "s/d"
        venta_cliente_tel = ""
        venta_cliente_tel2 = ""
        venta_cliente_localidad = ""
        venta_cliente_iva = "Consumidor Final"
        venta_cliente_vendedor = vclass_login.DatosUsuario
        ' Sale type and default state are read when this runs, so later changes in inicioCentral
        ' do not reach an object that was already created.
        venta_tipo_venta = inicioCentral.ven_tipo
        venta_estado = inicioCentral.ven_est_def
        venta_cliente_lista_precio = "Lista 1"
        venta_total_ctacte = 0
        venta_cliente_cuit = ""
        venta_cliente_tipo_doc = ""
        venta_cliente_hab_cta = True
        venta_Observacion = ""
        venta_cliente_transp = ""
    End Sub

    ''' <summary>
    ''' ODBC matches parameters to the ? markers by position, not by name, so callers must add them
    ''' in the order the markers appear in the SQL. Every value is sent as text, and Nothing becomes
    ''' an empty string. A DBNull value also becomes an empty string, because DBNull.ToString
    ''' returns one.
    ''' </summary>
    Private Sub AgregarParametro(ByVal unComando As OdbcCommand, ByVal unNombre As String, ByVal unValor As Object)
        If unValor Is Nothing Then
            unValor = ""
        End If
        unComando.Parameters.Add(New OdbcParameter(unNombre, unValor.ToString()))
    End Sub

    Sub buscarUnaVenta(ByVal unaVenta_id As Double)
        Dim consulta As String
        consulta = "SELECT * FROM factura f INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id   WHERE f.fact_id = ? "
        Dim unComando As New OdbcCommand(consulta, class_ConexionODBC.CONN)
        ' CStr of the Double id gives the plain number text, for example 1234 becomes "1234",
        ' which is then bound to the fact_id marker.
        AgregarParametro(unComando, "@fact_id", CStr(unaVenta_id))
        Dim unDR As OdbcDataReader
        unDR = unComando.ExecuteReader
        If unDR.Read Then
            venta_numero = unaVenta_id
            venta_fecha = Convert.ToDateTime(unDR("fact_fecha"))
            venta_vendedor = Convert.ToString(unDR("fact_vendedor"))
            ' The host comes from the current login rather than from the stored row, so it
            ' reflects the machine doing the load.
            venta_host = vclass_login.HostUsuario
            venta_total = Convert.ToDouble(unDR("fact_total"))
            venta_subtotal = Convert.ToDouble(unDR("fact_subtotal"))
            venta_total_iva = Convert.ToDouble(unDR("fact_iva"))
            venta_cant_items = Convert.ToDouble(unDR("fact_items"))
            venta_forma_pago = Convert.ToString(unDR("fact_fpago"))
            venta_forma_pago_det = Convert.ToString(unDR("fact_fpago_det"))
            venta_descuentos = Convert.ToDouble(unDR("fact_desc"))
            ' The stored discount is an amount and is turned into a percentage of the subtotal, so
            ' descuentos_porc and intereses_porc hold percentages after this load. For example, a
            ' subtotal of 200 with fact_desc 10 gives 5. A zero subtotal gives 0 for both
            ' percentages.
            venta_descuentos = If(venta_subtotal = 0, 0.0, Math.Round((venta_descuentos * 100) / venta_subtotal, 2))
            venta_intereses = Convert.ToDouble(unDR("fact_recargo"))
            venta_intereses = If(venta_subtotal = 0, 0.0, Math.Round((venta_intereses * 100) / venta_subtotal, 2))
            venta_cliente_desc = Convert.ToString(unDR("clie_nomyape"))
            venta_cliente_id = Convert.ToDouble(unDR("clie_id"))
            venta_entrega_forma = Convert.ToString(unDR("fact_envio"))
            venta_cliente_dir = Convert.ToString(unDR("clie_direccion"))
            venta_cliente_tel = Convert.ToString(unDR("clie_telefono"))
            venta_cliente_tel2 = Convert.ToString(unDR("clie_telefono2"))
            venta_cliente_localidad = Convert.ToString(unDR("clie_localidad"))
            venta_cliente_iva = Convert.ToString(unDR("clie_iva"))
            ' The customer seller is filled from the same fact_vendedor column as the sale seller,
            ' so the two always match after a load.
            venta_cliente_vendedor = Convert.ToString(unDR("fact_vendedor"))
            venta_tipo_venta = Convert.ToString(unDR("fact_tipo"))
            venta_estado = Convert.ToString(unDR("fact_estado"))
            ' The price list is not read from the row; every loaded sale gets "Lista 1".
            venta_cliente_lista_precio = "Lista 1"
            venta_total_ctacte = Convert.ToDouble(unDR("fact_ctacte"))
            venta_cliente_cuit = Convert.ToString(unDR("clie_cuit"))
            venta_cliente_tipo_doc = Convert.ToString(unDR("clie_tipo_doc"))
            venta_precio_costo = Convert.ToDouble(unDR("fact_costo"))
            venta_Observacion = Convert.ToString(unDR("fact_obs"))
            venta_cliente_transp = Convert.ToString(unDR("clie_transport"))
            vventa_POSTNET = Convert.ToString(unDR("postnet"))
            venta_tarjeta = Convert.ToString(unDR("tarjeta"))

            venta_combinado_efe = Convert.ToDouble(unDR("combinado_efe"))
            venta_combinado_tar = Convert.ToDouble(unDR("combinado_tar"))
            venta_devol_stock = Convert.ToString(unDR("devol_stock"))

            ' A sale without fiscal data gets 0 and Date.MinValue for the fiscal fields.
            If Not IsDBNull(unDR("fiscal_numero")) Then
                venta_numero_fis = Convert.ToDouble(unDR("fiscal_numero"))
            Else
                venta_numero_fis = 0
            End If
            If Not IsDBNull(unDR("fact_fecha_facturacion")) Then
                venta_fecha_fis = Convert.ToDateTime(unDR("fact_fecha_facturacion"))
            Else
                venta_fecha_fis = Date.MinValue
            End If

        End If
        unDR.Close()
    End Sub

    ''' <summary>
    ''' Same query as the first overload, but run on CONN_PROCESO inside the caller's transaction,
    ''' which must belong to that connection. This overload stores fact_desc and fact_recargo
    ''' exactly as read, without the percentage conversion the first overload applies. It leaves the
    ''' fiscal number and date untouched.
    ''' </summary>
    Sub buscarUnaVenta(ByVal unaVenta_id As Double, ByVal tran As OdbcTransaction)
        Dim consulta As String
        consulta = "SELECT * FROM factura f INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id   WHERE f.fact_id = ? "
        Dim unComando As New OdbcCommand(consulta, class_ConexionODBC.CONN_PROCESO)
        AgregarParametro(unComando, "@fact_id", CStr(unaVenta_id))
        unComando.Transaction = tran
        Dim unDR As OdbcDataReader
        unDR = unComando.ExecuteReader
        If unDR.Read Then
            venta_numero = unaVenta_id
            venta_fecha = Convert.ToDateTime(unDR("fact_fecha"))
            venta_vendedor = Convert.ToString(unDR("fact_vendedor"))
            venta_host = vclass_login.HostUsuario
            venta_total = Convert.ToDouble(unDR("fact_total"))
            venta_subtotal = Convert.ToDouble(unDR("fact_subtotal"))
            venta_total_iva = Convert.ToDouble(unDR("fact_iva"))
            venta_cant_items = Convert.ToDouble(unDR("fact_items"))
            venta_forma_pago = Convert.ToString(unDR("fact_fpago"))
            venta_forma_pago_det = Convert.ToString(unDR("fact_fpago_det"))
            venta_descuentos = Convert.ToDouble(unDR("fact_desc"))
            venta_intereses = Convert.ToDouble(unDR("fact_recargo"))
            venta_cliente_desc = Convert.ToString(unDR("clie_nomyape"))
            venta_cliente_id = Convert.ToDouble(unDR("clie_id"))
            venta_entrega_forma = Convert.ToString(unDR("fact_envio"))
            venta_cliente_dir = Convert.ToString(unDR("clie_direccion"))
            venta_cliente_tel = Convert.ToString(unDR("clie_telefono"))
            venta_cliente_tel2 = Convert.ToString(unDR("clie_telefono2"))
            venta_cliente_localidad = Convert.ToString(unDR("clie_localidad"))
            venta_cliente_iva = Convert.ToString(unDR("clie_iva"))
            venta_cliente_vendedor = Convert.ToString(unDR("fact_vendedor"))
            venta_tipo_venta = Convert.ToString(unDR("fact_tipo"))
            venta_estado = Convert.ToString(unDR("fact_estado"))
            venta_cliente_lista_precio = "Lista 1"
            venta_total_ctacte = Convert.ToDouble(unDR("fact_ctacte"))
            venta_cliente_cuit = Convert.ToString(unDR("clie_cuit"))
            venta_cliente_tipo_doc = Convert.ToString(unDR("clie_tipo_doc"))
            venta_precio_costo = Convert.ToDouble(unDR("fact_costo"))
            venta_Observacion = Convert.ToString(unDR("fact_obs"))
            venta_cliente_transp = Convert.ToString(unDR("clie_transport"))
            vventa_POSTNET = Convert.ToString(unDR("postnet"))
            venta_tarjeta = Convert.ToString(unDR("tarjeta"))
            venta_combinado_efe = Convert.ToDouble(unDR("combinado_efe"))
            venta_combinado_tar = Convert.ToDouble(unDR("combinado_tar"))
            venta_devol_stock = Convert.ToString(unDR("devol_stock"))
        End If
        unDR.Close()

    End Sub

    ''' <summary>
    ''' Returns every detail line's quantity to stock, inside a transaction the method opens on
    ''' CONN. It writes one productos_hist row per line and one factura_hist entry, then sets
    ''' devol_stock to 'SI'. The detail rows are read beforehand through their own adapter built
    ''' from CONN_STRING, outside that transaction. Errors are shown in a message box and rolled
    ''' back but not rethrown, so the caller cannot tell success from failure. The in-memory
    ''' venta_devol_stock is not changed either way.
    ''' </summary>
    Sub Devolucion_Stock(ByVal vTipo As String)
        Dim Comando As New OdbcCommand
        Dim dta As System.Data.Odbc.OdbcDataAdapter
        Dim dt As DataTable
        Dim consulta As String
        Dim SqlC As String = ""
        Dim unStockActual, Stock_Nvo As Double
        consulta = "SELECT * from factura_detalle WHERE fact_id = ? "
        dta = New System.Data.Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        dta.SelectCommand.Parameters.AddWithValue("@fact_id", CStr(venta_numero))
        dt = New DataTable
        dta.Fill(dt)
        Comando.Connection = class_ConexionODBC.CONN
        Dim tran As OdbcTransaction
        tran = class_ConexionODBC.CONN.BeginTransaction()
        Try
            Comando.Transaction = tran
            For Each row As System.Data.DataRow In dt.Rows
                ' The current stock is read before the UPDATE so that stock_ant records the value
                ' before the return. For example, stock 10 with a line quantity of 3 logs 10 as
                ' the old value and 13 as the new one.
                unStockActual = LIBRERIAS.Stock_Producto(row("prod_id"), tran)
                ' prod_cant comes from the DataRow as Object, so this addition is late-bound under
                ' Option Strict off. The database increment itself is done in SQL by the UPDATE,
                ' not by writing back this local value.
                Stock_Nvo = unStockActual + row("prod_cant")

                SqlC = "UPDATE productos set prod_stock_act= prod_stock_act + ? where prod_id= ? "
                Comando.CommandText = SqlC
                ' The command object is reused for every statement, so clearing the parameters is
                ' required. Without it, values from the previous statement would stay in front and
                ' shift the positional ? bindings.
                Comando.Parameters.Clear()
                AgregarParametro(Comando, "@prod_cant", row("prod_cant"))
                AgregarParametro(Comando, "@prod_id", row("prod_id"))
                Comando.ExecuteNonQuery()

                SqlC = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
                " VALUES (?, 'Devolucion de Stock', ?, ?   ,?, ?) "
                Comando.CommandText = SqlC
                Comando.Parameters.Clear()
                AgregarParametro(Comando, "@prod_id", row("prod_id"))
                AgregarParametro(Comando, "@stock_ant", Convertir(unStockActual))
                AgregarParametro(Comando, "@stock_nue", Convertir(Stock_Nvo))
                AgregarParametro(Comando, "@usuario", vclass_login.NombreUsuario)
                AgregarParametro(Comando, "@host", vclass_login.HostUsuario)
                Comando.ExecuteNonQuery()
            Next row

            ' vTipo is ByVal, so prefixing it here changes only the local copy. For example,
            ' "Anulada" is logged as "Devolucion de Stock Anulada".
            vTipo = "Devolucion de Stock " & vTipo
            Comando.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " & _
            " VALUES(?, ?, ?)"
            Comando.Parameters.Clear()
            AgregarParametro(Comando, "@fact_id", CStr(venta_numero))
            AgregarParametro(Comando, "@hst_user", vclass_login.NombreUsuario)
            AgregarParametro(Comando, "@hst_accion", vTipo)
            Comando.ExecuteNonQuery()

            Comando.CommandText = "UPDATE factura SET devol_stock='SI' where fact_id  = ? "
            Comando.Parameters.Clear()
            AgregarParametro(Comando, "@fact_id", CStr(venta_numero))
            Comando.ExecuteNonQuery()

            ' Commit happens only after every line, the history entry and the flag update have
            ' succeeded, so a failure at any point rolls all of them back together.
            tran.Commit()
            ' The DataTable is cleared and disposed only on the success path; the Catch branch
            ' does neither.
            dt.Clear()
            dt.Dispose()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            ' The rollback is wrapped in its own empty Try so that a rollback failure does not
            ' replace the message already shown.
            Try
                'Deshacer las acciones del comando
                tran.Rollback()
            Catch
            End Try
        End Try
    End Sub


    ''' <summary>
    ''' Does the same stock return as Devolucion_Stock, but inside a transaction the caller owns, on
    ''' CONN_PROCESO. There is no commit, rollback or Catch here, so any exception goes to the
    ''' caller, who must roll back. The factura_hist text is fixed instead of taking a suffix.
    ''' Detail rows are still read through a separate CONN_STRING adapter, outside tran.
    ''' </summary>
    Sub Devolucion_Stock_TRANSACCION(ByVal tran As OdbcTransaction)

        Dim Comando As New OdbcCommand
        Dim dta As System.Data.Odbc.OdbcDataAdapter
        Dim dt As DataTable
        Dim consulta As String
        Dim SqlC As String = ""
        Dim unStockActual, Stock_Nvo As Double
        consulta = "SELECT * from factura_detalle WHERE fact_id = ? "
        dta = New System.Data.Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        dta.SelectCommand.Parameters.AddWithValue("@fact_id", CStr(venta_numero))
        dt = New DataTable
        dta.Fill(dt)
        Comando.Connection = class_ConexionODBC.CONN_PROCESO
        Comando.Transaction = tran

        For Each row As System.Data.DataRow In dt.Rows
            ' Uses the PROCESO variant with the caller's transaction, so the read sees this
            ' transaction's earlier updates on CONN_PROCESO.
            unStockActual = LIBRERIAS.Stock_Producto_PROCESO(row("prod_id"), tran)
            Stock_Nvo = unStockActual + row("prod_cant")
            SqlC = "UPDATE productos set prod_stock_act= prod_stock_act + ? where prod_id= ? "
            Comando.CommandText = SqlC
            Comando.Parameters.Clear()
            AgregarParametro(Comando, "@prod_cant", row("prod_cant"))
            AgregarParametro(Comando, "@prod_id", row("prod_id"))
            Comando.ExecuteNonQuery()

            SqlC = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
            " VALUES (?, 'Devolucion de Stock', ?, ?   ,?, ?) "
            Comando.CommandText = SqlC
            Comando.Parameters.Clear()
            AgregarParametro(Comando, "@prod_id", row("prod_id"))
            AgregarParametro(Comando, "@stock_ant", Convertir(unStockActual))
            AgregarParametro(Comando, "@stock_nue", Convertir(Stock_Nvo))
            AgregarParametro(Comando, "@usuario", vclass_login.NombreUsuario)
            AgregarParametro(Comando, "@host", vclass_login.HostUsuario)
            Comando.ExecuteNonQuery()
        Next row


        Comando.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " & _
        " VALUES(?, ?,'Devolucion de Stock por Cambio de Estado')"
        Comando.Parameters.Clear()
        AgregarParametro(Comando, "@fact_id", CStr(venta_numero))
        AgregarParametro(Comando, "@hst_user", vclass_login.NombreUsuario)
        Comando.ExecuteNonQuery()

        Comando.CommandText = "UPDATE factura SET devol_stock='SI' where fact_id  = ? "
        Comando.Parameters.Clear()
        AgregarParametro(Comando, "@fact_id", CStr(venta_numero))
        Comando.ExecuteNonQuery()

        dt.Clear()
        dt.Dispose()

    End Sub

    ''' <summary>
    ''' Reverses a return by subtracting each detail line's quantity from stock in its own CONN
    ''' transaction. For example, stock 10 with quantity 3 logs 10 as the old value and 7 as the new
    ''' one. It records 'Baja de Stock por Cambio de Estado' in factura_hist. The devol_stock column
    ''' and the in-memory venta_devol_stock are left as they are. Error handling matches
    ''' Devolucion_Stock: a message box and a rollback, with nothing rethrown.
    ''' </summary>
    Sub Reintegro_Stock()
        Dim Comando As New OdbcCommand
        Dim dta As System.Data.Odbc.OdbcDataAdapter
        Dim dt As DataTable
        Dim consulta As String
        Dim SqlC As String = ""
        Dim unStockActual, Stock_Nvo As Double
        consulta = "SELECT * from factura_detalle WHERE fact_id = ? "
        dta = New System.Data.Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        dta.SelectCommand.Parameters.AddWithValue("@fact_id", CStr(venta_numero))
        dt = New DataTable
        dta.Fill(dt)
        Comando.Connection = class_ConexionODBC.CONN
        Dim tran As OdbcTransaction
        tran = class_ConexionODBC.CONN.BeginTransaction()
        Try
            Comando.Transaction = tran
            For Each row As System.Data.DataRow In dt.Rows
                unStockActual = LIBRERIAS.Stock_Producto(row("prod_id"), tran)
                ' As in the return methods, the old stock is read before the UPDATE so that the
                ' history row holds the value from before the subtraction.
                Stock_Nvo = unStockActual - row("prod_cant")
                SqlC = "UPDATE productos set prod_stock_act= prod_stock_act - ? where prod_id= ? "
                Comando.CommandText = SqlC
                Comando.Parameters.Clear()
                AgregarParametro(Comando, "@prod_cant", row("prod_cant"))
                AgregarParametro(Comando, "@prod_id", row("prod_id"))
                Comando.ExecuteNonQuery()

                SqlC = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
                " VALUES (?, 'Reintegro de Stock', ?, ?   ,?, ?) "
                Comando.CommandText = SqlC
                Comando.Parameters.Clear()
                AgregarParametro(Comando, "@prod_id", row("prod_id"))
                AgregarParametro(Comando, "@stock_ant", Convertir(unStockActual))
                AgregarParametro(Comando, "@stock_nue", Convertir(Stock_Nvo))
                AgregarParametro(Comando, "@usuario", vclass_login.NombreUsuario)
                AgregarParametro(Comando, "@host", vclass_login.HostUsuario)
                Comando.ExecuteNonQuery()
            Next row

            'registro de factura
            Comando.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " & _
            " VALUES(?, ?,'Baja de Stock por Cambio de Estado')"
            Comando.Parameters.Clear()
            AgregarParametro(Comando, "@fact_id", CStr(venta_numero))
            AgregarParametro(Comando, "@hst_user", vclass_login.NombreUsuario)
            Comando.ExecuteNonQuery()
            tran.Commit()
            dt.Clear()
            dt.Dispose()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                'Deshacer las acciones del comando
                tran.Rollback()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Every new instance starts from the inicializo defaults; nothing is loaded from the database
    ''' here.
    ''' </summary>
    Sub New(Optional ByVal unCodigo As Double = 0)
        Me.inicializo()
    End Sub

    ''' <summary>
    ''' The String value is converted to the Double key on assignment, so "1234" stores 1234 and
    ''' non-numeric text throws InvalidCastException. Setting this property is how the stock methods
    ''' are pointed at a sale without loading it.
    ''' </summary>
    Property factura_numero() As String
        Get
            Return venta_numero
        End Get
        Set(ByVal value As String)
            venta_numero = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by a Double field, so the same String-to-number conversion applies on set.
    ''' </summary>
    Property abona_ctacte_monto() As String
        Get
            Return venta_total_ctacte
        End Get
        Set(ByVal value As String)
            venta_total_ctacte = value
        End Set
    End Property

    ''' <summary>
    ''' Adds the interest and subtracts the discount, each worked out as a percentage of the
    ''' subtotal. For example, a subtotal of 200 with 5 percent interest and 10 percent discount
    ''' gives 200 + 10 - 20 = 190, with each part rounded to inicioCentral.sys_cant_dec decimals.
    ''' </summary>
    Function total_venta() As Double
        Return (venta_subtotal + intereses_pesos() - descuentos_pesos())
    End Function

    Property subtotal_venta() As String
        Get
            Return venta_subtotal
        End Get
        Set(ByVal value As String)
            venta_subtotal = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a percentage, not an amount: descuentos_pesos and total_venta multiply it by the
    ''' subtotal and divide by 100.
    ''' </summary>
    Property descuentos_porc() As String
        Get
            Return venta_descuentos
        End Get
        Set(ByVal value As String)
            venta_descuentos = value
        End Set
    End Property

    ''' <summary>
    ''' Like descuentos_porc, read as a percentage of the subtotal when total_venta runs.
    ''' </summary>
    Property intereses_porc() As String
        Get
            Return venta_intereses
        End Get
        Set(ByVal value As String)
            venta_intereses = value
        End Set
    End Property

    ''' <summary>
    ''' intereses_porc returns a String, which is converted back to Double for the Porcentaje_pesos
    ''' call.
    ''' </summary>
    Private Function intereses_pesos() As Double
        Return Porcentaje_pesos(venta_subtotal, intereses_porc)
    End Function

    Private Function descuentos_pesos() As Double
        Return Porcentaje_pesos(venta_subtotal, descuentos_porc)
    End Function

    Property total_iva_venta() As String
        Get
            Return venta_total_iva
        End Get
        Set(ByVal value As String)
            venta_total_iva = value
        End Set
    End Property

    Property total_costo() As String
        Get
            Return venta_precio_costo
        End Get
        Set(ByVal value As String)
            venta_precio_costo = value
        End Set
    End Property

    Property cantitems_venta() As String
        Get
            Return venta_cant_items
        End Get
        Set(ByVal value As String)
            venta_cant_items = value
        End Set
    End Property

    Property forma_de_pago() As String
        Get
            Return venta_forma_pago
        End Get
        Set(ByVal value As String)
            venta_forma_pago = value
        End Set
    End Property

    Property forma_de_pago_det() As String
        Get
            Return venta_forma_pago_det
        End Get
        Set(ByVal value As String)
            venta_forma_pago_det = value
        End Set
    End Property


    Property cliente_id_venta() As String
        Get
            Return venta_cliente_id
        End Get
        Set(ByVal value As String)
            venta_cliente_id = value
        End Set
    End Property

    Property cliente_desc_venta() As String
        Get
            Return venta_cliente_desc
        End Get
        Set(ByVal value As String)
            venta_cliente_desc = value
        End Set
    End Property

    Property cliente_dir_venta() As String
        Get
            Return venta_cliente_dir
        End Get
        Set(ByVal value As String)
            venta_cliente_dir = value
        End Set
    End Property

    Property cliente_loc_venta() As String
        Get
            Return venta_cliente_localidad
        End Get
        Set(ByVal value As String)
            venta_cliente_localidad = value
        End Set
    End Property

    Property cliente_iva_venta() As String
        Get
            Return venta_cliente_iva
        End Get
        Set(ByVal value As String)
            venta_cliente_iva = value
        End Set
    End Property

    Property cliente_vendedor_venta() As String
        Get
            Return venta_cliente_vendedor
        End Get
        Set(ByVal value As String)
            venta_cliente_vendedor = value
        End Set
    End Property

    Property cliente_tel_venta() As String
        Get
            Return venta_cliente_tel
        End Get
        Set(ByVal value As String)
            venta_cliente_tel = value
        End Set
    End Property

    Property cliente_tel_venta2() As String
        Get
            Return venta_cliente_tel2
        End Get
        Set(ByVal value As String)
            venta_cliente_tel2 = value
        End Set
    End Property

    Property entrega_forma_venta() As String
        Get
            Return venta_entrega_forma
        End Get
        Set(ByVal value As String)
            venta_entrega_forma = value
        End Set
    End Property

    Property cliente_lista_precio() As String
        Get
            Return venta_cliente_lista_precio
        End Get
        Set(ByVal value As String)
            venta_cliente_lista_precio = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the amount raised by the percentage, rounded to sys_cant_dec decimals. For example,
    ''' 200 at 5 gives 200 * 5 / 100 + 200 = 210. A zero percentage returns the amount itself, still
    ''' rounded.
    ''' </summary>
    Private Function Porcentaje(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        Dim IncrementoPorcentual As Double
        If unPorc = 0 Then
            IncrementoPorcentual = unMonto
        Else
            IncrementoPorcentual = (unMonto * unPorc) / 100 + unMonto
        End If
        Return Math.Round(IncrementoPorcentual, inicioCentral.sys_cant_dec)
    End Function

    ''' <summary>
    ''' Returns only the percentage part of the amount, so 200 at 5 gives 10. A zero percentage
    ''' returns 0 straight away, and a negative one gives a negative amount.
    ''' </summary>
    Private Function Porcentaje_pesos(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        If unPorc = 0 Then
            Return 0
        End If
        Dim IncrementoPorcentual As Double = (unMonto * unPorc) / 100
        Return Math.Round(IncrementoPorcentual, inicioCentral.sys_cant_dec)
    End Function

    Property venta_tipo() As String
        Get
            Return venta_tipo_venta
        End Get
        Set(ByVal value As String)
            venta_tipo_venta = value
        End Set
    End Property

    Property estado_de_venta() As String
        Get
            Return venta_estado
        End Get
        Set(ByVal value As String)
            venta_estado = value
        End Set
    End Property

    Property cliente_cuit() As String
        Get
            Return venta_cliente_cuit
        End Get
        Set(ByVal value As String)
            venta_cliente_cuit = value
        End Set
    End Property

    Property cliente_tipo_doc() As String
        Get
            Return venta_cliente_tipo_doc
        End Get
        Set(ByVal value As String)
            venta_cliente_tipo_doc = value
        End Set
    End Property

    Property Observacion() As String
        Get
            Return venta_Observacion
        End Get
        Set(ByVal value As String)
            venta_Observacion = value
        End Set
    End Property


    Property Transporte() As String
        Get
            Return venta_cliente_transp
        End Get
        Set(ByVal value As String)
            venta_cliente_transp = value
        End Set
    End Property

    Property Vendedor() As String
        Get
            Return venta_vendedor

        End Get
        Set(ByVal value As String)
            venta_vendedor = value
        End Set
    End Property

    Property tarjeta() As String
        Get
            Return venta_tarjeta
        End Get
        Set(ByVal value As String)
            venta_tarjeta = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike most properties here, this one and combinado_efectivo are typed Double, so no string
    ''' conversion happens on get or set.
    ''' </summary>
    Property combinado_tarjeta() As Double
        Get
            Return venta_combinado_tar
        End Get
        Set(ByVal value As Double)
            venta_combinado_tar = value
        End Set
    End Property

    Property combinado_efectivo() As Double
        Get
            Return venta_combinado_efe
        End Get
        Set(ByVal value As Double)
            venta_combinado_efe = value
        End Set
    End Property

    Property POSTNET() As String
        Get
            Return vventa_POSTNET
        End Get
        Set(ByVal value As String)
            vventa_POSTNET = value
        End Set
    End Property


    ''' <summary>
    ''' Starts as "NO" and is refreshed only by the load methods. The stock methods write 'SI' to
    ''' the column without updating this field.
    ''' </summary>
    Property Devolvio_Stock() As String
        Get
            Return venta_devol_stock
        End Get
        Set(ByVal value As String)
            venta_devol_stock = value
        End Set
    End Property

    ''' <summary>
    ''' Is 0 when the first load found no fiscal number. The transaction overload and inicializo
    ''' never assign it.
    ''' </summary>
    Property factura_numero_fiscal() As Double
        Get
            Return venta_numero_fis
        End Get
        Set(ByVal value As Double)
            venta_numero_fis = value
        End Set
    End Property

    ''' <summary>
    ''' Is Date.MinValue when the sale has no fiscal date, so callers can compare against it to
    ''' detect that case.
    ''' </summary>
    Property factura_fecha_fiscal() As DateTime
        Get
            Return venta_fecha_fis
        End Get
        Set(ByVal value As DateTime)
            venta_fecha_fis = value
        End Set
    End Property


End Class
