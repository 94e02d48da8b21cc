''' <summary>
''' Lists cheques, each joined to its bank name, in a grid. The user can narrow the list by typing,
''' open a cheque in CHEQUES_ABM, or export the grid to a semicolon-separated file. On load and on
''' refresh, EjecutoConsulta reads all rows through ODBC into a DataTable that becomes the source of
''' both the grid and bindingSource1. Each change in tbus then rebuilds the filter on
''' bindingSource1. TamanioColumnas, RetornoProducto and AbroCHEQUE reach grid columns by position,
''' so they depend on the SELECT keeping cheque_id first.
''' </summary>
Public Class Cheques_Bus
    Dim bindingSource1 As New BindingSource()
    Dim adaptadorDeDatos As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter

    Dim vtitulo As String = "Busqueda de Cheques"   '// carga el titulo de la L i S T A
    Dim unProducto As Productos_CLASS
    ''' <summary>
    ''' Reset to False on each load and set to True only by Enter in the grid, so after closing it
    ''' tells whether the form ended through a grid selection.
    ''' </summary>
    Public vseleccion As Boolean
    Public vlimite As String = "" '   para determinar si el form se abre para recuperar un producto
    Public vLlamado_por As String = "" '   para saber  de donde se llama
    ''' <summary>
    ''' Runs as the form's Load handler despite its name.
    ''' </summary>
    Private Sub Logs_LIST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ltitulo.Text = vtitulo
        vseleccion = False  ' Cuando carga el form 
        EjecutoConsulta()
    End Sub
    ''' <summary>
    ''' Rebuilds the list from the database, replacing the DataTable behind the grid and
    ''' bindingSource1, then reapplies column widths and the row count label. Any failure here,
    ''' including one raised in TamanioColumnas, is reported as a database error.
    ''' </summary>
    Private Sub EjecutoConsulta()
        Try
            Dim sqle7 As String = ""
            ' These aliases become the grid's column names, which Aplicar_Filtro uses as [Banco],
            ' [ChequeNro] and [Destino], and which Exportar writes as the CSV header.
            sqle7 = "SELECT cheque_id, cheque_nro as ChequeNro, descrip as Banco, cheque_dest as Destino, cheque_imp as Importe, fecha_emi as FechaEmi, fecha_cob as FechaCob, Estado FROM cheques c INNER JOIN bancos b ON c.banco_id=b.id " & Condiciones() & " ORDER BY fecha_emi "
            Dim da As Odbc.OdbcDataAdapter = New Odbc.OdbcDataAdapter(sqle7, class_ConexionODBC.CONN_STRING)
            ' The two parameters bind by position to the two "?" placeholders that Condiciones
            ' adds, so their number and order must match. Both are "%%", so every row loads and
            ' Aplicar_Filtro narrows them.
            da.SelectCommand.Parameters.AddWithValue("?", "%%")
            da.SelectCommand.Parameters.AddWithValue("?", "%%")

            Dim dt As DataTable = New DataTable
            da.Fill(dt)
            bindingSource1.DataSource = dt   'carga el bindingsourse con la datatable
            grilla.DataSource = dt
            TamanioColumnas()
            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" + vbCrLf + ex.Message)
        End Try
    End Sub
    Private Function Condiciones() As String
        Dim where As String = " WHERE 1= 1  " & ""
        where &= " and (descrip like ? ) or (cheque_nro like ? ) " & " "
        Return where
    End Function
    ''' <summary>
    ''' Sizes columns by their position in the SELECT. Column 0, cheque_id, is hidden but stays in
    ''' the grid for lookups. With fewer than eight columns this throws, and EjecutoConsulta's
    ''' handler catches it.
    ''' </summary>
    Private Sub TamanioColumnas()
        grilla.Columns(0).Visible = False
        grilla.Columns(1).Width = 80
        grilla.Columns(2).Width = 250
        grilla.Columns(3).Width = 180
        grilla.Columns(4).Width = 60
        grilla.Columns(5).Width = 100
        grilla.Columns(6).Width = 100
        grilla.Columns(7).Width = 80
    End Sub
  
 
    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub
 
    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    ''' <summary>
    ''' Writes every grid column, including the hidden cheque_id, and every row to cheques_list.csv
    ''' beside the executable. It then opens the file with the program associated with .csv. It
    ''' stops without writing if AbroArchivoExportacion returns Nothing.
    ''' </summary>
    Private Sub Exportar()
        ' El objeto Excel para crear un libro de trabajo
        Dim rutacc As String
        Dim i As Object
        Dim vcolumns As Integer
        Dim j As Object
        Dim vfilas As Integer = grilla.Rows.Count
        vcolumns = grilla.Columns.Count
        rutacc = Application.StartupPath + "\cheques_list.csv"
        Dim textoo As Object
        Dim fsLogsDet As IO.Stream = AbroArchivoExportacion(rutacc)
        If fsLogsDet Is Nothing Then Exit Sub
        Dim swLogsDet As New IO.StreamWriter(fsLogsDet, System.Text.Encoding.UTF8)
        textoo = ""
        For i = 0 To vcolumns - 1
            textoo = textoo & Me.grilla.Columns.Item(i).Name & ";"
        Next
        ' Drops the trailing separator: for three columns, "a;b;c;" becomes Mid(text, 1, 5) =
        ' "a;b;c".
        textoo = Mid(textoo, 1, textoo.ToString.Length - 1)
        swLogsDet.WriteLine(textoo)
        ' Setting this to Nothing starts the next row empty, because & treats Nothing as an empty
        ' string.
        textoo = Nothing
        For j = 0 To vfilas - 1
            For i = 0 To vcolumns - 1
                ' grilla.Item takes the column index first, then the row.
                textoo = textoo & CampoCsv(Me.grilla.Item(i, j).Value) & ";"
            Next
            textoo = Mid(textoo, 1, textoo.ToString.Length - 1)
            swLogsDet.WriteLine(textoo)
            textoo = Nothing
        Next
        swLogsDet.Close()
        Try
            Process.Start(rutacc)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub
    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress
        ' An apostrophe would end the quoted strings in Aplicar_Filtro's filter expression, so it
        ' is swapped for an acute accent as it is typed.
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        If e.KeyChar = Chr(27) Then ' ESC
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Chr(13) Then ' ENTER
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub tbus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbus.TextChanged
        ' Refilters on every keystroke without querying the database again.
        Aplicar_Filtro()
    End Sub
    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
        If Me.grilla.RowCount = 0 Then
            Exit Sub
        End If
        AbroCHEQUE()
    End Sub
    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = 13 Then ' enter
            vseleccion = True ' ok
            RetornoProducto() ' entrego codigo del producto 
            e.SuppressKeyPress = True ' lo capturo para que no me salte del registtro
            Me.Close()
        End If
    End Sub
    Private Sub grilla_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(27) Then ' ESC
            e.Handled = True
            Me.Close()
        End If
    End Sub
    
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub
    Public Function RetornoProducto() As String
        ' If there is no current row, the error is skipped and the function returns Nothing.
        On Error Resume Next
        RetornoProducto = grilla.Item(0, grilla.CurrentRow.Index).Value

    End Function
    ''' <summary>
    ''' Typing "Nacion 12" gives (Banco, ChequeNro or Destino containing "Nacion 12") OR (Banco
    ''' containing both "Nacion" and "12"), so a bank matches whether or not the words are adjacent.
    ''' A filter expression that is rejected is shown in a message box instead of being thrown.
    ''' </summary>
    Private Sub Aplicar_Filtro()
        Try
            Dim Condicion As String = String.Empty
            Dim vtexto As String = EscaparFiltro(tbus.Text.Trim)
            Condicion = " (([Banco] like '%" & vtexto & "%' ) OR ([ChequeNro] like '%" & vtexto & "%' ) OR ([Destino] like '%" & vtexto & "%' )) OR ( " & Filtro_Desc() & " )"
            bindingSource1.Filter = Condicion
            lcant.Text = "Cantidad en Seleccion: " + grilla.Rows.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Splits on single spaces and requires each piece to appear in [Banco], in any order. The text
    ''' is not trimmed here, so doubled or edge spaces yield empty pieces that become LIKE '%%'
    ''' terms. Empty text gives only ([Banco] LIKE '%%').
    ''' </summary>
    Private Function Filtro_Desc() As String
        Dim cadena, Palabra As String
        Dim Palabras() As String
        cadena = ""
        ' Separamos la cadena en sus palabras 
        Palabras = Split(tbus.Text, " ")
        ' For para unir las palabras con el campo de la tabla
        For Each Palabra In Palabras
            If cadena = "" Then
                cadena = "  ([Banco] LIKE '%" & EscaparFiltro(Palabra) & "%') "
            Else
                cadena = cadena & " AND ([Banco] LIKE '%" & EscaparFiltro(Palabra) & "%') "
            End If
        Next
        Filtro_Desc = cadena
    End Function
    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If Me.grilla.RowCount = 0 Then
            Exit Sub
        End If
        AbroCHEQUE()
    End Sub
    Private Sub AbroCHEQUE()
        ' Any exception, including the one raised when there is no current row, is swallowed.
        Try
            ' Only a numeric cheque_id is passed on; otherwise nothing opens.
            If Not IsNumeric(grilla.Item(0, grilla.CurrentRow.Index).Value) Then
                Exit Sub
            End If

            Dim fp As New CHEQUES_ABM
            ' Show raises the new form's Load event, so Load has already run when RecuperoCheque
            ' is called.
            fp.Show()
            fp.RecuperoCheque(CDbl(grilla.Item(0, grilla.CurrentRow.Index).Value))
            fp.Focus()
        Catch ex As Exception
        End Try
    End Sub
   
    Private Sub mrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mrefresh.Click
        EjecutoConsulta()
    End Sub

    Private Sub menuNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' Opens CHEQUES_ABM without calling RecuperoCheque, so no existing cheque is loaded into
        ' it.
        Dim fp As New CHEQUES_ABM
        fp.Show()
        fp.Focus()
    End Sub

    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub
End Class
