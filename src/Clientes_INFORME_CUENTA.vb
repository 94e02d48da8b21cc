''' <summary>
''' Shows the full account history of one client chosen in a combo, together with the balance, and
''' can print it as a report. ClienteSeleccionado turns the combo text into an id and stores it in
''' vclie_id. Both the grid query and the report use that id, so each action calls it first.
''' </summary>
Public Class Clientes_INFORME_CUENTA
    Private vtitulo As String = "ESTADO DE CUENTA DE CLIENTES"
    ''' <summary>
    ''' Id of the client being shown; 0 means no client has been resolved.
    ''' </summary>
    Private vclie_id As Integer = 0

    Private Sub Clientes_INFORME_CUENTA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        Me.Text = vtitulo
        LlenoCombo_CLIENTES_SELECCIONE(cclie)
    End Sub

    ''' <summary>El cliente elegido en el combo; False (con mensaje) si no hay ninguno.</summary>
    Private Function ClienteSeleccionado() As Boolean
        vclie_id = Recupero_CLIENTE_ID(cclie.Text)
        ' Combo text that resolves to 0 counts as no selection, and the caller stops.
        If vclie_id = 0 Then
            MsgBox("Seleccione un cliente", MsgBoxStyle.Critical, vsistema_nombre)
            Return False
        End If
        Return True
    End Function

    Private Sub EjecutoConsulta()
        If Not ClienteSeleccionado() Then Exit Sub
        Try
            ' Movements are listed oldest first by date, then by id, unlike the newest-first grid
            ' in Clientes_ABM.
            Dim sql As String = "SELECT id as ID, fecha as Fecha, operacion as Operacion, monto as Monto, fact_id as VentaNro, caja as Caja, autoriza as Autoriza " & _
                                "FROM cuenta_corriente WHERE cliente_id = ? ORDER BY fecha, id"
            Dim adapter As New Odbc.OdbcDataAdapter(sql, class_ConexionODBC.CONN_STRING)
            adapter.SelectCommand.Parameters.AddWithValue("cliente_id", vclie_id)
            Dim datatable As New DataTable()
            adapter.Fill(datatable)
            Me.grilla.DataSource = datatable
            TamanioColumnas()
            Me.lcant.Text = "Cantidad de Movimientos: " & Me.grilla.RowCount.ToString
            ' Lo pagado menos lo adeudado: positivo es saldo a favor del cliente.
            Dim vsaldo As Double = Cliente_Pago(vclie_id) - Cliente_Deuda(vclie_id)
            lsaldo.Text = "Saldo $" & Math.Round(vsaldo, inicioCentral.sys_cant_dec).ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub TamanioColumnas()
        ' The font is set again each time the grid is loaded.
        grilla.Font = New Font("Arial ", 10, FontStyle.Regular)
        grilla.Columns(0).Width = 60
        grilla.Columns(1).Width = 150
        grilla.Columns(2).Width = 130
        grilla.Columns(3).Width = 100
        grilla.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(4).Width = 80
        grilla.Columns(5).Width = 60
        grilla.Columns(6).Width = 130
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        If Not ClienteSeleccionado() Then Exit Sub
        ' El reporte lleva los datos del cliente y, en su subreporte, sus movimientos.
        CrystalReport.AbroReporte_CLIENTE_DETALLE_DE_CUENTA("SELECT * FROM view_clientes WHERE clie_id = " & vclie_id & " ", _
                                                             "ESTADO DE CUENTA: " & cclie.Text, _
                                                             " WHERE cliente_id = " & vclie_id & " ORDER BY fecha, id ")
        ' The id is concatenated as an integer into both report strings, and the movements use the
        ' same date-then-id order as the grid.
        CrystalReport.Show()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub
End Class
