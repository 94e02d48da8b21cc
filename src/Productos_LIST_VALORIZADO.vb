''' <summary>
''' Values enabled stock at cost for each product and warehouse, optionally restricted to one
''' warehouse and one supplier. It shows the rows with a grand total and prints the same query as a
''' report. Consulta builds the SQL and refills parametros. EjecutoConsulta and menuImprimir_Click
''' each call it first, so the bound values match the "?" marks. The grand total is summed from the
''' loaded table rather than computed by a separate query.
''' </summary>
Public Class Productos_LIST_VALORIZADO

    Private parametros As New List(Of String)

    Private Sub Productos_LIST_VALORIZADO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The warehouse combo shows names. Consulta turns the chosen name into its id with
        ' Recupero_UBICACION_ID_COMPLEX because the query filters on dep_id.
        LlenoCombo_DESTINATARIOS(tdep)
        tdep.Items.Add("Todos")
        tdep.Text = "Todos"
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("Todos")
        cprov.Text = "Todos"
    End Sub

    ''' <summary>
    ''' Stock per product and place valued at cost: 4 units costing 2.5 give 10.
    ''' </summary>
    Private Function Consulta() As String
        Dim sql As String
        parametros.Clear()
        ' Each line value is rounded to 2 decimals by the database, so the grand total adds values
        ' that are already rounded.
        sql = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_stock_act as Stock, prod_precos as Costo, ROUND(prod_stock_act * prod_precos, 2) as Valorizado, dependencia as Deposito " & _
              " FROM view_productos_dep WHERE prod_habilitado='SI' "
        If tdep.Text <> "Todos" Then
            sql = sql & " and dep_id = ? "
            parametros.Add(Recupero_UBICACION_ID_COMPLEX(tdep.Text))
        End If
        If cprov.Text <> "Todos" Then
            sql = sql & " and prov_razsoc = ? "
            parametros.Add(cprov.Text)
        End If
        Return sql & " ORDER BY dependencia, prod_descrip "
    End Function

    Private Sub EjecutoConsulta()
        Try
            Dim dataAdapter As New Odbc.OdbcDataAdapter(Consulta(), class_ConexionODBC.CONN_STRING)
            For Each valor As String In parametros
                dataAdapter.SelectCommand.Parameters.AddWithValue("?", valor)
            Next
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            grilla.DataSource = tabla
            grilla.Columns(0).Width = 120
            grilla.Columns(1).Width = 380
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
            ' Sums the Valorizado column of the loaded table. Rows of 10 and 2.5 give 12.5, shown
            ' as $12.50. An empty table yields DBNull, which the next line turns into 0.
            Dim total As Object = tabla.Compute("SUM(Valorizado)", "")
            ltotal.Text = "Total Valorizado: $" & Format(If(IsDBNull(total), 0, total), "0.00")
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub bquery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bquery.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        Dim vTitulo As String = "Stock Valorizado al " & Format(Today, "dd/MM/yyyy") & " - Deposito: " & tdep.Text
        CrystalReport.AbroReporte_INFORME_VALORIZADO(Consulta(), vTitulo, parametros.ToArray())
        CrystalReport.Show()
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        tdep.Text = "Todos"
        cprov.Text = "Todos"
        grilla.DataSource = Nothing
        lcant.Text = "Cantidad en Seleccion: 0"
        ' Resets to "$0" rather than the "0.00" form written after a query.
        ltotal.Text = "Total Valorizado: $0"
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
