Imports System.IO
Imports System.Text
Imports System.Data.odbc
Imports System.Data.sqlclient
''' <summary>
''' Lets the user search enabled products together with their supplier, narrow the list by typing,
''' and then confirm, export, open or send a product to the label table. On load, vseleccion is
''' cleared and EjecutoConsulta runs one ODBC query with the search box text bound to its
''' placeholders. The resulting DataTable is given to both bindingSource1 and the grid. Later
''' keystrokes only set bindingSource1.Filter over that table, while the refresh menu queries the
''' database again. Pressing Enter on the grid or clicking bAplicar sets vseleccion to True before
''' closing, so a caller can tell a confirmation from a plain close.
''' </summary>
Public Class Productos_MULTISELECT

    ''' <summary>
    ''' Wraps the DataTable loaded by EjecutoConsulta, so Aplicar_Filtro narrows rows in memory
    ''' without another database query.
    ''' </summary>
    Private bindingSource1 As New BindingSource()

    Private AdaptadorDeDatos As New SqlDataAdapter()
    Private vtitulo As String = "Busqueda de Multiseleccion de Productos"
    Private unProducto As Productos_CLASS
    ''' <summary>
    ''' Stays False after load and becomes True only through Enter on the grid or bAplicar, so it
    ''' distinguishes confirming from escaping or closing by menu.
    ''' </summary>
    Public vseleccion As Boolean
    Public vlimite As String = ""
    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        vseleccion = False
        EjecutoConsulta()
    End Sub

    Private Sub EjecutoConsulta()
        Try
            Dim consulta As String = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre1 as Precio, prod_pre2 as Precio2, prod_pre3 as Precio3, prod_stock_act as Stock, prov_razsoc as Proveedor,prod_cod_alternativo as CodAlt" + _
                                     " FROM productos p INNER JOIN proveedores pp ON p.prov_id = pp.prov_id " + Condiciones() + " ORDER BY prod_descrip "

            ' ODBC binds "?" placeholders by position and ignores parameter names, so the two
            ' AddWithValue calls must stay in the order of the placeholders in Condiciones:
            ' description first, code second.
            Dim DataAdapter As New odbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
            ' For tbus "ab", the description matches "%ab%" (anywhere in the text) and the code
            ' matches "ab%" (prefix only).
            DataAdapter.SelectCommand.Parameters.AddWithValue("@descrip", "%" & tbus.Text & "%")
            DataAdapter.SelectCommand.Parameters.AddWithValue("@codigo", tbus.Text & "%")
            Dim DataTable As New DataTable()

            DataAdapter.Fill(DataTable)

            bindingSource1.DataSource = DataTable
            grilla.DataSource = DataTable
            'Ajustar las columnas de la tabla
            TamanioColumnas()
            ' Shows the total number of rows loaded, before any filter is applied.
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The "1= 1" lets every further clause start with "and". Only products with prod_habilitado
    ''' 'SI' are returned.
    ''' </summary>
    Private Function Condiciones() As String
        Dim vWhere As String
        vWhere = " WHERE 1= 1 and prod_habilitado='SI' "
        vWhere = vWhere + " and ((prod_descrip like ? ) or (prod_id like ? ))  "
        Return vWhere
    End Function


    Public Function RetornoProducto() As String
        Dim cond As String
        ' Apostrophes are swapped for "´" so the text cannot close the quoted literals it is
        ' placed into below.
        Dim vtexto As String = tbus.Text.Replace("'"c, "´"c)
        cond = " WHERE 1= 1 and prod_habilitado='SI' "
        cond = cond + " and ((prod_descrip like '%" & vtexto & "%' ) or (prod_id like '" & vtexto & "%' ))  "
        ' Only builds and returns the SELECT text with the search embedded, using the same
        ' matching rules as EjecutoConsulta; nothing is executed here.
        Dim consulta As String = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre1 FROM productos " + cond
        Return consulta
    End Function

    ''' <summary>
    ''' Widths are set by position and follow the SELECT order: Codigo, Descripcion, the three
    ''' prices, Stock, Proveedor, then CodAlt (index 7), which is hidden. Adding, removing or
    ''' reordering columns in the query shifts these widths or raises an out-of-range error.
    ''' </summary>
    Private Sub TamanioColumnas()
        grilla.Columns(0).Width = 110
        grilla.Columns(1).Width = 230
        grilla.Columns(2).Width = 60
        grilla.Columns(3).Width = 60
        grilla.Columns(4).Width = 60
        grilla.Columns(5).Width = 60
        grilla.Columns(6).Width = 140
        grilla.Columns(7).Width = 50
        grilla.Columns(7).Visible = False
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    ''' <summary>
    ''' Writes a header of column names, then one line per displayed row, with fields joined by ";"
    ''' in UTF-8, to productos_multi.csv in the application folder. The file is then opened with its
    ''' associated program.
    ''' </summary>
    Private Sub Exportar()

        Dim fila As Integer = grilla.Rows.Count
        Dim col As Integer = grilla.Columns.Count
        Dim i As Object
        Dim j As Object

        Dim archivo As String = Application.StartupPath & "\productos_multi.csv"
        ' Crea el archivo
        Dim flujo As System.IO.Stream = AbroArchivoExportacion(archivo)
        ' Export stops silently when AbroArchivoExportacion returns Nothing.
        If flujo Is Nothing Then Exit Sub
        Dim sw As New StreamWriter(flujo, System.Text.Encoding.UTF8)

        Dim texto As Object = ""


        For i = 0 To col - 1
            texto = texto & grilla.Columns(i).Name & ";"
        Next

        ' Drops the trailing separator, e.g. "A;B;" (length 4) becomes "A;B".
        texto = Mid(texto, 1, texto.ToString.Length - 1)

        sw.WriteLine(texto)

        ' Concatenating Nothing with & yields an empty string, so each row starts empty.
        texto = Nothing

        For j = 0 To fila - 1
            For i = 0 To col - 1
                ' Item takes the column index first, then the row.
                texto = texto & CampoCsv(grilla.Item(i, j).Value) & ";"
            Next

            texto = Mid(texto, 1, texto.ToString.Length - 1)

            sw.WriteLine(texto)

            texto = Nothing
        Next

        ' The writer is closed before Process.Start so the external program sees the complete
        ' file.
        sw.Close()

        Try
            Process.Start(archivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub

    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress

        ' Apostrophes are replaced as they are typed, keeping them out of the search text.
        If (e.KeyChar = "'") Then
            e.KeyChar = "´"c
        End If
        ' Chr(27) is Escape, which closes the form without confirming.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

        ' Enter moves focus to the next control instead of being inserted into the box.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub tbus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbus.TextChanged
        Aplicar_Filtro()
    End Sub

    ''' <summary>
    ''' SuppressKeyPress stops the grid from also moving to the next row when Enter confirms.
    ''' </summary>
    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        ' Seleccionar
        If e.KeyCode = Keys.Enter Then
            vseleccion = True
            RetornoProducto()
            e.SuppressKeyPress = True
            Me.Close()
        End If

    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Aplicar_Filtro()
        'Cantidad en Seleccion: 0
        Try
            Dim filtro As String = String.Empty
            Dim vtexto As String = EscaparFiltro(tbus.Text)
            ' The column names are the aliases from the SELECT, so renaming an alias breaks this
            ' filter. The matching follows the query: a substring anywhere in Descripcion, a
            ' prefix of Codigo.
            filtro = "([Descripcion] like '%" & vtexto & "%' ) OR ([Codigo] like '" & vtexto & "%' ) "

            bindingSource1.Filter = filtro

            ' Counted after filtering, so the label shows only the rows that match.
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString

        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub bAPLICAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAplicar.Click
        vseleccion = True
        RetornoProducto()
        Me.Close()
    End Sub

    Private Sub EnviarAEtiquetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarAEtiquetasToolStripMenuItem.Click
        ' CurrentRow is only read when the grid has rows.
        If grilla.RowCount = 0 Then Exit Sub

        'Recupero Precio
        Dim precio As Double

        ' Column 0 is Codigo and column 1 is Descripcion, per the SELECT order.
        precio = Recupero_PRECIO_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value)

        'Inserto en la tabla etiquetas
        INSERTO_ETIQUETA_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value, grilla.Item(1, grilla.CurrentRow.Index).Value, precio)

        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)

        ' Reloads the label form's list so the inserted product appears there.
        Productos_GESTION_ETIQUETAS.EjecutoConsulta()

    End Sub

    Private Sub MenuContextualEliminar_Click(ByVal sender As Object, ByVal e As EventArgs)
        grilla.Rows.Remove(grilla.CurrentRow)
    End Sub

    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()
    End Sub
    Private Sub AbroProducto()
        Dim frm As New Productos_ABM
        frm.Show()
        frm.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow.Index).Value)
        frm.Focus()
    End Sub

    Private Sub EnviarAEtiquetasCantidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarAEtiquetasCantidadToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        'Pido Cantidad
        Dim vcant As Integer
        ' ShowDialog blocks until the quantity form closes; RetornoCantidad is read before Dispose
        ' releases the form.
        Dim frm As New Ventas_Cant_Man
        frm.ShowDialog()
        vcant = frm.RetornoCantidad
        frm.Dispose()

        'Recupero Precio
        Dim precio As Double

        precio = Recupero_PRECIO_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value)

        'Inserto en la tabla etiquetas
        INSERTO_ETIQUETA_PRODUCTO_CANT(grilla.Item(0, grilla.CurrentRow.Index).Value, grilla.Item(1, grilla.CurrentRow.Index).Value, precio, vcant)

        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)

        Productos_GESTION_ETIQUETAS.EjecutoConsulta()
    End Sub

    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mrefresh.Click
        ' Runs the database query again, replacing the DataTable behind the grid and
        ' bindingSource1.
        EjecutoConsulta()
    End Sub

End Class
