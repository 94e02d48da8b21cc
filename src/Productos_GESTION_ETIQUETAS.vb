Public Class Productos_GESTION_ETIQUETAS

    ''' <summary>What the label reports read: every product waiting in the queue.</summary>
    Friend Const vSQL_Etiquetas As String = "SELECT * FROM productos_temp ORDER BY prod_descrip"

    Private Sub Productos_GESTION_ETIQUETAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lformato.Text = "Formato: " & inicioCentral.ctic_def & "  |  Impresora: " & inicioCentral.ctic_imp_eti
        EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' Shows the label queue (productos_temp). The product screens call it on the default
    ''' instance after sending a product, so it also works before the form was ever shown.
    ''' </summary>
    Public Sub EjecutoConsulta()
        MostrarCola(grilla, lcant)
    End Sub

    ''' <summary>The queue in a grid and its count; Productos_LIST_BARRAS shows the same queue.</summary>
    Friend Shared Sub MostrarCola(ByVal unaGrilla As DataGridView, ByVal unaCantidad As Label)
        Try
            Dim dataAdapter As New Odbc.OdbcDataAdapter("SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_precio as Precio FROM productos_temp ORDER BY prod_descrip", class_ConexionODBC.CONN_STRING)
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            unaGrilla.DataSource = tabla
            unaGrilla.Columns(0).Width = 150
            unaGrilla.Columns(1).Width = 450
            unaCantidad.Text = "Cantidad de Etiquetas: " & unaGrilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mrefresh.Click
        EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' Opens the quick product search; when it is closed with Aplicar (or Enter), one label is
    ''' queued for each product its filter selects, at that product's first price.
    ''' </summary>
    Private Sub menuAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAgregar.Click
        Dim buscar As New Productos_MULTISELECT
        buscar.ShowDialog()
        If buscar.vseleccion Then
            Dim tabla As New DataTable
            Dim dataAdapter As New Odbc.OdbcDataAdapter(buscar.RetornoProducto(), class_ConexionODBC.CONN_STRING)
            dataAdapter.Fill(tabla)
            For Each fila As DataRow In tabla.Rows
                INSERTO_ETIQUETA_PRODUCTO(fila("Codigo"), fila("Descripcion"), fila("prod_pre1"))
            Next
        End If
        buscar.Dispose()
        EjecutoConsulta()
    End Sub

    Private Sub MenuContextualEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualEliminar.Click
        QuitarEtiqueta(grilla)
        EjecutoConsulta()
    End Sub

    Private Sub menuVaciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVaciar.Click
        If VaciarCola() Then EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' The queue has no key and may hold the same product several times: one copy of the product
    ''' in the grid's current row is removed.
    ''' </summary>
    Friend Shared Sub QuitarEtiqueta(ByVal unaGrilla As DataGridView)
        If unaGrilla.RowCount = 0 Then Exit Sub
        Dim cmd As New OdbcCommand("DELETE FROM productos_temp WHERE prod_id = ? LIMIT 1", class_ConexionODBC.CONN)
        cmd.Parameters.Add(New OdbcParameter("", unaGrilla.Item(0, unaGrilla.CurrentRow.Index).Value.ToString))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Empties the queue once the user confirms; tells whether it did.</summary>
    Friend Shared Function VaciarCola() As Boolean
        If MessageBox.Show("¿Esta seguro que desea eliminar todas las etiquetas pendientes?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return False
        class_ConexionODBC.ExecuteSimple("DELETE FROM productos_temp")
        Return True
    End Function

    ''' <summary>
    ''' Prints the queue in the label format of the configuration (config_tickets.ctic_def): the
    ''' label printers print straight to the label printer, the A4 sheet is shown in the report
    ''' viewer or exported as PDF next to the program.
    ''' </summary>
    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        If grilla.RowCount = 0 Then
            MsgBox("No hay etiquetas para imprimir", MsgBoxStyle.Information, vsistema_nombre)
            Exit Sub
        End If
        Select Case inicioCentral.ctic_def
            Case "SATO 54x24.5"
                Configuracion_IMPRESION.AbroReporte_SATO_51x24(vSQL_Etiquetas)
            Case "ZEBRA 38x20"
                Configuracion_IMPRESION.AbroReporte_ZEBRA_38x20(vSQL_Etiquetas)
            Case "ZEBRA 29x20"
                Configuracion_IMPRESION.AbroReporte_ZEBRA_29x20(vSQL_Etiquetas)
            Case "ZEBRA 40x30"
                Configuracion_IMPRESION.AbroReporte_ZEBRA_40x30(vSQL_Etiquetas)
            Case "Hoja A4 80x60 PDF"
                Dim archivo As String = Application.StartupPath & "\etiquetas.pdf"
                CrystalReport.AbroReporte_ETIQUETA_A4_80x60_PDF(vSQL_Etiquetas, archivo)
                Try
                    Process.Start(archivo)
                Catch ex As Exception
                    MsgBox("Las etiquetas se guardaron en " & archivo, MsgBoxStyle.Information, vsistema_nombre)
                End Try
            Case Else
                CrystalReport.AbroReporte_ETIQUETA_A4_80x60(vSQL_Etiquetas)
                CrystalReport.Show()
        End Select
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
