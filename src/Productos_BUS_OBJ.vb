' Product search window: it loads the enabled products over ODBC into a grid, narrows them in
' memory as the user types, and shows the picture of the selected product. The caller sets
' vLlamado_por before the form loads, because that value chooses the query and where "select"
' sends a product. A double click or Enter sets vseleccion and closes the form, and
' RetornoProducto then gives the code in the current row. Menu actions send the current row to
' labels, the stock report, the edit form or a CSV file.
Imports System.Data.OleDb
Imports System.Data.Odbc

Public Class Productos_BUS_OBJ
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The in-memory filter typed into tbus is applied through this binding over the loaded table.
    ''' The grid is bound to that same table.
    ''' </summary>
    Dim bindingSource1 As New BindingSource
    Dim AdaptadorDeDatos As New SqlClient.SqlDataAdapter
    Dim vtitulo As String = "Busqueda de Productos"
    Dim unProducto As Productos_CLASS
    ''' <summary>
    ''' True only when the user closed the form by picking a row with a double click or Enter. Load
    ''' resets it to False.
    ''' </summary>
    Public vseleccion As Boolean
    Public vlimite As String = ""
    ''' <summary>
    ''' "Compras", "Ventas" and "Pedidos" route the selection to those forms. "Compras" also
    ''' switches to the query that joins the product tables directly. Any other value uses the depot
    ''' view and selects nothing.
    ''' </summary>
    Public vLlamado_por As String = ""
    ''' <summary>
    ''' Kept False while the grid is being rebound, so SelectionChanged does not load images for
    ''' rows that are half bound.
    ''' </summary>
    Dim vPuedoLeer As Boolean = False
    Private Sub Logs_LIST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        vseleccion = False
        EjecutoConsulta()
        ActivoPermisos()
    End Sub
    Private Sub ActivoPermisos()
        ' Permission level 3 cannot open the product edit form. Every other level can.
        Select Case vclass_login.PermisosUsuario
            Case 3
                AbrirProductoToolStripMenuItem.Enabled = False
            Case Else
                AbrirProductoToolStripMenuItem.Enabled = True
        End Select
    End Sub
    Private Sub EjecutoConsulta()
        Try
            vPuedoLeer = False
            Dim comando As String
            ' Both queries return eight columns in the same order, which TamanioColumnas relies
            ' on. Column 5 is Habilitado for "Compras" and Stock otherwise.
            If vLlamado_por = "Compras" Then
                comando = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre1 as Precio, prod_pre2 as Precio2, prod_pre3 as Precio3, prod_habilitado as Habilitado, prov_razsoc as Proveedor,prod_cod_alternativo as CodAlt FROM productos p INNER JOIN proveedores pp ON p.prov_id = pp.prov_id " _
                                   & " INNER JOIN talles t ON p.talle_id= t.id " & Condiciones() & " ORDER BY prod_descrip "
            Else
                comando = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre1 as Precio, prod_pre2 as Precio2, prod_pre3 as Precio3, prod_stock_act as Stock, prov_razsoc as Proveedor,prod_cod_alternativo as CodAlt FROM view_productos_dep " & Condiciones() & " ORDER BY prod_descrip "
            End If

            Dim comando1 As Odbc.OdbcDataAdapter
            comando1 = New Odbc.OdbcDataAdapter(comando, class_ConexionODBC.CONN_STRING)
            ' ODBC binds the "?" markers by position, not by name. These two values must therefore
            ' stay in the order of the markers in Condiciones: description first, then code. With
            ' an empty box the pattern is "%%", which loads every enabled product.
            comando1.SelectCommand.Parameters.AddWithValue("@descrip", "%" & tbus.Text & "%")
            comando1.SelectCommand.Parameters.AddWithValue("@prod_id", "%" & tbus.Text & "%")
            Dim dt As New DataTable()
            comando1.Fill(dt)

            ' The table is reloaded from the database only here. Typing later filters these rows
            ' without a new query.
            bindingSource1.DataSource = dt
            grilla.DataSource = dt
            TamanioColumnas()
            vPuedoLeer = True
            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Function Condiciones() As String
        ' "1= 1" lets further conditions start with "and". Only products with prod_habilitado 'SI'
        ' are loaded.
        Dim vcondiciones As String = " WHERE 1= 1 and prod_habilitado='SI' "
        vcondiciones += " and ((prod_descrip like ? ) or (prod_id like ? ))  "
        Return vcondiciones
    End Function
    Private Sub TamanioColumnas()
        ' The widths are set by position, so they assume the column order of the SELECT. Column 7
        ' (CodAlt) is hidden but stays in the table for filtering and export.
        grilla.Columns(0).Width = 120
        grilla.Columns(1).Width = 360
        grilla.Columns(2).Width = 60
        grilla.Columns(3).Width = 60
        grilla.Columns(4).Width = 60
        grilla.Columns(5).Width = 60
        grilla.Columns(6).Width = 190
        grilla.Columns(7).Width = 50
        grilla.Columns(7).Visible = False
    End Sub
    Private Sub menuNuevo_Click(sender As Object, e As EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(sender As Object, e As EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()
        Dim fila, x As Object
        Dim cantidadFilas As Integer = grilla.Rows.Count
        Dim cantidadColumnas As Integer = grilla.Columns.Count

        ' Each export overwrites the same file next to the executable. If AbroArchivoExportacion
        ' returns Nothing, nothing is written.
        Dim dir As String = Application.StartupPath & "\productos_list.csv"
        Dim stream As IO.Stream = AbroArchivoExportacion(dir)
        If stream Is Nothing Then Exit Sub
        Dim escritor As New IO.StreamWriter(stream, System.Text.Encoding.UTF8)

        '--Insertamos los nombres de las columnas en la primer linea
        fila = ""

        For x = 0 To cantidadColumnas - 1
            fila = fila & grilla.Columns.Item(x).Name & ";"
        Next

        ' Drops the trailing separator. "Codigo;Descripcion;" becomes "Codigo;Descripcion".
        fila = Mid(fila, 1, fila.ToString.Length - 1)

        escritor.WriteLine(fila)
        fila = Nothing

        'Ahora recorremos las filas y columnas
        'e insertamos los valores
        Dim r As Object

        ' The loop covers the rows the grid currently shows, so an active filter limits the
        ' export. Every column is written, including the hidden CodAlt.
        For r = 0 To cantidadFilas - 1
            For x = 0 To cantidadColumnas - 1
                fila = fila & CampoCsv(grilla.Item(x, r).Value) & ";"
            Next

            'Limpiamos el valor de la columna
            fila = Mid(fila, 1, fila.ToString.Length - 1)

            'ahora pasamos a la siguiente linea
            escritor.WriteLine(fila)
            fila = Nothing
        Next

        escritor.Close()


        Try
            ' Opens the finished file with whatever program the system associates with .csv.
            Process.Start(dir)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub tbus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbus.KeyPress
        ' The apostrophe is swapped for an acute accent before it reaches the box. This keeps
        ' single quotes out of the quoted filter strings.
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Close()
        End If
        ' Enter moves focus to the next control instead of being typed.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub tbus_TextChanged(sender As Object, e As EventArgs) Handles tbus.TextChanged
        Aplicar_Filtro()
    End Sub

    Private Sub grilla_DoubleClick(sender As Object, e As EventArgs) Handles grilla.DoubleClick
        vseleccion = True
        ' The returned code is not used here. Callers read vseleccion and call RetornoProducto
        ' themselves.
        RetornoProducto()
        Close()
    End Sub

    Private Sub grilla_KeyDown(sender As Object, e As KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Enter Then
            vseleccion = True
            RetornoProducto()
            ' Stops the grid from also acting on the Enter key before the form closes.
            e.SuppressKeyPress = True
            Close()
        End If
    End Sub

    Private Sub grilla_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Close()
        End If
    End Sub

    Private Sub menuSalir_Click(sender As Object, e As EventArgs) Handles menuSalir.Click
        Close()
        Dispose()
    End Sub
    '.------INICIO
    Public Function RetornoProducto() As String
        ' With no current row the lookup fails and Nothing is returned instead of an error.
        On Error Resume Next
        Dim regreso As String
        regreso = grilla.Item(0, grilla.CurrentRow.Index).Value
        Return regreso
    End Function

    Private Sub Aplicar_Filtro()
        Try
            Dim textoFiltrado As String = String.Empty
            ' A row matches when the code or the alternative code contains the trimmed text, or
            ' when the description contains every word. For example, "camisa roja" matches "ROJA
            ' CAMISA LISA" whatever the word order. The code parts use the trimmed text but the
            ' word split does not.
            textoFiltrado = " (([Codigo] like '%" & EscaparFiltro(tbus.Text.Trim) & "%' ) OR ([CodAlt] like '%" & EscaparFiltro(tbus.Text.Trim) & "%' )) OR ( " & Filtro_Desc() & " )"
            bindingSource1.Filter = textoFiltrado
            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Function Filtro_Desc() As String
        Dim regreso As String = ""
        ' Split on a single space gives empty words for double or edge spaces, and one empty word
        ' for an empty box. Each empty word becomes LIKE '%%', which matches any non-null
        ' description.
        Dim palabras() As String = Split(tbus.Text, " ")
        For Each Han In palabras
            If regreso = "" Then
                regreso = "  ([Descripcion] LIKE '%" & EscaparFiltro(Han) & "%') "
            Else
                regreso = regreso + " AND ([Descripcion] LIKE '%" & EscaparFiltro(Han) & "%') "
            End If
        Next
        Return regreso
    End Function
    '---------FIN
    Private Sub AbrirProductoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()
    End Sub
    Private Sub AbroProducto()
        ' The form is shown first and loaded afterwards with the code of the current row. It is
        ' not modal, so several can be open at once.
        Dim submenuform As New Productos_ABM
        submenuform.Show()
        submenuform.RecuperoDatosProducto(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)
        submenuform.Focus()
    End Sub
    Private Sub EnviarAEtiquetasCantidadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarAEtiquetasCantidadToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        Dim cant As Integer
        Dim unform6 As New Ventas_Cant_Man
        ' The quantity is read before the dialog is disposed. The price is then fetched separately
        ' and not taken from the grid.
        unform6.ShowDialog()
        cant = unform6.RetornoCantidad()
        unform6.Dispose()
        Dim pprecio As Double = Recupero_PRECIO_PRODUCTO(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)
        INSERTO_ETIQUETA_PRODUCTO_CANT(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value, Me.grilla.Item(1, Me.grilla.CurrentRow.Index).Value, pprecio, cant)

        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        ' Refreshes the default instance of the labels form so the new label appears there.
        Productos_GESTION_ETIQUETAS.EjecutoConsulta()
    End Sub
    Private Sub SeleccionarProductoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarProductoToolStripMenuItem.Click
        If grilla.CurrentRow Is Nothing Then Exit Sub
        ' The form stays open, so several products can be sent to the caller one after another.
        Select Case vLlamado_por
            Case "Compras"
                Proveedores_COMPRAS.Agrego_Un_Producto_A_Grilla_EXTERNO(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)
            Case "Ventas"
                VENTAS_ABM.BuscoProducto_EXTERNO(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)
            Case "Pedidos"
                Proveedores_PED.AgregoUnProductoEXTERNO(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)
        End Select
    End Sub
    Private Sub EnviarAEtiquetasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarAEtiquetasToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        Dim pprecio As Double = Recupero_PRECIO_PRODUCTO(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)
        INSERTO_ETIQUETA_PRODUCTO(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value, Me.grilla.Item(1, Me.grilla.CurrentRow.Index).Value, pprecio)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        Productos_GESTION_ETIQUETAS.EjecutoConsulta()
    End Sub
    Private Sub VerStockPorDependenciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerStockPorDependenciaToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        Dim comando As String
        ' Single quotes in the code are doubled, because the value is placed inside a quoted SQL
        ' literal.
        comando = "SELECT * FROM view_productos_dep WHERE prod_id = '" + CStr(grilla.Item(0, Me.grilla.CurrentRow.Index).Value).Replace("'", "''") + "' "
        CrystalReport.AbroReporte_STOCK_UN_PRODUCTO(comando)
        CrystalReport.Show()
    End Sub
    Private Sub grilla_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub
    Private Sub grilla_SelectionChanged(sender As Object, e As EventArgs) Handles grilla.SelectionChanged
        If vPuedoLeer Then
            CargarImagen()
        End If
    End Sub
    Private Sub CargarImagen()
        On Error Resume Next
        Dim readerObjFront As System.Data.Odbc.OdbcDataReader
        ' Uses the shared connection class_ConexionODBC.CONN rather than opening its own, so that
        ' connection must already be open.
        Dim cmd As New System.Data.Odbc.OdbcCommand("SELECT imagen FROM productos_imagen where prod_id=?  ", class_ConexionODBC.CONN)
        cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("@prod_id", CStr(Me.grilla.Item(0, Me.grilla.CurrentRow.Index).Value)))
        readerObjFront = cmd.ExecuteReader()
        If readerObjFront.Read Then
            If Not readerObjFront.IsDBNull(0) Then
                Dim outbyte() As Byte  '// Byte array to hold image
                ' Passing Nothing as the buffer makes GetBytes return the total length. For a
                ' 2048-byte image, ReDim outbyte(2047) gives exactly 2048 elements.
                ReDim outbyte(readerObjFront.GetBytes(0, 0, Nothing, 0, Integer.MaxValue) - 1)    '// Resize array based on image length
                readerObjFront.GetBytes(0, 0, outbyte, 0, outbyte.Length)   '// Load image into array
                Dim strmImage As New System.IO.MemoryStream(outbyte)
                Me.pImagenTipo.Image = Image.FromStream(strmImage)
            Else
                ' A product with no picture, or a null picture, clears the box so the last image
                ' does not stay on screen.
                Me.pImagenTipo.Image = Nothing
            End If
        Else
            Me.pImagenTipo.Image = Nothing
        End If
        readerObjFront.Close()
    End Sub
End Class
