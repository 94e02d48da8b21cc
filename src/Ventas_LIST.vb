''' <summary>
''' Informe de Ventas (menu Informes): las ventas del periodo de view_ventas, por tipo de venta,
''' con su total; se imprime con o sin ganancia. Ventas_LIST_CADUCIDAD, Ventas_PRESUP y
''' Ventas_FISCAL_LIST son este mismo listado con otra fecha, otras columnas u otra condicion.
''' </summary>
Public Class Ventas_LIST
    Inherits Informes_LIST

    ' Lo que va antes del periodo en el titulo del reporte ("Listado de Ventas ...").
    Protected vtitulo_rep As String = ""

    Public Sub New()
        Me.New("Informe de Ventas", "ventas_list", "Fecha", "Numero as Nro, Fecha, cliente as Cliente, fact_tipo as Tipo, fact_estado as Estado, FormaPago, vendedor as Vendedor, Total")
        bImprimirGanancia.Visible = True
    End Sub

    Protected Sub New(ByVal unTitulo As String, ByVal unArchivo As String, ByVal unCampoFecha As String, ByVal unasColumnas As String)
        vtitulo = unTitulo
        varchivo = unArchivo
        vcampo_fecha = unCampoFecha
        vcondicion_fija = " and fact_estado <> 'Eliminado' "
        vcondicion_admin = True
        vcampo_filtro = "fact_tipo"
        Label1.Text = "Tipo de Venta"
        vconsulta = "SELECT " & unasColumnas & " FROM view_ventas {0} ORDER BY " & unCampoFecha
        vconsulta_imp = "SELECT * FROM view_ventas {0} ORDER BY " & unCampoFecha
        vcolumna_total = "Total"
        grilla.ContextMenuStrip = ContextMenuGrilla
    End Sub

    Protected Overrides Sub LlenoFiltro(ByVal unCombo As ComboBox)
        LlenoCombo_Tipo_de_Venta(unCombo)
    End Sub

    Protected Overrides Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_INFORME_VENTAS(unaConsulta, vtitulo_rep & unPeriodo, vparametros.ToArray())
    End Sub

    Protected Overrides Sub ImprimirGanancia(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_INFORME_VENTAS_GANANCIA(unaConsulta, vtitulo & " " & unPeriodo, vparametros.ToArray())
    End Sub

    Protected Overrides Sub VerDetalle(ByVal unNumero As Double)
        CrystalReport.AbroReporte_VENTAS_DETALLE("SELECT * FROM view_ventas_detalle where numero = ? ", unNumero)
    End Sub

End Class
