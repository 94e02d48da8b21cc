' Moves product data over ODBC between the local database reached through CONN and CONN_STRING and
' a remote database held in CONN_REMOTA. Products queued in the local actualizacion_remota table
' are written into the remote products, products_description and products_to_categories tables,
' and an order's detail lines are copied into the remote productos_remito table for one
' destination. AbrirConexion_Remota must succeed first, since both send routines check vConected
' and begin their transactions on CONN_REMOTA. vProductoID switches the queue routines between
' every queued product and a single one, and vDataTable is shared and refilled by several methods
' in turn. The module also runs the order-expiry process that returns stock under the conf_sistema
' proc_blq flag, plus small count and lookup queries.
Imports Microsoft.Data.Odbc
Imports System.ComponentModel
Module class_ConexionRemota

    ''' <summary>
    ''' Replaced by AbrirConexion_Remota and, for a test, by ProbarConexionREMOTA. Every remote
    ''' query and transaction in this module runs on it.
    ''' </summary>
    Public CONN_REMOTA As OdbcConnection
    Public COMM_REMOTA As OdbcCommand
    ''' <summary>
    ''' Used by data adapters that open their own connection, such as Recupero_Descripcion_REMOTA,
    ''' rather than by CONN_REMOTA itself.
    ''' </summary>
    Public CONN_STRING_REMOTA As String
    ''' <summary>
    ''' Shared buffer: Llenar_Datos_Actualizar, LLENAR_DATOS_PRODUCTOS and
    ''' Recupero_Descripcion_REMOTA each refill it, so a call to one discards what another loaded.
    ''' </summary>
    Public vDataTable As New DataTable
    ''' <summary>
    ''' Empty means "all queued products" for the queue routines; any other value limits them to
    ''' that prod_id.
    ''' </summary>
    Public vProductoID As String = ""
    ''' <summary>
    ''' Set only by AbrirConexion_Remota: cleared before each open attempt and set after a
    ''' successful Open.
    ''' </summary>
    Private vConected As Boolean

    Function EstaConectadaBaseRemota() As Boolean

        Return vConected

    End Function

    ''' <summary>
    ''' ODBC markers are positional "?", so values must be passed in the same order as the markers
    ''' in the SQL. Clearing first lets one command be reused for several statements. A Nothing
    ''' value is sent as an empty string.
    ''' </summary>
    Private Sub AsignarParametros(ByVal unComando As OdbcCommand, ByVal ParamArray valores() As Object)
        unComando.Parameters.Clear()
        For Each unValor As Object In valores
            If unValor Is Nothing Then unValor = ""
            unComando.Parameters.AddWithValue("?", unValor)
        Next
    End Sub

    ''' <summary>
    ''' True when INFORMATION_SCHEMA lists a table with that name in schema dbName, i.e. the reader
    ''' returns at least one row. CONN_REMOTA must already be open.
    ''' </summary>
    Function ExisteTabla_REMOTA(ByVal unaTabla As String, ByVal dbName As String) As Boolean

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vQuery As String
        Dim vResultado As Boolean

        vQuery = "SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_SCHEMA = ? AND TABLE_NAME = ?  "

        Conexion = New OdbcCommand(vQuery, CONN_REMOTA)
        AsignarParametros(Conexion, dbName, unaTabla)
        Registro = Conexion.ExecuteReader()

        If Registro.Read() Then
            vResultado = True
        Else
            vResultado = False

        End If
        Registro.Close()
        Return vResultado

    End Function

    ''' <summary>
    ''' Builds a connection from the given values on the "scc_inventarios" DSN, opens it and reports
    ''' by message box whether the productos_remito table exists in vDB. The previous connection and
    ''' string are saved first so they can be put back afterward.
    ''' </summary>
    Sub ProbarConexionREMOTA(ByVal vUser As String, ByVal vPAS As String, ByVal vHost As String, ByVal vDB As String)

        Dim varUser = vUser
        Dim varPass = vPAS
        Dim varHost = vHost
        Dim varDB = vDB
        Dim varDSN As String = "scc_inventarios"
        Dim vConnAnterior As OdbcConnection = CONN_REMOTA
        Dim vStringAnterior As String = CONN_STRING_REMOTA

        CONN_REMOTA = New OdbcConnection("dsn=" & varDSN & ";uid=" & varUser & ";pwd=" & varPass & ";SERVER=" & varHost & ";DATABASE=" & varDB & ";")

        ' The password is appended once more after the built string's trailing ";", so the saved
        ' string carries a second pwd entry.
        CONN_STRING_REMOTA = CONN_REMOTA.ConnectionString + "pwd=" + varPass

        Try

            CONN_REMOTA.Open()
            ' Sets the flag on class_ConexionODBC, not this module's vConected.
            class_ConexionODBC.isConnected = True
            If ExisteTabla_REMOTA("productos_remito", varDB) = True Then
                MsgBox("Prueba de Configuracion de Conexion Remota: " & vbNewLine & vbNewLine & "Conexion Exitosa", vbInformation, vsistema_nombre)
            Else
                MsgBox("Atencion la base de datos es incorrecta. " & vbNewLine & vbNewLine & "No se encontro las tablas necesarias", vbCritical, vsistema_nombre)
            End If

            ' Reached only when Open and the table check did not throw; an OdbcException skips it
            ' and goes to the message below.
            CONN_REMOTA.Close()

        Catch odbcEX As OdbcException
            MsgBox("Error en la Conexion " & vbNewLine & vbNewLine & odbcEX.Message, vbCritical, "ATENCION")
        Finally
            ' An open remote connection from AbrirConexion_Remota stays in use after the test.
            If vConected Then
                CONN_REMOTA = vConnAnterior
                CONN_STRING_REMOTA = vStringAnterior
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Uses the "sccprof" DSN, unlike the test routine. On failure vConected stays False and the
    ''' error is only logged, so callers must check vConected or EstaConectadaBaseRemota afterward.
    ''' </summary>
    Sub AbrirConexion_Remota(ByVal vUser As String, ByVal vPAS As String, ByVal vHost As String, ByVal vDB As String)

        Dim varUser = vUser
        Dim varPass = vPAS
        Dim varHost = vHost
        Dim varDB = vDB
        Dim varDSN As String = "sccprof"

        vConected = False

        CONN_REMOTA = New OdbcConnection("dsn=" & varDSN & ";uid=" & varUser & ";pwd=" & varPass & ";SERVER=" & varHost & ";DATABASE=" & varDB & ";")

        CONN_STRING_REMOTA = CONN_REMOTA.ConnectionString

        Try

            CONN_REMOTA.Open()
            vConected = True

        Catch odbcEX As OdbcException
            ' The logged host is inicioCentral.com_host, not the vHost argument.
            CargoEventoLogQuery("Conexion a BD Remota", "No se pudo conectar a BD Remota: " & inicioCentral.com_host & " - " & varDB, Err.Description)

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Only closes; vConected keeps its value until the next AbrirConexion_Remota.
    ''' </summary>
    Sub CerrarConexion_Remota()

        CONN_REMOTA.Close()

    End Sub

    ''' <summary>
    ''' Runs on the local CONN inside the caller's transaction tran. Deleting before inserting
    ''' leaves at most one queued row per prod_id, so queuing a product twice keeps only the latest
    ''' data.
    ''' </summary>
    Sub Agrego_Producto_Actualizacion(ByVal vProdID As String, ByVal vProdDesc As String, ByVal vStock As Double, ByVal unTipo As String, tran As OdbcTransaction, ByVal vCodAlt As String)

        Dim Conexion As New OdbcCommand
        Dim vResultado As Boolean
        Dim vPrecio As Double

        ' The price and the three codrem category codes are read through the same tran so they see
        ' the caller's uncommitted changes.
        vPrecio = Recupero_PRECIO_PRODUCTO(vProdID, tran)

        Conexion.Connection = CONN
        Conexion.Transaction = tran

        Conexion.CommandText = " DELETE FROM actualizacion_remota WHERE prod_id = ?  "
        AsignarParametros(Conexion, vProdID)
        Conexion.ExecuteNonQuery()

        Dim catID_1 As String = Recupero_Producto_CodRemoto(vProdID, "codrem1", tran)
        Dim catID_2 As String = Recupero_Producto_CodRemoto(vProdID, "codrem2", tran)
        Dim catID_3 As String = Recupero_Producto_CodRemoto(vProdID, "codrem3", tran)

        Conexion.CommandText = " INSERT INTO actualizacion_remota (prod_id, prod_desc, prod_pre1, prod_cant, tipo_act, cod_alt,cat1,cat2,cat3)   " &
                "VALUES (?,?,?,?,?,?,?,?,?) "
        ' Nine values match the nine markers in column order; stock goes as text.
        AsignarParametros(Conexion, vProdID, vProdDesc, Convertir(vPrecio), vStock.ToString, unTipo, vCodAlt, catID_1, catID_2, catID_3)
        Conexion.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Reads from the remote database through a separate connection built from CONN_STRING_REMOTA.
    ''' When several rows match, the loop keeps the last row's name; with no rows the result is "".
    ''' </summary>
    Function Recupero_Descripcion_REMOTA(ByVal vCod As String) As String

        Dim SQLadp As Odbc.OdbcDataAdapter
        Dim unSQL As String

        unSQL = "SELECT products_name from products_description WHERE products_id = ?  "
        SQLadp = New Odbc.OdbcDataAdapter(unSQL, CONN_STRING_REMOTA)
        SQLadp.SelectCommand.Parameters.AddWithValue("?", If(vCod, ""))
        ' Reset drops the table's columns as well as its rows, so whatever another routine left in
        ' vDataTable is lost.
        vDataTable.Reset()
        SQLadp.Fill(vDataTable)

        Dim vDescripcion As String = ""

        For Each DTrow As DataRow In vDataTable.Rows
            vDescripcion = DTrow("products_name")
        Next

        Return vDescripcion

    End Function

    ''' <summary>
    ''' Rebuilds the local queue from every product whose prod_cod_alternativo is not empty, each
    ''' tagged 'UPDATE' with the current time.
    ''' </summary>
    Sub Inicializo_Tabla_Actualizacion_Remota()

        Dim Conexion As New OdbcCommand
        Dim vResultado As Boolean

        Conexion.Connection = CONN

        ' The delete happens only when vProductoID is empty; otherwise this insert adds to the
        ' rows already queued.
        Elimino_Productos_Tabla_Actualizacion()

        Try

            ' A missing rubro or subrubro match gives 0 instead of NULL. Llenar_Datos_Actualizar
            ' then skips rows whose cat1 is 0, and TotalErroresRubro counts them.
            Conexion.CommandText = " INSERT INTO actualizacion_remota (prod_id,prod_desc,prod_pre1,prod_cant,tipo_act, fecha, cod_alt, cat1,cat2,cat3) " &
                    " SELECT prod_id,prod_descrip, prod_pre1, prod_stock_act,'UPDATE',now(),prod_cod_alternativo, " &
                    " IF(r.cod_remoto is null,0,r.cod_remoto),IF(r2.cod_remoto is null,0,r2.cod_remoto), IF(r3.cod_remoto is null,0,r3.cod_remoto)  " &
                    " FROM productos p " &
                    " LEFT JOIN rubros r ON p.rubro_id=r.id " &
                    " LEFT JOIN subrubros r2 ON p.subrubro_id=r2.id " &
                    " LEFT JOIN subrubros3 r3 ON p.subrubro3_id=r3.id  " &
                    " WHERE prod_cod_alternativo <> ''  "
            Conexion.ExecuteNonQuery()

            CargoEventoLog("Inicializacion Tabla Remota", "Se inicializa la tabla actualizacion remota, eliminando e insertando todos los items. " & inicioCentral.com_host & " - " & inicioCentral.com_host_db)

        Catch ex As Exception
            MsgBox(Err.Description)
            CargoEventoLogQuery("Conexion a BD Remota", "No se pudo conectar a BD Remota: " & inicioCentral.com_host & " - " & inicioCentral.com_host_db, Err.Description)

        End Try

    End Sub

    Function DatosDeConexion_Remota() As String

        ' Built only from inicioCentral settings, not from CONN_REMOTA's state. With com_host
        ' "srv1" and com_host_db "tienda" it returns "Conectado a srv1 / tienda / Host: srv1".
        Return "Conectado a " & inicioCentral.com_host & " / " & inicioCentral.com_host_db & " / Host: " & inicioCentral.com_host

    End Function

    ''' <summary>
    ''' Loads the rows Enviar_Productos_OS_COMMERCE will send into vDataTable from the local
    ''' CONN_STRING.
    ''' </summary>
    Sub Llenar_Datos_Actualizar()

        Dim SQLadp As Odbc.OdbcDataAdapter
        Dim unSQL As String
        Dim varSql As String

        If vProductoID = "" Then
            ' Without a selected product, rows with a zero price or zero cat1 are left out. These
            ' are the rows TotalErroresPrecio and TotalErroresRubro count.
            varSql = "SELECT * from actualizacion_remota WHERE  prod_pre1<>0 and cat1<>0  "
        Else
            varSql = "SELECT * from actualizacion_remota WHERE prod_id = ? "
        End If
        ' Clear removes rows but keeps columns, so columns left by an earlier fill stay in the
        ' table beside the new ones.
        vDataTable.Clear()
        SQLadp = New Odbc.OdbcDataAdapter(varSql, CONN_STRING)
        If vProductoID <> "" Then
            SQLadp.SelectCommand.Parameters.AddWithValue("?", vProductoID)
        End If
        SQLadp.Fill(vDataTable)

    End Sub

    ''' <summary>
    ''' Pushes the queue to the remote store inside one transaction on CONN_REMOTA. The remote
    ''' products_id is the local cod_alt, and products_model receives the local prod_id. Nothing
    ''' happens unless AbrirConexion_Remota succeeded.
    ''' </summary>
    Sub Enviar_Productos_OS_COMMERCE()

        Dim Conexion As New OdbcCommand
        Dim Conexion_Remota As OdbcTransaction
        Dim vCantItemsPublicados As Double = 0
        Dim vCodalternativo As String = ""
        Dim vCodProducto As String = ""

        If vConected = False Then
            Exit Sub
        End If

        Llenar_Datos_Actualizar()

        Conexion.Connection = CONN_REMOTA

        Conexion_Remota = CONN_REMOTA.BeginTransaction()

        Try

            Conexion.Connection = CONN_REMOTA
            ' Needed on every command while the transaction is pending; the same transaction is
            ' passed to Existe_Producto for the same reason.
            Conexion.Transaction = Conexion_Remota

            vCantItemsPublicados = vDataTable.Rows.Count

            For Each DTrow As DataRow In vDataTable.Rows                 'RECORRO EL DATATABLE

                vCodalternativo = DTrow("cod_alt")

                If Existe_Producto(vCodalternativo, Conexion_Remota) = True Then
                    Conexion.CommandText = "UPDATE products " &
                     " SET products_quantity=?, products_price=?, products_model=?      WHERE products_id =? "
                    AsignarParametros(Conexion, DTrow("prod_cant").ToString, Convertir(DTrow("prod_pre1")), DTrow("prod_id").ToString, vCodalternativo)
                    Conexion.ExecuteNonQuery()
                    Conexion.CommandText = "UPDATE products_description SET products_name= ? WHERE products_id =? "
                    ' Names are cut to their first 64 characters before being stored.
                    AsignarParametros(Conexion, Microsoft.VisualBasic.Left(DTrow("prod_desc"), 64), vCodalternativo)
                    Conexion.ExecuteNonQuery()

                Else

                    ' The date added is the client clock as a literal; status 1, weight 0 and tax
                    ' class 0 are fixed. The description below is inserted with language_id 2.
                    Conexion.CommandText = "INSERT INTO products(products_id,products_quantity,products_price,products_date_added,products_weight, products_status, products_tax_class_id, products_model) " &
                    "VALUES( ?,?,?,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "',0,1,0,? ) "
                    AsignarParametros(Conexion, vCodalternativo, DTrow("prod_cant").ToString, Convertir(DTrow("prod_pre1")), DTrow("prod_id").ToString)
                    Conexion.ExecuteNonQuery()
                    Conexion.CommandText = "INSERT INTO products_description(products_id,products_name,language_id) VALUES( ?,?,2) "
                    AsignarParametros(Conexion, vCodalternativo, Microsoft.VisualBasic.Left(DTrow("prod_desc"), 64))
                    Conexion.ExecuteNonQuery()

                End If

                ' Each step deletes all of the product's category links before inserting one. With
                ' cat1=5, cat2=8 and cat3=0, link 5 is inserted, then removed, and only link 8
                ' remains. So the last non-zero of cat1..cat3 wins, and nothing changes when cat1
                ' is 0.
                If DTrow("cat1") <> 0 Then

                    Conexion.CommandText = "DELETE FROM products_to_categories WHERE products_id= ? "
                    AsignarParametros(Conexion, vCodalternativo)
                    Conexion.ExecuteNonQuery()
                    Conexion.CommandText = "INSERT INTO products_to_categories(products_id,categories_id) " &
                                           "VALUES (?,?)  "
                    AsignarParametros(Conexion, vCodalternativo, DTrow("cat1").ToString)
                    Conexion.ExecuteNonQuery()
                    If DTrow("cat2") <> 0 Then

                        Conexion.CommandText = "DELETE FROM products_to_categories WHERE products_id= ? "
                        AsignarParametros(Conexion, vCodalternativo)
                        Conexion.ExecuteNonQuery()
                        Conexion.CommandText = "INSERT INTO products_to_categories(products_id,categories_id) " &
                                               "VALUES (?,?)  "
                        AsignarParametros(Conexion, vCodalternativo, DTrow("cat2").ToString)
                        Conexion.ExecuteNonQuery()

                    End If

                    If DTrow("cat3") <> 0 Then

                        Conexion.CommandText = "DELETE FROM products_to_categories WHERE products_id= ? "
                        AsignarParametros(Conexion, vCodalternativo)
                        Conexion.ExecuteNonQuery()
                        Conexion.CommandText = "INSERT INTO products_to_categories(products_id,categories_id) " &
                                               "VALUES (?,?)  "
                        AsignarParametros(Conexion, vCodalternativo, DTrow("cat3").ToString)
                        Conexion.ExecuteNonQuery()

                    End If

                End If

            Next

            ' The count is every row loaded, whether it was inserted or updated.
            CargoEventoLog("Actualizacion osCommerce", "Se conecto y transfirieron los datos exitosamente " & vCantItemsPublicados.ToString & " items | " & inicioCentral.com_host & " - " & inicioCentral.com_host_db)
            Conexion_Remota.Commit()

            ' Only the rows just sent are removed from CONN, after the remote commit; with a
            ' product selected nothing is deleted.
            If vProductoID = "" Then
                Dim vBorrar As New OdbcCommand(" DELETE FROM actualizacion_remota WHERE prod_id = ?  ", CONN)
                For Each DTrow As DataRow In vDataTable.Rows
                    AsignarParametros(vBorrar, DTrow("prod_id").ToString)
                    vBorrar.ExecuteNonQuery()
                Next
            End If
            ' Leaves the buffer empty after a successful send.
            vDataTable.Clear()

        Catch ex As Exception

            ' Any failure in the loop undoes every remote change of this run; the queue rows on
            ' CONN are kept for the next attempt.
            MsgBox(Err.Description)
            CargoEventoLogQuery("Conexion a BD Remota", "No se pudo conectar a BD Remota: " & inicioCentral.com_host & " - " & inicioCentral.com_host_db, Err.Description)
            Try
                Conexion_Remota.Rollback()
            Catch ex1 As Exception
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Empties the whole queue only when no single product is selected.
    ''' </summary>
    Sub Elimino_Productos_Tabla_Actualizacion()

        Dim Conexion As New OdbcCommand
        Conexion.Connection = CONN

        If vProductoID = "" Then
            Conexion.CommandText = " DELETE FROM actualizacion_remota  "
            Conexion.ExecuteNonQuery()
        End If

    End Sub

    ''' <summary>
    ''' Checks the remote products table by id. tran must be the pending transaction on CONN_REMOTA,
    ''' because a command on a connection with an open ODBC transaction has to be enlisted in it.
    ''' </summary>
    Function Existe_Producto(ByVal unProdID As String, tran As OdbcTransaction) As Boolean

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String
        Dim vResultado As Boolean

        vSQL = "SELECT products_id from products WHERE products_id  = ? "
        Conexion = New OdbcCommand(vSQL, CONN_REMOTA)
        AsignarParametros(Conexion, unProdID)
        Conexion.Transaction = tran

        Registro = Conexion.ExecuteReader

        If Registro.Read Then
            vResultado = True
        Else
            vResultado = False
        End If
        Registro.Close()

        Return vResultado

    End Function

    ''' <summary>
    ''' COUNT always yields one row, so the "0" fallback is reached only if no row comes back. The
    ''' count is read as text.
    ''' </summary>
    Function TotalProductosActualizar() As String

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String

        vSQL = "SELECT count(prod_id) FROM actualizacion_remota "
        Conexion = New OdbcCommand(vSQL, CONN)
        Registro = Conexion.ExecuteReader

        Dim vTotalProductos As String

        If Registro.Read Then
            vTotalProductos = Registro.GetString(0)
        Else
            vTotalProductos = 0
        End If
        Registro.Close()

        Return vTotalProductos

    End Function

    ''' <summary>
    ''' Counts queued rows with cat1 = 0, which Llenar_Datos_Actualizar leaves out when sending
    ''' every product.
    ''' </summary>
    Function TotalErroresRubro() As String

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String

        vSQL = "SELECT count(prod_id) FROM actualizacion_remota WHERE cat1=0 "
        Conexion = New OdbcCommand(vSQL, CONN)
        Registro = Conexion.ExecuteReader

        Dim vTotalProductos As String

        If Registro.Read Then
            vTotalProductos = Registro.GetString(0)
        Else
            vTotalProductos = 0
        End If
        Registro.Close()

        Return vTotalProductos

    End Function

    ''' <summary>
    ''' Counts queued rows with a zero price, which are also left out of a full send.
    ''' </summary>
    Function TotalErroresPrecio() As String

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String

        vSQL = "SELECT count(prod_id) FROM actualizacion_remota WHERE prod_pre1=0 "
        Conexion = New OdbcCommand(vSQL, CONN)
        Registro = Conexion.ExecuteReader

        Dim vTotalProductos As String

        If Registro.Read Then
            vTotalProductos = Registro.GetString(0)
        Else
            vTotalProductos = 0
        End If
        Registro.Close()

        Return vTotalProductos

    End Function

    ''' <summary>
    ''' Opens CONN_PROCESO on CONN_STRING and, in one transaction, sets proc_blq to 'SI', returns
    ''' stock for every expired order and then stores today as cad_ult_act with proc_blq back to
    ''' 'NO'. vFechaAnt is the date written back if that fails.
    ''' </summary>
    Sub ProcesoCaduca(ByVal vFechaAnt As Date)

        CONN_PROCESO.ConnectionString = CONN_STRING
        CONN_PROCESO.Open()

        Dim Conexion_Procesos As OdbcCommand
        Dim tran As OdbcTransaction
        Dim vTable As New DataTable
        Dim vDetVentas As VENTAS_Class = New VENTAS_Class(0)
        Dim vContadorRegistros As Integer = 0

        vContadorRegistros = 0

        Conexion_Procesos = New OdbcCommand
        Conexion_Procesos.Connection = CONN_PROCESO

        tran = CONN_PROCESO.BeginTransaction()

        Try

            Conexion_Procesos.Connection = CONN_PROCESO
            Conexion_Procesos.Transaction = tran

            Conexion_Procesos.CommandText = "UPDATE conf_sistema SET  proc_blq='SI' "
            Conexion_Procesos.ExecuteNonQuery()

            ' Selects 'PEDIDO (X)' orders still in 'Inicial' state, with no stock returned yet,
            ' whose fecha_caduca is before today. This is the same filter
            ' Cantidad_de_Registros_a_Caducar counts.
            Dim vSQLX As String = "SELECT numero FROM view_ventas where fecha_caduca < '" & Format(Now, "yyyy-MM-dd") & "' and devol_stock='NO'   and fact_estado='Inicial' and fact_tipo='PEDIDO (X)' "

            ' The adapter opens its own connection from CONN_STRING, so this read is not part of
            ' tran.
            Dim SQLADP As New Odbc.OdbcDataAdapter(vSQLX, CONN_STRING)
            SQLADP.Fill(vTable)

            vContadorRegistros = vTable.Rows.Count

            ' One VENTAS_Class instance is reused: each number is loaded and its stock returned
            ' within tran before the next order.
            For Each DTrow As DataRow In vTable.Rows

                vDetVentas.buscarUnaVenta(DTrow("numero"), tran)
                vDetVentas.Devolucion_Stock_TRANSACCION(tran)

            Next

            Conexion_Procesos.CommandText = "UPDATE conf_sistema SET cad_ult_act='" & Format(Now, "yyyy-MM-dd") & "' , proc_blq='NO' "
            Conexion_Procesos.ExecuteNonQuery()

            CargoEventoLogQuery("Proceso Automatizado", "Se ejecuto el Proceso de Caducidad: " & inicioCentral.com_host & " | Cantidad de Pedidos con Devolucion de Stock: " & vContadorRegistros.ToString & " | Fecha Ult Act: " & Now.ToString, "")

            tran.Commit()

            CONN_PROCESO.Close()

        Catch ex As Exception

            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)

            Try
                ' The rollback also undoes the 'SI' flag. The update below then writes the earlier
                ' date and 'NO' through the same command.
                tran.Rollback()

                Conexion_Procesos.CommandText = "UPDATE conf_sistema SET cad_ult_act='" & Format(vFechaAnt, "yyyy-MM-dd") & "' , proc_blq='NO' "
                Conexion_Procesos.ExecuteNonQuery()

                CONN_PROCESO.Close()
            Catch ex1 As Exception
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same filter as the select in ProcesoCaduca, so on the same day it gives the number
    ''' of orders that process would handle. The text count is converted to Double.
    ''' </summary>
    Function Cantidad_de_Registros_a_Caducar() As Double

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String

        vSQL = "SELECT count(numero) FROM view_ventas where fecha_caduca < '" & Format(Now, "yyyy-MM-dd") & "' and devol_stock='NO'   and fact_estado='Inicial' and fact_tipo='PEDIDO (X)'  "
        Conexion = New OdbcCommand(vSQL, CONN)
        Registro = Conexion.ExecuteReader

        If Registro.Read Then
            Cantidad_de_Registros_a_Caducar = Registro.GetString(0)
        Else
            Cantidad_de_Registros_a_Caducar = 0
        End If
        Registro.Close()

    End Function

    ''' <summary>
    ''' With no conf_sistema row, nothing is assigned and the function returns Date's default value.
    ''' </summary>
    Function Fecha_Ultima_Actualizacion_CAD() As Date

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String

        vSQL = "SELECT cad_ult_act FROM conf_sistema  "
        Conexion = New OdbcCommand(vSQL, CONN)
        Registro = Conexion.ExecuteReader

        If Registro.Read Then
            Fecha_Ultima_Actualizacion_CAD = Registro.GetDate(0)
        End If
        Registro.Close()

    End Function

    ''' <summary>
    ''' Returns the stored proc_blq flag; "SI" when conf_sistema has no row.
    ''' </summary>
    Function Proceso_Estado_Bloqueado() As String

        Dim Conexion As OdbcCommand
        Dim Registro As OdbcDataReader
        Dim vSQL As String
        Dim vTotalProductos As String

        vSQL = "SELECT proc_blq FROM conf_sistema  "
        Conexion = New OdbcCommand(vSQL, CONN)
        Registro = Conexion.ExecuteReader

        If Registro.Read Then
            vTotalProductos = Registro.GetString(0)
        Else
            vTotalProductos = "SI"
        End If
        Registro.Close()

        Return vTotalProductos

    End Function

    ''' <summary>
    ''' unID must match the concatenated label exactly. For example, prefijo "N", id 3 and descrip
    ''' "Centro" give "N3 - Centro". ExecuteScalar returns the first row's act_remoto, or Nothing
    ''' when no row matches.
    ''' </summary>
    Function RecuperoACTRemoto(ByVal unID As String) As String

        Dim CMD As New OdbcCommand("SELECT act_remoto FROM negocios WHERE  concat(prefijo,id,' - ',descrip) = ? ", CONN)
        AsignarParametros(CMD, unID)
        Dim DR As String = CMD.ExecuteScalar()

        Return DR

    End Function

    ''' <summary>
    ''' Queries the local CONN, not the remote one. The label format is cod, " - ", descrip.
    ''' </summary>
    Function RecuperoNegocioRemoto(ByVal unID As String) As String

        Dim CMD As New OdbcCommand("SELECT dir FROM view_destinatarios WHERE  concat(cod,' - ',descrip) = ? ", CONN)
        AsignarParametros(CMD, unID)
        Dim DR As String = CMD.ExecuteScalar()

        Return DR

    End Function

    ''' <summary>
    ''' Queries the remote table. remito_scci is compared as text, the same form
    ''' Enviar_Productos_NUBE stores, so 1234 looks for "1234". CONN_REMOTA must be open.
    ''' </summary>
    Function RecuperoEstadoRemoto(ByVal unRemito As Double) As String

        Dim CMD As New OdbcCommand("SELECT estado FROM productos_remito WHERE  remito_scci = ? ", CONN_REMOTA)
        AsignarParametros(CMD, unRemito.ToString)
        Dim DR As String = CMD.ExecuteScalar()

        Return DR

    End Function

    ''' <summary>
    ''' Fills vDataTable with one row per detail line of order unFactID, joining product data with
    ''' its detail line; prod_cant is the line's quantity.
    ''' </summary>
    Private Sub LLENAR_DATOS_PRODUCTOS(ByVal unFactID As Double)

        Dim SQLadp As Odbc.OdbcDataAdapter
        Dim unSQL As String

        vDataTable.Clear()    ' ME ASEGURO DE QUE ESTE VACIO EL PRIMER REGISTRO ANTES DE LLENARLO

        unSQL = " SELECT v.prod_id, v.prod_descrip, v.prod_precos,iva_id,prod_pre1,prod_pre2,prod_pre3,prod_pre4," &
                " prod_rent1,prod_rent2,prod_rent3,prod_rent4,prod_stock_act,rubro_id,marca_id, prov_id, v.prod_cod_alternativo, " &
                " prod_ubicacion, prod_cod_bulto, prod_cant_bulto,prod_habilitado,prod_observaciones ,prod_alerta ,prod_precio_manual, " &
                " usar_rentabilidad ,talle_id , color_id , v.rubro, v.marca, v.prov_razsoc, v.talle, v.color, prod_cant  " &
                " FROM view_productos v INNER JOIN view_ventas_detalle vv ON vv.prod_id = v.prod_id WHERE numero = ?  "

        SQLadp = New Odbc.OdbcDataAdapter(unSQL, CONN_STRING)
        SQLadp.SelectCommand.Parameters.AddWithValue("?", unFactID.ToString)
        SQLadp.Fill(vDataTable)

    End Sub

    ''' <summary>
    ''' Opens the remote connection with the inicioCentral BD_host settings and does not close it
    ''' afterward. It replaces the order's rows for this destination in productos_remito, stamps
    ''' config and logs_actualizaciones, and then marks the local invoice as sent. Only the remote
    ''' writes are inside Conexion_Tran.
    ''' </summary>
    Sub Enviar_Productos_NUBE(ByVal unFactID As Double, ByVal unDestino As String, ByVal unDestinoName As String)

        Dim Conexion_Remota As New OdbcCommand
        Dim Conexion As New OdbcCommand
        Dim Conexion_Tran As OdbcTransaction
        Dim vCantItemsPublicados As Double = 0
        Dim vFechaPublicacion As Date
        Dim unSQLInsert As String = ""
        Dim vLogPedido As String = ""
        Dim vMensaje As String = ""

        ' All rows of one publication share this time, truncated to the second.
        vFechaPublicacion = Format(Now, "yyyy-MM-dd HH:mm:ss")

        AbrirConexion_Remota(inicioCentral.BD_host_usu, inicioCentral.BD_host_pas, inicioCentral.BD_host, inicioCentral.BD_host_db)

        If vConected = False Then
            Exit Sub
        End If

        LLENAR_DATOS_PRODUCTOS(unFactID)

        Conexion.Connection = CONN

        Conexion_Remota.Connection = CONN_REMOTA

        Conexion_Tran = CONN_REMOTA.BeginTransaction()

        Try

            Conexion_Remota.Connection = CONN_REMOTA
            Conexion_Remota.Transaction = Conexion_Tran

            'BORRO EL PEDIDO EXISTENTE EN EL REMOTO
            unSQLInsert = "DELETE FROM productos_remito WHERE negocio_dest= ? and remito_scci = ? "
            Conexion_Remota.CommandText = unSQLInsert
            AsignarParametros(Conexion_Remota, unDestinoName, unFactID.ToString)
            Conexion_Remota.ExecuteNonQuery()

            vCantItemsPublicados = vDataTable.Rows.Count

            For Each DTrow As DataRow In vDataTable.Rows                 'RECORRO EL DATATABLE

                ' 36 columns and 36 markers. cant_recibidos receives the detail line's prod_cant,
                ' and the last three are the destination name, the publication time and the order
                ' number as text.
                unSQLInsert = "INSERT INTO productos_remito (prod_id, prod_descrip,prod_precos,iva_id,prod_pre1,prod_pre2,prod_pre3,prod_pre4,  " &
                         " prod_rent1,prod_rent2,prod_rent3,prod_rent4,prod_stock_act,rubro_id,marca_id, prov_id, prod_cod_alternativo,     " &
                         " prod_ubicacion, prod_cod_bulto, prod_cant_bulto,prod_habilitado,prod_observaciones ,prod_alerta ,prod_precio_manual,  " &
                         " usar_rentabilidad ,talle_id , color_id ,  cant_recibidos, " &
                         "  rubro_desc, marca_desc, prov_desc, talle_desc, color_desc,negocio_dest, fecha_upload, remito_scci  )  VALUES (?,?,?,?,?,?,?,?, " &
                         " ?,?,?,?,?,?,?,?,?, " &
                         " ?,?,?,?,?,?,?, " &
                         " ?,?,?,?, " &
                         " ?,?,?,?,?,?,?,? )"
                Conexion_Remota.CommandText = unSQLInsert
                AsignarParametros(Conexion_Remota,
                         DTrow("prod_id").ToString, DTrow("prod_descrip").ToString,
                         Convertir(DTrow("prod_precos")), Convertir(DTrow("iva_id")),
                         Convertir(DTrow("prod_pre1")), Convertir(DTrow("prod_pre2")), Convertir(DTrow("prod_pre3")), Convertir(DTrow("prod_pre4")),
                         Convertir(DTrow("prod_rent1")), Convertir(DTrow("prod_rent2")),
                         Convertir(DTrow("prod_rent3")), Convertir(DTrow("prod_rent4")), Convertir(DTrow("prod_stock_act")),
                         Convertir(DTrow("rubro_id")), Convertir(DTrow("marca_id")), Convertir(DTrow("prov_id")),
                         DTrow("prod_cod_alternativo").ToString, DTrow("prod_ubicacion").ToString, DTrow("prod_cod_bulto").ToString, Convertir(DTrow("prod_cant_bulto")),
                         DTrow("prod_habilitado").ToString, DTrow("prod_observaciones").ToString, DTrow("prod_alerta").ToString,
                         DTrow("prod_precio_manual").ToString, DTrow("usar_rentabilidad").ToString, Convertir(DTrow("talle_id")),
                         Convertir(DTrow("color_id")), Convertir(DTrow("prod_cant")),
                         DTrow("rubro").ToString, DTrow("marca").ToString, DTrow("prov_razsoc").ToString, DTrow("talle").ToString,
                         DTrow("color").ToString, unDestinoName, Format(vFechaPublicacion, "yyyy-MM-dd HH:mm:ss"), unFactID.ToString)
                Conexion_Remota.ExecuteNonQuery()

            Next

            vDataTable.Clear()

            unSQLInsert = "UPDATE config set fecha_ult_act = '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' "
            Conexion_Remota.CommandText = unSQLInsert
            ' Removes the 36 values left from the last insert, since this statement has no
            ' markers.
            Conexion_Remota.Parameters.Clear()
            Conexion_Remota.ExecuteNonQuery()

            vLogPedido = "Publicacion Entrega # " & unFactID.ToString & " | Destino: " & unDestino.ToString & " | Cantidad Items: " & vCantItemsPublicados.ToString

            unSQLInsert = "INSERT INTO logs_actualizaciones (tipo, usuario, host, cant_art) VALUES (?,?,?,?)"
            Conexion_Remota.CommandText = unSQLInsert
            AsignarParametros(Conexion_Remota, vLogPedido, vclass_login.NombreUsuario, vclass_login.HostUsuario, vCantItemsPublicados.ToString)
            Conexion_Remota.ExecuteNonQuery()

            ' These two local writes on CONN are not part of Conexion_Tran, so they stay in place
            ' even if the remote transaction is later rolled back.
            vMensaje = "Envio Web a " & unDestino.ToString
            unSQLInsert = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion)  VALUES(?,?,?)"
            Conexion.CommandText = unSQLInsert
            AsignarParametros(Conexion, unFactID.ToString, vclass_login.NombreUsuario, vMensaje)
            Conexion.ExecuteNonQuery()

            unSQLInsert = "UPDATE factura set estado_web = 'ENVIADO' WHERE fact_id = ?  "
            Conexion.CommandText = unSQLInsert
            AsignarParametros(Conexion, unFactID.ToString)
            Conexion.ExecuteNonQuery()

            CargoEventoLog("Publicacion de Entrega", vLogPedido)

            Conexion_Tran.Commit()
            MsgBox("Proceso Finalizado. " & vbNewLine & vbNewLine & "Se Publicaron " & vCantItemsPublicados.ToString & " Articulos", vbInformation, "SCC Profesional")

        Catch ex As Exception

            MsgBox(Err.Description)
            CargoEventoLogQuery("Conexion a BD Remota", "No se pudo conectar a BD Remota: " & inicioCentral.com_host & " - " & inicioCentral.com_host_db, Err.Description)
            Try
                ' Rolls back the remote delete and inserts. Errors from the rollback itself are
                ' ignored.
                Conexion_Tran.Rollback()
            Catch ex1 As Exception
            End Try

        End Try

    End Sub

End Module
