Public Class ALERTAS_LIST

    ''' <summary>
    ''' Los productos que cuenta el boton de alertas (LIBRERIAS.ALERTAS_TEXTO_BOTON): stock actual
    ''' por debajo del stock critico, para los que tienen un critico cargado.
    ''' </summary>
    Private Sub ALERTAS_LIST_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim consultaSQL As String = "SELECT prod_id AS Codigo, prod_descrip AS Descripcion, prod_stock_act AS Stock, prod_stock_cri AS Critico, prov_razsoc AS Proveedor " & _
                                    "FROM view_productos WHERE (prod_stock_cri >0 AND prod_stock_cri >prod_stock_act) ORDER BY prod_descrip"
        Dim adaptador As New OdbcDataAdapter(consultaSQL, class_ConexionODBC.CONN)
        Dim tabla As New DataTable
        adaptador.Fill(tabla)
        grilla.DataSource = tabla
        grilla.Columns.Item(1).Width = 350
        lcant.Text = "Productos en stock critico: " & tabla.Rows.Count
    End Sub

    Private Sub menuSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

End Class
