' Loads one client's row from the clientes table, joined with its localidad and optional vendedor,
' into private fields and exposes each one as a read/write property. The constructor does all the
' database work through the shared class_ConexionODBC.CONN connection. It derives the document
' type from the IVA condition, strips dashes from the CUIT, and then sets the balance from
' Cliente_Pago and Cliente_Deuda. Setters change only these in-memory fields, and nothing in the
' class writes back to the database.
Imports System.Math
Imports Microsoft.Data.Odbc


Public Class Clientes_CLASS
    Private clie_id As Integer
    Private clie_nombres As String
    Private clie_direccion As String
    Private clie_telefono As String
    Private clie_mail As String
    Private clie_obs As String
    Private clie_habilitado As Boolean
    Private clie_saldo As Double
    Private clie_localidad As String
    Private clie_IVA As String
    Private clie_Vendedor As String
    Private clie_lista_precio As String
    Private clie_cuit As String
    Private clie_tipo_doc As String
    Private clie_telefono2 As String
    Private clie_cel As String
    Private clie_hab_cta As Boolean
    Private clie_transport As String

    ''' <summary>
    ''' CInt runs first, so a code that is not a whole number throws before any query. If no row
    ''' matches, the text fields stay Nothing and both flags stay False, but the balance is still
    ''' computed. Because localidades is an INNER JOIN, a client whose loc_id has no localidades row
    ''' also returns no row.
    ''' </summary>
    Sub New(ByVal unCodigo As String)
        clie_id = CInt(unCodigo)
        Dim SQL_Cliente As String = "SELECT * FROM clientes c INNER JOIN localidades l ON c.loc_id= l.id LEFT JOIN vendedores v ON c.clie_vendedor = v.id  WHERE clie_id = '" & unCodigo & "' "
        Dim COMANDO As New OdbcCommand(SQL_Cliente, class_ConexionODBC.CONN)
        Dim lector As OdbcDataReader = COMANDO.ExecuteReader
        If lector.Read Then
            clie_nombres = Convert.ToString(lector.Item("clie_nombres"))
            clie_direccion = Convert.ToString(lector.Item("clie_direccion"))
            clie_telefono = Convert.ToString(lector.Item("clie_telefono"))
            clie_telefono2 = Convert.ToString(lector.Item("clie_telefono2"))
            clie_cel = Convert.ToString(lector.Item("clie_celular"))
            clie_mail = Convert.ToString(lector.Item("clie_mail"))
            clie_obs = Convert.ToString(lector.Item("clie_obs"))
            ' Only the exact text "SI" counts as enabled, so "si", "NO" and a NULL column all give
            ' False.
            clie_habilitado = IIf(Convert.ToString(lector("clie_habilitado")) = "SI", True, False)
            clie_localidad = Convert.ToString(lector("descrip"))

            clie_IVA = Convert.ToString(lector("clie_iva"))
            ' vendedores is LEFT JOINed, so a client with no seller keeps the row and gets an
            ' empty name, since Convert.ToString turns the NULL into an empty string.
            clie_Vendedor = Convert.ToString(lector("nomyape"))
            clie_lista_precio = Convert.ToString(lector("clie_lista_precio"))
            clie_cuit = Convert.ToString(lector("clie_cuit"))
            ' The CUIT is kept without dashes, so "30-1-2" becomes "3012". The property read here
            ' returns the value assigned on the line above.
            clie_cuit = Replace(cliente_cuit, "-", "")

            ' The comparison is exact and case-sensitive: only "Consumidor Final" gives DNI, and
            ' every other IVA value, including empty, gives CUIT.
            If clie_IVA = "Consumidor Final" Then
                clie_tipo_doc = "DNI"
            Else
                clie_tipo_doc = "CUIT"
            End If
            clie_transport = Convert.ToString(lector("transp_des"))
            clie_hab_cta = IIf(Convert.ToString(lector("clie_hab_cta")) = "SI", True, False)

        End If
        lector.Close()
        ' Balance is payments minus debt, so it is negative while the client owes money. For
        ' example, payments of 1500 against a debt of 2000 give -500. It runs whether or not a row
        ' was read.
        clie_saldo = Cliente_Pago(CDbl(unCodigo)) - Cliente_Deuda(CDbl(unCodigo))
    End Sub


    ''' <summary>
    ''' The setter converts with CInt, so text that is not numeric throws.
    ''' </summary>
    Property codigo_cliente() As String
        Get
            Return CStr(clie_id)
        End Get
        Set(ByVal Value As String)
            clie_id = CInt(Value)
        End Set
    End Property

    Property nombre_cliente() As String
        Get
            Return clie_nombres
        End Get
        Set(ByVal Value As String)
            clie_nombres = Value
        End Set
    End Property


    Property direccion_cliente() As String
        Get
            Return clie_direccion
        End Get
        Set(ByVal Value As String)
            clie_direccion = Value
        End Set
    End Property

    Property direccion_localidad() As String
        Get
            Return clie_localidad
        End Get
        Set(ByVal value As String)
            clie_localidad = value
        End Set
    End Property

    Property telefono_cliente() As String
        Get
            Return clie_telefono
        End Get
        Set(ByVal Value As String)
            clie_telefono = Value
        End Set
    End Property
    Property telefono2_cliente() As String
        Get
            Return clie_telefono2
        End Get
        Set(ByVal Value As String)
            clie_telefono2 = Value
        End Set
    End Property
    Property celular_cliente() As String
        Get
            Return clie_cel
        End Get
        Set(ByVal Value As String)
            clie_cel = Value
        End Set
    End Property
    Property mail_cliente() As String
        Get
            Return clie_mail
        End Get
        Set(ByVal Value As String)
            clie_mail = Value
        End Set
    End Property
    Property observaciones_cliente() As String
        Get
            Return clie_obs
        End Get
        Set(ByVal Value As String)
            clie_obs = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared as String over a Boolean field, so the getter returns "True" or "False". The setter
    ''' needs text that converts to Boolean, not the "SI"/"NO" stored in the table.
    ''' </summary>
    Property habilitado_cliente() As String
        Get
            Return clie_habilitado
        End Get
        Set(ByVal Value As String)
            clie_habilitado = Value
        End Set
    End Property


    ''' <summary>
    ''' Assigning here replaces the computed balance for this object only.
    ''' </summary>
    Property saldo_cliente() As Double
        Get
            Return clie_saldo
        End Get
        Set(ByVal Value As Double)
            clie_saldo = Value
        End Set
    End Property

    Property cliente_iva() As String
        Get
            Return clie_IVA
        End Get
        Set(ByVal Value As String)
            clie_IVA = Value
        End Set
    End Property

    Property cliente_vendedor() As String
        Get
            Return clie_Vendedor
        End Get
        Set(ByVal Value As String)
            clie_Vendedor = Value
        End Set
    End Property

    Property cliente_lista_precio() As String

        Get
            Return clie_lista_precio
        End Get
        Set(ByVal Value As String)
            clie_lista_precio = Value
        End Set
    End Property


    Property cliente_cuit() As String
        Get
            Return clie_cuit
        End Get
        Set(ByVal value As String)
            clie_cuit = value
        End Set
    End Property

    ''' <summary>
    ''' Set by the constructor from the IVA condition, so assigning cliente_iva later does not
    ''' change it.
    ''' </summary>
    Property cliente_tipo_doc() As String
        Get
            Return clie_tipo_doc
        End Get
        Set(ByVal value As String)
            clie_tipo_doc = value
        End Set
    End Property

    Property habilitado_cta_cte() As Boolean
        Get
            Return clie_hab_cta
        End Get
        Set(ByVal value As Boolean)
            clie_hab_cta = value
        End Set
    End Property

    Property cliente_transporte() As String
        Get
            Return clie_transport
        End Get
        Set(ByVal value As String)
            clie_transport = value
        End Set
    End Property

End Class
