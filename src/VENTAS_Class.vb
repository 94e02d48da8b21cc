' Holds one sale, a row of factura joined with its factura_cliente row, in private fields, exposes
' them through properties, and moves product stock for that sale. A new object starts from
' defaults taken from the logged-in user and inicioCentral, and buscarUnaVenta then overwrites
' them from the database, turning the stored discount and surcharge amounts into percents.
' total_venta rebuilds a total from the subtotal and those two percents. The stock methods read
' the sale's lines from factura_detalle by venta_numero, so that number must be set, by
' buscarUnaVenta or factura_numero, before they run. Each stock method writes a productos_hist row
' per line and a factura_hist row inside one transaction.
Imports System.Data
Imports Microsoft.Data.Odbc
Imports System.Data.DataRowExtensions

''' <summary>
''' Many properties are declared As String over Double fields. Reads turn the number into text, and
''' writes convert the text back with Visual Basic's implicit conversion, so setting a non-numeric
''' string raises an exception.
''' </summary>
Public Class VENTAS_Class

    ''' <summary>
    ''' Set to Now by inicializo and replaced by fact_fecha when a sale is loaded.
    ''' </summary>
    Private venta_fecha As Date
    ''' <summary>
    ''' The fact_id of the sale. It is 0 after inicializo, and it is the key that buscarUnaVenta
    ''' stores and that every stock method uses to find the sale's lines and history rows.
    ''' </summary>
    Private venta_numero As Double

    ''' <summary>
    ''' Taken from the login in inicializo and never read from the database, so a loaded sale keeps
    ''' the id of the current user.
    ''' </summary>
    Private venta_vendedor_id As Integer
    Private venta_vendedor As String
    ''' <summary>
    ''' Always the current machine's host, because both load overloads set it again from
    ''' vclass_login rather than from the row.
    ''' </summary>
    Private venta_host As String
    Private venta_estado As String

    ''' <summary>
    ''' Holds fact_total exactly as read. total_venta does not use it and computes its own figure
    ''' from the subtotal and the percents.
    ''' </summary>
    Private venta_total As Double
    Private venta_subtotal As Double
    Private venta_total_iva As Double
    Private venta_cant_items As Double
    ''' <summary>
    ''' After a load, this and venta_descuentos hold percents of the subtotal, not money amounts.
    ''' </summary>
    Private venta_intereses As Double
    Private venta_descuentos As Double

    Private venta_forma_pago As String
    Private venta_forma_pago_det As String ' si es tarjeta, cheque, ctacte, reserva, etc
    ''' <summary>
    ''' Loaded from fact_ctacte and exposed as text through abona_ctacte_monto.
    ''' </summary>
    Private venta_total_ctacte As Double
    Private venta_tipo_venta As String

    Private venta_precio_costo As Double

    Private venta_cliente_desc As String
    Private venta_cliente_id As Double
    Private venta_cliente_dir As String
    Private venta_cliente_tel As String
    Private venta_cliente_tel2 As String
    Private venta_entrega_forma As String
    Private venta_cliente_localidad As String
    Private venta_cliente_iva As String
    Private venta_cliente_vendedor As String
    Private venta_cliente_lista_precio As String
    Private venta_cliente_cuit As String
    Private venta_cliente_tipo_doc As String
    Private venta_cliente_hab_cta As Boolean
    Private venta_cliente_transp As String
    Private venta_Observacion As String
    ''' <summary>
    ''' Both are loaded from the combinado_efe and combinado_tar columns and stay 0 for a new sale.
    ''' </summary>
    Private venta_combinado_efe As Double
    Private venta_combinado_tar As Double
    Private vventa_POSTNET As String
    Private venta_tarjeta As String
    ''' <summary>
    ''' Starts as "NO". The Devolucion_Stock methods write 'SI' to the database column, but this
    ''' field changes only on the next load or through Devolvio_Stock.
    ''' </summary>
    Private venta_devol_stock As String
    ''' <summary>
    ''' inicializo does not touch the fiscal number and date, so they start at the type defaults (0
    ''' and Date.MinValue). Only the first load overload fills them, and only when the columns are
    ''' not null.
    ''' </summary>
    Private venta_numero_fis As Double
    Private venta_fecha_fis As Date

    ''' <summary>
    ''' The CAE fields start empty and are loaded only by the buscarUnaVenta overload that has no
    ''' transaction.
    ''' </summary>
    Private venta_CAE As String
    Private venta_CAE_venc As String
    Private venta_CAE_pto As String
    'por item de factura
    Private alicuota21 As Double
    ''' <summary>
    ''' The four alicuota fields are filled from the iva0, iva10, iva21 and iva27 columns, and only
    ''' by the first load overload.
    ''' </summary>
    Private alicuota27 As Double
    Private alicuota10 As Double
    Private alicuota0 As Double

    ''' <summary>
    ''' Resets the fields, except the fiscal number and date, to a new cash sale for "Consumidor
    ''' Final" with pickup at the store. vclass_login and inicioCentral must already be filled,
    ''' because user, host, sale type and default state are read from them at this moment.
    ''' </summary>
    Sub inicializo()
        venta_fecha = Now
        venta_numero = 0
        ' Login values are copied when the method runs, so a later change of user does not reach
        ' an existing object.
        venta_vendedor_id = vclass_login.IdUsuario
        venta_vendedor = vclass_login.DatosUsuario
        venta_host = vclass_login.HostUsuario

        alicuota21 = 0
        alicuota27 = 0
        alicuota10 = 0
        alicuota0 = 0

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
        ' The sale type and initial state come from inicioCentral settings rather than fixed text.
        venta_tipo_venta = inicioCentral.ven_tipo
        venta_estado = inicioCentral.ven_est_def
        venta_cliente_lista_precio = "Lista 1"
        venta_total_ctacte = 0
        venta_cliente_cuit = ""
        venta_cliente_tipo_doc = ""
        venta_cliente_hab_cta = True
        venta_Observacion = ""
        venta_cliente_transp = ""

        venta_CAE_venc = ""
        venta_CAE = ""
        venta_CAE_pto = ""

    End Sub

    ''' <summary>
    ''' ODBC binds "?" markers by position, not by name. The values must therefore be passed in the
    ''' same order as the markers appear in the SQL. Clearing first lets one command be reused for
    ''' several statements in a row.
    ''' </summary>
    Private Sub CargarParametros(ByVal cmd As OdbcCommand, ByVal ParamArray valores() As Object)
        cmd.Parameters.Clear()
        For Each valor As Object In valores
            ' A value that is Nothing is sent as an empty string. DBNull is not Nothing and passes
            ' through unchanged.
            cmd.Parameters.Add(New OdbcParameter("?", If(valor, "")))
        Next
    End Sub

    ''' <summary>
    ''' Loads one sale and its customer row on the shared CONN connection, outside any transaction.
    ''' If no row matches, no field changes, so the object keeps its earlier or default values,
    ''' including venta_numero.
    ''' </summary>
    Sub buscarUnaVenta(ByVal unaVenta_id As Double)

        Dim mSql As String = "SELECT * FROM factura f INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id   WHERE f.fact_id = ? "
        Dim sqlComm As New OdbcCommand(mSql, class_ConexionODBC.CONN)
        ' The id goes in as text through CStr, so a whole number such as 125 is sent as "125".
        CargarParametros(sqlComm, CStr(unaVenta_id))
        Dim dr As OdbcDataReader = sqlComm.ExecuteReader

        If (dr.Read()) Then

            ' venta_numero is set only after a row is found, so the stock methods never point at
            ' an id that was not read.
            venta_numero = unaVenta_id

            ' Numeric and date columns go through Convert without a null check, so a null in any
            ' of them raises an exception here. The string columns come back as empty text when
            ' null.
            venta_fecha = Convert.ToDateTime(dr("fact_fecha"))
            venta_vendedor = Convert.ToString(dr("fact_vendedor"))
            ' The host is not read from the row.
            venta_host = vclass_login.HostUsuario
            venta_total = Convert.ToDouble(dr("fact_total"))
            venta_subtotal = Convert.ToDouble(dr("fact_subtotal"))
            venta_total_iva = Convert.ToDouble(dr("fact_iva"))
            venta_cant_items = Convert.ToDouble(dr("fact_items"))
            venta_forma_pago = Convert.ToString(dr("fact_fpago"))
            venta_forma_pago_det = Convert.ToString(dr("fact_fpago_det"))


            venta_descuentos = Convert.ToDouble(dr("fact_desc"))
            ' The table stores the discount as an amount; here it becomes a percent of the
            ' subtotal, rounded to 2 places. For example, 150 off a subtotal of 1000 gives 15.
            ' A zero subtotal gives 0 for both percents.
            venta_descuentos = If(venta_subtotal = 0, 0.0, Math.Round(venta_descuentos * 100 / venta_subtotal, 2))

            venta_intereses = Convert.ToDouble(dr("fact_recargo"))
            venta_intereses = If(venta_subtotal = 0, 0.0, Math.Round(venta_intereses * 100 / venta_subtotal, 2))

            venta_cliente_desc = Convert.ToString(dr("clie_nomyape"))
            venta_cliente_id = Convert.ToDouble(dr("clie_id"))
            venta_entrega_forma = Convert.ToString(dr("fact_envio"))
            venta_cliente_dir = Convert.ToString(dr("clie_direccion"))
            venta_cliente_tel = Convert.ToString(dr("clie_telefono"))
            venta_cliente_tel2 = Convert.ToString(dr("clie_telefono2"))
            venta_cliente_localidad = Convert.ToString(dr("clie_localidad"))
            venta_cliente_iva = Convert.ToString(dr("clie_iva"))
            ' The customer's seller is taken from the sale's fact_vendedor, the same value as
            ' venta_vendedor.
            venta_cliente_vendedor = Convert.ToString(dr("fact_vendedor"))
            venta_tipo_venta = Convert.ToString(dr("fact_tipo"))
            venta_estado = Convert.ToString(dr("fact_estado"))
            ' The price list is always reset to "Lista 1", whatever the database holds.
            venta_cliente_lista_precio = "Lista 1"
            venta_total_ctacte = Convert.ToDouble(dr("fact_ctacte"))
            venta_cliente_cuit = Convert.ToString(dr("clie_cuit"))
            venta_cliente_tipo_doc = Convert.ToString(dr("clie_tipo_doc"))
            venta_precio_costo = Convert.ToDouble(dr("fact_costo"))
            venta_Observacion = Convert.ToString(dr("fact_obs"))
            venta_cliente_transp = Convert.ToString(dr("clie_transport"))
            vventa_POSTNET = Convert.ToString(dr("postnet"))
            venta_tarjeta = Convert.ToString(dr("tarjeta"))
            venta_combinado_efe = Convert.ToDouble(dr("combinado_efe"))
            venta_combinado_tar = Convert.ToDouble(dr("combinado_tar"))
            venta_devol_stock = Convert.ToString(dr("devol_stock"))
            venta_CAE = Convert.ToString(dr("cae"))
            venta_CAE_venc = Convert.ToString(dr("cae_venc"))
            venta_CAE_pto = Convert.ToString(dr("pto_venta"))

            alicuota0 = Convert.ToDouble(dr("iva0"))
            alicuota10 = Convert.ToDouble(dr("iva10"))
            alicuota21 = Convert.ToDouble(dr("iva21"))
            alicuota27 = Convert.ToDouble(dr("iva27"))


            ' When the fiscal number or date is null, the field keeps its previous value instead
            ' of being cleared.
            If Not IsDBNull(dr("fiscal_numero")) Then
                venta_numero_fis = Convert.ToDouble(dr("fiscal_numero"))
            End If
            If Not IsDBNull(dr("fact_fecha_facturacion")) Then
                venta_fecha_fis = Convert.ToDateTime(dr("fact_fecha_facturacion"))
            End If

        End If
        ' Closing the reader frees the shared connection for the next command that runs on it.
        dr.Close()


    End Sub
    ''' <summary>
    ''' Same load, but run on CONN_PROCESO under the caller's transaction, so it sees rows that
    ''' transaction has written and not yet committed. It does not read CAE, IVA rate, or fiscal
    ''' columns, so those fields keep whatever they held before.
    ''' </summary>
    Sub buscarUnaVenta(ByVal unaVenta_id As Double, ByVal tran As OdbcTransaction)

        Dim mSql As String = "SELECT * FROM factura f INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id   WHERE f.fact_id = ? "
        Dim sqlComm As New OdbcCommand(mSql, class_ConexionODBC.CONN_PROCESO)
        ' The transaction must belong to CONN_PROCESO, or the command cannot run under it.
        sqlComm.Transaction = tran
        CargarParametros(sqlComm, CStr(unaVenta_id))
        Dim dr As OdbcDataReader = sqlComm.ExecuteReader

        If (dr.Read()) Then

            venta_numero = unaVenta_id

            venta_fecha = Convert.ToDateTime(dr("fact_fecha"))
            venta_vendedor = Convert.ToString(dr("fact_vendedor"))
            venta_host = vclass_login.HostUsuario
            venta_total = Convert.ToDouble(dr("fact_total"))
            venta_subtotal = Convert.ToDouble(dr("fact_subtotal"))
            venta_total_iva = Convert.ToDouble(dr("fact_iva"))
            venta_cant_items = Convert.ToDouble(dr("fact_items"))
            venta_forma_pago = Convert.ToString(dr("fact_fpago"))
            venta_forma_pago_det = Convert.ToString(dr("fact_fpago_det"))
            ' As in the other overload, the stored discount and surcharge amounts become percents
            ' of the subtotal, the form descuentos_porc, intereses_porc and total_venta expect.
            venta_descuentos = Convert.ToDouble(dr("fact_desc"))
            venta_descuentos = If(venta_subtotal = 0, 0.0, Math.Round(venta_descuentos * 100 / venta_subtotal, 2))
            venta_intereses = Convert.ToDouble(dr("fact_recargo"))
            venta_intereses = If(venta_subtotal = 0, 0.0, Math.Round(venta_intereses * 100 / venta_subtotal, 2))
            venta_cliente_desc = Convert.ToString(dr("clie_nomyape"))
            venta_cliente_id = Convert.ToDouble(dr("clie_id"))
            venta_entrega_forma = Convert.ToString(dr("fact_envio"))
            venta_cliente_dir = Convert.ToString(dr("clie_direccion"))
            venta_cliente_tel = Convert.ToString(dr("clie_telefono"))
            venta_cliente_tel2 = Convert.ToString(dr("clie_telefono2"))
            venta_cliente_localidad = Convert.ToString(dr("clie_localidad"))
            venta_cliente_iva = Convert.ToString(dr("clie_iva"))
            venta_cliente_vendedor = Convert.ToString(dr("fact_vendedor"))
            venta_tipo_venta = Convert.ToString(dr("fact_tipo"))
            venta_estado = Convert.ToString(dr("fact_estado"))
            venta_cliente_lista_precio = "Lista 1"
            venta_total_ctacte = Convert.ToDouble(dr("fact_ctacte"))
            venta_cliente_cuit = Convert.ToString(dr("clie_cuit"))
            venta_cliente_tipo_doc = Convert.ToString(dr("clie_tipo_doc"))
            venta_precio_costo = Convert.ToDouble(dr("fact_costo"))
            venta_Observacion = Convert.ToString(dr("fact_obs"))
            venta_cliente_transp = Convert.ToString(dr("clie_transport"))
            vventa_POSTNET = Convert.ToString(dr("postnet"))
            venta_tarjeta = Convert.ToString(dr("tarjeta"))
            venta_combinado_efe = Convert.ToDouble(dr("combinado_efe"))
            venta_combinado_tar = Convert.ToDouble(dr("combinado_tar"))
            venta_devol_stock = Convert.ToString(dr("devol_stock"))
        End If
        ' The reader must be closed before the caller runs further commands on the same connection
        ' and transaction.
        dr.Close()

    End Sub

    ''' <summary>
    ''' Puts the quantities of every line of the sale back into stock, logs each change, records
    ''' vTipo in factura_hist, and marks the sale with devol_stock='SI', all in one transaction on
    ''' CONN. Errors are shown to the user and not rethrown, so the caller cannot tell success from
    ''' failure.
    ''' </summary>
    Sub Devolucion_Stock(ByVal vTipo As String)
        Dim cmd As OdbcCommand = New OdbcCommand
        Dim mSql As String = ""
        Dim adapter As System.Data.Odbc.OdbcDataAdapter
        Dim table As DataTable

        'genero el cursor con todos los productos de la factura
        mSql = "SELECT * from factura_detalle WHERE fact_id = ? "
        ' The adapter is built from a connection string, so it reads the lines through its own
        ' connection before the transaction starts and outside it.
        adapter = New System.Data.Odbc.OdbcDataAdapter(mSql, class_ConexionODBC.CONN_STRING)
        adapter.SelectCommand.Parameters.AddWithValue("?", CStr(venta_numero))
        table = New Data.DataTable
        adapter.Fill(table)

        cmd.Connection = class_ConexionODBC.CONN
        ' Every statement below shares this transaction, so the stock updates and history rows are
        ' committed together or rolled back together.
        Dim miTran As OdbcTransaction = class_ConexionODBC.CONN.BeginTransaction
        Try
            cmd.Transaction = miTran

            'recorro el cursor
            For Each Rows As DataRow In table.Rows
                'sumo al stock
                Dim vStockAnt As Double = LIBRERIAS.Stock_Producto(Rows("prod_id"), miTran)
                ' The previous stock is read inside the transaction so it matches the value being
                ' changed. For example, stock 10 and a line quantity of 3 give a before value of
                ' 10 and an after value of 13.
                Dim vStockAct As Double = vStockAnt + Rows("prod_cant")
                ' The update adds to the current column value rather than writing vStockAct, so
                ' the stored stock does not depend on the value read just above.
                mSql = "UPDATE productos set prod_stock_act= prod_stock_act + ? where prod_id= ? "

                cmd.CommandText = mSql
                CargarParametros(cmd, Rows("prod_cant"), Rows("prod_id"))
                cmd.ExecuteNonQuery()

                'inserto movimientos de stock

                mSql = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " _
                    & " VALUES (?, 'Devolucion de Stock', ?, ?" _
                    & "   ,?, ?) "

                cmd.CommandText = mSql
                ' Values follow the marker order: product, before stock, after stock, user, host.
                ' The form_act text is fixed in the SQL.
                CargarParametros(cmd, Rows("prod_id"), Convertir(vStockAnt), Convertir(vStockAct), vclass_login.NombreUsuario, vclass_login.HostUsuario)
                cmd.ExecuteNonQuery()

            Next

            ' The history action becomes, for example, "Devolucion de Stock X" when vTipo is "X".
            vTipo = "Devolucion de Stock " & vTipo
            cmd.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " _
                & " VALUES(?, ?,?)"
            CargarParametros(cmd, CStr(venta_numero), vclass_login.NombreUsuario, vTipo)
            cmd.ExecuteNonQuery()

            ' Setting the flag lets other code see that this sale's stock has already been
            ' returned.
            cmd.CommandText = "UPDATE factura SET devol_stock='SI' where fact_id  =? "
            CargarParametros(cmd, CStr(venta_numero))
            cmd.ExecuteNonQuery()

            ' Commit happens only after every line, the history row and the flag have succeeded.
            miTran.Commit()

            table.Clear()
            table.Dispose()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                ' Rollback errors are ignored so the error message already shown stays the only
                ' one.
                miTran.Rollback()
            Catch
            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Same stock return as Devolucion_Stock, but on CONN_PROCESO under the caller's transaction.
    ''' It neither commits nor catches, so any failure reaches the caller, who must decide whether
    ''' to commit or roll back. The factura_hist action text is fixed.
    ''' </summary>
    Sub Devolucion_Stock_TRANSACCION(ByVal tran As OdbcTransaction)
        Dim cmd As OdbcCommand = New OdbcCommand
        Dim mSql As String = ""
        Dim adapter As System.Data.Odbc.OdbcDataAdapter
        Dim table As DataTable
        'genero el cursor con todos los productos de la factura
        mSql = "SELECT * from factura_detalle WHERE fact_id = ? "
        ' As in Devolucion_Stock, the lines are read through a separate connection, outside the
        ' caller's transaction, so lines inserted earlier in that uncommitted transaction are not
        ' seen.
        adapter = New System.Data.Odbc.OdbcDataAdapter(mSql, class_ConexionODBC.CONN_STRING)
        adapter.SelectCommand.Parameters.AddWithValue("?", CStr(venta_numero))
        table = New Data.DataTable
        adapter.Fill(table)

        cmd.Connection = class_ConexionODBC.CONN_PROCESO
        cmd.Transaction = tran

        'recorro el cursor
        For Each Rows As DataRow In table.Rows
            'sumo al stock
            Dim vStockAnt As Double = LIBRERIAS.Stock_Producto_PROCESO(Rows("prod_id"), tran)
            Dim vStockAct As Double = vStockAnt + Rows("prod_cant")
            mSql = "UPDATE productos set prod_stock_act= prod_stock_act + ? where prod_id= ? "
            cmd.CommandText = mSql
            CargarParametros(cmd, Rows("prod_cant"), Rows("prod_id"))
            cmd.ExecuteNonQuery()

            'inserto movimientos de stock
            mSql = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " _
                & " VALUES (?, 'Devolucion de Stock', ?, ?" _
                & "   ,?, ?) "
            cmd.CommandText = mSql
            CargarParametros(cmd, Rows("prod_id"), Convertir(vStockAnt), Convertir(vStockAct), vclass_login.NombreUsuario, vclass_login.HostUsuario)
            cmd.ExecuteNonQuery()
        Next
        cmd.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " _
            & " VALUES(?, ?,'Devolucion de Stock por Cambio de Estado')"
        CargarParametros(cmd, CStr(venta_numero), vclass_login.NombreUsuario)
        cmd.ExecuteNonQuery()

        cmd.CommandText = "UPDATE factura SET devol_stock='SI' where fact_id  =? "
        CargarParametros(cmd, CStr(venta_numero))
        cmd.ExecuteNonQuery()

        table.Clear()
        table.Dispose()

    End Sub
    ''' <summary>
    ''' The reverse of Devolucion_Stock: takes every line's quantity out of stock again, logs each
    ''' change and writes a factura_hist row, in one transaction on CONN. It does not touch the
    ''' devol_stock flag. Errors are shown to the user and rolled back, not rethrown.
    ''' </summary>
    Sub Reintegro_Stock()
        Dim cmd As OdbcCommand = New OdbcCommand
        Dim mSql As String = ""
        Dim adapter As System.Data.Odbc.OdbcDataAdapter
        Dim table As DataTable

        'genero el cursor con todos los productos para restar
        mSql = "SELECT * from factura_detalle WHERE fact_id = ? "
        adapter = New System.Data.Odbc.OdbcDataAdapter(mSql, class_ConexionODBC.CONN_STRING)
        adapter.SelectCommand.Parameters.AddWithValue("?", CStr(venta_numero))
        table = New Data.DataTable
        adapter.Fill(table)

        cmd.Connection = class_ConexionODBC.CONN
        Dim miTran As OdbcTransaction = class_ConexionODBC.CONN.BeginTransaction
        Try
            cmd.Transaction = miTran

            'recorro el cursor
            For Each Rows As DataRow In table.Rows
                'resto al stock
                'inserto movimientos de stock
                Dim vStockAnt As Double = LIBRERIAS.Stock_Producto(Rows("prod_id"), miTran)
                ' For example, stock 10 and a line quantity of 3 give a before value of 10 and an
                ' after value of 7. Nothing here stops the stored stock from going below zero.
                Dim vStockAct As Double = vStockAnt - Rows("prod_cant")

                mSql = "UPDATE productos set prod_stock_act= prod_stock_act - ? where prod_id= ? "
                cmd.CommandText = mSql
                CargarParametros(cmd, Rows("prod_cant"), Rows("prod_id"))
                cmd.ExecuteNonQuery()

                mSql = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " _
                    & " VALUES (?, 'Reintegro de Stock', ?, ?" _
                    & "   ,?, ?) "

                cmd.CommandText = mSql
                CargarParametros(cmd, Rows("prod_id"), Convertir(vStockAnt), Convertir(vStockAct), vclass_login.NombreUsuario, vclass_login.HostUsuario)
                cmd.ExecuteNonQuery()

            Next

            'inserto el log de movimientos
            cmd.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " _
                & " VALUES(?, ?,'Baja de Stock por Cambio de Estado')"
            ' Only two values are bound, because the action text is fixed in the SQL.
            CargarParametros(cmd, CStr(venta_numero), vclass_login.NombreUsuario)
            cmd.ExecuteNonQuery()

            ' The table is cleared only on success. On failure the catch shows the message and
            ' rolls back.
            miTran.Commit()

            table.Clear()
            table.Dispose()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                miTran.Rollback()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Every new object starts from the defaults in inicializo. Loading a real sale takes a
    ''' separate call to buscarUnaVenta.
    ''' </summary>
    Public Sub New(Optional ByVal unCodigo As Double = 0)
        inicializo()

    End Sub

    ''' <summary>
    ''' Exposes the numeric sale id as text. The setter converts the text back to a number, so it
    ''' must be numeric.
    ''' </summary>
    Public Property factura_numero() As String
        Get
            Return venta_numero
        End Get
        Set(ByVal value As String)
            venta_numero = value
        End Set
    End Property

    ''' <summary>
    ''' The current-account amount, stored as a Double and exposed as text.
    ''' </summary>
    Public Property abona_ctacte_monto As String
        Get
            Return Me.venta_total_ctacte
        End Get
        Set(ByVal value As String)
            Me.venta_total_ctacte = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the total from the subtotal plus the interest amount minus the discount amount, each
    ''' rounded to sys_cant_dec decimals. For example, subtotal 1000, interest 10 and discount 15
    ''' give 1000 + 100 - 150 = 950.
    ''' </summary>
    Public Function total_venta() As Double
        Dim res As Double
        res = venta_subtotal + Me.intereses_pesos - Me.descuentos_pesos
        Return res
    End Function
    Public Property subtotal_venta As String
        Get
            Return Me.venta_subtotal
        End Get
        Set(ByVal value As String)
            Me.venta_subtotal = value
        End Set
    End Property

    ''' <summary>
    ''' After buscarUnaVenta this holds a percent, not money, and descuentos_pesos turns it back
    ''' into an amount.
    ''' </summary>
    Public Property descuentos_porc As String
        Get
            Return venta_descuentos
        End Get
        Set(ByVal value As String)
            venta_descuentos = value
        End Set
    End Property

    Public Property intereses_porc As String
        Get
            Return venta_intereses
        End Get
        Set(ByVal value As String)
            venta_intereses = value
        End Set
    End Property

    ''' <summary>
    ''' The interest percent is read back through the text property, so it is converted from String
    ''' to Double before the calculation.
    ''' </summary>
    Private Function intereses_pesos() As Double
        Dim res As Double
        res = Me.Porcentaje_pesos(Me.venta_subtotal, Me.intereses_porc)
        Return res
    End Function

    ''' <summary>
    ''' Gives the discount amount as a percent of the current subtotal, rounded to sys_cant_dec
    ''' decimals.
    ''' </summary>
    Private Function descuentos_pesos() As Double
        Dim res As Double
        res = Me.Porcentaje_pesos(Me.venta_subtotal, Me.descuentos_porc)
        Return res
    End Function

    Public Property total_iva_venta As String
        Get
            Return venta_total_iva
        End Get
        Set(ByVal value As String)
            venta_total_iva = value
        End Set
    End Property

    Public Property total_costo As String
        Get
            Return venta_precio_costo
        End Get
        Set(ByVal value As String)
            venta_precio_costo = value
        End Set
    End Property

    Public Property cantitems_venta As String
        Get
            Return venta_cant_items
        End Get
        Set(ByVal value As String)
            venta_cant_items = value
        End Set
    End Property

    Public Property forma_de_pago As String
        Get
            Return venta_forma_pago
        End Get
        Set(ByVal value As String)
            venta_forma_pago = value
        End Set
    End Property

    Public Property forma_de_pago_det As String
        Get
            Return venta_forma_pago_det
        End Get
        Set(ByVal value As String)
            venta_forma_pago_det = value
        End Set
    End Property

    Public Property cliente_id_venta As String
        Get
            Return venta_cliente_id
        End Get
        Set(ByVal value As String)
            venta_cliente_id = value
        End Set
    End Property

    Public Property cliente_desc_venta As String
        Get
            Return venta_cliente_desc
        End Get
        Set(ByVal value As String)
            venta_cliente_desc = value
        End Set
    End Property
    Public Property cliente_dir_venta As String
        Get
            Return venta_cliente_dir
        End Get
        Set(ByVal value As String)
            venta_cliente_dir = value
        End Set
    End Property
    Public Property cliente_loc_venta As String
        Get
            Return venta_cliente_localidad
        End Get
        Set(ByVal value As String)
            venta_cliente_localidad = value
        End Set
    End Property
    Public Property cliente_iva_venta As String
        Get
            Return venta_cliente_iva
        End Get
        Set(ByVal value As String)
            venta_cliente_iva = value
        End Set
    End Property
    Public Property cliente_vendedor_venta As String
        Get
            Return venta_cliente_vendedor
        End Get
        Set(ByVal value As String)
            venta_cliente_vendedor = value
        End Set
    End Property

    Public Property cliente_tel_venta As String
        Get
            Return venta_cliente_tel
        End Get
        Set(ByVal value As String)
            venta_cliente_tel = value
        End Set
    End Property
    Public Property cliente_tel_venta2 As String
        Get
            Return venta_cliente_tel2
        End Get
        Set(ByVal value As String)
            venta_cliente_tel2 = value
        End Set
    End Property

    Public Property entrega_forma_venta As String
        Get
            Return venta_entrega_forma
        End Get
        Set(ByVal value As String)
            venta_entrega_forma = value
        End Set
    End Property

    Public Property cliente_lista_precio As String
        Get
            Return venta_cliente_lista_precio
        End Get
        Set(ByVal value As String)
            venta_cliente_lista_precio = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the amount increased by the percent, rounded to sys_cant_dec decimals. For example,
    ''' 200 at 21 gives 242. A zero percent returns the amount rounded the same way.
    ''' </summary>
    Private Function Porcentaje(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        Dim res As Double
        If unPorc = 0 Then
            res = unMonto
        Else
            res = (unMonto * unPorc / 100) + unMonto
        End If
        Return Math.Round(res, inicioCentral.sys_cant_dec)
    End Function

    ''' <summary>
    ''' Returns only the percent part of the amount, rounded to sys_cant_dec decimals. For example,
    ''' 1000 at 15 gives 150, and a zero percent gives 0.
    ''' </summary>
    Private Function Porcentaje_pesos(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        Dim res As Double
        If unPorc = 0 Then
            res = 0
        Else
            res = (unMonto * unPorc / 100)
        End If
        Return Math.Round(res, inicioCentral.sys_cant_dec)
    End Function

    Public Property venta_tipo As String
        Get
            Return venta_tipo_venta
        End Get
        Set(ByVal value As String)
            venta_tipo_venta = value
        End Set
    End Property
    Public Property estado_de_venta As String
        Get
            Return venta_estado
        End Get
        Set(ByVal value As String)
            venta_estado = value
        End Set
    End Property

    Public Property cliente_cuit As String
        Get
            Return venta_cliente_cuit
        End Get
        Set(ByVal value As String)
            venta_cliente_cuit = value
        End Set
    End Property
    Public Property cliente_tipo_doc As String
        Get
            Return venta_cliente_tipo_doc
        End Get
        Set(ByVal value As String)
            venta_cliente_tipo_doc = value
        End Set
    End Property

    Public Property Observacion As String
        Get
            Return venta_Observacion
        End Get
        Set(ByVal value As String)
            venta_Observacion = value
        End Set
    End Property

    Public Property Transporte As String
        Get
            Return venta_cliente_transp
        End Get
        Set(ByVal value As String)
            venta_cliente_transp = value
        End Set
    End Property

    Public Property Vendedor As String
        Get
            Return venta_vendedor
        End Get
        Set(ByVal value As String)
            venta_vendedor = value
        End Set
    End Property
    Public Property tarjeta As String
        Get
            Return venta_tarjeta
        End Get
        Set(ByVal value As String)
            venta_tarjeta = value
        End Set
    End Property

    Public Property combinado_tarjeta As Double
        Get
            Return venta_combinado_tar
        End Get
        Set(ByVal value As Double)
            venta_combinado_tar = value
        End Set
    End Property

    Public Property combinado_efectivo As Double
        Get
            Return venta_combinado_efe
        End Get
        Set(ByVal value As Double)
            venta_combinado_efe = value
        End Set
    End Property

    Public Property POSTNET As String
        Get
            Return vventa_POSTNET
        End Get
        Set(ByVal value As String)
            vventa_POSTNET = value
        End Set
    End Property

    ''' <summary>
    ''' Holds "NO" or "SI", mirroring the devol_stock column as of the last load or set.
    ''' </summary>
    Public Property Devolvio_Stock As String
        Get
            Return venta_devol_stock
        End Get
        Set(ByVal value As String)
            venta_devol_stock = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps 0, or the last loaded value, when the fiscal number was null in the database.
    ''' </summary>
    Public Property factura_numero_fiscal As Double
        Get
            Return venta_numero_fis
        End Get
        Set(ByVal value As Double)
            venta_numero_fis = value
        End Set
    End Property
    ''' <summary>
    ''' Keeps Date.MinValue, or the last loaded value, when the billing date was null in the
    ''' database.
    ''' </summary>
    Public Property factura_fecha_fiscal As Date
        Get
            Return venta_fecha_fis
        End Get
        Set(ByVal value As Date)
            venta_fecha_fis = value
        End Set
    End Property
    Public Property CAE_venta As String
        Get
            Return venta_CAE
        End Get
        Set(ByVal value As String)
            venta_CAE = value
        End Set
    End Property

    Public Property CAE_venta_venc As String
        Get
            Return venta_CAE_venc
        End Get
        Set(ByVal value As String)
            venta_CAE_venc = value
        End Set
    End Property

    Public Property CAE_venta_PtoVta As String
        Get
            Return venta_CAE_pto
        End Get
        Set(ByVal value As String)
            venta_CAE_pto = value
        End Set
    End Property

    ''' <summary>
    ''' The four IVA properties expose the per-rate values loaded from the iva21, iva27, iva0 and
    ''' iva10 columns, and they are 0 for a new sale.
    ''' </summary>
    Public Property venta_IVA21 As Double
        Get
            Return Me.alicuota21
        End Get
        Set(ByVal value As Double)
            Me.alicuota21 = value
        End Set
    End Property
    Public Property venta_IVA27 As Double
        Get
            Return Me.alicuota27
        End Get
        Set(ByVal value As Double)
            Me.alicuota27 = value
        End Set
    End Property
    Public Property venta_IVA0 As Double
        Get
            Return Me.alicuota0
        End Get
        Set(ByVal value As Double)
            Me.alicuota0 = value
        End Set
    End Property
    Public Property venta_IVA10 As Double
        Get
            Return Me.alicuota10
        End Get
        Set(ByVal value As Double)
            Me.alicuota10 = value
        End Set
    End Property

End Class
