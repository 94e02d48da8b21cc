' Lists imported payment records filtered by client and payment date, shows them in a grid, and
' can export the grid to a semicolon-separated file. On load, the client combo is filled. The
' Nuevo menu then builds a query from the current filters and binds the result to the grid. Column
' layout depends on the SELECT list keeping its order of eleven columns. Export reads whatever the
' grid currently holds, so it reflects the last query run.
Imports System.Data.SqlClient
Imports System.IO
Public Class PAGOS_IMORT_LIST_RAPIPAGO
    Private bindingSource1 As New BindingSource()
    Private AdaptadorDeDatos As New SqlDataAdapter()

    Private vtitulo As String = "PAGOS IMPORTADOS AL SISTEMA"


    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        LlenoCombo_CLIENTES(cclie)
    End Sub

    Private Sub EjecutoConsulta()
        Try

            ' The WHERE text from Condiciones sits between the table name and the ORDER BY, so it
            ' must start with " WHERE".
            Dim sql As String = "SELECT fecproc,feccrea, identclie, cliente, moneda, importe, terminal, fecpay, hspay, secterm, barcode FROM import_rapipago " + Condiciones() + " ORDER BY fecpay asc"
            Dim adapter As New Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
            Dim datatable As New DataTable()
            ' Fill opens and closes the ODBC connection itself. On any error a message is shown
            ' and the previous grid contents stay in place.
            adapter.Fill(datatable)
            Me.grilla.DataSource = datatable
            TamanioColumnas()
            Me.lcant.Text = "Cantidad de Registros: " & Me.grilla.RowCount.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Function Condiciones() As String

        ' condiciones
        Dim sWhere As String = " WHERE 1= 1 "

        If cclie.Text <> "Todos" Then
            ' Single quotes in the client name are doubled so the name stays inside the SQL
            ' literal, e.g. O'Neil becomes 'O''Neil'.
            sWhere &= " and cliente = '" & cclie.Text.Replace("'", "''") & "' "
        End If

        ' The range is inclusive on both ends: from midnight of fecha1 to 23:59:59 of fecha2.
        ' Equal dates therefore select one whole day.
        sWhere &= " and fecpay >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "' " & _
         " and fecpay <=  '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "
        Return sWhere

    End Function

    Private Sub TamanioColumnas()

        grilla.Font = New Font("Arial ", 10, FontStyle.Regular)

        ' Indexes follow the SELECT order in EjecutoConsulta, so reordering or adding query
        ' columns requires updating these lines.
        grilla.Columns(0).Width = 90 : grilla.Columns(0).ReadOnly = True
        grilla.Columns(1).Width = 90 : grilla.Columns(1).ReadOnly = True
        grilla.Columns(2).Width = 60 : grilla.Columns(2).ReadOnly = True
        grilla.Columns(3).Width = 150 : grilla.Columns(3).ReadOnly = True
        grilla.Columns(4).Width = 60 : grilla.Columns(4).ReadOnly = True
        ' Column 5 is importe, right-aligned so amounts line up.
        grilla.Columns(5).Width = 60 : grilla.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight : grilla.Columns(5).ReadOnly = True
        grilla.Columns(6).Width = 60 : grilla.Columns(6).ReadOnly = True
        grilla.Columns(7).Width = 90 : grilla.Columns(7).ReadOnly = True
        grilla.Columns(8).Width = 60 : grilla.Columns(8).ReadOnly = True
        grilla.Columns(9).Width = 70 : grilla.Columns(9).ReadOnly = True
        grilla.Columns(10).Width = 150 : grilla.Columns(10).ReadOnly = True
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub Exportar()
        ' Variables para exportar

        Dim Fila As Object
        Dim Columna As Object
        Dim renglon As Object

        Dim NroFilas As Integer = grilla.Rows.Count
        Dim NroColumnas As Integer = grilla.Columns.Count


        'Archivo temporal
        'Aquí vas directamente a la ruta donde quieres generar el archivo


        Dim archivoTemporal As String = Application.StartupPath & "\" & "rapipago_list.csv"


        ' An empty grid returns before any file is opened.
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim Stream As Stream = AbroArchivoExportacion(archivoTemporal)
        If Stream Is Nothing Then Exit Sub
        Dim Writer As New StreamWriter(Stream, System.Text.Encoding.UTF8)

        renglon = ""

        For Columna = 0 To NroColumnas - 1 Step 1
            renglon = renglon & grilla.Columns.Item(Columna).Name & ";"
        Next
        ' Mid drops the trailing separator, e.g. "fecproc;feccrea;" becomes "fecproc;feccrea".
        renglon = Mid(renglon, 1, renglon.ToString.Length - 1)
        Writer.WriteLine(renglon)
        ' Resetting to Nothing works because VB concatenation treats Nothing as an empty string on
        ' the next row.
        renglon = Nothing

        For Fila = 0 To NroFilas - 1 Step 1
            For Columna = 0 To NroColumnas - 1 Step 1
                renglon = renglon & CampoCsv(grilla.Item(Columna, Fila).Value) & ";"
            Next
            renglon = Mid(renglon, 1, renglon.ToString.Length - 1)
            Writer.WriteLine(renglon)
            renglon = Nothing

        Next

        ' Closing flushes and closes the underlying stream. Process.Start opens the file
        ' afterwards with its associated application.
        Writer.Close()

        Try
            Process.Start(archivoTemporal)
        Catch errores As Exception
            MsgBox(errores.Message, MsgBoxStyle.Critical, errores.Source)
        End Try
    End Sub


    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim vtitulo As String
        Dim sql As String

        vtitulo = "INFORME DE GANANCIA DE PROVEEDORES"

        ' This reuses the form's client and date filters. Per supplier, it sums price times
        ' quantity minus cost, e.g. 10*3-5 = 25, and sorts suppliers from the highest total down.
        sql = "SELECT prov_razsoc as prod_desc, sum((prod_preciou*prod_cant)- prod_precos) as prod_cant " & _
                " FROM view_ventas_detalle " + Condiciones() + "  GROUP by prov_razsoc ORDER BY sum((prod_preciou*prod_cant)- prod_precos) desc"

        CrystalReport.AbroReporte_INFORME_GANANCIA_PROV_MAR_RUB(sql, vtitulo)

        CrystalReport.Show()

    End Sub
End Class
