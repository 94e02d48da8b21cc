' Shows a search window over destinations read through ODBC, where the user can type a description
' filter, export the list to CSV and pick one row. Loading clears vseleccion and runs the query,
' whose WHERE clause depends on vTipo, so a caller must set vTipo before the form loads.
' Double-click or Enter on the grid sets vseleccion to True and closes the form. Esc or the Salir
' menu closes it and leaves vseleccion False. After the form closes, the caller can check
' vseleccion and read Recupero_Seleccion. The same DataTable is given to both grilla and
' bindingSource1.
Imports System.Data.Odbc
Imports System.Data.SqlClient


Public Class Destinatarios_BUS
    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlDataAdapter
    Dim vtitulo As String = "BUSQUEDA DE DESTINATARIOS"
    Dim unCliente As Clientes_CLASS
    ''' <summary>
    ''' Public so the caller can tell, once the form has closed, whether a row was chosen or the
    ''' form was dismissed.
    ''' </summary>
    Public vseleccion As Boolean
    Public vedicion_cliente As Boolean
    ''' <summary>
    ''' Read only when the query is built: "ORIGEN" and "DESTINO" add a filter, and any other value,
    ''' including the empty default, adds none.
    ''' </summary>
    Public vTipo As String = ""
#Region "CARGA DE VENTANA"
    Private Sub CLIENTES_BUS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ltitulo.Text = vtitulo

        vseleccion = False
        ' Runs on every load, which replaces any earlier table.
        EjecutoConsulta()

    End Sub
#End Region
#Region "Funciones"
    Private Sub EjecutoConsulta()
    
        Try
            Dim strconn As String
            ' Column order here matters: TamanioColumnas, Recupero_Seleccion and AbroCliente all
            ' address columns by index 0, 1 and 2.
            strconn = "SELECT CONVERT(cod USING utf8) as Codigo, descrip as Descripcion, prefijo FROM view_destinatarios " & Condiciones() & " ORDER BY descrip"
            Dim da As New Odbc.OdbcDataAdapter(strconn, class_ConexionODBC.CONN_STRING)
            Dim dt As New DataTable
            da.Fill(dt)
            Me.bindingSource1.DataSource = dt
            Me.grilla.DataSource = dt
            TamanioColumnas()
            ' Counts the grid rows right after binding, before any text filter is set.
            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Function Condiciones() As String
        ' Starts with an always-true test so each case can append " and ..." without checking
        ' whether a WHERE already exists. For example, vTipo "DESTINO" yields " WHERE 1= 1   and
        ' stock_rec=1 ".
        Dim strCondiciones As String = " WHERE 1= 1  "

        Select Case vTipo
            Case "ORIGEN"
                strCondiciones = strCondiciones + " and stock_env=1 "
            Case "DESTINO"
                strCondiciones = strCondiciones + " and stock_rec=1 "
            Case Else
                strCondiciones = " WHERE 1= 1  "
        End Select


        Return strCondiciones
    End Function


    Private Sub TamanioColumnas()

        grilla.Columns(0).Width = 80
        grilla.Columns(1).Width = 400
        grilla.Columns(2).Width = 240

        ' The prefijo column stays in the DataTable and is still written by Exportar. It is only
        ' hidden on screen.
        grilla.Columns(2).Visible = False
    End Sub
#End Region
#Region "MENU SUPERIOR"
    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub


#End Region
#Region "EXPORTAR"
    Private Sub Exportar()
        Dim strFila As String
        Dim strArchivo As String

        Dim fila As Integer = grilla.Rows.Count
        Dim columna As Integer = grilla.Columns.Count

        ' The file path is fixed, so each export overwrites the previous file in the application
        ' folder.
        strArchivo = Application.StartupPath + "\destinatario_list.csv"

        Dim stream As System.IO.Stream = AbroArchivoExportacion(strArchivo)
        If stream Is Nothing Then Exit Sub
        Dim wr As New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8)

        strFila = ""
        For j As Integer = 0 To columna - 1
            strFila = strFila & grilla.Columns.Item(j).Name & ";"
        Next

        ' Drops the trailing separator. For example, "Codigo;Descripcion;prefijo;" becomes
        ' "Codigo;Descripcion;prefijo".
        strFila = Mid(strFila, 1, strFila.ToString.Length - 1)
        wr.WriteLine(strFila)
        ' Resetting to Nothing lets the next row start empty, because VB treats Nothing as "" when
        ' concatenating.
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
            ' Opens the written file with whatever program the system associates with .csv.
            System.Diagnostics.Process.Start(strArchivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, ex.Source)
        End Try

    End Sub
#End Region
#Region "FILTRO"
    Private Sub tbus_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress

        If e.KeyChar = Chr(39) Then
            ' Swaps the apostrophe for an accent before it reaches the text, which keeps single
            ' quotes out of the like pattern built in Aplicar_Filtro.
            e.KeyChar = "´"c
        End If
        If e.KeyChar = ChrW(27) Then
            e.Handled = True
            Close()
        End If
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            ' Enter moves focus onward instead of being typed into the box.
            SendKeys.Send("{TAB}")
        End If
    End Sub


    Private Sub tbus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbus.TextChanged
        Aplicar_Filtro()
    End Sub
    Private Sub Aplicar_Filtro()
        Try
            Dim filtro As String = String.Empty
            filtro = "([Descripcion] like '%" & EscaparFiltro(Me.tbus.Text) & "%' )  "

            bindingSource1.Filter = filtro

            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString

        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Function Recupero_Seleccion() As String
        ' Returns the code and the description of the current row joined by " - ". There must be a
        ' current row when this is called.
        Recupero_Seleccion = grilla.Item(0, grilla.CurrentRow.Index).Value + " - " + grilla.Item(1, grilla.CurrentRow.Index).Value
    End Function
#End Region
#Region "ACCIONES"
    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        vseleccion = True
        Close()
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Return Then
            vseleccion = True
            ' Keeps the DataGridView from moving the current row down on Enter, so the row the
            ' user sees is the one returned.
            e.SuppressKeyPress = True
            Close()
        End If
    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = ChrW(27) Then
            e.Handled = True
            Close()
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Close()
    End Sub

    Private Sub AbroCliente()
        Dim lista As New Clientes_ABM
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If
        lista.Show()
        ' Shows the form first, then loads the client whose key is the numeric value of the
        ' selected row's first column.
        lista.RecuperoDatosCLIENTE(CDbl(grilla(0, grilla.CurrentRow.Index).Value))
        lista.Focus()
    End Sub

#End Region

End Class
