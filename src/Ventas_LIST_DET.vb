Imports System.Data.Odbc

''' <summary>
''' Lists sale detail lines by product between two dates, filtered by the combos and the product
''' text, and appends a totals row. The same WHERE clause also drives the export and printed
''' reports.
''' </summary>
Public Class Ventas_LIST_DET

    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlClient.SqlDataAdapter()
    Dim vtitulo As String = "LISTADO DE ENTREGAS DETALLADO POR PRODUCTO"
    Dim rep_titulo As String = ""
    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = vtitulo

        LlenoCombo_RUBROS(crub)
        crub.Items.Add("Todos")
        crub.Text = "Todos"
        LlenoCombo_MARCAS(cmar)
        cmar.Items.Add("Todos")
        cmar.Text = "Todos"

        LlenoCombo_DESTINATARIOS_DES(cdes)
        cdes.Items.Add("TODOS")
        cdes.Text = "TODOS"

        LlenoCombo_Estados_Factura(cest, "Sin Estado")

    End Sub
    Private Sub EjecutoConsulta()
        Try
            Dim strSql As String

            ' Column positions in this SELECT fix the grid indexes used below: 1 is Producto, 3 is
            ' TCosto and 4 is TPrecio. For example, a line with Cant 3 and unit cost 10 gives
            ' TCosto 30.
            strSql = "SELECT prod_id as Codigo, prod_desc as Producto, prod_cant as Cant,(prod_precos* prod_cant) as TCosto, (prod_preciou * prod_cant) as TPrecio , fact_estado as Estado,fecha as Fecha, origen as Origen, destino as Destino, numero as Nro " & _
                      "  FROM view_ventas_detalle " & Condiciones()
            Dim oAdp As OdbcDataAdapter = New OdbcDataAdapter(strSql, class_ConexionODBC.CONN_STRING)
            Dim oDs As DataTable = New DataTable
            ' This empty row is added after the fill, so it becomes the last grid row. That row
            ' holds the "TOTAL" label and the sums of columns 3 and 4.
            Dim NewRow As DataRow = oDs.NewRow ''defino fila

            oAdp.Fill(oDs)  ''lleno dataset

            oDs.Rows.Add(NewRow) ''agrego la fila


            grilla.DataSource = oDs

            grilla.Item(1, grilla.RowCount - 1).Value = "TOTAL"
            ' SumoColumna runs while this row's cells are still DBNull, so they are skipped and
            ' the total covers only the data rows.
            grilla.Item(3, grilla.RowCount - 1).Value = SumoColumna(3)
            grilla.Item(4, grilla.RowCount - 1).Value = SumoColumna(4)


            TamanioColumnas()
            lcant.Text = "Cantidad de Registros: " & grilla.RowCount.ToString()

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds every non-null cell of column unaCol across all grid rows and rounds to
    ''' inicioCentral.sys_cant_dec decimals. For example, 12.341 and 7.1 with 2 decimals gives
    ''' 19.44. On an empty grid it leaves early and returns 0.
    ''' </summary>
    Private Function SumoColumna(ByVal unaCol As Integer) As Double
        Dim x As Integer
        Dim suma2 As Double
        If Me.grilla.RowCount = 0 Then Exit Function
        x = Me.grilla.CurrentCell.ColumnIndex
        For Each row As DataGridViewRow In Me.grilla.Rows
            If Not IsDBNull(row.Cells(unaCol).Value) Then
                suma2 = suma2 + CDbl(row.Cells(unaCol).Value)
            End If
        Next

        Return Math.Round(suma2, inicioCentral.sys_cant_dec)

    End Function
    ''' <summary>
    ''' Builds the WHERE clause shared by the grid query and both report queries. It always excludes
    ''' 'Eliminado' invoices and appends inicioCentral.vCondicionAdmin.
    ''' </summary>
    Private Function Condiciones() As String
        rep_titulo = ""
        Dim sSQL = " WHERE 1= 1 and fact_estado <> 'Eliminado' " & inicioCentral.vCondicionAdmin

        If LCase(cdes.Text) <> LCase("Todos") Then
            ' Single quotes are doubled so the text stays inside the SQL literal, so O'Neil
            ' becomes 'O''Neil'.
            sSQL = sSQL + " AND destino = '" + Replace(cdes.Text, "'", "''") + "' "
        End If

        If LCase(cest.Text) <> LCase("Todos") Then
            sSQL = sSQL + " AND fact_estado = '" + Replace(cest.Text, "'", "''") + "' "
        End If

        If crub.Text <> "Todos" Then
            ' Rubro and marca are prefix matches, so "Beb" also matches "Bebidas".
            sSQL = sSQL + " and (rubro like '" & Replace(crub.Text, "'", "''") & "%' ) "
        End If

        If cmar.Text <> "Todos" Then
            sSQL = sSQL + " and (marca like '" & Replace(cmar.Text, "'", "''") & "%' ) "
        End If

        ' This is a substring match. With tprod empty it becomes LIKE '%%', which matches every
        ' product.
        sSQL = sSQL + " AND prod_desc like '%" + Replace(tprod.Text, "'", "''") + "%' "

        ' The range runs from the start of fecha1's day to the last second of fecha2's day, so
        ' both end days are included.
        sSQL = sSQL + " and fecha >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "' " _
        + " and fecha <= " & " " + " '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "

        Return sSQL


    End Function
    ''' <summary>
    ''' The widths and alignments assume the ten-column layout of the SELECT in EjecutoConsulta. It
    ''' must run after the grid is bound.
    ''' </summary>
    Private Sub TamanioColumnas()   'con esto ajusto el tamaño de las columnas del datagrid

        grilla.Font = New Font("Arial ", 9, FontStyle.Regular)
        grilla.Columns(0).Width = 80

        grilla.Columns(1).Width = 200

        grilla.Columns(2).Width = 50
        grilla.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(3).Width = 80
        grilla.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(4).Width = 80
        grilla.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        grilla.Columns(5).Width = 120
        grilla.Columns(6).Width = 120

        grilla.Columns(7).Width = 200
        grilla.Columns(8).Width = 200


    End Sub
    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub
    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    ''' <summary>
    ''' Writes every grid row, including the totals row, as semicolon-separated UTF-8 text to
    ''' ventas_detalle.csv next to the executable. It then opens the file with its associated
    ''' program.
    ''' </summary>
    Private Sub Exportar()
        Dim i As Object
        Dim Celda1 As Object, row As Object
        Dim filas As Integer = grilla.Rows.Count
        Dim columnas As Integer = grilla.Columns.Count

        Dim ruta As String = Application.StartupPath() + "\ventas_detalle.csv"

        If grilla.Rows.Count = 0 Then Exit Sub

        Dim stream As System.IO.Stream = AbroArchivoExportacion(ruta)
        ' AbroArchivoExportacion may return Nothing, and then nothing is written.
        If stream Is Nothing Then Exit Sub
        Dim sw As New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8) ''habia utf7
        'Creo los encabezados de columna 
        Celda1 = ""
        For i = 0 To columnas - 1
            ' Headers come from the grid column Names, and the Mid below removes the trailing
            ' semicolon.
            Celda1 = Celda1 & grilla.Columns(i).Name & ";"
        Next
        Celda1 = Mid(Celda1, 1, Celda1.ToString.Length - 1)
        sw.WriteLine(Celda1)
        ' Resetting to Nothing starts each row empty, because & treats Nothing as an empty string.
        Celda1 = Nothing
        'Creo las filas 
        For row = 0 To filas - 1
            For i = 0 To columnas - 1
                ' Each value goes through CampoCsv before it is joined with semicolons.
                Celda1 = Celda1 & CampoCsv(grilla.Item(i, row).Value) & ";"
            Next
            Celda1 = Mid(Celda1, 1, Celda1.ToString.Length - 1)
            sw.WriteLine(Celda1)
            Celda1 = Nothing
        Next
        sw.Close()
        Try
            System.Diagnostics.Process.Start(ruta)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub
    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click

        ' This uses the same filters as the grid but selects all view columns for the report.
        Dim sSql As String = "SELECT * FROM view_ventas_detalle " & Condiciones()

        CrystalReport.AbroReporte_INFORME_VENTAS_DETALLE(sSql, rep_titulo)
        CrystalReport.Show()

    End Sub
    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerResumenToolStripMenuItem.Click
        Dim nro As Double
        Dim sSql As String
        If grilla.Rows.Count = 0 Then Exit Sub

        ' The sale number comes from the Nro column of the selected grid row.
        nro = grilla.Item("Nro", grilla.CurrentRow.Index).Value
        sSql = "SELECT * FROM view_ventas_detalle where numero = '" & nro & "' "
        CrystalReport.AbroReporte_VENTAS_DETALLE(sSql)
        CrystalReport.Show()
    End Sub
    Private Sub ImprimirPedidoXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirPedidoXToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then Exit Sub

        Dim sSql As String
        ' Unlike the summary report, here the number is put into the SQL without quotes.
        sSql = "SELECT * FROM view_ventas_detalle  WHERE   numero= " & grilla.Item("Nro", grilla.CurrentRow.Index).Value & " "
        CrystalReport.AbroReporte_REMITO_CLIENTE(sSql, "PEDIDO (X)")
        CrystalReport.Show()
    End Sub
    Private Sub VerGestionDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerGestionDeVentaToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then Exit Sub
        ' The management form is shown first, and then told which sale to select.
        Ventas_GESTION.Show()
        Ventas_GESTION.SeleccionoVentaRemotamente(grilla.Item("Nro", grilla.CurrentRow.Index).Value)
    End Sub
    Private Sub cest_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cest.SelectedIndexChanged

    End Sub
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub
    Private Sub bImprimirGanancia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bImprimirGanancia.Click
        ' This is the same filtered query as menuImprimir, but it goes to the report with profits,
        ' titled with vtitulo.
        Dim sSql As String = "SELECT * FROM view_ventas_detalle " & Condiciones()
        CrystalReport.AbroReporte_INFORME_VENTAS_DETALLE_CON_GANANCIAS(sSql, vtitulo)
        CrystalReport.Show()
    End Sub
End Class
