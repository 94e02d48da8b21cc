Imports System.Data.Odbc

''' <summary>
''' Finds sales and delivery notes (view_ventas), shows the lines of the selected one and applies
''' what the change dialogs return. grilla_det keeps the column order of the sale screen's grid (0
''' code, 1 description, 2 quantity, 3 unit price, 4 total, 5 IVA, 6 price without IVA, 7 cost),
''' because the invoicing reads the grid it receives by those indexes.
''' </summary>
Public Class Ventas_GESTION

    ''' <summary>
    ''' The sale shown in the detail. Each change menu reads its fields, and its factura_numero is
    ''' the fact_id that every UPDATE targets. MuestroVenta replaces it with a fresh instance on
    ''' each selection.
    ''' </summary>
    Private vVenta As New VENTAS_Class(0)

    Private Sub Ventas_GESTION_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The type filter must match fact_tipo exactly, so the two extra entries only find rows
        ' whose stored type is written the same way.
        LlenoCombo_Tipo_de_Venta(ctipo)
        ctipo.Items.Add("ENTREGA (E)")
        ctipo.Items.Add("RECEPCION (R)")
        LlenoCombo_Estados_Factura(cest, "")
        ' The detail grid needs its columns before MuestroVenta can add rows by position.
        InicializoGrillaDetalle()
    End Sub

    Private Sub Ventas_GESTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(27) is Escape. Marking it handled keeps the key from going on to a control before
        ' the window closes.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists the sale unaVenta alone and shows its lines.
    ''' </summary>
    Public Sub SeleccionoVentaRemotamente(ByVal unaVenta As Double)
        ' The number stays in tnumero, so later searches from menuNuevo keep returning only this
        ' sale until the box is cleared.
        tnumero.Text = unaVenta.ToString
        EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' A sale number searches that sale alone; otherwise the dates, type, state and customer
    ''' filter the list.
    ''' </summary>
    Private Sub EjecutoConsulta()
        Dim vValores As New List(Of Object)
        ' IFNULL keeps sales with no state in the list, since a plain <> comparison against NULL
        ' would drop them. vCondicionAdmin is appended as raw text and must read as a continuation
        ' of the WHERE clause.
        Dim strSql As String = "SELECT Numero, Fecha, fact_tipo as Tipo, fact_numero as Comprobante, fact_estado as Estado, cliente as Cliente, Total, FormaPago, " & _
                               " vendedor as Vendedor, FormaEnvio, origen as Origen, destino as Destino, fecha_caduca as Caducidad " & _
                               " FROM view_ventas WHERE IFNULL(fact_estado,'') <> 'Eliminado' " & inicioCentral.vCondicionAdmin
        ' With a number typed, the dates, type, state and customer are all ignored.
        If tnumero.Text <> "" Then
            strSql = strSql & " AND Numero = ? "
            vValores.Add(tnumero.Text)
        Else
            strSql = strSql & " AND Fecha BETWEEN ? AND ? "
            ' The times widen the range to whole days. Picking the same day in both boxes covers
            ' it from 00:00:00 to 23:59:59.
            vValores.Add(Format(fecha1.Value, "yyyy-MM-dd 00:00:00"))
            vValores.Add(Format(fecha2.Value, "yyyy-MM-dd 23:59:59"))
            If ctipo.Text <> "Todos" Then
                strSql = strSql & " AND fact_tipo = ? "
                vValores.Add(ctipo.Text)
            End If
            If cest.Text <> "Todos" And cest.Text <> "" Then
                strSql = strSql & " AND fact_estado = ? "
                vValores.Add(cest.Text)
            End If
            If tcliente.Text <> "" Then
                strSql = strSql & " AND cliente LIKE ? "
                ' The % on both sides makes this a contains match, so "ana" also finds "Juliana".
                vValores.Add("%" & tcliente.Text & "%")
            End If
        End If
        strSql = strSql & " ORDER BY Numero DESC "

        Try
            ' The adapter works from the connection string rather than the shared CONN that the
            ' other statements here use.
            Dim oAdp As New OdbcDataAdapter(strSql, class_ConexionODBC.CONN_STRING)
            For Each unValor As Object In vValores
                ' ODBC placeholders are positional. Parameter names are left empty, and vValores
                ' must be filled in the same order as the ? marks in strSql.
                oAdp.SelectCommand.Parameters.Add(New OdbcParameter("", unValor))
            Next
            Dim oDt As New DataTable
            oAdp.Fill(oDt)
            grilla.DataSource = oDt
            lcant.Text = "Cantidad de Registros: " & grilla.RowCount.ToString()
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message, vsistema_nombre)
        End Try
        ' Runs even after a failed fill. The detail follows whichever row is current after
        ' binding, or is cleared when the list is empty.
        MuestroVenta()
    End Sub

    Private Sub InicializoGrillaDetalle()
        ' Clearing columns as well as rows lets this run again on every selection without piling
        ' up columns.
        grilla_det.Rows.Clear()
        grilla_det.Columns.Clear()
        grilla_det.Columns.Add("Codigo", "Codigo")
        grilla_det.Columns.Add("Producto", "Producto")
        grilla_det.Columns.Add("Cant", "Cant")
        grilla_det.Columns.Add("P. Unit", "P. Unit")
        grilla_det.Columns.Add("P. Total", "P. Total")
        grilla_det.Columns.Add("Iva Unit", "Iva Unit")
        grilla_det.Columns.Add("PreSIVA", "PreSIVA")
        grilla_det.Columns.Add("PreCosto", "PreCosto")
        grilla_det.Columns(0).Width = 160
        grilla_det.Columns(1).Width = 420
        ' Columns 5 to 7 are hidden but kept, since invoicing reads IVA, price without IVA and
        ' cost by those indexes.
        For i As Integer = 5 To 7
            grilla_det.Columns(i).Visible = False
        Next
    End Sub

    Private Function VentaSeleccionada() As Double
        ' 0 stands for "nothing selected". Every menu checks for it before acting, and
        ' MuestroVenta stops on it.
        If grilla.CurrentRow Is Nothing Then Return 0
        Return CDbl(grilla.CurrentRow.Cells("Numero").Value)
    End Function

    Private Function CeldaSeleccionada(ByVal unaColumna As String) As Object
        ' DBNull matches an empty database cell. Callers use IsDBNull or Convert.ToString, which
        ' turns it into "".
        If grilla.CurrentRow Is Nothing Then Return DBNull.Value
        Return grilla.CurrentRow.Cells(unaColumna).Value
    End Function

    ''' <summary>
    ''' Loads the selected sale and its lines; with nothing selected the detail stays empty.
    ''' </summary>
    Private Sub MuestroVenta()
        Dim unaVenta As Double = VentaSeleccionada()
        InicializoGrillaDetalle()
        ' A new empty sale keeps the previous selection's data from lingering when nothing is
        ' selected now.
        vVenta = New VENTAS_Class(0)
        lventa.Text = ""
        lobs.Text = ""
        If unaVenta = 0 Then Exit Sub

        vVenta.buscarUnaVenta(unaVenta)
        ' Lines come straight from factura_detalle by fact_id, not from the detail view the sale
        ' screen uses.
        Dim cmd As New OdbcCommand("SELECT prod_id, prod_desc, prod_cant, prod_preciou, prod_iva_xcant, prod_preciou_sin_iva, prod_precos FROM factura_detalle WHERE fact_id = ? ", CONN)
        cmd.Parameters.Add(New OdbcParameter("", CStr(unaVenta)))
        Dim rs As OdbcDataReader = cmd.ExecuteReader
        While rs.Read
            ' The line total is rounded to sys_cant_dec decimals. With 2 decimals, 3 * 0.333 =
            ' 0.999 is shown as 1.
            grilla_det.Rows.Add(rs("prod_id"), rs("prod_desc"), rs("prod_cant"), rs("prod_preciou"), _
                                Math.Round(rs("prod_cant") * rs("prod_preciou"), inicioCentral.sys_cant_dec), _
                                rs("prod_iva_xcant"), rs("prod_preciou_sin_iva"), rs("prod_precos"))
        End While
        rs.Close()

        lventa.Text = "Venta Nro: " & vVenta.factura_numero & " | " & vVenta.venta_tipo & " | Estado: " & vVenta.estado_de_venta & _
                      " | Forma de Pago: " & vVenta.forma_de_pago & " | Vendedor: " & vVenta.Vendedor & " | Transportista: " & vVenta.Transporte
        lobs.Text = "Observacion: " & vVenta.Observacion
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        MuestroVenta()
    End Sub

    ''' <summary>
    ''' Runs one statement with the given values, in order, and shows an error instead of raising.
    ''' </summary>
    Private Function EjecutoSQL(ByVal unSQL As String, ByVal ParamArray unosValores() As Object) As Boolean
        Dim cmd As New OdbcCommand(unSQL, CONN)
        For Each unValor As Object In unosValores
            ' A Nothing value becomes an empty string. DBNull is not Nothing and is passed as it
            ' is.
            cmd.Parameters.Add(New OdbcParameter("", If(unValor, "")))
        Next
        Try
            cmd.ExecuteNonQuery()
            ' True means only that no error was raised; an UPDATE that matched no row still
            ' returns True.
            Return True
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves one changed field of the selected sale, writes its history and shows it again.
    ''' </summary>
    Private Sub ActualizoVenta(ByVal unSQL As String, ByVal unValor As Object, ByVal unDetalle As String)
        ' factura_numero always goes last, so every statement passed here must end with "WHERE
        ' fact_id = ?". History is written only when the statement ran without error.
        If EjecutoSQL(unSQL, unValor, vVenta.factura_numero) Then
            CargoLogFacturaHIST(vVenta.factura_numero, unDetalle)
        End If
    End Sub

    Private Sub RefrescoVenta()
        ' Re-querying by number narrows the list to this one sale after every change and reloads
        ' vVenta with the saved values.
        Dim unaVenta As Double = CDbl(vVenta.factura_numero)
        SeleccionoVentaRemotamente(unaVenta)
    End Sub

    ''' <summary>
    ''' True when the selected document took its lines out of productos: every sale but a quote. The
    ''' delivery notes (with an origin) move stock between places instead.
    ''' </summary>
    Private Function AlteraStock() As Boolean
        ' Convert.ToString turns a DBNull origin into "", so any document without an origin counts
        ' as a stock-moving sale.
        Return vVenta.venta_tipo <> "PRESUPUESTO" And Convert.ToString(CeldaSeleccionada("Origen")) = ""
    End Function

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' "Cancelado" and the configured return state (ven_est_dev) give the stock back; leaving them
    ''' for another state takes it out again.
    ''' </summary>
    Private Sub menuEstado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEstado.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_EST
        Dim vAnterior As String = vVenta.estado_de_venta
        Dim vNuevo As String
        unFrm.LlenarCombos(vAnterior)
        unFrm.ShowDialog()
        vNuevo = unFrm.RetornoEstado()
        unFrm.Dispose()
        If vNuevo = "" Or vNuevo = "Todos" Or vNuevo = vAnterior Then Exit Sub

        ActualizoVenta("UPDATE factura SET fact_estado = ? WHERE fact_id = ?", vNuevo, "Cambio de Estado: " & vAnterior & " a " & vNuevo)
        If AlteraStock() Then
            Dim vDevuelve As Boolean = (vNuevo = "Cancelado" Or vNuevo = inicioCentral.ven_est_dev)
            ' The devol_stock flag keeps stock from moving twice. Moving from Cancelado to
            ' ven_est_dev does nothing because the flag is already SI. Moving from a normal state
            ' to Cancelado returns the stock. Moving back out takes it again and resets the flag
            ' to NO on the next line.
            If vDevuelve And vVenta.Devolvio_Stock <> "SI" Then
                vVenta.Devolucion_Stock("por Cambio de Estado")
            ElseIf Not vDevuelve And vVenta.Devolvio_Stock = "SI" Then
                vVenta.Reintegro_Stock()
                EjecutoSQL("UPDATE factura SET devol_stock = 'NO' WHERE fact_id = ?", vVenta.factura_numero)
            End If
        End If
        RefrescoVenta()
    End Sub

    ''' <summary>
    ''' The customer's account follows the payment method: leaving CUENTA CORRIENTE drops the debt
    ''' (not allowed once it has payments), entering it books the sale as debt.
    ''' </summary>
    Private Sub menuFormaPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFormaPago.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_FPAGO
        Dim vAnterior As String = vVenta.forma_de_pago
        Dim vNueva As String
        unFrm.vFPagoActual = vAnterior
        unFrm.LlenarCombos(vAnterior)
        unFrm.ShowDialog()
        vNueva = unFrm.RetornoFormaPago()
        unFrm.Dispose()
        ' Choosing the same method, or closing without a choice, leaves the sale and the account
        ' untouched.
        If vNueva = "" Or vNueva = vAnterior Then Exit Sub

        ' Payments are checked only when leaving CUENTA CORRIENTE, since only then is the debt row
        ' deleted.
        If vAnterior = "CUENTA CORRIENTE" And Existe_Venta_Cta_Cte(vVenta.factura_numero) Then
            MsgBox("La venta tiene pagos en Cuenta Corriente, no es posible cambiar su forma de pago.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If vNueva = "CUENTA CORRIENTE" And Recupero_CLIENTE_HAB_CTA(vVenta.cliente_id_venta) = False Then
            MsgBox("El cliente de la venta no tiene habilitada la Cuenta Corriente.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        ActualizoVenta("UPDATE factura SET fact_fpago = ? WHERE fact_id = ?", vNueva, "Cambio de Forma de Pago: " & vAnterior & " a " & vNueva)
        ' vAnterior and vNueva always differ at this point, so at most one of the delete and
        ' insert runs for each side of the change.
        If vAnterior = "CUENTA CORRIENTE" Then
            EjecutoSQL("DELETE FROM cuenta_corriente WHERE fact_id = ? AND operacion = 'DEUDA'", vVenta.factura_numero)
        End If
        If vNueva = "CUENTA CORRIENTE" Then
            ' The debt is booked for the full sale total at the current time, under this system's
            ' sys_negocio, with caja and commission set to NO.
            EjecutoSQL("INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id, fecha, caja, autoriza, comision_vendedor, negocio) VALUES ('DEUDA', ?, ?, ?, ?, 'NO', '', 'NO', ?)", _
                       Convertir(vVenta.total_venta), vVenta.cliente_id_venta, vVenta.factura_numero, Format(Now, "yyyy-MM-dd HH:mm:ss"), inicioCentral.sys_negocio)
        End If
        RefrescoVenta()
    End Sub

    Private Sub menuVendedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVendedor.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_VEND
        Dim vNuevo As String
        unFrm.LlenarCombos(vVenta.Vendedor)
        unFrm.ShowDialog()
        vNuevo = unFrm.RetornoVendedor()
        unFrm.Dispose()
        ' Comparing before the update keeps the old salesperson available for the history text on
        ' the next line.
        If vNuevo = "" Or vNuevo = vVenta.Vendedor Then Exit Sub
        ActualizoVenta("UPDATE factura SET fact_vendedor = ? WHERE fact_id = ?", vNuevo, "Cambio de Vendedor: " & vVenta.Vendedor & " a " & vNuevo)
        RefrescoVenta()
    End Sub

    Private Sub menuTransportista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTransportista.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_TRANSP
        Dim vNuevo As String
        unFrm.LlenarCombos(vVenta.Transporte)
        unFrm.ShowDialog()
        vNuevo = unFrm.RetornoTransportista()
        unFrm.Dispose()
        If vNuevo = "" Or vNuevo = vVenta.Transporte Then Exit Sub
        ' The carrier is stored in factura_cliente, not in factura, but is still keyed by fact_id.
        ActualizoVenta("UPDATE factura_cliente SET clie_transport = ? WHERE fact_id = ?", vNuevo, "Cambio de Transportista: " & vVenta.Transporte & " a " & vNuevo)
        RefrescoVenta()
    End Sub

    Private Sub menuCaducidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCaducidad.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_CADUC
        Dim vActual As Object = CeldaSeleccionada("Caducidad")
        ' A sale with no expiry date starts the dialog at today's date.
        unFrm.unaFechaOrig = IIf(IsDBNull(vActual), Today, vActual)
        unFrm.tcad.Value = unFrm.unaFechaOrig
        unFrm.ShowDialog()
        ' The dialog keeps a rejected date in unaFecha, so only a later, different date counts.
        If unFrm.unaFecha > Now And unFrm.unaFecha <> unFrm.unaFechaOrig Then
            ActualizoVenta("UPDATE factura SET fecha_caduca = ? WHERE fact_id = ?", Format(unFrm.unaFecha, "yyyy-MM-dd"), "Cambio de Fecha de Caducidad: " & unFrm.RetornoFechaCaducidad())
        End If
        unFrm.Dispose()
        RefrescoVenta()
    End Sub

    Private Sub menuFechaRemito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFechaRemito.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_FECHA_REMITO
        ' Unlike the expiry date, this has no DBNull fallback, because every listed sale has a
        ' Fecha.
        unFrm.unaFechaOrig = CeldaSeleccionada("Fecha")
        unFrm.tcad.Value = unFrm.unaFechaOrig
        unFrm.ShowDialog()
        ' An unset unaFecha means the dialog was left without a new date, and an equal date writes
        ' nothing.
        If unFrm.unaFecha <> Nothing And unFrm.unaFecha <> unFrm.unaFechaOrig Then
            ActualizoVenta("UPDATE factura SET fact_fecha = ? WHERE fact_id = ?", Format(unFrm.unaFecha, "yyyy-MM-dd HH:mm:ss"), "Cambio de Fecha del Remito: " & unFrm.RetornoFechaRemito())
        End If
        unFrm.Dispose()
        RefrescoVenta()
    End Sub

    Private Sub menuObservacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuObservacion.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        Dim unFrm As New Ventas_GESTION_OBS
        Dim vNueva As String
        unFrm.tobs.Text = vVenta.Observacion
        unFrm.ShowDialog()
        vNueva = unFrm.tobs.Text
        unFrm.Dispose()
        ' An unchanged text writes nothing, so closing the dialog as it was adds no history entry.
        If vNueva = vVenta.Observacion Then Exit Sub
        ActualizoVenta("UPDATE factura SET fact_obs = ? WHERE fact_id = ?", vNueva, "Cambio de Observacion")
        RefrescoVenta()
    End Sub

    Private Sub menuFacturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFacturar.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        ' The invoicing dialog receives the sale type, the current time as text and the number of
        ' lines to bill.
        Dim unFrm As New Ventas_GESTION_FAC(vVenta.venta_tipo, Now.ToString, grilla_det.RowCount)
        unFrm.Numero_de_Venta = vVenta.factura_numero
        unFrm.ShowDialog()
        If unFrm.Cancelado = False Then
            ' grilla_det is handed over as the source of the lines, which is why its column order
            ' must not change.
            GENERACION_DE_FACTURA(unFrm.Tipo_de_Factura_Seleccionado, vVenta, grilla_det, unFrm.Fecha_Factura_Seleccionado, unFrm.Pagina_to_Print)
        End If
        unFrm.Dispose()
        RefrescoVenta()
    End Sub

    ''' <summary>
    ''' Opens an order or quote in the sale screen to be rewritten; closing it there saves over the
    ''' same sale.
    ''' </summary>
    Private Sub menuEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEditar.Click
        If VentaSeleccionada() = 0 Then Exit Sub
        ' Delivery notes carry an origin and are refused even when their type is an order or a
        ' quote.
        If (vVenta.venta_tipo <> "PEDIDO (X)" And vVenta.venta_tipo <> "PRESUPUESTO") Or Convert.ToString(CeldaSeleccionada("Origen")) <> "" Then
            MsgBox("Solo es posible editar Pedidos (X) y Presupuestos de venta.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If Existe_Venta_Cta_Cte(vVenta.factura_numero) Then
            MsgBox("La venta tiene pagos en Cuenta Corriente, no es posible editarla.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        ' The sale screen is shown first, so the user sees the sale in progress that blocks the
        ' edit.
        VENTAS_ABM.Show()
        If VENTAS_ABM.grilla.RowCount > 0 Then
            MsgBox("Hay una venta en curso en la pantalla de ventas, cierrela o limpiela antes de editar.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        ' True puts VENTAS_ABM in edit mode, keeping this sale's number as the one to save over.
        VENTAS_ABM.Cargar_Items_Venta(vVenta.factura_numero, vVenta.cliente_id_venta, vVenta.entrega_forma_venta, vVenta.venta_tipo, True)
        VENTAS_ABM.Focus()
    End Sub

End Class
