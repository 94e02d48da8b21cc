' A Windows form that lists, adds, edits and deletes rows of the negocios table through the shared
' ODBC connection in class_ConexionODBC. ActualizoGrilla fills the grid from the search text.
' Clicking a row copies it into the edit fields and sets vedicion, which makes Guardar build an
' UPDATE instead of an INSERT and lets deletion proceed. After a successful write the grid is
' reloaded and the fields are reset. The grid can also be exported to a CSV file, and the current
' row's id can be passed to the remote-enable dialog.
Imports Microsoft.Data.Odbc
Imports System.IO
Public Class Negocios_ABM
    ''' <summary>
    ''' True only after a grid row has been clicked; load and inicializoCampos set it back to False.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names carry surrounding spaces so they can be concatenated straight into
    ''' SQL text.
    ''' </summary>
    Dim vtabla As String = " negocios "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    ''' <summary>
    ''' Used as the window title, the label text and the base name of the exported CSV file.
    ''' </summary>
    Dim vtitulo As String = "ALTA DE NEGOCIO"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub
    Sub ActualizoGrilla()
        Dim comm As OdbcCommand
        Dim dr As OdbcDataReader
        ' Both placeholders get the same pattern, so a search for "ab" becomes "%ab%" and matches
        ' a row whose id or description contains ab.
        Dim vsql As String = "SELECT " + vcampo_id + "," + vcampo_desc + ", talonario,stock_env, stock_rec, stock_cont from " + vtabla + _
                             " WHERE " + vcampo_id + " like ? or " + vcampo_desc + " like ?  "
        ' ODBC binds ? placeholders by position, so the parameter names added below are not what
        ' links them.
        comm = New OdbcCommand(vsql, class_ConexionODBC.CONN)
        comm.Parameters.Add(New OdbcParameter("@bus1", "%" + tbus.Text + "%"))
        comm.Parameters.Add(New OdbcParameter("@bus2", "%" + tbus.Text + "%"))
        dr = comm.ExecuteReader
        grilla.Rows.Clear()
        Do While dr.Read
            ' The column order here must match the grid, because grilla_CellClick and Exportar
            ' read cells by index.
            grilla.Rows.Add(dr.GetString(0), dr.GetString(1), dr.GetString(2), dr.GetString(3), dr.GetString(4), dr.GetString(5))
        Loop
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        dr.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, fila).Value
        tdes.Text = grilla.Item(1, fila).Value
        tord.Text = grilla.Item(2, fila).Value
        ' The stock columns arrive as strings and become Booleans through VB's implicit
        ' conversion.
        cenv_stock.Checked = grilla.Item(3, fila).Value
        crec_stock.Checked = grilla.Item(4, fila).Value
        ccon_stock.Checked = grilla.Item(5, fila).Value
        ' The id is locked because the UPDATE's WHERE clause uses tcod.
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' Lets the SelectedRows(0) line pass silently when no row is selected.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        crec_stock.Checked = False
        cenv_stock.Checked = False
        ccon_stock.Checked = False
        vedicion = False
        ' The INSERT never includes the id column, so a new item leaves the code field empty and
        ' disabled.
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
        tdes.Enabled = True
    End Sub

    Private Function validar() As Boolean
        Dim vretorno As Boolean = True
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            vretorno = False
        ElseIf Not IsNumeric(tord.Text) Then
            MsgBox("Ingrese un Talonario", MsgBoxStyle.Critical, "ATENCION")
            tord.Text = "1"
            tord.Focus()
            vretorno = False
        ElseIf UCase(tdes.Text) = "SIN ESPECIFICAR" Then
            vretorno = False
        End If
        Return vretorno
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim query As String
        If Not validar() Then
            Exit Sub
        End If
        If Not vedicion Then
            ' Checkbox values are written as the text CStr gives them, and single quotes in the
            ' description are doubled.
            query = "INSERT INTO " + vtabla + "(" + vcampo_desc + ",talonario,stock_env, stock_rec, stock_cont) VALUES ('" + _
                    tdes.Text.Replace("'", "''") + "', " + tord.Text + "," + CStr(cenv_stock.Checked) + " ," + CStr(crec_stock.Checked) + "," + CStr(ccon_stock.Checked) + ")"
        Else
            query = "UPDATE " + vtabla + " SET " + vcampo_desc + "='" + tdes.Text.Replace("'", "''") + "', talonario=" + tord.Text + ", stock_env=" + CStr(cenv_stock.Checked) + _
                 ", stock_rec=" + CStr(crec_stock.Checked) + " ,stock_cont=" + CStr(ccon_stock.Checked) + "  WHERE " + vcampo_id + "= '" + tcod.Text.Replace("'", "''") + "'"
        End If
        ' Only on success are the grid reloaded and the fields cleared; on failure the entered
        ' values stay for another try.
        If class_ConexionODBC.ExecuteTransaction(query) Then
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim respuesta As MsgBoxResult
        ' Built before the checks but run only after confirmation.
        Dim query As String = "DELETE FROM " + vtabla + " WHERE " + vcampo_id + " = '" + tcod.Text.Replace("'", "''") + "' "
        If UCase(tdes.Text) = "SIN ESPECIFICAR" Then Exit Sub
        ' The lookup passes the description, not the id, together with factura and negocio.
        If Existe_DatoEnTabla(tdes.Text, "factura", "negocio") Then
            MsgBox("El Negocio NO puede ser eliminado ya que esta asociada a ventas", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If
        ' With no row clicked, nothing is deleted and no message appears.
        If vedicion Then
            respuesta = MessageBox.Show("Esta seguro que desea eliminar el item " + tdes.Text + "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If respuesta = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(query) Then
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
        Dim ruta As String
        Dim i, j
        Dim linea
        Dim fila = grilla.Rows.Count
        Dim columna = grilla.Columns.Count
        ' The file is placed in the application's startup folder under the form title.
        ruta = Application.StartupPath + "\" + vtitulo + ".csv"
        Dim flujo As Stream = AbroArchivoExportacion(ruta)
        If flujo Is Nothing Then Exit Sub
        Dim writer As New StreamWriter(flujo, System.Text.Encoding.UTF8)

        linea = ""
        For j = 0 To columna - 1
            linea = linea & grilla.Columns.Item(j).Name & ";"
        Next
        ' Mid drops the trailing separator, so "id;descrip;" becomes "id;descrip".
        linea = Mid(linea, 1, linea.ToString.Length - 1)
        writer.WriteLine(linea)
        ' Resetting to Nothing works because & treats Nothing as an empty string on the next row.
        linea = Nothing

        For i = 0 To fila - 1
            For j = 0 To columna - 1
                linea = linea & CampoCsv(grilla.Item(j, i).Value) & ";"
            Next
            linea = Mid(linea, 1, linea.ToString.Length - 1)
            writer.WriteLine(linea)
            linea = Nothing
        Next
        writer.Close()

        Try
            ' Opens the CSV with whatever program the shell associates with it.
            System.Diagnostics.Process.Start(ruta)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub menuRemoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuRemoto.Click
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = grilla.CurrentRow.Index
        ' The id goes into a field on the dialog's default instance before it is shown modally.
        Negocios_HABILITA_REMOTO.vNegocioID = grilla.Item(0, fila).Value
        Negocios_HABILITA_REMOTO.ShowDialog()
        Negocios_HABILITA_REMOTO.Dispose()
    End Sub

End Class
