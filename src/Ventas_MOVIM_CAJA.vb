' Records one cash-drawer movement of the kind chosen in cmov: an expense, a cash withdrawal, a
' cash deposit, a payment to a supplier or a collection from a customer account. Choosing a kind
' shows only its panel, since all five panels sit at the same spot. Enter moves focus through each
' panel's fields and, from the last one, calls GuardoMovimientoCaja. Saving first validates the
' inputs, then asks for a password through ValidoAntesGuardar, which fills vautoriza. It then
' either inserts a row through GuardoMovimientoCaja_SQL, which reports through vguardo_ok, or
' calls the account module, and finally writes an event log entry.
Imports Microsoft.Data.Odbc
Public Class Ventas_MOVIM_CAJA

    Private Sub Ventas_MOVIM_CAJA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Escape closes without saving; marking the key handled keeps it from being processed
        ' further.
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub Ventas_forma_pago_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This first-item selection is replaced at the end of Load by the supplier payment kind.
        cmov.Text = cmov.Items(0)
        ' All five panels get the same location and size, so they overlap exactly and
        ' ValidoOpciones tells them apart only by visibility.
        Me.Size = New Size(664, 364)
        frame_gasto.Location = New Point(12, 178)
        frame_gasto.Size = New Size(632, 140)
        frame_retiro.Location = New Point(12, 178)
        frame_retiro.Size = New Size(632, 140)
        frame_ingreso.Location = New Point(12, 178)
        frame_ingreso.Size = New Size(632, 140)
        frame_pagoprov.Location = New Point(12, 178)
        frame_pagoprov.Size = New Size(632, 140)
        frame_cliente_cta.Location = New Point(12, 178)
        frame_cliente_cta.Size = New Size(632, 140)
        LIBRERIAS.LlenoCombo_PROVEEDORES_SELECCIONE(cprov)
        LIBRERIAS.LlenoCombo_CLIENTES_SELECCIONE(cclie)

        LIBRERIAS.LlenoCombo_GASTOS_DETALLE(cgas)

        ' Setting Text to an item's text selects that item, which raises SelectedIndexChanged, so
        ' ValidoOpciones shows the supplier panel when the form opens.
        cmov.Text = "PAGO A PROVEEDOR"

    End Sub

    Private Sub ValidoOpciones()

        ' Every panel is hidden first, so at most one ends up visible. If cmov.Text matches none
        ' of the five texts exactly, all stay hidden.
        frame_gasto.Visible = False
        frame_ingreso.Visible = False
        frame_retiro.Visible = False
        frame_pagoprov.Visible = False
        frame_cliente_cta.Visible = False

        If cmov.Text = "GASTOS" Then
            frame_gasto.Visible = True
        ElseIf cmov.Text = "RETIRO DE EFECTIVO" Then
            frame_retiro.Visible = True
        ElseIf cmov.Text = "INGRESO DE EFECTIVO" Then
            frame_ingreso.Visible = True
        ElseIf cmov.Text = "PAGO A PROVEEDOR" Then
            frame_pagoprov.Visible = True
            ' Only the supplier kind moves focus here; the other kinds get focus only from
            ' ProximoFoco when Enter is pressed in cmov.
            cprov.Focus()
        ElseIf cmov.Text = "COBRO DE CUENTA CORRIENTE" Then
            frame_cliente_cta.Visible = True
        End If

    End Sub

    Private Sub ProximoFoco()

        ' The five texts differ, so at most one of these independent checks matches. Each one
        ' focuses and selects the first input of that kind's panel.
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

    Private Sub CMOV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmov.KeyPress

        ' Chr(13) is Enter.
        If e.KeyChar = Chr(13) Then ProximoFoco()

        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub CMOV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmov.SelectedIndexChanged
        ValidoOpciones()
    End Sub

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click

        GuardoMovimientoCaja()

    End Sub

    ''' <summary>
    ''' Holds the user name returned by the password dialog. Only the two account-module calls pass
    ''' it on; the table inserts use the login user instead.
    ''' </summary>
    Private vautoriza As String
    ''' <summary>
    ''' Set by GuardoMovimientoCaja_SQL, and true only after its commit succeeds.
    ''' </summary>
    Private vguardo_ok As Boolean
    Private Function ValidoAntesGuardar() As Boolean

        ' The dialog is modal, and it is disposed on both paths. On failure the caller exits
        ' before anything is written, and vautoriza keeps its earlier value.
        Dim frmP As New Password_CONF_USER
        frmP.ShowDialog()
        If Not frmP.ConfirmacionCorrecta Then
            frmP.Dispose()
            ValidoAntesGuardar = False
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            vautoriza = frmP.RecuperoUsuario
            frmP.Dispose()
            ValidoAntesGuardar = True
        End If

    End Function


    ''' <summary>
    ''' Saves the movement chosen in cmov. A failed validation, a refused password or a failed
    ''' insert exits and leaves the form open with its input. Otherwise the form closes, including
    ''' when "SELECCIONE" matches no branch and nothing is saved.
    ''' </summary>
    Private Sub GuardoMovimientoCaja()
        Dim sSQL_M As String = "", sSQL_E As String = "", vid_gasto As Integer = 0, vevento As String = ""

        'Proceso de guardado segun tipo de movimiento seleccionado
        'GASTOS-------------------------------------------------------------
        If cmov.Text = "GASTOS" Then

            ' Or evaluates both sides, which is harmless here. The check needs a non-empty
            ' description and a numeric amount, so zero or negative amounts pass, unlike in the
            ' two account branches.
            If tgas_det.Text = "" Or Not IsNumeric(tgas_monto.Text) Then

                MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            ' The expense type text is checked against gastos_det.descrip before any password
            ' prompt, so a wrong type never asks for a password.
            If Not LIBRERIAS.Existe_DatoEnCombo(cgas.Text, "gastos_det", "descrip") Then
                MsgBox("Verifique el tipo de gasto seleccionado", MsgBoxStyle.Critical, "ATENCION")
                cgas.Focus()
                Exit Sub
            End If

            If Not ValidoAntesGuardar() Then Exit Sub

            vid_gasto = LIBRERIAS.Recupero_GASTO_DET_ID(cgas.Text)
            ' The ODBC placeholders are positional. Values must follow the order description,
            ' amount, user, expense type id, business; caja is fixed to 'SI'.
            sSQL_M = "INSERT INTO gastos(gasto_descrip, gasto_monto,caja,usuario, gasto_det_id, negocio) VALUES ( ?, ?, 'SI', ?, ?, ? ) "
            GuardoMovimientoCaja_SQL(sSQL_M, tgas_det.Text, Convertir(tgas_monto.Text), vclass_login.NombreUsuario, vid_gasto, _
                    inicioCentral.sys_negocio)
            ' The insert failed and its error was already shown, so the form stays open with its
            ' input and no log entry is written.
            If Not vguardo_ok Then Exit Sub
            ' The log text uses the amount exactly as typed, comma included, not the converted
            ' value.
            vevento = "Nuevo Gasto $ " & tgas_monto.Text & "  |  Descipcion: " & tgas_det.Text & "  |  Tipo Gasto: " & cgas.Text
            class_ConexionODBC.CargoEventoLog("Alta de Gasto", vevento)

            'RETIRO DE CAJA-----------------------------------------------------
        End If
        If cmov.Text = "RETIRO DE EFECTIVO" Then

            If tretiro_det.Text = "" Or Not IsNumeric(tretiro_monto.Text) Then

                MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If
            If Not ValidoAntesGuardar() Then Exit Sub

            ' Four placeholders bind in order: description, amount, user, business.
            sSQL_M = "INSERT INTO caja_retiros (ret_descrip, ret_monto,caja,usuario,negocio) VALUES ( ?, ?, 'SI', ?, ? ) "
            GuardoMovimientoCaja_SQL(sSQL_M, tretiro_det.Text, Convertir(tretiro_monto.Text), vclass_login.NombreUsuario, inicioCentral.sys_negocio)
            If Not vguardo_ok Then Exit Sub
            vevento = "Nuevo Retiro de Caja $ " & tretiro_monto.Text & "  |  Descipcion: " & tretiro_det.Text
            class_ConexionODBC.CargoEventoLog("Alta de Retiro de Caja", vevento)

            'INGRESO DE CAJA----------------------------------------------------
        End If
        If cmov.Text = "INGRESO DE EFECTIVO" Then
            If ting_det.Text = "" Or Not IsNumeric(ting_mon.Text) Then

                MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If
            If Not ValidoAntesGuardar() Then Exit Sub

            ' Same positional order as the withdrawal insert: description, amount, user, business.
            sSQL_M = "INSERT INTO caja_ingresos (ing_descrip, ing_monto,caja,usuario,negocio) VALUES ( ?, ?, 'SI', ?, ? ) "
            GuardoMovimientoCaja_SQL(sSQL_M, ting_det.Text, Convertir(ting_mon.Text), vclass_login.NombreUsuario, _
                    inicioCentral.sys_negocio)
            If Not vguardo_ok Then Exit Sub
            vevento = "Nuevo Ingreso de Caja $ " & ting_mon.Text & "  |  Descipcion: " & ting_det.Text
            class_ConexionODBC.CargoEventoLog("Alta de Ingreso de Caja", vevento)

            'PAGO DE CTA CTE A CLIENTES ----------------------------
        End If

        If cmov.Text = "COBRO DE CUENTA CORRIENTE" Then
            ' The id lookup runs before the other checks, so an unknown customer is reported
            ' first. An id of 0 means no match.
            Dim vid_CLIENTE As Integer = LIBRERIAS.Recupero_CLIENTE_ID(cclie.Text)
            If vid_CLIENTE = 0 Then
                MessageBox.Show("Ha seleccionado un cliente inexistente." & vbCrLf & "Seleccione un cliente válido", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' OrElse short-circuits, so CDbl runs only on numeric text. The amount must be
            ' strictly positive: "0" and "-5" are both rejected.
            If cclie.Text = "Seleccione" OrElse Not IsNumeric(tclie_monto.Text) OrElse CDbl(tclie_monto.Text) <= 0 Then
                MessageBox.Show("Ingrese un Cliente y un monto.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Not ValidoAntesGuardar() Then Exit Sub

            ' This goes through the customer account module, not GuardoMovimientoCaja_SQL, and no
            ' success flag is checked. The log entry and close follow once the call returns. The
            ' password-confirmed user is passed as the authorizer.
            Clientes_Cta_Cte_MODULO.PagoCtaCteCliente(CDbl(tclie_monto.Text), vid_CLIENTE, 0, "SI", vautoriza)
            vevento = "Pago CtaCte de Cliente, $ " & tclie_monto.Text & "  |  Cliente: " & cclie.Text
            class_ConexionODBC.CargoEventoLog("Cta Cte Cliente - Alta de Pago", vevento)

            'PAGO DE CTA CTE A PROVEEDOR ----------------------------
        End If

        If cmov.Text = "PAGO A PROVEEDOR" Then
            Dim vid_proveedor As Integer = LIBRERIAS.Recupero_PROVEEDOR_ID(cprov.Text)
            If vid_proveedor = 0 Then
                MessageBox.Show("Ha seleccionado un proveedor inexistente." & vbCrLf & "Seleccione un proveedor válido", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If cprov.Text = "Seleccione" OrElse Not IsNumeric(tprov_monto.Text) OrElse CDbl(tprov_monto.Text) <= 0 Then
                MessageBox.Show("Ingrese un Proveedor y un monto.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If Not ValidoAntesGuardar() Then Exit Sub

            ' Supplier payments from this form always use the "Efectivo" payment form, which the
            ' log text repeats.
            Proveedores_Cta_Cte_MODULO.PagoCtaCte(CDbl(tprov_monto.Text), vid_proveedor, 0, "SI", vautoriza, "Efectivo")
            vevento = "Pago CtaCte de Proveedor, $ " & tprov_monto.Text & "  |  Proveedor: " & cprov.Text & "  |  Forma: Efectivo"
            class_ConexionODBC.CargoEventoLog("Cta Cte Proveedor - Alta de Pago", vevento)

        End If
        ' Reached after any branch completes, and also when cmov.Text matches no branch, so the
        ' form closes without saving in that case.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub GuardoMovimientoCaja_SQL(ByVal unSQL As String, ByVal ParamArray valores() As Object)
        ' Reset first so a true left over from an earlier save can't signal success for this call.
        vguardo_ok = False
        Dim xcmd As New OdbcCommand
        xcmd.Connection = class_ConexionODBC.CONN
        ' The transaction starts on the shared connection before the Try, so that connection must
        ' already be open. An exception thrown here is not caught by the handler below.
        Dim transa As OdbcTransaction = class_ConexionODBC.CONN.BeginTransaction

        Try
            'Sentencia INSERT:
            xcmd.Connection = class_ConexionODBC.CONN
            xcmd.Transaction = transa
            xcmd.CommandText = unSQL
            For Each valor As Object In valores
                ' Each value becomes a positional "?" parameter in argument order, and Nothing is
                ' sent as "". For a withdrawal, the description, amount, user and business fill
                ' the four placeholders.
                xcmd.Parameters.Add(New OdbcParameter("?", If(valor, "")))
            Next
            xcmd.ExecuteNonQuery()
            transa.Commit()
            vguardo_ok = True

        Catch ex As Exception

            ' The error is shown, then a rollback is tried. A failing rollback is swallowed so
            ' this message is the only one the user sees.
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                transa.Rollback()
            Catch

            End Try
        Finally
            ' The command and transaction are disposed on both paths. The shared connection is
            ' left open for the rest of the program.
            xcmd.Dispose()
            transa.Dispose()
        End Try
    End Sub

    Private Sub cprov_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cprov.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub cprov_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cprov.SelectedIndexChanged

        Dim deuda As Double 'lo traemos de la sesion en librerias
        Dim VIDPROV As Double
        If cprov.Text <> "Seleccione" Then VIDPROV = LIBRERIAS.Recupero_PROVEEDOR_ID(cprov.Text)

        If cprov.Text = "Seleccione" Then lprov_deuda.Text = "Deuda $ 0"
        If cprov.Text <> "Seleccione" Then
            ' Balance is payments minus debt; a negative balance means money is still owed. For
            ' example, payments of 300 and debt of 500 give -200, shown as "Deuda $200". A zero or
            ' positive balance shows "Deuda $ 0".
            deuda = LIBRERIAS.Proveedor_Pago(VIDPROV) - LIBRERIAS.Proveedor_Deuda(VIDPROV)
            If deuda < 0 Then
                lprov_deuda.Text = "Deuda $" & (deuda * -1).ToString
            Else
                lprov_deuda.Text = "Deuda $ 0"
            End If
        Else
            lprov_deuda.Text = "Deuda $ 0"
        End If

    End Sub

    Private Sub cclie_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cclie.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter jumps from the customer to the amount; this combo has no Escape handler.
            tclie_monto.Focus()
            tclie_monto.SelectAll()
        End If
    End Sub

    Private Sub COMBO_CLIENTE_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cclie.SelectedIndexChanged
        Dim deuda As Double 'lo traemos de la sesion en librerias
        Dim VIDPROV As Double
        If cclie.Text <> "Seleccione" Then VIDPROV = LIBRERIAS.Recupero_CLIENTE_ID(cclie.Text)

        If cclie.Text = "Seleccione" Then lclie_deuda.Text = "Deuda $ 0"
        If cclie.Text <> "Seleccione" Then
            ' Same balance rule as for suppliers, using customer payments and debt. Payments of
            ' 100 and debt of 150 show "Deuda $50".
            deuda = LIBRERIAS.Cliente_Pago(VIDPROV) - LIBRERIAS.Cliente_Deuda(VIDPROV)
            If deuda < 0 Then
                lclie_deuda.Text = "Deuda $" & (deuda * -1).ToString
            Else
                lclie_deuda.Text = "Deuda $ 0"
            End If
        Else
            lclie_deuda.Text = "Deuda $ 0"
        End If

    End Sub

    Private Sub tprov_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tprov_monto.KeyPress

        ' A typed dot is replaced with ChrW(44), a comma, so the amount uses a comma as its
        ' decimal separator. IsNumeric and CDbl read that separator by the current culture.
        If e.KeyChar = "." Then
            e.KeyChar = ChrW(44)
        End If
        If e.KeyChar = Chr(13) Then
            ' Enter in the amount saves right away, because the supplier was already chosen in the
            ' field before it.
            GuardoMovimientoCaja()
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub tclie_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tclie_monto.KeyPress

        ' Same dot-to-comma replacement as the supplier amount. Enter saves the customer
        ' collection.
        If e.KeyChar = "." Then
            e.KeyChar = ChrW(44)
        End If
        If e.KeyChar = Chr(13) Then
            GuardoMovimientoCaja()
        End If
    End Sub

    Private Sub tgas_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgas_det.KeyPress
        ' Enter in the description saves. The expense order is amount, then type, then
        ' description, then save.
        If e.KeyChar = Chr(13) Then
            GuardoMovimientoCaja()
        End If
    End Sub
    Private Sub tretiro_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tretiro_det.KeyPress
        ' The withdrawal order is amount, then description, then save.
        If e.KeyChar = Chr(13) Then
            GuardoMovimientoCaja()
        End If
    End Sub

    Private Sub ting_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ting_det.KeyPress
        ' The deposit order is amount, then description, then save.
        If e.KeyChar = Chr(13) Then
            GuardoMovimientoCaja()
        End If
    End Sub

    Private Sub tgas_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgas_monto.KeyPress

        If e.KeyChar = "." Then
            e.KeyChar = ChrW(44)
        End If
        ' After the amount, Enter moves to the expense type combo, whose own Enter moves to the
        ' description.
        If e.KeyChar = Chr(13) Then cgas.Focus()

    End Sub

    Private Sub tretiro_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tretiro_monto.KeyPress

        If e.KeyChar = "." Then
            e.KeyChar = ChrW(44)
        End If
        If e.KeyChar = Chr(13) Then
            tretiro_det.Focus()
        End If

    End Sub

    Private Sub tingresos_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ting_mon.KeyPress

        If e.KeyChar = "." Then
            e.KeyChar = ChrW(44)
        End If
        If e.KeyChar = Chr(13) Then
            ting_det.Focus()
        End If

    End Sub

    Private Sub tprov_monto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tprov_monto.TextChanged

    End Sub

    Private Sub tgas_det_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tgas_det.TextChanged

    End Sub

    Private Sub cgas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cgas.KeyPress
        If e.KeyChar = Chr(13) Then
            tgas_det.Focus()
        End If
    End Sub

    Private Sub tgas_monto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tgas_monto.TextChanged

    End Sub
End Class
