' Loads rows from the logs table into a grid and exports the grid to a semicolon-separated file.
' The rows are filtered by type, user, a text within the detail, and a date range. The load
' handler fills the two filter combos. The search and new menu items both call EjecutoConsulta,
' which builds its query from Condiciones. Condiciones also fills the parameter list that the
' query then receives. Export reads only what the grid currently shows, so it writes the result of
' the last search.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

Public Class Logs_LIST
    Private bindingSource1 As New BindingSource()
    Private AdaptadorDeDatos As New SqlDataAdapter()
    Private vtitulo As String = "Sucesos del Sistema"

    Private Sub Logs_LIST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        LIBRERIAS.LlenoCombo_TipoSucesos(ctipo)
        LIBRERIAS.LlenoCombo_Vendedores(cusu)
    End Sub

    Private Sub EjecutoConsulta()
        Try
            Dim parametros As New List(Of OdbcParameter)
            ' Condiciones runs while the string is built, so parametros is already filled when
            ' AddRange runs below.
            Dim consultaSQL As String = "SELECT log_id as ID, log_tipo as Tipo, log_detalle as SUCESO, log_fecha AS FECHA, log_usu AS USUARIO, log_host AS HOST FROM logs " & Condiciones(parametros) & " ORDER BY log_fecha desc"
            Dim adaptador = New OdbcDataAdapter(consultaSQL, class_ConexionODBC.CONN_STRING)
            ' ODBC binds parameters by position, so the list order must match the order of the ?
            ' marks that Condiciones writes.
            adaptador.SelectCommand.Parameters.AddRange(parametros.ToArray())
            Dim tabla As DataTable = New DataTable
            adaptador.Fill(tabla)
            grilla.DataSource = tabla
            ' Column widths are set by index, so they depend on the six columns this SELECT
            ' returns.
            TamanioColumnas()
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Function Condiciones(parametros As List(Of OdbcParameter)) As String
        ' Starting with "1= 1" lets every filter be appended with " and " without checking whether
        ' it comes first.
        Dim str As String = " WHERE 1= 1 "
        If Not ctipo.Text = "TODOS" Then
            str = str & " and log_tipo = ? "
            parametros.Add(New OdbcParameter("log_tipo", ctipo.Text))
        End If

        If Not cusu.Text = "Todos" Then
            str = str & " and log_usu = ? "
            parametros.Add(New OdbcParameter("log_usu", cusu.Text))
        End If

        str = str & " and log_detalle like ?"
        ' The detail filter is always added; an empty tbus gives "%%", which matches any non-null
        ' detail.
        parametros.Add(New OdbcParameter("log_detalle", "%" & tbus.Text & "%"))
        ' Covers whole days: if both pickers hold the same day, the range runs from 00:00:00 to
        ' 23:59:59 of that day.
        str = str & " and log_fecha >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "' " & " and log_fecha <=  '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "
        Return str
    End Function

    Private Sub TamanioColumnas()
        grilla.Columns.Item(0).Width = 50
        grilla.Columns.Item(1).Width = 170
        grilla.Columns.Item(2).Width = 450
        grilla.Columns.Item(3).Width = 130
        grilla.Columns.Item(4).Width = 80
        grilla.Columns.Item(5).Width = 100
    End Sub

    Private Sub menuNuevo_Click(sender As Object, e As EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(sender As Object, e As EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()
        Dim filas As Integer = grilla.Rows.Count
        Dim columnas As Integer = grilla.Columns.Count
        Dim ficheroCSV As String = Application.StartupPath & "\sucesos_list.csv"
        Dim fs As Stream = AbroArchivoExportacion(ficheroCSV)
        ' A Nothing stream means no file was opened, so the export stops here.
        If fs Is Nothing Then Exit Sub
        Dim ficheroEsc As New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim str As Object = ""
        Try

        'escribo los nombres de las columnas
        For i As Integer = 0 To columnas - 1 Step 1
            str = str & grilla.Columns.Item(i).Name & ";"
        Next
        ' Drops the trailing ";"; Math.Max keeps the length at zero or more when the grid has no
        ' columns.
        str = Mid(str, 1, Math.Max(0, str.ToString.Length - 1))
        ficheroEsc.WriteLine(str)
        ' Cleared so the next line starts empty; Nothing concatenated with text acts as an empty
        ' string.
        str = Nothing

        'escribo los datos
        For f As Integer = 0 To filas - 1 Step 1
            For c As Integer = 0 To columnas - 1 Step 1
                str = str & CampoCsv(grilla.Item(c, f).Value) & ";"
            Next
            str = Mid(str, 1, str.ToString.Length - 1)
            ficheroEsc.WriteLine(str)
            str = Nothing
        Next

        Finally
            ' Closing in Finally flushes and releases the file even if writing fails, before
            ' Process.Start opens it.
            ficheroEsc.Close()
        End Try
        Try
            ' Opens the CSV with the program the system associates with it; any failure is shown
            ' rather than thrown.
            Process.Start(ficheroCSV)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub menuSalir_Click(sender As Object, e As EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub menuBuscar_Click(sender As Object, e As EventArgs) Handles menuBuscar.Click
        EjecutoConsulta()
    End Sub

    Private Sub cusu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cusu.SelectedIndexChanged

    End Sub
End Class
