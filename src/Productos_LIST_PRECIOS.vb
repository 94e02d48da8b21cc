Public Class Productos_LIST_PRECIOS

    ''' <summary>
    ''' Values for the "?" marks of the last query built by Consulta. The list is cleared and
    ''' rebuilt on every call.
    ''' </summary>
    Private parametros As New List(Of String)

    Private Sub Productos_LIST_PRECIOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clista.Items.AddRange(New Object() {"Lista 1", "Lista 2", "Lista 3", "Lista 4"})
        clista.SelectedIndex = 0
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("Todos")
        cprov.Text = "Todos"
        LlenoCombo_RUBROS(crub)
        crub.Items.Add("Todos")
        crub.Text = "Todos"
        LlenoCombo_MARCAS(cmar)
        cmar.Items.Add("Todos")
        cmar.Text = "Todos"
    End Sub

    ''' <summary>
    ''' The price column is prod_pre1 to prod_pre4 after the list chosen. parametros is filled in
    ''' the order of the "?" marks.
    ''' </summary>
    Private Function Consulta() As String
        Dim sql As String
        parametros.Clear()
        ' SelectedIndex 2 ("Lista 3") gives 2 + 1 = 3, so the column is prod_pre3. Only that digit
        ' from the fixed four-item list is concatenated; the user's filter values go in as
        ' parameters.
        sql = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre" & (clista.SelectedIndex + 1).ToString & " as Precio, rubro as Rubro, marca as Marca " & _
              " FROM view_productos WHERE prod_habilitado='SI' "
        If crub.Text <> "Todos" Then
            sql = sql & " and rubro = ? "
            parametros.Add(crub.Text)
        End If
        If cprov.Text <> "Todos" Then
            sql = sql & " and prov_razsoc = ? "
            parametros.Add(cprov.Text)
        End If
        If cmar.Text <> "Todos" Then
            sql = sql & " and marca = ? "
            parametros.Add(cmar.Text)
        End If
        Return sql & " ORDER BY rubro, prod_descrip "
    End Function

    Private Sub EjecutoConsulta()
        Try
            Dim dataAdapter As New Odbc.OdbcDataAdapter(Consulta(), class_ConexionODBC.CONN_STRING)
            ' Values are added in the same order Consulta appended the predicates, because ODBC
            ' matches them to the "?" marks by position, not by name.
            For Each valor As String In parametros
                dataAdapter.SelectCommand.Parameters.AddWithValue("?", valor)
            Next
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            grilla.DataSource = tabla
            grilla.Columns(0).Width = 120
            grilla.Columns(1).Width = 400
            ' Rows.Count counts the rows bound from the table returned by the query.
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub bquery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bquery.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        ' The title carries the list's display text and today's date in dd/MM/yyyy form.
        Dim vTitulo As String = "Lista de Precios: " & clista.Text & " al " & Format(Today, "dd/MM/yyyy")
        ' Consulta() is the first argument, so it has already refilled parametros by the time
        ' ToArray runs for the third argument.
        CrystalReport.AbroReporte_LISTADO_PRECIOS(Consulta(), vTitulo, parametros.ToArray())
        CrystalReport.Show()
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        clista.SelectedIndex = 0
        cmar.Text = "Todos"
        cprov.Text = "Todos"
        crub.Text = "Todos"
        ' Clearing the data source empties the grid without running a query.
        grilla.DataSource = Nothing
        lcant.Text = "Cantidad en Seleccion: 0"
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
