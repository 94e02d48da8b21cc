''' <summary>
''' Manages one client record on a form: a new record is inserted, one loaded by
''' RecuperoDatosCLIENTE is updated or deleted, and the later tabs show its sales, account movements
''' and phone contacts. vedicion marks that tcod holds a saved client, so Guardar runs UPDATE rather
''' than INSERT and the account actions are allowed. vedicion_data marks unsaved text edits for the
''' exit and new prompts. Record writes go through EjecutoComando in a transaction on CONN, while
''' the grids fill through adapters on CONN_STRING. Payments and balance resets need an
''' administrator key, are logged under that user and end in ActualizoCuenta.
''' </summary>
Public Class Clientes_ABM
    ''' <summary>
    ''' Quien abrio la ventana como dialogo ("VENTAS" o "ENTREGAS"). Con un valor, la ventana se
    ''' cierra al guardar y el llamador lee el cliente de tcod.
    ''' </summary>
    Public vLlamadoPor As String = ""
    ''' <summary>
    ''' True once the form shows a client that exists in the database, either loaded or just
    ''' inserted; it makes menuGuardar run UPDATE instead of INSERT, and it gates delete, payments,
    ''' balance reset and contacts.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Unsaved-edit flag, set only by DatosModificados from the text boxes, so combo and check box
    ''' changes do not set it; it is cleared after each load, clear or successful save.
    ''' </summary>
    Dim vedicion_data As Boolean
    Dim vtitulo As String = "Gestion de Clientes"
    Dim vlog As String = "Gestion de Clientes"
    ''' <summary>
    ''' Current balance, payments minus debts, as last computed by ActualizoSaldo; it is passed to
    ''' PagoCtaCteCliente and INICIALIZO_SALDO, so it must be refreshed after every account change.
    ''' </summary>
    Dim vsaldo As Double = 0

    Private Sub Clientes_ABM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing with unsaved edits asks first, and answering No cancels the close; Escape and
        ' menuSalir both reach this through Close.
        If vedicion_data Then
            Dim vresp As MsgBoxResult
            vresp = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS," & vbCr & _
                          " ¿Esta seguro que desea salir?", vsistema_nombre, MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If vresp = vbNo Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Receives keys typed in any control on the form because Load sets KeyPreview.
    ''' </summary>
    Private Sub Clientes_ABM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Then
            ' A typed single quote is swapped for the acute accent character before the focused
            ' control gets it.
            e.KeyChar = Chr(180)
        End If
        ' Enter is consumed and turned into Tab, so it moves focus to the next control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The combos are filled before inicializoCampos, which then selects the first item of each
    ''' non-empty list.
    ''' </summary>
    Private Sub Clientes_ABM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.KeyPreview = True

        'CARGO LOS COMBOS
        LlenoCombo_LOCALIDADES(cloc)
        LlenoCombo_Categoria_IVA(civa)
        LlenoCombo_Vendedores_NomYApellido(cven)
        LlenoCombo_Listas_Precios(clista)
        LlenoCombo_TRANSPORTISTA(ctransp)
        ' The carrier label and combo are shown only when inicioCentral.sys_transp is 1.
        Label14.Visible = (inicioCentral.sys_transp = 1)
        ctransp.Visible = Label14.Visible
        cmovim.Text = "TODOS"

        Call inicializoCampos()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' With unsaved edits the form is cleared only after a Yes; otherwise it is cleared at
        ' once.
        If vedicion_data Then
            Dim vresp As MsgBoxResult
            vresp = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS" & vbCr & _
                                    "¿Esta seguro que desea continuar?", vsistema_nombre, _
                                     MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Exclamation, _
                                      MessageBoxDefaultButton.Button2)
            If vresp = vbYes Then
                Call inicializoCampos()
            End If
        Else
            Call inicializoCampos()
        End If
    End Sub

    ''' <summary>
    ''' Puts the form back to an empty new client. The flags are reset last because clearing the
    ''' text boxes fires DatosModificados, which would otherwise leave vedicion_data set.
    ''' </summary>
    Private Sub inicializoCampos()
        'Limpio los campos
        tcod.Text = ""
        tnom.Text = ""
        tdir.Text = ""
        ttel.Text = ""
        ttel2.Text = ""
        tcel.Text = ""
        tmail.Text = ""
        tcuit.Text = ""
        tobs.Text = ""
        ctransp.Text = ""
        If cloc.Items.Count > 0 Then cloc.SelectedIndex = 0
        If civa.Items.Count > 0 Then civa.SelectedIndex = 0
        If cven.Items.Count > 0 Then cven.SelectedIndex = 0
        If clista.Items.Count > 0 Then clista.SelectedIndex = 0
        chab.Checked = True
        chab_cta.Checked = False

        ' Unbinding the grids and zeroing vsaldo keeps the previous client's account from being
        ' shown or passed on.
        grilla_ventas.DataSource = Nothing
        grilla_ctacte.DataSource = Nothing
        grilla_tel.DataSource = Nothing
        vsaldo = 0
        lsaldo.Text = "Saldo $0"
        lsaldo1.Text = lsaldo.Text
        lsaldo2.Text = lsaldo.Text
        Tab.SelectedIndex = 0

        Me.Text = "ALTA DE CLIENTE"
        vedicion = False
        vedicion_data = False
    End Sub

    ''' <summary>
    ''' Only the name, ignoring spaces, and the locality are required; on failure it shows a
    ''' message, focuses that field and returns False.
    ''' </summary>
    Private Function validar() As Boolean
        If tnom.Text.Trim = "" Then
            MsgBox("El Campo Nombre no puede ser vacio", 16, "ATENCION")
            tnom.Focus()
            Return False
        End If
        If cloc.Text = "" Then
            MsgBox("Seleccione la Localidad del cliente", 16, "ATENCION")
            cloc.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs one write command in a transaction on the shared CONN. On success it commits and
    ''' returns True. On any error it shows the message, tries a rollback whose own errors are
    ''' ignored, and returns False so the caller stops before logging.
    ''' </summary>
    Private Function EjecutoComando(ByVal comando As OdbcCommand) As Boolean
        Dim mitransacc As OdbcTransaction = CONN.BeginTransaction
        Try
            comando.Connection = CONN
            comando.Transaction = mitransacc
            comando.ExecuteNonQuery()
            mitransacc.Commit()
            Return True
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                mitransacc.Rollback()
            Catch
            End Try
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the form: after validar it builds an INSERT or an UPDATE from vedicion, runs it, logs
    ''' it and switches the form to edit mode.
    ''' </summary>
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim sql, ingreso As String
        Dim comando As New OdbcCommand
        If Not validar() Then
            Exit Sub
        End If

        If vedicion = False Then
            'Es Alta
            sql = "INSERT INTO clientes (clie_nombres, clie_direccion, loc_id, clie_telefono, clie_telefono2, clie_celular, clie_mail, " & _
                  "clie_iva, clie_cuit, clie_vendedor, clie_lista_precio, transp_des, clie_habilitado, clie_hab_cta, clie_obs) " & _
                  " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            ingreso = "Alta de Cliente: " & tnom.Text
        Else
            'Es Modificacion
            sql = "UPDATE clientes SET clie_nombres=?, clie_direccion=?, loc_id=?, clie_telefono=?, clie_telefono2=?, clie_celular=?, clie_mail=?, " & _
                  "clie_iva=?, clie_cuit=?, clie_vendedor=?, clie_lista_precio=?, transp_des=?, clie_habilitado=?, clie_hab_cta=?, clie_obs=? " & _
                  " WHERE clie_id = ?"
            ingreso = "Modificacion de Cliente Codigo: " & tcod.Text & " | Nombre: " & tnom.Text
        End If
        ' ODBC binds ? placeholders by position, not by name, so the parameters must be added in
        ' exactly the column order of both statements.
        comando.CommandText = sql
        comando.Parameters.AddWithValue("clie_nombres", tnom.Text.Trim)
        comando.Parameters.AddWithValue("clie_direccion", tdir.Text)
        comando.Parameters.AddWithValue("loc_id", Recupero_LOCALIDAD_ID(cloc.Text))
        comando.Parameters.AddWithValue("clie_telefono", ttel.Text)
        comando.Parameters.AddWithValue("clie_telefono2", ttel2.Text)
        comando.Parameters.AddWithValue("clie_celular", tcel.Text)
        comando.Parameters.AddWithValue("clie_mail", tmail.Text)
        comando.Parameters.AddWithValue("clie_iva", civa.Text)
        comando.Parameters.AddWithValue("clie_cuit", tcuit.Text)
        comando.Parameters.AddWithValue("clie_vendedor", Recupero_VENDEDOR_ID(cven.Text))
        comando.Parameters.AddWithValue("clie_lista_precio", clista.Text)
        comando.Parameters.AddWithValue("transp_des", ctransp.Text)
        ' The enabled flags are stored as the strings SI and NO, and RecuperoDatosCLIENTE reads
        ' them back by comparing with SI.
        comando.Parameters.AddWithValue("clie_habilitado", IIf(chab.Checked, "SI", "NO"))
        comando.Parameters.AddWithValue("clie_hab_cta", IIf(chab_cta.Checked, "SI", "NO"))
        comando.Parameters.AddWithValue("clie_obs", tobs.Text)
        ' Only the UPDATE has the sixteenth placeholder, in its WHERE clause, so the id goes last
        ' and only in edit mode.
        If vedicion Then comando.Parameters.AddWithValue("clie_id", tcod.Text)

        ' On failure the form keeps its mode and the edits, and nothing is logged.
        If EjecutoComando(comando) = False Then Exit Sub
        If vedicion = False Then
            ' A new record takes the id returned by LastInsertID. Later saves use it in the WHERE
            ' clause, and a calling form reads the client from tcod.
            tcod.Text = LastInsertID()
        End If
        CargoEventoLogQuery(vlog, ingreso, sql)
        ' From here on, further saves of this client are updates.
        vedicion = True
        vedicion_data = False
        Me.Text = tnom.Text

        ' Abierta como dialogo desde una venta o entrega: vuelve con el cliente en tcod.
        If vLlamadoPor <> "" Then Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes only a saved client with no rows in factura_cliente, and only after a confirmation
    ''' whose default button is No.
    ''' </summary>
    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        If vedicion = False Then Exit Sub

        If Existe_DatoEnTabla(tcod.Text, "factura_cliente", "clie_id") Then
            MsgBox("El cliente no puede ser eliminado ya que tiene ventas asociadas", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ATENCION")
            Exit Sub
        End If

        Dim vresp As MsgBoxResult
        vresp = MessageBox.Show("Esta seguro que desea eliminar el cliente " & tnom.Text & "?", _
                      vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                       MessageBoxDefaultButton.Button2)
        If vresp <> vbYes Then Exit Sub

        Dim sql As String = "DELETE FROM clientes WHERE clie_id = ?"
        Dim comando As New OdbcCommand(sql)
        comando.Parameters.AddWithValue("clie_id", tcod.Text)
        If EjecutoComando(comando) Then
            CargoEventoLogQuery(vlog, "Eliminacion de Cliente Codigo: " & tcod.Text & " | Nombre: " & tnom.Text, sql)
            ' After a successful delete the form returns to a blank new client.
            Call inicializoCampos()
        End If
    End Sub

    ''' <summary>
    ''' Loads client unCliente into the form. The LEFT JOINs supply the locality and seller names
    ''' that the combos are matched by; these come back null when the ids match no row.
    ''' </summary>
    Public Sub RecuperoDatosCLIENTE(ByVal unCliente As Double)
        Dim cmd As OdbcCommand
        Dim rd As OdbcDataReader
        'Recupero el cliente seleccionado, segun el parametro
        Dim sSQL As String = "SELECT c.*, l.descrip, v.nomyape FROM clientes c LEFT JOIN localidades l ON c.loc_id = l.id " & _
                             "LEFT JOIN vendedores v ON c.clie_vendedor = v.id WHERE c.clie_id = ?"
        cmd = New OdbcCommand(sSQL, CONN)
        cmd.Parameters.AddWithValue("clie_id", unCliente)
        rd = cmd.ExecuteReader()
        ' When no client matches, the form is left as it was.
        If rd.Read Then
            tcod.Text = Convert.ToString(rd("clie_id"))
            tnom.Text = Convert.ToString(rd("clie_nombres"))
            tdir.Text = Convert.ToString(rd("clie_direccion"))
            ' FindStringExact returns -1 when the stored name is not in the list, which leaves the
            ' combo with no selection.
            cloc.SelectedIndex = cloc.FindStringExact(Convert.ToString(rd("descrip")))
            ttel.Text = Convert.ToString(rd("clie_telefono"))
            ttel2.Text = Convert.ToString(rd("clie_telefono2"))
            tcel.Text = Convert.ToString(rd("clie_celular"))
            tmail.Text = Convert.ToString(rd("clie_mail"))
            civa.SelectedIndex = civa.FindStringExact(Convert.ToString(rd("clie_iva")))
            tcuit.Text = Convert.ToString(rd("clie_cuit"))
            cven.SelectedIndex = cven.FindStringExact(Convert.ToString(rd("nomyape")))
            clista.SelectedIndex = clista.FindStringExact(Convert.ToString(rd("clie_lista_precio")))
            ctransp.Text = Convert.ToString(rd("transp_des"))
            tobs.Text = Convert.ToString(rd("clie_obs"))
            chab.Checked = (Convert.ToString(rd("clie_habilitado")) = "SI")
            chab_cta.Checked = (Convert.ToString(rd("clie_hab_cta")) = "SI")
            Me.Text = tnom.Text
            ' The flags are set after all the fields because filling the text boxes fires
            ' DatosModificados.
            vedicion = True
            vedicion_data = False
        End If
        rd.Close()
        If vedicion Then ActualizoSaldo()
    End Sub

    Private Sub ActualizoSaldo()
        ' A positive result means the client has paid more than it owes. For example, payments of
        ' 1500 and debts of 2000 give -500, shown as Saldo $-500.
        vsaldo = Cliente_Pago(tcod.Text) - Cliente_Deuda(tcod.Text)
        ' The value is rounded to inicioCentral.sys_cant_dec decimals, and the same text is copied
        ' to all three balance labels.
        lsaldo.Text = "Saldo $" & Math.Round(vsaldo, inicioCentral.sys_cant_dec).ToString
        lsaldo1.Text = lsaldo.Text
        lsaldo2.Text = lsaldo.Text
    End Sub

    ''' <summary>
    ''' Any edit in these text boxes marks the record as unsaved.
    ''' </summary>
    Private Sub DatosModificados(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tnom.TextChanged, tdir.TextChanged, ttel.TextChanged, ttel2.TextChanged, tcel.TextChanged, tmail.TextChanged, tcuit.TextChanged, tobs.TextChanged
        vedicion_data = True
    End Sub

    Private Sub Tab_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles Tab.Selecting
        ' The grids load only when tcod holds a numeric id, so an unsaved new client triggers no
        ' queries.
        If Not IsNumeric(tcod.Text) Then Exit Sub

        ' Indexes 1, 2 and 3 load sales, account movements and phone contacts, and the data is
        ' re-read on every selection.
        Select Case Tab.SelectedIndex
            Case 1
                Call ACTUALIZO_GRILLA_VENTAS()
            Case 2
                Call ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
            Case 3
                Call ACTUALIZO_GRILLA_CONTACTOS()
        End Select
    End Sub

    Private Sub ACTUALIZO_GRILLA_VENTAS()
        ' Las ventas a cuenta corriente del cliente (las que tienen su DEUDA), con lo pagado y lo
        ' adeudado de cada una.
        Try
            Dim sql As String = "SELECT f.fact_id as VentaNro, f.fact_fecha as Fecha, f.fact_tipo as Tipo, f.fact_total as Total, " & _
                  "f_pagos_cliente(fc.clie_id,f.fact_id) as Pago, (f.fact_total - f_pagos_cliente(fc.clie_id,f.fact_id)) as Deuda " & _
                  "FROM factura f INNER JOIN factura_cliente fc ON f.fact_id=fc.fact_id " & _
                  "WHERE fc.clie_id = ? AND f.fact_id IN (SELECT fact_id FROM cuenta_corriente WHERE cliente_id = ? AND operacion='DEUDA') " & _
                  "ORDER BY f.fact_fecha desc"
            ' The adapter opens its own connection from CONN_STRING for the fill.
            Dim adapti As New Odbc.OdbcDataAdapter(sql, CONN_STRING)
            ' The same id fills both placeholders, the join filter and the cuenta_corriente
            ' subquery, in that order. Deuda is Total minus f_pagos_cliente, so a sale of 1000
            ' with 400 paid shows Pago 400 and Deuda 600.
            adapti.SelectCommand.Parameters.AddWithValue("clie_id", tcod.Text)
            adapti.SelectCommand.Parameters.AddWithValue("cliente_id", tcod.Text)
            Dim tbl As New DataTable
            adapti.Fill(tbl)
            grilla_ventas.DataSource = tbl

            grilla_ventas.Columns(0).Width = 80
            grilla_ventas.Columns(1).Width = 140
            grilla_ventas.Columns(2).Width = 120
            ' Columns 3 to 5 are Total, Pago and Deuda, right-aligned as amounts. The partial
            ' payment reads VentaNro from column 0 and Deuda from column 5.
            For i As Integer = 3 To 5
                grilla_ventas.Columns(i).Width = 100
                grilla_ventas.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            lventas.Text = "Cantidad de Registros: " & grilla_ventas.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the client's account movements newest first, with id breaking ties on the same date.
    ''' </summary>
    Private Sub ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
        Try
            Dim sql As String = "SELECT id as ID, fecha as Fecha, operacion as Operacion, monto as Monto, fact_id as VentaNro, caja as Caja, autoriza as Autoriza " & _
                                "FROM cuenta_corriente WHERE cliente_id = ? "
            If cmovim.Text <> "TODOS" Then sql &= " AND operacion = ? "
            sql &= " ORDER BY fecha desc, id desc"
            Dim adapti As New Odbc.OdbcDataAdapter(sql, CONN_STRING)
            adapti.SelectCommand.Parameters.AddWithValue("cliente_id", tcod.Text)
            If cmovim.Text <> "TODOS" Then adapti.SelectCommand.Parameters.AddWithValue("operacion", cmovim.Text)
            Dim tbl As New DataTable
            adapti.Fill(tbl)
            grilla_ctacte.DataSource = tbl

            grilla_ctacte.Columns(0).Width = 60
            grilla_ctacte.Columns(1).Width = 140
            grilla_ctacte.Columns(2).Width = 110
            grilla_ctacte.Columns(3).Width = 90
            grilla_ctacte.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_ctacte.Columns(4).Width = 80
            grilla_ctacte.Columns(5).Width = 50
            grilla_ctacte.Columns(6).Width = 120
            lctacte.Text = "Cantidad de Movimientos: " & grilla_ctacte.RowCount.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists phone contacts newest first. Columns 0 to 3 are ID, Fecha, Responsable and Detalle,
    ''' and grilla_tel_DoubleClick reads them by position.
    ''' </summary>
    Private Sub ACTUALIZO_GRILLA_CONTACTOS()
        Try
            Dim sql As String = "SELECT id as ID, fecha as Fecha, responsable as Responsable, detalle as Detalle " & _
                                "FROM clientes_contacto_tel WHERE clie_id = ? ORDER BY fecha desc"
            Dim adapti As New Odbc.OdbcDataAdapter(sql, CONN_STRING)
            adapti.SelectCommand.Parameters.AddWithValue("clie_id", tcod.Text)
            Dim tbl As New DataTable
            adapti.Fill(tbl)
            grilla_tel.DataSource = tbl

            grilla_tel.Columns(0).Width = 60
            grilla_tel.Columns(1).Width = 140
            grilla_tel.Columns(2).Width = 110
            grilla_tel.Columns(3).Width = 380
            ltel.Text = "Cantidad de Contactos: " & grilla_tel.RowCount.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub cmovim_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmovim.SelectedIndexChanged
        ' Changing the movement filter reloads the account grid at once, but only when tcod holds
        ' a numeric id.
        If IsNumeric(tcod.Text) Then ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
    End Sub

    ''' <summary>
    ''' Pide la clave de un administrador; devuelve su usuario, o "" si la clave no es correcta.
    ''' </summary>
    Private Function AutorizoOperacion() As String
        Dim unaClave As New Password_CONF
        unaClave.ShowDialog()
        If Not unaClave.ConfirmacionCorrecta Then
            unaClave.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return ""
        End If
        ' When ConfirmacionCorrecta is set, the dialog's user is read before the dialog is
        ' disposed.
        AutorizoOperacion = unaClave.RecuperoUsuario
        unaClave.Dispose()
    End Function

    ''' <summary>Un pago entra en la caja solo mientras hay una caja abierta.</summary>
    Private Function CajaDelPago() As String
        Return IIf(inicioCentral.caja_estado = "ABIERTA", "SI", "NO")
    End Function

    ''' <summary>
    ''' Refreshes everything a payment or balance change affects: sale debts, movements, and vsaldo
    ''' with its labels.
    ''' </summary>
    Private Sub ActualizoCuenta()
        ACTUALIZO_GRILLA_VENTAS()
        ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
        ActualizoSaldo()
    End Sub

    ''' <summary>
    ''' Records a general account payment in this order: the amount from Clientes_PAGO_MAN, then an
    ''' administrator key, then PagoCtaCteCliente with the current balance.
    ''' </summary>
    Private Sub bpagoCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bpagoCliente.Click
        Dim vmonto As Double
        Dim vuser, ingreso As String
        If vedicion = False Then Exit Sub

        Dim vcaja As String = CajaDelPago()
        Dim xForm As New Clientes_PAGO_MAN
        If vcaja = "SI" Then xForm.lcaja.Text = "El pago ingresado genera movimiento de caja"
        xForm.ShowDialog()
        vmonto = xForm.RetornoCantidad
        xForm.Dispose()
        ' A zero or negative amount ends the operation without a message.
        If vmonto <= 0 Then Exit Sub

        vuser = AutorizoOperacion()
        If vuser = "" Then Exit Sub

        ' vsaldo is the balance before this payment, as last computed by ActualizoSaldo.
        PagoCtaCteCliente(vmonto, CInt(tcod.Text), vsaldo, vcaja, vuser)

        ingreso = "Pago CtaCte de Cliente, $ " & vmonto.ToString & "  |  Cliente: " & tnom.Text
        CargoEventoLogQuery_c_Usuario("Cta Cte Cliente - Alta de Pago", ingreso, "", vuser)
        ActualizoCuenta()
    End Sub

    ''' <summary>
    ''' Pays part of the sale selected in the sales grid by inserting a PAGO row tied to that sale's
    ''' fact_id.
    ''' </summary>
    Private Sub PagoParcialDeFacturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagoParcialDeFacturaToolStripMenuItem.Click
        If vedicion = False Then Exit Sub
        If grilla_ventas.Rows.Count = 0 Then Exit Sub
        Dim vmonto As Double
        ' Reads the grid's current row, so the sales tab must already be loaded for this client.
        Dim factID As Double = grilla_ventas.Item(0, grilla_ventas.CurrentRow.Index).Value
        Dim xdeud As Double = grilla_ventas.Item(5, grilla_ventas.CurrentRow.Index).Value

        ' A sale whose Deuda is zero or negative is refused.
        If xdeud <= 0 Then
            MessageBox.Show("No existe deuda sobre la venta seleccionada.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim vcaja As String = CajaDelPago()
        Dim xForm As New Clientes_PAGO_PARCIAL
        xForm.lfact.Text = "VENTA Nº " & factID.ToString
        ' The dialog opens prefilled with the whole remaining debt.
        xForm.tmonto.Text = xdeud.ToString
        If vcaja = "SI" Then xForm.lcaja.Text = "El pago ingresado genera movimiento de caja"
        xForm.ShowDialog()
        vmonto = xForm.RetornoCantidad
        xForm.Dispose()
        If vmonto <= 0 Then
            MessageBox.Show("El monto ingresado no es válido.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' The amount must be above 0 and at most the debt. With a Deuda of 600, 250 is accepted,
        ' 600 settles the sale and 700 is refused.
        If vmonto > xdeud Then
            MessageBox.Show("El pago parcial no puede ser mayor al adeudado.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim usu As String = AutorizoOperacion()
        If usu = "" Then Exit Sub

        ' operacion is fixed at PAGO and comision_vendedor at SI; the seven remaining placeholders
        ' take the parameters below in order.
        Dim msql As String = "INSERT INTO cuenta_corriente (operacion,monto,cliente_id,fact_id,fecha,caja,autoriza,comision_vendedor,negocio) " & _
                             "VALUES ('PAGO',?,?,?,?,?,?,'SI',?)"
        Dim comando As New OdbcCommand(msql, CONN)
        ' The stored amount is rounded to the system's decimals, while the checks above used the
        ' unrounded value.
        comando.Parameters.AddWithValue("monto", Math.Round(vmonto, inicioCentral.sys_cant_dec))
        comando.Parameters.AddWithValue("cliente_id", tcod.Text)
        comando.Parameters.AddWithValue("fact_id", factID)
        ' The timestamp is sent as text in year-month-day, 24-hour form.
        comando.Parameters.AddWithValue("fecha", Format(Now, "yyyy-MM-dd HH:mm:ss"))
        comando.Parameters.AddWithValue("caja", vcaja)
        comando.Parameters.AddWithValue("autoriza", usu)
        ' A null sys_negocio is stored as an empty string.
        comando.Parameters.AddWithValue("negocio", If(inicioCentral.sys_negocio, ""))
        comando.ExecuteNonQuery()

        Dim ingreso As String = "Pago Parcial de Venta: " & factID.ToString & ", $ " & vmonto.ToString & "  |  Cliente: " & tnom.Text
        CargoEventoLogQuery_c_Usuario("Cta Cte Cliente - Alta de Pago Parcial", ingreso, msql, usu)
        MessageBox.Show("El pago ha sido efectuado correctamente", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ActualizoCuenta()
    End Sub

    ''' <summary>
    ''' Replaces the client's balance with an entered amount; a negative amount means debt.
    ''' </summary>
    Private Sub bInicializoSaldo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bInicializoSaldo.Click
        If vedicion = False Then Exit Sub

        Dim xForm As New Clientes_PAGO_MAN
        xForm.Text = "INICIALIZACION DE SALDO DE CLIENTE"
        xForm.Label4.Text = "Ingrese el saldo inicial del cliente (negativo si es deuda). Reemplaza todos los movimientos de su cta cte. Luego presione Enter"
        xForm.ShowDialog()
        ' Sin un importe (ventana cerrada) no se toca la cuenta.
        If Not IsNumeric(xForm.tcant.Text) Then
            xForm.Dispose()
            Exit Sub
        End If
        ' Only numeric entries reach this point, so 0 is accepted as a reset to a zero balance.
        Dim vmonto As Double = xForm.RetornoCantidad
        xForm.Dispose()

        Dim usu As String = AutorizoOperacion()
        If usu = "" Then Exit Sub

        ' INICIALIZO_SALDO receives the new amount together with the current vsaldo.
        INICIALIZO_SALDO(vmonto, CInt(tcod.Text), vsaldo, usu)

        Dim ingreso As String = "Inicializacion de Saldo, $ " & vmonto.ToString & "  |  Cliente: " & tnom.Text
        CargoEventoLogQuery_c_Usuario("Cta Cte Cliente - Inicializacion de Saldo", ingreso, "", usu)
        ActualizoCuenta()
    End Sub

    Private Sub bNuevoContacto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNuevoContacto.Click
        ' A new contact has id 0, an empty detail, the current time as day/month/year and the
        ' logged-in user as responsible.
        AbroContacto(0, "", Format(Now, "dd/MM/yyyy HH:mm"), vclass_login.NombreUsuario)
    End Sub

    Private Sub grilla_tel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla_tel.DoubleClick
        If grilla_tel.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = grilla_tel.CurrentRow.Index
        ' Passes ID, Detalle, Fecha and Responsable from columns 0, 3, 1 and 2 of the selected
        ' row.
        AbroContacto(grilla_tel.Item(0, fila).Value, Convert.ToString(grilla_tel.Item(3, fila).Value), _
                     Convert.ToString(grilla_tel.Item(1, fila).Value), Convert.ToString(grilla_tel.Item(2, fila).Value))
    End Sub

    ''' <summary>
    ''' Opens the contact dialog for a saved client only, prefilled with the given values, then
    ''' reloads the contact grid whatever the dialog did.
    ''' </summary>
    Private Sub AbroContacto(ByVal unID As Double, ByVal unDetalle As String, ByVal unaFecha As String, ByVal unResponsable As String)
        If vedicion = False Then Exit Sub
        Dim xForm As New Clientes_TEL_CON
        xForm.unClie_id = CDbl(tcod.Text)
        xForm.vClie_desc = tnom.Text
        xForm.vID = unID
        xForm.tdet.Text = unDetalle
        xForm.lfec.Text = unaFecha
        xForm.lresp.Text = unResponsable
        xForm.ShowDialog()
        xForm.Dispose()
        ACTUALIZO_GRILLA_CONTACTOS()
    End Sub

End Class
