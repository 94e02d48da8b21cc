Public Class Proveedores_PED_LIST

    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlClient.SqlDataAdapter()
    Dim vtitulo As String = "Listado de Pedidos a Proveedores"

    Private Sub Logs_LIST_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("TODOS")
        cprov.Text = "TODOS"
    End Sub
    Private Sub EjecutoConsulta()
        Try
            Dim CUENTAS As String = "SELECT ped_id as Nro, prov_razsoc as Proveedor, ped_cant_items as Items, ped_monto as Importe, ped_fecha as FechaPed, ped_estado as Estado, ped_fecha_entrega as FechaEnt, p.prov_id  FROM pedidos p INNER JOIN proveedores pp ON p.prov_id = pp.prov_id " & Condiciones()
            Dim dataAdapter As New Odbc.OdbcDataAdapter(CUENTAS, class_ConexionODBC.CONN_STRING)
            ' ODBC binds by position, so the name given here does not matter. This check must
            ' match the one in Condiciones so that the single "?" and the single value stay
            ' paired.
            If cprov.Text <> "TODOS" Then
                dataAdapter.SelectCommand.Parameters.AddWithValue("@prov_razsoc", cprov.Text)
            End If
            Dim dataTable As New DataTable
            dataAdapter.Fill(dataTable)
            grilla.DataSource = dataTable
            TamanioColumnas()
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Function Condiciones() As String
        ' "1= 1" lets every later filter start with " and" whether or not the provider filter was
        ' added.
        Dim qCondiciones As String = " WHERE 1= 1 "

        If cprov.Text <> "TODOS" Then
            qCondiciones += " and prov_razsoc = ? "
        End If
        ' The start picker is set to 00:00:00 and the end picker to 23:59:59, so both days are
        ' fully included. Choosing the same day in both pickers returns that day's orders.
        qCondiciones += " and ped_fecha >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "' " _
                     & " and ped_fecha <=  '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "
        Return qCondiciones
    End Function
    Private Sub TamanioColumnas()
        ' Indices follow the aliases in EjecutoConsulta: 0 Nro, 1 Proveedor, 2 Items, 3 Importe, 4
        ' FechaPed, 5 Estado, 6 FechaEnt. Index 7 is prov_id, which is hidden. Reordering the
        ' SELECT shifts all of these.
        grilla.Columns(0).Width = 50

        grilla.Columns(1).Width = 170

        grilla.Columns(2).Width = 60
        grilla.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(3).Width = 60
        grilla.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(4).Width = 130

        grilla.Columns(5).Width = 90

        grilla.Columns(6).Width = 130

        grilla.Columns(7).Visible = False
    End Sub
    ''' <summary>
    ''' The grid stays empty until this menu runs the query.
    ''' </summary>
    Private Sub menuNuevo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub
    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    Private Sub Exportar()

        Dim i As Object, x As Object, Filas As Int32, Columnas As Int32
        Dim texto As Object, linea As Object
        Dim r As String
        Filas = grilla.Rows.Count : Columnas = grilla.Columns.Count
        r = Application.StartupPath & "\pedidos_list.csv"
        ' With no columns the export stops before any file is opened.
        If grilla.ColumnCount = 0 Then Exit Sub
        Dim wStream As IO.Stream = AbroArchivoExportacion(r)
        ' When no stream is returned, nothing is written or opened.
        If wStream Is Nothing Then Exit Sub

        Dim sw As New IO.StreamWriter(wStream, System.Text.Encoding.UTF8)
        'Columnas

        linea = ""
        For x = 0 To Columnas - 1
            ' The header uses the column names, which are the SQL aliases, separated by
            ' semicolons.
            linea = linea & grilla.Columns.Item(x).Name & ";"
        Next x
        ' This drops the trailing separator. For example, "Nro;Proveedor;" becomes
        ' "Nro;Proveedor".
        linea = Mid$(linea, 1, linea.ToString.Length - 1)
        sw.WriteLine(linea)
        linea = Nothing
        For i = 0 To Filas - 1
            For x = 0 To Columnas - 1
                linea = linea & CampoCsv(grilla.Item(x, i).Value) & ";"
            Next x
            linea = Mid$(linea, 1, linea.ToString.Length - 1)
            sw.WriteLine(linea)

            linea = Nothing
        Next i
        sw.Close()

        Try
            ' This opens the written file with whatever program the system associates with .csv.
            Process.Start(r)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub
    Private Sub MenuContextualEliminoPedido_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuContextualEliminaPedido.Click
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim command As New System.Data.Odbc.OdbcCommand()
        ' Column 0 holds ped_id (alias Nro) for the selected row.
        Dim ped_id As Double = grilla.Item(0, grilla.CurrentRow.Index).Value
        Dim qeliminacion As String = "DELETE FROM pedidos where ped_id = '" & ped_id & "' "
        Dim logevento As String = "Eliminacion de Pedido a Proveedor"


        Dim respuesta As MsgBoxResult
        respuesta = MessageBox.Show("Esta seguro que desea eliminar el Pedido Nro " & ped_id.ToString & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

        ' A deletion needs both the Yes answer and a correct password in the confirmation dialog.
        If respuesta = MsgBoxResult.Yes Then

            Dim vpasswordactual As New Password_CONF

            vpasswordactual.ShowDialog()

            If Not vpasswordactual.ConfirmacionCorrecta() Then 'la confiramcion es negativa 

                vpasswordactual.Dispose()
                MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If
            vpasswordactual.Dispose()

            command.Connection = class_ConexionODBC.CONN
            Dim trans As System.Data.Odbc.OdbcTransaction
            trans = class_ConexionODBC.CONN.BeginTransaction()
            Try
                command.Connection = class_ConexionODBC.CONN
                command.Transaction = trans
                ' Detail rows are deleted before the header, inside one transaction. Either both
                ' deletions commit or the rollback below undoes them.
                command.CommandText = "DELETE FROM pedidos_det where ped_id = '" & ped_id & "' "
                command.ExecuteNonQuery()
                command.CommandText = "DELETE FROM pedidos where ped_id = '" & ped_id & "' "
                command.ExecuteNonQuery()
                trans.Commit()

                ' The provider name is read from the grid before EjecutoConsulta rebinds it.
                Dim descrip_evento As String = "Eliminacion de Pedido: " & ped_id.ToString & " | Proveedor: " + grilla.Item(1, grilla.CurrentRow.Index).Value
                class_ConexionODBC.CargoEventoLogQuery(logevento, descrip_evento, qeliminacion)

                EjecutoConsulta()
                MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)


            Catch ex As Exception
                ' An error raised after Commit, for example in logging or the refresh, also lands
                ' here. The Rollback then fails, the inner Try swallows that failure, and the
                ' deletions stay in place.
                MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
                Try
                    trans.Rollback()
                Catch
                End Try
            End Try
        End If

    End Sub
    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerResumenToolStripMenuItem.Click
        If grilla.CurrentRow Is Nothing Then Exit Sub
        ' This uses the same column 0 order number as the deletion.
        Dim ped_id As Double = grilla.Item(0, grilla.CurrentRow.Index).Value
        CrystalReport.AbroReporte_PEDIDO_PROVEEDOR(ped_id)
        CrystalReport.Show()

    End Sub
    Private Sub AgregarUnProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarUnProductoToolStripMenuItem.Click
        ' Ver Entrega: the purchase that delivered the order, as Proveedores_COMPRAS stored it.
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim cmd As New System.Data.Odbc.OdbcCommand("SELECT compra_id FROM pedidos WHERE ped_id = ? ", class_ConexionODBC.CONN)
        cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("ped_id", CStr(grilla.Item(0, grilla.CurrentRow.Index).Value)))
        ' A NULL or missing compra_id becomes an empty string, and Val turns that into 0. That
        ' value is treated as "not yet delivered."
        Dim compra_id As Double = Val(Convert.ToString(cmd.ExecuteScalar()))
        If compra_id = 0 Then
            MsgBox("El pedido seleccionado aun no fue entregado", MsgBoxStyle.Information, vsistema_nombre)
            Exit Sub
        End If
        CrystalReport.AbroReporte_COMPRA_PROVEEDOR(compra_id)
        CrystalReport.Show()
    End Sub
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub
    Private Sub VerResumenDiarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub boton_Resumen_diario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles boton_Resumen_diario.Click

        Dim vfecha As DateTime = Now

        ' The chosen date is read after the modal dialog closes. The report runs only if the
        ' dialog's vseleccion is True.
        Dim fecha As New Proveedores_Resumen_Diario
        fecha.ShowDialog()
        vfecha = fecha.RetornoFecha()
        fecha.Dispose()
        If fecha.vseleccion = False Then Exit Sub

        CrystalReport.AbroReporte_PEDIDO_PROVEEDOR_RESUMEN_DIARIO(vfecha)
        CrystalReport.Show()
    End Sub

End Class
