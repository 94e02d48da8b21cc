' A form for listing, adding, editing and deleting rows of the expense-detail table over the
' shared ODBC connection, with CSV export. The flag vedicion carries state between events: a grid
' click loads a row and sets it, and inicializoCampos clears it. Saving inserts when the flag is
' False and updates by code when it is True. Every successful write is logged, the grid is
' reloaded and the fields are reset, in that order.
Imports System.IO
Imports System.Text
Imports Microsoft.Data.Odbc
Public Class Gastos_Detalle_ABM
    Dim vedicion As Boolean
    Dim vtabla As String = " gastos_det "
    Dim vcampo_id As String = " id "
    Dim vcampo_desc As String = " descrip "
    Dim vtitulo As String = "Detalle de Gastos"
    Dim vlog As String = "Gastos Det"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
    End Sub

    ''' <summary>
    ''' Both placeholders get the search text wrapped in %, so an empty box becomes "%%" and lists
    ''' every row whose code or description is not null.
    ''' </summary>
    Sub ActualizoGrilla()
        Dim sql As String
        sql = "SELECT " & vcampo_id & "," & vcampo_desc & _
                          " from " & vtabla & _
                          " WHERE " & vcampo_id & " like ? or " & vcampo_desc & " like ?  "

        Dim TDG1 As New OdbcCommand(sql, class_ConexionODBC.CONN)
        ' ODBC binds ? markers by position, so these two Add calls must stay in the same order as
        ' the markers in the WHERE clause.
        TDG1.Parameters.Add(New OdbcParameter("bus1", "%" & tbus.Text & "%"))
        TDG1.Parameters.Add(New OdbcParameter("bus2", "%" & tbus.Text & "%"))
        Dim LectorDeDatos As OdbcDataReader = TDG1.ExecuteReader

        grilla.Rows.Clear()
        While LectorDeDatos.Read
            grilla.Rows.Add(LectorDeDatos.GetString(0), LectorDeDatos.GetString(1))
        End While
        ' The count reflects only the rows that matched the current filter.
        litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        LectorDeDatos.Close()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Selecting a row locks the code box and switches to edit mode, so the next save becomes an
    ''' UPDATE keyed on this code.
    ''' </summary>
    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer
        fila = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, fila).Value
        tdes.Text = grilla.Item(1, fila).Value

        tcod.Enabled = False
        vedicion = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tcod.Focus()
    End Sub

    Private Sub inicializoCampos()
        ' If no grid row is selected, SelectedRows(0) raises an error, and this line makes the
        ' form skip it.
        On Error Resume Next
        tdes.Text = ""
        tcod.Text = ""
        ' Clearing the flag makes the next save insert a new row.
        vedicion = False
        tcod.Enabled = False
        grilla.SelectedRows(0).Selected = False
    End Sub

    Private Function validar() As Boolean
        validar = True
        If tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
        End If
    End Function

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If Not validar() Then
            Exit Sub
        End If
        Dim comando, msg As String
        If Not vedicion Then
            ' The insert supplies only the description column, and single quotes are doubled so a
            ' text such as O'Neil stays inside the SQL literal.
            comando = "INSERT INTO " & vtabla & "(" & vcampo_desc & _
                               ") VALUES ('" & Replace(tdes.Text, "'", "''") & "' )"

            msg = "Alta de " & vlog & ": " & tdes.Text
        Else
            comando = "UPDATE " & vtabla & _
                                " SET " & vcampo_desc & "='" & Replace(tdes.Text, "'", "''") & "' WHERE " & vcampo_id & "= '" & Replace(tcod.Text, "'", "''") & "'"

            msg = "Modificacion de " & vlog & ": " & tdes.Text
        End If

        ' If the transaction fails, nothing is logged and the fields keep their values so the user
        ' can retry.
        If class_ConexionODBC.ExecuteTransaction(comando) Then
            class_ConexionODBC.CargoEventoLog(vlog, msg)
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub

    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub

    Private Sub EliminarItem()
        Dim comando As String
        comando = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & Replace(tcod.Text, "'", "''") & "' "
        ' The usage check runs before the edit-mode check. A detail code still referenced by
        ' gasto_det_id in the gastos table is refused even before any confirmation.
        If Existe_DatoEnTabla(tcod.Text, "gastos", "gasto_det_id") Then
            MsgBox("El detalle del gasto no puede ser eliminado ya que esta asociado a gasto", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Exit Sub
        End If
        ' Deletion needs a row picked from the grid first. Otherwise the method ends silently.
        If vedicion Then
            Dim rta As MsgBoxResult
            ' Button2 makes No the default, so pressing Enter does not delete.
            rta = MessageBox.Show("Esta seguro que desea eliminar el gasto " & Me.tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If rta = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(comando) Then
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
        Dim lfilas As Integer = grilla.Rows.Count
        Dim lcolumnas As Integer = grilla.Columns.Count
        ' The file is named after the form title and goes in the application's startup folder.
        Dim fileName As String = Application.StartupPath & "\" & vtitulo & ".csv"
        Dim oStream As Stream = AbroArchivoExportacion(fileName)
        If oStream Is Nothing Then Exit Sub
        Dim writer As New StreamWriter(oStream, Encoding.UTF8)
        Dim strLine As Object = ""
        For i As Object = 0 To (lcolumnas - 1)
            strLine = strLine & grilla.Columns(i).Name & ";"
        Next
        ' Mid drops the trailing separator, for example "id;descrip;" becomes "id;descrip".
        strLine = Mid(strLine, 1, strLine.ToString.Length - 1)
        writer.WriteLine(strLine)
        ' Setting the line to Nothing resets it, because concatenating Nothing with a string gives
        ' just that string.
        strLine = Nothing

        For ifila As Object = 0 To (lfilas - 1)
            For i As Object = 0 To (lcolumnas - 1)
                strLine = strLine & CampoCsv(grilla.Item(i, ifila).Value) & ";"
            Next
            strLine = Mid(strLine, 1, strLine.ToString.Length - 1)
            writer.WriteLine(strLine)
            strLine = Nothing
        Next
        writer.Close()
        Try
            ' The finished file opens in whatever program the system associates with .csv. A
            ' failure to open it only shows a message.
            Process.Start(fileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

End Class
