''' <summary>
''' Listado de Compras: las compras a proveedores del periodo, por proveedor. Se imprimen con el
''' detalle de view_compras, y el menu de la grilla muestra una compra.
''' </summary>
Public Class Proveedores_COMPRAS_LIST
    Inherits Informes_LIST

    Public Sub New()
        vtitulo = "Listado de Compras a Proveedores"
        varchivo = "compras_list"
        vcampo_fecha = "compra_fecha"
        vcampo_filtro = "prov_razsoc"
        Label1.Text = "Proveedor"
        vcolumna_total = "Monto"
        vconsulta = "SELECT c.compra_id as Nro, c.compra_fecha as Fecha, p.prov_razsoc as Proveedor, c.fact_tipo as Tipo, c.compra_fact as Factura, c.compra_monto_fact as Monto, c.compra_obs as Observaciones " & _
            "FROM compras c INNER JOIN proveedores p ON c.prov_id = p.prov_id {0} ORDER BY c.compra_fecha"
        vconsulta_imp = "SELECT v.* FROM view_compras v INNER JOIN proveedores p ON v.prov_id = p.prov_id {0} ORDER BY v.compra_fecha"
        grilla.ContextMenuStrip = ContextMenuGrilla
    End Sub

    Protected Overrides Sub LlenoFiltro(ByVal unCombo As ComboBox)
        LlenoCombo_PROVEEDORES(unCombo)
    End Sub

    Protected Overrides Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_COMPRA_PROVEEDOR(unaConsulta, "Compras a Proveedores " & unPeriodo, vparametros.ToArray())
    End Sub

    Protected Overrides Sub VerDetalle(ByVal unNumero As Double)
        CrystalReport.AbroReporte_COMPRA_PROVEEDOR(unNumero)
    End Sub

End Class
