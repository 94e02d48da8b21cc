''' <summary>Las ventas cuya fecha de caducidad cae en el periodo, por estado.</summary>
Public Class Ventas_LIST_CADUCIDAD
    Inherits Ventas_LIST

    Public Sub New()
        MyBase.New("Informe de Ventas por Fecha de Caducidad", "ventas_caducidad", "fecha_caduca", "Numero as Nro, fecha_caduca as Caduca, Fecha, cliente as Cliente, fact_tipo as Tipo, fact_estado as Estado, Total")
        vtitulo_rep = "por Fecha de Caducidad "
        vcampo_filtro = "fact_estado"
        Label1.Text = "Estado"
    End Sub

    Protected Overrides Sub LlenoFiltro(ByVal unCombo As ComboBox)
        LlenoCombo_Estados_Factura2(unCombo, "")
    End Sub

End Class
