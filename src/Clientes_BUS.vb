''' <summary>
''' Lists every client from view_clientes in a grid filtered by name as the user types, and either
''' hands the chosen client back to the caller or opens it for editing. EjecutoConsulta fills a
''' DataTable behind bindingSource1, which both the filter and the grid use. Double-click or Enter
''' leads to ClienteElegido: with vedicion_cliente it opens Clientes_ABM; otherwise it sets
''' vseleccion and closes, so the caller can read RetornoProducto. The visible rows can also be
''' exported to a semicolon-separated file.
''' </summary>
Public Class Clientes_BUS
    Dim bindingSource1 As New BindingSource()
    Dim vtitulo As String = "BUSQUEDA DE CLIENTES"
    ''' <summary>True cuando se eligio un cliente con doble click o Enter (modo seleccion).</summary>
    Public vseleccion As Boolean
    ''' <summary>True: el doble click abre el cliente en Clientes_ABM. False: lo selecciona y cierra.</summary>
    Public vedicion_cliente As Boolean

#Region "CARGA DE VENTANA"
    Private Sub CLIENTES_BUS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo
        ' Starts with no selection, so RetornoProducto returns 0 until a row is chosen.
        vseleccion = False
        EjecutoConsulta()
    End Sub
#End Region

#Region "Funciones"
    Private Sub EjecutoConsulta()
        Try
            Dim strconn As String
            ' Recupero_Seleccion y RetornoProducto leen la columna 0 (el codigo) y el filtro usa Nombre.
            strconn = "SELECT clie_id as Codigo, clie_nombres as Nombre, clie_direccion as Direccion, localidad as Localidad, " & _
                      "clie_telefono as Telefono, clie_cuit as CUIT, clie_habilitado as Habilitado FROM view_clientes ORDER BY clie_nombres"
            Dim da As New Odbc.OdbcDataAdapter(strconn, class_ConexionODBC.CONN_STRING)
            Dim dt As New DataTable
            da.Fill(dt)
            Me.bindingSource1.DataSource = dt
            Me.grilla.DataSource = Me.bindingSource1
            TamanioColumnas()
            ' The filter is applied right after loading, so text already in tbus takes effect.
            Aplicar_Filtro()
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub TamanioColumnas()
        grilla.Columns(0).Width = 60
        grilla.Columns(1).Width = 220
        grilla.Columns(2).Width = 170
        grilla.Columns(3).Width = 110
        grilla.Columns(4).Width = 100
        grilla.Columns(5).Width = 90
        grilla.Columns(6).Width = 60
    End Sub

    ''' <summary>
    ''' El codigo del cliente elegido, para New Clientes_CLASS. Sin seleccion devuelve "0", que no
    ''' corresponde a ningun cliente.
    ''' </summary>
    Public Function RetornoProducto() As String
        ' Also returns 0 when the form was closed with Escape or menuSalir, since neither sets
        ' vseleccion.
        If vseleccion = False Or grilla.CurrentRow Is Nothing Then Return "0"
        Return Convert.ToString(grilla.Item(0, grilla.CurrentRow.Index).Value)
    End Function
#End Region

#Region "MENU SUPERIOR"
    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Close()
    End Sub
#End Region

#Region "EXPORTAR"
    Private Sub Exportar()
        Dim strFila As String
        Dim strArchivo As String

        ' The counts are taken from the grid after filtering, so only the rows it currently shows
        ' are exported.
        Dim fila As Integer = grilla.Rows.Count
        Dim columna As Integer = grilla.Columns.Count

        strArchivo = Application.StartupPath + "\clientes_bus.csv"

        ' OpenWrite no trunca: se borra antes el archivo anterior.
        Dim stream As System.IO.Stream = AbroArchivoExportacion(strArchivo)
        If stream Is Nothing Then Exit Sub
        Dim wr As New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8)

        strFila = ""
        For j As Integer = 0 To columna - 1
            strFila = strFila & grilla.Columns.Item(j).Name & ";"
        Next
        ' Drops the trailing semicolon: headers a, b and c build a;b;c; and are cut to a;b;c.
        strFila = Mid(strFila, 1, strFila.ToString.Length - 1)
        wr.WriteLine(strFila)
        strFila = Nothing

        For i As Integer = 0 To fila - 1
            For j As Integer = 0 To columna - 1
                strFila = strFila & CampoCsv(grilla.Item(j, i).Value) & ";"
            Next
            strFila = Mid(strFila, 1, strFila.ToString.Length - 1)
            wr.WriteLine(strFila)
            strFila = Nothing
        Next
        wr.Close()

        Try
            ' Opens the file with the program associated with .csv files; a failure only shows a
            ' message.
            System.Diagnostics.Process.Start(strArchivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ex.Source)
        End Try
    End Sub
#End Region

#Region "FILTRO"
    Private Sub tbus_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress
        If e.KeyChar = Chr(39) Then
            e.KeyChar = "´"c
        End If
        If e.KeyChar = ChrW(27) Then
            e.Handled = True
            Close()
        End If
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub tbus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbus.TextChanged
        Aplicar_Filtro()
    End Sub

    Private Sub Aplicar_Filtro()
        Try
            ' Matches the name anywhere in the text. Typing ana gives ([Nombre] like '%ana%' )
            ' after the text passes through EscaparFiltro.
            bindingSource1.Filter = "([Nombre] like '%" & EscaparFiltro(Me.tbus.Text) & "%' )  "
            ' The count is the number of grid rows left after the filter.
            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region

#Region "ACCIONES"
    Private Sub ClienteElegido()
        If grilla.CurrentRow Is Nothing Then Exit Sub
        If vedicion_cliente Then
            AbroCliente()
        Else
            vseleccion = True
            Close()
        End If
    End Sub

    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        ClienteElegido()
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter chooses the current row as a double-click does, and suppressing the key press
            ' keeps it from going further.
            e.SuppressKeyPress = True
            ClienteElegido()
        End If
    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = ChrW(27) Then
            e.Handled = True
            Close()
        End If
    End Sub

    Private Sub AbroCliente()
        Dim lista As New Clientes_ABM
        ' Show runs the editor's Load, which fills its combos and clears its fields. The client is
        ' loaded after that, so the data is not wiped and the combos can be matched.
        lista.Show()
        lista.RecuperoDatosCLIENTE(CDbl(grilla(0, grilla.CurrentRow.Index).Value))
        lista.Focus()
    End Sub
#End Region

End Class
