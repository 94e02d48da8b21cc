''' <summary>
''' Informe de Movimientos de Caja: los movimientos que Ventas_MOVIM_CAJA guarda en la caja
''' (gastos, retiros, ingresos, pagos a proveedores y cobros de cuenta corriente) del periodo, por
''' tipo. Lo que sale de la caja va en negativo, asi el total es lo que la caja cambio.
''' </summary>
Public Class Ventas_MOVIM_CAJA_LIST
    Inherits Informes_LIST

    Public Sub New()
        vtitulo = "Informe de Movimientos de Caja"
        varchivo = "movimientos_caja"
        vcampo_fecha = "Fecha"
        vcampo_filtro = "Movimiento"
        Label1.Text = "Movimiento"
        vcolumna_total = "Monto"
        vconsulta = "SELECT * FROM (" & _
            "SELECT gasto_fecha as Fecha, 'GASTOS' as Movimiento, gasto_descrip as Detalle, -gasto_monto as Monto, usuario as Usuario FROM gastos WHERE caja = 'SI' " & _
            "UNION ALL SELECT ret_fecha, 'RETIRO DE EFECTIVO', ret_descrip, -ret_monto, usuario FROM caja_retiros WHERE caja = 'SI' " & _
            "UNION ALL SELECT ing_fecha, 'INGRESO DE EFECTIVO', ing_descrip, ing_monto, usuario FROM caja_ingresos WHERE caja = 'SI' " & _
            "UNION ALL SELECT cp.fecha, 'PAGO A PROVEEDOR', p.prov_razsoc, -cp.monto, cp.autoriza FROM cuenta_corriente_prov cp INNER JOIN proveedores p ON p.prov_id = cp.prov_id WHERE cp.operacion = 'PAGO' AND cp.caja = 'SI' " & _
            "UNION ALL SELECT cc.fecha, 'COBRO DE CUENTA CORRIENTE', c.clie_nombres, cc.monto, cc.autoriza FROM cuenta_corriente cc INNER JOIN clientes c ON c.clie_id = cc.cliente_id WHERE cc.operacion = 'PAGO' AND cc.caja = 'SI' " & _
            ") m {0} ORDER BY Fecha"
    End Sub

    Protected Overrides Sub LlenoFiltro(ByVal unCombo As ComboBox)
        unCombo.Items.AddRange(New Object() {"GASTOS", "RETIRO DE EFECTIVO", "INGRESO DE EFECTIVO", "PAGO A PROVEEDOR", "COBRO DE CUENTA CORRIENTE"})
    End Sub

    Protected Overrides Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)
        CrystalReport.AbroReporte_MOVIMIENTOS_CAJA(unaConsulta, vtitulo & " " & unPeriodo, vparametros.ToArray())
    End Sub

End Class
