''' <summary>
''' Productos Vendidos: el informe de Ventas_GANANCIA_PROVEEDOR agrupado por producto y ordenado
''' por la cantidad vendida.
''' </summary>
Public Class Ventas_RANKING_PRODUCTOS
    Inherits Ventas_GANANCIA_PROVEEDOR

    Public Sub New()
        MyBase.New("Informe de Productos Vendidos", "productos_vendidos", "prod_desc", "Producto", "Cantidad")
    End Sub

End Class
