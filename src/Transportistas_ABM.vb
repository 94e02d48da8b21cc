' Lists, searches, adds, edits and deletes carrier rows in an ODBC table, and can export the grid
' to a CSV file or open a report of the clients linked to a carrier. The load handler and every
' successful save or delete refill the grid through ActualizoGrilla. A grid click copies a row
' into the text boxes and turns on edit mode. The flag vedicion, shared across handlers, decides
' whether Guardar runs an INSERT or an UPDATE and whether Eliminar may delete. After each
' successful write, a log entry is recorded, the grid is reloaded and the fields are cleared.
Imports Microsoft.Data.Odbc
Imports System.Windows.Forms
Imports System.IO

Public Class Transportistas_ABM


    ''' <summary>
    ''' The click handler sets this to True and inicializoCampos sets it back to False; Guardar and
    ''' EliminarItem branch on it.
    ''' </summary>
    Dim vedicion As Boolean 'indica si esta en modo EDICION , en False significa que esta en modo NUEVO
    ''' <summary>
    ''' Table and column names carry surrounding spaces so they can be joined straight into SQL text
    ''' without extra separators.
    ''' </summary>
    Dim vtabla As String = " transportista "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " nomyape "
    Dim vcampo_valor As String = " documento "
    Dim vtitulo As String = "ALTA de TRANSPORTISTAS"


    Dim vlog As String = "Transportistas"

    Private Sub TRANSPORTISTAS_ABM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
        tcod.Enabled = False
    End Sub
    Public Sub ActualizoGrilla()
        Dim comm As OdbcCommand
        Dim reader As OdbcDataReader
        Dim strsql As String

        ' The same search text is matched against both id and name; an empty search box gives
        ' "%%", which lists every row whose id or name is not null. For example, "ana" becomes
        ' "%ana%".
        strsql = "SELECT " + vcampo_id + "," + vcampo_desc + "," + vcampo_valor + " from " + vtabla + " WHERE " + vcampo_id + " like ? or " + vcampo_desc + " like ?  "
        comm = New OdbcCommand(strsql, class_ConexionODBC.CONN)
        comm.Parameters.Add(New OdbcParameter("@bus1", "%" + tbus.Text + "%"))
        comm.Parameters.Add(New OdbcParameter("@bus2", "%" + tbus.Text + "%"))
        reader = comm.ExecuteReader()
        Try
            grilla.Rows.Clear()
            While reader.Read
                ' Grid columns are filled in the order id, name, document, and the other handlers
                ' read them back by index 0, 1 and 2.
                grilla.Rows.Add(reader.GetString(0), reader.GetString(1), reader.GetString(2))
            End While
            litems.Text = "Cantidad de Transportistas: " & grilla.RowCount
        Finally
            reader.Close()
        End Try

    End Sub
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim fila As Integer
        fila = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, fila).Value
        tdes.Text = grilla.Item(1, fila).Value
        ' Decimal points are shown as commas, the same swap the tval KeyPress handler makes while
        ' typing.
        tval.Text = Replace(grilla.Item(2, fila).Value, ".", ",")

        ' The id comes from the table and is never typed; in edit mode it becomes the key for
        ' UPDATE and DELETE.
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub
    Private Sub inicializoCampos()
        ' Resume Next lets the deselect on the last line pass silently when no row is selected,
        ' because SelectedRows.Item(0) raises an error on an empty collection.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        tval.Text = ""
        vedicion = False
        tcod.Enabled = False
        grilla.SelectedRows.Item(0).Selected = False

    End Sub
    Private Function validar() As Boolean
        Dim bRet As Boolean
        bRet = True

        If tdes.Text = "" Then
            MsgBox("El Campo Nombre y Apellido no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Return False
        End If

        Return bRet
    End Function
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then
            Exit Sub
        End If

        Dim strsql As String
        Dim strlog As String
        Dim vok As Boolean
        If vedicion = False Then
            ' The id column is left out, so the table fills it in for new rows.
            strsql = "INSERT INTO " + vtabla + "(" + vcampo_desc + "," + vcampo_valor + ") VALUES (?, ? )"
            strlog = "Alta de " + vlog + ": " + tdes.Text
            vok = EjecutarComando(strsql, tdes.Text, Convertir(tval.Text))
        Else
            strsql = "UPDATE " + vtabla + " SET " + vcampo_desc + "= ? ," + vcampo_valor + "= ? WHERE " + vcampo_id + "= ?"
            strlog = "Modificacion de " + vlog + ": " + tdes.Text
            ' The argument order must match the placeholders: name, value, then the id for the
            ' WHERE.
            vok = EjecutarComando(strsql, tdes.Text, Convertir(tval.Text), tcod.Text)
        End If

        ' A failed command has already shown its error inside EjecutarComando, so the log, the
        ' refresh and the clearing are skipped.
        If vok Then
            class_ConexionODBC.CargoEventoLog(vlog, strlog)
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuBuscar.Click

        ActualizoGrilla()
    End Sub
    Private Sub EliminarItem()
        Dim Rta As MsgBoxResult
        Dim strsql As String
        strsql = "DELETE FROM " + vtabla + " WHERE " + vcampo_id + " = ? "
        ' The link to clients is checked by carrier name in clientes.transp_des, not by id. The
        ' check runs before the edit-mode test, so it also fires when no row has been picked.
        If Existe_DatoEnTabla(tdes.Text, "clientes", "transp_des") = True Then
            MsgBox("El Transportista que desea eliminar esta asociado a un cliente.", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If
        If vedicion = True Then
            ' The second button (No) is the default, so pressing Enter does not delete the row.
            Rta = MessageBox.Show("Esta seguro que desea eliminar el Transportista " + tdes.Text + "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If Rta = MsgBoxResult.Yes Then
                If EjecutarComando(strsql, tcod.Text) Then
                    class_ConexionODBC.CargoEventoLog(vlog, "Eliminacion de " + vlog + ": " + tdes.Text)
                    ActualizoGrilla()
                    inicializoCampos()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' ODBC binds "?" markers by position, so values are added in the order given and the parameter
    ''' name plays no part. The method returns False after showing the exception text, and callers
    ''' use that result to skip their follow-up steps.
    ''' </summary>
    Private Function EjecutarComando(ByVal strsql As String, ByVal ParamArray valores() As Object) As Boolean
        Dim comm As New OdbcCommand(strsql, class_ConexionODBC.CONN)
        For Each valor As Object In valores
            comm.Parameters.Add(New OdbcParameter("?", valor))
        Next
        Try
            comm.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Return False
        End Try
    End Function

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


        Dim archivo As String
        Dim i As Object
        Dim cotxfila As Object
        Dim cantcolumnas As Integer
        Dim cantfilas As Integer
        cantfilas = Me.grilla.Rows.Count
        cantcolumnas = Me.grilla.Columns.Count

        ' The file is written to the application folder and named after the form title, so each
        ' export replaces the previous one.
        archivo = Application.StartupPath + "\" & vtitulo & ".csv"


        Dim myStream As Stream = AbroArchivoExportacion(archivo)
        If myStream Is Nothing Then Exit Sub

        Dim sw As New StreamWriter(myStream, System.Text.Encoding.UTF8)

        'GRABO EL TITULO DE COLUMNAS
        cotxfila = ""
        For i = 0 To cantcolumnas - 1
            ' Column Names, not header texts, make up the first CSV line, separated by semicolons.
            cotxfila = cotxfila & Me.grilla.Columns.Item(i).Name & ";"
        Next

        ' Drops the trailing ";" left by the loop, e.g. "a;b;c;" becomes "a;b;c".
        cotxfila = Mid(cotxfila, 1, cotxfila.ToString.Length - 1)
        sw.WriteLine(cotxfila)
        cotxfila = Nothing

        'GRABO LAS FILAS
        Dim y As Object
        For y = 0 To cantfilas - 1
            For i = 0 To cantcolumnas - 1
                ' Setting cotxfila to Nothing after each line acts as an empty string here,
                ' because VB treats Nothing as "" in concatenation.
                cotxfila = cotxfila & CampoCsv(Me.grilla.Item(i, y).Value) & ";"
            Next
            cotxfila = Mid(cotxfila, 1, cotxfila.ToString.Length - 1)
            sw.WriteLine(cotxfila)
            cotxfila = Nothing
        Next

        sw.Close()

        Try
            ' The CSV opens in whatever program the shell associates with the file type; a failure
            ' is only reported.
            System.Diagnostics.Process.Start(archivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try


    End Sub


    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tval.KeyPress
        If e.KeyChar = "." Then
            e.Handled = True
            ' The typed "." is swallowed and a "," is sent in its place, which keeps the comma
            ' form used when a row is loaded.
            System.Windows.Forms.SendKeys.Send(",")
        End If

    End Sub

    Private Sub VerClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerClientesToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim sql As String
        Dim titulo As String

        ' Single quotes in the name are doubled so a name such as O'Neil stays inside the SQL
        ' string literal. Clients are matched on the text in the grid's name column of the current
        ' row.
        sql = "SELECT * FROM clientes where transp_des = '" + Replace(grilla.Item(1, grilla.CurrentRow.Index).Value, "'", "''") + "' "
        titulo = "Clientes asociados al Transportista: " + grilla.Item(1, grilla.CurrentRow.Index).Value
        CrystalReport.AbroReporte_CLIENTES_POR_VENDEDOR(sql, titulo)
        CrystalReport.Show()

    End Sub
End Class
