' Lists, adds, edits and deletes the rows of the formas_pago table over the shared ODBC
' connection. ActualizoGrilla fills the grid from the search box. Clicking a row copies its id,
' description and order into the text boxes and sets vedicion, which makes Guardar send an UPDATE
' instead of an INSERT. After a successful save or delete, the grid is reloaded and then the
' fields are reset, with the order box prefilled by SiguienteOrden. The grid can be exported to a
' semicolon-separated CSV, and the selected id and description can be passed to Formas_Pago_DET.
Imports Microsoft.Data.Odbc
Public Class Formas_Pago_ABM
    ''' <summary>
    ''' True only after a grid row is picked; it selects UPDATE over INSERT when saving and gates
    ''' deletion, and load and inicializoCampos set it back to False.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names are concatenated straight into the SQL; the surrounding spaces keep
    ''' them apart from the keywords next to them.
    ''' </summary>
    Dim vtabla As String = " formas_pago "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "


    ''' <summary>
    ''' Also used as the CSV file name in Exportar.
    ''' </summary>
    Dim vtitulo As String = "Ingreso de Formas de Pago"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        Me.ltitulo.Text = vtitulo
        vedicion = False
        Me.tord.Text = SiguienteOrden()

    End Sub

    Sub ActualizoGrilla()

        Dim sql As String
        ' Quotes are doubled so the search text stays inside the SQL literals, e.g. O'Brien
        ' becomes O''Brien.
        Dim vbusqueda As String = Me.tbus.Text.Replace("'", "''")
        ' Matches a substring of either the id or the description; an empty box gives like '%%'.
        sql = "SELECT " & vcampo_id & "," & vcampo_desc & ", orden from " & vtabla & " WHERE " & vcampo_id & " like '%" & vbusqueda & "%' or " & vcampo_desc & " like '%" & vbusqueda & "%'  "



        Dim cm As OdbcCommand = New OdbcCommand(sql, class_ConexionODBC.CONN)
        Dim dr As OdbcDataReader = cm.ExecuteReader
        ' The grid is cleared before reading so a new search replaces the old rows instead of
        ' appending to them.
        Me.grilla.Rows.Clear()
        While dr.Read
            Me.grilla.Rows.Add(dr.GetString(0), dr.GetString(1), dr.GetString(2))
        End While
        Me.litems.Text = "Cantidad de Items en Seleccion: " & Me.grilla.RowCount

        dr.Close()

    End Sub
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer
        fila = Me.grilla.CurrentRow.Index

        Me.tcod.Text = Me.grilla.Item(0, fila).Value
        Me.tdes.Text = Me.grilla.Item(1, fila).Value
        Me.tord.Text = Me.grilla.Item(2, fila).Value

        ' With code and description locked, only the order can be changed in edit mode; the UPDATE
        ' still writes tdes back as it was.
        Me.tdes.Enabled = False
        Me.tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        Me.tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' Lets the reset finish when the grid has no selected row, where SelectedRows.Item(0)
        ' would raise an error.
        On Error Resume Next
        Me.tdes.Text = ""
        Me.tcod.Text = ""
        Me.tord.Text = SiguienteOrden()

        vedicion = False
        ' The code box stays disabled because the INSERT never supplies an id.
        Me.tcod.Enabled = False

        Me.grilla.SelectedRows.Item(0).Selected = False
        Me.tdes.Enabled = True
    End Sub
    ''' <summary>
    ''' Stops at the first failure and focuses that field; the description is checked before the
    ''' order.
    ''' </summary>
    Private Function validar() As Boolean
        'chequeo que se superan todas las validaciones
        validar = True

        If Me.tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            Me.tdes.Focus()

            validar = False
            Exit Function

        ElseIf Not IsNumeric(Me.tord.Text) Then
            MsgBox("Ingrese un orden", MsgBoxStyle.Critical, "ATENCION")
            Me.tord.Focus()
            validar = False
            Exit Function

        End If

    End Function


    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click

        If Not validar() Then Exit Sub
        Dim sql As String

        If Not vedicion Then

            ' The order is parsed under the current culture and written with the invariant
            ' culture, so the SQL always uses '.' as the decimal separator: "2,5" under a comma
            ' locale is sent as 2.5.
            sql = "INSERT INTO " & vtabla & "(" & vcampo_desc & ",orden) VALUES ('" & Me.tdes.Text.Replace("'", "''") & "', " & CDbl(Me.tord.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " )"

        Else

            sql = "UPDATE " & vtabla & " SET " & vcampo_desc & _
                "='" & Me.tdes.Text.Replace("'", "''") & "', " & _
                "orden=" & CDbl(Me.tord.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & _
                " WHERE " & vcampo_id & "= '" & Me.tcod.Text.Replace("'", "''") & "'"
        End If

        ' The grid and fields are refreshed only when ExecuteTransaction returns True; otherwise
        ' the typed values stay on screen.
        If class_ConexionODBC.ExecuteTransaction(sql) = True Then
            ActualizoGrilla()
            inicializoCampos()
        End If

    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim resul As MsgBoxResult
        'chequeo foreing key
        Dim sql As String = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Me.tcod.Text.Replace("'", "''") & "' "
        ' The usage check looks up the description in factura.fact_fpago and runs before the
        ' edit-mode test and the confirmation; a True result cancels the delete.
        If Existe_DatoEnTabla(Me.tdes.Text, "factura", "fact_fpago") = True Then
            MsgBox("La forma de pago no puede ser eliminada ya que esta asociada a ventas", MsgBoxStyle.Critical, "ATENCION")
            Me.tdes.Focus()
            Exit Sub
        End If


        ' Deletion requires a row picked from the grid, so tcod holds an existing id.
        If vedicion = True Then
            Dim MsgResult As DialogResult = MessageBox.Show("Esta seguro que desea eliminar el item " & Me.tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            ' DialogResult.Yes and MsgBoxResult.Yes share the value 6, so this assignment and the
            ' comparison below work.
            resul = MsgResult

            If resul = MsgBoxResult.Yes Then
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

        Dim numFilas As Integer, numCols As Integer
        Dim contCols As Object, contFilas As Object, textoCabecera As Object, textotemp As Object

        numFilas = Me.grilla.Rows.Count

        numCols = Me.grilla.Columns.Count

        'obtengo el archivo a crear 

        Dim strFile As String

        strFile = Application.StartupPath & "\" & vtitulo & ".csv"

        'borro el archivo si es que existe

        Dim stream As System.IO.Stream = AbroArchivoExportacion(strFile)
        ' Export ends silently when no stream could be opened.
        If stream Is Nothing Then Exit Sub
        'creo las lineas 
        Dim sWriter As New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8)

        'en el primer ciclo leo los numeros de columnas para obtener las cabeceras

        textoCabecera = ""

        ' The header uses each column's Name, not its header text.
        For contCols = 0 To numCols - 1
            textoCabecera = textoCabecera & Me.grilla.Columns(contCols).Name & ";"

        Next
        'corto el ultimo punto y coma
        textoCabecera = Mid(textoCabecera, 1, textoCabecera.ToString.Length - 1)


        'obtengo informacion de las cabeceras 

        sWriter.WriteLine(textoCabecera)
        textoCabecera = Nothing

        'ahora en este con segundo ciclo obtengo los items de la grilla
        For contFilas = 0 To numFilas - 1

            For contCols = 0 To numCols - 1
                ' textotemp starts as Nothing, which concatenates as empty; the trailing ';' is
                ' then cut off with Mid, e.g. "1;Efectivo;1;" becomes "1;Efectivo;1".
                textotemp = textotemp & CampoCsv(Me.grilla.Item(contCols, contFilas).Value) & ";"

            Next
            'corto el ultimo punto y coma

            textotemp = Mid(textotemp, 1, textotemp.ToString.Length - 1)

            'agrego a la funte

            sWriter.WriteLine(textotemp)

            ' Cleared so the next row starts empty.
            textotemp = Nothing

        Next

        ' Closing flushes the writer before the file is opened.
        sWriter.Close()

        'abro el csv 
        Try
            Process.Start(strFile)
        Catch ex As Exception
            ' A failure to open the file is shown in a message box instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub

    ''' <summary>
    ''' Returns max(orden) plus one, or 1 when the table has no orders and max is null. The string
    ''' from Convert.ToString is converted back to a number by +, so a max of 3 yields 4.
    ''' </summary>
    Public Function SiguienteOrden() As Double


        Dim sql As String = "SELECT max(orden) as orden FROM formas_pago   "
        Dim cm As OdbcCommand = New OdbcCommand(sql, class_ConexionODBC.CONN)

        Dim dr As OdbcDataReader = cm.ExecuteReader

        If dr.Read() Then

            If dr.IsDBNull(0) Then
                SiguienteOrden = 1
            Else
                SiguienteOrden = Convert.ToString(dr("orden")) + 1

            End If
        End If
        dr.Close()



    End Function


    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub

    Private Sub AgregarCuotasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarCuotasToolStripMenuItem.Click
        ' Does nothing until a row is selected; the title and id are set on Formas_Pago_DET before
        ' it is shown modally.
        If Me.tcod.Text = "" Then Exit Sub
        Formas_Pago_DET.vtitulo = Me.tdes.Text
        Formas_Pago_DET.vfpago_id = Me.tcod.Text
        Formas_Pago_DET.ShowDialog()
    End Sub
End Class
