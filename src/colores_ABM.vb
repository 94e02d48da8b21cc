' Maintains the colores table from a Windows form. A grid lists the rows that match the search
' box, clicking a row loads it into the edit fields, and the menu saves, deletes or exports. The
' vedicion flag is the shared state: it decides between insert and update on save and gates
' deletion. A grid click sets it and inicializoCampos clears it. Every successful write goes
' through class_ConexionODBC.ExecuteTransaction, is logged with CargoEventoLog, and then reloads
' the grid and resets the fields, in that order. The export writes the grid's contents, not the
' table's, to a semicolon-separated file.
Imports System.IO

Imports Microsoft.Data.Odbc

Public Class colores_ABM
    ''' <summary>
    ''' False means the fields describe a new record to insert. True means they hold a row picked
    ''' from the grid, so save updates it and delete is allowed.
    ''' </summary>
    Dim vedicion As Boolean

    ''' <summary>
    ''' Table and column names carry their own surrounding spaces so that plain concatenation keeps
    ''' SQL words apart, e.g. "SELECT " &amp; " id " gives "SELECT  id ".
    ''' </summary>
    Dim vtabla As String = " colores "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "

    ''' <summary>
    ''' Also names the export file, giving StartupPath\ABM COLORES.csv.
    ''' </summary>
    Dim vtitulo As String = "ABM COLORES"
    Dim vlog As String = "Colores"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub

    Sub ActualizoGrilla()
        Dim cmd As OdbcCommand
        Dim rs As OdbcDataReader
        Dim sSql As String
        ' Both placeholders get the same pattern, so the search text may match anywhere in either
        ' column. Typing "ro" sends "%ro%" twice, and an empty box sends "%%", which lists every
        ' row.
        sSql = "SELECT " & vcampo_id & "," & vcampo_desc & " from " & vtabla & " WHERE " & vcampo_id & " like ? or " & vcampo_desc & " like ?  "

        cmd = New OdbcCommand(sSql, class_ConexionODBC.CONN)
        ' ODBC binds ? placeholders by position, so the order of these Add calls matters, not the
        ' parameter names.
        cmd.Parameters.Add(New OdbcParameter("@p1", "%" & tbus.Text & "%"))
        cmd.Parameters.Add(New OdbcParameter("@p2", "%" & tbus.Text & "%"))
        rs = cmd.ExecuteReader
        grilla.Rows.Clear()
        While rs.Read
            grilla.Rows.Add(rs.GetString(0), rs.GetString(1))
        End While

        litems.Text = "Cantidad de Items en Seleccion: " & CStr(grilla.RowCount)
        rs.Close()

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        Dim r As Integer
        If grilla.CurrentRow Is Nothing Then Exit Sub
        r = grilla.CurrentRow.Index
        ' The code is copied into tcod and locked, so a later update or delete targets the clicked
        ' row's id.
        tcod.Text = grilla.Item(0, r).Value
        tdes.Text = grilla.Item(1, r).Value
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()

        ' SelectedRows(0) raises an error when no row is selected, for example right after a
        ' reload. Resume Next skips it so the other resets still take effect.
        On Error Resume Next

        tdes.Text = ""
        tcod.Text = ""
        vedicion = False
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False

    End Sub

    Private Function validar() As Boolean

        ' Returns True unless the description is empty. The code field is not checked because an
        ' insert supplies only the description.
        validar = True

        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
        End If

    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click

        Dim sSql As String
        Dim sLog As String

        If validar() = False Then Exit Sub

        ' Apostrophes are doubled so they stay inside the SQL literal, e.g. Rojo d'Or becomes
        ' 'Rojo d''Or'.
        If vedicion = False Then
            sSql = "INSERT INTO " & vtabla & "(" & vcampo_desc & ") " & _
                   "VALUES ('" & Replace(tdes.Text, "'", "''") & "' )"
            sLog = "Alta de " & vlog & ": " & tdes.Text
        Else
            sSql = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & Replace(tdes.Text, "'", "''") & "' " & _
                    "WHERE " & vcampo_id & "= '" & Replace(tcod.Text, "'", "''") & "'"
            sLog = "Modificacion de " & vlog & ": " & tdes.Text
        End If

        ' Logging, reload and reset happen only when the transaction returns True. Otherwise the
        ' typed values stay in the fields.
        If class_ConexionODBC.ExecuteTransaction(sSql) = True Then
            class_ConexionODBC.CargoEventoLog(vlog, sLog)
            ActualizoGrilla()
            inicializoCampos()
        End If

    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim z As MsgBoxResult
        Dim sSql As String
        sSql = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Replace(tcod.Text, "'", "''") & "' "

        ' This check runs before the vedicion test, so whatever code is in tcod is looked up in
        ' productos.color_id even when no row was picked.
        If LIBRERIAS.Existe_DatoEnTabla(tcod.Text, "productos", "color_id") Then
            MsgBox("El color no puede ser eliminado ya que esta asociado a un producto", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        If vedicion = True Then
            ' Button2 (No) is the default, so pressing Enter cancels the deletion.
            z = MessageBox.Show("Esta seguro que desea eliminar el color " & tdes.Text & "?", mod_declaraciones.vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If z = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(sSql) = True Then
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
        Dim registrosTotales As Integer
        Dim columnasTotales As Integer
        Dim rutaArchivo As String
        Dim linea As Object
        'Obtenemos el totoal de columnas y lineas del datagrid

        registrosTotales = grilla.Rows.Count
        columnasTotales = grilla.Columns.Count

        'Establecemos la ruta del archivo a almacenar
        rutaArchivo = Application.StartupPath() & "\" & vtitulo & ".csv"
        Dim Columna As Object
        Dim Linea2 As Object

        Dim escritor As StreamWriter

        ' When AbroArchivoExportacion returns Nothing, the export stops before any writer is
        ' created.
        Dim Stream As Stream = AbroArchivoExportacion(rutaArchivo)
        If Stream Is Nothing Then Exit Sub
        escritor = New StreamWriter(Stream, System.Text.Encoding.UTF8)

        'Recorremos todas las filas, y por cada fila todas las columnas
        'para crear la linea que irá al fichero CSV.

        linea = ""
        For Columna = 0 To columnasTotales - 1
            linea = linea & grilla.Columns.Item(Columna).Name & ";"
        Next
        ' Drops the trailing separator, e.g. "id;descrip;" becomes "id;descrip".
        linea = Mid(linea, 1, linea.ToString.Length - 1)
        escritor.WriteLine(linea)
        ' Resetting to Nothing works because VB's & operator treats Nothing as an empty string.
        linea = Nothing

        For Linea2 = 0 To registrosTotales - 1
            For Columna = 0 To columnasTotales - 1
                ' Each cell value passes through CampoCsv before it is joined with semicolons.
                linea = linea & CampoCsv(grilla.Item(Columna, Linea2).Value) & ";"
            Next
            linea = Mid(linea, 1, linea.ToString.Length - 1)
            escritor.WriteLine(linea)
            linea = Nothing
        Next

        'Cerramos el archivo
        escritor.Close()
        'Abrimos el archivo CSV con la aplicación asociada
        Try
            ' Opens the file with its associated application. A failure here is only reported,
            ' because the file has already been written and closed.
            System.Diagnostics.Process.Start(rutaArchivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

End Class
