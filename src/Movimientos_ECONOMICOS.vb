' Records one cash movement chosen in the cmov combo: an expense, a cash withdrawal, a cash
' deposit, a customer account collection or a supplier payment. Choosing a movement shows the
' matching frame. Enter keys move focus through that frame's fields until the last one calls
' GuardoMovimientoCaja. GuardoMovimientoCaja validates the fields and asks for a password through
' ValidoAntesGuardar. It then either inserts a row through GuardoMovimientoCaja_SQL or hands the
' amount to a current-account module, writes an event-log entry and closes the form; vautoriza and
' vguardado_ok carry state between these steps.
Imports Microsoft.Data.Odbc
Public Class Movimientos_ECONOMICOS

    ''' <summary>
    ''' Holds the user returned by the password dialog in ValidoAntesGuardar; only the customer and
    ''' supplier account branches pass it on, while the insert branches record
    ''' vclass_login.NombreUsuario instead.
    ''' </summary>
    Private vautoriza As String
    ''' <summary>
    ''' True when the last statement run by GuardoMovimientoCaja_SQL was committed.
    ''' </summary>
    Private vguardado_ok As Boolean
    ''' <summary>
    ''' Escape closes the form without saving; e.Handled stops the key from being processed further.
    ''' </summary>
    Private Sub Ventas_MOVIM_CAJA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then e.Handled = True : Me.Close()
    End Sub
    ''' <summary>
    ''' All five frames get the same location and size, so they stack in one spot and only the
    ''' visible one shows. The combos are filled before cmov.Text is set to PAGO A PROVEEDOR, so
    ''' when that text matches an item and ValidoOpciones runs, cprov is already loaded.
    ''' </summary>
    Private Sub Ventas_forma_pago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmov.Text = cmov.Items(0)
        Me.Size = New System.Drawing.Size(740, 400)
        Me.frame_gasto.Location = New System.Drawing.Point(20, 178)
        Me.frame_gasto.Size = New System.Drawing.Size(632, 140)
        Me.frame_retiro.Location = New System.Drawing.Point(20, 178)
        Me.frame_retiro.Size = New System.Drawing.Size(632, 140)
        Me.frame_ingreso.Location = New System.Drawing.Point(20, 178)
        Me.frame_ingreso.Size = New System.Drawing.Size(632, 140)
        Me.frame_pagoprov.Location = New System.Drawing.Point(20, 178)
        Me.frame_pagoprov.Size = New System.Drawing.Size(632, 140)
        Me.frame_cliente_cta.Location = New System.Drawing.Point(20, 178)
        Me.frame_cliente_cta.Size = New System.Drawing.Size(632, 140)
        LIBRERIAS.LlenoCombo_PROVEEDORES_SELECCIONE(cprov)
        LIBRERIAS.LlenoCombo_CLIENTES_SELECCIONE(cclie)
        LIBRERIAS.LlenoCombo_GASTOS_DETALLE(cgas)
        cmov.Text = "PAGO A PROVEEDOR"

    End Sub
    ''' <summary>
    ''' Hides every frame, then shows only the one whose label equals cmov.Text exactly; any other
    ''' text leaves all frames hidden. Only the supplier case also moves focus, to cprov.
    ''' </summary>
    Private Sub ValidoOpciones()
        frame_gasto.Visible = False
        frame_ingreso.Visible = False
        frame_retiro.Visible = False
        frame_pagoprov.Visible = False
        frame_cliente_cta.Visible = False

        If cmov.Text = "GASTOS" Then
            frame_gasto.Visible = True
            Exit Sub
        End If
        If cmov.Text = "RETIRO DE EFECTIVO" Then
            frame_retiro.Visible = True
            Exit Sub
        End If
        If cmov.Text = "INGRESO DE EFECTIVO" Then
            frame_ingreso.Visible = True
            Exit Sub
        End If
        If cmov.Text = "PAGO A PROVEEDOR" Then
            frame_pagoprov.Visible = True
            cprov.Focus()
            Exit Sub
        End If
        If cmov.Text = "COBRO DE CUENTA CORRIENTE" Then
            frame_cliente_cta.Visible = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Called when Enter is pressed in cmov; moves focus to the first field of the chosen
    ''' movement's frame and selects its text so typing replaces it.
    ''' </summary>
    Private Sub ProximoFoco()
        If cmov.Text = "GASTOS" Then
            tgas_monto.Focus()
            tgas_monto.SelectAll()
        End If
        If cmov.Text = "RETIRO DE EFECTIVO" Then
            tretiro_monto.Focus()
            tretiro_monto.SelectAll()
        End If
        If cmov.Text = "INGRESO DE EFECTIVO" Then
            ting_mon.Focus()
            ting_mon.SelectAll()
        End If
        If cmov.Text = "PAGO A PROVEEDOR" Then
            cprov.Focus()
            cprov.SelectAll()
        End If
        If cmov.Text = "COBRO DE CUENTA CORRIENTE" Then
            cclie.Focus()
            cclie.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Enter starts the field-to-field flow of the chosen frame; Escape closes the form.
    ''' </summary>
    Private Sub CMOV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmov.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then ProximoFoco()
        If e.KeyChar = Chr(Keys.Escape) Then e.Handled = True : Me.Close()
    End Sub
    ''' <summary>
    ''' Re-runs ValidoOpciones on every change, so the visible frame follows cmov.
    ''' </summary>
    Private Sub CMOV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmov.SelectedIndexChanged
        ValidoOpciones()
    End Sub
    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        GuardoMovimientoCaja()
    End Sub
    ''' <summary>
    ''' Shows the password dialog modally and returns True only when it reports a correct
    ''' confirmation, keeping the confirmed user in vautoriza. The dialog is disposed on both paths
    ''' because ShowDialog does not dispose it.
    ''' </summary>
    Private Function ValidoAntesGuardar() As Boolean
        Dim conf_clave As New Password_CONF_USER
        conf_clave.ShowDialog()
        If Not conf_clave.ConfirmacionCorrecta Then
            conf_clave.Dispose()
            ValidoAntesGuardar = False
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        Else
            vautoriza = conf_clave.RecuperoUsuario
            conf_clave.Dispose()
            ValidoAntesGuardar = True
        End If
    End Function
    ''' <summary>
    ''' Only the branch whose label equals cmov.Text does any work. Every failed check shows a
    ''' message and exits with the form still open, so the user can correct the fields. Fields are
    ''' checked before ValidoAntesGuardar, so the password is only asked for input that passed. If
    ''' cmov.Text matches none of the five labels, nothing is saved and the form closes.
    ''' </summary>
    Private Sub GuardoMovimientoCaja()
        Dim vsql As String = ""
        Dim xdet_evento As String = ""
        Dim xgasto_det_id As Integer = 0
        Dim vforma_pago As String = ""
        If cmov.Text = "GASTOS" Then
            If tgas_det.Text = "" Or IsNumeric(tgas_monto.Text) = False Then
                MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Rejects text typed into cgas that is not an existing descrip in gastos_det, because
            ' the detail id looked up next comes from that text.
            If LIBRERIAS.Existe_DatoEnCombo(cgas.Text, "gastos_det", "descrip") = False Then
                MsgBox("Verifique el tipo de gasto seleccionado", MsgBoxStyle.Critical, "ATENCION")
                cgas.Focus()
                Exit Sub
            End If
            If ValidoAntesGuardar() = False Then Exit Sub
            xgasto_det_id = LIBRERIAS.Recupero_GASTO_DET_ID(cgas.Text)
            ' Each ? is filled by position from the arguments after vsql, so description, amount,
            ' user, detail id and business must stay in the column order; caja is always written
            ' as 'NO'.
            vsql = "INSERT INTO gastos(gasto_descrip, gasto_monto,caja,usuario, gasto_det_id,negocio) " & _
                   "VALUES ( ?,?,'NO',?,?,? ) "
            GuardoMovimientoCaja_SQL(vsql, tgas_det.Text, Convertir(tgas_monto.Text), vclass_login.NombreUsuario, CStr(xgasto_det_id), inicioCentral.sys_negocio)
            ' A failed insert skips the event log and leaves the form open.
            If Not vguardado_ok Then Exit Sub
            xdet_evento = "Nuevo Gasto $ " & tgas_monto.Text & "  |  Descipcion: " & tgas_det.Text & "  |  Tipo Gasto: " & cgas.Text
            class_ConexionODBC.CargoEventoLog("Alta de Gasto", xdet_evento)
        End If
        If cmov.Text = "RETIRO DE EFECTIVO" Then
            If tretiro_det.Text = "" Or IsNumeric(tretiro_monto.Text) = False Then
                MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If ValidoAntesGuardar() = False Then Exit Sub
            ' Four markers here, filled in order by description, amount, user and business; caja
            ' is written as 'NO'.
            vsql = "INSERT INTO caja_retiros (ret_descrip, ret_monto,caja,usuario, negocio) " & _
                   "VALUES ( ?,?,'NO',?,? ) "
            GuardoMovimientoCaja_SQL(vsql, tretiro_det.Text, Convertir(tretiro_monto.Text), vclass_login.NombreUsuario, inicioCentral.sys_negocio)
            ' As with expenses, the log entry is only written after a committed insert.
            If Not vguardado_ok Then Exit Sub
            xdet_evento = "Nuevo Retiro de Caja $ " & tretiro_monto.Text & "  |  Descipcion: " & tretiro_det.Text
            class_ConexionODBC.CargoEventoLog("Alta de Retiro de Caja", xdet_evento)
        End If
        If cmov.Text = "INGRESO DE EFECTIVO" Then
            If ting_det.Text = "" Or IsNumeric(ting_mon.Text) = False Then
                MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If ValidoAntesGuardar() = False Then Exit Sub
            vsql = "INSERT INTO caja_ingresos (ing_descrip, ing_monto,caja,usuario, negocio) " & _
                   "VALUES ( ?,?,'NO',?,? ) "
            GuardoMovimientoCaja_SQL(vsql, ting_det.Text, Convertir(ting_mon.Text), vclass_login.NombreUsuario, inicioCentral.sys_negocio)
            ' Same rule: no log entry and no close unless the insert was committed.
            If Not vguardado_ok Then Exit Sub
            xdet_evento = "Nuevo Ingreso de Caja $ " & ting_mon.Text & "  |  Descipcion: " & ting_det.Text
            class_ConexionODBC.CargoEventoLog("Alta de Ingreso de Caja", xdet_evento)
        End If
        If cmov.Text = "COBRO DE CUENTA CORRIENTE" Then
            ' Id 0 means the typed text matched no customer; this is checked before the amount, so
            ' a bad name is reported first.
            Dim vcliente_id As Integer = LIBRERIAS.Recupero_CLIENTE_ID(cclie.Text)
            If vcliente_id = 0 Then MessageBox.Show("Ha seleccionado un cliente inexistente." & vbCrLf & "Seleccione un cliente válido", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            ' The placeholder item Seleccione is rejected, and OrElse keeps the positive-amount
            ' test from running on text that is not numeric.
            If cclie.Text = "Seleccione" Or IsNumeric(tclie_monto.Text) = False OrElse tclie_monto.Text <= 0 Then
                MessageBox.Show("Ingrese un Cliente y un monto.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If ValidoAntesGuardar() = False Then Exit Sub
            ' The account payment itself is done by the module, which gets the amount text, the
            ' customer id and the confirmed user; the log entry and close follow when it returns.
            Clientes_Cta_Cte_MODULO.PagoCtaCteCliente(tclie_monto.Text, vcliente_id, 0, "NO", vautoriza)
            xdet_evento = "Pago CtaCte de Cliente, $ " & tclie_monto.Text & "  |  Cliente: " & cclie.Text
            class_ConexionODBC.CargoEventoLog("Cta Cte Cliente - Alta de Pago", xdet_evento)
        End If
        If cmov.Text = "PAGO A PROVEEDOR" Then
            Dim vproveedor_id As Integer = LIBRERIAS.Recupero_PROVEEDOR_ID(cprov.Text)
            ' Id 0 means no supplier matched the typed text.
            If vproveedor_id = 0 Then MessageBox.Show("Ha seleccionado un proveedor inexistente." & vbCrLf & "Seleccione un proveedor válido", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
            If cprov.Text = "Seleccione" Or IsNumeric(tprov_monto.Text) = False OrElse tprov_monto.Text <= 0 Then
                MessageBox.Show("Ingrese un Proveedor y un monto.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If ValidoAntesGuardar() = False Then Exit Sub
            ' The check box picks the payment form: checked means Efectivo and unchecked means
            ' Cheque. The same word goes to the module and into the log text.
            If check_efectivo.Checked = True Then
                vforma_pago = "Efectivo"
            Else
                vforma_pago = "Cheque"
            End If
            Proveedores_Cta_Cte_MODULO.PagoCtaCte(tprov_monto.Text, vproveedor_id, 0, "NO", vautoriza, vforma_pago)
            xdet_evento = "Pago CtaCte de Proveedor, $ " & tprov_monto.Text & "  |  Proveedor: " & cprov.Text & "  |  Forma: " & vforma_pago
            class_ConexionODBC.CargoEventoLog("Cta Cte Proveedor - Alta de Pago", xdet_evento)
        End If
        ' Reached after any branch finishes, including when no branch matched.
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Runs one parameterized statement in its own transaction. Errors are shown and rolled back,
    ''' not rethrown; vguardado_ok tells the caller whether the statement was saved.
    ''' </summary>
    Private Sub GuardoMovimientoCaja_SQL(ByVal unSQL As String, ByVal ParamArray valores() As Object)
        ' The connection is shared through class_ConexionODBC, so the transaction started here
        ' covers only this one command.
        Dim comm1 As New OdbcCommand
        comm1.Connection = class_ConexionODBC.CONN
        Dim tran As OdbcTransaction
        tran = class_ConexionODBC.CONN.BeginTransaction
        Try
            comm1.Connection = class_ConexionODBC.CONN
            comm1.Transaction = tran
            comm1.CommandText = unSQL
            ' Parameters are unnamed and added in argument order, because ODBC binds ? markers by
            ' position.
            For Each valor As Object In valores
                Dim param As New OdbcParameter
                param.Value = valor
                comm1.Parameters.Add(param)
            Next
            comm1.ExecuteNonQuery()
            tran.Commit()
            vguardado_ok = True
        Catch ex As Exception
            vguardado_ok = False
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            ' A failing rollback is swallowed so that the error already shown stays the one
            ' reported.
            Try
                tran.Rollback()
            Catch
            End Try
        Finally
            ' Runs on both the commit path and the rollback path, so neither the command nor the
            ' transaction outlives the call.
            comm1.Dispose()
            tran.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form from the supplier combo as well.
    ''' </summary>
    Private Sub cprov_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cprov.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then e.Handled = True : Me.Close()
    End Sub
    ''' <summary>
    ''' Shows what the supplier still owes: payments minus debt, where only a negative result is
    ''' shown, as a positive figure. For example, payments of 300 against debt of 500 give -200,
    ''' shown as Deuda $200; payments of 600 give 100, shown as Deuda $ 0. The placeholder
    ''' Seleccione skips the lookups.
    ''' </summary>
    Private Sub cprov_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cprov.SelectedIndexChanged
        Dim vprov_id As Double
        If cprov.Text <> "Seleccione" Then vprov_id = LIBRERIAS.Recupero_PROVEEDOR_ID(cprov.Text) Else lprov_deuda.Text = "Deuda $ 0"
        If cprov.Text <> "Seleccione" Then

            Dim vbalance_prov As Double = LIBRERIAS.Proveedor_Pago(vprov_id) - LIBRERIAS.Proveedor_Deuda(vprov_id)
            If vbalance_prov < 0 Then
                lprov_deuda.Text = "Deuda $" & (vbalance_prov * -1).ToString
            Else
                lprov_deuda.Text = "Deuda $ 0"
            End If
        Else
            lprov_deuda.Text = "Deuda $ 0"
        End If
    End Sub
    ''' <summary>
    ''' Enter moves from the customer combo to its amount, selecting the old value.
    ''' </summary>
    Private Sub cclie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cclie.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then tclie_monto.Focus() : tclie_monto.SelectAll()
    End Sub
    ''' <summary>
    ''' Uses the same balance rule as for suppliers, Cliente_Pago minus Cliente_Deuda, with only a
    ''' shortfall shown; Seleccione shows zero without any lookup.
    ''' </summary>
    Private Sub COMBO_CLIENTE_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cclie.SelectedIndexChanged
        Dim vbalance_clie As Double
        Dim vcliente_id As Double
        If cclie.Text <> "Seleccione" Then vcliente_id = LIBRERIAS.Recupero_CLIENTE_ID(cclie.Text) Else lclie_deuda.Text = "Deuda $ 0"
        If cclie.Text <> "Seleccione" Then
            vbalance_clie = LIBRERIAS.Cliente_Pago(vcliente_id) - LIBRERIAS.Cliente_Deuda(vcliente_id)
            If vbalance_clie < 0 Then
                lclie_deuda.Text = "Deuda $" & (vbalance_clie * -1).ToString
            Else
                lclie_deuda.Text = "Deuda $ 0"
            End If
        Else
            lclie_deuda.Text = "Deuda $ 0"
        End If
    End Sub
    ''' <summary>
    ''' Turns a typed period into a comma, so the amount field always holds a comma as the decimal
    ''' separator. Enter here saves the supplier payment directly.
    ''' </summary>
    Private Sub tprov_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tprov_monto.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = Chr(Keys.Enter) Then
            GuardoMovimientoCaja()
        End If
        If e.KeyChar = Chr(Keys.Escape) Then e.Handled = True : Me.Close()

    End Sub
    ''' <summary>
    ''' Same period-to-comma rule; Enter is the last step of the customer frame and saves.
    ''' </summary>
    Private Sub tclie_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tclie_monto.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = Chr(Keys.Enter) Then
            GuardoMovimientoCaja()
        End If
    End Sub
    ''' <summary>
    ''' Enter in the description is the last step of the expense frame, after the amount and then
    ''' cgas.
    ''' </summary>
    Private Sub tgas_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgas_det.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then GuardoMovimientoCaja()
    End Sub
    ''' <summary>
    ''' Enter in the withdrawal description saves, after the amount field.
    ''' </summary>
    Private Sub tretiro_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tretiro_det.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then GuardoMovimientoCaja()
    End Sub
    ''' <summary>
    ''' Enter in the deposit description saves, after the amount field.
    ''' </summary>
    Private Sub ting_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ting_det.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then GuardoMovimientoCaja()
    End Sub

    ''' <summary>
    ''' Period becomes comma; Enter moves on to the expense type combo.
    ''' </summary>
    Private Sub tgas_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgas_monto.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = Chr(Keys.Enter) Then cgas.Focus()
    End Sub
    ''' <summary>
    ''' Period becomes comma; Enter moves on to the withdrawal description.
    ''' </summary>
    Private Sub tretiro_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tretiro_monto.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = Chr(Keys.Enter) Then tretiro_det.Focus()
    End Sub
    ''' <summary>
    ''' Period becomes comma; Enter moves on to the deposit description.
    ''' </summary>
    Private Sub tingresos_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ting_mon.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = Chr(Keys.Enter) Then ting_det.Focus()
    End Sub
    ''' <summary>
    ''' Enter moves from the expense type to the description, whose Enter then saves.
    ''' </summary>
    Private Sub cgas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cgas.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then tgas_det.Focus()
    End Sub
End Class
