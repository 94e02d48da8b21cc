' Lists the settlements stored for one seller in a grid and offers two actions on the listed rows.
' On load, the form queries the liquidaciones table through ODBC, filtered by unVendedor, binds
' the result to the grid, sizes its columns and shows the row count. Export writes the grid to a
' semicolon-separated file and opens it. The summary action joins the selected settlement with its
' detail rows and passes that SQL to CrystalReport for display.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Public Class Ventas_LIQUIDACION_ANTERIOR

    ''' <summary>
    ''' Must be set before the form loads, because Load runs the query with it; Nothing is sent as
    ''' an empty string.
    ''' </summary>
    Public unVendedor As String

    Private bindingSource1 As New BindingSource
    Private AdaptadorDeDatos As New SqlDataAdapter
    Private vtitulo As String = "Listado de Liquidaciones"
    Private rep_titulo As String = ""

    Private Sub Ventas_LIQUIDACION_ANTERIOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' Marking the key handled keeps Escape from being processed further once the form
            ' closes.
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Logs_LIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        EjecutoConsulta()
    End Sub

#Region ""

    Sub EjecutoConsulta()

        Try
            Dim sSQL As String
            Dim myData As Odbc.OdbcDataAdapter
            Dim ds As DataTable

            sSQL = "SELECT ID, Fecha, Vendedor,Monto " & _
                   "FROM liquidaciones v where vendedor = ? "

            myData = New Odbc.OdbcDataAdapter(sSQL, class_ConexionODBC.CONN_STRING)
            ' ODBC binds "?" placeholders by position, so the "@vendedor" name is not used for
            ' matching; only the order of added parameters counts.
            myData.SelectCommand.Parameters.AddWithValue("@vendedor", If(unVendedor, ""))
            ds = New DataTable
            myData.Fill(ds)
            grilla.DataSource = ds
            ' Runs after binding because the grid creates its columns from the table; the widths
            ' are set by index and follow the SELECT order ID, Fecha, Vendedor, Monto.
            TamanioColumnas()
            lcant.Text = "Cantidad de Registros: " & grilla.RowCount.ToString
        Catch ex As Exception
            ' On failure the grid keeps whatever it showed before.
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Function Condiciones() As String
        Dim sCondiciones As String = ""

        sCondiciones = sCondiciones & " WHERE Vendedor = '" & unVendedor & "' "

        Return sCondiciones

    End Function

#End Region

#Region ""

    Private Sub TamanioColumnas()
        grilla.Font = New Font("Arial ", 9, FontStyle.Regular)
        grilla.Columns(0).Width = 60
        grilla.Columns(1).Width = 170
        grilla.Columns(2).Width = 180
        grilla.Columns(3).Width = 80
        grilla.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

#End Region

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

#Region ""

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()
        Dim f As Object
        Dim col As Object


        Dim CantidadFilas As Integer = Me.grilla.Rows.Count
        Dim CantidadColumnas As Integer = Me.grilla.Columns.Count
        Dim Archivo As String = Application.StartupPath & "\liquidacion.csv"
        ' An empty grid produces no file.
        If Me.grilla.Rows.Count = 0 Then Exit Sub
        Dim ostream As Stream = AbroArchivoExportacion(Archivo)
        ' A Nothing stream from AbroArchivoExportacion stops the export before anything is
        ' written.
        If ostream Is Nothing Then Exit Sub
        Dim oEscribir As New System.IO.StreamWriter(ostream, System.Text.Encoding.UTF8)

        Dim Texto As Object = ""
        For col = 0 To CantidadColumnas - 1
            Texto = Texto & grilla.Columns.Item(col).Name & ";"
        Next
        ' Drops the trailing separator: "ID;Fecha;Vendedor;Monto;" has 24 characters, and keeping
        ' the first 23 removes the final ";".
        Texto = Mid(CStr(Texto), 1, Texto.ToString.Length - 1)
        oEscribir.WriteLine(Texto)

        ' Resetting to Nothing starts each row empty, since concatenating Nothing with a string
        ' yields just the string.
        Texto = Nothing
        For f = 0 To CantidadFilas - 1
            For col = 0 To CantidadColumnas - 1
                Texto = Texto & CampoCsv(grilla.Item(col, f).Value) & ";"
            Next
            Texto = Mid(CStr(Texto), 1, Texto.ToString.Length - 1)
            oEscribir.WriteLine(Texto)
            Texto = Nothing
        Next
        ' Closing flushes the writer, so the file is complete before it is opened with its
        ' associated program.
        oEscribir.Close()

        Try
            System.Diagnostics.Process.Start(Archivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try

    End Sub

#End Region

#Region ""

    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerResumenToolStripMenuItem.Click

        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim RowCount As Double = Me.grilla(0, Me.grilla.CurrentRow.Index).Value

        Dim factid As String

        ' Joins the header to its details on id = liq_id for the ID in column 0 of the current
        ' row, doubling quotes inside the literal.
        factid = "SELECT liquidaciones.fecha as Fecha, liquidaciones.vendedor, liquidaciones_det.fact_id, " & _
        "liquidaciones_det.factura_fiscal, liquidaciones_det.fecha as fechadet, liquidaciones_det.cliente, " & _
        "liquidaciones_det.operacion, liquidaciones_det.monto, liquidaciones_det.montosiniva, liquidaciones_det.comision  FROM " & _
        "  liquidaciones liquidaciones INNER JOIN liquidaciones_det liquidaciones_det ON " & _
        "liquidaciones.id=liquidaciones_det.liq_id " & _
        "WHERE liquidaciones.id = '" & Replace(CStr(Me.grilla(0, Me.grilla.CurrentRow.Index).Value), "'", "''") & "' "

        CrystalReport.AbroReporte_LIQUIDACION_HISTORICO(factid)
        CrystalReport.Show()

    End Sub

#End Region

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds Val of every cell in column unaCol, where non-numeric text counts as 0, and rounds to
    ''' sys_cant_dec decimals; an empty grid returns 0. With 10.5 and 2.25 and one decimal, 12.75
    ''' rounds to even, giving 12.8.
    ''' </summary>
    Private Function SumoColumna(ByVal unaCol As Integer) As Double
        Dim columnaActual As Integer


        Dim suma As Double

        If grilla.RowCount <> 0 Then

            columnaActual = grilla.CurrentCell.ColumnIndex

            For Each fila As DataGridViewRow In grilla.Rows
                suma += Val(fila.Cells(unaCol).Value)
            Next

            Return Math.Round(suma, inicioCentral.sys_cant_dec)
        End If

        Return suma
    End Function

End Class
