' Lists cash register closings ("caja" rows) whose opening falls in the date range picked in
' fecha1 and fecha2, and shows them in the grilla grid. The menu's refresh option builds the query
' from Condiciones, fills the grid and then sizes its columns; other options export the grid to a
' semicolon-separated file, or open the summary report for the selected closing. A further handler
' deletes an order and its detail rows inside one ODBC transaction after a confirmation and a
' password check, then reloads the list.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Net.Mail
Imports Microsoft.Data.Odbc
Public Class Caja_LIST


    'Declaracion de Variables
    Private bindingSource1 As New BindingSource
    Private AdaptadorDeDatos As New SqlDataAdapter
    ''' <summary>
    ''' Shared title used for both the form caption and the ltitulo label.
    ''' </summary>
    Private vtitulo As String = "Informe de Cierre de Caja"

    Private Sub Logs_LIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Tareas a Ejecutar al Iniciar el Formulario
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
    End Sub

    Private Sub EjecutoConsulta()
        ' Ejecuta la Consulta seleccionada
        Try
            ' The aliases fix the order of the eight grid columns, which TamanioColumnas addresses
            ' by index.
            Dim Query As String = "Select caja_id as CajaNro, caja_fecha_apertura as FechaApertura, caja_fecha_cierre as FechaCierre, caja_estado as Estado, caja_monto_apertura as MontoAp,caja_monto_cierre as Monto, caja_diferencia as Difen ,caja_resp_cierre as Responsable from caja " & Condiciones()
            Dim da As New System.Data.Odbc.OdbcDataAdapter(Query, class_ConexionODBC.CONN_STRING)
            Dim tabla As New DataTable
            da.Fill(tabla)
            grilla.DataSource = tabla
            ' Runs only after a successful Fill, when the grid has its columns.
            TamanioColumnas()
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" + vbCrLf + ex.Message)
        End Try
    End Sub

    Private Function Condiciones() As String
        ' "1= 1" is always true, so each following condition can begin with "and".
        Dim Query As String = " WHERE 1= 1 "
        ' The start date takes the time 00:00:00 and the end date 23:59:59, so picking the same
        ' day in both pickers covers that whole day.
        Query = Query & " and caja_fecha_apertura >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "' " & _
                " and caja_fecha_apertura <= " & " '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "

        Return Query

    End Function

    Private Sub TamanioColumnas()
        ' Pone Tamaño a las columnas
        grilla.Columns(0).Width = 70 'ID
        grilla.Columns(1).Width = 140 'Date
        grilla.Columns(2).Width = 140
        grilla.Columns(3).Width = 100 'estados
        grilla.Columns(4).Width = 60
        grilla.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(5).Width = 60
        grilla.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(6).Width = 60
        grilla.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(7).Width = 140

    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' Ejecuta la Consulta para traer datos
        EjecutoConsulta()


    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()

        Dim pathArchivo As String
        Dim datos, dato As Object
        Dim fi As Object
        Dim CantidadFilas As Integer
        Dim CantidadRows As Integer

        ' Despite their names, CantidadRows holds the row count and CantidadFilas the column
        ' count.
        CantidadRows = grilla.Rows.Count
        CantidadFilas = grilla.Columns.Count
        pathArchivo = Application.StartupPath & "\cierre_cajas_list.csv"
        If grilla.ColumnCount = 0 Then
            Exit Sub
        End If

        'Creo el archivo que contendra los datos
        Dim fs As Stream = AbroArchivoExportacion(pathArchivo)
        ' AbroArchivoExportacion can return Nothing, and then nothing is written.
        If fs Is Nothing Then Exit Sub
        Dim st As New StreamWriter(fs, Encoding.UTF8)

        'Escribo el nombre de los titulos de las columnas en la primer fila
        datos = ""
        For dato = 0 To CantidadFilas - 1
            datos = datos & grilla.Columns(dato).Name & ";"
        Next
        ' Drops the trailing ";" left by the loop: for three columns "A;B;C;" (length 6) becomes
        ' "A;B;C".
        datos = Mid(datos, 1, datos.ToString().Length - 1)
        st.WriteLine(datos)
        ' Resetting to Nothing starts each row empty, since concatenating onto Nothing yields just
        ' the new text.
        datos = Nothing

        'Escribo los datos de las filas de los productos
        For fi = 0 To CantidadRows - 1
            For dato = 0 To CantidadFilas - 1
                ' Each cell value passes through CampoCsv before being joined with ";".
                datos = datos & CampoCsv(grilla.Item(dato, fi).Value) & ";"
            Next
            datos = Mid(datos, 1, datos.ToString().Length - 1)
            st.WriteLine(datos)
            datos = Nothing
        Next
        st.Close()

        'Abro el archivo
        Try
            ' Opens the written file with the program registered for .csv; a failure is only
            ' reported.
            Process.Start(pathArchivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub

    Private Sub MenuContextualEliminoPedido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim command As New OdbcCommand()
        Dim resp As MsgBoxResult
        Dim Id As Double = grilla.Item(0, grilla.CurrentRow.Index).Value 'ID
        ' This text is not executed; it is only passed to the event log after the delete succeeds.
        Dim consulta As String = "DELETE FROM pedidos where ped_id = '" & Id & "' "
        Dim titulo As String = "Eliminacion de Pedido a Proveedor"

        resp = MessageBox.Show("Esta seguro que desea eliminar el Pedido Nro " + Id.ToString + "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If resp <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        Dim Password As New Password_CONF
        Password.ShowDialog()

        ' The delete goes ahead only if the password dialog confirms the key; the dialog is
        ' disposed on both paths.
        If Not Password.ConfirmacionCorrecta() Then
            Password.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Password.Dispose()


        command.Connection = class_ConexionODBC.CONN

        Dim tx As OdbcTransaction
        tx = class_ConexionODBC.CONN.BeginTransaction

        Try
            command.Connection = class_ConexionODBC.CONN
            command.Transaction = tx

            '--------------------------------------'
            command.CommandText = "DELETE FROM pedidos_det where ped_id = ? "
            ' The parameter is added once and reused by the second statement, which has the same
            ' single placeholder.
            command.Parameters.Add(New OdbcParameter("ped_id", CStr(Id)))
            command.ExecuteNonQuery()

            command.CommandText = "DELETE FROM pedidos where ped_id = ? "
            command.ExecuteNonQuery()

            tx.Commit()

            '--------------------------------------'

            Dim ee As String = "Eliminacion de Pedido: " + Id.ToString + " | Proveedor: " + grilla.Item(1, grilla.CurrentRow.Index).Value
            class_ConexionODBC.CargoEventoLogQuery(titulo, ee, consulta)

            EjecutoConsulta()
            MsgBox("La operación fue realizada correctamente", vbInformation, vsistema_nombre)


        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " + vbCrLf + vbCrLf & ex.Message, vbCritical, "ATENCION")
            ' Any error from the rollback is ignored so that only the original error is shown.
            Try
                tx.Rollback()
            Catch
            End Try
        End Try

    End Sub


    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerResumenToolStripMenuItem.Click

        If grilla.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim Id As Double = grilla.Item(0, grilla.CurrentRow.Index).Value 'ID
        ' The query for the selected closing is handed to the report form, which opens the cash
        ' report with it.
        Dim Query As String = "SELECT * FROM caja where caja_id = '" & Id & "' "

        My.Forms.CrystalReport.AbroReporte_INFORME_CAJA(Query)
        My.Forms.CrystalReport.Show()

    End Sub
End Class
