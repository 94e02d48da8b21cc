Imports Microsoft.Data.Odbc
Public Class Marcas_ABM
    ''' <summary>
    ''' False makes Save insert a new brand and True makes it update the row whose id is in tcod; a
    ''' grid click sets it, and loading and inicializoCampos clear it.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' The table and column names carry surrounding spaces, so they can be joined straight into SQL
    ''' text with no separators added.
    ''' </summary>
    Dim vtabla As String = " marcas "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    ''' <summary>
    ''' The title is used for the window caption, the header label and the export file name.
    ''' </summary>
    Dim vtitulo As String = "Ingreso de Marcas"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub
    Public Sub ActualizoGrilla()
        Dim sqlg As String

        ' Both placeholders get the same pattern, so a row matches when either its id or its
        ' description contains the search text; ODBC markers are positional, so the order in which
        ' parameters are added matters, not their names.
        sqlg = "SELECT " & vcampo_id & "," & vcampo_desc & " from " & vtabla & " WHERE " & vcampo_id & " like ? or " & vcampo_desc & " like ?  "
        Dim ocmdg As OdbcCommand = New OdbcCommand(sqlg, class_ConexionODBC.CONN)
        ocmdg.Parameters.Add(New OdbcParameter("@bus_id", OdbcType.VarChar)).Value = "%" & tbus.Text & "%"
        ocmdg.Parameters.Add(New OdbcParameter("@bus_desc", OdbcType.VarChar)).Value = "%" & tbus.Text & "%"
        Dim drg As OdbcDataReader = ocmdg.ExecuteReader()  'Los datos obtenidos los guardo en el DataReader
        ' The grid is cleared only after the query has run, so the item count below shows just the
        ' filtered rows.
        grilla.Rows.Clear()
        Do While drg.Read()
            grilla.Rows.Add(drg.GetString(0), drg.GetString(1))
        Loop
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        drg.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        ' The guard stops the handler when no row is current.
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim vfila As Integer = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, vfila).Value
        tdes.Text = grilla.Item(1, vfila).Value

        ' The id box is locked because it names the row that Save and Delete act on, and vedicion
        ' switches Save to update mode.
        tcod.Enabled = False
        vedicion = True

    End Sub
    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' Errors are ignored so that the last line, where SelectedRows(0) fails when nothing is
        ' selected, cannot stop the reset.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        vedicion = False
        ' The id box stays locked for new entries too, since the insert supplies only the
        ' description.
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub
    Private Function validar() As Boolean
        ' The result is True unless the description is empty; text made only of spaces still
        ' passes.
        validar = True
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
        End If
    End Function
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim sql As String
        Dim vdescrip As String = ""

        If Not validar() Then Exit Sub

        If Not vedicion Then
            ' Single quotes are doubled so the text fits inside an SQL string literal, for example
            ' O'Neil becomes O''Neil.
            sql = "INSERT INTO " & vtabla & "(" & vcampo_desc & ") VALUES ('" & Replace(tdes.Text, "'", "''") & "' )"
            vdescrip = "Alta de Marca: " & tdes.Text
        Else
            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & Replace(tdes.Text, "'", "''") & "' WHERE " & vcampo_id & "= '" & Replace(tcod.Text, "'", "''") & "'"
            vdescrip = "Modificacion de Marca: " & tdes.Text
        End If
        ' Logging, refreshing and clearing happen only on success; on failure the typed values
        ' stay in the form.
        If class_ConexionODBC.ExecuteTransaction(sql) Then
            class_ConexionODBC.CargoEventoLog("Marcas", vdescrip)
            Call ActualizoGrilla()
            Call inicializoCampos()
        End If
    End Sub
    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        Call ActualizoGrilla()
    End Sub
    Private Sub EliminarItem()
        Dim opcion As MsgBoxResult
        Dim sql As String

        ' The statement is built first but runs only after both checks below pass.
        sql = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Replace(tcod.Text, "'", "''") & "' "
        ' A brand still referenced by productos.marca_id is kept and never deleted.
        If LIBRERIAS.Existe_DatoEnTabla(tcod.Text, "productos", "marca_id") Then
            MsgBox("La marca no puede ser eliminada ya que esta asociada a productos", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
        Else
            ' If no row was picked from the grid, the delete does nothing and shows no message.
            If vedicion Then
                opcion = MessageBox.Show("Esta seguro que desea eliminar el item " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                ' The default button is No, and any answer other than Yes cancels.
                If Not opcion = MsgBoxResult.Yes Then Exit Sub

                If class_ConexionODBC.ExecuteTransaction(sql) Then
                    Call ActualizoGrilla()
                    Call inicializoCampos()
                End If
            End If
        End If

    End Sub
    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        EliminarItem()
    End Sub
    ''' <summary>
    ''' The grid's context menu uses the same delete path as the main menu.
    ''' </summary>
    Private Sub MenuContextualEliminarGrilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualEliminarGrilla.Click
        EliminarItem()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    Private Sub Exportar()
        'Graba registros cvs, separador punto y coma
        Dim ruta As String = System.Windows.Forms.Application.StartupPath + "\" + vtitulo + ".csv"
        Dim i, j
        Dim filatotal As Integer = grilla.Rows.Count
        Dim columnatotal As Integer = grilla.Columns.Count
        Dim fstream As IO.Stream = AbroArchivoExportacion(ruta) ' Abre un Stream para escribir el archivo CSV.
        ' A missing stream ends the export without writing anything.
        If fstream Is Nothing Then Exit Sub
        Dim sw As New System.IO.StreamWriter(fstream, System.Text.Encoding.UTF8) ' Abre un UTF8 StreamWriter para el fichero resultado
        Dim cadena
        'Nombre de columnas
        cadena = ""
        For j = 0 To columnatotal - 1
            cadena = cadena & grilla.Columns.Item(j).Name & ";"
        Next
        ' Mid drops the trailing semicolon, so "a;b;" becomes "a;b".
        cadena = Mid(cadena, 1, cadena.ToString.Length - 1)
        sw.WriteLine(cadena)
        ' Resetting to Nothing works because & treats Nothing as an empty string when the next row
        ' is built.
        cadena = Nothing
        For i = 0 To filatotal - 1
            For j = 0 To columnatotal - 1
                cadena = cadena & CampoCsv(grilla.Item(j, i).Value) & ";"
            Next
            cadena = Mid(cadena, 1, cadena.ToString.Length - 1)
            sw.WriteLine(cadena)
            cadena = Nothing
        Next

        ' The writer is closed before the file is opened with its associated program, and a launch
        ' failure is shown as a message instead of being thrown.
        sw.Close()
        Try
            System.Diagnostics.Process.Start(ruta)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub
End Class
