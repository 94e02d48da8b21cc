Imports System.IO

Public Class Productos_ELIMINACION_MASIVA

    Public Sub New()
        InitializeComponent()
    End Sub

    Private bindingSource1 As New BindingSource()
    Private AdaptadorDeDatos As New SqlClient.SqlDataAdapter
    Private parametros As New List(Of String)

    ''' <summary>
    ''' When this handler gets a key press, a typed apostrophe becomes an acute accent, so typed
    ''' filter text carries no single quote.
    ''' </summary>
    Private Sub Productos_LIST_BARRAS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
    End Sub

    Private Sub Logs_LIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Items.Add("Todos")
        cprov.Text = "Todos"
        LlenoCombo_RUBROS(crub)
        crub.Items.Add("Todos")
        crub.Text = "Todos"
        LlenoCombo_MARCAS(cmar)
        cmar.Items.Add("Todos")
        cmar.Text = "Todos"
        menuEliminar.Visible = False
    End Sub

    Private Sub EjecutoConsulta()
        Try
            ' Condiciones runs while this string is built, so parametros is already refilled
            ' before the loop below reads it.
            Dim sQuery As String = "SELECT prod_id as Codigo, prod_descrip as Producto, prod_precos as Costo, prod_pre1 as Precio FROM view_productos" & Condiciones() & " ORDER BY prod_descrip"
            Dim dataAdapter As New Odbc.OdbcDataAdapter(sQuery, class_ConexionODBC.CONN_STRING)
            ' ODBC binds "?" by position, so parameters must be added in the same order
            ' Condiciones appended the placeholders.
            For Each valor As String In parametros
                dataAdapter.SelectCommand.Parameters.AddWithValue("?", valor)
            Next
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            grilla.DataSource = tabla
            ' The widths assume the four columns produced by the SELECT above.
            TamanioColumnas()
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds parametros from scratch on each call. The description is a contains match, so an
    ''' empty search box gives "%%" and matches every description. The other filters are prefix
    ''' matches: category "Bebidas" adds "Bebidas%".
    ''' </summary>
    Private Function Condiciones() As String
        Dim strPred As String

        parametros.Clear()
        ' "1= 1" lets every later condition start with "and". The subquery leaves out any product
        ' that some row of factura_detalle references.
        strPred = " WHERE 1= 1  AND prod_id not in (SELECT prod_id from factura_detalle) "
        strPred = strPred & " and (prod_descrip like ? )  "
        parametros.Add("%" & tbus.Text & "%")
        If crub.Text <> "Todos" Then
            strPred = strPred & " and (rubro like ? ) "
            parametros.Add(crub.Text & "%")
        End If
        If cprov.Text <> "Todos" Then
            strPred = strPred & " and (prov_razsoc like ? ) "
            parametros.Add(cprov.Text & "%")
        End If
        If cmar.Text <> "Todos" Then
            strPred = strPred & " and (marca like ? ) "
            parametros.Add(cmar.Text & "%")
        End If

        Return strPred
    End Function
    Private Sub TamanioColumnas()
        grilla.Columns(0).Width = 150
        grilla.Columns(1).Width = 450
        grilla.Columns(2).Width = 110
        grilla.Columns(3).Width = 110
    End Sub
    Private Sub menuExportar_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Exportar()
    End Sub

    ''' <summary>
    ''' Writes the grid as semicolon-separated UTF-8 text to the startup folder, with a header of
    ''' column names, then opens the file.
    ''' </summary>
    Private Sub Exportar()
        Dim nfilas As Integer = grilla.Rows.Count
        Dim ncolumnas As Integer = grilla.Columns.Count
        Dim myFile As String = Application.StartupPath & "\productos_eliminac.csv"
        ' OpenWrite does not truncate, so deleting first keeps a longer old file from leaving
        ' stale text at the end.
        File.Delete(myFile)
        Dim stream As Stream = File.OpenWrite(myFile)
        Dim enc As System.Text.Encoding = System.Text.Encoding.UTF8
        Dim escritor As New StreamWriter(stream, enc)
        Dim strColumnas
        Dim i
        strColumnas = ""
        For i = 0 To ncolumnas - 1
            strColumnas = strColumnas & grilla.Columns(i).Name & ";"
        Next
        ' Drops the trailing separator: "Codigo;Producto;Costo;Precio;" becomes
        ' "Codigo;Producto;Costo;Precio".
        strColumnas = Mid(strColumnas, 1, strColumnas.ToString().Length - 1)
        escritor.WriteLine(strColumnas)
        ' Concatenating onto Nothing acts like an empty string, so each row starts fresh.
        strColumnas = Nothing
        Dim j
        For j = 0 To nfilas - 1
            For i = 0 To ncolumnas - 1
                ' Item takes column first, then row.
                strColumnas = strColumnas & grilla.Item(i, j).Value & ";"
            Next
            strColumnas = Mid(strColumnas, 1, strColumnas.ToString().Length - 1)
            escritor.WriteLine(strColumnas)
            strColumnas = Nothing
        Next
        escritor.Close()
        Try
            System.Diagnostics.Process.Start(myFile)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form. Enter moves focus on as Tab would.
    ''' </summary>
    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True 'desactivo el sonido del enter
            Me.Close()
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True 'desactivo el sonido del enter
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        AbroProducto()
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Return Then
            AbroProducto()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        AbroProducto()
    End Sub
    ''' <summary>
    ''' Does nothing without a current row. Column 0 holds the product code.
    ''' </summary>
    Private Sub AbroProducto()
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim abr As New Productos_ABM
        abr.Show()
        abr.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow().Index).Value)
        abr.Focus()
    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True 'desactivo el sonido del enter
            Me.Close()
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Removes the row only from the grid, which keeps that product out of a later mass deletion.
    ''' No database command is sent here.
    ''' </summary>
    Private Sub MenuContextualEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuContextualEliminar.Click
        If grilla.RowCount > 0 Then
            grilla.Rows.Remove(grilla.CurrentRow)
        End If
    End Sub

    ''' <summary>
    ''' Deletion is offered only after a query has filled the grid.
    ''' </summary>
    Private Sub bquery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bquery.Click
        EjecutoConsulta()
        menuEliminar.Visible = True
    End Sub

    ''' <summary>
    ''' Resets the filters and hides deletion but leaves the current grid rows in place.
    ''' </summary>
    Private Sub menuNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        menuEliminar.Visible = False
        tbus.Text = ""
        cmar.Text = "Todos"
        cprov.Text = "Todos"
        crub.Text = "Todos"
    End Sub

    ''' <summary>
    ''' If the confirmation dialog does not report a correct password, the method exits before
    ''' anything is deleted.
    ''' </summary>
    Private Sub menuEliminar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        Dim confirmacion As New Password_CONF
        confirmacion.ShowDialog()
        If Not confirmacion.ConfirmacionCorrecta Then
            confirmacion.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim userconf As String = confirmacion.RecuperoUsuario
        confirmacion.Dispose()


        Dim i As Integer, str_comando As String
        ' Sends one DELETE per grid row, using the code in column 0 with single quotes doubled.
        For i = 0 To grilla.Rows.Count - 1
            str_comando = "DELETE FROM productos where prod_id='" + Replace(grilla.Item(0, i).Value.ToString(), "'", "''") + "' "
            class_ConexionODBC.ExecuteSimple(str_comando)

        Next
        Dim Desc As String
        ' The log entry records the filter values shown when deletion ran.
        Desc = "Eliminacion Masiva de Productos.  Prov: " & cprov.Text & "  |  Marca: " & cmar.Text & "  |  Rubro: " & crub.Text & "  |  Descrip: " & tbus.Text
        class_ConexionODBC.CargoEventoLog("Eliminacion Masiva de Productos", Desc)
        MsgBox("La eliminacion masiva concluyo correctamente", MsgBoxStyle.Information, "SCC Profesional")
        ' Running the query again refreshes the grid, so the deleted products disappear from it.
        EjecutoConsulta()
    End Sub

End Class
