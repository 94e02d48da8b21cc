' Closes the open cash register. On load it reads the opening amount and time of the open register
' row, then sums each kind of sale, payment, expense, withdrawal and deposit recorded between that
' time and now, lists them in a grid and shows totals. Every query and the final UPDATE share
' vCondicion, and all of them depend on vfechaApertura, which CargoAperturaCaja sets first. The
' load ends by writing the close into the caja table at once, so the register is closed as soon as
' the form opens. Afterwards the amount typed into tmon is compared with the expected total, and
' the difference is saved to the same row when tmon loses focus.
Imports Microsoft.Data.Odbc
Public Class Caja_Cierre

    ''' <summary>
    ''' Grid rows in the order they were added. AgregoItemGrilla fills them from index 1, so index 0
    ''' stays empty.
    ''' </summary>
    Dim vOpcion() As opcion

    ''' <summary>
    ''' One grid row: its label and the value shown. Outgoings are held negated here, while the
    ''' fields below keep them positive.
    ''' </summary>
    Structure opcion
        Dim descrip As String
        Dim monto As Double
    End Structure

    ''' <summary>
    ''' Key of the closed register row. GuardoCierreCaja sets it, and tmon_LostFocus later uses it
    ''' alone to find that row.
    ''' </summary>
    Dim CAJA_ID As Double
    ''' <summary>
    ''' Next index into vOpcion. It starts at 1 and grows by one per grid row.
    ''' </summary>
    Dim cContador As Integer = 1
    ''' <summary>
    ''' Opening time of the register and the lower bound of every date range queried below. It keeps
    ''' the Date default if no open row is found.
    ''' </summary>
    Dim vfechaApertura As Date

    ''' <summary>
    ''' Sums for the period, each filled by one query method below. Income fields are added in the
    ''' totals and outgoing ones are subtracted.
    ''' </summary>
    Dim vMontoApertura As Double = 0
    Dim vMontoEfectivo As Double = 0
    Dim vMontoTcredito As Double = 0
    Dim vMontoCtaCteCaja As Double = 0
    Dim vMontoCtaCte As Double = 0
    Dim vMontoPagoProv As Double = 0
    Dim vMontoPagos_Cta_Cte As Double = 0
    Dim vMontoGastos As Double = 0
    Dim vMontoRetiroCaja As Double = 0
    Dim vMontoIngresoCaja As Double = 0

    ''' <summary>
    ''' Counts written to the close row. vCantConsig and vCantTarCred are also listed in the grid
    ''' when nonzero.
    ''' </summary>
    Dim vCantConsig As Double = 0
    Dim vCantTarCred As Double = 0
    Dim vCantVentas As Double = 0

    ''' <summary>
    ''' Expected cash (income minus outgoings), the cash counted and typed by the user, and their
    ''' difference.
    ''' </summary>
    Dim vTotalEnCaja As Double
    Dim vTotalRealCaja As Double
    Dim vDiferencia As Double
    ''' <summary>
    ''' Extra SQL filter appended to every WHERE clause and to the closing UPDATE. It is empty
    ''' unless control is per business.
    ''' </summary>
    Dim vCondicion As String = ""
    ''' <summary>
    ''' Cash and card parts of combined-payment invoices. Only the cash part counts toward the
    ''' totals.
    ''' </summary>
    Dim vCombinadoEfe As Double = 0
    Dim vCombinadoTar As Double = 0

    Private Sub tcant_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = ChrW(Keys.Return) Then
            GuardoCierreCaja()
        End If
    End Sub

    ''' <summary>
    ''' Marks the open register row as closed and stores every total gathered on load, then updates
    ''' the main form. It recomputes the totals from the fields, so it must run after all the query
    ''' methods have filled them.
    ''' </summary>
    Private Sub GuardoCierreCaja()
        Dim sql As String
        Dim vtotalPlata As Double = 0
        Dim vtotalEgresos As Double = 0
        Dim vmontoFinalEnCaja As Double = 0

        'RECUPERO EL CODIGO DE LA CAJA ABIERTA
        CAJA_ID = Recupero_CajaID_Abierta()

        ' CAJA_ID is read just above, before this UPDATE changes caja_estado. This formula matches
        ' the one in the load handler, and both must change together or the stored close amount
        ' will differ from the total shown.
        vtotalPlata = vMontoApertura + vMontoEfectivo + vMontoIngresoCaja + vMontoPagos_Cta_Cte + vCombinadoEfe + vMontoCtaCteCaja

        vtotalEgresos = vMontoPagoProv + vMontoGastos + vMontoRetiroCaja

        vmontoFinalEnCaja = vtotalPlata - vtotalEgresos


        ' caja_monto_cierre stores the money left in the register (vmontoFinalEnCaja), the total the
        ' screen shows. The row is chosen by caja_estado and vCondicion, not by CAJA_ID. Without
        ' vCondicion, every open register is closed.
        sql = "UPDATE caja SET caja_estado='" & "CERRADA" & "', caja_fecha_cierre='" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', caja_monto_cierre='" & Convertir(vmontoFinalEnCaja) & "', " & _
              "caja_resp_cierre='" & Replace(vclass_login.DatosUsuario, "'", "''") & "', caja_ingresos='" & Convertir(vMontoIngresoCaja) & "',caja_retiros='" & Convertir(vMontoRetiroCaja) & "',caja_gastos='" & Convertir(vMontoGastos) & "',caja_pago_prov='" & Convertir(vMontoPagoProv) & "',caja_cta_cte='" & Convertir(vMontoPagos_Cta_Cte) & "',caja_cant_consig='" & Convertir(vCantConsig) & "',caja_cant_tarjcred='" & Convertir(vCantTarCred) & "',caja_cant_ventas='" & Convertir(vCantVentas) & "',caja_tarjeta='" & Convertir(vMontoTcredito) & "',caja_efectivo='" & Convertir(vMontoEfectivo) & "',caja_cuenta_corriente='" & Convertir(vMontoCtaCte) & "' WHERE caja_estado='" & "ABIERTA" & "' " & vCondicion

        class_ConexionODBC.ExecuteSimple(sql)
        ' The log text carries the income total vtotalPlata, not the net amount stored in
        ' caja_monto_cierre.
        class_ConexionODBC.CargoEventoLogQuery("Cierre de Caja", "Cierre Caja $" & vtotalPlata.ToString, sql)
        ' The main form's state and menus are updated only after the UPDATE has run.
        My.Forms.inicioCentral.caja_estado = "CERRADA"
        My.Forms.inicioCentral.ControloMenuAperturaCaja()

    End Sub

    ''' <summary>
    ''' Order matters here. vCondicion must be set before any query, and CargoAperturaCaja must run
    ''' before the other queries because it sets vfechaApertura. Grid rows appear in the order of
    ''' these calls.
    ''' </summary>
    Private Sub Caja_Cierre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim vtotalPlata As Double = 0
        Dim vtotalEgresos As Double = 0

        ' Per-business control limits every query and the UPDATE to rows of the current business.
        ' Quotes in the business name are doubled so the SQL literal stays intact.
        If My.Forms.inicioCentral.sys_control_caja = "NEGOCIO" Then
            vCondicion = " AND negocio= '" & Replace(My.Forms.inicioCentral.sys_negocio, "'", "''") & "'  "
        Else
            vCondicion = ""
        End If

        CargoAperturaCaja()
        Ventas_Efectivo()
        Ventas_TarjetaCredito()
        Ventas_CuentaCorriente()
        Pagos_Proveedores()
        Cobro_Cuenta_Corriente()
        Ventas_Combinado()
        Gastos()
        RetirosCaja()
        IngresosCaja()

        ' The part of account sales left on account is listed only, after the other rows. It is
        ' not part of either total.
        If vMontoCtaCte <> 0 Then AgregoItemGrilla("Cuenta Corriente a Cuenta", vMontoCtaCte)

        lhost.Text = vclass_login.HostUsuario & "  |  " & My.Forms.inicioCentral.sys_negocio
        lresp.Text = vclass_login.DatosUsuario
        lfecape.Text = Format(vfechaApertura, "dd/MM/yyyy HH:mm:ss")
        lfeccie.Text = Format(Now, "dd/MM/yyyy HH:mm:ss")
        ltipoCierre.Text = My.Forms.inicioCentral.sys_control_caja


        'Total en caja
        vtotalPlata = vMontoApertura + vMontoEfectivo + vMontoIngresoCaja + vMontoPagos_Cta_Cte + vCombinadoEfe + vMontoCtaCteCaja

        vtotalEgresos = vMontoPagoProv + vMontoGastos + vMontoRetiroCaja

        ' Example: opening 1000, cash sales 5000, deposits 200, account collections 300, combined
        ' cash 400 and account-to-register 100 give 7000. Supplier payments 500, expenses 200 and
        ' withdrawals 300 give 1000, so 6000 is expected in the register.
        vTotalEnCaja = vtotalPlata - vtotalEgresos

        ltoting.Text = "$ " & vtotalPlata.ToString()
        ltotegr.Text = "$ " & vtotalEgresos.ToString()
        ltotal.Text = "$ " & vTotalEnCaja.ToString()


        ' The counts run after the totals but before GuardoCierreCaja, which writes them. The
        ' consignment and card counts also become grid rows when nonzero.
        CantidadTotalVentas()
        Ventas_Consignacion_Cantidad()
        Ventas_TarjetasCredito_Cantidad()
        ' The close is written as soon as the form loads, not on any confirmation from the user.
        GuardoCierreCaja()
    End Sub
    ''' <summary>
    ''' Appends a label and value to both vOpcion and the list view. ReDim Preserve grows the array
    ''' to cContador+1 slots on each call: the first call makes two slots and fills index 1, and the
    ''' second makes three and fills index 2.
    ''' </summary>
    Private Sub AgregoItemGrilla(ByVal unaDescrip As String, ByVal unMonto As Double)
        ReDim Preserve vOpcion(cContador)
        vOpcion(cContador).descrip = unaDescrip
        vOpcion(cContador).monto = unMonto

        Dim lvitem As New ListViewItem(vOpcion(cContador).descrip)
        ' CStr formats the value in the current culture, with no currency sign.
        lvitem.SubItems.Add(CStr(vOpcion(cContador).monto))
        lista.Items.Add(lvitem)

        cContador = cContador + 1

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sums the cash and card parts of combined-payment invoices in the period. Like every sales
    ''' query here, it skips invoices of type PRESUPUESTO.
    ''' </summary>
    Private Sub Ventas_Combinado()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        ' Each query takes Now when its SQL is built, so the upper bounds of the separate queries
        ' can differ slightly.
        unSQL = "SELECT sum(combinado_efe) as total,sum(combinado_tar) as total2 from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  (fact_fpago='" & "PAGO COMBINADO" & "') " & " AND fact_tipo <> 'PRESUPUESTO' " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            ' A SUM over no rows returns NULL, and that case is mapped to zero here.
            vCombinadoEfe = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
            vCombinadoTar = IIf(IsDBNull(Lector("total2")), "0", Convert.ToString(Lector("total2")))
        End If

        Lector.Close()

        ' Both rows depend only on the cash part. If the cash part is zero, the card part is not
        ' listed even when it is nonzero.
        If vCombinadoEfe <> 0 Then
            AgregoItemGrilla("Combinado Tarjeta ", vCombinadoTar)
            AgregoItemGrilla("Combinado Efectivo ", vCombinadoEfe)
        End If

    End Sub

    ''' <summary>
    ''' Counts all non-PRESUPUESTO invoices in the period. The count is stored for the UPDATE but
    ''' not listed in the grid.
    ''' </summary>
    Private Sub CantidadTotalVentas()
        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT count(fact_id) as total from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND fact_tipo <> 'PRESUPUESTO'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vCantVentas = Convert.ToString(Lector("total"))
        End If

        Lector.Close()
    End Sub


    ''' <summary>
    ''' Reads the first open register row that matches vCondicion. If none exists, the opening
    ''' amount stays 0 and vfechaApertura keeps its default, but the 'Apertura de Caja' row is still
    ''' added.
    ''' </summary>
    Private Sub CargoAperturaCaja()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT * from caja WHERE  caja_estado ='" & _
                "ABIERTA" & "' " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoApertura = Convert.ToString(Lector("caja_monto_apertura"))
            vfechaApertura = CDate(Convert.ToString(Lector("caja_fecha_apertura")))
        End If

        Lector.Close()
        AgregoItemGrilla("Apertura de Caja", vMontoApertura)
    End Sub

    ''' <summary>
    ''' Sums the totals of invoices paid in cash and adds them to income.
    ''' </summary>
    Private Sub Ventas_Efectivo()
        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(fact_total) as total from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  fact_fpago ='Efectivo' " & " AND fact_tipo <> 'PRESUPUESTO'  " & _
        vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then

            vMontoEfectivo = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))

        End If

        Lector.Close()

        If vMontoEfectivo <> 0 Then
            AgregoItemGrilla("Efectivo", vMontoEfectivo)
        End If

    End Sub

    ''' <summary>
    ''' Sums the totals of card invoices. They appear in the grid and the UPDATE but are not added
    ''' to the cash totals.
    ''' </summary>
    Private Sub Ventas_TarjetaCredito()
        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(fact_total) as total from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  fact_fpago ='TARJETA DE CREDITO' " & " AND fact_tipo <> 'PRESUPUESTO' " & _
        vCondicion


        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then

            vMontoTcredito = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))

        End If

        Lector.Close()

        If vMontoTcredito <> 0 Then
            AgregoItemGrilla("Tarjeta de Credito", vMontoTcredito)
        End If

    End Sub


    ''' <summary>
    ''' For account sales, fact_ctacte is summed as money entering the register, and the rest of
    ''' each invoice total as the part left on account. Example: an invoice of 1000 with fact_ctacte
    ''' 300 adds 300 to vMontoCtaCteCaja and 700 to vMontoCtaCte.
    ''' </summary>
    Private Sub Ventas_CuentaCorriente()
        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(fact_ctacte) as total, sum(fact_total - fact_ctacte) as total_ctacte from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  fact_fpago ='CUENTA CORRIENTE'" & " AND fact_tipo <> 'PRESUPUESTO'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoCtaCteCaja = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
            vMontoCtaCte = IIf(IsDBNull(Lector("total_ctacte")), "0", Convert.ToString(Lector("total_ctacte")))
        End If

        Lector.Close()

        If vMontoCtaCteCaja <> 0 Then
            AgregoItemGrilla("Cuenta Corriente a Caja", vMontoCtaCteCaja)
        End If

    End Sub

    ''' <summary>
    ''' Counts consignment invoices by fact_envio rather than by payment method.
    ''' </summary>
    Private Sub Ventas_Consignacion_Cantidad()
        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader
        Dim Cant As Integer

        unSQL = "SELECT count(fact_id) as total from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  fact_envio ='" & "Consignacion" & "' " & " AND fact_tipo <> 'PRESUPUESTO'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            ' The count goes into the local Cant, which decides whether a grid row is added, and
            ' into vCantConsig for the UPDATE.
            Cant = IIf(IsDBNull(Lector("total")), 0, Convert.ToString(Lector("total")))
            vCantConsig = Cant
        End If

        Lector.Close()

        If Cant <> 0 Then
            AgregoItemGrilla("   ** Cantidad de Consignaciones", Cant)
        End If

    End Sub

    ''' <summary>
    ''' Counts card invoices with the same filter that Ventas_TarjetaCredito uses for its sum.
    ''' </summary>
    Private Sub Ventas_TarjetasCredito_Cantidad()
        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader
        Dim Cant As Integer

        unSQL = "SELECT count(fact_id) as total from factura WHERE fact_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  fact_fpago ='" & "TARJETA DE CREDITO" & "'" & " AND fact_tipo <> 'PRESUPUESTO'  " & _
        vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            Cant = IIf(IsDBNull(Lector("total")), 0, Convert.ToString(Lector("total")))
            vCantTarCred = Cant
        End If

        Lector.Close()

        If Cant <> 0 Then
            AgregoItemGrilla("   ** Cantidad de Ventas con Tarjeta", Cant)
        End If

    End Sub

    ''' <summary>
    ''' Sums supplier payments. Only rows flagged caja='SI' are counted.
    ''' </summary>
    Private Sub Pagos_Proveedores()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(monto) as total FROM cuenta_corriente_prov WHERE fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  operacion ='PAGO' AND caja ='SI'   " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoPagoProv = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
        End If

        Lector.Close()


        If vMontoPagoProv <> 0 Then
            ' The grid shows the value negated as an outgoing item. The field stays positive and
            ' is subtracted in the totals.
            AgregoItemGrilla("Pago a Proveedores", vMontoPagoProv * -1)
        End If

    End Sub

    ''' <summary>
    ''' Sums customer account payments flagged caja='SI'. The result is added to income.
    ''' </summary>
    Private Sub Cobro_Cuenta_Corriente()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(monto) as total FROM cuenta_corriente WHERE fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  operacion ='PAGO' AND caja ='SI'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoPagos_Cta_Cte = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
        End If

        Lector.Close()

        If vMontoPagos_Cta_Cte <> 0 Then
            AgregoItemGrilla("Cobro Cuenta Corriente", vMontoPagos_Cta_Cte)
        End If

    End Sub

    ''' <summary>
    ''' Sums expenses flagged caja='SI'. They are listed negated and subtracted in the totals.
    ''' </summary>
    Private Sub Gastos()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(gasto_monto) as total FROM gastos WHERE gasto_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  caja ='SI'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoGastos = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
        End If

        Lector.Close()

        If vMontoGastos <> 0 Then
            AgregoItemGrilla("Gastos", vMontoGastos * -1)
        End If


    End Sub

    ''' <summary>
    ''' Sums withdrawals flagged caja='SI'. They are listed negated and subtracted in the totals.
    ''' </summary>
    Private Sub RetirosCaja()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(ret_monto) as total FROM caja_retiros WHERE ret_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  caja ='SI'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoRetiroCaja = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
        End If

        Lector.Close()
        If vMontoRetiroCaja <> 0 Then
            AgregoItemGrilla("Retiros de Caja", vMontoRetiroCaja * -1)
        End If
    End Sub

    ''' <summary>
    ''' Sums deposits flagged caja='SI'. They are added to income.
    ''' </summary>
    Private Sub IngresosCaja()

        Dim unSQL As String
        Dim Comando As OdbcCommand
        Dim Lector As OdbcDataReader

        unSQL = "SELECT sum(ing_monto) as total FROM caja_ingresos WHERE ing_fecha between '" & Format(vfechaApertura, "yyyy-MM-dd HH:mm:ss") & "' AND '" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' AND  caja ='SI'  " & vCondicion

        Comando = New OdbcCommand(unSQL, class_ConexionODBC.CONN)
        Lector = Comando.ExecuteReader()

        If Lector.Read() Then
            vMontoIngresoCaja = IIf(IsDBNull(Lector("total")), "0", Convert.ToString(Lector("total")))
        End If

        Lector.Close()
        If vMontoIngresoCaja <> 0 Then
            AgregoItemGrilla("Ingresos a Caja", vMontoIngresoCaja)
        End If

    End Sub

    ''' <summary>
    ''' A typed period becomes a comma, so the text that LDIF_TextChanged parses always uses a comma
    ''' as the decimal mark.
    ''' </summary>
    Private Sub tmon_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tmon.KeyPress

        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

    End Sub

    ''' <summary>
    ''' Saves the counted amount and the difference to the row closed on load, found by CAJA_ID.
    ''' This runs on every focus loss, so the last values entered overwrite earlier ones.
    ''' </summary>
    Private Sub tmon_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmon.LostFocus
        Dim sql As String
        sql = "UPDATE caja SET caja_total_real='" & Convertir(vTotalRealCaja) & "' ,caja_diferencia ='" & Convertir(vDiferencia) & "'  WHERE caja_id= '" & CAJA_ID & "' "
        class_ConexionODBC.ExecuteSimple(sql)

    End Sub

    ''' <summary>
    ''' Recomputes the difference on every text change, and text that is not numeric counts as 0.
    ''' Example: an expected 6000 with 5950 typed gives -50, rounded to sys_cant_dec decimals. A
    ''' negative result means less was counted than expected.
    ''' </summary>
    Private Sub LDIF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmon.TextChanged

        If Not IsNumeric(tmon.Text) Then
            vTotalRealCaja = 0
        Else
            vTotalRealCaja = CDbl(tmon.Text)
        End If
        vDiferencia = Math.Round(vTotalRealCaja - vTotalEnCaja, My.Forms.inicioCentral.sys_cant_dec)
        ldif.Text = " $ " & vDiferencia.ToString()

    End Sub


End Class
