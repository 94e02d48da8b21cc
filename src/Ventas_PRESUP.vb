''' <summary>Listado de Presupuestos: las ventas de tipo PRESUPUESTO del periodo.</summary>
Public Class Ventas_PRESUP
    Inherits Ventas_LIST

    Public Sub New()
        MyBase.New("Listado de Presupuestos", "presupuestos_list", "Fecha", "Numero as Nro, Fecha, cliente as Cliente, fact_estado as Estado, vendedor as Vendedor, Total")
        vtitulo_rep = "- Presupuestos "
        vcondicion_fija = vcondicion_fija & " and fact_tipo = 'PRESUPUESTO' "
        vcampo_filtro = ""
    End Sub

End Class
