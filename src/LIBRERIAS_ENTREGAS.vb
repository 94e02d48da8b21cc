' Looks up delivery locations in view_destinatarios, fills combo boxes with "cod - descrip"
' labels, and moves, adds or sets each product's stock per location in productos_dep, writing
' before and after values to productos_hist. Every command uses the shared connection CONN. The
' overloads that take an OdbcTransaction attach it, so their reads and writes belong to the
' caller's transaction, and the caller must commit or roll it back. Label text picked from a combo
' is turned back into a location code by Recupero_UBICACION_ID_COMPLEX before stock is read or
' changed. The stock movers read the current stock before writing so the history rows record both
' values.
Imports Microsoft.Data.Odbc


Module LIBRERIAS_ENTREGAS


    ''' <summary>
    ''' Returns the descrip of the location whose cod equals unID, or an empty string when no row
    ''' matches. If several rows match, only the first row read is used. It runs outside any
    ''' transaction.
    ''' </summary>
    Public Function Recupero_UBICACION_DESC(ByVal unID As String) As String
        Dim SQL As String
        SQL = "SELECT descrip FROM view_destinatarios WHERE cod = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        ' ODBC binds ? markers by position, so the parameter name is only a label and the order of
        ' Add calls is what matters.
        comando.Parameters.Add(New OdbcParameter("@cod", unID))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_UBICACION_DESC = rs.GetString(0)
        Else
            Recupero_UBICACION_DESC = ""
        End If
        ' The reader is closed before returning so the shared connection is not left holding an
        ' open result set.
        rs.Close()

    End Function
    ''' <summary>
    ''' Reverses the label built by the LlenoCombo methods. The text must match concat(cod,' -
    ''' ',descrip) exactly, including the single spaces around the dash, so "12 - Central" yields
    ''' "12". Any other text yields an empty string.
    ''' </summary>
    Public Function Recupero_UBICACION_ID_COMPLEX(ByVal unaDESC As String) As String
        Dim SQL As String
        SQL = "SELECT cod FROM view_destinatarios WHERE concat(cod,' - ',descrip) = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Parameters.Add(New OdbcParameter("@desc", unaDESC))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_UBICACION_ID_COMPLEX = rs.GetString(0)
        Else
            Recupero_UBICACION_ID_COMPLEX = ""
        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Matches on descrip alone, so when two locations share a description the first row read
    ''' supplies the code.
    ''' </summary>
    Public Function Recupero_UBICACION_ID(ByVal unaDESC As String) As String
        Dim SQL As String
        SQL = "SELECT cod FROM view_destinatarios WHERE descrip = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Parameters.Add(New OdbcParameter("@desc", unaDESC))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_UBICACION_ID = rs.GetString(0)
        Else
            Recupero_UBICACION_ID = ""
        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Replaces the combo's items with the labels of locations whose prefijo is NEG and selects the
    ''' first one. The query must return at least one row, because selecting index 0 of an empty
    ''' list raises an exception.
    ''' </summary>
    Public Sub LlenoCombo_DESTINATARIOS_NEG(ByRef unCombo As ComboBox)

        Dim SQL As String

        SQL = "SELECT concat(cod,' - ',descrip)  FROM view_destinatarios where prefijo='NEG' "


        Dim comando As New OdbcCommand(SQL, CONN)
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        unCombo.Items.Clear()

        Do While rs.Read
            unCombo.Items.Add(rs.GetString(0))

        Loop
        unCombo.SelectedIndex = 0

        rs.Close()
    End Sub


    '___________________________________________________________________________________________________________
    Public Sub LlenoCombo_DESTINATARIOS_ORI(ByRef unCombo As ComboBox)

        Dim SQL As String

        ' Lists only locations with stock_env=1. It uses the same label format and first-item
        ' selection as the NEG list.
        SQL = "SELECT concat(cod,' - ',descrip)  FROM view_destinatarios where stock_env=1 "


        Dim comando As New OdbcCommand(SQL, CONN)
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        unCombo.Items.Clear()

        Do While rs.Read
            unCombo.Items.Add(rs.GetString(0))

        Loop
        unCombo.SelectedIndex = 0

        rs.Close()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub LlenoCombo_DESTINATARIOS_DES(ByRef unCombo As ComboBox)

        Dim SQL As String

        ' Lists only locations with stock_rec=1, in the same label format.
        SQL = "SELECT concat(cod,' - ',descrip)  FROM view_destinatarios where stock_rec=1 "


        Dim comando As New OdbcCommand(SQL, CONN)
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        unCombo.Items.Clear()

        Do While rs.Read
            unCombo.Items.Add(rs.GetString(0))

        Loop
        unCombo.SelectedIndex = 0

        rs.Close()
    End Sub


    Public Sub LlenoCombo_DESTINATARIOS(ByRef unCombo As ComboBox)

        Dim SQL As String

        ' Lists every location, with no filter.
        SQL = "SELECT concat(cod,' - ',descrip)  FROM view_destinatarios "


        Dim comando As New OdbcCommand(SQL, CONN)
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        unCombo.Items.Clear()

        Do While rs.Read
            unCombo.Items.Add(rs.GetString(0))

        Loop
        unCombo.SelectedIndex = 0

        rs.Close()
    End Sub
    ''' <summary>
    ''' Moves the stock of every grid row from unOrigen to unDestino. Column 0 must hold the product
    ''' id and column 2 the quantity. Both locations are plain dep_id codes, not labels. Each UPDATE
    ''' changes only an existing productos_dep row, so a product/location pair with no row is left
    ''' unchanged.
    ''' </summary>
    Public Sub MODIFICO_STOCK_ORIGEN_y_DESTINO(ByVal unOrigen As String, ByVal unDestino As String, ByVal unaEntregaNro As Double, ByVal unaGrilla As DataGridView, ByVal tran As OdbcTransaction)


        Dim SQL As String
        Dim cMD As New OdbcCommand
        Dim unCod As String
        Dim unaForm As String
        Dim unaCant As Double
        Dim unaCantActual As Double

        SQL = ""
        unaForm = ""
        cMD.Connection = CONN
        ' One command object is reused for every statement and enlisted in tran, so all the
        ' updates and history rows commit or roll back together.
        cMD.Transaction = tran
        '__________________________________________________________________________________________________________________
        For fila = 0 To unaGrilla.Rows.Count - 1 Step 1
            unCod = unaGrilla.Item(0, fila).Value
            unaCant = unaGrilla.Item(2, fila).Value
            ' The history's previous value comes from Stock_Producto, and its new value adds the
            ' moved quantity. For example, 20 before with 5 moved is logged as 20 then 25.
            unaCantActual = Stock_Producto(unCod, tran)
            Dim unaCantFinal As Double = unaCantActual + unaCant
            '_________________________________quito stock de ORIGEN 
            SQL = "UPDATE productos_dep set prod_stock_act= prod_stock_act - ? " & _
                "where prod_id= ? and dep_id= ? "
            cMD.CommandText = SQL
            ' Clearing the parameters before each statement is required: leftover positional
            ' parameters would shift every value into the wrong ? marker.
            cMD.Parameters.Clear()
            cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
            cMD.Parameters.Add(New OdbcParameter("@prod", unCod))
            cMD.Parameters.Add(New OdbcParameter("@dep", unOrigen))
            cMD.ExecuteNonQuery()

            '_________________________________agrego stock al DESTINO 
            SQL = "UPDATE productos_dep set prod_stock_act= prod_stock_act + ? " & _
                "where prod_id= ? and dep_id= ?  "
            cMD.CommandText = SQL
            cMD.Parameters.Clear()
            cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
            cMD.Parameters.Add(New OdbcParameter("@prod", unCod))
            cMD.Parameters.Add(New OdbcParameter("@dep", unDestino))
            cMD.ExecuteNonQuery()
            '__________________________________________________CARGO EL HISTORICO
            unaForm = "Envio de Stock de " & unOrigen & " a " & unDestino & " | Cantidad: " & unaCant


            SQL = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
                " VALUES (?, ?, ?, ?  " & _
                " ,?, ?) "
            cMD.CommandText = SQL
            cMD.Parameters.Clear()
            cMD.Parameters.Add(New OdbcParameter("@prod", unCod))
            cMD.Parameters.Add(New OdbcParameter("@forma", unaForm))
            ' Both stock numbers pass through Convertir before they are bound, the same way as in
            ' the other history inserts of this module.
            cMD.Parameters.Add(New OdbcParameter("@ant", Convertir(unaCantActual)))
            cMD.Parameters.Add(New OdbcParameter("@nue", Convertir(unaCantFinal)))
            cMD.Parameters.Add(New OdbcParameter("@usuario", vclass_login.NombreUsuario))
            cMD.Parameters.Add(New OdbcParameter("@host", vclass_login.HostUsuario))
            cMD.ExecuteNonQuery()
        Next 'recorro el ultimo

        unaForm = "Envio de Stock de " & unOrigen & " a " & unDestino

        'CARGO EL HISTORICODE LA FACTURA EN CAB
        cMD.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " & _
        " VALUES(?, ?,'Devolucion de Stock por Cambio de Estado')"
        ' After the loop, a single factura_hist row is written for the whole grid. It uses
        ' unaEntregaNro as fact_id, a fixed action text and the user name, with no host.
        cMD.Parameters.Clear()
        cMD.Parameters.Add(New OdbcParameter("@fact", unaEntregaNro))
        cMD.Parameters.Add(New OdbcParameter("@usuario", vclass_login.NombreUsuario))
        cMD.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Returns True when productos_dep already has a row for this prod_id and dep_id. It matches
    ''' prod_id only, unlike Stock_Producto_En_Lugar, which also accepts the alternative code. The
    ''' stock writers use it to choose between UPDATE and INSERT.
    ''' </summary>
    Public Function Existe_Producto_En_Lugar(ByVal unProd As String, ByVal unLugar As String, ByVal tran As OdbcTransaction) As Boolean
        Dim SQL As String
        SQL = "SELECT prod_id  from productos_dep WHERE prod_id = ? AND dep_id = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Transaction = tran
        comando.Parameters.Add(New OdbcParameter("@prod", unProd))
        comando.Parameters.Add(New OdbcParameter("@dep", unLugar))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then
            Existe_Producto_En_Lugar = True
        Else
            Existe_Producto_En_Lugar = False

        End If

        rs.Close()
    End Function
    '////////////////////////////////////////////////////////////////////

    Public Function Stock_Producto_En_Lugar(ByVal unProd As String, ByVal unLugarCod As String, ByVal tran As OdbcTransaction) As Double

        '2011: agrego que verifique lugar usando o el ID de destinatario o el ID complejo cod-desc

        Dim SQL As String
        ' The product may be given as either prod_id or prod_cod_alternativo, so the same value is
        ' bound twice. When no row matches, the result is 0, which callers use as the starting
        ' stock.
        SQL = "SELECT prod_stock_act  from view_productos_dep WHERE (prod_id = ? OR prod_cod_alternativo = ?) AND dep_id = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Transaction = tran
        comando.Parameters.Add(New OdbcParameter("@prod", unProd))
        comando.Parameters.Add(New OdbcParameter("@alt", unProd))
        comando.Parameters.Add(New OdbcParameter("@dep", unLugarCod))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then
            Stock_Producto_En_Lugar = rs.GetDouble(0)
        Else
            Stock_Producto_En_Lugar = 0
        End If

        rs.Close()
    End Function
    ''' <summary>
    ''' Performs the same lookup as the overload above, but outside any transaction, so it cannot
    ''' see writes a caller has not yet committed.
    ''' </summary>
    Public Function Stock_Producto_En_Lugar(ByVal unProd As String, ByVal unLugarCod As String) As Double
        '2011: agrego que verifique lugar usando o el ID de destinatario o el ID complejo cod-desc
        Dim SQL As String
        SQL = "SELECT prod_stock_act  from view_productos_dep WHERE  (prod_id = ? OR prod_cod_alternativo = ?)  AND dep_id = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Parameters.Add(New OdbcParameter("@prod", unProd))
        comando.Parameters.Add(New OdbcParameter("@alt", unProd))
        comando.Parameters.Add(New OdbcParameter("@dep", unLugarCod))

        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then
            Stock_Producto_En_Lugar = rs.GetDouble(0)
        Else
            Stock_Producto_En_Lugar = 0
        End If

        rs.Close()
    End Function
    ''' <summary>
    ''' Transaction-bound copy of the description lookup. Enlisting the command in tran lets it run
    ''' on CONN while the caller's transaction is open.
    ''' </summary>
    Public Function Recupero_UBICACION_DESC(ByVal unID As String, ByVal tran As OdbcTransaction) As String
        Dim SQL As String
        SQL = "SELECT descrip FROM view_destinatarios WHERE cod = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Transaction = tran
        comando.Parameters.Add(New OdbcParameter("@cod", unID))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_UBICACION_DESC = rs.GetString(0)
        Else
            Recupero_UBICACION_DESC = ""
        End If
        rs.Close()

    End Function
    ''' <summary>
    ''' Transaction-bound label-to-code lookup. It is used by the movers and loaders below to turn
    ''' combo text into the dep_id that productos_dep uses.
    ''' </summary>
    Public Function Recupero_UBICACION_ID_COMPLEX(ByVal unaDESC As String, ByVal tran As OdbcTransaction) As String
        Dim SQL As String
        SQL = "SELECT cod FROM view_destinatarios WHERE concat(cod,' - ',descrip) = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Transaction = tran
        comando.Parameters.Add(New OdbcParameter("@desc", unaDESC))
        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_UBICACION_ID_COMPLEX = rs.GetString(0)
        Else
            Recupero_UBICACION_ID_COMPLEX = ""
        End If
        rs.Close()

    End Function
    ''' <summary>
    ''' This overload takes a "cod - descrip" label, despite the parameter name. It returns
    ''' stock_cont as text, or an empty string when no location matches.
    ''' </summary>
    Public Function Controla_Stock_Dependencia(ByVal codDep As String) As String

        Dim SQL As String
        SQL = "SELECT  stock_cont FROM view_destinatarios WHERE concat(cod,' - ',descrip) = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Parameters.Add(New OdbcParameter("@dep", codDep))

        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Controla_Stock_Dependencia = rs.GetString(0)
        Else
            Controla_Stock_Dependencia = ""
        End If
        rs.Close()

    End Function
    ''' <summary>
    ''' This overload takes a plain cod, not a label. It returns "0" when nothing matches, so a
    ''' caller's "= 1" check fails and that location's stock is not touched.
    ''' </summary>
    Public Function Controla_Stock_Dependencia(ByVal codDep As String, ByVal tran As OdbcTransaction) As String

        Dim SQL As String
        SQL = "SELECT  stock_cont FROM view_destinatarios WHERE cod = ? "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Transaction = tran
        comando.Parameters.Add(New OdbcParameter("@dep", codDep))

        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Controla_Stock_Dependencia = rs.GetString(0)
        Else
            Controla_Stock_Dependencia = "0"
        End If
        rs.Close()

    End Function
    '__________________________________________________________------------------------------
    Public Sub ENTREGA_DE_UN_PRODUCTO_ORIGEN_to_DESTINO(ByVal unDestino As String, ByVal unOrigen As String, ByVal unaEntregaNro As Double, ByVal unProdID As String, ByVal unaCant As Double, ByVal tran As OdbcTransaction)

        '2012
        Dim SQL As String
        Dim cMD As New OdbcCommand
        Dim unaForm As String
        Dim unOrigenID As String
        Dim unDestinoID As String
        SQL = ""
        unaForm = ""
        unOrigenID = ""
        unDestinoID = ""
        '-------------------------------RECUPERO ID DE TERMINAL--------------------------------------------
        unOrigenID = Recupero_UBICACION_ID_COMPLEX(unOrigen, tran)
        unDestinoID = Recupero_UBICACION_ID_COMPLEX(unDestino, tran)


        '-------------------------------------
        Dim unStockAntOri As Double = Stock_Producto_En_Lugar(unProdID, unOrigenID, tran) 'RECUPERO EL STOCK antes
        ' Both stocks are read before any write, so the history gets the real previous values. For
        ' example, origin 10, destination 2 and quantity 3 are logged as 10 then 7 and 2 then 5.
        Dim unStockNueOri As Double = unStockAntOri - unaCant

        Dim unStockAntDes As Double = Stock_Producto_En_Lugar(unProdID, unDestinoID, tran) 'RECUPERO EL STOCK actual
        Dim unStockNueDest As Double = unStockAntDes + unaCant  ' le sumo lo que me esta ingresando

        '-------------------------------------------------------------------
        If Controla_Stock_Dependencia(unOrigenID, tran) = 1 Then 'salgo de holanda entonces chequeo si controla
            ' Each side is changed and logged only when its stock_cont equals 1. A move from a
            ' controlled location to an uncontrolled one therefore only decreases the origin, and
            ' the reverse move only increases the destination.
            RESTO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR(unOrigenID, unProdID, unaCant, tran)
            unaForm = "Envio de Stock a " & unDestino & " |  Cantidad: " & unaCant.ToString
            CargoLogProductoHistorico(unProdID, unaForm, unStockAntOri, unStockNueOri, vclass_login.NombreUsuario, tran)
        End If
        If Controla_Stock_Dependencia(unDestinoID, tran) = 1 Then 'entro al lugar entonces me fijo si controla
            ' The destination uses SUMO, which creates the productos_dep row when the product is
            ' not yet stocked there.
            SUMO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR(unDestinoID, unProdID, unaCant, tran)
            unaForm = "Recepcion de Stock desde " & unOrigen & " |  Cantidad: " & unaCant.ToString
            CargoLogProductoHistorico(unProdID, unaForm, unStockAntDes, unStockNueDest, vclass_login.NombreUsuario, tran)
        End If


    End Sub
    ''' <summary>
    ''' Performs the same lookups, stock_cont checks, writes and history lines as
    ''' ENTREGA_DE_UN_PRODUCTO_ORIGEN_to_DESTINO. The only difference is that the destination's new
    ''' history value is computed inline.
    ''' </summary>
    Public Sub RECIBO_DE_UN_PRODUCTO_ORIGEN_to_DESTINO(ByVal unDestino As String, ByVal unOrigen As String, ByVal unaEntregaNro As Double, ByVal unProdID As String, ByVal unaCant As Double, ByVal tran As OdbcTransaction)

        '2012
        Dim SQL As String
        Dim cMD As New OdbcCommand
        Dim unaForm As String
        Dim unOrigenID As String
        Dim unDestinoID As String
        SQL = ""
        unaForm = ""
        unOrigenID = ""
        unDestinoID = ""
        '-------------------------------RECUPERO ID DE TERMINAL--------------------------------------------
        unOrigenID = Recupero_UBICACION_ID_COMPLEX(unOrigen, tran)
        unDestinoID = Recupero_UBICACION_ID_COMPLEX(unDestino, tran)


        '-------------------------------------
        Dim unStockAntOri As Double = Stock_Producto_En_Lugar(unProdID, unOrigenID, tran) 'RECUPERO EL STOCK antes
        Dim unStockNueOri As Double = unStockAntOri - unaCant
        Dim unStockAntDes As Double = Stock_Producto_En_Lugar(unProdID, unDestinoID, tran)

        '-------------------------------------------------------------------
        If Controla_Stock_Dependencia(unOrigenID, tran) = 1 Then 'salgo de holanda entonces chequeo si controla
            RESTO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR(unOrigenID, unProdID, unaCant, tran)
            unaForm = "Envio de Stock a " & unDestino & " |  Cantidad: " & unaCant.ToString
            CargoLogProductoHistorico(unProdID, unaForm, unStockAntOri, unStockNueOri, vclass_login.NombreUsuario, tran)
        End If
        If Controla_Stock_Dependencia(unDestinoID, tran) = 1 Then 'entro al lugar entonces me fijo si controla
            SUMO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR(unDestinoID, unProdID, unaCant, tran)
            unaForm = "Recepcion de Stock desde " & unOrigen & " |  Cantidad: " & unaCant.ToString
            ' The logged new value is the destination stock read earlier plus the quantity, for
            ' example 2 + 3 = 5.
            CargoLogProductoHistorico(unProdID, unaForm, unStockAntDes, unStockAntDes + unaCant, vclass_login.NombreUsuario, tran)
        End If


    End Sub


    ''' <summary>
    ''' Subtracts unaCant directly in SQL from an existing row. When the pair has no row, nothing
    ''' changes and no row is created. Callers write the history themselves.
    ''' </summary>
    Public Sub RESTO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR(ByVal unLugarID As String, ByVal unProdID As String, ByVal unaCant As Double, ByVal tran As OdbcTransaction)

        Dim SQL As String
        Dim cMD As New OdbcCommand
        SQL = ""

        cMD.Connection = CONN
        cMD.Transaction = tran
        '-------------------------------quito stock del LUGAR 
        SQL = "UPDATE productos_dep set prod_stock_act= prod_stock_act - ? " & _
            "where prod_id= ? and dep_id= ? "
        cMD.CommandText = SQL
        cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
        cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
        cMD.Parameters.Add(New OdbcParameter("@dep", unLugarID))
        cMD.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Adds unaCant in SQL when the row exists. Otherwise it inserts a row with unaCant as the
    ''' first stock. For example, 10 plus 3 becomes 13, and an absent pair becomes 3.
    ''' </summary>
    Public Sub SUMO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR(ByVal unLugarID As String, ByVal unProdID As String, ByVal unaCant As Double, ByVal tran As OdbcTransaction)

        Dim SQL As String
        Dim cMD As New OdbcCommand
        SQL = ""

        cMD.Connection = CONN
        cMD.Transaction = tran
        '-------------------------------agrego stock a ORIGEN ( segun existencia o NO del producto)
        If Existe_Producto_En_Lugar(unProdID, unLugarID, tran) = True Then
            SQL = "UPDATE productos_dep set prod_stock_act= prod_stock_act + ? " &
                "where prod_id= ? and dep_id= ? "
            cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
            cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
            cMD.Parameters.Add(New OdbcParameter("@dep", unLugarID))

        Else
            ' The parameters are added in a different order from the UPDATE branch because the
            ' INSERT lists prod_id, dep_id and then the stock, and the ? markers bind by position.
            SQL = "INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) " & _
                  "VALUES (?, ?,?)  "
            cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
            cMD.Parameters.Add(New OdbcParameter("@dep", unLugarID))
            cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
        End If
        ' The statement text is set only after the branch is chosen, so it always matches the
        ' parameters that branch added.
        cMD.CommandText = SQL
        cMD.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The place argument is "cod - descrip" text. When the row exists, the stored stock is
    ''' replaced by the imported quantity; otherwise the quantity becomes the first stock. History
    ''' records the stock read before and the imported quantity.
    ''' </summary>
    Public Sub AGREGO_STOCK_DE_UN_PRODUCTO_A_UN_ORIGEN(ByVal unOrigen As String, ByVal unProdID As String, ByVal unaCant As Double, ByVal tran As OdbcTransaction)

        '2012
        Dim SQL As String
        Dim cMD As New OdbcCommand
        Dim unaForm As String
        Dim unOrigenID As String
        SQL = ""
        unaForm = ""
        unOrigenID = ""
        cMD.Connection = CONN
        cMD.Transaction = tran
        '-------------------------------RECUPERO ID DE TERMINAL--------------------------------------------
        unOrigenID = Recupero_UBICACION_ID_COMPLEX(unOrigen, tran)

        '-------------------------------------
        Dim unStockAnt As Double = Stock_Producto_En_Lugar(unProdID, unOrigenID, tran) 'RECUPERO EL STOCK antes
        ' The new value is the imported quantity itself, not a sum. For example, a stored 8 with
        ' an import of 5 sets the stock to 5 and logs 8 then 5.
        Dim unStockNue As Double = unaCant

        '-------------------------------agrego stock a ORIGEN ( segun existencia o NO del producto)
        If Existe_Producto_En_Lugar(unProdID, unOrigenID, tran) = True Then
            SQL = "UPDATE productos_dep set prod_stock_act=  ? " & _
                  "where prod_id= ? and dep_id= ? "
            cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
            cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
            cMD.Parameters.Add(New OdbcParameter("@dep", unOrigenID))

        Else
            SQL = "INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) " & _
                  "VALUES (?, ?,?)  "
            cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
            cMD.Parameters.Add(New OdbcParameter("@dep", unOrigenID))
            cMD.Parameters.Add(New OdbcParameter("@cant", unaCant))
        End If
        cMD.CommandText = SQL
        cMD.ExecuteNonQuery()


        '-------------------------------------------------------------------
        unaForm = "Importacion de Producto desde XLS " & unOrigen & "  | Cantidad: " & unaCant.ToString

        SQL = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
            " VALUES (?, ?, ?, ?  " & _
            " ,?, ?) "
        cMD.CommandText = SQL
        ' Clearing is required before the history insert, because the three parameters from the
        ' stock statement are still attached.
        cMD.Parameters.Clear()
        cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
        cMD.Parameters.Add(New OdbcParameter("@forma", unaForm))
        cMD.Parameters.Add(New OdbcParameter("@ant", Convertir(unStockAnt)))
        cMD.Parameters.Add(New OdbcParameter("@nue", Convertir(unStockNue)))
        cMD.Parameters.Add(New OdbcParameter("@usuario", vclass_login.NombreUsuario))
        cMD.Parameters.Add(New OdbcParameter("@host", vclass_login.HostUsuario))
        cMD.ExecuteNonQuery()


    End Sub

    ''' <summary>
    ''' Takes a "cod - descrip" label and returns that location's dir. It returns the literal "s/d"
    ''' when no location matches.
    ''' </summary>
    Public Function Recupero_Cliente_Direccion(ByVal clie_id As String) As String
        Dim SQL As String

        SQL = "SELECT dir FROM view_destinatarios WHERE concat(cod,' - ',descrip) = ? "

        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Parameters.Add(New OdbcParameter("@clie", clie_id))

        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_Cliente_Direccion = rs.GetString(0)
        Else
            Recupero_Cliente_Direccion = "s/d"
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Takes a "cod - descrip" label and returns the loc column, or an empty string when no
    ''' location matches.
    ''' </summary>
    Public Function Recupero_Cliente_Localidad(ByVal clie_id As String) As String
        Dim SQL As String
        SQL = "SELECT loc as localidad FROM view_destinatarios " & _
          " WHERE concat(cod,' - ',descrip) = ?  "
        Dim comando As New OdbcCommand(SQL, CONN)
        comando.Parameters.Add(New OdbcParameter("@clie", clie_id))

        Dim rs As OdbcDataReader
        rs = comando.ExecuteReader
        If rs.Read() Then

            Recupero_Cliente_Localidad = rs.GetString(0)

        Else
            Recupero_Cliente_Localidad = ""

        End If
        rs.Close()

    End Function

    ''' <summary>
    ''' Adds a purchased quantity to a location given as a label. The total is computed here from
    ''' the stock read and then written as an absolute value. For example, 8 + 5 writes 13. With no
    ''' row, the read gives 0, so a new row starts at 5.
    ''' </summary>
    Public Sub AGREGO_STOCK_DE_UN_PROVEEDOR_A_UN_ORIGEN(ByVal unOrigen As String, ByVal unProdID As String, ByVal unaCant As Double, ByVal tran As OdbcTransaction, ByVal unProv As String)

        '2012
        Dim SQL As String
        Dim cMD As New OdbcCommand
        Dim unaForm As String
        Dim unOrigenID As String
        SQL = ""
        unaForm = ""
        unOrigenID = ""
        cMD.Connection = CONN
        cMD.Transaction = tran
        '-------------------------------RECUPERO ID DE TERMINAL--------------------------------------------
        unOrigenID = Recupero_UBICACION_ID_COMPLEX(unOrigen, tran)

        '-------------------------------------
        Dim unStockAnt As Double = Stock_Producto_En_Lugar(unProdID, unOrigenID, tran) 'RECUPERO EL STOCK antes
        ' The sum is taken before the existence check, so the same unStockNue feeds both the
        ' stored value and the history row.
        Dim unStockNue As Double = unStockAnt + unaCant

        '-------------------------------agrego stock a ORIGEN ( segun existencia o NO del producto)
        If Existe_Producto_En_Lugar(unProdID, unOrigenID, tran) = True Then
            SQL = "UPDATE productos_dep set prod_stock_act=  ? " & _
                  "where prod_id= ? and dep_id= ? "
            ' Unlike SUMO_STOCK_DE_UN_PRODUCTO_A_UN_LUGAR, the UPDATE binds the precomputed total
            ' rather than adding in SQL.
            cMD.Parameters.Add(New OdbcParameter("@cant", unStockNue))
            cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
            cMD.Parameters.Add(New OdbcParameter("@dep", unOrigenID))

        Else
            SQL = "INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) " & _
                  "VALUES (?, ?,?)  "
            cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
            cMD.Parameters.Add(New OdbcParameter("@dep", unOrigenID))
            cMD.Parameters.Add(New OdbcParameter("@cant", unStockNue))
        End If
        cMD.CommandText = SQL
        cMD.ExecuteNonQuery()


        '-------------------------------------------------------------------

        unaForm = "Compra a Proveedor " & unProv & " | Destino: " & unOrigen & "  | Cantidad: " & unaCant.ToString

        SQL = " INSERT INTO productos_hist (prod_id, forma_act,stock_ant, stock_nue, usuario, host) " & _
            " VALUES (?, ?, ?, ?  " & _
            " ,?, ?) "
        cMD.CommandText = SQL
        ' The three stock-statement parameters are cleared so the six history values bind to their
        ' own markers in order.
        cMD.Parameters.Clear()
        cMD.Parameters.Add(New OdbcParameter("@prod", unProdID))
        cMD.Parameters.Add(New OdbcParameter("@forma", unaForm))
        cMD.Parameters.Add(New OdbcParameter("@ant", Convertir(unStockAnt)))
        cMD.Parameters.Add(New OdbcParameter("@nue", Convertir(unStockNue)))
        cMD.Parameters.Add(New OdbcParameter("@usuario", vclass_login.NombreUsuario))
        cMD.Parameters.Add(New OdbcParameter("@host", vclass_login.HostUsuario))
        cMD.ExecuteNonQuery()


    End Sub


End Module
