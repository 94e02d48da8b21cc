''' <summary>
''' Ganancia por Proveedor: las lineas vendidas en el periodo (view_ventas_detalle) sumadas por
''' proveedor: cantidad, venta, costo y ganancia, de mayor a menor. Ventas_GANANCIA_RUBRO,
''' Ventas_GANANCIA_MARCAS y Ventas_RANKING_PRODUCTOS son el mismo informe agrupado por rubro, por
''' marca o por producto.
''' </summary>
Public Class Ventas_GANANCIA_PROVEEDOR
    Inherits Informes_LIST

    Public Sub New()
        Me.New("Informe de Ganancia por Proveedor", "ganancia_proveedor", "prov_razsoc", "Proveedor", "Ganancia")
    End Sub

    ''' <summary>
    ''' unGrupo es la columna de la vista que agrupa y unNombre su titulo en la grilla; unValor es
    ''' la columna que ordena, se suma en el total y va al reporte.
    ''' </summary>
    Protected Sub New(ByVal unTitulo As String, ByVal unArchivo As String, ByVal unGrupo As String, ByVal unNombre As String, ByVal unValor As String)
        vtitulo = unTitulo
        varchivo = unArchivo
        vcampo_fecha = "fecha"
        vcondicion_fija = " and fact_estado <> 'Eliminado' "
        vcondicion_admin = True
        vcolumna_total = unValor
        Dim consulta As String = "SELECT " & unGrupo & " as " & unNombre & ", sum(prod_cant) as Cantidad, round(sum(prod_preciou * prod_cant), 2) as Venta, " & _
            "round(sum(prod_precos * prod_cant), 2) as Costo, round(sum((prod_preciou - prod_precos) * prod_cant), 2) as Ganancia " & _
            "FROM view_ventas_detalle {0} GROUP BY " & unGrupo
        vconsulta = consulta & " ORDER BY " & unValor & " desc"
        ' El reporte muestra prod_desc y prod_cant.
        vconsulta_imp = "SELECT " & unNombre & " as prod_desc, " & unValor & " as prod_cant FROM (" & consulta & ") g ORDER BY prod_cant desc"
    End Sub

    Protected Overrides Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_INFORME_GANANCIA_PROV_MAR_RUB(unaConsulta, vtitulo & " " & unPeriodo, vparametros.ToArray())
    End Sub

End Class
