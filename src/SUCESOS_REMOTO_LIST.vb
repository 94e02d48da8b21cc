' Lists remote update-log entries filtered by a date range and an optional type text, shows them
' in a grid, and can export them as a semicolon-separated file. The refresh button and menu both
' call EjecutoConsulta. It opens the remote connection, builds the WHERE clause with Condiciones,
' fills a DataTable through ODBC and binds it to the grid, whose widths TamanioColumnas sets. From
' the grid, a double-click opens the row in a product editor, and Enter sets vseleccion and closes
' the form.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

Public Class SUCESOS_REMOTO_LIST

    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New System.Data.SqlClient.SqlDataAdapter

    Dim unProducto As Productos_CLASS

    ''' <summary>
    ''' Set to True only by pressing Enter in the grid, just before the form closes.
    ''' </summary>
    Public vseleccion As Boolean
    Public vlimite As String = ""
    Public vLlamado_por As String = ""
    Private vConected As Boolean = False

    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub bREQUERIR_REPORTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bREQUERIR_REPORTE.Click

        Me.EjecutoConsulta()
    End Sub

    Private Sub EjecutoConsulta()

        class_ConexionRemota.AbrirConexion_Remota(inicioCentral.BD_host_usu, inicioCentral.BD_host_pas, inicioCentral.BD_host, inicioCentral.BD_host_db)

        ' If the remote connection did not open, the query is skipped after the message.
        If class_ConexionRemota.EstaConectadaBaseRemota() = False Then
            MsgBox("Error al conectarse con Base de Intercambio", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        Try
            Dim consulta As String
            consulta = "SELECT id, fecha, tipo, usuario, host, cant_art FROM logs_actualizaciones   " &
                        Condiciones() &
                       "  ORDER BY id desc "

            Dim Dadapter As New System.Data.Odbc.OdbcDataAdapter(consulta, class_ConexionRemota.CONN_STRING_REMOTA)
            If tdes.Text <> "" Then
                ' ODBC binds parameters by position, so the name is ignored. What matters is that
                ' this parameter is added under the same tdes.Text test that makes Condiciones
                ' emit its single "?". Typing "precio" binds "%precio%", which matches any tipo
                ' containing that text.
                Dadapter.SelectCommand.Parameters.AddWithValue("@tipo", "%" & tdes.Text & "%")
            End If
            Dim categorias As New DataTable()
            Dadapter.Fill(categorias)
            bindingSource1.DataSource = categorias

            grilla.DataSource = categorias
            ' Column widths are set by index, so this relies on the six columns selected above, in
            ' that order.
            Me.TamanioColumnas()
            lcant.Text = "Cantidad de Registros: " & grilla.Rows.Count.ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Function Condiciones() As String
        ' The always-true condition lets every later filter begin with AND.
        Dim locsql As String = " WHERE 1= 1  "

        If tdes.Text <> "" Then
            locsql += " AND tipo like ? "
        End If

        ' Only the date part of each picker is used, so the range covers fecha1's day from
        ' midnight through the last second of fecha2's day, both inclusive.
        locsql += " and fecha >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "' " & _
                  " and fecha <=  '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "


        Return locsql
    End Function
    Private Sub TamanioColumnas()
        grilla.Columns(0).Width = 50
        grilla.Columns(1).Width = 110
        grilla.Columns(2).Width = 460
        grilla.Columns(3).Width = 80
        grilla.Columns(4).Width = 100
        grilla.Columns(5).Width = 80

        ' Column 5 is cant_art, a count, so it is right-aligned.
        grilla.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click

        Me.EjecutoConsulta()
    End Sub

    '//exportar a execel
    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()

        Dim row_select As Integer = grilla.Rows.Count
        Dim col_select As Integer = grilla.Columns.Count
        Dim file_name As String

        ' With no columns bound (no query run yet) there is nothing to export.
        If col_select = 0 Then Exit Sub

        file_name = System.Windows.Forms.Application.StartupPath + "\suceso_remoto.csv"

        Dim stm As Stream = AbroArchivoExportacion(file_name)
        ' A Nothing stream from AbroArchivoExportacion ends the export without writing.
        If stm Is Nothing Then Exit Sub
        Dim sw As StreamWriter = New StreamWriter(stm, Encoding.UTF8)

        Dim str_linea = ""

        For i = 0 To col_select - 1
            str_linea = str_linea & grilla.Columns.Item(i).Name & ";"
        Next

        ' Drops the trailing separator, so "id;fecha;" becomes "id;fecha".
        str_linea = Mid(str_linea, 1, str_linea.ToString.Length - 1)

        sw.WriteLine(str_linea)
        ' Resetting to Nothing works because VB string concatenation treats Nothing as an empty
        ' string.
        str_linea = Nothing

        For j = 0 To row_select - 1
            For i = 0 To col_select - 1
                ' Grid Item takes column first, then row; each value passes through CampoCsv
                ' before being joined.
                str_linea = str_linea & CampoCsv(grilla.Item(i, j).Value) & ";"
            Next

            str_linea = Mid(str_linea, 1, str_linea.ToString.Length - 1)
            sw.WriteLine(str_linea)
            str_linea = Nothing
        Next

        ' The writer is closed before the file is opened so its buffered text is written out.
        sw.Close()

        Try
            Process.Start(file_name)

        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, exc.Source)
        End Try

    End Sub


    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Turns an apostrophe into an acute accent, Escape closes the form, and Enter is turned
        ' into Tab to move focus.
        If e.KeyChar = "'" Then e.KeyChar = "´"
        If e.KeyChar = Chr(27) Then  'boton esacape
            e.Handled = True
            Close()
        End If
        If e.KeyChar = Chr(13) Then  ' boton enter
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub


    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()
    End Sub
    'Cuando selecciono el producto en el LIST
    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Enter Then
            vseleccion = True
            RetornoProducto()
            ' Suppressing the key stops the grid from also moving to the next row.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub
    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(27) Then  'boton Escape
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Function RetornoProducto() As String
        '// si anda mal escapa
        On Error Resume Next
        ' If there is no current row, the error is skipped and the function returns Nothing.
        RetornoProducto = grilla.Item(0, grilla.CurrentRow.Index).Value
    End Function

    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()
    End Sub

    Private Sub AbroProducto()
        Dim ABM As New Productos_ABM

        If grilla.Rows.Count = 0 Then Exit Sub
        ' The editor is shown first and then loaded with the value in column 0 of the current row.
        ABM.Show()
        ABM.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow.Index).Value)
        ABM.Focus()
    End Sub

    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.EjecutoConsulta()
    End Sub
End Class
