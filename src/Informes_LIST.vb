''' <summary>
''' Lo comun de los informes que son un listado con filtros (Ventas_LIST, Ventas_GANANCIA_*,
''' Ventas_MOVIM_CAJA_LIST, Proveedores_COMPRAS_LIST...): un rango de fechas y un filtro optativo
''' en un combo, la grilla con su cantidad y su total, la exportacion a CSV y la impresion por
''' CrystalReport. Cada informe hereda de esta pantalla y solo da su consulta, su columna de fecha,
''' su filtro y su reporte.
''' </summary>
Partial Public MustInherit Class Informes_LIST

    Protected vtitulo As String = ""
    ' Consultas de la grilla y de la impresion; {0} es el lugar de Condiciones(). Sin consulta de
    ' impresion se imprime la de la grilla.
    Protected vconsulta As String = ""
    Protected vconsulta_imp As String = ""
    Protected vcampo_fecha As String = ""
    ' Condiciones que el informe siempre lleva, empezando con " and ".
    Protected vcondicion_fija As String = ""
    ' Las ventas llevan ademas la condicion del perfil del usuario (Permisos.vb).
    Protected vcondicion_admin As Boolean = False
    ' Columna del filtro del combo; vacia, no hay filtro.
    Protected vcampo_filtro As String = ""
    ' Columna de la grilla que se suma en ltotal; vacia, no hay total.
    Protected vcolumna_total As String = ""
    Protected varchivo As String = "informe"

    ' Valores de los "?" de Condiciones(), en orden.
    Protected vparametros As New List(Of String)

    Protected MustOverride Sub Imprimir(ByVal unaConsulta As String, ByVal unPeriodo As String)

    Protected Overridable Sub ImprimirGanancia(ByVal unaConsulta As String, ByVal unPeriodo As String)
    End Sub

    Protected Overridable Sub LlenoFiltro(ByVal unCombo As ComboBox)
    End Sub

    ''' <summary>Reporte de la fila elegida; la columna 0 de la grilla es su numero.</summary>
    Protected Overridable Sub VerDetalle(ByVal unNumero As Double)
    End Sub

    Private Sub Informes_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = vtitulo
        Label1.Visible = (vcampo_filtro <> "")
        cfiltro.Visible = (vcampo_filtro <> "")
        If vcampo_filtro <> "" Then
            LlenoFiltro(cfiltro)
            If Not cfiltro.Items.Contains("Todos") Then cfiltro.Items.Insert(0, "Todos")
            cfiltro.Text = "Todos"
        End If
    End Sub

    Private Sub Informes_LIST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Function Condiciones() As String
        vparametros.Clear()
        Dim sSQL As String = " WHERE 1= 1 " & vcondicion_fija
        If vcondicion_admin Then sSQL = sSQL & inicioCentral.vCondicionAdmin

        ' Cada dia se toma entero: el primero desde las 00:00:00 y el ultimo hasta las 23:59:59.
        sSQL = sSQL & " and " & vcampo_fecha & " >= ? and " & vcampo_fecha & " <= ? "
        vparametros.Add(Format(fecha1.Value, "yyyy-MM-dd 00:00:00"))
        vparametros.Add(Format(fecha2.Value, "yyyy-MM-dd 23:59:59"))

        If vcampo_filtro <> "" AndAlso LCase(cfiltro.Text) <> "todos" Then
            sSQL = sSQL & " and " & vcampo_filtro & " = ? "
            vparametros.Add(cfiltro.Text)
        End If
        Return sSQL
    End Function

    Private Function Periodo() As String
        Return "del " & Format(fecha1.Value, "dd/MM/yyyy") & " al " & Format(fecha2.Value, "dd/MM/yyyy")
    End Function

    Private Sub EjecutoConsulta()
        Try
            Dim da As New Odbc.OdbcDataAdapter(String.Format(vconsulta, Condiciones()), class_ConexionODBC.CONN_STRING)
            For Each valor As String In vparametros
                da.SelectCommand.Parameters.Add(New Odbc.OdbcParameter("", valor))
            Next
            Dim tabla As New DataTable
            da.Fill(tabla)
            grilla.DataSource = tabla
            grilla.AutoResizeColumns()

            For Each columna As DataGridViewColumn In grilla.Columns
                If columna.ValueType IsNot Nothing AndAlso columna.ValueType IsNot GetType(String) AndAlso columna.ValueType IsNot GetType(Date) Then
                    columna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next
            lcant.Text = "Cantidad de Registros: " & grilla.RowCount.ToString

            If vcolumna_total <> "" Then
                Dim suma As Object = tabla.Compute("Sum(" & vcolumna_total & ")", "")
                ltotal.Text = vcolumna_total & ": " & Math.Round(If(IsDBNull(suma), 0, CDbl(suma)), inicioCentral.sys_cant_dec).ToString
            End If
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        Imprimir(String.Format(IIf(vconsulta_imp = "", vconsulta, vconsulta_imp), Condiciones()), Periodo())
        CrystalReport.Show()
    End Sub

    Private Sub bImprimirGanancia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bImprimirGanancia.Click
        ImprimirGanancia(String.Format(vconsulta_imp, Condiciones()), Periodo())
        CrystalReport.Show()
    End Sub

    Private Sub VerDetalleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerDetalleToolStripMenuItem.Click
        If grilla.CurrentRow Is Nothing Then Exit Sub
        VerDetalle(grilla.Item(0, grilla.CurrentRow.Index).Value)
        CrystalReport.Show()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        ExportarGrilla(grilla, varchivo)
    End Sub

    ''' <summary>
    ''' Escribe la grilla en [carpeta del programa]\[unArchivo].csv (encabezados y filas separados
    ''' por ";") y lo abre con el programa que el sistema tenga para .csv.
    ''' </summary>
    Friend Shared Sub ExportarGrilla(ByVal unaGrilla As DataGridView, ByVal unArchivo As String)
        If unaGrilla.ColumnCount = 0 Then Exit Sub
        Dim ruta As String = IO.Path.Combine(Application.StartupPath, unArchivo & ".csv")
        Dim celdas As New List(Of String)
        Dim archivo As IO.Stream = AbroArchivoExportacion(ruta)
        If archivo Is Nothing Then Exit Sub
        Using sw As New IO.StreamWriter(archivo, System.Text.Encoding.UTF8)
            For Each columna As DataGridViewColumn In unaGrilla.Columns
                celdas.Add(columna.Name)
            Next
            sw.WriteLine(String.Join(";", celdas))
            For Each fila As DataGridViewRow In unaGrilla.Rows
                celdas.Clear()
                For Each celda As DataGridViewCell In fila.Cells
                    celdas.Add(CampoCsv(Convert.ToString(celda.Value)))
                Next
                sw.WriteLine(String.Join(";", celdas))
            Next
        End Using
        Try
            Process.Start(ruta)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

End Class
