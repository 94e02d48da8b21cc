Public Class Productos_BUS
    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlClient.SqlDataAdapter
    Private vtitulo As String = "Busqueda de Productos"
    ''' <summary>
    ''' Set to False at the start of EjecutoConsulta and back to True only after the grid is filled
    ''' and sized, so it stays False if the query throws.
    ''' </summary>
    Private vPuedoLeer As Boolean = False

    Private Sub Proveedores_BUS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub Logs_LIST_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ltitulo.Text = vtitulo
        'Llenado de combos
        LlenoCombo_DESTINATARIOS(tdep)
        tdep.Items.Add("Todos")
        tdep.Text = "Todos"
        EjecutoConsulta()
    End Sub

    Private Sub EjecutoConsulta()
        Try
            vPuedoLeer = False
            Dim sql As String
            Dim parametros As New List(Of String)
            ' Other code depends on these aliases and their order: column 0 (Codigo) is the id
            ' used by every row action, while DepComp (5) and CodAlt (6) are hidden but still used
            ' by the filter.
            sql = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_stock_act as Stock, prov_razsoc as Proveedor, Dependencia, concat(dep_id,' - ',dependencia) as DepComp, prod_cod_alternativo as CodAlt  FROM view_productos_dep " & Condiciones(parametros) & " ORDER BY prod_descrip "

            Dim mAdapter As New Odbc.OdbcDataAdapter(sql, CONN_STRING)
            ' ODBC markers are positional, so the values must be added in the same order in which
            ' Condiciones appended their "?" markers.
            For Each valor As String In parametros
                mAdapter.SelectCommand.Parameters.AddWithValue("?", valor)
            Next
            Dim Tabla As New DataTable
            mAdapter.Fill(Tabla)
            bindingSource1.DataSource = Tabla
            grilla.DataSource = Tabla
            TamanioColumnas()
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
            vPuedoLeer = True
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Function Condiciones(ByVal parametros As List(Of String)) As String
        Dim sql As String
        ' "1= 1" lets every later condition start with "and".
        sql = " WHERE 1= 1 and prod_habilitado='SI' "
        sql = sql & " and (prod_descrip like ? ) and (prod_id like ? )  "
        parametros.Add("%" & tbus.Text & "%")
        parametros.Add("%" & tcod.Text & "%")
        If tdep.Text <> "Todos" Then
            sql = sql & " and (dependencia like ? ) "
            parametros.Add(tdep.Text & "%")
        End If
        Return sql
    End Function

    ''' <summary>
    ''' Columns are sized by position, so this assumes the seven columns of the SELECT in
    ''' EjecutoConsulta.
    ''' </summary>
    Private Sub TamanioColumnas()
        grilla.Columns(0).Width = 110
        grilla.Columns(1).Width = 320
        grilla.Columns(2).Width = 70
        grilla.Columns(3).Width = 180
        grilla.Columns(4).Width = 220
        grilla.Columns(5).Visible = False
        grilla.Columns(6).Visible = False
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    ''' <summary>
    ''' Writes every grid column, hidden ones included, as semicolon-separated lines with a header
    ''' of column names to productos_list.csv in the startup folder. It then opens the file with the
    ''' program the shell associates with it.
    ''' </summary>
    Private Sub Exportar()
        Dim ultimoFila As Integer = grilla.Rows.Count()
        Dim i As Object
        Dim ultimoColumna As Integer = grilla.Columns.Count()
        Dim j As Object
        Dim Linea As Object
        Dim SaveFileDialog1 As String
        SaveFileDialog1 = Application.StartupPath & "\productos_list.csv"
        'Creacion del archivo de texto
        Dim fs As System.IO.Stream = AbroArchivoExportacion(SaveFileDialog1)
        ' If no stream is returned, nothing is written or opened.
        If fs Is Nothing Then Exit Sub
        Dim ArchEscritor As New System.IO.StreamWriter(fs, System.Text.Encoding.UTF8)
        Linea = ""
        For j = 0 To ultimoColumna - 1
            Linea = Linea & grilla.Columns.Item(j).Name & ";"
        Next
        ' Drops the trailing separator, e.g. "Codigo;Descripcion;" becomes "Codigo;Descripcion".
        Linea = Mid(Linea, 1, Linea.ToString.Length - 1)
        ArchEscritor.WriteLine(Linea)
        ' Resetting to Nothing starts the next line empty, because VB concatenates Nothing as an
        ' empty string.
        Linea = Nothing
        For i = 0 To ultimoFila - 1
            For j = 0 To ultimoColumna - 1
                ' Each cell value goes through CampoCsv before it is joined.
                Linea = Linea & CampoCsv(grilla.Item(j, i).Value) & ";"
            Next
            Linea = Mid(Linea, 1, Linea.ToString.Length - 1)
            ArchEscritor.WriteLine(Linea)
            Linea = Nothing
        Next
        ArchEscritor.Close()
        'Abre el archivo de texto
        Try
            Process.Start(SaveFileDialog1)
        Catch exSaveA As Exception
            MsgBox(exSaveA.Message, MsgBoxStyle.Critical, exSaveA.Source)
        End Try
    End Sub

    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress
        ' Typed apostrophes become an acute accent, since the apostrophe is the string delimiter
        ' in the filter expressions built by Aplicar_Filtro.
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

        ' Enter moves focus to the grid, where Enter opens the selected product.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.grilla.Focus()
        End If
    End Sub

    Private Sub tbus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbus.TextChanged
        Aplicar_Filtro()
    End Sub

    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        AbroProducto()
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Enter Then
            AbroProducto()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub AbroProducto()
        ' With no rows, CurrentRow has nothing to read the id from.
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If
        ' The editor is shown first and then loaded with the id from column 0 of the current row.
        Dim abrir As New Productos_ABM
        abrir.Show()
        abrir.RecuperoDatosProducto(grilla(0, grilla.CurrentRow.Index).Value)
        abrir.Focus()
    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        ' The form is closed and then disposed.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub

    Private Sub menuNuevo_Click_1(sender As System.Object, e As System.EventArgs) Handles menuNuevo.Click
        ' Opens the editor without loading any product, for a new entry.
        Dim Nuevo As New Productos_ABM
        Nuevo.Show()
        Nuevo.Focus()
    End Sub

    Private Sub tcod_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcod.KeyPress
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.grilla.Focus()
        End If
    End Sub

    Private Sub tcod_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcod.TextChanged
        Aplicar_Filtro()
    End Sub

    Private Sub cprov_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.grilla.Focus()
        End If
    End Sub

    Private Sub cprov_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Aplicar_Filtro()
    End Sub

    Private Sub ctodos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub Aplicar_Filtro()
        Try
            Dim myfilterexp As String
            myfilterexp = String.Empty
            ' The code box is a prefix match on either Codigo or CodAlt, so "12" keeps id 1234 and
            ' alternative code "12A". Description words come from Filtro_Desc, and the department
            ' is a prefix match on DepComp ("id - name").
            myfilterexp = " (([Codigo] like '" & EscaparFiltro(tcod.Text.Trim) & "%' ) OR ([CodAlt] like '" & EscaparFiltro(tcod.Text.Trim) & "%' )) " & Filtro_Desc()
            If tdep.Text <> "Todos" Then
                myfilterexp = myfilterexp & " and ([DepComp] like '" & EscaparFiltro(tdep.Text) & "%' ) "
            End If

            bindingSource1.Filter = myfilterexp
            ' The count is read again after filtering.
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Splits the description box on single spaces, and each piece must appear somewhere in
    ''' Descripcion, in any order. "caja roja" gives " AND ([Descripcion] LIKE '%caja%')  AND
    ''' ([Descripcion] LIKE '%roja%') ". An empty box or a double space yields an empty piece, i.e.
    ''' '%%', which matches everything. The result starts with " AND" so it can be appended to the
    ''' code condition.
    ''' </summary>
    Private Function Filtro_Desc() As String
        Dim DescTotal As String
        DescTotal = ""
        Dim i As String
        Dim vecSplit() As String
        vecSplit = Split(tbus.Text, " ")
        For Each i In vecSplit
            If DescTotal = "" Then
                DescTotal = " AND ([Descripcion] LIKE '%" & EscaparFiltro(i) & "%') "
            Else
                DescTotal = DescTotal & " AND ([Descripcion] LIKE '%" & EscaparFiltro(i) & "%') "
            End If

        Next
        Filtro_Desc = DescTotal
    End Function

    Private Sub brefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brefresh.Click
        EjecutoConsulta()
    End Sub

    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        AbroProducto()
    End Sub

    Private Sub EnviarAEtiquetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarAEtiquetasToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        ' The price is looked up by id, and then id, description (column 1) and price are stored
        ' as a label. The label management form's default instance is then asked to requery.
        Dim vPrecio As Double = Recupero_PRECIO_PRODUCTO(grilla(0, grilla.CurrentRow.Index).Value)
        INSERTO_ETIQUETA_PRODUCTO(grilla(0, grilla.CurrentRow.Index).Value, grilla(1, grilla.CurrentRow.Index).Value, vPrecio)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        Call Productos_GESTION_ETIQUETAS.EjecutoConsulta()
    End Sub

    Private Sub EnviarAEtiquetasCantidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarAEtiquetasCantidadToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        Dim vcantidad As Integer
        Dim abrir As New Ventas_Cant_Man
        ' The quantity is read after the modal dialog returns and before the dialog is disposed.
        abrir.ShowDialog()
        vcantidad = abrir.RetornoCantidad()
        abrir.Dispose()

        Dim vPrecio As Double = Recupero_PRECIO_PRODUCTO(grilla(0, grilla.CurrentRow.Index).Value)
        INSERTO_ETIQUETA_PRODUCTO_CANT(grilla(0, grilla.CurrentRow.Index).Value, grilla(1, grilla.CurrentRow.Index).Value, vPrecio, vcantidad)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        Call Productos_GESTION_ETIQUETAS.EjecutoConsulta()
    End Sub

    Private Sub grilla_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.SelectionChanged

        ' Loads the picture only when EjecutoConsulta is not rebinding the grid.
        If vPuedoLeer = True Then
            CargarImagen()
        End If
    End Sub

    Private Sub CargarImagen()
        ' Any failing statement is skipped and execution continues at the next line, so a missing
        ' row, bad data or a null current row never raises an error here.
        On Error Resume Next
        ' Uses the shared CONN connection, unlike EjecutoConsulta, which opens its own connection
        ' from CONN_STRING.
        Dim Com As New System.Data.Odbc.OdbcCommand("SELECT imagen FROM productos_imagen where prod_id=?  ", CONN)
        Com.Parameters.Add(New System.Data.Odbc.OdbcParameter("prod_id", grilla(0, grilla.CurrentRow.Index).Value))
        Dim dr_ As System.Data.Odbc.OdbcDataReader = Com.ExecuteReader()
        If dr_.Read Then
            If Not dr_.IsDBNull(0) Then
                ' GetBytes with a Nothing buffer returns the field's total length, which sizes the
                ' array; a 2048-byte image gives indexes 0 to 2047. The second call then copies
                ' the data.
                Dim buffer(0 To (dr_.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1)) As Byte
                dr_.GetBytes(0, 0, buffer, 0, buffer.Length)
                Dim ms As New System.IO.MemoryStream(buffer)
                Me.pImagenTipo.Image = Image.FromStream(ms)
            Else
                Me.pImagenTipo.Image = Nothing
            End If
        Else
            Me.pImagenTipo.Image = Nothing
        End If
        ' The reader is closed so the shared connection can run the next command.
        dr_.Close()
    End Sub


    Private Sub tdep_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tdep.SelectedIndexChanged
        Aplicar_Filtro()
    End Sub


    Private Sub VerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        Dim SQLMensaje As String
        ' The report receives this one-marker query together with the current row's id as a
        ' string.
        SQLMensaje = "SELECT * FROM view_productos_dep WHERE prod_id = ? "
        Call CrystalReport.AbroReporte_STOCK_UN_PRODUCTO(SQLMensaje, CStr(grilla(0, grilla.CurrentRow.Index).Value))
        CrystalReport.Show()
    End Sub

End Class
