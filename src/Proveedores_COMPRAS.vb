' Records a purchase from a supplier and applies it to stock. Products enter a grid in three ways:
' from the product search dialog (F1 or the menu), from another form through the public add
' method, or by loading an undelivered order by its number. Every grid access goes through the
' column-index fields. These must match the column order built in AgregoColumnas and
' EjecutoBusqueda. Edits to price, Imp or quantity recompute that row, the running total and the
' price-trend marker, and also set the vedicion unsaved flag, which guards closing and starting a
' new purchase. Saving writes the purchase header, any supplier account entries and the
' per-product effects in one ODBC transaction, and then disables saving until the form is reset or
' another order is loaded.
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Math
Imports System.Text
Imports Microsoft.Data.Odbc
Imports System.Windows.Forms

Public Class Proveedores_COMPRAS
    Dim bindingSource1 As New BindingSource
    Dim AdaptadorDeDatos As New SqlDataAdapter
    ''' <summary>
    ''' Unsaved-changes flag. It is set by any grid cell change and cleared on load, Nuevo, after
    ''' loading an order and after a successful save.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Holds the order number after EjecutoBusqueda and the generated purchase id after a save.
    ''' Nuevo resets it to 0.
    ''' </summary>
    Dim vcompra_id As Integer
    ''' <summary>
    ''' Non-zero only while the grid came from an order. The save then marks that order delivered;
    ''' Nuevo resets it to 0.
    ''' </summary>
    Dim vpedido_id As Integer = 0
    Dim vtitulo As String = "Gestion de Pedidos a Proveedores"
    ''' <summary>
    ''' Category text passed to CargoEventoLogQuery when a purchase is saved.
    ''' </summary>
    Dim vlog As String = "Gestion de Pedidos a Proveedores"
    ''' <summary>
    ''' Grid column indices. They must equal the positions at which AgregoColumnas and
    ''' EjecutoBusqueda add the columns (0 code, 1 description, 2 supplier price, 3 Imp percent, 4
    ''' cost, 5 quantity, 6 bulto, 7 total, 8 previous stock, 9 previous price, 10 price-trend
    ''' marker).
    ''' </summary>
    Dim vprecio As Integer = 2
    Dim vvar As Integer = 3
    Dim vPreco As Integer = 4
    Dim vcant As Integer = 5
    Dim vbulto As Integer = 6
    Dim vtotal As Integer = 7
    Dim vstock As Integer = 8
    Dim vpreant As Integer = 9
    Dim vcaro As Integer = 10
    ''' <summary>
    ''' Invoice total minus amount paid, set by CalculoDatosCuentaCorriente. A positive value makes
    ''' the save write account rows.
    ''' </summary>
    Dim vctacte As Double
    ''' <summary>
    ''' Tax and net breakdown. These fields are public, so they can be set from outside the form.
    ''' The save uses vIva10, vIva27, vNeto10, vNeto27, vPerIVA and vNoGrav as they stand, but
    ''' overwrites vIva21 and vPeriibb from their text boxes and fills vNeto21 only when it is still
    ''' 0.
    ''' </summary>
    Public vIva21 As Double
    Public vNeto21 As Double
    Public vIva10 As Double
    Public vNeto10 As Double
    Public vIva27 As Double
    Public vNeto27 As Double
    Public vPeriibb As Double
    Public vPerIVA As Double
    Public vNeto As Double
    Public vNoGrav As Double

    ''' <summary>
    ''' Clears the grid and adds eleven columns in the exact order the index fields assume. Bulto is
    ''' a checkbox column, and the last column has an empty name and header.
    ''' </summary>
    Private Sub AgregoColumnas()
        grilla.Rows.Clear()
        grilla.Columns.Clear()
        grilla.Columns.Add("Codigo", "Codigo")
        grilla.Columns.Add("Producto", "Producto")
        grilla.Columns.Add("Precio", "Precio Prov.")
        grilla.Columns.Add("Var", "Imp")
        grilla.Columns.Add("PrecioCo", "P.Costo")
        grilla.Columns.Add("Cant", "Cant")
        Dim vbult As New DataGridViewCheckBoxColumn
        vbult.HeaderText = "Bulto"
        vbult.Name = "Bulto"
        grilla.Columns.Add(vbult)
        grilla.Columns.Add("Total", "Total")
        grilla.Columns.Add("StockAnt", "StockAnt")
        grilla.Columns.Add("PrecioAnt", "PrecioAnt")
        grilla.Columns.Add("", "")
    End Sub

    ''' <summary>
    ''' Applies widths, alignment and read-only flags by index, so it must run after the columns
    ''' exist. Both load paths call it after building them. It hides the bulto, previous-stock and
    ''' previous-price columns.
    ''' </summary>
    Private Sub TamanioColumnas()
        Dim AlternatingCellStyle1 As DataGridViewCellStyle = New DataGridViewCellStyle()
        AlternatingCellStyle1.BackColor = Color.AliceBlue
        grilla.AlternatingRowsDefaultCellStyle = AlternatingCellStyle1

        grilla.Columns(0).Width = 140
        grilla.Columns(0).ReadOnly = True

        grilla.Columns(1).Width = 270
        grilla.Columns(1).ReadOnly = True

        grilla.Columns(vprecio).Width = 100
        grilla.Columns(vprecio).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(vvar).Width = 60
        grilla.Columns(vvar).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(vcant).Width = 60
        grilla.Columns(vcant).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grilla.Columns(vbulto).Width = 50
        grilla.Columns(vbulto).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(vbulto).Visible = False

        grilla.Columns(vtotal).Width = 100
        grilla.Columns(vtotal).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(vtotal).DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        grilla.Columns(vtotal).ReadOnly = True

        grilla.Columns(vstock).Visible = False
        grilla.Columns(vpreant).Visible = False
        grilla.Columns(vpreant).Visible = False

        grilla.Columns(vcaro).Width = 15
        grilla.Columns(vcaro).ReadOnly = True

        grilla.Columns(vPreco).Width = 100
        grilla.Columns(vPreco).ReadOnly = True
        grilla.Columns(vPreco).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub

    Private Sub Proveedores_PED_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Asks for confirmation only when there are unsaved changes. Answering No cancels the
        ' close, which is why menuSalir checks visibility before disposing.
        If vedicion Then
            Dim result As MsgBoxResult
            result = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS," & Chr(13) & " ¿Esta seguro que desea salir?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If result = MsgBoxResult.No Then
                e.Cancel = True
            End If
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub Proveedores_COMPRAS_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Agrego_Un_Producto_A_Grilla()
        End If
    End Sub

    Private Sub Proveedores_PED_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Turns Enter into Tab so the user can move through the header fields with Enter.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the tax fields, fills the supplier, invoice-type and destination combos, and shows
    ''' the next purchase number. It then builds the grid. vedicion is cleared last, so nothing done
    ''' during setup counts as unsaved.
    ''' </summary>
    Private Sub COMPRAS_LOAD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = vtitulo
        vIva10 = 0
        vIva27 = 0
        vIva21 = 0
        vNeto10 = 0
        vNeto21 = 0
        vNeto27 = 0
        vPeriibb = 0
        vPerIVA = 0
        vNoGrav = 0
        ' Copying from the grid includes the header row.
        grilla.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        LlenoCombo_PROVEEDORES(cprov)
        cprov.Text = ""
        LlenoCombo_TIPO_FACTURA(ctipo)
        LlenoCombo_DESTINATARIOS_DES(cdes)
        lnroped.Text = "Nro Compra: " & NumeroCompra_Proveedor_Siguiente.ToString
        AgregoColumnas()
        TamanioColumnas()
        vedicion = False
    End Sub

    Private Sub menuExportar_Click(sender As System.Object, e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub

    ''' <summary>
    ''' Writes the grid to proveedor_compra.csv in the application folder, separated by semicolons,
    ''' and opens it with whatever program the system associates with .csv.
    ''' </summary>
    Private Sub Exportar()
        Dim maxfilas, maxcols As Integer
        Dim vrenglon As Object
        maxfilas = grilla.Rows.Count
        maxcols = grilla.Columns.Count
        Dim p_archivo As String
        p_archivo = Application.StartupPath & "\proveedor_compra.csv"

        ' An empty grid produces no file.
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim strwriter As System.IO.StreamWriter = Nothing
        Try
        ' The old file is deleted first because OpenWrite does not truncate. Without the delete, a
        ' shorter export would leave stale bytes at the end.
        System.IO.File.Delete(p_archivo)
        Dim stream As System.IO.Stream
        stream = System.IO.File.OpenWrite(p_archivo)
        strwriter = New System.IO.StreamWriter(stream, System.Text.Encoding.UTF8)


        vrenglon = ""

        For y = 0 To maxcols - 1
            ' The header uses column Names, not header texts. Because the last column's name is
            ' empty, the header line ends in one extra separator after trimming.
            vrenglon = vrenglon & grilla.Columns.Item(y).Name & ";"
        Next

        ' Removes the separator added after the last field.
        vrenglon = Mid(vrenglon, 1, vrenglon.ToString.Length - 1)
        strwriter.WriteLine(vrenglon)
        ' Resetting to Nothing works because VB concatenation treats Nothing as an empty string.
        vrenglon = Nothing

        For x = 0 To maxfilas - 1
            For y = 0 To maxcols - 1
                vrenglon = vrenglon & CampoCsv(grilla.Item(y, x).Value) & ";"
            Next
            vrenglon = Mid(vrenglon, 1, vrenglon.ToString.Length - 1)
            strwriter.WriteLine(vrenglon)
            vrenglon = Nothing
        Next

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
            Exit Sub
        Finally
            ' Closing the writer flushes and releases the file before it is opened below. The
            ' Finally block also runs after an error, which exits before opening anything.
            If strwriter IsNot Nothing Then strwriter.Close()
        End Try

        Try
            ' Runs only if the file was written, because the Catch above exits the Sub.
            System.Diagnostics.Process.Start(p_archivo)
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub

    Private Sub tdes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape closes the form and Enter moves focus like Tab. It has the same behavior as the
        ' grid and form key handlers.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grilla.DataError
        ' Shows a generic message for every grid data error, then a more specific one for the
        ' commit, cell change, parsing and leave-control contexts.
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

        ' Only a ConstraintException is marked on the row and cell and stopped from being
        ' rethrown. Other exceptions keep the event's default ThrowException value.
        If (TypeOf (e.Exception) Is ConstraintException) Then
            Dim view As DataGridView = CType(sender, DataGridView)
            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"
            e.ThrowException = False
        End If
    End Sub

    Private Sub grilla_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grilla.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops Enter from moving the grid to the next row while it has focus.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub grilla_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grilla.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
        ' A period typed on the grid itself, outside an editing cell, is discarded. Inside an
        ' editing cell, ValidarPunto decides instead.
        If e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        ' Close can be cancelled by FormClosing. The form is disposed only if it actually closed.
        If Not Me.Visible Then Me.Dispose()
    End Sub

    Private Sub DGLineas_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grilla.EditingControlShowing
        ' The grid reuses its editing control across cells. Removing the handler before adding it
        ' keeps ValidarPunto attached only once.
        RemoveHandler e.Control.KeyPress, AddressOf ValidarPunto
        AddHandler e.Control.KeyPress, AddressOf ValidarPunto
    End Sub

    ''' <summary>
    ''' Filters keystrokes while a cell is being edited, choosing the column by its header text, so
    ''' renaming a header changes which rules apply. In Cant, '.' and ',' are blocked, so quantities
    ''' are whole numbers. In Precio Prov. and Imp, either separator becomes a comma, and any key
    ''' other than a digit, Backspace or minus is blocked, so negative percentages can be typed.
    ''' </summary>
    Public Sub ValidarPunto(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If grilla.Columns(grilla.CurrentCellAddress.X).HeaderText = "Cant" Then
            If e.KeyChar = "."c Or e.KeyChar = ","c Then
                e.Handled = True
                Exit Sub
            End If
        End If
        If grilla.Columns(grilla.CurrentCellAddress.X).HeaderText = "Precio Prov." Or grilla.Columns(grilla.CurrentCellAddress.X).HeaderText = "Imp" Then
            If e.KeyChar = "."c Or e.KeyChar = ","c Then
                e.KeyChar = ","
            ElseIf Not Char.IsNumber(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) And e.KeyChar <> ChrW(45) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes one row: cost = Porcentaje(price, Imp), total = cost × quantity, both rounded to
    ''' the system decimals. It then refreshes the grand total and the price-trend marker. Example:
    ''' price 50, Imp 10, quantity 3 gives cost 55 and total 165. If any of the three inputs is not
    ''' numeric, the row keeps its previous values.
    ''' </summary>
    Private Sub CalculoTotal(ByVal unaFila As Integer)
        If Not IsNumeric(grilla.Item(vprecio, unaFila).Value) Then
            Exit Sub
        End If
        If Not IsNumeric(grilla.Item(vcant, unaFila).Value) Then
            Exit Sub
        End If
        If Not IsNumeric(grilla.Item(vvar, unaFila).Value) Then
            Exit Sub
        End If

        Dim vPrecioFila As Double
        Dim vcan As Integer
        Dim vVarFila As Double

        vPrecioFila = grilla.Item(vprecio, unaFila).Value
        ' Quantity is held as an Integer, so the cell value is converted to a whole number here.
        vcan = grilla.Item(vcant, unaFila).Value
        vVarFila = grilla.Item(vvar, unaFila).Value
        Dim vtot, vPrecoFila As Double
        vPrecoFila = Porcentaje(vPrecioFila, vVarFila)
        vtot = 0
        Dim vdesc As String = "Descuento"
        If vVarFila > 0 Then
            vdesc = "Incremento"
        Else
            vdesc = "Descuento"
            vVarFila = vVarFila * -1
        End If
        vtot = vPrecoFila * vcan
        grilla.Item(vtotal, unaFila).Value = Math.Round(vtot, inicioCentral.sys_cant_dec)
        grilla.Item(vPreco, unaFila).Value = Math.Round(vPrecoFila, inicioCentral.sys_cant_dec)
        ltotal.Text = "Total $" & SumoColumna(vtotal).ToString
        MarcoProductoMasCaro(unaFila)
    End Sub

    Private Sub grilla_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellValueChanged
        vedicion = True
        ' Columns 2, 3 and 5 are the price, Imp and quantity columns (vprecio, vvar, vcant). When
        ' a row is added in code, the recalculation first completes once quantity and Imp hold
        ' numbers.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 5 Then
            CalculoTotal(e.RowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Starts a new purchase after confirming that unsaved changes may be discarded. It clears the
    ''' header fields and tax fields, rebuilds the grid, forgets any loaded order and purchase id,
    ''' shows the next number and re-enables saving.
    ''' </summary>
    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        If vedicion Then
            Dim result As MsgBoxResult
            result = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS" & Chr(13) & "¿Esta seguro que desea continuar?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
            If result = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        cprov.Text = ""
        ttot.Text = "0"
        tpag.Text = "0"
        tobs.Text = ""
        tfac.Text = ""
        tiva21.Text = "0"
        tperiibb.Text = "0"
        vIva10 = 0
        vIva27 = 0
        vIva21 = 0
        vNeto10 = 0
        vNeto21 = 0
        vNeto27 = 0
        vPeriibb = 0
        vPerIVA = 0
        vNoGrav = 0
        ' The invoice type defaults to "R".
        ctipo.Text = "R"
        grilla.Rows.Clear()
        grilla.Columns.Clear()
        AgregoColumnas()
        TamanioColumnas()
        lcant.Text = "Cantidad en Seleccion: 0"
        ltotal.Text = "Total $0"
        vedicion = False
        vpedido_id = 0
        lnroped.Text = "Nro Compra: " & NumeroCompra_Proveedor_Siguiente.ToString
        menuGuardar.Enabled = True
        vcompra_id = 0
    End Sub

    ''' <summary>
    ''' Requires a non-empty grid and then only marks the form as edited.
    ''' </summary>
    Private Sub bcalculo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If grilla.Rows.Count = 0 Then
            MessageBox.Show("Seleccione filtro y realice una búsqueda", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            tfac.Focus()
            Exit Sub
        End If

        vedicion = True
    End Sub

    ''' <summary>
    ''' Saves the purchase. Checks run in order: the grid has rows, the supplier exists, the invoice
    ''' total is numeric, the amount paid does not exceed the total, and the user confirms. Only
    ''' after that does any database work start.
    ''' </summary>
    Private Sub menuGuardar_Click(sender As System.Object, e As System.EventArgs) Handles menuGuardar.Click
        Dim cmd As New OdbcCommand
        Dim result As MsgBoxResult
        Dim cadena, cadenacc, det, operacion As String
        Dim transaction As OdbcTransaction
        Dim vvariacion As Double
        Dim vmonto As Double = 0
        Dim ccc As String
        Dim msj As String
        Dim titus As String = "NO"
        Dim vimp As Boolean
        Dim vnetocalc As Double
        Dim vDes As String = ""

        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        If Not Existe_DatoEnCombo(cprov.Text, "proveedores", "prov_razsoc") Then
            MsgBox("Verifique el Proveedor seleccionado", MsgBoxStyle.Critical, vsistema_nombre)
            cprov.Focus()
            Exit Sub
        End If

        If Not IsNumeric(ttot.Text) Then
            MsgBox("Ingrese un Total de Factura", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        ' vctacte is refreshed here too: a total set by Proveedores_COMPRAS_IMP, or typed just before
        ' saving, never leaves the total box. A negative value means more was paid than invoiced.
        CalculoDatosCuentaCorriente()
        If vctacte < 0 Then
            MsgBox("El total pago no puede ser mayor que el total de factura", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        result = MessageBox.Show("ALTA DE COMPRA" & Chr(13) & "¿Esta seguro de guardar la compra?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
        If result = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The progress bar advances by row index, so its maximum is the row count.
        ProgressBar1.Maximum = grilla.Rows.Count
        ProgressBar1.Minimum = 0

        Dim vprov As Integer = Recupero_PROVEEDOR_ID(cprov.Text)
        vimp = Existe_DatoEnTabla(vcompra_id, "compras", "compra_id")

        cmd.Connection = CONN
        ' Every statement below runs on this transaction. Any exception rolls back the header,
        ' account rows, details, stock moves and price updates together.
        transaction = CONN.BeginTransaction()

        Try
            cmd.Connection = CONN
            cmd.Transaction = transaction
            Me.Cursor = Cursors.WaitCursor

            ProgressBar1.Visible = True
            vDes = Recupero_UBICACION_ID_COMPLEX(cdes.Text, transaction)
            ' Implicit conversions from the text boxes. A non-numeric value throws inside the Try
            ' and rolls back the transaction.
            vPeriibb = tperiibb.Text
            vIva21 = tiva21.Text
            ' The net amount is what remains of the invoice total after all taxes, perceptions and
            ' the non-taxed part. Example: total 1210 with IVA 21 of 210 and everything else 0
            ' gives a net of 1000. That value becomes vNeto21 only when no 21% net was set
            ' beforehand.
            vnetocalc = ttot.Text - vIva21 - vIva10 - vIva27 - vNoGrav - vPeriibb - vPerIVA
            vNeto21 = IIf(vNeto21 = 0, vnetocalc, vNeto21)

            ' Most values are built into the text, but the invoice number, notes, invoice type and
            ' destination use '?' markers. ODBC binds these by position, so the four
            ' Parameters.Add calls must stay in the same order as the markers.
            cadena = "INSERT INTO compras (prov_id,compra_fecha, compra_fact,compra_monto,compra_monto_fact,compra_obs,compra_iva,compra_iibb,iva21,iva27,iva10,neto21,neto27,neto10,periibb,periva,nogravado,fact_tipo, dep_id) " &
            "VALUES ('" & vprov & "','" & Format(tfec.Value, "yyyy-MM-dd 00:00:00") & "',?,'" & Convertir(SumoColumna(vtotal)) & "','" & Convertir(ttot.Text) & "',?,0, 0,'" &
            Convertir(vIva21) & "','" & Convertir(vIva27) & "','" & Convertir(vIva10) & "','" & Convertir(vNeto21) & "','" & Convertir(vNeto27) & "','" & Convertir(vNeto10) & "','" & Convertir(vPeriibb) & "','" & Convertir(vPerIVA) &
            "','" & Convertir(vNoGrav) & "',?,?)"
            cmd.CommandText = cadena
            cmd.Parameters.Clear()
            cmd.Parameters.Add(New OdbcParameter("compra_fact", tfac.Text))
            cmd.Parameters.Add(New OdbcParameter("compra_obs", tobs.Text))
            cmd.Parameters.Add(New OdbcParameter("fact_tipo", ctipo.Text))
            cmd.Parameters.Add(New OdbcParameter("dep_id", vDes))
            cmd.ExecuteNonQuery()
            ' Reads the new purchase id on the same transaction. Detail rows, account rows and the
            ' order update all refer to it.
            vcompra_id = LastInsertID(transaction)
            ccc = "Alta de Compra: " & vcompra_id.ToString & " Proveedor: " & cprov.Text & " Monto Factura: " & ttot.Text & " | Monto Calculado: " & ltotal.Text

            ' Account rows are written only when part of the invoice is unpaid. The full invoice
            ' total is booked as DEUDA and the amount paid as a separate PAGO, so their difference
            ' equals vctacte. When the invoice is fully paid, neither row is written.
            If vctacte > 0 Then
                cadenacc = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha, negocio) VALUES ('DEUDA','" & Convertir(ttot.Text) & "','" & vprov &
                    "','" & vcompra_id & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' ,?) "
                cmd.CommandText = cadenacc
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New OdbcParameter("negocio", inicioCentral.sys_negocio))
                cmd.ExecuteNonQuery()

                If tpag.Text > 0 Then
                    cadenacc = " INSERT INTO cuenta_corriente_prov (operacion,monto,prov_id,compra_id,fecha, negocio) VALUES ('PAGO','" & Convertir(tpag.Text) & "','" & vprov &
                        "','" & vcompra_id & "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "' ,?) "
                    cmd.CommandText = cadenacc
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add(New OdbcParameter("negocio", inicioCentral.sys_negocio))
                    cmd.ExecuteNonQuery()
                End If
            End If

            For x = 0 To grilla.Rows.Count - 1
                ' The bulto quantity stored with each row comes from the checkbox cell's tooltip,
                ' which holds the product's units per bulto. The value is 0 when the box is
                ' unchecked.
                vmonto = IIf(grilla.Item(vbulto, x).Value = True, grilla.Item(vbulto, x).ToolTipText, 0)
                If grilla.Item(vvar, x).Value > 0 Then
                    operacion = "Incremento"
                    vvariacion = grilla.Item(vvar, x).Value
                Else
                    operacion = "Descuento"
                    vvariacion = grilla.Item(vvar, x).Value * -1
                End If

                ' Each detail stores the cost after Imp as its price, the signed Imp percentage,
                ' the quantity, the row total and the bulto amount.
                det = "INSERT INTO compras_det (compra_id, prod_id, prod_descrip, prod_precio,prod_variacion,prod_cant,prod_total, prod_bulto) " &
                "VALUES (   '" & vcompra_id & "'   ,?,?, '" & Convertir(grilla.Item(vPreco, x).Value) &
                "',  " & " '" & Convertir(grilla.Item(vvar, x).Value) & "','" & Convertir(grilla.Item(vcant, x).Value) & "','" & Convertir(grilla.Item(vtotal, x).Value) & "','" & Convertir(vmonto) & "' ) "
                cmd.CommandText = det
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, x).Value)))
                cmd.Parameters.Add(New OdbcParameter("prod_descrip", CStr(grilla.Item(1, x).Value)))
                cmd.ExecuteNonQuery()

                'ORIGEN
                AGREGO_STOCK_DE_UN_PROVEEDOR_A_UN_ORIGEN(cdes.Text, grilla.Item(0, x).Value, grilla.Item(vcant, x).Value, transaction, cprov.Text)

                ' The stock before the purchase comes from the hidden stock column, and the stock
                ' after it is that value plus the quantity bought. Example: 12 in stock plus 5
                ' bought is recorded as 12 → 17 in the product history.
                Dim vstockac As Double = CDbl(grilla.Item(vstock, x).Value) + CDbl(grilla.Item(vcant, x).Value)
                det = "INSERT INTO productos_hist (prod_id,forma_act,stock_ant, stock_nue,usuario,host) " &
                "VALUES (?,'Compra a Proveedor', '" & Convertir(grilla.Item(vstock, x).Value) & "', '" & Convertir(vstockac) & "',?,?)"

                cmd.CommandText = det
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, x).Value)))
                cmd.Parameters.Add(New OdbcParameter("usuario", vclass_login.NombreUsuario))
                cmd.Parameters.Add(New OdbcParameter("host", vclass_login.HostUsuario))
                cmd.ExecuteNonQuery()

                'si es un pedido lo marca como entregado
                If vpedido_id <> 0 Then
                    det = "UPDATE pedidos SET   ped_estado='ENTREGADO', ped_fecha_entrega='" & Format(Now, "yyyy-MM-dd 00:00:00") & "', compra_id='" & vcompra_id &
                    "' WHERE ped_id = '" & vpedido_id & "' "
                    cmd.CommandText = det
                    cmd.Parameters.Clear()
                    cmd.ExecuteNonQuery()
                End If
                titus = "NO"

                ' When ProductoProveedor_Primario returns true, the product's prov_id is set to
                ' this supplier and the price-list entry below is flagged "SI"; otherwise it is
                ' flagged "NO".
                If ProductoProveedor_Primario(vprov, grilla.Item(0, x).Value, transaction) Then
                    titus = "SI"
                    det = "UPDATE productos SET prov_id =" & vprov & " WHERE prod_id = ? "
                    cmd.CommandText = det
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, x).Value)))
                    cmd.ExecuteNonQuery()
                End If

                ' Deleting before inserting leaves exactly one price-list entry per supplier and
                ' product, holding the cost from this purchase.
                det = "DELETE FROM proveedores_listas  WHERE prov_id = " & vprov & " and prod_id = ? "
                cmd.CommandText = det
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, x).Value)))
                cmd.ExecuteNonQuery()

                det = "INSERT INTO proveedores_listas (prov_id, prod_id, precio, primario)  VALUES (" & vprov & ",?,'" & Convertir(grilla.Item(vPreco, x).Value) & "', '" & titus & "' ) "
                cmd.CommandText = det
                cmd.Parameters.Clear()
                cmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, x).Value)))
                cmd.ExecuteNonQuery()

                ' Only when the vcompra_prov_pre setting is 1 does the purchase cost overwrite the
                ' product's own cost.
                If inicioCentral.vcompra_prov_pre = 1 Then
                    det = "UPDATE productos SET prod_precos ='" & Convertir(grilla.Item(vPreco, x).Value) & "' WHERE prod_id = ? "
                    cmd.CommandText = det
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add(New OdbcParameter("prod_id", CStr(grilla.Item(0, x).Value)))
                    cmd.ExecuteNonQuery()
                End If

                ProgressBar1.Value = x
            Next

            Me.Cursor = Cursors.Default
            ' The commit happens before the flags and logging. vedicion is cleared and saving
            ' disabled only after the data is stored, so the same grid cannot be saved twice.
            transaction.Commit()
            vedicion = False
            ProgressBar1.Visible = False
            menuGuardar.Enabled = False
            MsgBox("La operación fue realizada correctamente, el stock fue actualizado", MsgBoxStyle.Information, vsistema_nombre)
            ' Logging runs after the commit, so a logging failure cannot undo the saved purchase.
            CargoEventoLogQuery(vlog, ccc, cadena)

            If vctacte > 0 Then
                msj = "Cuenta Corriente de factura nro: " & vcompra_id.ToString & " | Monto a cuenta $ " & vctacte.ToString
                CargoEventoLogQuery("Cta Cte Proveedor - Alta", msj, cadena)
            End If

        Catch ex As Exception
            ' Restores the cursor, reports the error and rolls back. The rollback has its own Try
            ' so that a failure there does not hide the original message.
            Me.Cursor = Cursors.Default
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                ProgressBar1.Visible = False
                transaction.Rollback()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 for an empty grid. A cell that is not numeric adds 0.
    ''' </summary>
    Private Function SumoColumna(ByVal unaCol As Integer) As Double
        Dim Elemento As DataGridViewRow
        Dim vlCtaCol As Integer
        Dim vtot As Double
        If grilla.RowCount = 0 Then
            Exit Function
        End If
        ' Only the cell values of the requested column are summed.
        vlCtaCol = grilla.CurrentCell.ColumnIndex
        For Each Elemento In grilla.Rows
            If IsNumeric(Elemento.Cells(unaCol).Value) Then vtot = vtot + CDbl(Elemento.Cells(unaCol).Value)
        Next
        ' Example: values 10.005 and 2 in the column, with two system decimals, return 12.01 after
        ' rounding.
        Return Math.Round(vtot, inicioCentral.sys_cant_dec)
    End Function

    ''' <summary>
    ''' Removes the current row and refreshes the grand total.
    ''' </summary>
    Private Sub MenuContextualImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuContextualImprimir.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If

        grilla.Rows.Remove(grilla.CurrentRow)
        ltotal.Text = "Total $" & SumoColumna(vtotal).ToString
    End Sub

    Private Sub AgregarUnProductoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarUnProductoToolStripMenuItem.Click
        Agrego_Un_Producto_A_Grilla()
    End Sub

    ''' <summary>
    ''' Lets the user pick a product in the search dialog and appends it as a new row. Nothing is
    ''' added if no product was chosen or if the code is already in the grid, so each product
    ''' appears at most once.
    ''' </summary>
    Private Sub Agrego_Un_Producto_A_Grilla()
        Dim vexi As Boolean
        Dim oProd As Productos_CLASS
        Dim prod_bus As New Productos_BUS_OBJ
        vexi = False

        ' Tells the search dialog it was opened from purchases.
        prod_bus.vLlamado_por = "Compras"
        prod_bus.ShowDialog()

        oProd = New Productos_CLASS(prod_bus.RetornoProducto)
        prod_bus.Dispose()
        If Not prod_bus.vseleccion Then
            Exit Sub
        End If

        For x = 0 To grilla.Rows.Count - 1
            If oProd.codigo_producto = grilla.Item(0, x).Value Then
                vexi = True
            End If
        Next
        If vexi Then
            Exit Sub
        End If

        ' Fills the new row. Imp takes the global percentage box when it is numeric and 0
        ' otherwise, and quantity starts at 1. Each value set here raises CellValueChanged, which
        ' recalculates the row and marks the form as edited.
        grilla.Rows.Add(1)
        grilla.Item(0, grilla.RowCount - 1).Value = oProd.codigo_producto
        grilla.Item(1, grilla.RowCount - 1).Value = oProd.descrip_producto
        grilla.Item(1, grilla.RowCount - 1).ToolTipText = "Stock Actual: " & oProd.stock_actual_producto.ToString
        grilla.Item(vprecio, grilla.RowCount - 1).Value = oProd.precosto_producto
        grilla.Item(vvar, grilla.RowCount - 1).Value = IIf(IsNumeric(timp.Text), timp.Text, 0)
        grilla.Item(vcant, grilla.RowCount - 1).Value = "1"
        ' Holds the product's units per bulto in the tooltip, which the save reads. A product
        ' without bulto units gets an unchecked, locked checkbox.
        grilla.Item(vbulto, grilla.RowCount - 1).ToolTipText = oProd.cantidad_bulto_producto
        If oProd.cantidad_bulto_producto = 0 Then
            grilla.Item(vbulto, grilla.RowCount - 1).Value = False
            grilla.Item(vbulto, grilla.RowCount - 1).ReadOnly = True
        End If

        ' With a quantity of 1, the starting total equals the cost after Imp. Example: cost 200
        ' and Imp 21 give 242.
        grilla.Item(vtotal, grilla.RowCount - 1).Value = Porcentaje(oProd.precosto_producto, grilla.Item(vvar, grilla.RowCount - 1).Value)
        ' Keeps the current stock and cost in hidden columns, so the save can write the stock
        ' history.
        grilla.Item(vstock, grilla.RowCount - 1).Value = oProd.stock_actual_producto
        grilla.Item(vpreant, grilla.RowCount - 1).Value = oProd.precosto_producto
        grilla.Item(vPreco, grilla.RowCount - 1).Value = Porcentaje(oProd.precosto_producto, grilla.Item(vvar, grilla.RowCount - 1).Value)

        ltotal.Text = "Total $" & SumoColumna(vtotal).ToString
        lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        MarcoProductoMasCaro(grilla.RowCount - 1)

    End Sub

    ''' <summary>
    ''' Sets the marker column by comparing the row's supplier price with the value from
    ''' MinimoCosto_ListaProveedores. The marker is "^" when the new price is higher, "=" when equal
    ''' and "v" when lower. Example: 100 before and 110 now gives "^", with the earlier price in the
    ''' tooltip.
    ''' </summary>
    Private Sub MarcoProductoMasCaro(ByVal unaFila As Integer)
        Dim vancos As Double = MinimoCosto_ListaProveedores(grilla.Item(0, unaFila).Value)
        Dim vporc As Double = vancos
        If vporc < grilla.Item(vprecio, unaFila).Value Then
            grilla.Item(vcaro, unaFila).ToolTipText = "Precio anterior: $" & vancos.ToString
            grilla.Item(vcaro, unaFila).Value = "^"
        ElseIf vporc = grilla.Item(vprecio, unaFila).Value Then
            grilla.Item(vcaro, unaFila).ToolTipText = "Sin Cambios"
            grilla.Item(vcaro, unaFila).Value = "="
        ElseIf vporc > grilla.Item(vprecio, unaFila).Value Then
            grilla.Item(vcaro, unaFila).ToolTipText = "Precio mas bajo"
            grilla.Item(vcaro, unaFila).Value = "v"
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the marker on every row, as needed after a whole order is loaded.
    ''' </summary>
    Private Sub BuscoMasCaros()
        Dim Elemento As DataGridViewRow
        For Each Elemento In grilla.Rows
            MarcoProductoMasCaro(Elemento.Index)
        Next
    End Sub

    ''' <summary>
    ''' Loads an order only into an empty grid, only for a numeric order number and only if the
    ''' order is not already delivered.
    ''' </summary>
    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        If Not grilla.Rows.Count = 0 Then
            MessageBox.Show("Existe un pedido en curso, presione boton Nuevo para efectuar una busqueda", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not IsNumeric(tbus.Text) Then
            MessageBox.Show("Ingrese un numero de pedido válido", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Estado_Pedido(tbus.Text) = "ENTREGADO" Then
            MessageBox.Show("El pedido solicitado ya fue guardado", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        EjecutoBusqueda(tbus.Text)
    End Sub

    ''' <summary>
    ''' Fills the grid with the order's lines that are not delivered and still have a pending
    ''' quantity. Each line becomes a row with 0 Imp, the product cost as both price and cost, and
    ''' the pending quantity. The supplier combo takes the supplier name from the last line read.
    ''' </summary>
    Private Sub EjecutoBusqueda(ByVal unPed_ID As Integer)
        Dim cmd As OdbcCommand
        Dim Rec As OdbcDataReader
        Dim cadena As String
        Dim vprov As String

        Try
            Me.Cursor = Cursors.WaitCursor
            vprov = ""
            cadena = " SELECT * FROM view_pedidos WHERE ped_id = " & unPed_ID & " and ped_estado <> 'ENTREGADO' AND prod_stock_ped >0 "
            cmd = New OdbcCommand((cadena), CONN)
            Rec = cmd.ExecuteReader()

            grilla.Rows.Clear()
            grilla.Columns.Clear()
            ' Rebuilds the same eleven-column layout as AgregoColumnas, so any change to the
            ' column order must be made in both places.
            grilla.Columns.Add("Codigo", "Codigo")
            grilla.Columns.Add("Producto", "Producto")
            grilla.Columns.Add("Precio", "Precio Prov.")
            grilla.Columns.Add("Var", "Imp")
            grilla.Columns.Add("PrecioCo", "P.Costo")
            grilla.Columns.Add("Cant", "Cant")
            Dim vbult As New DataGridViewCheckBoxColumn
            vbult.HeaderText = "Bulto"
            vbult.Name = "Bulto"
            grilla.Columns.Add(vbult)
            grilla.Columns.Add("Total", "Total")
            grilla.Columns.Add("StockAct", "StockAct")
            grilla.Columns.Add("PrecioAnt", "PrecioAnt")
            grilla.Columns(vpreant).Visible = False
            grilla.Columns(vstock).Visible = False
            grilla.Columns(vbulto).Visible = False
            grilla.Columns.Add("", "")

            Do While Rec.Read = True
                ' Values are positional and must follow the column order: code, description,
                ' price, Imp, cost, quantity, bulto, total, current stock, previous price.
                grilla.Rows.Add(Convert.ToString(Rec.Item("prod_id")), Convert.ToString(Rec.Item("prod_descrip")),
                Convert.ToString(Rec.Item("prod_costo")), 0, Convert.ToString(Rec.Item("prod_costo")),
                Convert.ToString(Rec.Item("prod_stock_ped")), 0, Convert.ToString(Rec.Item("prod_total_costo")),
                Convert.ToString(Rec.Item("prod_stock_act")), Convert.ToString(Rec.Item("prod_costo")))
                vprov = Rec.Item("prov_razsoc")
            Loop
            Rec.Close()
            TamanioColumnas()
            cprov.Text = vprov

            lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
            ltotal.Text = "Total $" & SumoColumna(vtotal).ToString
            ' Remembering the order id makes the save mark this order delivered.
            vcompra_id = unPed_ID
            vpedido_id = unPed_ID
            BuscoMasCaros()

            Me.Cursor = Cursors.Default
            ProgressBar1.Maximum = grilla.Rows.Count
            ProgressBar1.Minimum = 0
            ' Cleared at the end, so loading an order by itself does not count as an unsaved
            ' change.
            vedicion = False
            menuGuardar.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ttot_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ttot.KeyPress
        ' Turns '.' into ',' in the invoice total. The string-to-Double conversions in this form
        ' parse with the current culture, and a comma is the separator they need where that
        ' culture uses comma decimals.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    ''' <summary>
    ''' Works out how much of the invoice stays on the supplier's account and shows that amount only
    ''' when it is positive. A non-numeric total becomes 0, and a non-numeric payment is set to the
    ''' full total, meaning fully paid. Example: total 1000 and paid 400 give 600 on account.
    ''' </summary>
    Private Sub CalculoDatosCuentaCorriente()
        If Not IsNumeric(ttot.Text) Then
            ttot.Text = "0"
        End If
        If Not IsNumeric(tpag.Text) Then
            ' Writing tpag raises TextChanged and calls this method again. The value is numeric by
            ' then, so the second call finishes normally.
            tpag.Text = ttot.Text
        End If

        vctacte = ttot.Text - tpag.Text

        If vctacte <= 0 Then
            lctacte.Visible = False
        Else
            lctacte.Visible = True
        End If

        lctacte.Text = "A Cuenta Corriente $" & Math.Round(vctacte, 2).ToString
    End Sub

    ''' <summary>
    ''' Shows the summary dialog for the product in the current row and disposes it when it closes.
    ''' </summary>
    Private Sub VerResumenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerResumenToolStripMenuItem.Click
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If
        Productos_RES.unCodigo = grilla.Item(0, grilla.CurrentRow.Index).Value
        Productos_RES.ShowDialog()
        Productos_RES.Dispose()
    End Sub

    Private Sub ttot_LostFocus(sender As Object, e As System.EventArgs) Handles ttot.LostFocus
        CalculoDatosCuentaCorriente()
    End Sub

    Private Sub tpag_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tpag.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tpag_TextChanged(sender As System.Object, e As System.EventArgs) Handles tpag.TextChanged
        ' Recomputes the account balance on every keystroke in the paid box. Clearing the box
        ' makes it equal to the invoice total at once.
        CalculoDatosCuentaCorriente()
    End Sub

    Private Sub tiva_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tiibb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    ''' <summary>
    ''' Copies the invoice total, the invoice number and the current tax values into the
    ''' additional-data dialog and opens it modally.
    ''' </summary>
    Private Sub bDatosAdicionales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDatosAdicionales.Click
        Proveedores_COMPRAS_IMP.vTotalFactura = ttot.Text
        Proveedores_COMPRAS_IMP.lfact.Text = "Factura: " & tfac.Text

        Proveedores_COMPRAS_IMP.tiva21.Text = tiva21.Text
        Proveedores_COMPRAS_IMP.tiva27.Text = vIva27
        Proveedores_COMPRAS_IMP.tiva10.Text = vIva10
        Proveedores_COMPRAS_IMP.tneto10.Text = vNeto10
        Proveedores_COMPRAS_IMP.tneto21.Text = vNeto21
        Proveedores_COMPRAS_IMP.tneto27.Text = vNeto27
        Proveedores_COMPRAS_IMP.tgrav.Text = vNoGrav
        Proveedores_COMPRAS_IMP.tperiva.Text = vPerIVA
        Proveedores_COMPRAS_IMP.ttot.Text = ttot.Text
        Proveedores_COMPRAS_IMP.tperiibb.Text = tperiibb.Text
        Proveedores_COMPRAS_IMP.ShowDialog()
    End Sub

    Private Sub tiva21_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tiva21.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tperiibb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tperiibb.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    ''' <summary>
    ''' Applies a signed percentage to an amount and rounds the result to the system decimals.
    ''' Examples: 100 with 21 gives 121, 100 with −10 gives 90, and 0% leaves the amount unchanged.
    ''' </summary>
    Private Function Porcentaje(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        Dim retorno As Double
        If unPorc = 0 Then
            retorno = unMonto
        Else
            retorno = unMonto + ((unMonto * unPorc) / 100)
        End If
        Return Math.Round(retorno, inicioCentral.sys_cant_dec)
    End Function

    ''' <summary>
    ''' Writes the global Imp percentage into every row. Each write raises CellValueChanged, which
    ''' recalculates that row.
    ''' </summary>
    Private Sub ActualizoImpuesto()
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        Dim vlCtaCol As Integer
        vlCtaCol = grilla.CurrentCell.ColumnIndex
        Dim Elemento As DataGridViewRow
        For Each Elemento In grilla.Rows
            Elemento.Cells(vvar).Value = timp.Text
        Next
    End Sub

    Private Sub AplicarImpuestos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AplicarImpuestos.Click
        ' A non-numeric percentage is replaced with 0 before it is applied.
        If Not IsNumeric(timp.Text) Then
            timp.Text = "0"
        End If
        ActualizoImpuesto()
        CalculoTotalGeneral()
    End Sub

    ''' <summary>
    ''' Recomputes cost, total and marker for every row, then the grand total. At the first row with
    ''' a non-numeric price, quantity or Imp it stops, leaving later rows and the grand total label
    ''' unchanged.
    ''' </summary>
    Private Sub CalculoTotalGeneral()
        Dim vCantFila As Integer
        Dim vPrecioFila As Double
        Dim vVarFila As Double
        For x = 0 To grilla.Rows.Count - 1
            If Not IsNumeric(grilla.Item(vprecio, x).Value) Then
                Exit Sub
            End If
            If Not IsNumeric(grilla.Item(vcant, x).Value) Then
                Exit Sub
            End If
            If Not IsNumeric(grilla.Item(vvar, x).Value) Then
                Exit Sub
            End If

            vPrecioFila = grilla.Item(vprecio, x).Value
            vCantFila = grilla.Item(vcant, x).Value
            vVarFila = grilla.Item(vvar, x).Value
            Dim vtot, vPrecoFila As Double
            vPrecoFila = Porcentaje(vPrecioFila, vVarFila)
            vtot = 0
            Dim vdesc As String = "Descuento"
            If vVarFila > 0 Then
                vdesc = "Incremento"
            Else
                vdesc = "Descuento"
                vVarFila = vVarFila * -1
            End If
            vtot = vPrecoFila * vCantFila
            grilla.Item(vtotal, x).Value = Math.Round(vtot, inicioCentral.sys_cant_dec)
            grilla.Item(vPreco, x).Value = Math.Round(vPrecoFila, inicioCentral.sys_cant_dec)
            MarcoProductoMasCaro(x)
        Next
        ltotal.Text = "Total $" & SumoColumna(vtotal).ToString
    End Sub

    Private Sub timp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles timp.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub grilla_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub

    ''' <summary>
    ''' Sends the current row's product to the label queue with the price from
    ''' Recupero_PRECIO_PRODUCTO.
    ''' </summary>
    Private Sub EnviarAEtiquetasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnviarAEtiquetasToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        Dim vprecio As Double
        vprecio = Recupero_PRECIO_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value)
        INSERTO_ETIQUETA_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value, grilla.Item(1, grilla.CurrentRow.Index).Value, vprecio)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
    End Sub

    ''' <summary>
    ''' Asks for a label count in a modal dialog, sends the current product with that count, and
    ''' refreshes the labels screen.
    ''' </summary>
    Private Sub EnviarAEtiquetasPorCantidadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnviarAEtiquetasPorCantidadToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        Dim vcant As Integer
        Dim oCant As New Ventas_Cant_Man
        oCant.ShowDialog()
        vcant = oCant.RetornoCantidad()
        oCant.Dispose()

        Dim vprecio As Double
        vprecio = Recupero_PRECIO_PRODUCTO(grilla.Item(0, grilla.CurrentRow.Index).Value)
        INSERTO_ETIQUETA_PRODUCTO_CANT(grilla.Item(0, grilla.CurrentRow.Index).Value, grilla.Item(1, grilla.CurrentRow.Index).Value, vprecio, vcant)
        MsgBox("Producto enviado", MsgBoxStyle.Information, vsistema_nombre)
        Productos_GESTION_ETIQUETAS.EjecutoConsulta()
    End Sub

    ''' <summary>
    ''' Adds a product by code, without showing the search dialog, so other forms can call it. It
    ''' follows the same steps as the interactive version, including skipping codes already present.
    ''' </summary>
    Public Sub Agrego_Un_Producto_A_Grilla_EXTERNO(ByVal unProdID As String)
        Dim vexi As Boolean = False
        Dim oProd As New Productos_CLASS(unProdID)

        For x = 0 To grilla.Rows.Count - 1
            If oProd.codigo_producto = grilla.Item(0, x).Value Then
                vexi = True
            End If
        Next
        If vexi Then
            Exit Sub
        End If

        grilla.Rows.Add(1)
        grilla.Item(0, grilla.RowCount - 1).Value = oProd.codigo_producto
        grilla.Item(1, grilla.RowCount - 1).Value = oProd.descrip_producto
        grilla.Item(1, grilla.RowCount - 1).ToolTipText = "Stock Actual: " & oProd.stock_actual_producto.ToString
        grilla.Item(vprecio, grilla.RowCount - 1).Value = oProd.precosto_producto
        grilla.Item(vvar, grilla.RowCount - 1).Value = IIf(IsNumeric(timp.Text), timp.Text, 0)
        grilla.Item(vcant, grilla.RowCount - 1).Value = "1"
        grilla.Item(vbulto, grilla.RowCount - 1).ToolTipText = oProd.cantidad_bulto_producto
        If oProd.cantidad_bulto_producto = 0 Then
            grilla.Item(vbulto, grilla.RowCount - 1).Value = False
            grilla.Item(vbulto, grilla.RowCount - 1).ReadOnly = True
        End If

        grilla.Item(vtotal, grilla.RowCount - 1).Value = Porcentaje(oProd.precosto_producto, grilla.Item(vvar, grilla.RowCount - 1).Value)
        grilla.Item(vstock, grilla.RowCount - 1).Value = oProd.stock_actual_producto
        grilla.Item(vpreant, grilla.RowCount - 1).Value = oProd.precosto_producto
        grilla.Item(vPreco, grilla.RowCount - 1).Value = Porcentaje(oProd.precosto_producto, grilla.Item(vvar, grilla.RowCount - 1).Value)

        ltotal.Text = "Total $" & SumoColumna(vtotal).ToString
        lcant.Text = "Cantidad en Seleccion: " & grilla.Rows.Count.ToString
        MarcoProductoMasCaro(grilla.RowCount - 1)

    End Sub

    ''' <summary>
    ''' Queues labels for every row, using each row's quantity as the label count.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles bEnvioGrillaEtiquetas.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If

        Dim vprecio As Double
        For x = 0 To grilla.RowCount - 1
            vprecio = Recupero_PRECIO_PRODUCTO(grilla.Item(0, x).Value)
            INSERTO_ETIQUETA_PRODUCTO_CANT(grilla.Item(0, x).Value, grilla.Item(1, x).Value, vprecio, grilla.Item(vcant, x).Value)
        Next
        MsgBox("Los productos de la grilla fueron enviados", MsgBoxStyle.Information, vsistema_nombre)
    End Sub

    Private Sub AbrirProductoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AbrirProductoToolStripMenuItem.Click
        If grilla.RowCount = 0 Then
            Exit Sub
        End If
        AbroProducto()
    End Sub

    ''' <summary>
    ''' Opens the product edit form without blocking this one and loads the product from the current
    ''' row.
    ''' </summary>
    Private Sub AbroProducto()
        If grilla.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim fVer As New Productos_ABM
        fVer.Show()
        fVer.RecuperoDatosProducto(grilla.Item(0, grilla.CurrentRow.Index).Value)
        fVer.Focus()
    End Sub

End Class
