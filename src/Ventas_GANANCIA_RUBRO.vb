''' <summary>Ganancia por Rubro: el informe de Ventas_GANANCIA_PROVEEDOR agrupado por rubro.</summary>
Public Class Ventas_GANANCIA_RUBRO
    Inherits Ventas_GANANCIA_PROVEEDOR

    Public Sub New()
        MyBase.New("Informe de Ganancia por Rubro", "ganancia_rubro", "Rubro", "Rubro", "Ganancia")
    End Sub

End Class
