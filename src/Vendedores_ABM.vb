Imports Microsoft.Data.Odbc

Public Class Vendedores_ABM
    
    ''' <summary>
    ''' Edit-mode flag. False makes Guardar INSERT a new row; True makes it UPDATE the row whose id
    ''' is in tcod, and is the only state in which EliminarItem deletes. A grid cell click sets it
    ''' to True; Load and inicializoCampos reset it to False.
    ''' </summary>
    Dim vedicion As Boolean

    ''' <summary>
    ''' Table and column names carry leading and trailing spaces so they can be concatenated
    ''' straight into SQL text without adding separators.
    ''' </summary>
    Dim vtabla As String = " vendedores "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " nomyape "
    Dim vcampo_valor As String = " comision "

    ''' <summary>
    ''' vtitulo is used for the window caption, the header label and the export file name; vlog is
    ''' the log category and the noun in each log message.
    ''' </summary>
    Dim vtitulo As String = "ALTA de Vendedores"
    Dim vlog As String = "Vendedores"

    Private Sub Vendedores_ABM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(27) is Escape. Marking the key as handled stops further processing before the form
        ' closes.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The grid is filled while the search box is still empty, so both LIKE patterns become "%%"
    ''' and every row with a non-null id or name is listed.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
        ' The id is never typed by the user: INSERT leaves it out and UPDATE/DELETE take it from
        ' the selected grid row.
        tcod.Enabled = False
    End Sub

    Sub ActualizoGrilla()

        ' ODBC placeholders are positional, so the two parameters below must be added in this
        ' order; their "@p" names are not used for matching.
        Dim vcomsql As String = "SELECT " & vcampo_id & "," & vcampo_desc & "," & vcampo_valor & " from " & vtabla & _
                                " WHERE " & vcampo_id & " like ? or " & vcampo_desc & " like ?  "
        Dim vcom As New OdbcCommand(vcomsql, class_ConexionODBC.CONN)
        ' Searching for "ana" sends "%ana%" to both placeholders, matching it anywhere in the id
        ' or the name.
        vcom.Parameters.Add(New OdbcParameter("@p1", "%" & tbus.Text & "%"))
        vcom.Parameters.Add(New OdbcParameter("@p2", "%" & tbus.Text & "%"))
        ' The reader is opened before the Try, so the Finally below closes it once reading has
        ' started.
        Dim dr As OdbcDataReader = vcom.ExecuteReader()

        Try
            grilla.Rows.Clear()
            While (dr.Read())
                ' Columns 0, 1 and 2 hold id, name and commission as strings. CellClick, Exportar
                ' and the context menus read the grid by these indexes.
                grilla.Rows.Add(dr.GetString(0), dr.GetString(1), dr.GetString(2))
            End While
            litems.Text = "Cantidad de Vendedores: " & grilla.RowCount
        Finally
            dr.Close()
        End Try

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        ' A click on the column header gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        Dim indice As Integer = e.RowIndex

        tcod.Text = grilla.Item(0, indice).Value
        tdes.Text = grilla.Item(1, indice).Value
        ' A stored "5.50" is shown as "5,50", matching the comma that tval's KeyPress handler
        ' forces.
        tval.Text = Replace(grilla.Item(2, indice).Value, ".", ",")
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub
    Private Sub inicializoCampos()
        ' If no row is selected, SelectedRows(0) raises an error, which this statement ignores so
        ' the fields are still cleared.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        tval.Text = ""
        vedicion = False
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub
    ''' <summary>
    ''' Commission is checked before name. The first failure shows a message, focuses its field and
    ''' returns False.
    ''' </summary>
    Private Function validar() As Boolean
        validar = True
        If Not IsNumeric(tval.Text) Then
            MsgBox("Verifique la comision ingresada", vbCritical, "ATENCION")
            tval.Focus()
            validar = False
            Exit Function
        End If
        If tdes.Text = "" Then
            MsgBox("El Campo Nombre y Apellido no puede ser vacio", vbCritical, "ATENCION")
            tdes.Focus()
            validar = False
            Exit Function
        End If
    End Function
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then Exit Sub
        Dim vsql As String
        Dim vlogg As String
        ' Names have their quotes doubled before insertion, so "O'Neil" becomes "O''Neil". The
        ' commission goes through Convertir and is quoted in both statements.
        If vedicion = False Then
            vsql = "INSERT INTO " & vtabla & _
                    "(" & vcampo_desc & "," & vcampo_valor & ") VALUES ('" & Replace(tdes.Text, "'", "''") & "','" & Convertir(tval.Text) & "' )"

            vlogg = "Alta de " & vlog & ": " & tdes.Text
        Else
            vsql = "UPDATE " & vtabla & _
                " SET " & vcampo_desc & "='" & Replace(tdes.Text, "'", "''") & "' ," & vcampo_valor & "='" & Convertir(tval.Text) & "' WHERE " & vcampo_id & "= '" & tcod.Text & "'"
            vlogg = "Modificacion de " & vlog & ": " & tdes.Text
        End If

        ' Only when the statement reports success is the change logged, the grid reloaded and the
        ' fields cleared. Otherwise the typed values stay for another attempt.
        If class_ConexionODBC.ExecuteTransaction(vsql) Then
            class_ConexionODBC.CargoEventoLog(vlog, vlogg)
            ActualizoGrilla()
            inicializoCampos()
        End If


    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()

        ' The DELETE text is built from whatever tcod holds at this moment, before the checks
        ' below.
        Dim vsql As String = "DELETE FROM " & vtabla & _
                                " WHERE " & vcampo_id & " = '" & tcod.Text & "' "

        ' A seller still referenced in clientes.clie_vendedor is never deleted; the check runs
        ' before edit mode or confirmation is considered.
        If LIBRERIAS.Existe_DatoEnTabla(tcod.Text, "clientes", "clie_vendedor") Then
            MsgBox("El Vendendor que desea eliminar esta asociado a un cliente.", vbCritical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        ' Without a row loaded from the grid, nothing happens and no message is shown. The
        ' confirmation defaults to No (Button2).
        If vedicion = True Then
            Dim rta As MsgBoxResult
            rta = MessageBox.Show("Esta seguro que desea eliminar el item " & tdes.Text & "?", vsistema_nombre, _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If rta = vbYes Then
                If class_ConexionODBC.ExecuteTransaction(vsql) Then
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

    Private Sub Exportar()

        Dim filas, i As Integer
        Dim j, x As Object
        Dim linea As Object
        filas = Me.grilla.Rows.Count
        i = Me.grilla.Columns.Count
        ' The file is written to the startup folder and named after the title, e.g. "ALTA de
        ' Vendedores.csv".
        Dim vNombre As String = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim objWriter As System.IO.StreamWriter
        Dim OBJstream As System.IO.Stream = AbroArchivoExportacion(vNombre)
        ' When AbroArchivoExportacion returns Nothing, the export stops without writing.
        If OBJstream Is Nothing Then Exit Sub
        objWriter = New System.IO.StreamWriter(OBJstream, System.Text.Encoding.UTF8)
        linea = ""

        For j = 0 To i - 1
            ' The header uses column Names, not header text, joined with ";". Mid then trims the
            ' trailing separator, so "a;b;c;" becomes "a;b;c".
            linea = linea & grilla.Columns(j).Name & ";"
        Next
        linea = Mid(linea, 1, linea.ToString.Length - 1)
        objWriter.WriteLine(linea)
        ' Resetting to Nothing works because VB's & treats Nothing as an empty string on the next
        ' concatenation.
        linea = Nothing

        For x = 0 To filas - 1
            For j = 0 To i - 1
                ' Each cell value passes through CampoCsv before it is joined with ";".
                linea = linea & CampoCsv(grilla(j, x).Value) & ";"
            Next
            linea = Mid(linea, 1, linea.ToString.Length - 1)
            objWriter.WriteLine(linea)
            linea = Nothing
        Next
        ' The writer is closed before the file is opened, so all lines are on disk.
        objWriter.Close()

        Try
            ' Opens the CSV with its associated application. Any failure is shown in a message
            ' box.
            Process.Start(vNombre)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub

   
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tval.KeyPress
        ' A typed "." is swallowed and replaced by a "," through SendKeys, so the commission is
        ' always entered with a comma.
        If e.KeyChar = "." Then
            e.Handled = True
            SendKeys.Send(",")
        End If
    End Sub

    Private Sub LiquidacionDeComisionesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiquidacionDeComisionesToolStripMenuItem.Click
        ' Skips when the grid is empty. The current row's name (column 1) becomes unVendedor for
        ' the modal settlement form.
        If grilla.Rows.Count = 0 Then Exit Sub
        Ventas_LIQUIDACION.unVendedor = grilla.Item(1, grilla.CurrentRow.Index).Value
        Ventas_LIQUIDACION.ShowDialog()
    End Sub

    Private Sub LiquidacionesAnterioresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiquidacionesAnterioresToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then Exit Sub
        Ventas_LIQUIDACION_ANTERIOR.unVendedor = grilla.Item(1, grilla.CurrentRow.Index).Value
        Ventas_LIQUIDACION_ANTERIOR.ShowDialog()
    End Sub

    Private Sub VerClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerClientesToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then Exit Sub
        ' The id from column 0 is concatenated without quotes. The name from column 1 is passed to
        ' the report alongside the SQL.
        Dim vsql As String = "SELECT * FROM clientes where clie_vendedor = " & grilla.Item(0, grilla.CurrentRow.Index).Value & " "

        CrystalReport.AbroReporte_CLIENTES_POR_VENDEDOR(vsql, grilla.Item(1, grilla.CurrentRow.Index).Value)
        CrystalReport.Show()
    End Sub

    Private Sub SabanaDeClientesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SabanaDeClientesToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then Exit Sub
        ' Filters the debt view by seller name, with quotes doubled, and keeps only rows where
        ' deuda > 0.
        Dim vsql As String = "SELECT * FROM view_sabana_deuda where fact_vendedor = '" + Replace(CStr(grilla.Item(1, grilla.CurrentRow.Index).Value), "'", "''") + "' and deuda >0"
        CrystalReport.AbroReporte_SABANA(vsql, "LISTA SABANA DE CLIENTES")
        CrystalReport.Show()
    End Sub
End Class
