''' <summary>
''' Reports the stock of enabled products per place, optionally filtered by place and supplier.
''' Consulta builds the SQL with "?" marks and refills parametros in the same order, so it must run
''' right before the values are bound. EjecutoConsulta binds them for the grid, and menuImprimir
''' passes them to the report together with the query text. No query runs on load; the grid fills
''' only from bquery.
''' </summary>
Public Class Productos_INF_STOCK

    Private parametros As New List(Of String)

    Private Sub Productos_INF_STOCK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenoCombo_DESTINATARIOS(tdep)
        tdep.Items.Add("Todos")
        tdep.Text = "Todos"
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("Todos")
        cprov.Text = "Todos"
    End Sub

    ''' <summary>
    ''' Stock per product and place. The place combo shows "cod - descrip"; the code is what
    ''' view_productos_dep keeps in dep_id.
    ''' </summary>
    Private Function Consulta() As String
        Dim sql As String
        parametros.Clear()
        sql = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_stock_act as Stock, dependencia as Deposito, prov_razsoc as Proveedor " & _
              " FROM view_productos_dep WHERE prod_habilitado='SI' "
        If tdep.Text <> "Todos" Then
            sql = sql & " and dep_id = ? "
            ' The bound value is what Recupero_UBICACION_ID_COMPLEX returns for the combo text,
            ' not the text itself, because dep_id holds the code.
            parametros.Add(Recupero_UBICACION_ID_COMPLEX(tdep.Text))
        End If
        If cprov.Text <> "Todos" Then
            sql = sql & " and prov_razsoc = ? "
            parametros.Add(cprov.Text)
        End If
        ' Ordering by place first keeps the rows of each place together.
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
            grilla.Columns(1).Width = 400
            ' Column 2 is Stock, aligned right as a number.
            grilla.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub bquery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bquery.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        ' Consulta is called again here, so the report gets the current filters and a parametros
        ' list that matches them.
        CrystalReport.AbroReporte_INFORME_STOCK(Consulta(), parametros.ToArray())
        CrystalReport.Show()
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        tdep.Text = "Todos"
        cprov.Text = "Todos"
        ' Clears the grid without querying; the next query needs bquery.
        grilla.DataSource = Nothing
        lcant.Text = "Cantidad en Seleccion: 0"
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
