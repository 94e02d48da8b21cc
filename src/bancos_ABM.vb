' Maintains the banks table in a Windows form: it lists rows filtered by a search box, adds, edits
' and deletes rows over the shared ODBC connection, logs each change and exports the grid to a CSV
' file. Clicking a grid row loads its id and description into the text boxes and sets vedicion.
' That flag decides whether Guardar runs an INSERT or an UPDATE, and whether Eliminar asks for
' confirmation. After any successful write the grid is reloaded and the fields are cleared, which
' sets vedicion back to False.
Imports System.IO
Imports Microsoft.Data.Odbc
Public Class bancos_ABM
    Inherits System.Windows.Forms.Form
    ' Definicion de Variables
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names carry surrounding spaces because they are concatenated straight into
    ''' SQL without separators, so "SELECT " &amp; vcampo_id gives "SELECT  id ".
    ''' </summary>
    Dim vtabla As String = " bancos "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "ABM BANCOS"
    Dim vlog As String = "Bancos"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub

    Public Sub ActualizoGrilla()
        Dim lcmd As OdbcCommand
        Dim lreader As OdbcDataReader
        Dim lsql As String
        ' The two ? placeholders are positional in ODBC, so the parameter names are ignored and
        ' the order of the Add calls matters. Both values wrap the search text in %, so an empty
        ' search box gives LIKE '%%' and lists every row.
        lsql = "SELECT " & vcampo_id & "," & vcampo_desc & " from " & vtabla & " WHERE " & vcampo_id & " like ? or " & vcampo_desc & " like ?  "

        lcmd = New OdbcCommand(lsql, class_ConexionODBC.CONN)
        lcmd.Parameters.Add(New OdbcParameter("@bus1", "%" & tbus.Text & "%"))
        lcmd.Parameters.Add(New OdbcParameter("@bus2", "%" & tbus.Text & "%"))
        lreader = lcmd.ExecuteReader()
        ' Clearing before the read loop keeps repeated searches from appending duplicate rows.
        grilla.Rows.Clear()
        While lreader.Read
            grilla.Rows.Add(lreader.GetString(0), lreader.GetString(1))
        End While
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        lreader.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim idx As Integer = grilla.CurrentRow.Index
        ' The key box is disabled afterwards so the id used by the UPDATE and DELETE cannot be
        ' edited.
        tcod.Text = grilla.Item(0, idx).Value
        tdes.Text = grilla.Item(1, idx).Value
        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub
    Private Sub inicializoCampos()
        ' Lets the last line pass silently when no row is selected, where SelectedRows(0) would
        ' otherwise raise an error.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        vedicion = False
        ' The key also stays disabled for new records because the INSERT sends only the
        ' description.
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub
    Private Function validar() As Boolean
        Dim lvalido As Boolean
        lvalido = True
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            lvalido = False
        End If

        Return lvalido
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then
            Exit Sub
        End If

        Dim sq As String
        Dim te As String
        ' Single quotes are doubled before concatenation, so O'Hara is stored through 'O''Hara'.
        If vedicion = False Then ' ALTA
            sq = "INSERT INTO " & vtabla & "(" & vcampo_desc & ") VALUES ('" & tdes.Text.Replace("'", "''") & "' )"
            te = "Alta de " & vlog & ": " & tdes.Text
        Else
            sq = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & tdes.Text.Replace("'", "''") & "' WHERE " & vcampo_id & "= '" & tcod.Text.Replace("'", "''") & "'"
            te = "Modificacion de " & vlog & ": " & tdes.Text
        End If
        ' Logging, reloading and clearing happen only when ExecuteTransaction reports success.
        If class_ConexionODBC.ExecuteTransaction(sq) Then
            class_ConexionODBC.CargoEventoLog(vlog, te)
            Call ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim lrta As MsgBoxResult
        Dim sq As String
        sq = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & tcod.Text.Replace("'", "''") & "' "

        ' Blocks deletion when any cheque references this bank id. This check runs before the
        ' vedicion test, so it also runs with an empty code.
        If Existe_DatoEnTabla(tcod.Text, "cheques", "banco_id") Then
            MsgBox("El Banco no puede ser eliminado ya que esta asociado a un cheque", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If

        ' Confirmation is asked only when a row is loaded. Button2 makes No the default answer.
        If vedicion = True Then
            lrta = MessageBox.Show("Esta seguro que desea eliminar el Banco " & tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If lrta = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(sq) Then
                    class_ConexionODBC.CargoEventoLog(vlog, "Eliminacion de " & vlog & ": " & tdes.Text)
                    Call ActualizoGrilla()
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
        Dim filas As Integer
        Dim columnas As Integer
        Dim i, x As Object
        filas = grilla.Rows.Count
        columnas = grilla.Columns.Count

        Dim sRuta As String
            ' Writes to "ABM BANCOS.csv" in the application folder. The export stops when
            ' AbroArchivoExportacion returns Nothing.
            sRuta = Application.StartupPath & "\" & vtitulo & ".csv"
            Dim oWriter As StreamWriter
            Dim oStream As Stream = AbroArchivoExportacion(sRuta)
            If oStream Is Nothing Then Exit Sub
            oWriter = New StreamWriter(oStream, System.Text.Encoding.UTF8)

            Dim fila As Object

            ' Encabezado del Archivo
            fila = ""
            ' Fields are separated by semicolons. The Mid call below removes the trailing
            ' separator, so three columns give "a;b;c".
            For i = 0 To columnas - 1
                fila = fila & grilla.Columns.Item(i).Name & ";"
            Next
            fila = Mid(fila, 1, fila.ToString.Length - 1)
            oWriter.WriteLine(fila)
            ' Resetting to Nothing works because concatenating Nothing with a string yields just
            ' the string.
            fila = Nothing
            ' Contenido del Archivo
            For x = 0 To filas - 1
                For i = 0 To columnas - 1
                    fila = fila & CampoCsv(grilla.Item(i, x).Value) & ";"
                Next
                fila = Mid(fila, 1, fila.ToString.Length - 1)
                oWriter.WriteLine(fila)
                fila = Nothing
            Next

            ' Closing first flushes the file before Process.Start opens it with its associated
            ' program. Any failure to open it is shown in a message box.
            oWriter.Close()
            Try
                Call Process.Start(sRuta)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
            End Try
        End Sub
End Class
