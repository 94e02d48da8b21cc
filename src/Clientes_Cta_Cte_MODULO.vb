' Records client current-account movements in the cuenta_corriente table through the shared
' class_ConexionODBC.CONN connection. PagoCtaCteCliente spreads a payment over the client's
' invoices using two lookups. Each lookup picks the lowest-numbered invoice that has a DEUDA row
' and a positive amount still owed; one returns that amount and the other its fact_id.
' INICIALIZO_SALDO replaces a client's whole history with an INICIALIZACION row plus one PAGO or
' DEUDA row, and one overload runs inside the caller's transaction. Amounts are rounded to
' inicioCentral.sys_cant_dec decimals, and timestamps come from the local clock.
Imports System.Data
Imports System.Math
Imports Microsoft.Data.Odbc
Module Clientes_Cta_Cte_MODULO

    ''' <summary>
    ''' Each call inserts one PAGO row and recurses on any remainder, re-running both lookups each
    ''' time. Example: if the lookups return invoice 10 owing 600 and then invoice 11 owing 700,
    ''' paying 1000 inserts 600 against invoice 10, recurses with 400, and then inserts 400 against
    ''' invoice 11.
    ''' </summary>
    Public Sub PagoCtaCteCliente(ByVal unMonto As Double, ByVal unCliente As Integer, ByVal unSaldo As Double, ByVal unaCaja As String, ByVal autoriza As String)
        Dim sql As String
        Dim fact_id_siguiente As Double
        Dim deuda_siguiente As Double
        deuda_siguiente = BuscoSiguienteDeuda(unCliente)
        fact_id_siguiente = BuscoSiguienteCompraNro_con_deuda(unCliente)

        Dim id As String = CStr(0)
        Dim COMANDO As New OdbcCommand

        COMANDO.Connection = class_ConexionODBC.CONN
        ' Both values are rounded to the same precision before they are compared. An amount that
        ' differs from the debt only beyond sys_cant_dec decimals therefore counts as equal and
        ' takes the final branch.
        unMonto = Math.Round(unMonto, inicioCentral.sys_cant_dec)
        deuda_siguiente = Math.Round(deuda_siguiente, inicioCentral.sys_cant_dec)

        ' ODBC binds the ? markers by position, so these three must stay in the order caja,
        ' autoriza, negocio used in each VALUES list below. If replaces Nothing with an empty
        ' string.
        COMANDO.Parameters.Add(New OdbcParameter("caja", If(unaCaja, "")))
        COMANDO.Parameters.Add(New OdbcParameter("autoriza", If(autoriza, "")))
        COMANDO.Parameters.Add(New OdbcParameter("negocio", If(inicioCentral.sys_negocio, "")))

        ' No invoice with debt remains, so the whole amount is stored unassigned with fact_id 0.
        If fact_id_siguiente = 0 Then
            sql = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('PAGO','" & Convertir(CStr(unMonto)) & "','" & unCliente & "',0,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', ?, ?,'SI',?) "
            id = sql
            COMANDO.CommandText = sql
            COMANDO.ExecuteNonQuery()
        ElseIf unMonto > deuda_siguiente AndAlso deuda_siguiente > 0 Then
            sql = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('PAGO','" & Convertir(CStr(deuda_siguiente)) & "','" & unCliente & "','" & fact_id_siguiente & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "',?,?,'SI',?) "
            id = sql
            COMANDO.CommandText = sql
            COMANDO.ExecuteNonQuery()
            PagoCtaCteCliente(unMonto - deuda_siguiente, unCliente, unSaldo, unaCaja, autoriza)
        Else
            sql = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('PAGO','" & Convertir(CStr(unMonto)) & "','" & unCliente & "','" & fact_id_siguiente & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "',?,?,'SI',?) "
            id = sql
            COMANDO.CommandText = sql
            COMANDO.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Returns what is still owed, fact_total minus f_pagos_cliente, on the client's
    ''' lowest-numbered invoice that has a DEUDA row and a positive remainder. Returns 0 when no
    ''' such invoice exists.
    ''' </summary>
    Private Function BuscoSiguienteDeuda(ByVal unClie_id As Integer) As Double
        Dim Deudas_nro_Query As [String] = "SELECT f.fact_total - f_pagos_cliente(fc.clie_id,f.fact_id) as Deuda " & _
                     " FROM factura f INNER JOIN factura_cliente fc ON f.fact_id=fc.fact_id" & _
                     " INNER JOIN cuenta_corriente cc ON f.fact_id=cc.fact_id" & _
                     " WHERE fc.clie_id = '" & unClie_id & "'  and (f.fact_total - f_pagos_cliente(fc.clie_id,f.fact_id)) >0 and operacion ='DEUDA' order by f.fact_id asc limit 1"


        Dim Deudas_nro_Command As New OdbcCommand(Deudas_nro_Query, class_ConexionODBC.CONN)
        Dim Deudas_nro_Lector As OdbcDataReader
        Dim monto_retorno As Double
        Deudas_nro_Lector = Deudas_nro_Command.ExecuteReader()
        If Deudas_nro_Lector.Read Then
            monto_retorno = Deudas_nro_Lector.GetDouble(0)
        Else
            monto_retorno = 0
        End If
        Deudas_nro_Lector.Close()
        Return monto_retorno
    End Function

    ''' <summary>
    ''' Uses the same filters and ordering as BuscoSiguienteDeuda, so both pick the same invoice.
    ''' Returns its fact_id as a Double, or 0 when none qualifies, which PagoCtaCteCliente treats as
    ''' no pending invoice.
    ''' </summary>
    Private Function BuscoSiguienteCompraNro_con_deuda(ByVal unClie_id As Integer) As Double
        Dim Deudas_nro_Query As [String] = "SELECT f.fact_id " & _
                     " FROM factura f INNER JOIN cuenta_corriente cc ON f.fact_id=cc.fact_id INNER JOIN factura_cliente fc ON f.fact_id=fc.fact_id" & _
                     " WHERE fc.clie_id = '" & unClie_id & "'  and (f.fact_total - f_pagos_cliente(fc.clie_id,f.fact_id)) >0 and operacion ='DEUDA' order by f.fact_id asc limit 1"

        Dim Deudas_nro_Command As New OdbcCommand(Deudas_nro_Query, class_ConexionODBC.CONN)
        Dim Deudas_nro_Lector As OdbcDataReader
        Dim monto_retorno As Double
        Deudas_nro_Lector = Deudas_nro_Command.ExecuteReader()
        If Deudas_nro_Lector.Read Then
            monto_retorno = Deudas_nro_Lector.GetDouble(0)
        Else
            monto_retorno = 0
        End If
        Deudas_nro_Lector.Close()
        Return monto_retorno
    End Function

    ''' <summary>
    ''' A positive amount becomes a PAGO row, while zero or a negative amount becomes a DEUDA row
    ''' with the sign removed; for example, -250 is stored as DEUDA 250. Each statement runs on its
    ''' own, outside any transaction.
    ''' </summary>
    Public Sub INICIALIZO_SALDO(ByVal unMonto As Double, ByVal unCliente As Integer, ByVal unSaldo As Double, ByVal autoriza As String)
        Dim sql As String, sql2 As String
        Dim fact_id_siguiente As Double
        Dim deuda_siguiente As Double
        deuda_siguiente = BuscoSiguienteDeuda(unCliente)
        fact_id_siguiente = BuscoSiguienteCompraNro_con_deuda(unCliente)
        Dim id As String = CStr(0)
        Dim COMANDO As New OdbcCommand
        COMANDO.Connection = class_ConexionODBC.CONN
        Dim tipo_mov As String = ""
        unMonto = Math.Round(unMonto, inicioCentral.sys_cant_dec)
        deuda_siguiente = 0
        If unMonto > 0 Then
            tipo_mov = "PAGO"
        Else
            tipo_mov = "DEUDA"
            unMonto = -1 * unMonto
        End If

        ' Removes every existing movement of the client before the new starting rows are written.
        sql = " DELETE FROM cuenta_corriente where cliente_id = '" & unCliente & "' "
        COMANDO.CommandText = sql
        COMANDO.ExecuteNonQuery()

        ' Added after the DELETE, which has no ? markers. Both inserts bind autoriza and then
        ' negocio, in that order.
        COMANDO.Parameters.Add(New OdbcParameter("autoriza", If(autoriza, "")))
        COMANDO.Parameters.Add(New OdbcParameter("negocio", If(inicioCentral.sys_negocio, "")))

        ' Marker row with a zero amount and fact_id 0, with caja and comision_vendedor set to
        ' 'NO', written before the opening-balance row.
        sql = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('INICIALIZACION',0,'" & unCliente & "',0,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 'NO', ?,'NO',?) "
        COMANDO.CommandText = sql
        COMANDO.ExecuteNonQuery()

        sql2 = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('" & tipo_mov & "','" & Convertir(CStr(unMonto)) & "','" & unCliente & "',0,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 'NO', ?,'NO',?) "
        COMANDO.CommandText = sql2
        COMANDO.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same steps as the other overload, without the invoice lookups, all enlisted in tran. tran
    ''' must have been begun on class_ConexionODBC.CONN, and the caller commits or rolls back the
    ''' delete and both inserts together.
    ''' </summary>
    Public Sub INICIALIZO_SALDO(ByVal unMonto As Double, ByVal unCliente As Integer, ByVal autoriza As String, ByVal tran As OdbcTransaction)
        Dim sql As String, sql2 As String

        Dim id As String = CStr(0)
        Dim COMANDO As New OdbcCommand
        COMANDO.Connection = class_ConexionODBC.CONN
        COMANDO.Transaction = tran
        Dim tipo_mov As String = ""
        unMonto = Math.Round(unMonto, inicioCentral.sys_cant_dec)
        If unMonto > 0 Then
            tipo_mov = "PAGO"
        Else
            tipo_mov = "DEUDA"
            unMonto = -1 * unMonto
        End If

        sql = " DELETE FROM cuenta_corriente where cliente_id = '" & unCliente & "' "
        COMANDO.CommandText = sql
        COMANDO.ExecuteNonQuery()

        COMANDO.Parameters.Add(New OdbcParameter("autoriza", If(autoriza, "")))
        COMANDO.Parameters.Add(New OdbcParameter("negocio", If(inicioCentral.sys_negocio, "")))

        sql = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('INICIALIZACION',0,'" & unCliente & "',0,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 'NO', ?,'NO',?) "
        COMANDO.CommandText = sql
        COMANDO.ExecuteNonQuery()

        sql2 = " INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja, autoriza,comision_vendedor, negocio) VALUES ('" & tipo_mov & "','" & Convertir(CStr(unMonto)) & "','" & unCliente & "',0,'" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 'NO', ?,'NO',?) "
        COMANDO.CommandText = sql2
        COMANDO.ExecuteNonQuery()
    End Sub


End Module
