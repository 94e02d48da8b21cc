' Loads one product from view_productos by matching a code against its id, bulk code or
' alternative code, and caches every column in private fields that the public properties read and
' write. The constructor must run first, since it sets the stored code that every other query
' uses. Each query runs on CONN, which is not declared here and is reached through the import, and
' each closes its reader before returning. The quantity-sold, supplier-price and total-stock
' methods query the database on every call. The properties only touch the cached fields and never
' write anything back to the database.
Imports LanteVia.class_ConexionODBC


Public Class Productos_CLASS


#Region "Declaraciones de Variables"
    ''' <summary>
    ''' The prod_id read into tcod when a row is found, else the code exactly as passed to the
    ''' constructor. Every later query filters prod_id by this value.
    ''' </summary>
    Dim CODIGO As String

    ''' <summary>
    ''' These fields are filled only by the constructor when a row is found. If no row matches, they
    ''' keep their defaults (Nothing for strings, 0 for numbers, False for booleans), and the
    ''' properties return those.
    ''' </summary>
    Dim tcod As String
    Dim tdes As String
    Dim tprecos As Double
    Dim civa As String
    Dim tiva As Double
    Dim tpre1 As Double
    Dim tpre2 As Double
    Dim tpre3 As Double
    Dim tpre4 As Double

    Dim tren1 As Double
    Dim tren2 As Double
    Dim tren3 As Double
    Dim tren4 As Double
    ''' <summary>
    ''' Starts equal to prod_pre1 and changes afterwards only through the precio_utilizado property.
    ''' </summary>
    Dim tprecio_utilizado As Double


    Dim tstoact As Double
    Dim tstocri As Double
    Dim tstoped As Double
    Dim crub As String
    Dim trub As Integer
    Dim cmar As String
    Dim tmar As Integer

    Dim ttalle As Integer
    Dim ctalle As String
    Dim tcolor As Integer
    Dim ccolor As String


    Dim tcodalt As String
    Dim tubi As String
    Dim tcodbul As String
    Dim tcanbul As Double
    Dim cprov As String
    Dim tprov As Integer
    Dim tobs As String
    ''' <summary>
    ''' Flags converted from SI/NO-style text by the constructor. Any text other than exactly SI,
    ''' including NULL, ends up False.
    ''' </summary>
    Dim thab As Boolean
    Dim taler As Boolean
    Dim tpreman As Boolean
    Dim usa_rent As Boolean

    Dim sub_id As Integer
    Dim sub_desc As String

    Dim sub3_id As Integer
    Dim sub3_desc As String

    Dim tweb As String


#End Region

    ''' <summary>
    ''' Runs the lookup immediately, so CONN must already be usable when the object is created. A
    ''' Nothing code is sent as an empty string, but CODIGO stays Nothing if no row matches.
    ''' </summary>
    Public Sub New(ByVal unCodigo As String)
        Me.CODIGO = unCodigo
        Dim CMD As System.Data.Odbc.OdbcCommand
        Dim DR As System.Data.Odbc.OdbcDataReader
        Dim ssql As String


        ' The same code is compared against three columns. If several rows match (for example, one
        ' product's bulk code equals another's id), only the first row the reader returns is used,
        ' and the query has no ORDER BY to fix which one that is.
        ssql = "SELECT * FROM view_productos WHERE prod_id = ? OR prod_cod_bulto= ? or prod_cod_alternativo =? "

        CMD = New System.Data.Odbc.OdbcCommand(ssql, CONN)
        ' ODBC binds ? markers by position, not by parameter name. These three Add calls must stay
        ' in the same order as the three markers.
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", If(unCodigo, "")))
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_cod_bulto", If(unCodigo, "")))
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_cod_alternativo", If(unCodigo, "")))
        DR = CMD.ExecuteReader


        ' The Try starts after ExecuteReader, so a failing query throws before any reader exists.
        ' The Finally still closes the reader when a conversion throws partway through the row,
        ' and that exception then propagates out of New.
        Try
        If DR.Read Then
            ' Numeric fields are read as text and converted back implicitly. A NULL in most numeric
            ' columns becomes an empty string, and converting that to Double or Integer throws
            ' InvalidCastException.
            tcod = Convert.ToString(DR!prod_id)
            ' Example: passing a bulk code that matches a row's prod_cod_bulto makes CODIGO that
            ' row's prod_id. Stock_TOTAL and the supplier queries then filter by the id, not by
            ' the bulk code.
            Me.CODIGO = tcod
            tdes = Convert.ToString(DR!prod_descrip)
            tprecos = (Convert.ToString(DR!prod_precos))
            tpre1 = (Convert.ToString(DR!prod_pre1))
            ' Read from the same column as tpre1, so the price in use defaults to price 1.
            tprecio_utilizado = (Convert.ToString(DR!prod_pre1))
            tpre2 = (Convert.ToString(DR!prod_pre2))
            tpre3 = (Convert.ToString(DR!prod_pre3))
            tpre4 = (Convert.ToString(DR!prod_pre4))

            tren1 = (Convert.ToString(DR!prod_rent1))
            tren2 = (Convert.ToString(DR!prod_rent2))
            tren3 = (Convert.ToString(DR!prod_rent3))
            tren4 = (Convert.ToString(DR!prod_rent4))

            civa = Convert.ToString(DR!iva)
            tiva = Convert.ToString(DR!iva_valor)
            tstoact = Convert.ToString(DR!prod_stock_act)
            tstocri = Convert.ToString(DR!prod_stock_cri)
            tstoped = Convert.ToString(DR!prod_stock_ped)
            crub = Convert.ToString(DR!rubro)
            trub = Convert.ToString(DR!rubro_id)
            cmar = Convert.ToString(DR!marca)
            tmar = Convert.ToString(DR!marca_id)
            cprov = Convert.ToString(DR!prov_razsoc)
            tprov = Convert.ToString(DR!prov_id)
            tcodalt = Convert.ToString(DR!prod_cod_alternativo)
            tubi = Convert.ToString(DR!prod_ubicacion)
            tcodbul = Convert.ToString(DR!prod_cod_bulto)
            ' This column and the two subcategory ids have a NULL check: NULL becomes 0.
            tcanbul = IIf(DR!prod_cant_bulto Is DBNull.Value, 0, DR!prod_cant_bulto)
            tobs = Convert.ToString(DR!prod_observaciones)
            ctalle = Convert.ToString(DR!talle)
            ttalle = Convert.ToString(DR!talle_id)
            ccolor = Convert.ToString(DR!color)
            tcolor = Convert.ToString(DR!color_id)
            ' Only the exact text SI gives True. NULL becomes empty text and gives False.
            thab = IIf(Convert.ToString(DR!prod_habilitado) = "SI", True, False)
            taler = IIf(Convert.ToString(DR!prod_alerta) = "SI", True, False)
            tpreman = IIf(Convert.ToString(DR!prod_precio_manual) = "SI", True, False)
            usa_rent = IIf(Convert.ToString(DR!usar_rentabilidad) = "SI", True, False)
            ' Kept as the raw column text, unlike the four SI flags above, which are turned into
            ' booleans.
            tweb = Convert.ToString(DR!envio_web)

            sub_id = IIf(DR!subrubro_id Is DBNull.Value, 0, DR!subrubro_id)
            sub_desc = Convert.ToString(DR!subrubro_desc)

            sub3_id = IIf(DR!subrubro3_id Is DBNull.Value, 0, DR!subrubro3_id)
            sub3_desc = Convert.ToString(DR!subrubro3_desc)

        End If
        Finally
        DR.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Asks the database function f_cantidad_vendida for a figure using the current CODIGO and the
    ''' given number of days. Returns 0 when no row comes back.
    ''' </summary>
    Public Function CantidadVendida(ByVal dias As Integer) As Integer
        Dim Result As Integer
        Dim CMD As System.Data.Odbc.OdbcCommand
        Dim DR As System.Data.Odbc.OdbcDataReader
        Dim ssql As String



        ' dias is an Integer, so the concatenated text is only digits with an optional minus sign.
        ' For example, 30 gives SELECT f_cantidad_vendida(?, 30); the product id still goes
        ' through the ? parameter.
        ssql = "SELECT f_cantidad_vendida(?, " & dias & ") as cant_vend  "

        CMD = New System.Data.Odbc.OdbcCommand(ssql, CONN)
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", If(CODIGO, "")))
        DR = CMD.ExecuteReader

        If DR.Read Then
            ' The value goes through text into an Integer. A NULL result becomes an empty string,
            ' and that conversion throws InvalidCastException.
            Result = Convert.ToString(DR!cant_vend)
        End If
        DR.Close()
        Return Result
    End Function

    ''' <summary>
    ''' Returns the lowest purchase cost recorded for this product, as cost (supplier) date with the
    ''' date formatted dd/mm/yyyy by MySQL's DATE_FORMAT. Returns the fixed no-data text when there
    ''' is no purchase line.
    ''' </summary>
    Public Function ProveedorMejorPrecio() As String
        Dim ssql As String
        Dim CMD As System.Data.Odbc.OdbcCommand
        Dim DR As System.Data.Odbc.OdbcDataReader

        ' Inner joins drop purchase lines whose purchase, product or supplier row is missing.
        ' Among equal costs, the most recent purchase wins.
        ssql = "SELECT  c.prod_precio as Costo, prov_razsoc as Proveedor, DATE_FORMAT(compra_fecha,'%d/%m/%Y') as fecha FROM compras_det c INNER JOIN productos p ON c.prod_id = p.prod_id INNER JOIN compras cc ON cc.compra_id = c.compra_id INNER JOIN proveedores pp ON cc.prov_id = pp.prov_id where c.prod_id = ? order by costo asc, compra_fecha desc limit 1 "
        CMD = New System.Data.Odbc.OdbcCommand(ssql, CONN)
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", If(Me.CODIGO, "")))
        Dim r As String = "No hay datos disponibles"
        DR = CMD.ExecuteReader
        If DR.Read Then
            r = Convert.ToString(DR!Costo) & " (" & Convert.ToString(DR!Proveedor) & ") " & Convert.ToString(DR!fecha)

        End If
        DR.Close()
        Return r
    End Function
    ''' <summary>
    ''' Same as ProveedorMejorPrecio, but orders by cost descending, so the highest cost is
    ''' returned. Ties again go to the latest purchase date.
    ''' </summary>
    Public Function ProveedorPeorPrecio() As String
        Dim ssql As String
        Dim CMD As System.Data.Odbc.OdbcCommand
        Dim DR As System.Data.Odbc.OdbcDataReader

        ssql = "SELECT  c.prod_precio as Costo, prov_razsoc as Proveedor, DATE_FORMAT(compra_fecha,'%d/%m/%Y') as fecha FROM compras_det c INNER JOIN productos p ON c.prod_id = p.prod_id INNER JOIN compras cc ON cc.compra_id = c.compra_id INNER JOIN proveedores pp ON cc.prov_id = pp.prov_id where c.prod_id = ? order by costo desc, compra_fecha desc limit 1 "
        CMD = New System.Data.Odbc.OdbcCommand(ssql, CONN)
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", If(Me.CODIGO, "")))
        Dim r As String = "No hay datos disponibles"
        DR = CMD.ExecuteReader
        If DR.Read Then
            r = Convert.ToString(DR!Costo) & " (" & Convert.ToString(DR!Proveedor) & ") " & Convert.ToString(DR!fecha)

        End If
        DR.Close()
        Return r
    End Function
    ''' <summary>
    ''' Returns the most recent purchase line regardless of cost, in the same cost (supplier) date
    ''' format. Several lines on the same date have no further ordering, so which one appears is not
    ''' fixed by the query.
    ''' </summary>
    Public Function ProveedorUltimoPrecio() As String
        Dim ssql As String
        Dim CMD As System.Data.Odbc.OdbcCommand
        Dim DR As System.Data.Odbc.OdbcDataReader

        ssql = "SELECT  c.prod_precio as Costo, prov_razsoc as Proveedor, DATE_FORMAT(compra_fecha,'%d/%m/%Y') as fecha FROM compras_det c INNER JOIN productos p ON c.prod_id = p.prod_id INNER JOIN compras cc ON cc.compra_id = c.compra_id INNER JOIN proveedores pp ON cc.prov_id = pp.prov_id where c.prod_id = ? order by  compra_fecha desc limit 1 "
        CMD = New System.Data.Odbc.OdbcCommand(ssql, CONN)
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", If(Me.CODIGO, "")))
        Dim r As String = "No hay datos disponibles"
        DR = CMD.ExecuteReader
        If DR.Read Then
            r = Convert.ToString(DR!Costo) & " (" & Convert.ToString(DR!Proveedor) & ") " & Convert.ToString(DR!fecha)

        End If
        DR.Close()
        Return r
    End Function

    ''' <summary>
    ''' Adds up prod_stock_act over every productos_dep row for CODIGO on each call. The result can
    ''' differ from stock_actual_producto, which is cached from the view at construction.
    ''' </summary>
    Public Function Stock_TOTAL() As Double
        Dim ssql As String
        Dim CMD As System.Data.Odbc.OdbcCommand
        Dim DR As System.Data.Odbc.OdbcDataReader

        ssql = "SELECT sum(prod_stock_act) as StockTotal FROM productos_dep p where prod_id =?  "
        CMD = New System.Data.Odbc.OdbcCommand(ssql, CONN)
        CMD.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", If(Me.CODIGO, "")))
        DR = CMD.ExecuteReader
        If DR.Read Then
            ' SUM over zero rows still returns one row holding NULL, so a product with no
            ' productos_dep rows reaches this check and yields 0. The outer Else covers a reader
            ' that returns no row at all.
            If Not IsDBNull(DR!StockTotal) Then
                ' The result is assigned to the function name, which is how this function returns
                ' its value; there is no Return statement.
                Stock_TOTAL = Convert.ToDouble(DR!StockTotal)
            Else
                Stock_TOTAL = 0
            End If
        Else
            Stock_TOTAL = 0
        End If
        DR.Close()
    End Function
    '___________________________________________________________setters and getters

    Public Property envio_web() As String
        Set(ByVal value As String)
            tweb = value
        End Set
        Get
            Return tweb
        End Get
    End Property

    ''' <summary>
    ''' Setting this changes only tcod, not CODIGO. The query methods keep using the id found by the
    ''' constructor.
    ''' </summary>
    Public Property codigo_producto() As String
        Set(ByVal value As String)
            tcod = value
        End Set
        Get
            Return tcod
        End Get
    End Property

    Public Property descrip_producto() As String
        Set(ByVal value As String)
            tdes = value
        End Set
        Get
            Return tdes
        End Get
    End Property

    ''' <summary>
    ''' Declared As String over a Double field. The setter converts the text implicitly and throws
    ''' InvalidCastException for non-numeric text; the getter returns the number as text. The price,
    ''' margin, IVA-value and stock properties below follow the same pattern.
    ''' </summary>
    Public Property precosto_producto() As String
        Set(ByVal value As String)
            tprecos = value
        End Set
        Get
            Return tprecos
        End Get
    End Property

    Public Property precio1_producto() As String
        Set(ByVal value As String)
            tpre1 = value
        End Set
        Get
            Return tpre1
        End Get
    End Property

    Public Property precio2_producto() As String
        Set(ByVal value As String)
            tpre2 = value
        End Set
        Get
            Return tpre2
        End Get
    End Property

    Public Property precio3_producto() As String
        Set(ByVal value As String)
            tpre3 = value
        End Set
        Get
            Return tpre3
        End Get
    End Property

    Public Property precio4_producto() As String
        Set(ByVal value As String)
            tpre4 = value
        End Set
        Get
            Return tpre4
        End Get
    End Property

    Public Property rentabilidad1_producto() As String
        Set(ByVal value As String)
            tren1 = value
        End Set
        Get
            Return tren1
        End Get
    End Property

    Public Property rentabilidad2_producto() As String
        Set(ByVal value As String)
            tren2 = value
        End Set
        Get
            Return tren2
        End Get
    End Property

    Public Property rentabilidad3_producto() As String
        Set(ByVal value As String)
            tren3 = value
        End Set
        Get
            Return tren3
        End Get
    End Property

    Public Property rentabilidad4_producto() As String
        Set(ByVal value As String)
            tren4 = value
        End Set
        Get
            Return tren4
        End Get
    End Property

    Public Property iva_desc_producto() As String
        Set(ByVal value As String)
            civa = value
        End Set
        Get
            Return civa
        End Get
    End Property

    ''' <summary>
    ''' The text from the iva column is in iva_desc_producto; this property exposes the numeric
    ''' iva_valor column, converted to text.
    ''' </summary>
    Public Property iva_valor_producto() As String
        Set(ByVal value As String)
            tiva = value
        End Set
        Get
            Return tiva
        End Get
    End Property

    ''' <summary>
    ''' Holds the prod_stock_act value read from view_productos when the object was built. It is not
    ''' refreshed afterwards.
    ''' </summary>
    Public Property stock_actual_producto() As String
        Set(ByVal value As String)
            tstoact = value
        End Set
        Get
            Return tstoact
        End Get
    End Property

    Public Property stock_critico_producto() As String
        Set(ByVal value As String)
            tstocri = value
        End Set
        Get
            Return tstocri
        End Get
    End Property

    Public Property stock_pedido_producto() As String
        Set(ByVal value As String)
            tstoped = value
        End Set
        Get
            Return tstoped
        End Get
    End Property

    Public Property rubro_desc_producto() As String
        Set(ByVal value As String)
            crub = value
        End Set
        Get
            Return crub
        End Get
    End Property

    ''' <summary>
    ''' String over an Integer field. Text with decimals is rounded on the way in, and empty text
    ''' throws. The marca, proveedor and subrubro id properties behave the same way.
    ''' </summary>
    Public Property rubro_id_producto() As String
        Set(ByVal value As String)
            trub = value
        End Set
        Get
            Return trub
        End Get
    End Property

    Public Property marca_desc_producto() As String
        Set(ByVal value As String)
            cmar = value
        End Set
        Get
            Return cmar
        End Get
    End Property

    Public Property marca_id_producto() As String
        Set(ByVal value As String)
            tmar = value
        End Set
        Get
            Return tmar
        End Get
    End Property

    Public Property proveedor_desc_producto() As String
        Set(ByVal value As String)
            cprov = value
        End Set
        Get
            Return cprov
        End Get
    End Property

    Public Property proveedor_id_producto() As String
        Set(ByVal value As String)
            tprov = value
        End Set
        Get
            Return tprov
        End Get
    End Property

    Public Property codigo_alternativo_producto() As String
        Set(ByVal value As String)
            tcodalt = value
        End Set
        Get
            Return tcodalt
        End Get
    End Property

    Public Property ubicacion_producto() As String
        Set(ByVal value As String)
            tubi = value
        End Set
        Get
            Return tubi
        End Get
    End Property

    Public Property codigo_bulto_producto() As String
        Set(ByVal value As String)
            tcodbul = value
        End Set
        Get
            Return tcodbul
        End Get
    End Property

    ''' <summary>
    ''' Holds 0 when prod_cant_bulto was NULL, because of the NULL check in the constructor.
    ''' </summary>
    Public Property cantidad_bulto_producto() As String
        Set(ByVal value As String)
            tcanbul = value
        End Set
        Get
            Return tcanbul
        End Get
    End Property

    Public Property observaciones_producto() As String
        Set(ByVal value As String)
            tobs = value
        End Set
        Get
            Return tobs
        End Get
    End Property

    ''' <summary>
    ''' String over a Boolean field, so the getter returns True or False as text, never SI. The
    ''' setter accepts True/False or numeric text, and text such as SI throws InvalidCastException.
    ''' </summary>
    Public Property habilitado_producto() As String
        Set(ByVal value As String)
            thab = value
        End Set
        Get
            Return thab
        End Get
    End Property

    ''' <summary>
    ''' Same String-over-Boolean behaviour as habilitado_producto.
    ''' </summary>
    Public Property alerta_producto() As String
        Set(ByVal value As String)
            taler = value
        End Set
        Get
            Return taler
        End Get
    End Property

    Public Property color_descrip() As String
        Set(ByVal value As String)
            Me.ccolor = value
        End Set
        Get
            Return Me.ccolor
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other id properties, this one is typed Integer, so callers pass and receive a
    ''' number directly.
    ''' </summary>
    Public Property color_id() As Integer
        Set(ByVal value As Integer)
            Me.tcolor = value
        End Set
        Get
            Return Me.tcolor
        End Get
    End Property

    Public Property talle_descrip() As String
        Set(ByVal value As String)
            Me.ctalle = value
        End Set
        Get
            Return Me.ctalle
        End Get
    End Property

    Public Property talle_id() As Integer
        Set(ByVal value As Integer)
            Me.ttalle = value
        End Set
        Get
            Return Me.ttalle
        End Get
    End Property

    ''' <summary>
    ''' Typed Boolean, matching its field, so no text conversion happens here.
    ''' </summary>
    Public Property precio_manual() As Boolean
        Set(ByVal value As Boolean)
            Me.tpreman = value
        End Set
        Get
            Return Me.tpreman
        End Get
    End Property

    Public Property usar_rentabilidad() As Boolean
        Set(ByVal value As Boolean)
            Me.usa_rent = value
        End Set
        Get
            Return Me.usa_rent
        End Get
    End Property

    ''' <summary>
    ''' Changing this affects only the cached value. The price fields and the database stay as they
    ''' were.
    ''' </summary>
    Public Property precio_utilizado() As Double
        Set(ByVal value As Double)
            Me.tprecio_utilizado = value
        End Set
        Get
            Return Me.tprecio_utilizado
        End Get
    End Property


    Public Property subrubro_desc_producto() As String
        Set(ByVal value As String)
            sub_desc = value
        End Set
        Get
            Return sub_desc
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 when subrubro_id was NULL, because of the constructor's NULL check; the
    ''' description is then empty text.
    ''' </summary>
    Public Property subrubro_id_producto() As String
        Set(ByVal value As String)
            sub_id = value
        End Set
        Get
            Return sub_id
        End Get
    End Property
    Public Property subrubro3_desc_producto() As String
        Set(ByVal value As String)
            sub3_desc = value
        End Set
        Get
            Return sub3_desc
        End Get
    End Property

    ''' <summary>
    ''' Same as subrubro_id_producto, but for the subrubro3 columns: 0 when NULL, with its own
    ''' description property.
    ''' </summary>
    Public Property subrubro3_id_producto() As String
        Set(ByVal value As String)
            sub3_id = value
        End Set
        Get
            Return sub3_id
        End Get
    End Property

End Class
