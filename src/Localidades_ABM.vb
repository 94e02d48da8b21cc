' Windows form to browse, add, edit and delete rows of the localidades table over the shared ODBC
' connection. ActualizoGrilla fills the grid with a LIKE search on the search box. Clicking a row
' copies its id and description into the edit boxes and sets vedicion, which makes Guardar issue
' an UPDATE instead of an INSERT and lets deletion proceed. After each successful write the grid
' is reloaded and the fields cleared. Exportar writes the grid as a semicolon-separated CSV next
' to the executable and opens it.
Imports Microsoft.Data.Odbc
Imports System.IO
Public Class Localidades_ABM
    ''' <summary>
    ''' True only after a grid row has been picked; inicializoCampos sets it back to False.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names carry their own surrounding spaces, so the SQL built by concatenation
    ''' needs no extra separators.
    ''' </summary>
    Dim vtabla As String = " localidades "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "Ingreso de Localidades"

    ''' <summary>
    ''' Set only after a successful save, and public so code outside the form can read it.
    ''' </summary>
    Public vUltimoGuardado As String = ""

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub

    Public Sub ActualizoGrilla()
        ' The search text is matched against both id and description, with single quotes doubled
        ' so a name such as O'Higgins stays inside the literal. An empty box gives '%%', which
        ' matches every non-null value.
        Dim sql As String = "SELECT " & vcampo_id & "," & vcampo_desc & " from " & vtabla & " WHERE " & vcampo_id & " like '%" & Replace(tbus.Text, "'", "''") & "%' or " & vcampo_desc & " like '%" & Replace(tbus.Text, "'", "''") & "%'  "
        Dim cmd As OdbcCommand
        cmd = New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim reader As OdbcDataReader
        reader = cmd.ExecuteReader()

        ' Old rows are cleared only after the query has run, so a failed query leaves the previous
        ' list in place.
        grilla.Rows.Clear()
        Do While reader.Read()
            grilla.Rows.Add(reader.GetString(0), reader.GetString(1))
        Loop
        litems.Text = "Cantidad de localidades: " & grilla.RowCount

        reader.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim r As Integer = grilla.CurrentRow.Index

        ' The id box is disabled so the key of the clicked row cannot change before the UPDATE
        ' uses it in its WHERE clause.
        tcod.Text = grilla.Item(0, r).Value
        tdes.Text = grilla.Item(1, r).Value

        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' Lets the deselect at the end pass silently when no row is selected.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""

        vedicion = False
        ' Also disabled for new rows, because the INSERT supplies only the description.
        tcod.Enabled = False

        grilla.SelectedRows.Item(0).Selected = False
    End Sub

    Private Function validar() As Boolean
        validar = True

        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
            Exit Function
        End If
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then
            Exit Sub
        End If

        Dim sql As String
        If vedicion = False Then
            'Insert
            sql = "INSERT INTO " & vtabla & "(" & vcampo_desc & ") VALUES ('" & Replace(tdes.Text, "'", "''") & "' )"
        Else
            'Update
            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & Replace(tdes.Text, "'", "''") & "' WHERE " & vcampo_id & "= '" & Replace(tcod.Text, "'", "''") & "'"
        End If

        ' Refresh and clear happen only on success, so a failed save keeps the typed text for
        ' another try.
        If class_ConexionODBC.ExecuteTransaction(sql) = True Then
            vUltimoGuardado = tdes.Text

            ActualizoGrilla()
            inicializoCampos()
        End If

    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub
    Private Sub EliminarItem()

        Dim rta As MsgBoxResult

        Dim sql As String = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Replace(tcod.Text, "'", "''") & "' "

        ' Deletion is refused while any clientes row has this id in loc_id.
        If LIBRERIAS.Existe_DatoEnTabla(tcod.Text, "clientes", "loc_id") = True Then
            MsgBox("La localidad no puede ser eliminada ya que esta asociada a un cliente", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        ' With no row picked, nothing is deleted and no message is shown.
        If vedicion = True Then
            'Confirmar
            rta = MessageBox.Show("Esta seguro que desea eliminar la localidad " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            If rta = MsgBoxResult.Yes Then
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
        Dim canCol As Integer
        Dim canReg As Integer
        Dim i As Object
        Dim r As Object

        canReg = grilla.Rows.Count
        canCol = grilla.Columns.Count

        Dim NombreArchivo As String
        Dim Encabezado As String
        Dim Detalle As String
        ' The file name comes from the form title and sits in the startup folder.
        NombreArchivo = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim fs As Stream = AbroArchivoExportacion(NombreArchivo)
        If fs Is Nothing Then Exit Sub
        Dim wr As New StreamWriter(fs, System.Text.Encoding.UTF8)

        Encabezado = ""
        Detalle = ""
        Dim ex As Exception
        For i = 0 To canCol - 1
            ' Column Name values are used, not header captions.
            Encabezado = Encabezado & grilla.Columns.Item(i).Name & ";"
        Next
        ' Drops the trailing separator: two columns named A and B give "A;B;", four characters,
        ' and Mid keeps the first three, "A;B".
        Encabezado = Mid(Encabezado, 1, Encabezado.ToString.Length - 1)
        wr.WriteLine(Encabezado)
        Encabezado = Nothing

        For r = 0 To canReg - 1
            For i = 0 To canCol - 1
                ' Each cell goes through CampoCsv before the separator is appended.
                Detalle = Detalle & CampoCsv(grilla.Item(i, r).Value) & ";"
            Next
            Detalle = Mid(Detalle, 1, Detalle.ToString.Length - 1)
            wr.WriteLine(Detalle)
            Detalle = Nothing
        Next

        ' Closing the writer flushes the data before Process.Start opens the file with its
        ' associated program.
        wr.Close()
        Try
            Process.Start(NombreArchivo)
        Catch ex
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

End Class
