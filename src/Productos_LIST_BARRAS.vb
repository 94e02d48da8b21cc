Public Class Productos_LIST_BARRAS

    ''' <summary>What the label reports read: every product waiting in the queue.</summary>
    Private Const vSQL_Etiquetas As String = "SELECT * FROM productos_temp ORDER BY prod_descrip"

    Private Sub Productos_LIST_BARRAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cformato.Items.AddRange(New Object() {"Etiqueta de Gondola", "Codigo de Barras", "Codigo de Barras con dos Descripciones"})
        cformato.SelectedIndex = 0
        EjecutoConsulta()
    End Sub

    ''' <summary>Shows the label queue (productos_temp), the same one as Productos_GESTION_ETIQUETAS.</summary>
    Private Sub EjecutoConsulta()
        Try
            Dim dataAdapter As New Odbc.OdbcDataAdapter("SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_precio as Precio FROM productos_temp ORDER BY prod_descrip", class_ConexionODBC.CONN_STRING)
            Dim tabla As New DataTable
            dataAdapter.Fill(tabla)
            grilla.DataSource = tabla
            grilla.Columns(0).Width = 150
            grilla.Columns(1).Width = 450
            lcant.Text = "Cantidad de Etiquetas: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mrefresh.Click
        EjecutoConsulta()
    End Sub

    Private Sub MenuContextualEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualEliminar.Click
        If grilla.RowCount = 0 Then Exit Sub
        ' The queue has no key and may hold the same product several times: one copy is removed.
        Dim cmd As New OdbcCommand("DELETE FROM productos_temp WHERE prod_id = ? LIMIT 1", class_ConexionODBC.CONN)
        cmd.Parameters.Add(New OdbcParameter("", grilla.Item(0, grilla.CurrentRow.Index).Value.ToString))
        cmd.ExecuteNonQuery()
        EjecutoConsulta()
    End Sub

    Private Sub menuVaciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVaciar.Click
        If MessageBox.Show("¿Esta seguro que desea eliminar todas las etiquetas pendientes?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            class_ConexionODBC.ExecuteSimple("DELETE FROM productos_temp")
            EjecutoConsulta()
        End If
    End Sub

    ''' <summary>Opens the queue in the report viewer in the chosen format.</summary>
    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        If grilla.RowCount = 0 Then
            MsgBox("No hay etiquetas para imprimir", MsgBoxStyle.Information, vsistema_nombre)
            Exit Sub
        End If
        Select Case cformato.SelectedIndex
            Case 0
                CrystalReport.AbroReporte_GONDOLA(vSQL_Etiquetas)
            Case 1
                CrystalReport.AbroReporte_BCODE1(vSQL_Etiquetas)
            Case Else
                CrystalReport.AbroReporte_BCODE2(vSQL_Etiquetas)
        End Select
        CrystalReport.Show()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
