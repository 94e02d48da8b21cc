''' <summary>
''' Applies a percentage change in bulk to product costs and prices. The user filters products by
''' description text, category, supplier and brand, loads them into the grid, may drop rows, and
''' then picks the price columns and a percentage. menuModificar_Click updates every product still
''' in the grid inside one transaction on the shared connection CONN, then logs the change and
''' reloads. Condiciones builds the WHERE clause and refills parametros, which EjecutoConsulta binds
''' in the same order.
''' </summary>
Public Class Productos_MOD

    ''' <summary>
    ''' Values for the "?" marks of the WHERE clause built by Condiciones, in predicate order.
    ''' </summary>
    Private parametros As New List(Of String)

    Private Sub Productos_MOD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Turns an apostrophe into an acute accent on key presses the form receives.
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
    End Sub

    Private Sub Productos_MOD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("Todos")
        cprov.Text = "Todos"
        LlenoCombo_RUBROS(crub)
        crub.Items.Add("Todos")
        crub.Text = "Todos"
        LlenoCombo_MARCAS(cmar)
        cmar.Items.Add("Todos")
        cmar.Text = "Todos"
        ' Index 0 of cprecio means all five columns, cost plus the four prices. See the Select
        ' Case in menuModificar_Click.
        cprecio.SelectedIndex = 0
        ' The change button stays hidden until a query has filled the grid.
        menuModificar.Visible = False
    End Sub

    Private Sub EjecutoConsulta()
        Try
            ' Condiciones is evaluated while building this string, which clears and refills
            ' parametros before the loop below binds them.
            Dim sQuery As String = "SELECT prod_id as Codigo, prod_descrip as Producto, prod_precos as Costo, prod_pre1 as Precio1, prod_pre2 as Precio2, prod_pre3 as Precio3, prod_pre4 as Precio4 FROM view_productos" & Condiciones() & " ORDER BY prod_descrip"
            Dim dataAdapter As New Odbc.OdbcDataAdapter(sQuery, class_ConexionODBC.CONN_STRING)
            For Each valor As String In parametros
                dataAdapter.SelectCommand.Parameters.AddWithValue("?", valor)
            Next
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            grilla.DataSource = tabla
            grilla.Columns(0).Width = 150
            grilla.Columns(1).Width = 400
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ODBC binds "?" by position, so parametros is filled in the order the predicates are added.
    ''' </summary>
    Private Function Condiciones() As String
        Dim strPred As String
        parametros.Clear()
        ' "1= 1" lets every later predicate start with " and ". The description filter is always
        ' present: with tbus empty the pattern is "%%", which matches any non-null description.
        strPred = " WHERE 1= 1 and (prod_descrip like ? ) "
        parametros.Add("%" & tbus.Text & "%")
        If crub.Text <> "Todos" Then
            strPred = strPred & " and rubro = ? "
            parametros.Add(crub.Text)
        End If
        If cprov.Text <> "Todos" Then
            strPred = strPred & " and prov_razsoc = ? "
            parametros.Add(cprov.Text)
        End If
        If cmar.Text <> "Todos" Then
            strPred = strPred & " and marca = ? "
            parametros.Add(cmar.Text)
        End If
        Return strPred
    End Function

    Private Sub bquery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bquery.Click
        EjecutoConsulta()
        ' Runs even when the query failed, because EjecutoConsulta catches its own errors.
        menuModificar.Visible = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' Hides the change button again but leaves the grid rows in place.
        menuModificar.Visible = False
        tbus.Text = ""
        tporc.Text = ""
        cmar.Text = "Todos"
        cprov.Text = "Todos"
        crub.Text = "Todos"
        cprecio.SelectedIndex = 0
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub MenuContextualEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualEliminar.Click
        ' Only takes the row out of the grid, which leaves that product out of the change.
        If grilla.RowCount > 0 Then
            grilla.Rows.Remove(grilla.CurrentRow)
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        End If
    End Sub

    Private Sub tporc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tporc.KeyPress
        ' A period typed here is stored as a comma, so the percentage text always uses the comma
        ' as its decimal mark.
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    ''' <summary>
    ''' Multiplies the chosen prices of every product still in the grid by (1 + porcentaje/100),
    ''' rounded to sys_cant_dec decimals, in one transaction. 10 turns 100 into 110; -10 into 90.
    ''' </summary>
    Private Sub menuModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuModificar.Click
        ' Nothing to change when the grid is empty, for example after every row has been removed.
        If grilla.RowCount = 0 Then Exit Sub
        If Not IsNumeric(tporc.Text) Then
            MsgBox("Ingrese el porcentaje a aplicar", MsgBoxStyle.Critical, vsistema_nombre)
            tporc.Focus()
            Exit Sub
        End If
        ' Button2 (No) is the default, so pressing Enter at this prompt cancels the change.
        If MessageBox.Show("Se modificara " & cprecio.Text & " de " & grilla.RowCount.ToString & " productos en " & tporc.Text & "%." & vbNewLine & _
                           "¿Esta seguro que desea continuar?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
            Exit Sub
        End If

        Dim columnas() As String
        ' Index 0 changes cost and all four prices, index 1 only cost, and indexes 2 to 5 map to
        ' prod_pre1 to prod_pre4. For example, index 3 gives 3 - 1 = 2, so prod_pre2.
        Select Case cprecio.SelectedIndex
            Case 0
                columnas = New String() {"prod_precos", "prod_pre1", "prod_pre2", "prod_pre3", "prod_pre4"}
            Case 1
                columnas = New String() {"prod_precos"}
            Case Else
                columnas = New String() {"prod_pre" & (cprecio.SelectedIndex - 1).ToString}
        End Select
        ' The comma typed as decimal mark becomes a period, so Val reads it the same in any culture.
        Dim factor As Double = 1 + Val(Convertir(tporc.Text)) / 100
        ' Each column adds "col = ROUND(col * ?, ?)", so five columns give ten marks plus the
        ' product id as the last one. The rounding is done by the database.
        Dim comando As New OdbcCommand("UPDATE productos SET " & String.Join(", ", Array.ConvertAll(columnas, Function(c) c & " = ROUND(" & c & " * ?, ?)")) & " WHERE prod_id = ? ", CONN)
        ' The command is attached inside Try, so a failure from there on rolls back any rows
        ' already updated.
        Dim TRANSACCION As OdbcTransaction = CONN.BeginTransaction
        Try
            comando.Transaction = TRANSACCION
            For i As Integer = 0 To grilla.Rows.Count - 1
                ' Parameters are rebuilt for each row. The factor and decimals pairs repeat in the
                ' same column order as the SET clause, and only the id changes between rows.
                comando.Parameters.Clear()
                For Each columna As String In columnas
                    comando.Parameters.Add(New OdbcParameter("", factor))
                    comando.Parameters.Add(New OdbcParameter("", inicioCentral.sys_cant_dec))
                Next
                ' Grid column 0 is Codigo, the prod_id.
                comando.Parameters.Add(New OdbcParameter("", grilla.Item(0, i).Value.ToString))
                comando.ExecuteNonQuery()
            Next
            ' Commit happens only after every row succeeds, so an error on any row leaves all
            ' prices unchanged.
            TRANSACCION.Commit()
        Catch ex As Exception
            ' A failing rollback is swallowed so that the original error is the one shown.
            Try
                TRANSACCION.Rollback()
            Catch
            End Try
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            ' Exiting here skips the log and the reload, so the grid keeps the prices shown before
            ' the attempt.
            Exit Sub
        End Try
        ' The log records the current combo and search texts together with the percentage and the
        ' number of rows changed.
        class_ConexionODBC.CargoEventoLog("Modificacion Masiva de Precios", cprecio.Text & " " & tporc.Text & "% a " & grilla.RowCount.ToString & _
            " productos.  Prov: " & cprov.Text & "  |  Marca: " & cmar.Text & "  |  Rubro: " & crub.Text & "  |  Descrip: " & tbus.Text)
        MsgBox("La modificacion masiva concluyo correctamente", MsgBoxStyle.Information, vsistema_nombre)
        ' Reloads with the current filters, so removed rows come back and the new prices are
        ' shown.
        EjecutoConsulta()
    End Sub

End Class
