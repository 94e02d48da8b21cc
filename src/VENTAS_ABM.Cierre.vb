Partial Public Class VENTAS_ABM
    Inherits System.Windows.Forms.Form

#Region "TOTALES EN PANTALLA"

    ''' <summary>
    ''' Works the sale totals out of the grid (items col 2, subtotal col 4, IVA col 5, cost col 7
    ''' x col 2) and shows them with the discount and surcharge of the payment method.
    ''' </summary>
    Public Sub ActualizoDatosEnPantalla()
        ' Totals are recomputed from the grid on every call, so they follow any row added, changed
        ' or removed. Each one is converted with CStr before being stored in vventa.
        vventa.cantitems_venta = CStr(SumoColumna(vcol_cant))
        vventa.subtotal_venta = CStr(SumoColumna(vcol_ptotal))
        vventa.total_iva_venta = CStr(SumoColumna(vcol_iva))
        ' Cost is unit cost times quantity for each row. Two units at 30 plus one unit at 15 give
        ' 75.
        vventa.total_costo = CStr(SumoColumna_x_CANT(vcol_costo, vcol_cant))
        ' In a combined payment the card pays what the cash part leaves.
        If vventa.forma_de_pago = "PAGO COMBINADO" Then
            ' total_venta is read from vventa rather than computed here. A total of 1000 with 400
            ' in cash leaves 600 for the card.
            vventa.combinado_tarjeta = vventa.total_venta - vventa.combinado_efectivo
        End If

        lcantidad.Text = "Cant. Items: " & vventa.cantitems_venta
        ' Each amount is formatted with sys_cant_dec decimals, the same precision the sums are
        ' rounded to.
        lsub.Text = FormatNumber(vventa.subtotal_venta, inicioCentral.sys_cant_dec)
        ' Discount and surcharge are shown as amounts, derived from their percentages of the
        ' subtotal through Pesos_Porcentaje.
        ldes.Text = FormatNumber(Pesos_Porcentaje(vventa.descuentos_porc), inicioCentral.sys_cant_dec)
        lint.Text = FormatNumber(Pesos_Porcentaje(vventa.intereses_porc), inicioCentral.sys_cant_dec)
        liva.Text = FormatNumber(vventa.total_iva_venta, inicioCentral.sys_cant_dec)
        ltotal.Text = "$" & FormatNumber(vventa.total_venta, inicioCentral.sys_cant_dec)
        If vventa.forma_de_pago = "CUENTA CORRIENTE" Then
            ' Shows the amount left on the account. A total of 500 with 100 paid now shows 400.
            lcuenta.Text = "A Cuenta Corriente $ " & FormatNumber(vventa.total_venta - CDbl(vventa.abona_ctacte_monto), inicioCentral.sys_cant_dec)
        Else
            lcuenta.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The amount a percent of the subtotal stands for: 10 on a subtotal of 200 gives 20.
    ''' </summary>
    Private Function Pesos_Porcentaje(ByVal unPorc As Double) As Double
        ' The subtotal comes from vventa, so it is current only after the sums at the top of
        ' ActualizoDatosEnPantalla have run. The result is rounded to sys_cant_dec decimals.
        Return Math.Round(CDbl(vventa.subtotal_venta) * unPorc / 100, inicioCentral.sys_cant_dec)
    End Function

    Private Function SumoColumna(ByVal unaCol As Integer) As Double
        Dim vtotal_final As Double = 0
        For Each Rx As DataGridViewRow In grilla.Rows
            ' Val reads each cell as a number, always taking a period as the decimal mark whatever
            ' the culture.
            vtotal_final = vtotal_final + Val(Rx.Cells(unaCol).Value)
        Next
        ' The sum is rounded once at the end, not row by row.
        Return Math.Round(vtotal_final, inicioCentral.sys_cant_dec)
    End Function

    Private Function SumoColumna_x_CANT(ByVal unaCol As Integer, ByVal otraCol As Integer) As Double
        Dim vtotal_final As Double = 0
        For Each Rx As DataGridViewRow In grilla.Rows
            ' Multiplies the two cells row by row before adding. Rows (2 x 30) and (1 x 15) give
            ' 75.
            vtotal_final = vtotal_final + (Val(Rx.Cells(unaCol).Value) * Val(Rx.Cells(otraCol).Value))
        Next
        Return Math.Round(vtotal_final, inicioCentral.sys_cant_dec)
    End Function

    ''' <summary>
    ''' Sums column unaCol over the rows whose code (column 0) is unProd.
    ''' </summary>
    Private Function SumoColumna_Producto(ByVal unaCol As Integer, ByVal unProd As String) As Double
        Dim vtotal_final As Double = 0
        For Each Rx As DataGridViewRow In grilla.Rows
            ' The code is compared with the cell value, and every matching row counts. A product
            ' entered on two rows with quantities 2 and 3 gives 5.
            If unProd = Rx.Cells(vcol_codigo).Value Then
                vtotal_final = vtotal_final + Val(Rx.Cells(unaCol).Value)
            End If
        Next
        Return Math.Round(vtotal_final, inicioCentral.sys_cant_dec)
    End Function

#End Region

#Region "BOTONES"

    Private Sub bcerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcerrar.Click
        Cerrar_Venta_Completa()
    End Sub

    Private Sub bformaspago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bformaspago.Click
        FormasDePago()
    End Sub

    Private Sub binicializo_venta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles binicializo_venta.Click
        InicializoVentaConMensaje()
    End Sub

    Private Sub InicializoVentaConMensaje()
        ' Button2 (No) is the default, so Enter does not discard the sale.
        Dim vRespuesta As MsgBoxResult = MessageBox.Show("¿Esta seguro que deseea inicializar la venta?," & Chr(13) & " Se perderan los datos actuales", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If vRespuesta = MsgBoxResult.Yes Then
            InicializoVenta()
        End If
        ' Focus returns to the code box whether or not the sale was reset.
        tcod.Focus()
    End Sub

#End Region

#Region "FORMAS DE PAGO"

    Private Sub FormasDePago()
        Dim unFrm As New Ventas_Formas_Pago
        Dim vForma, vDetalle As String
        Dim vPorc As Double

        ' ShowDialog blocks until the payment form closes. Its values are read before Dispose
        ' releases it.
        unFrm.ShowDialog()
        vForma = unFrm.RetornoFormaPago()
        vDetalle = unFrm.RetornoDetalle()
        vPorc = unFrm.RetornoPorcentaje()
        ' vseleccion False means the dialog closed without a choice, so the current payment method
        ' stays unchanged.
        If unFrm.vseleccion = False Then
            unFrm.Dispose()
            tcod.Focus()
            Exit Sub
        End If

        ' An account sale needs a customer whose account is enabled.
        If vForma = "CUENTA CORRIENTE" And Recupero_CLIENTE_HAB_CTA(vventa.cliente_id_venta) = False Then
            MsgBox("El cliente seleccionado no tiene habilitada la Cuenta Corriente.", MsgBoxStyle.Critical, vsistema_nombre)
            unFrm.Dispose()
            tcod.Focus()
            Exit Sub
        End If

        vventa.forma_de_pago = vForma
        vventa.forma_de_pago_det = vDetalle
        ' formas_pago_det.valor below 0 is a discount and above 0 a surcharge.
        vventa.descuentos_porc = IIf(vPorc < 0, -vPorc, 0)
        vventa.intereses_porc = IIf(vPorc > 0, vPorc, 0)
        ' Card, terminal, cash part and down payment are taken only from inputs the dialog left
        ' enabled; the others are blanked or set to 0.
        vventa.tarjeta = IIf(unFrm.ctarjeta.Enabled, unFrm.ctarjeta.Text, "")
        vventa.POSTNET = IIf(unFrm.tpostnet.Enabled, unFrm.tpostnet.Text, "")
        vventa.combinado_efectivo = IIf(unFrm.tefectivo.Enabled, CDbl(unFrm.tefectivo.Text), 0)
        ' The card share starts at 0. For a combined payment, ActualizoDatosEnPantalla fills it in
        ' below.
        vventa.combinado_tarjeta = 0
        vventa.abona_ctacte_monto = IIf(unFrm.tentrega.Enabled, CDbl(unFrm.tentrega.Text), 0)
        unFrm.Dispose()

        ' Shows the method followed by " - " and the detail, or the method alone when the detail
        ' is empty.
        lformapago.Text = vventa.forma_de_pago & IIf(vDetalle <> "", " - " & vDetalle, "")
        ActualizoDatosEnPantalla()
        tcod.Focus()
    End Sub

#End Region

#Region "CIERRE DE VENTA"

    Private Sub Cerrar_Venta_Completa()
        ' A sale with no rows cannot be closed.
        If grilla.RowCount = 0 Then
            MsgBox("Error, no es posible cerrar una venta vacia." + vbNewLine + vbNewLine + _
                   "Verifique los productos ingresados.", MsgBoxStyle.Critical, vsistema_nombre)
            tcod.Focus()
            Exit Sub
        End If
        ' With cash control on, a sale closes only while the register is open.
        If inicioCentral.sys_control_caja <> "NO" Then
            ' Reloads the register configuration so that caja_estado reflects the current state
            ' before it is checked.
            RecuperoConf_Caja()
            If inicioCentral.caja_estado <> "ABIERTA" Then
                MsgBox("Error, la caja se encuentra cerrada." + vbNewLine + vbNewLine + _
                       "Realice la Apertura de Caja para cerrar la venta.", MsgBoxStyle.Critical, vsistema_nombre)
                Exit Sub
            End If
        End If
        ' The invoice type is read from the label lventa. AndAlso skips the CUIT check for any
        ' other type.
        If lventa.Text = "FACTURA A" AndAlso mkf_validacuit(vventa.cliente_cuit) = False Then
            MsgBox("Error, una FACTURA A requiere un cliente con un numero de CUIT válido.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        ' Repeats the check from FormasDePago against the customer set at the moment of closing.
        If vventa.forma_de_pago = "CUENTA CORRIENTE" And Recupero_CLIENTE_HAB_CTA(vventa.cliente_id_venta) = False Then
            MsgBox("Error, el cliente seleccionado no tiene habilitada la Cuenta Corriente.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        ' GUARDO_VENTA catches its own errors, so the cursor is restored on both success and
        ' failure.
        Me.Cursor = Cursors.WaitCursor
        GUARDO_VENTA()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the sale in one transaction: header, customer, history, one detail row per grid row,
    ''' the stock taken out (not for PRESUPUESTO) and, on account, the debt. With vVentaEDICION_ID
    ''' set, that sale is rewritten: its stock comes back first and its lines and debt are replaced.
    ''' </summary>
    Private Sub GUARDO_VENTA()
        Dim xcmd As New OdbcCommand
        Dim strSQL As String
        Dim strSQLFactura As String
        Dim tr As OdbcTransaction
        Dim vDetalle As String
        Dim fila As Integer
        Dim vstock_anterior As Double

        ' Totals are refreshed from the grid first, so the saved header matches the detail rows
        ' saved below.
        ActualizoDatosEnPantalla()
        ' Every statement below runs in this transaction on the shared connection CONN, including
        ' the lookups that receive tr.
        tr = CONN.BeginTransaction
        Try
            xcmd.Connection = CONN
            xcmd.Transaction = tr

            ' A value of 0 means a new sale; any other value is the fact_id of the sale being
            ' edited.
            If vVentaEDICION_ID = 0 Then
                strSQLFactura = "INSERT INTO factura (fact_total, fact_subtotal, fact_items, fact_desc, fact_costo, fact_iva, fact_recargo, fact_ctacte, fact_fpago, fact_fpago_det, " & _
                                " fact_envio, fact_estado, fact_responsable, fact_host, fact_tipo, fact_vendedor, comision_vendedor, fact_obs, negocio, postnet, tarjeta, combinado_efe, combinado_tar, fact_fecha, fact_numero) " & _
                                " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                xcmd.CommandText = strSQLFactura
                ParametrosFactura(xcmd)
                ' The date and the number fill the last two of the 25 columns, after the values
                ' added by ParametrosFactura.
                AgregoParametro(xcmd, Format(Now, "yyyy-MM-dd HH:mm:ss"))
                ' The number is drawn inside the transaction, so a rollback gives it back.
                AgregoParametro(xcmd, NumeracionTalonario(vventa.venta_tipo, tr))
                xcmd.ExecuteNonQuery()
                ' The id generated by this INSERT, read inside tr, becomes the fact_id of every
                ' row written below.
                vventa.factura_numero = LastInsertID(tr)
                vDetalle = "Alta de " + vventa.venta_tipo + " Estado: " + vventa.estado_de_venta
            Else
                vventa.factura_numero = vVentaEDICION_ID
                ' The old lines give their stock back unless the sale never took it (a quote) or
                ' already gave it back.
                xcmd.CommandText = "SELECT fact_tipo, devol_stock FROM factura WHERE fact_id = ?"
                xcmd.Parameters.Clear()
                AgregoParametro(xcmd, vventa.factura_numero)
                Dim rs As OdbcDataReader = xcmd.ExecuteReader
                ' When rs.Read finds no sale, vDevuelve is False and no stock is returned.
                Dim vDevuelve As Boolean = rs.Read AndAlso rs.GetString(0) <> "PRESUPUESTO" AndAlso rs.GetString(1) = "NO"
                rs.Close()
                If vDevuelve Then ReestablecerSTOCK(vVentaEDICION_ID, tr)

                strSQLFactura = "UPDATE factura SET fact_total = ?, fact_subtotal = ?, fact_items = ?, fact_desc = ?, fact_costo = ?, fact_iva = ?, fact_recargo = ?, fact_ctacte = ?, fact_fpago = ?, fact_fpago_det = ?, " & _
                                " fact_envio = ?, fact_estado = ?, fact_responsable = ?, fact_host = ?, fact_tipo = ?, fact_vendedor = ?, comision_vendedor = ?, fact_obs = ?, negocio = ?, postnet = ?, tarjeta = ?, combinado_efe = ?, combinado_tar = ?, " & _
                                " fact_editada = 'SI', devol_stock = 'NO' WHERE fact_id = ?"
                xcmd.CommandText = strSQLFactura
                ParametrosFactura(xcmd)
                AgregoParametro(xcmd, vventa.factura_numero)
                xcmd.ExecuteNonQuery()
                ' Only the DEUDA rows of this sale are removed from the account. Rows with other
                ' operations stay.
                For Each strSQL In New String() {"DELETE FROM factura_cliente WHERE fact_id = ?", "DELETE FROM factura_detalle WHERE fact_id = ?", "DELETE FROM cuenta_corriente WHERE fact_id = ? AND operacion = 'DEUDA'"}
                    xcmd.CommandText = strSQL
                    xcmd.Parameters.Clear()
                    AgregoParametro(xcmd, vventa.factura_numero)
                    xcmd.ExecuteNonQuery()
                Next
                vDetalle = "Edicion de " + vventa.venta_tipo + " Estado: " + vventa.estado_de_venta
            End If

            ' The customer fields are stored with the sale and rewritten on every save.
            strSQL = "INSERT INTO factura_cliente (fact_id, clie_id, clie_nomyape, clie_direccion, clie_telefono,clie_localidad,clie_iva,clie_cuit, clie_tipo_doc,clie_transport,clie_telefono2) " + _
                     " VALUES(?, ?, ?, ?, ?,?,?,?,?,?,?)"
            xcmd.CommandText = strSQL
            xcmd.Parameters.Clear()
            AgregoParametro(xcmd, vventa.factura_numero)
            AgregoParametro(xcmd, vventa.cliente_id_venta)
            AgregoParametro(xcmd, vventa.cliente_desc_venta)
            AgregoParametro(xcmd, vventa.cliente_dir_venta)
            AgregoParametro(xcmd, vventa.cliente_tel_venta)
            AgregoParametro(xcmd, vventa.cliente_loc_venta)
            AgregoParametro(xcmd, vventa.cliente_iva_venta)
            AgregoParametro(xcmd, vventa.cliente_cuit)
            AgregoParametro(xcmd, vventa.cliente_tipo_doc)
            AgregoParametro(xcmd, vventa.Transporte)
            AgregoParametro(xcmd, vventa.cliente_tel_venta2)
            xcmd.ExecuteNonQuery()

            ' Each save adds two history rows: the action and the responsible seller.
            For Each vAccion As String In New String() {vDetalle, "Responsable: " + vventa.cliente_vendedor_venta}
                xcmd.CommandText = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) VALUES(?, ?, ?)"
                xcmd.Parameters.Clear()
                AgregoParametro(xcmd, vventa.factura_numero)
                AgregoParametro(xcmd, vclass_login.NombreUsuario)
                AgregoParametro(xcmd, vAccion)
                xcmd.ExecuteNonQuery()
            Next

            ' One detail row is written per grid row, so a product entered on two rows gives two
            ' lines.
            For fila = 0 To grilla.Rows.Count - 1
                strSQL = "INSERT INTO factura_detalle (fact_id, prod_id, prod_desc, prod_cant, prod_preciou, prod_preciou_sin_iva, prod_iva_xcant, prod_prov_id, prod_precos) " + _
                         " VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?)"
                xcmd.CommandText = strSQL
                xcmd.Parameters.Clear()
                AgregoParametro(xcmd, vventa.factura_numero)
                AgregoParametro(xcmd, CStr(grilla(vcol_codigo, fila).Value))
                AgregoParametro(xcmd, CStr(grilla(vcol_descrip, fila).Value))
                ' The numeric cells pass through Convertir before binding, as the header values
                ' do.
                AgregoParametro(xcmd, Convertir(grilla(vcol_cant, fila).Value))
                AgregoParametro(xcmd, Convertir(grilla(vcol_punit, fila).Value))
                AgregoParametro(xcmd, Convertir(grilla(vcol_psiva, fila).Value))
                AgregoParametro(xcmd, Convertir(grilla(vcol_iva, fila).Value))
                ' The product's supplier is looked up inside tr for each row.
                AgregoParametro(xcmd, CStr(Recupero_PROVEEDOR_ID_PRODUCTO(grilla(vcol_codigo, fila).Value, tr)))
                AgregoParametro(xcmd, Convertir(grilla(vcol_costo, fila).Value))
                xcmd.ExecuteNonQuery()

                ' A quote does not alter stock.
                If vventa.venta_tipo <> "PRESUPUESTO" Then
                    ' Stock is read inside tr before the update so the history can record before
                    ' and after: 10 in stock and 3 sold gives 10 and 7.
                    vstock_anterior = Stock_Producto(grilla(vcol_codigo, fila).Value, tr)
                    xcmd.CommandText = "UPDATE productos SET prod_stock_act = prod_stock_act - ? WHERE prod_id = ?"
                    xcmd.Parameters.Clear()
                    AgregoParametro(xcmd, Convertir(grilla(vcol_cant, fila).Value))
                    AgregoParametro(xcmd, CStr(grilla(vcol_codigo, fila).Value))
                    xcmd.ExecuteNonQuery()
                    CargoLogProductoHistorico(grilla(vcol_codigo, fila).Value, "Venta de Producto | " + vventa.venta_tipo + " Nro: " + vventa.factura_numero, _
                                              vstock_anterior, vstock_anterior - grilla(vcol_cant, fila).Value, vclass_login.NombreUsuario, tr)
                End If
            Next

            ' On account the whole sale is owed, and what the customer pays now is its first
            ' payment (already counted in the register through fact_ctacte).
            If vventa.forma_de_pago = "CUENTA CORRIENTE" Then
                ' A sale of 500 with 100 paid now writes a DEUDA of 500 and a PAGO of 100, leaving
                ' 400 owed, the figure shown in lcuenta.
                MovimientoCtaCte(xcmd, "DEUDA", vventa.total_venta, "NO")
                If CDbl(vventa.abona_ctacte_monto) > 0 Then MovimientoCtaCte(xcmd, "PAGO", vventa.abona_ctacte_monto, "SI")
            End If

            ' Commit comes before logging, printing and reset. An error raised after this point
            ' shows the message, but the sale stays saved.
            tr.Commit()

            strSQL = vDetalle + ": " + vventa.factura_numero + " | Tipo: " + vventa.entrega_forma_venta + " | Cliente: " + vventa.cliente_id_venta + _
                     "  " + vventa.cliente_desc_venta
            CargoEventoLogQuery("Venta", strSQL, strSQLFactura)

            Imprimo_Venta()
            ' The grid is cleared only after a successful save. On error the rows stay so the sale
            ' can be closed again.
            InicializoVenta()

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " + vbNewLine + vbNewLine + ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                tr.Rollback()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' The 23 values shared by the INSERT and the UPDATE of factura, in their column order.
    ''' </summary>
    Private Sub ParametrosFactura(ByVal unCmd As OdbcCommand)
        ' Clears first, so the caller appends its last parameters after these: the date and number
        ' on insert, or the id on update.
        unCmd.Parameters.Clear()
        AgregoParametro(unCmd, Convertir(vventa.total_venta))
        AgregoParametro(unCmd, Convertir(vventa.subtotal_venta))
        AgregoParametro(unCmd, Convertir(vventa.cantitems_venta))
        ' Discount and surcharge are saved as amounts computed by Pesos_Porcentaje, not as
        ' percentages.
        AgregoParametro(unCmd, Convertir(Pesos_Porcentaje(vventa.descuentos_porc)))
        AgregoParametro(unCmd, Convertir(vventa.total_costo))
        AgregoParametro(unCmd, Convertir(vventa.total_iva_venta))
        AgregoParametro(unCmd, Convertir(Pesos_Porcentaje(vventa.intereses_porc)))
        AgregoParametro(unCmd, Convertir(vventa.abona_ctacte_monto))
        AgregoParametro(unCmd, vventa.forma_de_pago)
        AgregoParametro(unCmd, vventa.forma_de_pago_det)
        AgregoParametro(unCmd, vventa.entrega_forma_venta)
        AgregoParametro(unCmd, vventa.estado_de_venta)
        AgregoParametro(unCmd, vclass_login.NombreUsuario)
        AgregoParametro(unCmd, vclass_login.HostUsuario)
        AgregoParametro(unCmd, vventa.venta_tipo)
        AgregoParametro(unCmd, vventa.Vendedor)
        ' Account sales pay the seller's commission through their payments.
        AgregoParametro(unCmd, IIf(vventa.forma_de_pago = "CUENTA CORRIENTE", "NO", "SI"))
        AgregoParametro(unCmd, vventa.Observacion)
        AgregoParametro(unCmd, inicioCentral.sys_negocio)
        AgregoParametro(unCmd, vventa.POSTNET)
        AgregoParametro(unCmd, vventa.tarjeta)
        AgregoParametro(unCmd, Convertir(vventa.combinado_efectivo))
        AgregoParametro(unCmd, Convertir(vventa.combinado_tarjeta))
    End Sub

    Private Sub MovimientoCtaCte(ByVal unCmd As OdbcCommand, ByVal unaOperacion As String, ByVal unMonto As Double, ByVal unaComision As String)
        unCmd.CommandText = "INSERT INTO cuenta_corriente (operacion, monto, cliente_id, fact_id, fecha, caja, autoriza, comision_vendedor, negocio) " + _
                            " VALUES (?, ?, ?, ?, ?, 'NO', '', ?, ?)"
        unCmd.Parameters.Clear()
        AgregoParametro(unCmd, unaOperacion)
        AgregoParametro(unCmd, Convertir(unMonto))
        AgregoParametro(unCmd, vventa.cliente_id_venta)
        AgregoParametro(unCmd, vventa.factura_numero)
        AgregoParametro(unCmd, Format(Now, "yyyy-MM-dd HH:mm:ss"))
        AgregoParametro(unCmd, unaComision)
        AgregoParametro(unCmd, inicioCentral.sys_negocio)
        unCmd.ExecuteNonQuery()
    End Sub

    Private Sub AgregoParametro(ByVal unCmd As OdbcCommand, ByVal unValor As Object)
        If unValor Is Nothing Then unValor = ""
        ' Names run @p0, @p1 and so on by count, but ODBC binds by the position of the "?" marks,
        ' so the order in which values are added is what counts.
        unCmd.Parameters.Add(New OdbcParameter("@p" + unCmd.Parameters.Count.ToString, unValor))
    End Sub

    ''' <summary>
    ''' Prints the closed sale as its type says, when the sales configuration asks for it.
    ''' </summary>
    Private Sub Imprimo_Venta()
        ' Only the four listed types can print; any other type is saved without printing.
        Select Case vventa.venta_tipo
            Case "PEDIDO (X)"
                If inicioCentral.ven_imp_ped = True Then
                    ' A sys_remimg value of 1 selects the layouts with an image.
                    If inicioCentral.sys_remimg = 1 Then
                        ImpresionRemito_CON_IMAGEN(vventa.factura_numero, "Imp", "", "")
                    Else
                        ImpresionRemito(vventa.factura_numero, "Imp", "", "")
                    End If
                End If
            Case "PRESUPUESTO"
                If inicioCentral.ven_imp_pre = True Then
                    If inicioCentral.sys_remimg = 1 Then
                        ImpresionPresupuesto_CON_IMAGEN(vventa.factura_numero, "Imp", "", "")
                    Else
                        ImpresionPresupuesto(vventa.factura_numero, "Imp", "", "")
                    End If
                End If
            Case "FACTURA A", "FACTURA B"
                If inicioCentral.ven_imp_fac = True Then
                    ' For invoices the user picks the type, date and page in Ventas_GESTION_FAC.
                    ' Cancelling there skips the invoice generation, but the sale is already
                    ' saved.
                    Dim unFrm As New Ventas_GESTION_FAC(vventa.venta_tipo, Now.ToString, grilla.RowCount)
                    unFrm.Numero_de_Venta = vventa.factura_numero
                    unFrm.ShowDialog()
                    If unFrm.Cancelado = False Then
                        GENERACION_DE_FACTURA(unFrm.Tipo_de_Factura_Seleccionado, vventa, grilla, unFrm.Fecha_Factura_Seleccionado, unFrm.Pagina_to_Print)
                    End If
                    unFrm.Dispose()
                End If
        End Select
    End Sub

#End Region

End Class
