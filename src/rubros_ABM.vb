' A Windows form for maintaining the rubros table. It lists rows whose id or description contains
' the search text, loads a clicked row into the edit fields, and inserts, updates or deletes rows
' through the shared ODBC connection, logging each change. The vedicion flag decides between
' insert and update and gates deletion. A grid click sets it, and inicializoCampos clears it after
' each successful write, which also refreshes the grid. The grid can also be exported to CSV, and
' a subrubro dialog can be opened for the loaded row.
Imports System.IO
Imports Microsoft.Data.Odbc


Public Class rubros_ABM
    ''' <summary>
    ''' True once a grid row has been loaded into the fields. Saving then runs an UPDATE keyed on
    ''' tcod, and EliminarItem deletes only while it is true.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names carry surrounding spaces so they can be concatenated directly into
    ''' SQL text without extra separators.
    ''' </summary>
    Dim vtabla As String = " rubros "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "Ingreso de Rubros"
    Dim vlog As String = "Rubros"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
        ' The remote code box is shown only when com_sincroniza equals 1.
        tcorRem.Visible = IIf(inicioCentral.com_sincroniza = 1, True, False)

    End Sub

    Sub ActualizoGrilla()
        ' Both placeholders receive the same pattern, so a row matches when either its id or its
        ' description contains the search text. An empty search box gives "%%", which lists every
        ' row.
        Dim sql = "SELECT " & vcampo_id & "," & vcampo_desc & ",cod_remoto from " & vtabla & " WHERE " & vcampo_id & " like ? or " & vcampo_desc & " like ?  "
        Dim com As OdbcCommand = New OdbcCommand(sql, class_ConexionODBC.CONN)
        com.Parameters.Add(New OdbcParameter("@busqueda1", "%" & tbus.Text & "%"))
        com.Parameters.Add(New OdbcParameter("@busqueda2", "%" & tbus.Text & "%"))
        Dim lect As OdbcDataReader = com.ExecuteReader
        Try
            ' Clearing happens inside the Try so the reader is still closed if clearing or reading
            ' throws.
            grilla.Rows.Clear()

            While lect.Read
                grilla.Rows.Add(lect.GetString(0), lect.GetString(1), lect.GetString(2))
            End While
            litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        Finally
            lect.Close()
        End Try
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick

        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = grilla.CurrentRow.Index

        ' Cell values are copied into the edit boxes, and tcod is disabled so the key of the row
        ' being edited stays fixed.
        tcod.Text = grilla.Item(0, i).Value
        tdes.Text = grilla.Item(1, i).Value
        tcorRem.Text = grilla.Item(2, i).Value
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click

        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' Errors are ignored so the last line passes silently when no grid row is selected and
        ' SelectedRows(0) does not exist.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        tcorRem.Text = ""
        vedicion = False
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False

    End Sub

    Private Function validar() As Boolean

        ' Starts as True, and only an empty description makes it False. An empty remote code is
        ' set to "0" and still passes.
        validar = True

        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
        ElseIf tcorRem.Text = "" Then
            tcorRem.Text = "0"
        End If
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim sql, log As String
        If Not validar() Then Exit Sub
        If Not vedicion Then
            ' No id is written on insert, only the description and the remote code. Single quotes
            ' inside the values are doubled to fit the quoted literals.
            sql = "INSERT INTO " & vtabla & "(" & vcampo_desc & ",cod_remoto) VALUES ('" & Replace(tdes.Text, "'", "''") & "','" & Replace(tcorRem.Text, "'", "''") & "' )"
            log = "Alta de " & vlog & ": " & tdes.Text
        Else
            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & Replace(tdes.Text, "'", "''") & "', cod_remoto='" & Replace(tcorRem.Text, "'", "''") & "' WHERE " & vcampo_id & "= '" & Replace(tcod.Text, "'", "''") & "'"
            log = "Modificacion de " & vlog & ": " & tdes.Text
        End If

        ' The log entry, grid refresh and field reset run only when ExecuteTransaction returns
        ' True. Otherwise the fields keep their values.
        If class_ConexionODBC.ExecuteTransaction(sql) Then
            class_ConexionODBC.CargoEventoLog(vlog, log)
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()

        Dim sql, log As String
        Dim resp As MsgBoxResult
        ' The statement is built first but runs only after both dependency checks pass and the
        ' user confirms.
        sql = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Replace(tcod.Text, "'", "''") & "' "

        ' Subrubros are checked before productos, and a match in either stops the deletion with a
        ' message.
        If Existe_DatoEnTabla(tcod.Text, "subrubros", "rubro_id") Then
            MsgBox("Primero elimine los subrubros asociados.", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        ElseIf Existe_DatoEnTabla(tcod.Text, "productos", "rubro_id") Then
            MsgBox("El rubro no puede ser eliminado ya que esta asociado a productos", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        ' With no row loaded, nothing happens and no message is shown.
        If vedicion Then
            resp = MessageBox.Show("Esta seguro que desea eliminar el rubro " & tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If resp = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(sql) Then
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

    Private Sub MenuContextualEliminarGrilla_Click(sender As Object, e As EventArgs) Handles MenuContextualEliminarGrilla.Click
        EliminarItem()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()

        Dim fila As Integer = grilla.Rows.Count
        Dim columna As Integer = grilla.Columns.Count
        ' The file is written to the startup folder and named after the title, for example
        ' "Ingreso de Rubros.csv".
        Dim ruta As String = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim s As System.IO.Stream = AbroArchivoExportacion(ruta)
        If s Is Nothing Then Exit Sub
        Dim escritor As System.IO.StreamWriter = New System.IO.StreamWriter(s, System.Text.Encoding.UTF8)
        Dim linea As String = ""
        For i As Integer = 0 To columna - 1
            linea = linea & grilla.Columns(i).Name & ";"
        Next
        ' Removes the trailing separator, so "id;descrip;cod_remoto;" becomes
        ' "id;descrip;cod_remoto".
        linea = Mid(linea, 1, linea.ToString.Length - 1)
        escritor.WriteLine(linea)
        ' The line is reset between rows. VB concatenation treats Nothing as an empty string.
        linea = Nothing
        For i As Integer = 0 To fila - 1
            For x As Integer = 0 To columna - 1
                linea = linea & CampoCsv(grilla.Item(x, i).Value) & ";"
            Next
            linea = Mid(linea, 1, linea.ToString.Length - 1)
            escritor.WriteLine(linea)
            linea = Nothing
        Next
        escritor.Close()
        Try
            ' Opens the written file with its associated application. A failure here only shows a
            ' message, and the file stays written.
            Process.Start(ruta)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub


    Private Sub AgregarSubRubroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarSubRubroToolStripMenuItem.Click

        ' Hands the loaded id and description to the subrubro form's default instance before
        ' showing it modally. The form is disposed when it closes.
        SUB_Rubros_ABM.vrub_id = tcod.Text
        SUB_Rubros_ABM.lrubro.Text = tdes.Text

        SUB_Rubros_ABM.ShowDialog()
        SUB_Rubros_ABM.Dispose()
    End Sub

End Class
