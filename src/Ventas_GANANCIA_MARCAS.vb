''' <summary>Ganancia por Marca: el informe de Ventas_GANANCIA_PROVEEDOR agrupado por marca.</summary>
Public Class Ventas_GANANCIA_MARCAS
    Inherits Ventas_GANANCIA_PROVEEDOR

    Public Sub New()
        MyBase.New("Informe de Ganancia por Marca", "ganancia_marca", "marca", "Marca", "Ganancia")
    End Sub

End Class
