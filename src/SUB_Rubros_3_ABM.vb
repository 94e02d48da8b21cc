''' <summary>
''' Maintains the sub-category records in the subrubros3 table that belong to one parent, whose id
''' must be in the public field vrub_id before Load runs, because Load queries with it.
''' ActualizoGrilla fills the grid with that parent's rows, filtered by the search box. Clicking a
''' row copies it into the edit fields and sets vedicion, which makes Guardar issue an UPDATE
''' instead of an INSERT and allows deletion. Saves and deletes run through
''' class_ConexionODBC.ExecuteTransaction, write an event log entry, reload the grid and clear the
''' fields. Exportar writes the grid to a semicolon-separated CSV file beside the executable and
''' opens it.
''' </summary>
Public Class SUB_Rubros_3_ABM
    ''' <summary>
    ''' True only while a grid row is loaded into the fields; inicializoCampos resets it to False.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' The table and column names carry surrounding spaces so they can be concatenated straight
    ''' into SQL text.
    ''' </summary>
    Dim vtabla As String = " subrubros3 "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "Sub Categoria"
    Dim vlog As String = "SubCategoria"
    Public vrub_id As Integer

    Private Sub SUB_Rubros_ABM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True

            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ActualizoGrilla()

        Me.Text = vtitulo
        Me.ltitulo.Text = vtitulo
        vedicion = False
        ' The remote code field is shown only when the sync flag equals 1.
        Me.tcorRem.Visible = IIf(inicioCentral.com_sincroniza = 1, True, False)
    End Sub

    Public Sub ActualizoGrilla()
        Dim rs As System.Data.Odbc.OdbcDataReader
        Dim consulta As String
        Dim command As System.Data.Odbc.OdbcCommand


        ' The search text is matched against both id and description, so an empty box gives "%%"
        ' and lists every row of the parent; typing "ab" sends "%ab%" to both placeholders.
        consulta = "SELECT " & vcampo_id & "," & vcampo_desc & ",cod_remoto from " & vtabla & " WHERE subrubro_id= ? AND (" & vcampo_id & " like ? or " & vcampo_desc & " like ?)  "
        command = New System.Data.Odbc.OdbcCommand(consulta, class_ConexionODBC.CONN)
        command.Parameters.Add(New System.Data.Odbc.OdbcParameter("@subrubro", CStr(vrub_id)))
        command.Parameters.Add(New System.Data.Odbc.OdbcParameter("@bus1", "%" & Me.tbus.Text & "%"))
        command.Parameters.Add(New System.Data.Odbc.OdbcParameter("@bus2", "%" & Me.tbus.Text & "%"))
        rs = command.ExecuteReader()
        Try
            grilla.Rows.Clear()
            While rs.Read()
                grilla.Rows.Add(rs.GetString(0), rs.GetString(1), rs.GetString(2))
            End While
            Me.litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        Finally
            rs.Close()
        End Try

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        Dim i As Integer
        ' Clicks that leave no current row, such as one on an empty grid, are ignored.
        If grilla.CurrentRow Is Nothing Then Exit Sub
        i = grilla.CurrentRow.Index
        Me.tcod.Text = grilla.Item(0, i).Value
        Me.tdes.Text = grilla.Item(1, i).Value
        Me.tcorRem.Text = grilla.Item(2, i).Value
        ' The id is locked so the UPDATE's WHERE clause targets the row that was loaded.
        Me.tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        Call inicializoCampos()
        Me.tcod.Focus()
    End Sub
    Private Sub inicializoCampos()

        ' SelectedRows(0) throws when no row is selected, and this lets the method finish anyway;
        ' the field resets come before it, so they always run.
        On Error Resume Next


        Me.tdes.Text = ""
        Me.tcod.Text = ""
        Me.tcorRem.Text = ""
        vedicion = False
        Me.tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub

    ''' <summary>
    ''' Returns False only for an empty description, after warning the user and focusing the field.
    ''' </summary>
    Private Function validar() As Boolean
        validar = True

        If Me.tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            Me.tdes.Focus()
            validar = False
            Exit Function
        End If

    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then Exit Sub


        Dim consulta As String
        Dim log As String

        If vedicion = False Then
            ' Single quotes are doubled so the text stays inside the SQL literal, for example
            ' O'Neil becomes O''Neil; the id column is not supplied.
            consulta = "INSERT INTO " & vtabla & "(" & vcampo_desc & ", subrubro_id,cod_remoto" & ") VALUES ('" & Replace(Me.tdes.Text, "'", "''") & "','" & vrub_id & "','" & Replace(Me.tcorRem.Text, "'", "''") & "' )"
            log = "Alta de " & vlog & ": " & Me.tdes.Text
        Else
            'se esta editando
            consulta = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & Replace(Me.tdes.Text, "'", "''") & "', cod_remoto='" & Replace(Me.tcorRem.Text, "'", "''") & "' WHERE " & vcampo_id & "= '" & Replace(Me.tcod.Text, "'", "''") & "'"
            log = "Modificacion de " & vlog & ": " & Me.tdes.Text
        End If
        ' The grid reload and field reset happen only on success, so after a failed save the typed
        ' values stay for a retry.
        If class_ConexionODBC.ExecuteTransaction(consulta) = True Then
            Call class_ConexionODBC.CargoEventoLog(vlog, log)
            Call ActualizoGrilla()
            Call inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        Call ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim consulta As String
        Dim resp As MsgBoxResult
        consulta = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Replace(Me.tcod.Text, "'", "''") & "' "
        ' This product check runs before the vedicion check, so it uses whatever is in tcod even
        ' when no row is loaded.
        If LIBRERIAS.Existe_DatoEnTabla(Me.tcod.Text, "productos", "subrubro3_id") = True Then
            MsgBox("El subrubro 3 no puede ser eliminado ya que esta asociado a productos", MsgBoxStyle.Critical, "ATENCION")
            Me.tdes.Focus()
            Exit Sub
        End If
        If vedicion = True Then
            ' The second button, No, is the default, so pressing Enter does not delete.
            resp = MessageBox.Show("Esta seguro que desea eliminar el Subrubro 3" & Me.tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If resp = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(consulta) = True Then
                    Call class_ConexionODBC.CargoEventoLog(vlog, "Eliminacion de " & vlog & ": " & Me.tdes.Text)
                    Call ActualizoGrilla()
                    Call inicializoCampos()
                End If
            End If
        End If

    End Sub

    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        Call EliminarItem()
    End Sub

    Private Sub MenuContextualEliminarGrilla_Click(sender As Object, e As EventArgs) Handles MenuContextualEliminarGrilla.Click
        Call EliminarItem()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Call Exportar()
    End Sub
    Private Sub Exportar()
        Dim fila As Integer = grilla.Rows.Count
        Dim columna As Integer = grilla.Columns.Count
        Dim archivo As String = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim texto As Object

        Dim x As Object
        Dim z As Object
        'Si ya existia el archivo de excel lo borro
        Dim stream As System.IO.Stream = AbroArchivoExportacion(archivo)
        ' Nothing means the file could not be opened, so the export stops before writing.
        If stream Is Nothing Then Exit Sub
        Dim str As New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8)
        texto = ""
        '****** genero los encabezados

        For x = 0 To columna - 1
            texto = texto & grilla.Columns.Item(x).Name & ";"
        Next
        ' Mid drops the trailing separator, turning "id;descrip;" into "id;descrip".
        texto = Mid(texto, 1, texto.ToString.Length - 1)
        str.WriteLine(texto)
        ' Concatenating onto Nothing behaves as an empty string in Visual Basic, so each data row
        ' starts fresh.
        texto = Nothing
        '***** genero detalle
        'cargo los datos en el excel
        For z = 0 To fila - 1
            For x = 0 To columna - 1
                ' Each cell value goes through CampoCsv before the separator is added.
                texto = texto & CampoCsv(grilla.Item(x, z).Value) & ";"
            Next
            texto = Mid(texto, 1, texto.ToString.Length - 1)
            str.WriteLine(texto)
            texto = Nothing
        Next

        str.Close()

        Try
            ' The file opens in the program associated with .csv, and any failure is shown in a
            ' message box rather than raised.
            Call Process.Start(archivo)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

End Class
