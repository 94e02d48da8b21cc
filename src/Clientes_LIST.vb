Public Class Clientes_LIST
    Private vtitulo As String = "LISTADO DE CLIENTES"

    Private Sub Clientes_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        LlenoCombo_LOCALIDADES(cloc)
        cloc.Items.Insert(0, "Todos")
        cloc.SelectedIndex = 0
        LlenoCombo_Vendedores_NomYApellido(cven)
        cven.Items.Insert(0, "Todos")
        cven.SelectedIndex = 0
    End Sub

    Private Sub EjecutoConsulta()
        Try
            Dim parametros As New List(Of OdbcParameter)
            ' TamanioColumnas dimensiona las columnas por posicion.
            Dim sql As String = "SELECT clie_id as Codigo, clie_nombres as Nombre, clie_direccion as Direccion, localidad as Localidad, " & _
                                "clie_telefono as Telefono, clie_mail as Mail, clie_iva as IVA, clie_cuit as CUIT, vendedor as Vendedor, " & _
                                "clie_habilitado as Habilitado, SaldoClie as Deuda FROM view_clientes " & Condiciones(parametros) & " ORDER BY clie_nombres"
            ' Condiciones has already run while sql was built, so parametros is filled here; ODBC
            ' binds by position, in the order name, locality, salesperson that matches the "?"
            ' markers.
            Dim adapter As New Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
            adapter.SelectCommand.Parameters.AddRange(parametros.ToArray())
            Dim datatable As New DataTable()
            adapter.Fill(datatable)
            Me.grilla.DataSource = datatable
            TamanioColumnas()
            Me.lcant.Text = "Cantidad de Registros: " & Me.grilla.RowCount.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Function Condiciones(ByVal parametros As List(Of OdbcParameter)) As String
        ' Un nombre vacio da "%%" y lista todos.
        Dim sWhere As String = " WHERE clie_nombres like ? "
        ' The typed text is wrapped in "%" for a contains match, so "ana" also finds "Juliana".
        parametros.Add(New OdbcParameter("clie_nombres", "%" & tbus.Text & "%"))
        If cloc.Text <> "Todos" Then
            sWhere &= " and localidad = ? "
            parametros.Add(New OdbcParameter("localidad", cloc.Text))
        End If
        If cven.Text <> "Todos" Then
            sWhere &= " and vendedor = ? "
            parametros.Add(New OdbcParameter("vendedor", cven.Text))
        End If
        Return sWhere
    End Function

    Private Sub TamanioColumnas()
        grilla.Font = New Font("Arial ", 10, FontStyle.Regular)
        grilla.Columns(0).Width = 60
        grilla.Columns(1).Width = 200
        grilla.Columns(2).Width = 160
        grilla.Columns(3).Width = 100
        grilla.Columns(4).Width = 90
        grilla.Columns(5).Width = 120
        grilla.Columns(6).Width = 100
        grilla.Columns(7).Width = 90
        grilla.Columns(8).Width = 120
        grilla.Columns(9).Width = 50
        grilla.Columns(10).Width = 80
        ' Index 10 is the Deuda column, right-aligned so the amounts line up.
        grilla.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub Exportar()
        ' Before any query, or when no customer matches, the grid has no rows and nothing is
        ' written.
        If grilla.Rows.Count = 0 Then Exit Sub
        Informes_LIST.ExportarGrilla(grilla, "clientes_list")
    End Sub
End Class
