''' <summary>
''' Lists one salesperson's commission-eligible sales, exports or prints them, and records a
''' settlement. Load runs EjecutoConsulta, which adds the filter from Condiciones to a two-part
''' query, binds the result to the grid and totals column 7 with SumoColumna. GuardoLIQUIDACION runs
''' in one transaction: it writes a header row and its detail rows, then changes comision_vendedor
''' from 'SI' to 'XX' so those rows drop out of the listing, and reloads the grid. unVendedor must
''' be set before the form is shown, because every query and the log entry read it.
''' </summary>
Public Class Ventas_LIQUIDACION
    ''' <summary>
    ''' Set by the caller. Condiciones escapes it into the fact_vendedor filter, and
    ''' GuardoLIQUIDACION stores it as the settlement's vendedor.
    ''' </summary>
    Public unVendedor As String

    Private bindingSource1 As New BindingSource()
    Private AdaptadorDeDatos As New SqlClient.SqlDataAdapter()

    ''' <summary>
    ''' Used as both the window caption and the heading label on load.
    ''' </summary>
    Private vtitulo As String = "Listado de Liquidaciones"

    ''' <summary>
    ''' Condiciones clears this on each call, and menuImprimir_Click passes it to the report after
    ''' calling Condiciones.
    ''' </summary>
    Private rep_titulo As String = ""


    Private Sub Ventas_LIQUIDACION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '------------------------------------------------------------
        'Cerrar el formulario con la tecla ESC
        '------------------------------------------------------------
        If e.KeyChar = Chr(27) Then
            ' Marking the key handled stops the ESC character from being processed further once
            ' the form closes.
            e.Handled = True
            Me.Close()
        End If
       
    End Sub


    ''' <summary>
    ''' Fills the grid as soon as the form opens, which is why unVendedor has to be assigned
    ''' beforehand.
    ''' </summary>
    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        EjecutoConsulta()
    End Sub


    ''' <summary>
    ''' Runs on load, from menuNuevo_Click and after a save. Any failure goes to the message box and
    ''' leaves the grid as it was.
    ''' </summary>
    Sub EjecutoConsulta()
        Try
            'CARGO LA GRILLA

            Dim CadenaConsulta As String
            ' Each row is 5% of the amount less 21% of itself: 1000 gives 1000 - 210 = 790 without
            ' VAT and 39.50 commission. The first half lists account payments, the second whole
            ' invoices, both under the same Condiciones filter. UNION ALL keeps rows that match
            ' in every column.
            CadenaConsulta = "SELECT f.fact_id as Nro, fiscal_numero as Factura,fecha as Fecha,clie_nomyape  as Cliente, " & _
            "'PAGO CTA CTE' as operacion,monto, round((monto - (monto*21/100)),2) as TotalSinIva, round(((monto - (monto*21/100))*5/100),2) as Comision  FROM factura f INNER JOIN cuenta_corriente cc ON f.fact_id=cc.fact_id INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id  where cc.comision_vendedor='SI' " & Condiciones() & _
            "UNION ALL SELECT f.fact_id as Nro, fiscal_numero as Factura,fact_fecha  as Fecha, clie_nomyape as Cliente,fact_tipo as operacion, fact_total, " & _
            "round((fact_total - (fact_total*21/100)),2) as TotalSinIva, round(((fact_total - (fact_total*21/100))*5/100),2) as Comision  FROM factura f INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id where comision_vendedor='SI' " & Condiciones()

            ' Condiciones is appended to both halves because each SELECT in the UNION has its own
            ' WHERE. Fill opens and closes the connection itself.
            Dim sqlDatos As New Odbc.OdbcDataAdapter(CadenaConsulta, class_ConexionODBC.CONN_STRING)
            Dim dtDatos As New DataTable

            sqlDatos.Fill(dtDatos)
            ' Each run binds a new DataTable, so grid columns 0–7 follow the SELECT order that
            ' TamanioColumnas and SumoColumna(7) index by position.
            grilla.DataSource = dtDatos

            TamanioColumnas()

            lcant.Text = "Cantidad de Registros: " & grilla.RowCount.ToString
            ' Column 7 is Comision, so this label shows the amount that GuardoLIQUIDACION will
            ' store and log.
            lcom.Text = "Total Comision $ " & SumoColumna(7).ToString

        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a fragment that starts with " and", so callers must place it after an existing WHERE
    ''' clause.
    ''' </summary>
    Private Function Condiciones() As String

        'inicializo el titulo del informe
        rep_titulo = ""
        '-------------------------------------------------------------------------------------

        Dim sqlCondiciones As String

        sqlCondiciones = " and fact_estado <> 'Eliminado' "
        ' Backslashes are doubled first, then single quotes. A name such as D'Ana\x becomes
        ' 'D''Ana\\x' inside the literal.
        sqlCondiciones = sqlCondiciones & " AND fact_vendedor = '" & Replace(Replace(Me.unVendedor, "\", "\\"), "'", "''") & "' "

        Condiciones = sqlCondiciones
        '-------------------------------------------------------------------------------------
    End Function



    ''' <summary>
    ''' Columns are addressed by index, so a query with fewer than eight columns throws here, and
    ''' EjecutoConsulta's Catch reports it. Columns 5–7 hold amounts and are right-aligned.
    ''' </summary>
    Private Sub TamanioColumnas()

        Me.grilla.Font = New System.Drawing.Font("Arial ", 9, FontStyle.Regular)


        grilla.Columns(0).Width = 60
        grilla.Columns(1).Width = 60


        grilla.Columns(2).Width = 120

        grilla.Columns(3).Width = 180
        grilla.Columns(4).Width = 120

        grilla.Columns(5).Width = 80
        grilla.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(6).Width = 80
        grilla.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(7).Width = 80
        grilla.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub


    'EXPORTAR...

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub


    ''' <summary>
    ''' Writes the grid as semicolon-separated text to liquidacion.csv in the startup folder: a
    ''' header row of column names, then each cell passed through CampoCsv. It then opens the file.
    ''' </summary>
    Private Sub Exportar()
        'obtenemos un string con datos de exportacion a excel
        Dim fila, columna As Object
        Dim cant_fila, cant_col As Integer
        Dim txtLinea As Object

        'Obtengo la cantidad de filas que contiene el grid 
        'y almaceno el resultado en cant_fila...

        cant_fila = grilla.Rows.Count
        cant_col = grilla.Columns.Count
        Dim Filname As String = Application.StartupPath & "\liquidacion.csv"

        'Si no hay datos en la grilla de Master...
        'Salgo de la rutina...
        If grilla.Rows.Count = 0 Then Exit Sub

        Dim fs As System.IO.Stream = AbroArchivoExportacion(Filname)
        ' If AbroArchivoExportacion returns Nothing, the export stops before anything is written.
        If fs Is Nothing Then Exit Sub
        Dim sw As New System.IO.StreamWriter(fs, System.Text.Encoding.UTF8)

        'Obtengo los nombres de las columnas de destino

        txtLinea = ""
        For columna = 0 To cant_col - 1
            txtLinea = txtLinea & grilla.Columns(columna).Name & ";"
        Next

        ' Removes the trailing separator, so "Nro;Factura;" becomes "Nro;Factura".
        txtLinea = Mid(txtLinea, 1, txtLinea.ToString.Length - 1)
        sw.WriteLine(txtLinea)
        ' Resetting to Nothing makes the next line start empty, because Nothing concatenates as an
        ' empty string.
        txtLinea = Nothing   'Limpio la variable...

        'Obtengo los datos de la grilla...

        For fila = 0 To cant_fila - 1
            For columna = 0 To cant_col - 1
                ' Item takes the column index first and the row index second.
                txtLinea = txtLinea & CampoCsv(grilla.Item(columna, fila).Value) & ";"
            Next
            txtLinea = Mid(txtLinea, 1, txtLinea.ToString.Length - 1)
            sw.WriteLine(txtLinea)
            txtLinea = Nothing   'Limpio la variable...
        Next

        ' Closing flushes the writer and its stream, so the file is complete before Process.Start
        ' opens it.
        sw.Close()

        Try
            ' Starting a file path opens it with the program associated with .csv. Failures are
            ' only reported.
            Process.Start(Filname)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub


    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        Dim wSQL As String

        ' Inside the subquery, vendedor is aliased as fact_vendedor so that the filter from
        ' Condiciones resolves. "1= 1" gives the fragment's leading " and" something to follow.
        wSQL = "SELECT * FROM (SELECT *, vendedor AS fact_vendedor FROM view_ventas) v WHERE 1= 1 " & Condiciones()
        CrystalReport.AbroReporte_INFORME_VENTAS(wSQL, rep_titulo)
        CrystalReport.Show()

    End Sub

    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim wSQL As String
        Dim CodigoFactura As Double


        'obtengo la factura que esta en el Master

        If grilla.Rows.Count = 0 Then Exit Sub

        ' Column 0 is Nro, the fact_id of the selected row.
        CodigoFactura = grilla.Item(0, grilla.CurrentRow.Index).Value
        wSQL = "SELECT * FROM view_ventas_detalle where numero = '" & CodigoFactura & "' "
        CrystalReport.AbroReporte_VENTAS_DETALLE(wSQL)
        CrystalReport.Show()

    End Sub


    Private Sub ImprimirPedidoXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim wSQL As String

        'VISUALIZAR LA VENTA ELEGIDA EN EL MODO NORMAL
        If grilla.Rows.Count = 0 Then Exit Sub

        ' Unlike VerResumen, the Nro is placed here without quotes.
        wSQL = "SELECT * FROM view_ventas_detalle  WHERE   numero= " & grilla.Item(0, grilla.CurrentRow.Index).Value & " "
        CrystalReport.AbroReporte_REMITO_CLIENTE(wSQL, "PEDIDO (X)")
        CrystalReport.Show()

    End Sub


    Private Sub VerGestionDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If grilla.Rows.Count = 0 Then Exit Sub

        Ventas_GESTION.Show()

        ' The sale is selected after Show, so the management form is already loaded when it
        ' receives the Nro.
        Ventas_GESTION.SeleccionoVentaRemotamente(grilla.Item(0, grilla.CurrentRow.Index).Value)

    End Sub


    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Val reads each cell as a number, so 39.5 and 12.25 add up to 51.75. The sum is rounded to
    ''' inicioCentral.sys_cant_dec decimals.
    ''' </summary>
    Private Function SumoColumna(ByVal unaCol As Integer) As Double

        Dim total, acumulador As Double
        Dim r As DataGridViewRow


        ' An empty grid returns 0, because total is never assigned.
        If grilla.RowCount = 0 Then Return total
        Dim c As Integer = grilla.CurrentCell.ColumnIndex

        For Each r In grilla.Rows
            acumulador = acumulador + Val(r.Cells(unaCol).Value)
        Next

        Return Math.Round(acumulador, inicioCentral.sys_cant_dec)

    End Function


    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click

        ' Button2 (No) is the default, so pressing Enter does not save.
        Dim resp As MsgBoxResult = MessageBox.Show("¿Esta seguro que deseea guardar la liquidacion?," & vbCr & _
                                        "Una vez efectuada no puede deshacerse", _
                                        vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

        ' DialogResult.No and MsgBoxResult.No both have the value 7, so comparing the two enums
        ' works.
        If resp = MsgBoxResult.No Then Exit Sub

        GuardoLIQUIDACION()
    End Sub


    'grabado de factura 
    Private Sub GuardoLIQUIDACION()
        ' All four statements share one transaction on class_ConexionODBC.CONN, and any error
        ' rolls back all of them.
        Dim cmd As New System.Data.Odbc.OdbcCommand
        cmd.Connection = class_ConexionODBC.CONN

        Dim tr As System.Data.Odbc.OdbcTransaction = class_ConexionODBC.CONN.BeginTransaction

        Try

            cmd.Connection = class_ConexionODBC.CONN
            cmd.Transaction = tr

            ' The header amount is the grid's commission total, while the detail rows below are
            ' recomputed by the database with the same filter.
            cmd.CommandText = "INSERT INTO liquidaciones (fecha,vendedor,monto) " & _
                "VALUES ('" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "','" & Replace(Replace(Me.unVendedor, "\", "\\"), "'", "''") & "', '" & Convertir(CStr(SumoColumna(7))) & "')  "

            cmd.ExecuteNonQuery()

            ' ultimoId is read through the same transaction and becomes liq_id on every detail
            ' row.
            Dim ultimoId As Double = LIBRERIAS.LastInsertID(tr)


            cmd.CommandText = "INSERT INTO liquidaciones_det (fact_id, factura_fiscal,fecha,cliente,operacion,monto,montosiniva,comision,liq_id) " & _
             " SELECT f.fact_id as Nro, fiscal_numero as Factura,fecha as Fecha,clie_nomyape  as Cliente, " & _
             "'PAGO CTA CTE' as operacion,monto, round((monto - (monto*21/100)),2) as TotalSinIva, round(((monto - (monto*21/100))*5/100),2) as Comision, '" & ultimoId & "'  FROM factura f INNER JOIN cuenta_corriente cc ON f.fact_id=cc.fact_id INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id  where cc.comision_vendedor='SI' " & Condiciones() & _
            "UNION ALL SELECT f.fact_id as Nro, fiscal_numero as Factura,fact_fecha  as Fecha, clie_nomyape as Cliente,fact_tipo as operacion, fact_total, " & _
            "round((fact_total - (fact_total*21/100)),2) as TotalSinIva, round(((fact_total - (fact_total*21/100))*5/100),2) as Comision, '" & ultimoId & "'  FROM factura f INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id where comision_vendedor='SI' " & Condiciones()

            ' The detail rows must be copied before the updates below, because once 'SI' becomes
            ' 'XX' this SELECT would match nothing.
            cmd.ExecuteNonQuery()


            'Cambio el estado de las FACtura liquidadas
            cmd.CommandText = "UPDATE factura set comision_vendedor='XX' " & _
             "where comision_vendedor='SI'   " & Condiciones()

            ' Marks the invoice rows covered by the filter as settled.
            cmd.ExecuteNonQuery()


            'Cambio el estado de las cuento corriente liquidadas
            cmd.CommandText = "UPDATE cuenta_corriente cc INNER JOIN factura f ON f.fact_id=cc.fact_id INNER JOIN factura_cliente fc ON f.fact_id = fc.fact_id set cc.comision_vendedor='XX' " & _
            " where cc.comision_vendedor='SI'   " & Condiciones()
            ' The joins are there so that fact_estado and fact_vendedor from Condiciones resolve
            ' while updating cuenta_corriente.
            cmd.ExecuteNonQuery()

            tr.Commit()

            ' Logged only after the commit. It uses lcom.Text, the total from the last listing.
            class_ConexionODBC.CargoEventoLog("Liquidacion a Vendedor", Me.unVendedor & " | Monto: " & lcom.Text)

            MsgBox("La liquidacion ha sido guardada correctamente", MsgBoxStyle.Information, vsistema_nombre)

            ' Reloading shows the grid without the rows just settled.
            EjecutoConsulta()

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            ' Rollback has its own Try so that a failure there does not hide the error already
            ' shown.
            Try
                tr.Rollback()
            Catch : End Try
        End Try
    End Sub


End Class
