''' <summary>
''' Listado de Ventas Fiscal: las ventas con comprobante fiscal (fiscal_numero) facturadas en el
''' periodo, con su neto, IVA y total fiscal.
''' </summary>
Public Class Ventas_FISCAL_LIST
    Inherits Ventas_LIST

    Public Sub New()
        MyBase.New("Listado de Ventas Fiscal", "ventas_fiscal", "fact_fecha_facturacion", "Numero as Nro, fiscal_numero as NroFiscal, fact_fecha_facturacion as FechaFact, cliente as Cliente, fact_tipo as Tipo, round(fiscal_total - fiscal_iva, 2) as Neto, fiscal_iva as IVA, fiscal_total as Total")
        vcondicion_fija = vcondicion_fija & " and fiscal_numero is not null "
    End Sub

    Protected Overrides Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_INFORME_FISCAL(unaConsulta, " " & unPeriodo, vparametros.ToArray())
    End Sub

End Class
