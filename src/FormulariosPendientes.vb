' Pantallas que el menu y otras pantallas abren y que aun no estan escritas. Cada una queda como un
' Form vacio con los miembros que usan sus llamadores, hasta que se escriba la pantalla real.

Public Class Productos_EXPORT : Inherits Form : End Class
Public Class Productos_IMPORT_INV : Inherits Form : End Class
Public Class Productos_INF_STOCK : Inherits Form : End Class
Public Class Productos_LIST_BARRAS : Inherits Form : End Class
Public Class Productos_LIST_PRECIOS : Inherits Form : End Class
Public Class Productos_LIST_VALORIZADO : Inherits Form : End Class
Public Class Productos_MOD : Inherits Form : End Class

Public Class Entregas_Cant_PROD_MANUAL
    Inherits Form
    Public tcantidad As New TextBox
    Public tdes As New TextBox
    Public Function RetornoCantidad() As Double
        Return Val(tcantidad.Text)
    End Function
    Public Function RetornoDescripcion() As String
        Return tdes.Text
    End Function
End Class

Public Class Productos_GESTION_ETIQUETAS
    Inherits Form
    Public Sub EjecutoConsulta()
    End Sub
End Class

Public Class Ventas_GESTION
    Inherits Form
    Public Sub SeleccionoVentaRemotamente(ByVal unaVenta As Double)
    End Sub
End Class

Public Class Ventas_GESTION_OBS
    Inherits Form
    Public tobs As New TextBox
End Class

Public Class Ventas_PRE_Man
    Inherits Form
    Public Function RetornoCantidad() As Double
        Return 0
    End Function
End Class

' Metodos de la pantalla de ventas que sus teclas y etiquetas llaman y que aun no estan escritos.
Partial Public Class VENTAS_ABM
    Public Sub ActualizoDatosEnPantalla()
    End Sub
    Private Sub InicializoVentaConMensaje()
    End Sub
    Private Sub FormasDePago()
    End Sub
    Private Sub Cerrar_Venta_Completa()
    End Sub
    Private Function SumoColumna_Producto(ByVal unaCol As Integer, ByVal unProd As String) As Double
        Return 0
    End Function
End Class
