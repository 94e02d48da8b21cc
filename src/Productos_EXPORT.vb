Public Class Productos_EXPORT

    Private parametros As New List(Of String)

    ''' <summary>
    ''' A typed apostrophe is replaced by the acute accent before it reaches the control.
    ''' </summary>
    Private Sub Productos_EXPORT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
    End Sub

    Private Sub Productos_EXPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("Todos")
        cprov.Text = "Todos"
        LlenoCombo_RUBROS(crub)
        crub.Items.Add("Todos")
        crub.Text = "Todos"
        LlenoCombo_MARCAS(cmar)
        cmar.Items.Add("Todos")
        cmar.Text = "Todos"
        EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' Codigo, Descripcion and Stock come first, so an exported list can be counted and read back
    ''' by the inventory import (Productos_IMPORT_INV).
    ''' </summary>
    Private Sub EjecutoConsulta()
        Try
            ' Condiciones runs while this string is built, so parametros is refilled before the
            ' loop below binds it.
            Dim sQuery As String = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_stock_act as Stock, prod_precos as Costo, prod_pre1 as Precio1, prod_pre2 as Precio2, prod_pre3 as Precio3, rubro as Rubro, marca as Marca, prov_razsoc as Proveedor FROM view_productos" & Condiciones() & " ORDER BY prod_descrip"
            Dim dataAdapter As New Odbc.OdbcDataAdapter(sQuery, class_ConexionODBC.CONN_STRING)
            For Each valor As String In parametros
                ' ODBC parameters are positional: the name is ignored and each value fills the
                ' next "?".
                dataAdapter.SelectCommand.Parameters.AddWithValue("?", valor)
            Next
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            grilla.DataSource = tabla
            grilla.Columns(0).Width = 120
            grilla.Columns(1).Width = 300
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Function Condiciones() As String
        Dim strPred As String
        parametros.Clear()
        ' The description filter is always present, so the first value is always the pattern; an
        ' empty search box gives "%%", which matches any non-null description.
        strPred = " WHERE prod_habilitado='SI' and (prod_descrip like ? ) "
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
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' Resets every filter so the query matches all enabled products, then reruns it.
        tbus.Text = ""
        cmar.Text = "Todos"
        cprov.Text = "Todos"
        crub.Text = "Todos"
        EjecutoConsulta()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        ' Writes productos_export.csv next to the program, with the grid's columns in their shown
        ' order.
        Informes_LIST.ExportarGrilla(grilla, "productos_export")
    End Sub

End Class
