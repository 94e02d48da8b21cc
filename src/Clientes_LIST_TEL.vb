''' <summary>
''' Lists phone contacts from clientes_contacto_tel within a date range, newest first, optionally
''' for one customer, and exports them as CSV. Load fills the customer combo. menuNuevo runs
''' EjecutoConsulta, which takes the WHERE text from Condiciones while Condiciones fills the
''' parameter list, binds those values by position, fills the grid and sizes its five columns. The
''' LEFT JOIN keeps contacts with no matching customer, showing an empty Cliente, though the
''' customer filter drops them.
''' </summary>
Public Class Clientes_LIST_TEL
    Private vtitulo As String = "LISTADO DE CONTACTOS TELEFONICOS"

    Private Sub Clientes_LIST_TEL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        LlenoCombo_CLIENTES(cclie)
    End Sub

    Private Sub EjecutoConsulta()
        Try
            Dim parametros As New List(Of OdbcParameter)
            ' TamanioColumnas dimensiona las cinco columnas por posicion.
            Dim sql As String = "SELECT t.id as ID, t.fecha as Fecha, c.clie_nombres as Cliente, t.responsable as Responsable, t.detalle as Detalle " & _
                                "FROM clientes_contacto_tel t LEFT JOIN clientes c ON t.clie_id = c.clie_id " & Condiciones(parametros) & " ORDER BY t.fecha desc"
            Dim adapter As New Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
            ' Parameters arrive in the order fecha1, fecha2, then customer, matching the "?"
            ' markers.
            adapter.SelectCommand.Parameters.AddRange(parametros.ToArray())
            Dim datatable As New DataTable()
            adapter.Fill(datatable)
            Me.grilla.DataSource = datatable
            TamanioColumnas()
            Me.lcant.Text = "Cantidad de Registros: " & Me.grilla.RowCount.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Function Condiciones(ByVal parametros As List(Of OdbcParameter)) As String
        ' Los dos dias elegidos cuentan completos.
        Dim sWhere As String = " WHERE t.fecha >= ? and t.fecha <= ? "
        ' The dates are passed as text: choosing the 3rd through the 5th of a month gives "...-03
        ' 00:00:00" and "...-05 23:59:59". A start later than the end returns no rows.
        parametros.Add(New OdbcParameter("fecha1", Format(fecha1.Value, "yyyy-MM-dd 00:00:00")))
        parametros.Add(New OdbcParameter("fecha2", Format(fecha2.Value, "yyyy-MM-dd 23:59:59")))
        If cclie.Text <> "Todos" Then
            sWhere &= " and c.clie_nombres = ? "
            parametros.Add(New OdbcParameter("clie_nombres", cclie.Text))
        End If
        Return sWhere
    End Function

    Private Sub TamanioColumnas()
        grilla.Font = New Font("Arial ", 10, FontStyle.Regular)
        grilla.Columns(0).Width = 60
        grilla.Columns(1).Width = 140
        grilla.Columns(2).Width = 220
        grilla.Columns(3).Width = 120
        grilla.Columns(4).Width = 440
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
        If grilla.Rows.Count = 0 Then Exit Sub
        Informes_LIST.ExportarGrilla(grilla, "contactos_list")
    End Sub
End Class
