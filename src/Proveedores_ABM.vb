Imports Microsoft.Data.Odbc

Public Class Proveedores_ABM
    ''' <summary>
    ''' True once the form holds a provider that exists in the table, whether loaded or just
    ''' inserted; saving then runs an UPDATE instead of an INSERT, and deleting is allowed only
    ''' while it is True.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Dirty flag for unsaved edits. The TextChanged handlers set it; saving, loading and clearing
    ''' the fields reset it. The closing and New handlers read it to decide whether to ask for
    ''' confirmation.
    ''' </summary>
    Dim vedicion_data As Boolean
    ''' <summary>
    ''' The table and column names carry their own surrounding spaces, so they can be concatenated
    ''' directly between SQL keywords.
    ''' </summary>
    Dim vtabla As String = " proveedores "
    Dim vcampo_id As String = " prov_id "
    Dim vcampo_desc As String = " prov_razsoc "
    Dim vtitulo As String = "Gestion de Proveedores"
    Dim vlog As String = "Gestion de Proveedores"
    ''' <summary>
    ''' Balance last computed by ActualizoSaldo as payments minus debt for the current provider.
    ''' </summary>
    Dim vsaldo As Double = 0

    ''' <summary>
    ''' Holds the cuenta corriente DataTable only so Aplicar_Filtro can filter it; the grid is bound
    ''' to the same table.
    ''' </summary>
    Private bindingSource1 As New BindingSource
    Private Sub Proveedores_ABM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When no unsaved edits exist, closing proceeds without a prompt. Otherwise the default
        ' button is No, so pressing Enter keeps the form open.
        If vedicion_data Then
            Dim vresp As MsgBoxResult
            vresp = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS," & vbCr & _
                          " ¿Esta seguro que desea salir?", vsistema_nombre, MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            ' MessageBox returns a DialogResult; comparing it with vbNo works because both
            ' enumerations give No the same value.
            If vresp = vbNo Then
                e.Cancel = True
            End If
        Else
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is switched on in Load, so this runs before the focused control gets the key.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' A typed apostrophe is swapped for Chr(180). Several queries in this form wrap typed text
        ' in single quotes.
        If e.KeyChar = "'" Then
            e.KeyChar = Chr(180)
        End If
        ' Enter moves to the next control, as Tab does, instead of reaching the control. Escape
        ' closes the form, which still goes through the unsaved-changes prompt in FormClosing.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.KeyPreview = True
        Me.Text = vtitulo

        ' The form starts in new-record mode until a provider is loaded or saved.
        vedicion = False
        'CARGO LOS COMBOS
        LlenoCombo_Categoria_IVA(civa)
        civa.SelectedIndex = 0
        cmovim.Text = "TODOS"

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        ' Close may be cancelled by FormClosing. The form is only disposed when it is already
        ' disposed or a DialogResult was set, so a cancelled close leaves it usable.
        If Me.IsDisposed OrElse Me.DialogResult <> Windows.Forms.DialogResult.None Then
            Me.Dispose()
        End If
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' Same unsaved-changes prompt as closing. Answering No leaves the current data and edit
        ' mode untouched.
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
    ''' Clears every field and returns the form to new-record mode. Setting the Text properties
    ''' fires the TextChanged handlers, which set vedicion_data, so both flags are reset only at the
    ''' very end. On Error Resume Next keeps a failing control assignment from stopping the reset.
    ''' </summary>
    Private Sub inicializoCampos()
        'Limpio los campos y destildo los visibles
        On Error Resume Next
        tcod.Text = ""
        traz.Text = ""
        tmail.Text = ""
        ttel.Text = ""
        tdir.Text = ""
        tcon.Text = ""
        tdia.Text = ""
        tdia2.Text = ""
        ' chab starts checked, so a new provider is saved as enabled ("SI") unless the user
        ' unchecks it.
        civa.SelectedIndex = 0
        tcuit.Text = ""
        tobs.Text = ""

        cenv_stock.Checked = False
        crec_stock.Checked = False
        ccon_stock.Checked = False
        chab.Checked = True

        Me.Text = "ALTA DE PROVEEDOR"


        tbus_prod_aso.Text = ""
        ' The product search box stays disabled until the associated-products tab finds rows for a
        ' saved provider.
        tbus_prod_aso.Enabled = False

        grilla_productos_asociados.DataSource = ""

        vedicion = False
        vedicion_data = False

    End Sub
    ''' <summary>
    ''' Only razon social and contacto are mandatory. Exit Function returns the function's own
    ''' value, which is still False because resu is never returned on those paths.
    ''' </summary>
    Private Function validar() As Boolean
        Dim resu As Boolean = True
        If traz.Text = "" Then
            MsgBox("El Campo Razon Social no puede ser vacio", 16, "ATENCION")
            traz.Focus()
            resu = False
            Exit Function
        End If
        If tcon.Text = "" Then
            MsgBox("El Campo contacto no puede ser vacio", 16, "ATENCION")
            tcon.Focus()
            resu = False
            Exit Function
        End If
        ' A non-numeric day count is rewritten as "0" before saving. This happens on the form
        ' itself, so the user sees the corrected value.
        If Not IsNumeric(tdia2.Text) Then
            tdia2.Text = "0"
        End If
        Return resu
    End Function
    ''' <summary>
    ''' Runs one prepared command inside its own transaction on the shared CONN connection. On any
    ''' error it shows the message, attempts a rollback whose own failure is swallowed, and returns
    ''' False so the caller skips logging and keeps its edit mode.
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
    ''' Validation comes first; if it fails nothing is sent. The command text and parameters then
    ''' depend on vedicion: an INSERT for a new provider, or an UPDATE keyed by tcod.
    ''' </summary>
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim sql, ingreso As String
        Dim comando As New OdbcCommand
        If Not validar() Then
            Exit Sub
        End If

        ' prov_habilitado is stored as the strings "SI"/"NO", which RecuperoDatosProveedor reads
        ' back.
        Dim vhabilitado As String = IIf(chab.Checked = True, "SI", "NO")

        If vedicion = False Then
            'Es Alta
            sql = "INSERT INTO " & vtabla & "(" & vcampo_desc & _
                   ",prov_contacto, prov_mail, prov_direccion " & _
                   ",prov_telefono,prov_obs,prov_dias,prov_habilitado,prov_dias_cant, prov_cativa,prov_cuit,stock_env, stock_rec, stock_cont ) " & _
                   " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            ' ODBC binds "?" placeholders by position, not by the names given to AddWithValue. The
            ' fourteen parameters below must stay in the same order as the column list above.
            comando.CommandText = sql
            comando.Parameters.AddWithValue("prov_razsoc", traz.Text)
            comando.Parameters.AddWithValue("prov_contacto", tcon.Text)
            comando.Parameters.AddWithValue("prov_mail", tmail.Text)
            comando.Parameters.AddWithValue("prov_direccion", tdir.Text)
            comando.Parameters.AddWithValue("prov_telefono", ttel.Text)
            comando.Parameters.AddWithValue("prov_obs", tobs.Text)
            comando.Parameters.AddWithValue("prov_dias", tdia.Text)
            comando.Parameters.AddWithValue("prov_habilitado", vhabilitado)
            comando.Parameters.AddWithValue("prov_dias_cant", tdia2.Text)
            comando.Parameters.AddWithValue("prov_cativa", civa.Text)
            comando.Parameters.AddWithValue("prov_cuit", tcuit.Text)
            comando.Parameters.AddWithValue("stock_env", cenv_stock.Checked)
            comando.Parameters.AddWithValue("stock_rec", crec_stock.Checked)
            comando.Parameters.AddWithValue("stock_cont", ccon_stock.Checked)
            ingreso = "Alta de Proveedor Codigo: " & traz.Text

        Else
            'Es Modificacion
            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & "=?" & _
                                    ",prov_contacto=?,prov_mail=?" & _
                                    ",prov_direccion=?,prov_telefono=?" & _
                                    ",prov_obs=?,prov_dias=?" & _
                                    ",prov_habilitado=?,prov_usumodifi=?" & _
                                     ", prov_dias_cant=?,prov_cativa=?,prov_cuit=?" & _
                           ", stock_env=?, stock_rec=?  ,stock_cont=?  WHERE " & _
                            vcampo_id & "= ?"
            ' Sixteen positional parameters: the UPDATE adds prov_usumodifi after prov_habilitado,
            ' and prov_id last to fill the WHERE placeholder. Reordering either list would write
            ' values into the wrong columns.
            comando.CommandText = sql
            comando.Parameters.AddWithValue("prov_razsoc", traz.Text)
            comando.Parameters.AddWithValue("prov_contacto", tcon.Text)
            comando.Parameters.AddWithValue("prov_mail", tmail.Text)
            comando.Parameters.AddWithValue("prov_direccion", tdir.Text)
            comando.Parameters.AddWithValue("prov_telefono", ttel.Text)
            comando.Parameters.AddWithValue("prov_obs", tobs.Text)
            comando.Parameters.AddWithValue("prov_dias", tdia.Text)
            comando.Parameters.AddWithValue("prov_habilitado", vhabilitado)
            comando.Parameters.AddWithValue("prov_usumodifi", vclass_login.NombreUsuario)
            comando.Parameters.AddWithValue("prov_dias_cant", tdia2.Text)
            comando.Parameters.AddWithValue("prov_cativa", civa.Text)
            comando.Parameters.AddWithValue("prov_cuit", tcuit.Text)
            comando.Parameters.AddWithValue("stock_env", cenv_stock.Checked)
            comando.Parameters.AddWithValue("stock_rec", crec_stock.Checked)
            comando.Parameters.AddWithValue("stock_cont", ccon_stock.Checked)
            comando.Parameters.AddWithValue("prov_id", tcod.Text)
            ingreso = "Modificacion de Proveedor Codigo: " & tcod.Text & " | Razon Social: " & traz.Text

        End If
        ' On success, an insert picks up the generated key through LastInsertID and switches to
        ' edit mode, so a second Save updates the same row instead of inserting a duplicate.
        If EjecutoComando(comando) = True Then
            If vedicion = False Then
                tcod.Text = LastInsertID()
            End If
            CargoEventoLogQuery(vlog, ingreso, sql)
            vedicion = True
            vedicion_data = False

        End If
        ' The title takes the razon social even when the command failed.
        Me.Text = traz.Text
    End Sub

    ''' <summary>
    ''' Deletion is refused while any product still references this provider's id. The prompt
    ''' appears only when a saved provider is loaded (vedicion True). After a confirmed, successful
    ''' delete the action is logged and the form is cleared back to new-record mode.
    ''' </summary>
    Private Sub EliminoProveedor()
        Dim sql As String = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & tcod.Text & "' "

        ' The dependency check runs before the confirmation, so the user is never asked to confirm
        ' a delete that would be blocked.
        If Existe_DatoEnTabla(tcod.Text, "productos", "prov_id") Then
            MsgBox("El proveedor no puede ser eliminado ya que esta asociado a productos", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ATENCION")
            traz.Focus()
            Exit Sub
        End If

        Dim vresp As MsgBoxResult
        Dim ingreso As String = "Eliminacion de Proveedor Codigo: " & tcod.Text & " | Razon Social: " & traz.Text

        If vedicion = True Then
            vresp = MessageBox.Show("Esta seguro que desea eliminar el item " & traz.Text & "?", _
                          vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                           MessageBoxDefaultButton.Button2)
            If vresp = vbYes Then
                If ExecuteTransaction(sql) Then
                    CargoEventoLogQuery(vlog, ingreso, sql)
                    Call inicializoCampos()
                End If
            End If
        End If

    End Sub


    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        Call EliminoProveedor()

    End Sub

    ''' <summary>
    ''' Loads one provider by id into the form, then recomputes its balance. If no row matches, the
    ''' fields and edit mode are left as they were, but ActualizoSaldo still runs with whatever code
    ''' is in tcod.
    ''' </summary>
    Public Sub RecuperoDatosProveedor(ByVal unProveedor As Double)
        Dim cmd As OdbcCommand
        Dim rd As OdbcDataReader
        'Recupero el proveedor,seleccionado,segun el parametro
        Dim sSQL As String = "SELECT prov_id,prov_razsoc,prov_contacto,prov_mail,prov_direccion,prov_telefono,prov_obs,prov_dias,prov_habilitado,prov_dias_cant,prov_cativa,prov_cuit,stock_env,stock_rec, stock_cont FROM proveedores WHERE prov_id = '" & unProveedor & "' "
        cmd = New OdbcCommand(sSQL, CONN)
        rd = cmd.ExecuteReader()
        ' Only the first row is read; prov_id is the lookup key.
        If rd.Read Then
            'Si lo encuentra, cargo los campos
            tcod.Text = Convert.ToString(rd("prov_id"))
            traz.Text = Convert.ToString(rd("prov_razsoc"))
            tcon.Text = Convert.ToString(rd("prov_contacto"))
            tmail.Text = Convert.ToString(rd("prov_mail"))
            tdir.Text = Convert.ToString(rd("prov_direccion"))
            ttel.Text = Convert.ToString(rd("prov_telefono"))
            tobs.Text = Convert.ToString(rd("prov_obs"))
            tdia.Text = Convert.ToString(rd("prov_dias"))
            tdia2.Text = Convert.ToString(rd("prov_dias_cant"))
            ' Checked is a Boolean, so the text read from the database is converted implicitly by
            ' VB when assigned.
            cenv_stock.Checked = Convert.ToString(rd("stock_env"))
            crec_stock.Checked = Convert.ToString(rd("stock_rec"))
            ccon_stock.Checked = Convert.ToString(rd("stock_cont"))
            civa.Text = Convert.ToString(rd("prov_cativa"))
            tcuit.Text = Convert.ToString(rd("prov_cuit"))

            Dim habi As String = Convert.ToString(rd("prov_habilitado"))
            ' Any value other than exactly "SI" leaves the provider unchecked as disabled.
            If habi = "SI" Then
                chab.Checked = True
            Else
                chab.Checked = False
            End If
            Me.Text = traz.Text
            vedicion = True
            ' Filling the text boxes above fired their TextChanged handlers. Clearing the flag
            ' here keeps a freshly loaded provider from counting as unsaved.
            vedicion_data = False
        End If
        rd.Close()
        ActualizoSaldo()

    End Sub

    ''' <summary>
    ''' Balance equals total paid minus total owed for tcod. For example, payments of 1500 and debt
    ''' of 2000 give -500, shown as "Saldo $-500". The same rounded text is copied to the three
    ''' labels on different tabs.
    ''' </summary>
    Private Sub ActualizoSaldo()
        vsaldo = Proveedor_Pago(tcod.Text()) - Proveedor_Deuda(tcod.Text)
        ' sys_cant_dec sets how many decimals are kept; Math.Round uses banker's rounding by
        ' default.
        lsaldo.Text = "Saldo $" & Math.Round(vsaldo, inicioCentral.sys_cant_dec).ToString
        lsaldo1.Text = "Saldo $" & Math.Round(vsaldo, inicioCentral.sys_cant_dec).ToString
        lsaldo2.Text = "Saldo $" & Math.Round(vsaldo, inicioCentral.sys_cant_dec).ToString

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call RecuperoDatosProveedor(10)
    End Sub

    ''' <summary>
    ''' This handler and the six that follow mark the form dirty. They are wired only to these seven
    ''' text boxes; changes to the CUIT, tdia2, the IVA combo or the check boxes do not raise the
    ''' unsaved-changes prompt.
    ''' </summary>
    Private Sub traz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles traz.TextChanged
        vedicion_data = True
    End Sub

    Private Sub tcon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcon.TextChanged
        vedicion_data = True
    End Sub

    Private Sub tdia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdia.TextChanged
        vedicion_data = True
    End Sub

    Private Sub tdir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tdir.TextChanged
        vedicion_data = True
    End Sub

    Private Sub ttel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttel.TextChanged
        vedicion_data = True
    End Sub

    Private Sub tmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmail.TextChanged
        vedicion_data = True
    End Sub

    Private Sub tobs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tobs.TextChanged
        vedicion_data = True

    End Sub
    ''' <summary>
    ''' Fills the associated-products grid from view_proveedores_listas for the current provider.
    ''' Rows are filtered by a substring of the description from tbus_prod_aso and ordered by
    ''' description, and the label shows the row count and the provider's gain. Any failure is
    ''' reported as a database error and leaves the grid as it was.
    ''' </summary>
    Private Sub ACTUALIZO_GRILLA_PRODUCTOS_ASOCIADOS_A_PROVEEDOR()
        '-------------------------------------
        ' Programa		        :	ACTUALIZO_GRILLA_PRODUCTOS_ASOCIADOS_A_PROVEEDOR
        ' Versión               :	4.0                             
        ' Fecha		            :	01/02/08                           
        ' Release:              :   1.0
        '-------------------------------------
        ' Descripción	        :   ACTUALIZO LA GRILLA CON TODOS LOS PRODUCTOS ASOCIADOS AL PROVEEDOR
        '-------------------------------------
        Try
            Dim db_datadapter As Data.Odbc.OdbcDataAdapter
            Dim db_datatable As DataTable
            Dim db_consulta As String
            ' Both values are positional parameters. The search text is wrapped in "%" on both
            ' sides, so an empty box becomes '%%' and lists all products of the provider.
            db_consulta = "SELECT prod_id as Codigo, prod_descrip as Producto, precio as Precio, primario as Prim ,fecha_actualizacion as FechaActualizacion FROM view_proveedores_listas WHERE prov_id = ? and prod_descrip like ? order by prod_descrip"
            ' The adapter opens its own connection from CONN_STRING instead of reusing CONN. Fill
            ' opens and closes it.
            db_datadapter = New Data.Odbc.OdbcDataAdapter(db_consulta, CONN_STRING)
            db_datadapter.SelectCommand.Parameters.AddWithValue("prov_id", tcod.Text)
            db_datadapter.SelectCommand.Parameters.AddWithValue("prod_descrip", "%" & tbus_prod_aso.Text & "%")
            db_datatable = New DataTable
            db_datadapter.Fill(db_datatable)

            grilla_productos_asociados.DataSource = db_datatable

            ' Column indexes follow the SELECT alias order: Codigo, Producto, Precio, Prim,
            ' FechaActualizacion. DesAsociarToolStripMenuItem_Click reads columns 0, 1 and 3 by
            ' the same positions.
            grilla_productos_asociados.Columns(0).Width = 110
            grilla_productos_asociados.Columns(1).Width = 284
            grilla_productos_asociados.Columns(2).Width = 60
            grilla_productos_asociados.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            grilla_productos_asociados.Columns(3).Width = 38
            grilla_productos_asociados.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grilla_productos_asociados.Columns(4).Width = 144


            lcant.Text = "Cantidad de Productos: " & grilla_productos_asociados.Rows.Count.ToString
            ' The gain is looked up by the razon social text, not by the provider id.
            lProvGanancia.Text = "Ganancia $ " & RECUPERO_GANANCIA_PROVEEDOR(traz.Text).ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid of the tab being selected. Tab 0 is the data tab and needs nothing. A
    ''' non-numeric tcod means no saved provider, so every grid is skipped.
    ''' </summary>
    Private Sub Tab_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab.Selecting
        If Not IsNumeric(tcod.Text) Then Exit Sub

        Select Case Tab.SelectedIndex
            Case 1
                Call ACTUALIZO_GRILLA_PRODUCTOS_ASOCIADOS_A_PROVEEDOR()
                ' Secondary controls are enabled only when the grid actually returned rows, so an
                ' empty provider never enables the search or filter.
                If grilla_productos_asociados.RowCount > 0 Then
                    tbus_prod_aso.Enabled = True
                End If
            Case 2
                Call ACTUALIZO_GRILLA_HISTORICO_PEDIDOS()
                If grilla_hist_ped.RowCount > 0 Then
                    chist_ped.Enabled = True
                    chist_ped.Text = "TODOS"

                End If
            Case 3
                Call ACTUALIZO_GRILLA_HISTORICO_COMPRAS()
                If grilla_compras.RowCount > 0 Then
                    grilla_compras.Enabled = True
                End If

            Case 4
                Call ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
                If grilla_ctacte.RowCount > 0 Then
                    grilla_ctacte.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Removes the selected product from this provider inside one transaction. If the product lists
    ''' this provider as its primary (Prim = "SI"), productos.prov_id is first reset to 0, then the
    ''' proveedores_listas row is deleted. Both steps commit or roll back together.
    ''' </summary>
    Private Sub DesAsociarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesAsociarToolStripMenuItem.Click
        Dim comando As New OdbcCommand
        If grilla_productos_asociados.Rows.Count = 0 Then Exit Sub

        Dim vr As MsgBoxResult
        vr = MessageBox.Show("DESASOCIAR PRODUCTO DE PROVEEDOR" & vbCr & _
                      "¿Esta seguro de quitar el producto al proveedor correspondiente?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                        MessageBoxDefaultButton.Button2)
        If vr = vbNo Then
            Exit Sub
        End If

        comando.Connection = CONN

        Dim mitransacc As OdbcTransaction = CONN.BeginTransaction
        Dim msql As String

        Try

            comando.Connection = CONN
            comando.Transaction = mitransacc

            '-ELIMINO el producto
            If grilla_productos_asociados.Item(3, grilla_productos_asociados.CurrentRow.Index).Value = "SI" Then
                msql = "UPDATE productos SET prov_id =0 " & _
                       " WHERE prod_id = '" + grilla_productos_asociados.Item(0, grilla_productos_asociados.CurrentRow.Index).Value + "' "
                comando.CommandText = msql
                comando.ExecuteNonQuery()
            End If

            msql = "DELETE FROM proveedores_listas " & _
                   " WHERE prod_id = '" + grilla_productos_asociados.Item(0, grilla_productos_asociados.CurrentRow.Index).Value + _
                   "' AND prov_id = '" & tcod.Text & "' "
            comando.CommandText = msql
            comando.ExecuteNonQuery()
            'Commiteo la transaccion
            mitransacc.Commit()

            MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)

            Dim ingreso As String = "Producto: " + grilla_productos_asociados.Item(1, grilla_productos_asociados.CurrentRow.Index).Value + _
                            "  |  Proveedor: " + traz.Text
            ' Only the last statement run, the DELETE, goes to the log, even when the
            ' primary-provider UPDATE also ran.
            CargoEventoLogQuery("Desasociacion de Producto", ingreso, msql)
            'Actualizo la grilla de productos asociados
            ACTUALIZO_GRILLA_PRODUCTOS_ASOCIADOS_A_PROVEEDOR()

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                mitransacc.Rollback()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' The grid re-queries on every keystroke in the search box.
    ''' </summary>
    Private Sub tbus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbus_prod_aso.TextChanged
        Call ACTUALIZO_GRILLA_PRODUCTOS_ASOCIADOS_A_PROVEEDOR()
    End Sub


    Private Sub ACTUALIZO_GRILLA_HISTORICO_PEDIDOS()
        Try
            Dim adapti As Data.Odbc.OdbcDataAdapter
            Dim tbl As DataTable

            Dim sql, fil As String
            fil = ""

            If chist_ped.Text <> "TODOS" Then
                fil = chist_ped.Text
            End If

            sql = "SELECT ped_id as NroPedido, ped_fecha as FechaPedido, ped_cant_items as Items, ped_monto as Importe, ped_estado as Estado, ped_fecha_entrega as FechaEntrega FROM pedidos WHERE prov_id = '" & tcod.Text & _
                "' and ped_estado like '%" & fil & "%' order by ped_fecha desc"
            adapti = New Data.Odbc.OdbcDataAdapter(sql, CONN_STRING)
            tbl = New DataTable

            adapti.Fill(tbl)
            grilla_hist_ped.DataSource = tbl

            ''configuro columnas
            grilla_hist_ped.Columns(0).Width = 70
            grilla_hist_ped.Columns(1).Width = 150
            grilla_hist_ped.Columns(2).Width = 60
            grilla_hist_ped.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_hist_ped.Columns(3).Width = 80
            grilla_hist_ped.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_hist_ped.Columns(4).Width = 110
            grilla_hist_ped.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grilla_hist_ped.Columns(5).Width = 150

            lhist_ped.Text = "Cantidad de Productos: " & grilla_hist_ped.Rows.Count.ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Changing the state filter re-runs the order query.
    ''' </summary>
    Private Sub chist_ped_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chist_ped.SelectedIndexChanged
        Call ACTUALIZO_GRILLA_HISTORICO_PEDIDOS()
    End Sub

    ''' <summary>
    ''' Lists the provider's purchases, newest first. For each purchase, f_pagos_proveedor gives the
    ''' amount paid and Deuda is the invoice amount minus that sum. For example, a 1000 invoice with
    ''' 400 paid shows Deuda 600.
    ''' </summary>
    Private Sub ACTUALIZO_GRILLA_HISTORICO_COMPRAS()
        Try
            Dim adapti As Data.Odbc.OdbcDataAdapter
            Dim tbl As DataTable

            Dim sql, fil As String
            fil = ""

            If chist_comp.Text <> "TODOS" Then
                fil = chist_comp.Text
            End If

            ' The column order matters to the payment and delete handlers, which read column 0
            ' (CompraNro), 2 (FacturaNro), 3 (Monto) and 5 (Deuda) by index.
            sql = "SELECT compra_id as CompraNro,compra_fecha as Fecha, compra_fact as FacturaNro, compra_monto_fact as Monto, f_pagos_proveedor(prov_id,compra_id) as Pago, (compra_monto_fact-f_pagos_proveedor(prov_id,compra_id)) as Deuda FROM compras c WHERE prov_id = '" & tcod.Text & "' " & _
                " order by compra_fecha desc"

            adapti = New Data.Odbc.OdbcDataAdapter(sql, CONN_STRING)
            tbl = New DataTable

            adapti.Fill(tbl)
            grilla_compras.DataSource = tbl
            ''configuro columnas
            grilla_compras.Columns(0).Width = 90
            grilla_compras.Columns(1).Width = 110
            grilla_compras.Columns(2).Width = 110
            grilla_compras.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_compras.Columns(3).Width = 90
            grilla_compras.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            grilla_compras.Columns(4).Width = 90
            grilla_compras.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            grilla_compras.Columns(5).Width = 90
            grilla_compras.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            lhist_com.Text = "Cantidad de Registros: " & grilla_compras.Rows.Count.ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Loads every cuenta corriente movement of the provider, newest first, optionally limited to
    ''' one operation type chosen in cmovim. The table goes into both bindingSource1 and the grid,
    ''' so Aplicar_Filtro can narrow it by invoice number without another query.
    ''' </summary>
    Private Sub ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
        '-------------------------------------
        '-------------------------------------
        ' Descripción	        :   ACTUALIZO LA GRILLA CON LAS OPERACIONES DE PAGO Y DEUDA DEL PROVEEDOR
        '-------------------------------------
        Try
            Dim db_datadapter As Data.Odbc.OdbcDataAdapter
            Dim db_datatable As DataTable
            Dim db_consulta As String
            Dim filtro_mov As String

            filtro_mov = ""
            If cmovim.Text = "TODOS" Then
                filtro_mov = ""
            Else
                filtro_mov = " AND operacion = '" & cmovim.Text & "'  "
            End If

            ' The LEFT JOIN keeps movements that have no matching purchase, such as standalone
            ' payments; their Factura is null. That is why Aplicar_Filtro includes null invoices
            ' when its box is empty.
            db_consulta = "SELECT ID,Fecha,Operacion, Monto, cp.compra_id as CompID, compra_fact as Factura,Autoriza " & _
            "FROM cuenta_corriente_prov cp LEFT JOIN compras c on c.compra_id=cp.compra_id WHERE cp.prov_id = '" & tcod.Text() & "' " & filtro_mov & " order by fecha desc"

            db_datadapter = New Data.Odbc.OdbcDataAdapter(db_consulta, CONN_STRING)
            db_datatable = New DataTable
            db_datadapter.Fill(db_datatable)
            ' BindingSource filters a DataTable through its DefaultView, which the grid bound to
            ' the same table also displays. A filter set later therefore shows in the grid.
            bindingSource1.DataSource = db_datatable

            grilla_ctacte.DataSource = db_datatable
            ''configuro columnas
            grilla_ctacte.Columns(0).Width = 60

            grilla_ctacte.Columns(1).Width = 140
            grilla_ctacte.Columns(2).Width = 80
            grilla_ctacte.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_ctacte.Columns(3).Width = 80
            grilla_ctacte.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            grilla_ctacte.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_ctacte.Columns(4).Width = 60

            grilla_ctacte.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_ctacte.Columns(5).Width = 110

            grilla_ctacte.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_ctacte.Columns(6).Width = 80
            lctacte.Text = "Cantidad de Movimientos: " & grilla_ctacte.RowCount.ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Changing the operation filter reloads the table. That replaces bindingSource1's data, so any
    ''' earlier invoice filter typed in tfac_nro no longer applies.
    ''' </summary>
    Private Sub MOVIMIENTO_CTA_CTE_FILTRO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmovim.SelectedIndexChanged
        Call ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
    End Sub

    ''' <summary>
    ''' Opens the order report for the order number in column 0 of the selected row.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If grilla_hist_ped.Rows.Count = 0 Then Exit Sub
        Dim const_ped_id As Double
        const_ped_id = grilla_hist_ped.Item(0, grilla_hist_ped.CurrentRow.Index).Value

        CrystalReport.AbroReporte_PEDIDO_PROVEEDOR(const_ped_id)
        CrystalReport.Show()
    End Sub

    ''' <summary>
    ''' Builds a full SELECT over view_compras for this provider and the selected purchase id, which
    ''' the report receives as its query text.
    ''' </summary>
    Private Sub DETALLE_COMPRA_PROVEEDOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If grilla_compras.Rows.Count = 0 Then Exit Sub

        Dim strwhe As String
        strwhe = "SELECT * FROM view_compras " & _
        " WHERE  " & _
        " prov_id = " & tcod.Text & " AND compra_id= " & grilla_compras.Item(0, grilla_compras.CurrentRow.Index).Value & " "


        CrystalReport.AbroReporte_COMPRA_PROVEEDOR(strwhe, "Compra a proveedor " & traz.Text)
        CrystalReport.Show()
    End Sub

    ''' <summary>
    ''' Records a general account payment that is not tied to one invoice. The amount and payment
    ''' form come from a modal dialog, and zero or less cancels. A password confirmation then
    ''' supplies the authorizing user, which is passed to PagoCtaCte and the log. Afterwards the
    ''' movements, the purchases (whose Pago/Deuda may change) and the balance are all refreshed.
    ''' </summary>
    Private Sub bpagoProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bpagoProveedor.Click
        Dim vmonto As Double
        Dim unaClave As Password_CONF
        Dim vuser, ingreso As String
        Dim forma As String = ""
        If tcod.Text = "" Then Exit Sub

        Dim xForm As New Proveedores_PAGO_MAN
        ' The dialog's results are read after ShowDialog returns and before Dispose.
        xForm.ShowDialog()
        vmonto = xForm.RetornoCantidad
        forma = xForm.RetornoFormaPago
        xForm.Dispose()
        If vmonto <= 0 Then Exit Sub

        unaClave = New Password_CONF
        unaClave.ShowDialog()
        ' The user is read only after a confirmed password, and the password form is disposed on
        ' both paths.
        If Not unaClave.ConfirmacionCorrecta Then
            unaClave.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        vuser = unaClave.RecuperoUsuario
        unaClave.Dispose()

        PagoCtaCte(vmonto, tcod.Text, 0, "NO", vuser, forma)

        ingreso = "Pago CtaCte de Proveedor, $ " & vmonto.ToString & "  |  Proveedor: " & traz.Text & "  |  Forma: " & forma
        CargoEventoLogQuery_c_Usuario("Cta Cte Proveedor - Alta de Pago", ingreso, "", vuser)

        ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
        ACTUALIZO_GRILLA_HISTORICO_COMPRAS()
        ActualizoSaldo()
    End Sub

    ''' <summary>
    ''' Deletes one payment movement after a password check. Rows whose Operacion column reads
    ''' "DEUDA" are refused, since debts are removed only by deleting the whole purchase. The DELETE
    ''' matches both the movement id and the provider id.
    ''' </summary>
    Private Sub menuEliminarGrillaCtaCte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminarGrillaCtaCte.Click
        Dim comando As New OdbcCommand
        If grilla_ctacte.Rows.Count = 0 Then Exit Sub

        If grilla_ctacte.Item(2, grilla_ctacte.CurrentRow.Index).Value = "DEUDA" Then
            MsgBox("Solo es posible eliminar un pago", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        Dim unaClave As Password_CONF
        unaClave = New Password_CONF
        unaClave.ShowDialog()
        If Not unaClave.ConfirmacionCorrecta Then
            unaClave.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim usu As String
        usu = unaClave.RecuperoUsuario
        unaClave.Dispose()

        comando.Connection = CONN

        Dim mitransacc As OdbcTransaction = CONN.BeginTransaction
        Dim msql, ingreso As String


        Try

            comando.Connection = CONN
            comando.Transaction = mitransacc

            msql = "DELETE FROM cuenta_corriente_prov " & _
                   " WHERE id = '" & grilla_ctacte.Item(0, grilla_ctacte.CurrentRow.Index).Value & _
                   "' AND prov_id = '" & tcod.Text & "' "
            comando.CommandText = msql
            comando.ExecuteNonQuery()
            'Commiteo la transaccion
            mitransacc.Commit()

            MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)

            ' The log is built after the commit from the still-selected row, so it records the
            ' deleted payment's amount from column 3.
            ingreso = "Eliminacion de Pago, monto $ " & grilla_ctacte.Item(3, grilla_ctacte.CurrentRow.Index).Value.ToString & _
                            "  |  Proveedor: " & traz.Text
            CargoEventoLogQuery_c_Usuario("Cta Cte Proveedor - Eliminacion Pago", ingreso, msql, usu)
            'Actualizo la grilla del pago
            ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
            ' The balance is recomputed because a payment was removed.
            ActualizoSaldo()

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                mitransacc.Rollback()
            Catch
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Pays the full remaining debt of the selected purchase in one PAGO movement. The amount is
    ''' the grid's Deuda column, so a purchase with 1000 owed and 400 paid inserts a payment of 600.
    ''' A purchase with zero or negative Deuda is rejected before any password prompt.
    ''' </summary>
    Private Sub PagoTotalDeFacturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagoTotalDeFacturaToolStripMenuItem.Click
        'ingresare el pago total de la deuda que la factura registra, dado que al hacer el pago de facturas se condidera a la factura
        'abonada en su totalidad
        Dim comando As New OdbcCommand
        comando.Connection = CONN

        If tcod.Text = "" Then Exit Sub
        If grilla_compras.Rows.Count = 0 Then Exit Sub

        ' Columns 5, 0 and 2 are Deuda, CompraNro and FacturaNro in the purchases query.
        Dim vmonto As Double = grilla_compras.Item(5, grilla_compras.CurrentRow.Index).Value
        Dim compID As Double = grilla_compras.Item(0, grilla_compras.CurrentRow.Index).Value
        Dim nfact As String = grilla_compras.Item(2, grilla_compras.CurrentRow.Index).Value

        If vmonto <= 0 Then
            MessageBox.Show("La factura seleccionada no contiene deuda.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If


        Dim unaClave As Password_CONF
        unaClave = New Password_CONF
        unaClave.ShowDialog()
        If Not unaClave.ConfirmacionCorrecta Then
            unaClave.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim usu, msql, ingreso As String
        usu = unaClave.RecuperoUsuario
        unaClave.Dispose()

        'procedo con el registro del pago
        msql = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha,caja,autoriza, negocio) " & _
                "VALUES ('PAGO','" & Convertir(vmonto) & "','" & tcod.Text & "','" & compID & "','" & _
                Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 'NO', '" & usu & "','" & inicioCentral.sys_negocio & "') "
        comando.CommandText = msql
        ' Runs directly on CONN with no transaction. An error here is not caught by this method,
        ' so the log and refresh lines after it are skipped.
        comando.ExecuteNonQuery()

        ingreso = "Pago Completo de Factura: " & nfact & ", $ " & vmonto.ToString & "  |  Proveedor: " & traz.Text
        CargoEventoLogQuery_c_Usuario("Cta Cte Proveedor - Alta de Pago Total", ingreso, "", usu)
        MessageBox.Show("El pago ha sido efectuado correctamente", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
        ACTUALIZO_GRILLA_HISTORICO_COMPRAS()
        ActualizoSaldo()


    End Sub

    ''' <summary>
    ''' Each change to the invoice-number box re-filters the cuenta corriente view in memory; no
    ''' query is run.
    ''' </summary>
    Private Sub tfac_nro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tfac_nro.TextChanged
        'Llamo a la funcion que me va a aplicar el nuevo filtro
        Call Aplicar_Filtro()
    End Sub

    ''' <summary>
    ''' Builds a DataView row filter on the Factura column. With text, only movements whose invoice
    ''' contains it remain. With an empty box the pattern '%%' plus "is null" shows every row,
    ''' including movements without an invoice.
    ''' </summary>
    Private Sub Aplicar_Filtro()
        Try
            Dim filtro As String
            filtro = String.Empty
            If tfac_nro.Text <> "" Then
                ' The typed text goes through EscaparFiltro before being placed in the filter
                ' expression.
                filtro = "([Factura] like '%" & _
                EscaparFiltro(tfac_nro.Text) & "%' ) "
            Else
                filtro = "([Factura] like '%" & _
                  tfac_nro.Text & "%' ) or ([Factura] is null)  "
            End If
            bindingSource1.Filter = filtro

            ' The label now counts only the rows left visible by the filter.
            lctacte.Text = "Cantidad en Seleccion: " & grilla_ctacte.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes a purchase and undoes its effect on stock, in one transaction. The order is: record
    ''' stock history, lower each product's stock by the purchased quantity, delete detail lines,
    ''' delete the purchase, then delete its DEUDA movements. A purchase with payments is refused up
    ''' front, so no PAGO rows are left pointing at a deleted purchase.
    ''' </summary>
    Private Sub EliminarFacturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarFacturaToolStripMenuItem.Click
        Dim comando As New OdbcCommand
        If grilla_compras.Rows.Count = 0 Then Exit Sub
        Dim compID As Double = grilla_compras.Item(0, grilla_compras.CurrentRow.Index).Value
        Dim msql As String = "DELETE FROM compras where compra_id = '" & compID & "' "

        Dim ingreso As String = "Eliminacion de Compra a Proveedor"
        ' The payment check runs before the confirmation and password, so a blocked delete never
        ' asks for either.
        If Existe_Pagos_Cta_Cte_Prov(compID) Then
            MsgBox("No se puede eliminar la factura, ya que existen pagos asociados", MsgBoxStyle.Critical, "ATENCION")
            Exit Sub
        End If

        Dim resp As MsgBoxResult
        resp = MessageBox.Show("Esta seguro que desea eliminar la Compra Nro " & compID.ToString & "? (Factura Nro: " & _
                               grilla_compras.Item(2, grilla_compras.CurrentRow.Index).Value.ToString & " )" & vbCrLf & vbCrLf & _
                               " -Al eliminar la compra se restablecera el stock" & vbCrLf & vbCrLf & _
                               " -Se eliminaran las deudas asociadas a esta compra", _
                               vsistema_nombre, MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Exclamation, _
                               Windows.Forms.MessageBoxDefaultButton.Button2)
        If resp = vbYes Then

            Dim unaClave As Password_CONF
            unaClave = New Password_CONF
            unaClave.ShowDialog()
            If Not unaClave.ConfirmacionCorrecta Then
                unaClave.Dispose()
                MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            unaClave.Dispose()

            comando.Connection = CONN

            Dim mitransacc As OdbcTransaction = CONN.BeginTransaction
            Dim ingreso_baja As String


            Try
                'recupero las variables necesarias
                comando.Connection = CONN
                comando.Transaction = mitransacc

                Dim compradet As String = "Eliminacion Factura: " + grilla_compras.Item(2, grilla_compras.CurrentRow.Index).Value
                ' History is written before the stock UPDATE so stock_ant reads the stock as it
                ' was. For example, stock 50 and a purchased quantity of 10 record 50 → 40, and
                ' the next statement then sets the product to 40.
                comando.CommandText = "INSERT INTO productos_hist (prod_id,forma_act,stock_ant, stock_nue,usuario,host) " & _
                    "SELECT prod_id, '" & compradet & "', (select prod_stock_act from productos where prod_id=compras_det.prod_id), (select prod_stock_act from productos where prod_id=compras_det.prod_id)- prod_cant, '" & _
                    vclass_login.NombreUsuario & "','" & vclass_login.HostUsuario & "' from compras_det where compra_id='" & compID & "' "
                comando.ExecuteNonQuery()

                ' Only products listed in this purchase's details are touched; each is reduced by
                ' its own prod_cant.
                comando.CommandText = "UPDATE productos set prod_stock_act=prod_stock_act- (select prod_cant from compras_det c where c.prod_id= productos.prod_id and compra_id='" & compID & "' ) where prod_id in (select prod_id from compras_det where compra_id='" & compID & "')  "
                comando.ExecuteNonQuery()

                ' The details must be deleted before they are lost as the source for the two
                ' statements above, and before the purchase row itself.
                comando.CommandText = "DELETE FROM compras_det where compra_id = '" & compID & "' "
                comando.ExecuteNonQuery()

                comando.CommandText = "DELETE FROM compras where compra_id = '" & compID & "' "
                comando.ExecuteNonQuery()

                'Borro la deuda
                comando.CommandText = "DELETE FROM cuenta_corriente_prov where compra_id = '" & compID & "' and operacion='DEUDA' "
                comando.ExecuteNonQuery()

                'Commiteo la transaccion
                mitransacc.Commit()


                ingreso_baja = "Eliminacion de Compra: " & compID & " | Proveedor: " & traz.Text & " | Importe: " & grilla_compras.Item(3, grilla_compras.CurrentRow.Index).Value.ToString & "  | Factura: " & _
                grilla_compras.Item(2, grilla_compras.CurrentRow.Index).Value.ToString
                ' The log uses the generic "Eliminacion de Compra a Proveedor" text as its
                ' category, and msql, the purchase DELETE, as the recorded query.
                CargoEventoLogQuery(ingreso, ingreso_baja, msql)
                ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
                ACTUALIZO_GRILLA_HISTORICO_COMPRAS()
                ActualizoSaldo()

                MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)
            Catch ex As Exception
                MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "ATENCION")
                Try
                    mitransacc.Rollback()
                Catch
                End Try
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Records a payment of part of the selected purchase's debt. The dialog is pre-filled with the
    ''' full debt. The entered amount must be above zero and not above the debt: with 1000 owed, 400
    ''' is accepted and 1200 is rejected. A password then supplies the authorizing user.
    ''' </summary>
    Private Sub PagoParcialDeFacturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PagoParcialDeFacturaToolStripMenuItem.Click
        Dim comando As New OdbcCommand
        comando.Connection = CONN

        If tcod.Text = "" Then Exit Sub
        If grilla_compras.Rows.Count = 0 Then Exit Sub
        Dim vmonto As Double

        Dim compID As Double = grilla_compras.Item(0, grilla_compras.CurrentRow.Index).Value
        Dim nfact As String = grilla_compras.Item(2, grilla_compras.CurrentRow.Index).Value
        Dim xdeud As Double = grilla_compras.Item(5, grilla_compras.CurrentRow.Index).Value

        If xdeud <= 0 Then
            MessageBox.Show("No existe deuda sobre la factura seleccionada.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim xForm As New Proveedores_PAGO_PARCIAL
        xForm.lfact.Text = "FACTURA Nº " & nfact
        xForm.tmonto.Text = xdeud.ToString
        xForm.ShowDialog()
        vmonto = xForm.RetornoCantidad
        xForm.Dispose()
        'VERIFICO CANTIDAD
        If vmonto <= 0 Then
            MessageBox.Show("El monto ingresado no es válido.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' Both limits are checked before the password prompt, so an invalid amount never asks for
        ' a password.
        If vmonto > xdeud Then
            MessageBox.Show("El pago parcial no puede ser mayor al adeudado.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        'valido con contraseña
        Dim unaClave As Password_CONF
        unaClave = New Password_CONF
        unaClave.ShowDialog()
        If Not unaClave.ConfirmacionCorrecta Then
            unaClave.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim usu, ingreso, msql As String
        usu = unaClave.RecuperoUsuario
        unaClave.Dispose()

        'registro el pago
        msql = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha,caja,autoriza, negocio) " & _
                "VALUES ('PAGO','" & Convertir(vmonto) & "','" & tcod.Text & "','" & compID & "','" & _
                Format(Now, "yyyy-MM-dd HH:mm:ss") & "', 'NO', '" & usu & "','" & inicioCentral.sys_negocio & "') "

        comando.CommandText = msql
        comando.ExecuteNonQuery()

        ingreso = "Pago Parcial de Factura: " & nfact & ", $ " & vmonto.ToString & "  |  Proveedor: " & traz.Text
        CargoEventoLogQuery_c_Usuario("Cta Cte Proveedor - Alta de Pago Parcial", ingreso, "", usu)
        MessageBox.Show("El pago ha sido efectuado correctamente", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' All three views are refreshed because the payment changes the movements, the purchase's
        ' Pago/Deuda and the balance.
        ACTUALIZO_GRILLA_CUENTA_CORRIENTE()
        ACTUALIZO_GRILLA_HISTORICO_COMPRAS()
        ActualizoSaldo()
    End Sub


End Class
