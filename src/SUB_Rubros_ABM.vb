' Maintains the subrubros that belong to one parent rubro, given by vrub_id, through the shared
' ODBC connection. The grid lists the matching rows, and clicking a row copies it into the edit
' boxes. Saving then inserts or updates depending on vedicion, and deleting first checks productos
' for references. The vedicion flag is set by a grid click and cleared by inicializoCampos.
' vrub_id must be assigned before the form loads, because Load already queries with it. After each
' successful write the form logs the event, reloads the grid and clears the fields.
Imports System.IO
Imports System.Text
Imports Microsoft.Data.Odbc

Public Class SUB_Rubros_ABM
    ''' <summary>
    ''' True only after a grid row has been loaded into the fields. It makes Guardar run an UPDATE
    ''' instead of an INSERT, and it is required for EliminarItem to delete.
    ''' </summary>
    Dim vedicion As Boolean
    ' VARIABLES PARA C/ABM A CONFIGURAR. AYUDA PARA CONFIGURACION
    ' 1- Inicializar variables "vtabla", "vcampo_id" ,"vcampo_desc", "vtitulo", "vlog"
    ' 2- Cambiar Nombres del Formulario
    ' 3- Configurar Grilla, en base al Nuemero de Columnas que tenga

    Dim vtabla As String = " subrubros "
    ''' <summary>
    ''' The table and field names carry surrounding spaces so they can be concatenated straight into
    ''' SQL text without extra separators.
    ''' </summary>
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "Ingreso de SUB Rubros"
    Dim vlog As String = "Sub_Rubros"
    ''' <summary>
    ''' Parent rubro id, set by the calling code. It filters the listing and is stored with every
    ''' new subrubro.
    ''' </summary>
    Public vrub_id As Integer

    Private Sub SUB_Rubros_ABM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the key as handled stops any further processing of the Escape press before the
        ' form closes.
        If Asc(e.KeyChar) = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()

        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
        'verifico si esta integrada con central
        tcorRem.Visible = IIf(inicioCentral.com_sincroniza = 1, True, False)
    End Sub


    Sub ActualizoGrilla()
        Dim cad As String
        Dim reader As OdbcDataReader

        ' The search text is matched with LIKE against both the id and the description. An empty
        ' box becomes "%%", which lists every subrubro of the rubro.
        cad = "SELECT " & vcampo_id & "," & vcampo_desc & ",cod_remoto" & " from " & vtabla & " WHERE rubro_id= ?" & _
              " AND (" & vcampo_id & " like ?" & _
                " or " & vcampo_desc & " like ?)  "

        Dim cmd As New OdbcCommand(cad, class_ConexionODBC.CONN)
        ' ODBC parameters are positional, so they must be added in the same order as the ? marks
        ' in the query.
        cmd.Parameters.Add(New OdbcParameter("@rubro_id", CStr(vrub_id)))
        cmd.Parameters.Add(New OdbcParameter("@bus_id", "%" & tbus.Text & "%"))
        cmd.Parameters.Add(New OdbcParameter("@bus_desc", "%" & tbus.Text & "%"))
        reader = cmd.ExecuteReader()
        Try
            grilla.Rows.Clear()
            Do While reader.Read()
                ' Every column is read as a string, which assumes the three values come back as
                ' non-null text.
                grilla.Rows.Add(reader.GetString(0), reader.GetString(1), reader.GetString(2))

            Loop

            litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        Finally
            reader.Close()
        End Try
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        Dim fila As Integer

        ' Clicking while no current row exists leaves the fields unchanged.
        If grilla.CurrentRow Is Nothing Then Exit Sub
        fila = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, fila).Value
        tdes.Text = grilla.Item(1, fila).Value
        tcorRem.Text = grilla.Item(2, fila).Value

        ' The code is locked because it becomes the key in the UPDATE and DELETE WHERE clauses.
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        tcorRem.Text = ""
        vedicion = False
        ' The code stays locked for new items too, since the INSERT never sends an id.
        tcod.Enabled = False
        grilla.SelectedRows.Item(0).Selected = False

    End Sub

    Private Function validar() As Boolean
        validar = True
        ' The description is the only field checked; the remote code may be empty.
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
            Exit Function
        End If

    End Function

    Private Function EjecutoComando(ByVal cmd As OdbcCommand) As Boolean
        Try
            cmd.ExecuteNonQuery()
            Return True
        Catch myException As Exception
            ' The error is shown to the user and False is returned, so callers skip logging and
            ' refreshing.
            MsgBox(myException.Message, MsgBoxStyle.Critical, myException.Source)
            Return False
        End Try
    End Function

    Private Sub menuGuardar_Click(sender As System.Object, e As System.EventArgs) Handles menuGuardar.Click
        Dim qry As String
        Dim log As String
        Dim cmd As OdbcCommand

        If Not validar() Then
            Exit Sub
        End If

        'Si es Nuevo Item, Hace un INSERT
        If Not vedicion Then
            ' A new row gets its parent from vrub_id rather than from any field on screen.
            qry = "INSERT INTO " & vtabla & "(" & vcampo_desc & ", rubro_id,cod_remoto) VALUES (?, ?, ? )"
            cmd = New OdbcCommand(qry, class_ConexionODBC.CONN)
            cmd.Parameters.Add(New OdbcParameter("@descrip", tdes.Text))
            cmd.Parameters.Add(New OdbcParameter("@rubro_id", CStr(vrub_id)))
            cmd.Parameters.Add(New OdbcParameter("@cod_remoto", tcorRem.Text))
            log = "Alta de " & vlog & ": " & tdes.Text
        Else
            ' The update changes only the description and the remote code, matched by the id in
            ' tcod.
            qry = "UPDATE " & vtabla & " SET " & vcampo_desc & "= ?, cod_remoto= ?" & _
                    " WHERE " & vcampo_id & "= ?"
            cmd = New OdbcCommand(qry, class_ConexionODBC.CONN)
            cmd.Parameters.Add(New OdbcParameter("@descrip", tdes.Text))
            cmd.Parameters.Add(New OdbcParameter("@cod_remoto", tcorRem.Text))
            cmd.Parameters.Add(New OdbcParameter("@id", tcod.Text))
            log = "Modificacion de " & vlog & ": " & tdes.Text
        End If

        ' The log, grid reload and field reset happen only if the command succeeded, so a failed
        ' save keeps the typed values.
        If EjecutoComando(cmd) Then
            class_ConexionODBC.CargoEventoLog(vlog, log)
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub


    Private Sub menuBuscar_Click(sender As System.Object, e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub


    Private Sub EliminarItem()

        Dim respuesta As MsgBoxResult
        Dim cad, log As String

        cad = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = ? "

        ' This reference check runs before the vedicion test, so it uses whatever is in tcod, even
        ' an empty code.
        If LIBRERIAS.Existe_DatoEnTabla(tcod.Text, "productos", "subrubro_id") Then
            MsgBox("El subrubro no puede ser eliminado ya que esta asociado a productos", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        If vedicion Then

            ' The default button is the second one (No), so pressing Enter does not delete.
            respuesta = MessageBox.Show("Esta seguro que desea eliminar el Subrubro " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If respuesta = MsgBoxResult.Yes Then
                Dim cmd As New OdbcCommand(cad, class_ConexionODBC.CONN)
                cmd.Parameters.Add(New OdbcParameter("@id", tcod.Text))
                If EjecutoComando(cmd) Then
                    log = "Eliminacion de " & vlog & ": " & tdes.Text

                    class_ConexionODBC.CargoEventoLog(vlog, log)
                    ActualizoGrilla()
                    inicializoCampos()
                End If

            End If
        End If
    End Sub
    Private Sub menuEliminar_Click(sender As System.Object, e As System.EventArgs) Handles menuEliminar.Click
        EliminarItem()
    End Sub


    Private Sub MenuContextualEliminarGrilla_Click(sender As System.Object, e As System.EventArgs) Handles MenuContextualEliminarGrilla.Click
        EliminarItem()
    End Sub

    Private Sub menuExportar_Click(sender As System.Object, e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()
        'Exporta el Datagrid a un archivo .csv

        Dim depurador As String
        Dim fila, Columna As Object
        Dim filas, Columnas As Integer

        filas = grilla.Rows.Count
        Columnas = grilla.Columns.Count


        ' The export is written to the startup folder, with the form title as the file name, for
        ' example "Ingreso de SUB Rubros.csv".
        depurador = Application.StartupPath & "\" & vtitulo & ".csv"
        'se borra el archivo si ya existe
        Dim stream As Stream = AbroArchivoExportacion(depurador)
        ' A Nothing stream means the file could not be opened, and the export is abandoned.
        If stream Is Nothing Then Exit Sub

        Dim variable As Object
        Dim streamWriter As StreamWriter
        streamWriter = New StreamWriter(stream, System.Text.Encoding.UTF8)


        variable = ""

        For Columna = 0 To Columnas - 1
            ' The header uses each column's Name, not its header text.
            variable = variable & grilla.Columns.Item(Columna).Name & ";"
        Next

        ' Mid drops the trailing separator, so "id;descrip;cod_remoto;" becomes
        ' "id;descrip;cod_remoto".
        variable = Mid(variable, 1, variable.ToString.Length - 1)
        streamWriter.WriteLine(variable)
        ' Resetting to Nothing works because concatenating Nothing in VB treats it as an empty
        ' string.
        variable = Nothing

        For fila = 0 To filas - 1
            For Columna = 0 To Columnas - 1
                ' Each cell value goes through CampoCsv before it is joined with semicolons.
                variable = variable & CampoCsv(grilla.Item(Columna, fila).Value) & ";"
            Next

            variable = Mid(variable, 1, variable.ToString.Length - 1)
            streamWriter.WriteLine(variable)
            variable = Nothing

        Next

        ' Closing the writer flushes the buffered text before the file is opened.
        streamWriter.Close()

        Try
            ' Opens the CSV with the program associated with that file type.
            Process.Start(depurador)
        Catch myException As Exception
            MsgBox(myException.Message, MsgBoxStyle.Critical, myException.Source)
        End Try

    End Sub

    Private Sub AgregarSubToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AgregarSubToolStripMenuItem.Click
        ' The selected subrubro's code becomes the parent id of the next-level form, which is
        ' shown modally through its default instance and then disposed.
        SUB_Rubros_3_ABM.vrub_id = tcod.Text
        SUB_Rubros_3_ABM.lrubro.Text = tdes.Text
        SUB_Rubros_3_ABM.ShowDialog()
        SUB_Rubros_3_ABM.Dispose()

    End Sub
End Class
