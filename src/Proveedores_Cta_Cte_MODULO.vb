' Records a payment to a supplier's current account and spreads it over purchases that still owe
' money, lowest compra_id first. PagoCtaCte asks the two lookup functions for the remaining debt
' and the id of the next owing purchase. It inserts one PAGO row in cuenta_corriente_prov, then
' calls itself with any amount left over. Every command runs on the shared CONN connection and
' uses inicioCentral for the number of decimals and the negocio value.
Imports Microsoft.Data.Odbc
Module Proveedores_Cta_Cte_MODULO
    'PRONTO
    Public Sub PagoCtaCte(ByVal unMonto As Double, ByVal unProv As Integer, ByVal unSaldo As Double, ByVal unaCaja As String, ByVal autoriza As String, ByVal vFormaPago As String)
        Dim siguienteDeuda As Double = BuscoSiguienteDeuda(unProv)

        Dim SiguienteCompraNro As Double = BuscoSiguienteCompraNro_con_deuda(unProv)

        Dim comando As New OdbcCommand
        Dim dbSQL As String = 0
        comando.Connection = CONN

        ' Both values are rounded to the same number of decimals, so the comparison below and the
        ' stored amounts agree; a debt of 0.004 with 2 decimals becomes 0.
        unMonto = Math.Round(unMonto, inicioCentral.sys_cant_dec)
        siguienteDeuda = Math.Round(siguienteDeuda, inicioCentral.sys_cant_dec)

        ' The lookup returns 0 when no purchase owes anything, so the whole amount is stored with
        ' compra_id 0.
        If SiguienteCompraNro = 0 Then 'NO HAY DEUDA
            dbSQL = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha, caja,autoriza, forma, negocio) " & _
                    "VALUES ('PAGO','" & Convertir(unMonto) & "','" & unProv & "',0,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', ?, ?, ?, ?) "
            comando.CommandText = dbSQL
            AgregarParametros(comando, unaCaja, autoriza, vFormaPago)
            comando.ExecuteNonQuery()

        ElseIf unMonto > siguienteDeuda AndAlso siguienteDeuda > 0 Then 'MAYOR A 1 DEUDA
            ' The payment is larger than this purchase's debt, so only the debt is stored against
            ' it; paying 150 on a debt of 100 stores 100 here.
            dbSQL = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha,caja,autoriza, forma, negocio) " & _
                   "VALUES ('PAGO','" & Convertir(siguienteDeuda) & "','" & unProv & "','" & SiguienteCompraNro & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', ?, ?, ?, ?) "
            comando.CommandText = dbSQL
            AgregarParametros(comando, unaCaja, autoriza, vFormaPago)
            comando.ExecuteNonQuery()
            ' The call runs again with the remainder (50 in that example) and looks up the next
            ' owing purchase.
            PagoCtaCte(unMonto - siguienteDeuda, unProv, unSaldo, unaCaja, autoriza, vFormaPago)

        Else 'IGUAL A 1 deuda

            ' This branch is reached when the amount is at most the debt, or when the debt rounded
            ' to 0. The whole amount is stored against this purchase, so it can be a partial
            ' payment.
            dbSQL = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha,caja,autoriza, forma, negocio) " & _
                   "VALUES ('PAGO','" & Convertir(unMonto) & "','" & unProv & "','" & SiguienteCompraNro & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', ?, ?, ?, ?) "
            comando.CommandText = dbSQL
            AgregarParametros(comando, unaCaja, autoriza, vFormaPago)
            comando.ExecuteNonQuery()

        End If
    End Sub
    ''' <summary>
    ''' The ? markers are positional, so the parameters must be added in the same order as the caja,
    ''' autoriza, forma, negocio columns. A Nothing value is sent as an empty string.
    ''' </summary>
    Private Sub AgregarParametros(ByVal comando As OdbcCommand, ByVal unaCaja As String, ByVal autoriza As String, ByVal vFormaPago As String)
        comando.Parameters.Add(New OdbcParameter("caja", If(unaCaja, "")))
        comando.Parameters.Add(New OdbcParameter("autoriza", If(autoriza, "")))
        comando.Parameters.Add(New OdbcParameter("forma", If(vFormaPago, "")))
        comando.Parameters.Add(New OdbcParameter("negocio", If(inicioCentral.sys_negocio, "")))
    End Sub
    Private Function BuscoSiguienteDeuda(ByVal unProv As Integer) As Double
        ' Finds the oldest purchase that has a DEUDA row and whose billed amount minus its
        ' payments is still positive, and returns what it still owes.
        Dim sSQL As String = "SELECT c.compra_monto_fact - f_pagos_proveedor(c.prov_id,c.compra_id) as Deuda " & _
            " FROM compras c" & _
            " INNER JOIN cuenta_corriente_prov cc ON c.compra_id=cc.compra_id" & _
            " WHERE c.prov_id = '" & unProv & "' " & _
        " and (c.compra_monto_fact - f_pagos_proveedor(c.prov_id,c.compra_id)) >0 and operacion ='DEUDA' order by c.compra_id asc limit 1"
        Dim comando As New OdbcCommand(sSQL, CONN)
        Dim dr As OdbcDataReader = comando.ExecuteReader()
        If dr.Read() Then
            BuscoSiguienteDeuda = dr.GetDouble(0)
        Else
            BuscoSiguienteDeuda = 0
        End If
        ' The reader is closed before PagoCtaCte runs its own command on the same CONN.
        dr.Close()
    End Function
    Private Function BuscoSiguienteCompraNro_con_deuda(ByVal unProv As Integer) As Double
        ' Uses the same filter and ordering as BuscoSiguienteDeuda, so the id and the debt refer
        ' to the same purchase. Both queries must be changed together.
        Dim sSQL As String = "SELECT c.compra_id " & _
            " FROM compras c" & _
            " INNER JOIN cuenta_corriente_prov cc ON c.compra_id=cc.compra_id" & _
            " WHERE c.prov_id = '" & unProv & "' " & _
            " and (c.compra_monto_fact - f_pagos_proveedor(c.prov_id,c.compra_id)) >0 and operacion ='DEUDA' order by c.compra_id asc limit 1"
        Dim comando As New OdbcCommand(sSQL, CONN)
        Dim dr As OdbcDataReader = comando.ExecuteReader()
        If dr.Read() Then
            BuscoSiguienteCompraNro_con_deuda = dr.GetDouble(0)
        Else
            BuscoSiguienteCompraNro_con_deuda = 0
        End If
        dr.Close()
    End Function
End Module
