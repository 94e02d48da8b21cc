' Builds, saves, reloads and exports purchase orders to a supplier, with every line kept in the
' nine-column grid grilla. The grid is filled by a filtered query (EjecutoConsulta with the WHERE
' text from Condiciones) or by a saved order (EjecutoBusqueda), and products can be added one at a
' time. Only the Pedido column is editable, and each change to it recomputes the row Total and the
' footer sum. The fields vedicion and vpedido_id hold the shared state: vedicion protects unsaved
' edits, and vpedido_id decides whether menuGuardar inserts a new order or rewrites an existing
' one.
Imports System.IO
Imports System.Text
Imports System.Data.SqlClient
Imports Microsoft.Data.Odbc

Public Class Proveedores_PED
    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlDataAdapter   '  Representa un conjunto de datos y la conexión de base de datos que se usan para completar el Dataset y actualizar la base de datos.
    Dim vedicion As Boolean      '   TRUE SI ESTA MODIFICANDO UN REGISTRO
    ''' <summary>
    ''' Id of the order on screen, where 0 means a new order. menuGuardar sets it from the inserted
    ''' header and EjecutoBusqueda sets it from a loaded order. EjecutoConsulta and menuNuevo reset
    ''' it to 0, so the next save creates a new order.
    ''' </summary>
    Dim vpedido_id As Integer

    Dim vtitulo As String = "Gestion de Pedidos a Proveedores"
    ''' <summary>
    ''' Category text passed to CargoEventoLogQuery after a successful save.
    ''' </summary>
    Dim vlog As String = "Gestion de Pedidos a Proveedores"
    ''' <summary>
    ''' Index of the ninth, unnamed grid column that holds the price-change marker set by
    ''' MarcoProductoMasCaro; it must match the position of the empty column added last in
    ''' InicializoGrilla and EjecutoBusqueda.
    ''' </summary>
    Dim vcaro As Integer = 8

    ''' <summary>
    ''' Asks for confirmation only while there are unsaved edits; answering No cancels the close,
    ''' and any other path lets the form close.
    ''' </summary>
    Private Sub Proveedores_PED_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If vedicion = True Then
            Dim department = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS," & Chr(13) & _
                   " ¿Esta seguro que desea salir?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If department = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' F1 adds a product from anywhere on the form; form-level key handlers like this one and the
    ''' next see keys typed in child controls only when the form's KeyPreview is enabled.
    ''' </summary>
    Private Sub Proveedores_PED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            AgregoUnProducto()
        End If
    End Sub

    ''' <summary>
    ''' Enter is swallowed and turned into a Tab, so Enter moves focus to the next control instead
    ''' of triggering a default button.
    ''' </summary>
    Private Sub Proveedores_PED_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The provider text is blanked after filling the combo, so the user must pick a provider
    ''' before EjecutoConsulta or menuGuardar will pass their provider check.
    ''' </summary>
    Private Sub Productos_MOD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = vtitulo
        grilla.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Text = ""

        lnroped.Text = "Nro Pedido: " & NumeroPedido_Proveedor_Siguiente.ToString

        InicializoGrilla()
        ' Reset after the grid is built, because building the grid is not a user edit.
        vedicion = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with the fixed column order that the rest of the form indexes
    ''' by number: 0 Codigo, 1 Producto, 2 Costo, 3 StockAct, 4 Pedido, 5 CompraAnt (shown as
    ''' CanVend), 6 Primario, 7 Total, 8 marker.
    ''' </summary>
    Private Sub InicializoGrilla()
        grilla.Rows.Clear()
        grilla.Columns.Clear()
        grilla.Columns.Add("Codigo", "Codigo")
        grilla.Columns.Add("Producto", "Producto")
        grilla.Columns.Add("Costo", "Costo")
        grilla.Columns.Add("StockAct", "StockAct")
        grilla.Columns.Add("Pedido", "Pedido")
        grilla.Columns.Add("CompraAnt", "CanVend")
        grilla.Columns.Add("Primario", "Primario")
        grilla.Columns.Add("Total", "Total")
        grilla.Columns.Add("", "")
        TamanioColumnas()
    End Sub

    ''' <summary>
    ''' Runs the supplier query and fills the grid. The number of days passed to f_cantidad_vendida
    ''' comes from the provider, with the system-wide count as a fallback when the provider gives 0.
    ''' </summary>
    Private Sub EjecutoConsulta()
        Dim dias As Integer = 0
        Dim da As Boolean

        dias = Cantidad_Dias_Proveedores(cprov.Text)
        If dias = 0 Then
            dias = inicioCentral.sys_cant_dias
        End If

        Dim qsql As String
        Dim objcmd As OdbcCommand
        Dim ds As OdbcDataReader
        Try
            ' The provider name must exist in the proveedores table; otherwise nothing is queried
            ' and focus returns to the combo.
            da = Existe_DatoEnCombo(cprov.Text, "proveedores", "prov_razsoc")
            If Not da Then
                MsgBox("Verifique el Proveedor seleccionado", MsgBoxStyle.Critical, vsistema_nombre)
                cprov.Focus()
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The day count is concatenated into the SQL, while the description filter and
            ' provider name go in as ODBC parameters through the two ? markers added by
            ' Condiciones.
            qsql = " SELECT prod_id as Codigo, prod_descrip as Producto, prod_precos as Costo, prod_stock_act as StockAct, stock_a_pedir as Pedido, f_cantidad_vendida(prod_id," & dias & ") as CompraAnt, primario as Prim, (precio * stock_a_pedir) as Total FROM view_generar_pedidos " & Condiciones() & _
            " ORDER BY prod_descrip"

            objcmd = New OdbcCommand(qsql, class_ConexionODBC.CONN)
            ' ODBC parameters bind by position, not by name, so these two must stay in the same
            ' order as the ? markers in Condiciones: description pattern first, provider second.
            ' The pattern wraps the text in %, so an empty tdes matches every description.
            objcmd.Parameters.Add(New OdbcParameter("prod_descrip", "%" & tdes.Text & "%"))
            objcmd.Parameters.Add(New OdbcParameter("prov_razsoc", cprov.Text))
            ds = objcmd.ExecuteReader()
            ' The grid is cleared only after the reader opens, so a failing query leaves the
            ' previous rows in place.
            InicializoGrilla()

            While ds.Read()
                grilla.Rows.Add(Convert.ToString(ds("Codigo")), _
                                Convert.ToString(ds("Producto")), _
                                Convert.ToString(ds("Costo")), _
                                Convert.ToString(ds("StockAct")), _
                                Convert.ToString(IIf(ds("Pedido") <= 0, 0, ds("Pedido"))), _
                                Convert.ToString(ds("CompraAnt")), _
                                Convert.ToString(ds("Prim")), _
                                Convert.ToString(IIf(ds("Total") <= 0, 0, ds("Total"))), _
                                "")
            End While
            ds.Close()

            lcant.Text = "Cantidad en Items: " & grilla.Rows.Count.ToString
            ' Column 7 is Total, so this is the order amount.
            ltotal.Text = "Total $" & SumoColumna(7).ToString
            lnroped.Text = "Nro Pedido: " & NumeroPedido_Proveedor_Siguiente.ToString

            ' Marks every loaded row against its lowest listed cost in column vcaro.
            BuscoMasCaros()
            Me.Cursor = Cursors.Default

            ProgressBar1.Maximum = grilla.Rows.Count
            ProgressBar1.Minimum = 0

            ' A query always starts a new order, even if a saved order was loaded before, so
            ' saving afterwards inserts a fresh header.
            vpedido_id = 0
            vedicion = False
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the WHERE clause. The fixed 1=1 lets each optional filter be appended with AND, and
    ''' the clause always ends with the two ? placeholders that EjecutoConsulta fills.
    ''' </summary>
    Private Function Condiciones() As String
        Dim tcad As String = ""

        tcad = " WHERE 1= 1 "

        If cfal.Checked Then
            tcad = tcad & " AND stock_a_pedir > 0"
        End If

        If ccri.Checked Then
            ' Keeps products whose critical stock is set (non-negative) and has been reached; for
            ' example critical 5 with current 3 is kept, critical 5 with current 8 is not.
            tcad = tcad & " AND (prod_stock_cri >=0 AND prod_stock_cri >=prod_stock_act) "
        End If

        If cpal.Checked Then
            tcad = tcad & " AND primario='SI' "
        End If

        tcad = tcad & " and ((prod_descrip like ? ) " & _
                " AND (prov_razsoc = ? ) ) "

        Return tcad
    End Function

    ''' <summary>
    ''' Applies widths, alignment and read-only flags by column index. Only column 4 (Pedido) is
    ''' left editable, and Pedido and Total are bolded.
    ''' </summary>
    Private Sub TamanioColumnas()
        Dim defaultStyle As New DataGridViewCellStyle()
        defaultStyle.BackColor = Color.AliceBlue
        Me.grilla.AlternatingRowsDefaultCellStyle = defaultStyle

        ' ancho de la primer columna
        grilla.Columns(0).Width = 110
        grilla.Columns(0).ReadOnly = True

        grilla.Columns(1).Width = 240
        grilla.Columns(1).ReadOnly = True

        grilla.Columns(2).Width = 60
        grilla.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(2).ReadOnly = True

        grilla.Columns(3).Width = 60
        grilla.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(3).ReadOnly = True

        grilla.Columns(4).Width = 60
        grilla.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(4).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        grilla.Columns(5).Width = 70
        grilla.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(5).ReadOnly = True

        grilla.Columns(6).Width = 50
        grilla.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(6).ReadOnly = True

        grilla.Columns(7).Width = 70
        grilla.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(7).ReadOnly = True
        grilla.Columns(7).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

        grilla.Columns(vcaro).ReadOnly = True
        grilla.Columns(vcaro).Width = 15

    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    ''' <summary>
    ''' Writes the grid to proveedor_pedido.csv in the application folder as semicolon-separated
    ''' text, then opens it with its associated program. Nothing is written when the grid is empty.
    ''' </summary>
    Private Sub Exportar()
        Dim Nombrerchivo As String
        Dim j As Object
        Dim NCol As Integer
        Dim I As Object
        Dim nFil As Integer
        Dim ch As Object
        nFil = grilla.Rows.Count
        NCol = grilla.Columns.Count

        Nombrerchivo = Application.StartupPath + "\proveedor_pedido.csv"
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim wstream As Stream = AbroArchivoExportacion(Nombrerchivo)
        ' A null stream from AbroArchivoExportacion ends the export without writing.
        If wstream Is Nothing Then Exit Sub

        ' Representa un flujo de caracteres para poder escribir líneas de
        ' texto en el archivo.
        Dim ts As New StreamWriter(wstream, Encoding.UTF8)
        ch = ""
        For j = 0 To NCol - 1
            ' Column names are joined with a trailing separator that is cut off below. The marker
            ' column's name is empty, so the header still ends with "Total;".
            ch = ch & grilla.Columns(j).Name & ";"
        Next
        ' Descarta el último caracter
        ch = Mid(ch, 1, ch.ToString.Length - 1)

        ts.WriteLine(ch)

        ' Recorre todas las filas.
        ch = Nothing

        For I = 0 To nFil - 1
            For j = 0 To NCol - 1
                ' Each cell value passes through CampoCsv before being joined.
                ch = ch & CampoCsv(grilla.Item(j, I).Value) & ";"
            Next
            ' Descarta el último caracter
            ch = Mid(ch, 1, ch.ToString.Length - 1)

            ts.WriteLine(ch)
            ch = Nothing
        Next

        ' Cierra el archivo
        ts.Close()
        Try
            ' Opens the file with whatever program the system associates with .csv; a failure is
            ' only reported.
            Process.Start(Nombrerchivo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub tdes_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub


    ''' <summary>
    ''' Shows a general error and then a message for the context reported by the grid. Only a
    ''' ConstraintException is also marked on the row and cell, and its rethrow is suppressed.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) _
    Handles grilla.DataError

        MessageBox.Show("Error, verifique algun dato ingresado", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        If (e.Context = DataGridViewDataErrorContexts.Commit) Then
            MessageBox.Show("Error al Guardar", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        If (e.Context = DataGridViewDataErrorContexts.CurrentCellChange) Then
            MessageBox.Show("Error durante el cambio de celda", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        If (e.Context = DataGridViewDataErrorContexts.Parsing) Then
            MessageBox.Show("Error de Analisis", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        If (e.Context = DataGridViewDataErrorContexts.LeaveControl) Then
            MessageBox.Show("Error al salir de la celda", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        If (TypeOf (e.Exception) Is ConstraintException) Then
            Dim view As DataGridView = CType(sender, DataGridView)
            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"
            e.ThrowException = False
        End If
    End Sub

    ''' <summary>
    ''' Suppressing Enter keeps the grid from moving to the next row when an edit is confirmed.
    ''' </summary>
    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub grilla_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
        ' A dot typed while the grid has focus but no cell editor is ignored.
        If CStr(e.KeyChar) = "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        ' Close can be cancelled by FormClosing when edits are unsaved, so the form is disposed
        ' only if it actually closed.
        Me.Close()
        If Not Me.Visible Then Me.Dispose()
    End Sub

    ''' <summary>
    ''' The grid reuses its editing control across cells, so the handler is removed before it is
    ''' added. This keeps exactly one ValidarPunto attached no matter how many times editing starts.
    ''' </summary>
    Private Sub DGLineas_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles grilla.EditingControlShowing
        RemoveHandler e.Control.KeyPress, AddressOf ValidarPunto
        AddHandler e.Control.KeyPress, AddressOf ValidarPunto
    End Sub

    ''' <summary>
    ''' Applies only while editing the Pedido column. Every key except digits and Backspace is
    ''' discarded, so quantities are whole numbers: typing 12.5 yields 125.
    ''' </summary>
    Public Sub ValidarPunto(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If (grilla.Columns(grilla.CurrentCellAddress.X).HeaderText = "Pedido") Then
            If CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "," Then
                e.Handled = True
            ElseIf (Not Char.IsNumber(e.KeyChar)) And (Not CStr(e.KeyChar) = vbBack) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Total = Costo × Pedido, rounded to the system decimal count. With Costo 12.5 and Pedido 4,
    ''' the row Total becomes 50 and the footer sum is refreshed. A non-numeric Pedido leaves both
    ''' unchanged.
    ''' </summary>
    Private Sub CalculoTotal(ByVal unaFila As Integer)

        If IsNumeric(grilla.Item(4, unaFila).Value) Then
            grilla.Item(7, unaFila).Value = Math.Round((grilla.Item(2, unaFila).Value * grilla.Item(4, unaFila).Value), inicioCentral.sys_cant_dec)
            ltotal.Text = "Total $" & SumoColumna(7).ToString
        End If

    End Sub

    ''' <summary>
    ''' Setting a cell value from code also raises this event, so adding products, loading default
    ''' quantities or editing by hand all mark the order as unsaved. Only changes in column 4
    ''' recompute the row Total.
    ''' </summary>
    Private Sub grilla_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellValueChanged
        vedicion = True

        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then
            CalculoTotal(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Warns before a query discards unsaved edits; answering No keeps the current grid.
    ''' </summary>
    Private Sub bquery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bquery.Click
        If vedicion = True Then
            Dim department = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS" & Chr(13) & _
                "¿Esta seguro que desea continuar?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If department = vbYes Then
                EjecutoConsulta()
            Else
                Exit Sub
            End If
        End If
        EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' Clears the provider, grid, labels and order id so the next save inserts a new order; unsaved
    ''' edits need confirmation first.
    ''' </summary>
    Private Sub menuNuevo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        Dim department As MsgBoxResult

        If vedicion = True Then
            department = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS" & Chr(13) & _
               "¿Esta seguro que desea continuar?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If department = vbNo Then
                Exit Sub
            End If
        End If

        cprov.Text = ""
        InicializoGrilla()
        lcant.Text = "Cantidad en Seleccion: 0"
        ltotal.Text = "Total $0"
        vedicion = False
        lnroped.Text = "Nro Pedido: " & NumeroPedido_Proveedor_Siguiente.ToString
        vpedido_id = 0
    End Sub

    Private Sub bcalculo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If grilla.Rows.Count = 0 Then
            MessageBox.Show("Seleccione filtro y realice una búsqueda", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            tdes.Focus()
            Exit Sub
        End If

        vedicion = True
    End Sub

    ''' <summary>
    ''' Saves the grid as one order inside a single ODBC transaction. The header is inserted or
    ''' updated, and all detail rows are rewritten. Commit happens only after every row succeeds,
    ''' and any exception rolls the whole order back.
    ''' </summary>
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim vql As String
        Dim vql2 As String
        Dim vqlLog As String
        Dim objcmd As New OdbcCommand()
        Dim department As MsgBoxResult
        Dim da As Boolean
        Dim unProv As Integer

        Dim i As Integer
        Dim transaction As OdbcTransaction

        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        da = Existe_DatoEnCombo(cprov.Text, "proveedores", "prov_razsoc")
        If Not da Then
            MsgBox("Verifique el Proveedor seleccionado", MsgBoxStyle.Critical, vsistema_nombre)
            cprov.Focus()
            Exit Sub
        End If

        department = MessageBox.Show("ALTA DE PEDIDO" & Chr(13) & _
            "¿Esta seguro efectuar el pedido correspondiente?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If department = vbNo Then
            Exit Sub
        End If

        ProgressBar1.Maximum = grilla.Rows.Count
        ProgressBar1.Minimum = 0

        ' Resolved before the transaction starts and concatenated into the header SQL.
        unProv = Recupero_PROVEEDOR_ID(cprov.Text)

        ' Decides insert versus update. A vpedido_id of 0 from a query or menuNuevo normally finds
        ' no header and leads to an insert, while an id loaded by EjecutoBusqueda leads to an
        ' update.
        da = Existe_DatoEnTabla(vpedido_id, "pedidos", "ped_id")

        objcmd.Connection = class_ConexionODBC.CONN
        transaction = class_ConexionODBC.CONN.BeginTransaction()

        Try
            objcmd.Connection = class_ConexionODBC.CONN
            ' An OdbcCommand run on a connection with a pending transaction must be enlisted in
            ' that transaction, or executing it throws.
            objcmd.Transaction = transaction
            'comenzamos a insertar en la tabla pedidos encabezado
            'ACA HACEMOS EL INSERT O EL UPDATE DEPENDIENDO DE SI SE TRATA UNA EDICION O NO

            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Visible = True

            If da = False Then
                'insercion DE CABECERA de pedidos
                vql = "INSERT INTO pedidos (prov_id, ped_cant_items, ped_monto) " & _
                    "VALUES ('" & unProv & "','" & Convertir(grilla.Rows.Count) & "','" & Convertir(SumoColumna(7)) & "')"
                objcmd.CommandText = vql
                objcmd.ExecuteNonQuery()

                ' The new header id is read inside the same transaction and then used as ped_id
                ' for every detail row.
                vpedido_id = LastInsertID(transaction)

                vqlLog = "Alta de Pedido: " & vpedido_id.ToString & _
                     " Proveedor: " & cprov.Text & " Cant Items: " & grilla.Rows.Count.ToString & _
                    " " & ltotal.Text
            Else
                'UPDATE de CABECERA de pedidos
                vql = "UPDATE pedidos SET prov_id = '" & unProv & "', ped_cant_items='" & Convertir(grilla.Rows.Count) & _
                        "', ped_monto='" & Convertir(SumoColumna(7)) & "' WHERE ped_id = " & vpedido_id & " "
                objcmd.CommandText = vql
                objcmd.ExecuteNonQuery()

                ' Existing detail rows are deleted and re-inserted from the grid, so rows removed
                ' on screen disappear from the saved order.
                vql2 = "DELETE FROM pedidos_det WHERE ped_id = " & vpedido_id & ""
                objcmd.CommandText = vql2
                objcmd.ExecuteNonQuery()


                vqlLog = "Modificacion de Pedido: " & vpedido_id.ToString & _
                     " Proveedor: " & cprov.Text & " Cant Items: " & grilla.Rows.Count.ToString & _
                    " " & ltotal.Text
            End If

            For i = 0 To grilla.Rows.Count - 1
                'insercion de DETALLE de pedidos
                vql2 = "INSERT INTO pedidos_det (ped_id, prod_id, prod_descrip, prod_costo,prod_stock_act,prod_stock_ped,cant_compra_ant,prov_primario,prod_total_costo) " & _
                            "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?) "

                objcmd.CommandText = vql2
                ' Parameters are cleared for each row because the same command object is reused.
                ' They bind positionally to the nine ? markers in the column order listed in the
                ' INSERT.
                objcmd.Parameters.Clear()
                objcmd.Parameters.Add(New OdbcParameter("ped_id", CStr(vpedido_id)))
                objcmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, i).Value)))
                objcmd.Parameters.Add(New OdbcParameter("prod_descrip", CStr(grilla.Item(1, i).Value)))
                objcmd.Parameters.Add(New OdbcParameter("prod_costo", Convertir(CStr(grilla.Item(2, i).Value))))
                objcmd.Parameters.Add(New OdbcParameter("prod_stock_act", Convertir(CStr(grilla.Item(3, i).Value))))
                objcmd.Parameters.Add(New OdbcParameter("prod_stock_ped", Convertir(CStr(grilla.Item(4, i).Value))))
                objcmd.Parameters.Add(New OdbcParameter("cant_compra_ant", Convertir(CStr(grilla.Item(5, i).Value))))
                objcmd.Parameters.Add(New OdbcParameter("prov_primario", CStr(grilla.Item(6, i).Value)))
                objcmd.Parameters.Add(New OdbcParameter("prod_total_costo", Convertir(CStr(grilla.Item(7, i).Value))))
                objcmd.ExecuteNonQuery()

                ' Maximum was set to the row count, so index i (0 to count-1) stays in range.
                ProgressBar1.Value = i
            Next


            Me.Cursor = Cursors.Default

            ' Committed before the success message and the log entry, so the log is written only
            ' for a saved order.
            transaction.Commit()

            vedicion = False
            ProgressBar1.Visible = False

            MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)
            class_ConexionODBC.CargoEventoLogQuery(vlog, vqlLog, vql)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                ProgressBar1.Visible = False
                ' Errors from the rollback itself are discarded, so the user sees only the
                ' original error.
                transaction.Rollback()
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sums a column with Val, which reads the leading number of each cell and yields 0 for text
    ''' that doesn't start with one; for example "10.5", "abc" and "4" give 14.5. The result is
    ''' rounded to the system decimal count.
    ''' </summary>
    Private Function SumoColumna(ByVal unaCol As Integer) As Double
        Dim CantGrilla As Double

        For Each Fila As DataGridViewRow In grilla.Rows
            CantGrilla = CantGrilla + Val(Fila.Cells(unaCol).Value)
        Next

        Return Math.Round(CantGrilla, inicioCentral.sys_cant_dec)
    End Function

    ''' <summary>
    ''' Removes the selected row and refreshes the total.
    ''' </summary>
    Private Sub MenuContextualImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualImprimir.Click
        If grilla.CurrentRow Is Nothing Then Exit Sub
        grilla.Rows.Remove(grilla.CurrentRow)
        ltotal.Text = "Total $" & SumoColumna(7).ToString
    End Sub

    Private Sub AgregarUnProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarProductoMENU.Click
        AgregoUnProducto()
    End Sub

    ''' <summary>
    ''' Opens the product selector as a modal dialog and appends the chosen product unless its code
    ''' is already in column 0. The return value is read before the dialog is disposed.
    ''' </summary>
    Private Sub AgregoUnProducto()
        Dim unProd As Productos_CLASS
        Dim myProductos As New Productos_BUS_OBJ
        Dim j As Integer


        If grilla.Columns.Count = 0 Then
            Exit Sub
        End If

        myProductos.vLlamado_por = "Pedidos"
        myProductos.ShowDialog()
        unProd = New Productos_CLASS(myProductos.RetornoProducto)
        myProductos.Dispose()

        If myProductos.vseleccion = False Then
            Exit Sub
        End If

        For j = 0 To grilla.Rows.Count - 1
            If unProd.codigo_producto = grilla.Item(0, j).Value Then
                Exit Sub
            End If
        Next

        grilla.Rows.Add(1)
        grilla.Item(0, grilla.RowCount - 1).Value = unProd.codigo_producto
        grilla.Item(1, grilla.RowCount - 1).Value = unProd.descrip_producto
        grilla.Item(2, grilla.RowCount - 1).Value = unProd.precosto_producto
        grilla.Item(3, grilla.RowCount - 1).Value = unProd.stock_actual_producto
        grilla.Item(4, grilla.RowCount - 1).Value = unProd.stock_pedido_producto
        ' Sold quantity uses the system-wide day count, whereas EjecutoConsulta prefers the
        ' provider's own count.
        grilla.Item(5, grilla.RowCount - 1).Value = unProd.CantidadVendida(inicioCentral.sys_cant_dias)
        ' Marked SI when the product's provider description equals the provider currently chosen
        ' in the combo.
        grilla.Item(6, grilla.RowCount - 1).Value = IIf(cprov.Text = unProd.proveedor_desc_producto, "SI", "NO")
        grilla.Item(7, grilla.RowCount - 1).Value = unProd.precosto_producto * grilla.Item(4, grilla.RowCount - 1).Value

        ' The marker is set here for the new row only; the rest of the grid is untouched.
        MarcoProductoMasCaro(grilla.RowCount - 1)

        lcant.Text = "Cantidad en Items: " & grilla.Rows.Count.ToString
        ProgressBar1.Maximum = grilla.Rows.Count
    End Sub

    ''' <summary>
    ''' Lets another form add a product by id with the same duplicate check and row layout as
    ''' AgregoUnProducto, skipping the selection dialog.
    ''' </summary>
    Public Sub AgregoUnProductoEXTERNO(ByVal vProdID As String)
        Dim unProd As Productos_CLASS
        Dim j As Integer


        unProd = New Productos_CLASS(vProdID)

        For j = 0 To grilla.Rows.Count - 1
            If unProd.codigo_producto = grilla.Item(0, j).Value Then
                Exit Sub
            End If
        Next

        grilla.Rows.Add(1)
        grilla.Item(0, grilla.RowCount - 1).Value = unProd.codigo_producto
        grilla.Item(1, grilla.RowCount - 1).Value = unProd.descrip_producto
        grilla.Item(2, grilla.RowCount - 1).Value = unProd.precosto_producto
        grilla.Item(3, grilla.RowCount - 1).Value = unProd.stock_actual_producto
        grilla.Item(4, grilla.RowCount - 1).Value = unProd.stock_pedido_producto
        grilla.Item(5, grilla.RowCount - 1).Value = unProd.CantidadVendida(inicioCentral.sys_cant_dias)
        grilla.Item(6, grilla.RowCount - 1).Value = IIf(cprov.Text = unProd.proveedor_desc_producto, "SI", "NO")
        grilla.Item(7, grilla.RowCount - 1).Value = unProd.precosto_producto * grilla.Item(4, grilla.RowCount - 1).Value
        MarcoProductoMasCaro(grilla.RowCount - 1)

        lcant.Text = "Cantidad en Items: " & grilla.Rows.Count.ToString
        ProgressBar1.Maximum = grilla.Rows.Count
    End Sub

    ''' <summary>
    ''' Loading an order requires an empty grid, so the user presses Nuevo first. A value such as
    ''' 12.7 passes IsNumeric and is rounded when converted to the Integer parameter.
    ''' </summary>
    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        If grilla.Rows.Count <> 0 Then
            MessageBox.Show("Existe un pedido en curso, presione boton Nuevo para efectuar una busqueda", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf Not IsNumeric(tbus.Text) Then
            MessageBox.Show("Ingrese un numero de pedido válido", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            EjecutoBusqueda(tbus.Text)
        End If

    End Sub

    ''' <summary>
    ''' Loads a saved order that is not ENTREGADO into a rebuilt grid and sets vpedido_id, so a
    ''' later save updates that order instead of inserting one. Any exception is reported as a
    ''' missing or delivered order.
    ''' </summary>
    Private Sub EjecutoBusqueda(ByVal unPed_ID As Integer)
        Dim Cad As String
        Dim objcmd As OdbcCommand
        Dim ds As OdbcDataReader
        Dim proveedor As String
        Try

            Me.Cursor = Cursors.WaitCursor
            proveedor = ""

            Cad = " SELECT * FROM view_pedidos WHERE ped_id = " & unPed_ID & " and ped_estado <> 'ENTREGADO' "

            objcmd = New OdbcCommand(Cad, class_ConexionODBC.CONN)
            ds = objcmd.ExecuteReader()

            grilla.Rows.Clear()
            grilla.Columns.Clear()
            ' Same column order as InicializoGrilla, which the numeric indexes elsewhere depend
            ' on.
            grilla.Columns.Add("Codigo", "Codigo")
            grilla.Columns.Add("Producto", "Producto")
            grilla.Columns.Add("Costo", "Costo")
            grilla.Columns.Add("StockAct", "StockAct")
            grilla.Columns.Add("Pedido", "Pedido")
            grilla.Columns.Add("CompraAnt", "CanVend")
            grilla.Columns.Add("Primario", "Primario")
            grilla.Columns.Add("Total", "Total")
            grilla.Columns.Add("", "")

            While ds.Read()
                grilla.Rows.Add(Convert.ToString(ds("prod_id")), _
                                Convert.ToString(ds("prod_descrip")), _
                                Convert.ToString(ds("prod_costo")), _
                                Convert.ToString(ds("prod_stock_act")), _
                                Convert.ToString(ds("prod_stock_ped")), _
                                Convert.ToString(ds("cant_compra_ant")), _
                                Convert.ToString(ds("prov_primario")), _
                                Convert.ToString(ds("prod_total_costo")), _
                                "")

                ' Every row carries the provider name; the last one read is put into the combo.
                proveedor = ds("prov_razsoc")
            End While
            ds.Close()
            ' With no rows, the columns stay unformatted and vpedido_id is left unchanged.
            If grilla.Rows.Count = 0 Then
                MsgBox("El numero de pedido ingresado no existe o figura como ENTREGADO", MsgBoxStyle.Critical, vsistema_nombre)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            TamanioColumnas()

            cprov.Text = proveedor
            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
            ltotal.Text = "Total $" & SumoColumna(7).ToString
            vpedido_id = unPed_ID
            lnroped.Text = "Nro Pedido: " & unPed_ID.ToString

            BuscoMasCaros()

            Me.Cursor = Cursors.Default

            ProgressBar1.Maximum = grilla.Rows.Count
            ProgressBar1.Minimum = 0

            vedicion = False
        Catch ex As Exception
            MsgBox("El numero de pedido ingresado no existe o figura como ENTREGADO", MsgBoxStyle.Critical, vsistema_nombre)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Compares the row's Costo (column 2) with the lowest cost returned for the product by
    ''' MinimoCosto_ListaProveedores. Cost above it gets "^", equal gets "=", and below gets "v".
    ''' For example, a minimum of 90 with a cost of 100 shows "^" with the tooltip "Precio anterior:
    ''' $90".
    ''' </summary>
    Private Sub MarcoProductoMasCaro(ByVal unaFila As Integer)
        Dim elMinimo As Double
        Dim cual As Double

        elMinimo = MinimoCosto_ListaProveedores(grilla.Item(0, unaFila).Value)
        cual = elMinimo

        If cual < grilla.Item(2, unaFila).Value Then
            grilla.Item(vcaro, unaFila).ToolTipText = "Precio anterior: $" & elMinimo.ToString
            grilla.Item(vcaro, unaFila).Value = "^"
        ElseIf cual = grilla.Item(2, unaFila).Value Then
            grilla.Item(vcaro, unaFila).ToolTipText = "Sin Cambios"
            grilla.Item(vcaro, unaFila).Value = "="
        Else
            If cual > grilla.Item(2, unaFila).Value Then
                grilla.Item(vcaro, unaFila).ToolTipText = "Precio mas bajo"
                grilla.Item(vcaro, unaFila).Value = "v"
            End If
        End If


    End Sub

    Private Sub BuscoMasCaros()
        For Each Fila As DataGridViewRow In grilla.Rows
            MarcoProductoMasCaro(Fila.Index)
        Next
    End Sub

    Private Sub tbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbus.Click

    End Sub

    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerResumenToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Uses the selected row's product code.
        Productos_RES.unCodigo = grilla.Item(0, grilla.CurrentRow.Index).Value
        Productos_RES.ShowDialog()
        Productos_RES.Dispose()
    End Sub

    Private Sub menuImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImprimir.Click
        ' Printing needs an order id, so it works only after a save or a search has set
        ' vpedido_id.
        If vpedido_id = 0 Then
            Exit Sub
        End If

        CrystalReport.AbroReporte_PEDIDO_PROVEEDOR(vpedido_id)
        CrystalReport.Show()
    End Sub

    Private Sub AbrirProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If

        AbroProducto()
    End Sub

    Private Sub AbroProducto()
        Dim myProductos As New Productos_ABM

        myProductos.Show()
        ' Opens the product form non-modally and loads the selected row's product into it.
        myProductos.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow.Index).Value)
        myProductos.Focus()
    End Sub

    ''' <summary>
    ''' Replaces every Pedido with the product's default quantity. Each assignment raises
    ''' CellValueChanged, which recomputes that row's Total and the footer sum and marks the order
    ''' as unsaved.
    ''' </summary>
    Private Sub bPedirCantDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPedirCantDef.Click
        Dim i As Integer
        Dim cant As Integer

        For i = 0 To grilla.Rows.Count - 1
            cant = Recupero_Producto_CantDef(grilla.Item(0, i).Value)
            grilla.Item(4, i).Value = cant.ToString
        Next

    End Sub

End Class
