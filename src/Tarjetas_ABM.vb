' Lists, adds, edits, deletes and exports rows of the tarjetas table through the ODBC connection
' held by class_ConexionODBC. ActualizoGrilla refills the grid from a search on tbus. Clicking a
' row copies its id and description into tcod and tdes and sets vedicion, which makes Guardar run
' an UPDATE instead of an INSERT and lets Eliminar act. After a successful save or delete, the
' change is logged, the grid is reloaded and the fields are cleared, which resets vedicion. Export
' writes the grid to a semicolon-separated file and opens it.
Imports Microsoft.Data.Odbc

Public Class Tarjetas_ABM
    ''' <summary>
    ''' True only while a grid row is loaded into the fields; inicializoCampos and form load set it
    ''' back to False.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' The table and column names carry surrounding spaces so they can be concatenated straight
    ''' into SQL text.
    ''' </summary>
    Dim vtabla As String = " tarjetas "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "ALTA DE TARJETAS"
    Dim vlog As String = "Alta Tarjetas"
    Public vrub_id As Integer

    Private Sub SUB_Rubros_ABM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 27 is Escape, so pressing Escape closes the form.
        If Asc(e.KeyChar) = 27 Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()

        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub

    Sub ActualizoGrilla()
        Dim sqq As String
        Dim cmd As OdbcCommand
        Dim dr As OdbcDataReader
        ' Both placeholders get the same pattern, so a row matches when either its id or its
        ' description contains the search text; for example, tbus "VI" gives "%VI%", and an empty
        ' box gives "%%".
        sqq = "SELECT " + vcampo_id + "," + vcampo_desc + " from " + vtabla + " WHERE  (" + vcampo_id + " like ? or " + vcampo_desc + " like ?)  "
        cmd = New OdbcCommand(sqq, class_ConexionODBC.CONN)
        cmd.Parameters.Add(New OdbcParameter("@p1", "%" & tbus.Text & "%"))
        cmd.Parameters.Add(New OdbcParameter("@p2", "%" & tbus.Text & "%"))

        ' The reader is opened before the Try, so the Finally closes it whether or not filling the
        ' grid fails.
        dr = cmd.ExecuteReader
        Try
            grilla.Rows.Clear()

            While dr.Read
                grilla.Rows.Add(dr.GetString(0), dr.GetString(1))
            End While

            litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount

        Finally
            dr.Close()
        End Try
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        Dim Nfila As Integer
        If grilla.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Nfila = grilla.CurrentRow.Index

        ' The id goes into a disabled box so it cannot be changed, because UPDATE and DELETE use
        ' it in their WHERE clause.
        tcod.Text = grilla.Item(0, Nfila).Value
        tdes.Text = grilla.Item(1, Nfila).Value

        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' Lets the last line pass silently when no row is selected, since SelectedRows(0) would
        ' otherwise throw.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        vedicion = False
        ' tcod stays disabled for new records too; the INSERT omits the id column, so the database
        ' supplies it.
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub

    Private Function validar() As Boolean
        Dim retorno As Boolean
        retorno = True
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            retorno = False
        End If
        Return retorno
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim cmdtext As String
        Dim vlog2 As String
        If Not validar() Then
            Exit Sub
        End If

        If vedicion = False Then
            ' Doubling single quotes keeps a quote typed in the description inside the SQL string
            ' literal.
            cmdtext = "INSERT INTO " + vtabla + "(" + vcampo_desc + ") VALUES ('" + tdes.Text.Replace("'", "''") + "' )"
            vlog2 = "Alta de " + vlog + ": " + tdes.Text
        Else
            cmdtext = "UPDATE " + vtabla + " SET " + vcampo_desc + "='" + tdes.Text.Replace("'", "''") + "'  WHERE " + vcampo_id + "= '" + tcod.Text.Replace("'", "''") + "'"
            vlog2 = "Modificacion de " + vlog + ": " + tdes.Text
        End If

        ' Logging, reload and reset happen only on success; otherwise the fields keep their values
        ' so the user can retry.
        If class_ConexionODBC.ExecuteTransaction(cmdtext) = True Then
            class_ConexionODBC.CargoEventoLog(vlog, vlog2)
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim cmdtext As String
        Dim opcion As MsgBoxResult

        cmdtext = "DELETE FROM " + vtabla + " WHERE " + vcampo_id + " = '" + tcod.Text.Replace("'", "''") + "' "

        ' Without a loaded row there is nothing to delete, so the routine returns.
        If vedicion = True Then
            ' The second button (No) is the default, so pressing Enter does not delete.
            opcion = MessageBox.Show("Esta seguro que desea eliminar la tarjeta " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If opcion = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(cmdtext) = True Then
                    class_ConexionODBC.CargoEventoLog(vlog, "Eliminacion de " + vlog + ": " + tdes.Text)
                    ActualizoGrilla()
                    inicializoCampos()
                End If
            End If
        Else
            Exit Sub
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
        Dim filas, columnas As Integer
        Dim i, j
        Dim texto
        filas = grilla.Rows.Count
        columnas = grilla.Columns.Count
        ' The file is named after the form title and saved in the startup folder, e.g. "ALTA DE
        ' TARJETAS.csv".
        Dim a As String = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim str As System.IO.Stream = AbroArchivoExportacion(a)
        ' A Nothing stream ends the export before anything is written.
        If str Is Nothing Then Exit Sub
        Dim sw As New System.IO.StreamWriter(str, System.Text.Encoding.UTF8)
        texto = ""
        'Titulos
        For i = 0 To columnas - 1
            texto = texto & grilla.Columns.Item(i).Name & ";"
        Next
        ' Mid drops the trailing separator: "id;descrip;" becomes "id;descrip".
        texto = Mid(texto, 1, texto.ToString.Length - 1)
        sw.WriteLine(texto)
        ' Setting texto to Nothing starts the next line empty, because & treats Nothing as an
        ' empty string.
        texto = Nothing
        For j = 0 To filas - 1
            For i = 0 To columnas - 1
                texto = texto & CampoCsv(grilla.Item(i, j).Value) & ";"
            Next
            texto = Mid(texto, 1, texto.ToString.Length - 1)
            sw.WriteLine(texto)
            texto = Nothing
        Next

        sw.Close()
        Try
            ' Opens the written file; any failure is shown in a message box instead of being
            ' raised.
            System.Diagnostics.Process.Start(a)
        Catch ep As Exception
            MsgBox(ep.Message(), MsgBoxStyle.Critical, ep.Source)
        End Try
    End Sub
End Class
