''' <summary>
''' Libro IVA Compras: los comprobantes de compra del periodo con el proveedor, su CUIT y los netos,
''' IVA y percepciones que Proveedores_COMPRAS guarda.
''' </summary>
Public Class Proveedores_LIBRO_IVA_COMPRAS
    Inherits Informes_LIST

    Public Sub New()
        vtitulo = "Libro IVA Compras"
        varchivo = "libro_iva_compras"
        vcampo_fecha = "compra_fecha"
        vcolumna_total = "Total"
        vconsulta = "SELECT c.compra_id as Nro, c.compra_fecha as Fecha, c.fact_tipo as Tipo, c.compra_fact as Factura, p.prov_razsoc as Proveedor, p.prov_cuit as CUIT, " & _
            "c.neto21 as Neto21, c.iva21 as IVA21, c.neto10 as Neto10, c.iva10 as IVA10, c.neto27 as Neto27, c.iva27 as IVA27, c.nogravado as NoGravado, " & _
            "c.periva as PercIVA, c.periibb as PercIIBB, c.compra_monto_fact as Total " & _
            "FROM compras c INNER JOIN proveedores p ON c.prov_id = p.prov_id {0} ORDER BY c.compra_fecha"
    End Sub

    Protected Overrides Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_LIBRO_IVA_COMPRAS(unaConsulta, vtitulo & " " & unPeriodo, vparametros.ToArray())
    End Sub

End Class
