' Keeps the sizes table in the database: it lists rows in a grid filtered by a search box, lets
' the user add, edit or delete a row, and exports the grid to a semicolon-separated file. The
' vedicion flag ties the steps together. A grid click fills the code and description boxes and
' sets it, inicializoCampos clears it, and Save issues an UPDATE or INSERT depending on it. After
' each successful write the action is logged, the grid is reloaded and the fields are cleared.
' Table and column names are held in fields and concatenated into every SQL statement.
Imports System.IO
Imports Microsoft.Data.Odbc


Public Class talles_ABM
    ''' <summary>
    ''' True while the text boxes hold a row picked from the grid; Save then updates instead of
    ''' inserting, and deletion only proceeds when it is set.
    ''' </summary>
    Dim vedicion As Boolean

    ''' <summary>
    ''' The names carry leading and trailing spaces so they can be joined straight into SQL text
    ''' without extra separators.
    ''' </summary>
    Dim vtabla As String = " talles "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "ABM TALLES"
    Dim vlog As String = "Talles"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False

    End Sub

    ''' <summary>
    ''' Reloads the grid with rows whose id or description contains the search text. The same
    ''' pattern fills both ? placeholders, so an empty box gives "%%" and matches every row, while
    ''' "4" would match id 14 or description 42.
    ''' </summary>
    Public Sub ActualizoGrilla()
        Dim comm As OdbcCommand
        Dim dr As OdbcDataReader
        Dim sql As String
        sql = "SELECT " & _
        vcampo_id & "," & _
         vcampo_desc & _
                  " from " & _
                  vtabla & " WHERE " & _
                  vcampo_id & " like ? or " & _
                  vcampo_desc & " like ?  "


        comm = New OdbcCommand(sql, class_ConexionODBC.CONN)
        comm.Parameters.Add(New OdbcParameter("bus1", "%" & tbus.Text & "%"))
        comm.Parameters.Add(New OdbcParameter("bus2", "%" & tbus.Text & "%"))
        dr = comm.ExecuteReader
        grilla.Rows.Clear()
        Do While dr.Read()

            grilla.Rows.Add(dr.GetString(0), dr.GetString(1))

        Loop

        ' The count is read after the loop, so it matches the rows just loaded.
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        dr.Close()

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Locking the code box keeps the id used later in the UPDATE or DELETE WHERE clause equal to
    ''' the selected row.
    ''' </summary>
    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        Dim index As Integer
        If grilla.CurrentRow Is Nothing Then Exit Sub
        index = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, index).Value
        tdes.Text = grilla.Item(1, index).Value
        tcod.Enabled() = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode. On Error Resume Next lets the final line fail silently when
    ''' no grid row is selected.
    ''' </summary>
    Private Sub inicializoCampos()
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        vedicion = False
        tcod.Enabled() = False
        grilla.SelectedRows(0).Selected = False

    End Sub

    ''' <summary>
    ''' Only the description is checked; the id is never sent on insert.
    ''' </summary>
    Private Function validar() As Boolean
        validar = True
        If tdes.Text = "" Then
            MsgBox("El Campo Talle no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Return False
        End If

    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then Exit Sub

        Dim sql As String
        Dim mensajelog As String
        If vedicion = False Then
            ' The INSERT lists only the description column, so the id comes from the database.
            ' Single quotes are doubled, so a description like 10'5 is stored literally.
            sql = "INSERT INTO " & vtabla & "(" & _
             vcampo_desc & ") " & _
            "VALUES ('" & tdes.Text.Replace("'", "''") & "' )"
            mensajelog = "Alta de " & vlog & ": " & tdes.Text
        Else
            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & tdes.Text.Replace("'", "''") & "' WHERE " & vcampo_id & "= '" & tcod.Text.Replace("'", "''") & "'"
            mensajelog = "Modificacion de " & vlog & ": " & tdes.Text
        End If


        ' Logging, reloading and clearing happen only when ExecuteTransaction reports success; on
        ' failure the user's input stays in the boxes.
        If class_ConexionODBC.ExecuteTransaction(sql) = True Then
            class_ConexionODBC.CargoEventoLog(vlog, mensajelog)
            ActualizoGrilla()
            inicializoCampos()

        End If

    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim sql As String
        Dim resultado As MsgBoxResult
        sql = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & tcod.Text.Replace("'", "''") & "' "

        ' The product reference check runs before the edit-mode check, so it applies even when no
        ' row is selected.
        If Existe_DatoEnTabla(tcod.Text, "productos", "talle_id") = True Then
            MsgBox("El talle no puede ser eliminado ya que esta asociado a un producto", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        If vedicion = True Then
            ' Button2 makes No the default answer, so pressing Enter does not delete.
            resultado = MessageBox.Show("Esta seguro que desea eliminar el talle " & tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If resultado = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(sql) = True Then
                    class_ConexionODBC.CargoEventoLog(vlog, "Eliminacion de " & vlog & ": " & tdes.Text)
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

    ''' <summary>
    ''' Writes the grid column names and then each row, joined by semicolons, to a CSV file named
    ''' after vtitulo in the startup folder, then opens it.
    ''' </summary>
    Private Sub Exportar()
        Dim ubicacion As String
        Dim f, c As Object
        Dim Rows, Cols As Integer

        ' Verificar Grilla
        Rows = grilla.Rows.Count
        Cols = grilla.Columns.Count

        ' Ubicacion del archivo
        ubicacion = Application.StartupPath() & "\" & vtitulo & ".csv"

        ' Eliminamos el archivo
        ' Creamos la secuencia y le damos su estructura
        Dim secuencia As Stream = AbroArchivoExportacion(ubicacion)
        ' A Nothing stream ends the export before any writing.
        If secuencia Is Nothing Then Exit Sub
        ' Creamos el Escritor de Datos
        Dim escritor As New StreamWriter(secuencia, System.Text.Encoding.UTF8)

        '------------------------------------------------
        ' Escribimos las cabeceras para las columnas
        '------------------------------------------------
        Dim cabeceras = ""
        For f = 0 To Cols - 1
            cabeceras = cabeceras & grilla.Columns.Item(f).Name & ";"
        Next

        ' Mid drops the trailing separator, turning "id;descrip;" into "id;descrip".
        cabeceras = Mid(cabeceras, 1, cabeceras.ToString().Length - 1)

        escritor.WriteLine(cabeceras)

        cabeceras = Nothing

        '--------------------------------------------
        ' Escribimos los datos
        ' Escribimos Linea a Linea
        For f = 0 To Rows - 1
            Dim linea = ""
            ' Pasamos los datos por linea
            For c = 0 To Cols - 1
                ' Every cell value is passed through CampoCsv before it is joined.
                linea = linea & CampoCsv(grilla.Item(c, f).Value) & ";"
            Next

            linea = Mid(linea, 1, linea.ToString().Length - 1)

            ' Escribimos la linea removiendo el último
            ' carácter que es un punto y coma
            escritor.WriteLine(linea)

            linea = Nothing

        Next

        'Cerramos el Escritor
        escritor.Close()

        ' The file is already written and closed here, so a failure to open it only shows the
        ' error message.
        Try

            ' Abrimos el archivo en una aplicacion del sistema
            ' para los archivos con extension (csv)
            Process.Start(ubicacion)

        Catch ex As Exception
            ' Mostramos el error si hubiera algun problema
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub
End Class
