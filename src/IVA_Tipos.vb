''' <summary>
''' Maintains the rows of an ODBC table of VAT types through a grid and textboxes. ActualizoGrilla
''' fills the grid using the search text, a cell click copies a row into the textboxes and switches
''' to edit mode, and the save and delete handlers build SQL from those textboxes. The vedicion flag
''' carries that mode between handlers: it makes save run UPDATE instead of INSERT and allows the
''' delete confirmation, and inicializoCampos resets it to False. After each successful write the
''' form logs the change, reloads the grid and clears the fields, in that order.
''' </summary>
Public Class IVA_Tipos

    ''' <summary>
    ''' True while the textboxes hold a row picked from the grid; only the cell click handler sets
    ''' it, and load and inicializoCampos clear it.
    ''' </summary>
    Private vedicion As Boolean
    ''' <summary>
    ''' The names have spaces on both sides so they can be joined straight into SQL without extra
    ''' separators.
    ''' </summary>
    Private vtabla As String = " iva_tipo "
    Private vcampo_id As String = " id "
    Private vcampo_desc As String = " descrip "
    Private vcampo_valor As String = " valor "
    Private vtitulo As String = "Tipos de IVA"
    Private vlog As String = "Tipos de IVA"

    ''' <summary>
    ''' tbus is still empty here, so the filter becomes like '%%' and the grid lists every row with
    ''' a non-null id or description. tcod stays disabled, so the id is only filled from the grid.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
        tcod.Enabled = False
    End Sub

    Public Sub ActualizoGrilla()
        Dim comando As System.Data.Odbc.OdbcCommand
        Dim dataReader As System.Data.Odbc.OdbcDataReader
        Dim consulta As String

        ' The search text is matched against both id and description. Each single quote in it is
        ' doubled so it stays inside the SQL string literal: O'Neil becomes O''Neil.
        consulta = "SELECT " + vcampo_id + "," + vcampo_desc + "," + vcampo_valor + _
                    " from " + vtabla + _
                    " WHERE " + vcampo_id + " like '%" + Replace(tbus.Text, "'", "''") + "%' or " + vcampo_desc + " like '%" + Replace(tbus.Text, "'", "''") + "%'  "

        comando = New System.Data.Odbc.OdbcCommand(consulta, class_ConexionODBC.CONN)
        dataReader = comando.ExecuteReader()

        grilla.Rows.Clear()
        Do While dataReader.Read()
            ' All three columns are read with GetString, including valor.
            grilla.Rows.Add(dataReader.GetString(0), dataReader.GetString(1), dataReader.GetString(2))
        Loop
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        dataReader.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        Dim fila As Integer
        If grilla.CurrentRow Is Nothing Then
            Exit Sub
        End If
        fila = grilla.CurrentRow.Index
        tcod.Text = grilla(0, fila).Value
        tdes.Text = grilla(1, fila).Value
        ' The grid shows valor with a point, but the textbox uses a comma to match the key handler
        ' on tval, so 21.00 appears as 21,00.
        tval.Text = Replace(grilla(2, fila).Value, ".", ",")
        tcod.Enabled = False
        ' From here on, saving updates this id and deleting is allowed.
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' With no grid row selected, SelectedRows(0) raises an error; resuming next lets the reset
        ' still finish.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        tval.Text = ""
        vedicion = False
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub

    Private Function validar() As Boolean
        ' Starts as True so that the function returns True when both checks pass. On a failure it
        ' focuses the box with the problem and returns False at the first one.
        validar = True
        If Not IsNumeric(tval.Text) Then
            MsgBox("Verifique el valor ingresado", MsgBoxStyle.Critical, "ATENCION")
            tval.Focus()
            Return False
        End If
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Return False
        End If
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim consulta As String
        Dim logDetalle As String

        If Not validar() Then
            Exit Sub
        End If

        If Not vedicion Then
            ' The INSERT gives no id column, only description and value. The value goes through
            ' mod_declaraciones.Convertir before its quotes are doubled.
            consulta = "INSERT INTO " + vtabla + "(" + vcampo_desc + "," + vcampo_valor + ") VALUES ('" + Replace(tdes.Text, "'", "''") + "','" + Replace(mod_declaraciones.Convertir(tval.Text), "'", "''") + "' )"
            logDetalle = "Alta de " & vlog & ": " & tdes.Text
        Else
            consulta = "UPDATE " + vtabla + " SET " + vcampo_desc + "='" + Replace(tdes.Text, "'", "''") + "' ," + vcampo_valor + "='" + Replace(mod_declaraciones.Convertir(tval.Text), "'", "''") + "' WHERE " + vcampo_id + "= '" + Replace(tcod.Text, "'", "''") + "'"
            logDetalle = "Modificacion de " & vlog & ": " & tdes.Text
        End If
        ' Logging, reload and field reset happen only when ExecuteTransaction reports success, so
        ' a failed write leaves the form as it was.
        If class_ConexionODBC.ExecuteTransaction(consulta) Then
            Call class_ConexionODBC.CargoEventoLog(vlog, logDetalle)
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        Call ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim resp As MsgBoxResult
        Dim consulta As String


        ' The DELETE is built first but runs only after the product check passes, the form is in
        ' edit mode and the user confirms.
        consulta = "DELETE FROM " + vtabla + " WHERE " + vcampo_id + " = '" + Replace(tcod.Text, "'", "''") + "' "

        ' Blocks deletion while the id appears in the iva_id column of productos.
        If LIBRERIAS.Existe_DatoEnTabla(tcod.Text, "productos", "iva_id") Then
            MsgBox("El IVA no puede ser eliminado ya que esta asociado a productos", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        If vedicion Then
            ' Button2 makes No the default button, so pressing Enter cancels.
            resp = MessageBox.Show("Esta seguro que desea eliminar el item " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If resp = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(consulta) Then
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
        Dim filecsv As String
        Dim c As Object
        Dim f As Object
        Dim numFilas As Integer
        Dim numColumnas As Integer
        Dim linea

        numFilas = grilla.Rows.Count
        numColumnas = grilla.Columns.Count

        ' The file is written next to the executable and named after the form title, so each
        ' export overwrites the last one.
        filecsv = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim stream As System.IO.Stream = AbroArchivoExportacion(filecsv)
        ' If AbroArchivoExportacion returns Nothing, the export stops without writing.
        If stream Is Nothing Then Exit Sub
        Dim sw As New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8)
        linea = ""
        For c = 0 To numColumnas - 1
            linea = linea & grilla.Columns(c).Name & ";"
        Next
        ' Every field is followed by a semicolon, and then the last one is cut off:
        ' id;descrip;valor; becomes id;descrip;valor.
        linea = Mid(linea, 1, linea.ToString.Length - 1)
        sw.WriteLine(linea)
        linea = Nothing
        For f = 0 To numFilas - 1
            For c = 0 To numColumnas - 1
                ' Cell values pass through CampoCsv before joining. linea is reset to Nothing
                ' after each row so rows don't pile up.
                linea = linea & CampoCsv(grilla(c, f).Value) & ";"
            Next
            linea = Mid(linea, 1, linea.ToString.Length - 1)
            sw.WriteLine(linea)
            linea = Nothing
        Next
        sw.Close()

        Try
            ' Opens the CSV with the program the system associates with it. A failure is shown in
            ' a message box instead of being raised.
            Process.Start(filecsv)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tval.KeyPress
        ' Swallows a typed point and sends a comma instead, so the decimal separator typed into
        ' tval is a comma.
        If e.KeyChar = "." Then
            e.Handled = True
            SendKeys.Send(",")
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tval.TextChanged

    End Sub

    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub
End Class
