''' <summary>
''' Shows the pending label queue in a grid and lets the user refresh it, remove a row, empty it or
''' print it in one of three label layouts. Every queue operation goes through shared routines of
''' Productos_GESTION_ETIQUETAS, including the SQL the report prints from. Each change re-runs
''' EjecutoConsulta, so the grid and the count label always match the queue after an action.
''' </summary>
Public Class Productos_LIST_BARRAS

    Private Sub Productos_LIST_BARRAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cformato.Items.AddRange(New Object() {"Etiqueta de Gondola", "Codigo de Barras", "Codigo de Barras con dos Descripciones"})
        ' Index 0 makes the gondola label the default layout. menuImprimir_Click maps index 0,
        ' index 1 and any other index to the three report routines.
        cformato.SelectedIndex = 0
        EjecutoConsulta()
    End Sub

    ''' <summary>Shows the label queue (productos_temp), the same one as Productos_GESTION_ETIQUETAS.</summary>
    Private Sub EjecutoConsulta()
        Productos_GESTION_ETIQUETAS.MostrarCola(grilla, lcant)
    End Sub

    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mrefresh.Click
        EjecutoConsulta()
    End Sub

    Private Sub MenuContextualEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualEliminar.Click
        Productos_GESTION_ETIQUETAS.QuitarEtiqueta(grilla)
        EjecutoConsulta()
    End Sub

    Private Sub menuVaciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVaciar.Click
        ' The grid is reloaded only when VaciarCola returns True. Otherwise it keeps showing the
        ' queue as it was.
        If Productos_GESTION_ETIQUETAS.VaciarCola() Then EjecutoConsulta()
    End Sub

    ''' <summary>Opens the queue in the report viewer in the chosen format.</summary>
    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        ' The check uses the grid as last loaded, not a fresh read of the queue.
        If grilla.RowCount = 0 Then
            MsgBox("No hay etiquetas para imprimir", MsgBoxStyle.Information, vsistema_nombre)
            Exit Sub
        End If
        Select Case cformato.SelectedIndex
            Case 0
                CrystalReport.AbroReporte_GONDOLA(Productos_GESTION_ETIQUETAS.vSQL_Etiquetas)
            Case 1
                CrystalReport.AbroReporte_BCODE1(Productos_GESTION_ETIQUETAS.vSQL_Etiquetas)
            Case Else
                ' Case Else covers index 2, the layout with two descriptions, and any other index.
                CrystalReport.AbroReporte_BCODE2(Productos_GESTION_ETIQUETAS.vSQL_Etiquetas)
        End Select
        CrystalReport.Show()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
