''' <summary>
''' A form for one payment method, chosen by vfpago_id, that lists, searches, adds, edits, deletes
''' and exports its detail rows, each with a description and a value. The caller sets vtitulo and
''' vfpago_id before the form loads, and Load fills the grid through ActualizoGrilla, filtered by
''' the search box. Clicking a row copies it into the edit fields and sets vedicion, which makes
''' saving run an UPDATE instead of an INSERT and allows deleting. inicializoCampos clears that
''' state after each successful write. Export writes the grid to a semicolon-separated file named
''' after the title and opens it.
''' </summary>
Public Class Formas_Pago_DET
    ''' <summary>
    ''' True only after a grid row was clicked; it chooses UPDATE over INSERT and gates deletion.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names are padded with spaces so they can be concatenated straight into SQL
    ''' text.
    ''' </summary>
    Dim vtabla As String = " formas_pago_det "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Public vtitulo As String = ""
    ''' <summary>
    ''' Must be set before Load; it filters every query and is stored on each insert.
    ''' </summary>
    Public vfpago_id As Integer
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub
    Public Sub ActualizoGrilla()
        Dim cm As System.Data.Odbc.OdbcCommand
        Dim dr As System.Data.Odbc.OdbcDataReader
        Dim sql As String
        ' The description filter uses the ? placeholder bound below, while the payment id goes
        ' into the text itself.
        sql = "SELECT " & vcampo_id & "," & vcampo_desc & ", valor from " & vtabla & " WHERE " & vcampo_desc & " like ? AND fpago_id = '" & vfpago_id & "'  "
        cm = New System.Data.Odbc.OdbcCommand(sql, class_ConexionODBC.CONN)
        ' The search text is wrapped in %, so "ef" becomes "%ef%" and matches it anywhere; an
        ' empty box gives "%%", which lists every row of this payment method.
        cm.Parameters.Add(New System.Data.Odbc.OdbcParameter("busqueda", "%" & tbus.Text & "%"))
        dr = cm.ExecuteReader
        ' Rows are cleared only after ExecuteReader returns, so a query that throws leaves the old
        ' rows in place.
        grilla.Rows.Clear()
        While dr.Read
            grilla.Rows.Add(dr.GetString(0), dr.GetString(1), dr.GetString(2))
        End While
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        dr.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        ' Guards against clicks on an empty grid.
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim val As Integer = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, val).Value
        tdes.Text = grilla.Item(1, val).Value
        tinr.Text = grilla.Item(2, val).Value
        ' The id is locked because UPDATE and DELETE use it in their WHERE clause.
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub
    Private Sub inicializoCampos()
        ' Lets the deselection below be skipped when no row is selected, because Item(0) fails on
        ' an empty collection.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        tinr.Text = "0"
        vedicion = False
        ' The id stays locked for new rows too, since the INSERT does not write it.
        tcod.Enabled = False
        grilla.SelectedRows.Item(0).Selected = False
    End Sub
    Private Function validar() As Boolean
        Dim estado As Boolean = True
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, mod_declaraciones.vsistema_nombre)
            tdes.Focus()
            estado = False
        ElseIf Not IsNumeric(tinr.Text) Then
            MsgBox("Ingrese un orden", MsgBoxStyle.Critical, "ATENCION")
            tinr.Focus()
            estado = False
        End If
        Return estado
    End Function
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If Not validar() Then Exit Sub
        Dim sql As String
        If Not vedicion Then
            ' Single quotes are doubled, so a description such as Pago 'A' is written as Pago
            ' ''A'' inside the literal.
            sql = "INSERT INTO " & vtabla & "(" & vcampo_desc & ",valor, fpago_id) VALUES ('" & tdes.Text.Replace("'", "''") & "', '" & Convertir(tinr.Text) & "','" & vfpago_id & "' )"
        Else
            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & tdes.Text.Replace("'", "''") & "', valor=" & Convertir(tinr.Text) & " WHERE " & vcampo_id & "= '" & tcod.Text.Replace("'", "''") & "'"
        End If
        ' Refresh and reset happen only when the write succeeds, so the entered values stay for a
        ' retry after a failure.
        If class_ConexionODBC.ExecuteTransaction(sql) Then
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub
    Private Sub EliminarItem()
        Dim resp As MsgBoxResult
        ' The statement is built in advance but runs only when a row was loaded and the user
        ' confirms.
        Dim sql As String = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & tcod.Text.Replace("'", "''") & "' "
        If vedicion Then
            ' Button2 makes No the default, so pressing Enter does not delete.
            resp = MessageBox.Show("Esta seguro que desea eliminar el item " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If resp = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(sql) Then
                    ActualizoGrilla()
                    inicializoCampos()
                End If
            End If
        End If
    End Sub
    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        EliminarItem()
    End Sub
    Private Sub MenuContextualEliminarGrilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualEliminarGrilla.Click
        EliminarItem()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    Private Sub Exportar()
        Dim nomarch As String
        Dim filas As Integer = grilla.Rows.Count
        Dim columnas As Integer = grilla.Columns.Count
        ' The file goes in the application folder, named from the title, for example "Cuotas"
        ' gives Cuotas.csv.
        nomarch = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim b, i
        Dim strContents As Object
        strContents = ""
        Dim streamWriter As System.IO.StreamWriter
        Dim utf8 = System.Text.Encoding.UTF8
        Dim stream As System.IO.Stream = AbroArchivoExportacion(nomarch)
        ' If no stream comes back, the export ends with no message.
        If stream Is Nothing Then Exit Sub
        streamWriter = New System.IO.StreamWriter(stream, utf8)
        'escribo titulo de columnas
        For b = 0 To columnas - 1
            strContents = strContents & grilla.Columns.Item(b).Name & ";"
        Next
        ' Drops the trailing separator, for example "A;B;C;" becomes "A;B;C".
        strContents = Mid(strContents, 1, strContents.ToString.Length - 1)
        streamWriter.WriteLine(strContents)
        ' Setting it to Nothing restarts the line, because VB concatenation treats Nothing as an
        ' empty string.
        strContents = Nothing
        For i = 0 To filas - 1
            'escribo contenido de cada fila
            For b = 0 To columnas - 1
                strContents = strContents & CampoCsv(grilla.Item(b, i).Value) & ";"
            Next
            strContents = Mid(strContents, 1, strContents.ToString.Length - 1)
            streamWriter.WriteLine(strContents)
            strContents = Nothing
        Next
        streamWriter.Close()
        Try
            ' Opens the file with whatever program the system associates with .csv, and any error
            ' is shown in a message box.
            System.Diagnostics.Process.Start(nomarch)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub

    Private Sub AgregarCuotasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarCuotasToolStripMenuItem.Click

    End Sub

End Class
