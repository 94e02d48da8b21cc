' Builds a per-product stock movement report for a date range. Sold quantities from invoice
' details and bought quantities from purchase details are stacked with UNION ALL, filtered,
' grouped by product and shown in the grid with their difference. EjecutoConsulta composes the
' query with Condiciones, binds the optional description parameter, fills the grid and then sizes
' columns by position, so the SELECT's column order and TamanioColumnas must stay in step. The
' grid's current row drives the CSV export, opening the product form, returning the code to a
' caller and a detail report for that product.
Imports System.Data.Odbc
Imports System.IO
Imports System.Text

Public Class Informe_Stock_MOV
    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlClient.SqlDataAdapter
    Dim unProducto As Productos_CLASS
    Public vseleccion As Boolean
    Public vlimite As String = ""
    Public vLlamado_por As String = ""
    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub bREQUERIR_REPORTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bREQUERIR_REPORTE.Click
        EjecutoConsulta()
    End Sub


    Private Sub EjecutoConsulta()

        Try

            Dim sql As String
            Dim dataadapter As OdbcDataAdapter
            Dim datatable As DataTable

            ' Each inner row carries either a sold or a bought quantity, with the other set to 0,
            ' so summing per product yields both totals; e.g. sales of 5 and 3 and a purchase of
            ' 10 give CantVend 8, CantComp 10, Diferencia 2. The WHERE from Condiciones applies to
            ' the derived table, so the date filter covers both sources.
            sql = "SELECT prod_id as Codigo, prod_desc as Producto, sum(cantvend) as CantVend, sum(cantcomp) as CantComp, (sum(cantcomp)-sum(cantvend)) as Diferencia from " & _
            " (SELECT prod_id, prod_desc, prod_cant as CantVend ,0 as CantComp, fact_fecha as fecha FROM factura_detalle fd INNER JOIN factura f ON (f.fact_id=fd.fact_id) " & _
            "   UNION ALL  SELECT prod_id, prod_descrip, 0, prod_cant, compra_fecha  FROM compras_det cd INNER JOIN compras c ON (c.compra_id=cd.compra_id)  )  as foo " & _
            Condiciones() & _
            "  GROUP by prod_id"

            dataadapter = New OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
            ' ODBC binds by position to the ? marker, so the name is not used. The parameter is
            ' added only when Condiciones emitted its marker, keeping the counts equal, and the %
            ' wrapping makes it a contains match.
            If tdes.Text <> "" Then
                dataadapter.SelectCommand.Parameters.AddWithValue("@desc", "%" & tdes.Text & "%")
            End If
            datatable = New DataTable()
            dataadapter.Fill(datatable)
            bindingSource1.DataSource = datatable
            grilla.DataSource = datatable
            ' Runs only after the grid is bound, because it addresses columns 0 to 4 by index.
            TamanioColumnas()

            lcant.Text = "Cantidad de Creditos: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Function Condiciones() As String
        ' The always-true start lets every later clause begin with AND whichever of them are
        ' present.
        Dim sql As String = " WHERE 1= 1  "
        If tdes.Text <> "" Then
            sql = sql & " AND prod_desc like ? "
        End If

        ' Midnight on fecha1 and 23:59:59 on fecha2 make both whole days part of the range.
        sql = sql & " and fecha >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "'  and fecha <=  '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "


        Return sql
    End Function

    Private Sub TamanioColumnas()

        grilla.Columns.Item(0).Width = 150 ' Codigo
        grilla.Columns.Item(1).Width = 400 ' Producto Descrip


        grilla.Columns.Item(2).Width = 80 ' Cantidad vendida
        grilla.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns.Item(3).Width = 80 ' Cantidad comprada
        grilla.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns.Item(4).Width = 80 ' Diferencia
        grilla.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub


    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    Private Sub Exportar()
        Dim fila As Integer = grilla.Rows.Count
        Dim columna As Integer = grilla.Columns.Count
        If columna = 0 Then Exit Sub


        ' Fixed name in the startup folder, so each export replaces the previous file.
        Dim path As String = Application.StartupPath + "\productos_dif" + ".csv"

        Dim os As Stream = AbroArchivoExportacion(path)
        ' If the export file cannot be opened, nothing is written and the method returns.
        If os Is Nothing Then Exit Sub
        Dim wr As StreamWriter = New StreamWriter(os, System.Text.Encoding.UTF8)
        Dim texto = ""
        Try

        For i = 0 To columna - 1
            texto = texto & grilla.Columns.Item(i).Name & ";"
        Next
        ' Drops the trailing separator; the header uses the grid column names, which come from the
        ' SQL aliases.
        texto = Mid(texto, 1, texto.ToString.Length - 1)
        wr.WriteLine(texto)

        ' Resetting to Nothing starts the next row empty, since VB concatenation treats Nothing as
        ' an empty string.
        texto = Nothing
        For x = 0 To fila - 1

            For i = 0 To columna - 1
                texto = texto & CampoCsv(grilla.Item(i, x).Value) & ";"
            Next

            texto = Mid(texto, 1, texto.ToString.Length - 1)
            wr.WriteLine(texto)

            texto = Nothing
        Next

        Finally
            ' Closing in Finally releases the file before it is handed to its associated program
            ' below.
            wr.Close()
        End Try

        Try
            System.Diagnostics.Process.Start(path)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, ex.Source)
        End Try

    End Sub

    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' An apostrophe typed here is replaced with an acute accent.
        If e.KeyChar = "'" Then e.KeyChar = "´"
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        ' Enter acts like Tab and moves focus to the next control.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        ' Enter (key code 13) sets vseleccion so the opener can tell the form closed with a
        ' choice; SuppressKeyPress stops the grid from also moving to the next row.
        If e.KeyCode = 13 Then
            vseleccion = True
            RetornoProducto()
            e.SuppressKeyPress = True
            Me.Close()
        End If

    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Public Function RetornoProducto() As String
        ' With no current row the error is skipped and the function returns Nothing.
        On Error Resume Next
        RetornoProducto = grilla.Item(0, grilla.CurrentRow.Index).Value
    End Function

    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENUAbrirProducto.Click


        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()

    End Sub

    Private Sub AbroProducto()
        Dim f As New Productos_ABM
        If grilla.Rows.Count = 0 Then Exit Sub
        f.Show()
        ' The form is shown first and then loaded with the code from column 0 of the current row.
        f.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow.Index).Value)
        f.Focus()

    End Sub

    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub VerDetalleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerDetalleToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        Dim vSQL As String
        Dim sWhere As String

        Dim vTitulo As String = "DETALLDE DE MOVIMIENTO DESDE " & Format(fecha1.Value, "dd/MM/yyyy").ToString & " HASTA " & Format(fecha2.Value, "dd/MM/yyyy").ToString

        sWhere = "WHERE 1=1 "
        ' Uses the same inclusive day bounds as Condiciones, so the detail matches the summary
        ' row.
        sWhere = sWhere & " and fecha >= '" & Format(fecha1.Value, "yyyy-MM-dd 00:00:00") & "'  and fecha <=  '" & Format(fecha2.Value, "yyyy-MM-dd 23:59:59") & "' "


        ' Apostrophes in the code are doubled so it stays inside the quoted literal.
        sWhere = sWhere & " AND prod_id = '" & Replace(CStr(grilla.Item(0, grilla.CurrentRow.Index).Value), "'", "''") & "' "

        vSQL = "SELECT * FROM view_stock_mov " & sWhere

        CrystalReport.AbroReporte_STOCK_MOV(vSQL, vTitulo)
        CrystalReport.Show()


    End Sub
End Class
