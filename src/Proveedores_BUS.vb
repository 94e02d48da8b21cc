''' <summary>
''' Busqueda de Proveedores (menu Proveedores): lista los proveedores, los filtra por una porcion
''' de la razon social, y con doble click o Enter abre el elegido en Proveedores_ABM, que es la
''' unica forma de editar un proveedor existente.
''' </summary>
Public Class Proveedores_BUS
    ''' <summary>
    ''' Sits between the table and the grid so that Aplicar_Filtro can narrow the rows in memory
    ''' without a new query.
    ''' </summary>
    Private bindingSource1 As New BindingSource()
    Private vtitulo As String = "BUSQUEDA DE PROVEEDORES"

    Private Sub Proveedores_BUS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        EjecutoConsulta()
    End Sub

    Private Sub EjecutoConsulta()
        Try
            ' La columna 0 es el codigo que abre el proveedor.
            Dim da As New Odbc.OdbcDataAdapter("SELECT prov_id as Codigo, prov_razsoc as RazonSocial, prov_cuit as CUIT, prov_telefono as Telefono, prov_contacto as Contacto, prov_mail as Mail, prov_habilitado as Habilitado FROM proveedores ORDER BY prov_razsoc", class_ConexionODBC.CONN_STRING)
            Dim dt As New DataTable
            da.Fill(dt)
            bindingSource1.DataSource = dt
            grilla.DataSource = bindingSource1
            grilla.AutoResizeColumns()
            ' Reapplies the current search text after a reload.
            Aplicar_Filtro()
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub tbus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbus.TextChanged
        Aplicar_Filtro()
    End Sub

    Private Sub Aplicar_Filtro()
        ' RazonSocial is the alias set in the SELECT. The typed text passes through EscaparFiltro
        ' before going inside the LIKE pattern, so "ab" keeps every name containing "ab".
        bindingSource1.Filter = "([RazonSocial] like '%" & EscaparFiltro(tbus.Text) & "%' )"
        ' The count is read after the filter has narrowed the bound rows.
        lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
    End Sub

    Private Sub tbus_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress
        ' Esc closes the form. Enter moves focus to the grid, where a second Enter opens the
        ' selected supplier.
        If e.KeyChar = ChrW(27) Then
            e.Handled = True
            Close()
        End If
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            grilla.Focus()
        End If
    End Sub

    Private Sub AbroProveedor()
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Proveedores_ABM.Show()
        ' The editing form is shown first, then filled from the code in column 0 of the current
        ' row, converted with CDbl.
        Proveedores_ABM.RecuperoDatosProveedor(CDbl(grilla.Item(0, grilla.CurrentRow.Index).Value))
        Proveedores_ABM.Focus()
    End Sub

    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        AbroProveedor()
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Return Then
            ' SuppressKeyPress stops the grid from also moving to the next row on Enter.
            e.SuppressKeyPress = True
            AbroProveedor()
        End If
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Informes_LIST.ExportarGrilla(grilla, "proveedores_bus")
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Close()
    End Sub

End Class
