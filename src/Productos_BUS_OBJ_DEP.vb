' Product search window whose query is read once when it loads and is then narrowed in memory as
' the user types. Load picks one of two SELECTs on view_productos_dep, depending on whether stock
' is tracked per dependency, and binds the result to the grid. Each keystroke in tbus, or a change
' of tdep, rebuilds a row filter on bindingSource1 without querying the database again. The chosen
' row's code then goes back to the calling form, a label list, the product editor or a stock
' report.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports Microsoft.Win32.Registry
Imports System.Data.Odbc
Imports System.Math

Public Class Productos_BUS_OBJ_DEP

    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlDataAdapter

    Dim vtitulo As String = "Busqueda de Productos"

    Dim unProducto As Productos_CLASS

    ''' <summary>
    ''' Set False on load and True only when a row is chosen by double click or Enter, so a caller
    ''' can tell a pick from a plain close.
    ''' </summary>
    Public vseleccion As Boolean
    Public vlimite As String = ""

    ''' <summary>
    ''' Read by SeleccionarProductoToolStripMenuItem_Click to decide which form receives the
    ''' product; these public fields are read in Load, so they must be set before the form is shown.
    ''' </summary>
    Public vLlamado_por As String = ""

    Public vOrigen As String = ""
    ''' <summary>
    ''' "1" makes Load build DepComp as "dep_id - dependencia" and show the dependency combo; any
    ''' other value leaves DepComp blank and hides the combo.
    ''' </summary>
    Public vControlaStockEnDep As String = ""

#Region "FUNCIONES"

    Private vSQL As String
    Private vBusqueda As String = ""
    Private Sub Logs_LIST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The search text is captured only here, so the SQL parameters use whatever tbus held at
        ' load; later typing only filters the loaded rows.
        vBusqueda = tbus.Text

        If vControlaStockEnDep = "1" Then
            vSQL = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre1 as Precio, prod_pre2 as Precio2, prod_pre3 as Precio3, prod_stock_act as Stock, prov_razsoc as Proveedor,prod_cod_alternativo as CodAlt, dependencia, concat(dep_id,' - ',dependencia) as DepComp  FROM view_productos_dep " & _
                    Condiciones() & " ORDER BY prod_descrip "

            LIBRERIAS_ENTREGAS.LlenoCombo_DESTINATARIOS_ORI(tdep)
            ' The blank item lets the user clear the dependency, which turns the DepComp condition
            ' into LIKE '%%' and shows every dependency.
            tdep.Items.Add("")
            tdep.Text = vOrigen
        Else
            vSQL = "SELECT prod_id as Codigo, prod_descrip as Descripcion, prod_pre1 as Precio, prod_pre2 as Precio2, prod_pre3 as Precio3, prod_stock_act as Stock, prov_razsoc as Proveedor,prod_cod_alternativo as CodAlt, dependencia as dependencia, '' as DepComp  FROM view_productos_dep " & _
                   Condiciones() & " ORDER BY prod_descrip "

            tdep.Visible = False
            Label14.Visible = False

        End If

   
        ltitulo.Text = vtitulo

        vseleccion = False

        EjecutoConsulta()

        ActivoPermisos()

    End Sub

    Private Sub ActivoPermisos()

        ' The permission value is compared with the number 3 below; that level cannot open the
        ' product editor.
        Dim vPermisoActual As String = vclass_login.PermisosUsuario

        Select Case vPermisoActual
            Case 3
                AbrirProductoToolStripMenuItem.Enabled = False
            Case Else
                AbrirProductoToolStripMenuItem.Enabled = True
        End Select

    End Sub

    Private Sub EjecutoConsulta()

        Try

            ' CARGO EL GRID

            Dim adapter As OdbcDataAdapter = _
            New OdbcDataAdapter(vSQL, class_ConexionODBC.CONN_STRING)
            ' ODBC binds ? markers by position, not by name, so these two must stay in the same
            ' order as the placeholders in Condiciones: description first, then code.
            adapter.SelectCommand.Parameters.AddWithValue("@descrip", "%" & vBusqueda & "%")
            adapter.SelectCommand.Parameters.AddWithValue("@prod_id", "%" & vBusqueda & "%")

            Dim table As New DataTable
            adapter.Fill(table)

            bindingSource1.DataSource = table
            grilla.DataSource = table

            TamanioColumnas()

            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString

        Catch ex As Exception

            MessageBox.Show("Error al abrir la base de datos" & vbCrLf & ex.Message)

        End Try

    End Sub

    Private Function Condiciones() As String

        ' 1=1 lets every real condition start with "and"; only enabled products are loaded.
        Condiciones = " WHERE 1= 1 and prod_habilitado='SI' "

        ' The two ? markers are filled by the parameters added in EjecutoConsulta.
        Condiciones = Condiciones & " and ((prod_descrip like ? ) " & _
                                    "or (prod_id like ? ) ) "


    End Function

    ''' <summary>
    ''' Indices follow the SELECT column order in Load (0 Codigo to 9 DepComp), so adding or
    ''' reordering a column there shifts these widths; CodAlt and DepComp stay hidden but are still
    ''' used by the filter.
    ''' </summary>
    Private Sub TamanioColumnas()

        grilla.Columns(0).Width = 80
        grilla.Columns(1).Width = 310
        grilla.Columns(2).Width = 60
        grilla.Columns(3).Width = 60
        grilla.Columns(4).Width = 60
        grilla.Columns(5).Width = 60
        grilla.Columns(6).Width = 140
        grilla.Columns(7).Width = 50
        grilla.Columns(7).Visible = False
        grilla.Columns(8).Width = 150
        grilla.Columns(9).Width = 90
        grilla.Columns(9).Visible = False
    End Sub

#End Region


#Region "MENUES"


    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EjecutoConsulta()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    Private Sub Exportar()
        Dim Filas As Integer = grilla.Rows.Count
        Dim Columnas As Integer = grilla.Columns.Count
        Dim col As Object
        Dim Fila As Object

        ' The file is written to the program folder; if AbroArchivoExportacion returns Nothing the
        ' export stops without writing.
        Dim arc As String = Application.StartupPath & "\productos_list.csv"

        Dim fi As System.IO.Stream = AbroArchivoExportacion(arc)
        If fi Is Nothing Then Exit Sub

        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(fi, System.Text.Encoding.UTF8)

        'Escribo los encabezados de las columnas
        Dim LineaExportar As Object = ""

        ' All columns are written, hidden ones included, so CodAlt and DepComp appear in the file.
        For col = 0 To (Columnas - 1)

            LineaExportar = LineaExportar & grilla.Columns(col).Name & ";"

        Next

        ' Drops the trailing separator, e.g. "Codigo;Descripcion;" becomes "Codigo;Descripcion".
        LineaExportar = Mid(LineaExportar, 1, LineaExportar.ToString.Length - 1)

        sw.WriteLine(LineaExportar)
        ' Resetting to Nothing starts the next line empty, since concatenating a string to Nothing
        ' yields just that string.
        LineaExportar = Nothing

        For Fila = 0 To (Filas - 1)
            For col = 0 To (Columnas - 1)

                LineaExportar = LineaExportar & CampoCsv(grilla.Item(col, Fila).Value) & ";"

            Next

            LineaExportar = Mid(LineaExportar, 1, LineaExportar.ToString.Length - 1)
            sw.WriteLine(LineaExportar)
            LineaExportar = Nothing

        Next

        sw.Close()

        Try
            ' Opens the finished file with whatever application the shell associates with .csv.
            System.Diagnostics.Process.Start(arc)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)

        End Try

    End Sub

#End Region

#Region "CONDICIONES DE SALIDA"

    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbus.KeyPress
        If e.KeyChar = "'" Then
            ' An apostrophe is replaced as it is typed, so the text pasted into the quoted filter
            ' literals never contains one.
            e.KeyChar = "´"
        End If

        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            ' Enter moves focus to the next control instead of running a search.
            SendKeys.Send("{TAB}")
        End If
    End Sub

#End Region


    Private Sub tbus_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbus.TextChanged

        ' Filters on every keystroke, so a large loaded table is refiltered character by
        ' character.
        Aplicar_Filtro()

    End Sub


#Region "GRILLA"

    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick

        vseleccion = True
        RetornoProducto()
        Me.Close()

    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown


        If e.KeyCode = Keys.Enter Then

            vseleccion = True
            RetornoProducto()

            ' Keeps the Enter key from reaching the grid's own handling after the selection is
            ' made.
            e.SuppressKeyPress = True
            Me.Close()
        End If

    End Sub


    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress

        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Public Function RetornoProducto() As String
        ' With no current row the error is swallowed and the function returns Nothing.
        On Error Resume Next
        RetornoProducto = grilla.Item(0, grilla.CurrentRow.Index).Value
    End Function

#End Region


#Region "FILTROS EN GRILLA"

    Private Sub Aplicar_Filtro()

        Try

            Dim Cadenafinal As String = String.Empty

            'Concateno un filtro sobre la grilla
            Cadenafinal = " ((([Codigo] like '%" & EscaparFiltro(Me.tbus.Text.Trim) & "%' ) OR ([CodAlt] like '%" & EscaparFiltro(Me.tbus.Text.Trim) & "%' ) ) OR ( " & Filtro_Desc() & " )) AND " & _
                            " ([DepComp] like '%" & EscaparFiltro(tdep.Text.Trim) & "%' )   "

            bindingSource1.Filter = Cadenafinal
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString

        Catch ex As Exception
            ' An invalid filter expression is reported and the previous filter stays in place.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

    Private Function Filtro_Desc() As String

        Dim strCelda As String = ""

        Filtro_Desc = ""

        ' Split on a single space: empty text or a double space yields an empty word, which
        ' becomes LIKE '%%' and matches any description. This uses the untrimmed text, unlike the
        ' code conditions.
        Dim arrPalabras = Split(tbus.Text, " ")


        For Each strCelda In arrPalabras

            If Filtro_Desc = "" Then
                Filtro_Desc = "  ([Descripcion] LIKE '%" & EscaparFiltro(strCelda) & "%')  "
            Else
                Filtro_Desc = Filtro_Desc & " AND " & "([Descripcion] LIKE '%" & EscaparFiltro(strCelda) & "%') "
            End If

        Next

        Return Filtro_Desc

    End Function

   
    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub
        AbroProducto()
    End Sub

    Private Sub AbroProducto()
        ' A new editor is opened without a dialog, so this search window stays usable beside it.
        Dim xobj As New Productos_ABM

        xobj.Show()
        xobj.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow.Index).Value)
        xobj.Focus()

    End Sub

    Private Sub EnviarAEtiquetasCantidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarAEtiquetasCantidadToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub

        Dim vCant As Integer

        Dim XfrmCant As New Ventas_Cant_Man

        ' The quantity must be read before Dispose; it is not checked, so whatever RetornoCantidad
        ' returns is used.
        XfrmCant.ShowDialog()

        vCant = XfrmCant.RetornoCantidad
        XfrmCant.Dispose()

        Dim vprecio As Double = LIBRERIAS.Recupero_PRECIO_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value)
        LIBRERIAS.INSERTO_ETIQUETA_PRODUCTO_CANT(grilla.Item(0, grilla.CurrentRow.Index).Value, grilla.Item(1, grilla.CurrentRow.Index).Value, vprecio, vCant)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        ' Refreshes the default instance of the label list so the new entry shows there.
        Productos_GESTION_ETIQUETAS.EjecutoConsulta()


    End Sub


    Private Sub SeleccionarProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub

        ' The search stays open so several products can be sent one after another; an unknown or
        ' empty caller value does nothing.
        Select Case vLlamado_por
            Case "Compras"
                Proveedores_COMPRAS.Agrego_Un_Producto_A_Grilla_EXTERNO(grilla.Item(0, grilla.CurrentRow.Index).Value)
            Case "Ventas"
                VENTAS_ABM.BuscoProducto_EXTERNO(grilla.Item(0, grilla.CurrentRow.Index).Value)
            Case "Pedidos"
                Proveedores_PED.AgregoUnProductoEXTERNO(grilla.Item(0, grilla.CurrentRow.Index).Value)

        End Select
    End Sub

   
    Private Sub EnviarAEtiquetasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnviarAEtiquetasToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub

        Dim vprecio As Double = LIBRERIAS.Recupero_PRECIO_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value)
        LIBRERIAS.INSERTO_ETIQUETA_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value, grilla.Item(1, grilla.CurrentRow.Index).Value, vprecio)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        Productos_GESTION_ETIQUETAS.EjecutoConsulta()

    End Sub

    Private Sub tdep_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tdep.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub tdep_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles tdep.SelectedValueChanged

        Aplicar_Filtro()
    End Sub

    Private Sub VerStockPorDependenciaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerStockPorDependenciaToolStripMenuItem.Click
        If grilla.RowCount = 0 Then Exit Sub

        ' The code is bound to the single ? marker as a string.
        Dim varSql As String = "SELECT * FROM view_productos_dep WHERE prod_id = ? "
        CrystalReport.AbroReporte_STOCK_UN_PRODUCTO(varSql, CStr(grilla.Item(0, grilla.CurrentRow.Index).Value))
        CrystalReport.Show()

    End Sub
End Class
