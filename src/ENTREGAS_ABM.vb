' Builds a stock transfer note (delivery, reception or order) from an origin to a destination and
' saves it to the database. Products enter the grid through the code box and Enter, the product
' search dialog or a saved sale loaded by Cargar_Items_Entrega. Each addition is checked against
' the stock held at the origin, and the grid totals are copied into vEntrega, which also carries
' the type, delivery mode, carrier and notes. Once the grid has rows the origin is locked, so the
' stock checks stay tied to the place they were made against. FINALIZAR_ENTREGA writes the header,
' client, history, detail rows and stock movements in one ODBC transaction, then resets the form
' for the next note.
Option Strict Off

Imports Microsoft.Data.Odbc

Public Class ENTREGAS_ABM
    ''' <summary>
    ''' Column positions in the grid. They must follow the order of Columns.Add in InicializoGrilla,
    ''' because every cell is read by index; SumoColumna_Producto even uses the literal 0 for the
    ''' code column.
    ''' </summary>
    Private Const vcol_codigo = 0
    Private Const vcol_descrip = 1
    Private Const vcol_cant = 2
    Private Const vcol_punit = 3
    Private Const vcol_ptotal = 4
    Private Const vcol_costo = 5
    Private Const vcol_codalt = 6

    ''' <summary>
    ''' Header data of the note being built. Load creates it, InicializoENTREGA clears it through
    ''' inicializo, the dialogs and toggles fill it, and GUARDO_ENTREGA reads it.
    ''' </summary>
    Public vEntrega As ENTREGA_Class
    ''' <summary>
    ''' Zero means a new note. GUARDAR_DATOS_DE_ENTREGA saves only while it is zero, and
    ''' InicializoENTREGA sets it back to zero after every save or reset.
    ''' </summary>
    Public vEntregaEDICION_ID As Double

    Public vTipoEntrega As String = "ENTREGA (E)"

    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub InicializoGrilla()
        ' Style object used only for the AliceBlue alternating rows.
        Dim estilo As New DataGridViewCellStyle
        grilla.Font = New Font("Arial ", 12, FontStyle.Regular)

        ' Rows are cleared before columns, so each call rebuilds the grid from nothing. This is
        ' how InicializoENTREGA empties the note as well.
        grilla.Rows.Clear()
        grilla.Columns.Clear()

        ' Each column's name and header text are the same; code refers to columns only by the
        ' vcol_ indexes.
        grilla.Columns.Add("Codigo", "Codigo")
        grilla.Columns.Add("Producto", "Producto")
        grilla.Columns.Add("Cant", "Cant")
        grilla.Columns.Add("P. Unit", "P. Unit")
        grilla.Columns.Add("P. Total", "P. Total")
        grilla.Columns.Add("PreCosto", "PreCosto")
        grilla.Columns.Add("CodAlt", "CodAlt")

        estilo.BackColor = Color.AliceBlue
        grilla.AlternatingRowsDefaultCellStyle = estilo

        '1ra Columna
        grilla.Columns(vcol_codigo).Width = 160
        grilla.Columns(vcol_codigo).ReadOnly = True
        '2da Columna
        grilla.Columns(vcol_descrip).Width = 550
        grilla.Columns(vcol_descrip).ReadOnly = True

        '3ra Columna
        grilla.Columns(vcol_cant).Width = 80
        grilla.Columns(vcol_cant).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Quantity is read-only in the grid. It changes only through the Enter, search and "+",
        ' "/", "*" keys, or the edit dialog in ModificoCantidadManualEnGrilla.
        grilla.Columns(vcol_cant).ReadOnly = True

        '4ta Columna
        grilla.Columns(vcol_punit).Width = 100
        grilla.Columns(vcol_punit).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The unit price is hidden but still stored. The row total, the manual edit and the
        ' factura_detalle insert all read it.
        grilla.Columns(vcol_punit).Visible = False
        grilla.Columns(vcol_punit).ReadOnly = True

        '5ta Columna
        grilla.Columns(vcol_ptotal).Width = 100
        grilla.Columns(vcol_ptotal).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns(vcol_ptotal).Visible = True
        grilla.Columns(vcol_ptotal).ReadOnly = True

        '6ta Columna
        grilla.Columns(vcol_costo).Visible = False

        '7ma Columna
        grilla.Columns(vcol_codalt).Visible = False
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub ENTREGAS_ABM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid and the header labels are set up before vEntrega exists. Neither of these steps
        ' touches the entity.
        InicializoGrilla()
        InicializoDatosENTREGA()

        vEntrega = New ENTREGA_Class(0)
        CargoCombosOrigenDestino()
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub CargoCombosOrigenDestino()
        ' Both combos are filled and then their text is blanked, so a new note starts with no
        ' origin or destination chosen.
        LlenoCombo_DESTINATARIOS_ORI(cori)
        LlenoCombo_DESTINATARIOS_DES(cdes)
        cori.Text = ""
        cdes.Text = ""
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub menuTipoVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTipoVenta.Click
        CambioTipoEntrega()
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub CambioTipoEntrega()
        ' Switches between delivery and order. Any other label, such as a reception, leaves
        ' venta_tipo as it was, and the label is then reset to that value.
        Select Case lventa.Text
            Case "ENTREGA (E)"
                vEntrega.venta_tipo = "PEDIDO (X)"
                lventa_help.Text = "No altera stock"
            Case "PEDIDO (X)"
                vEntrega.venta_tipo = "ENTREGA (E)"
                lventa_help.Text = "Genera remito y resta del stock los productos entregados"
        End Select
        lventa.Text = vEntrega.venta_tipo
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub VERIFICO_TipoVenta()
        ' Shows the help text that matches the current label and copies the label into vEntrega.
        ' This keeps the saved type equal to what is on screen.
        Select Case lventa.Text
            Case "ENTREGA (E)"
                lventa_help.Text = "Genera remito y resta del stock los productos entregados"
            Case "RECEPCION (R)"
                lventa_help.Text = "Genera remito y suma al stock los productos recibidos"
            Case "PEDIDO (X)"
                lventa_help.Text = "No altera stock"
        End Select
        vEntrega.venta_tipo = lventa.Text
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub menuObservaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuObservaciones.Click
        Dim TextoRecuperado As String
        Dim unFrmVentas_GESTION_OBS As New Ventas_GESTION_OBS
        ' The notes dialog opens with the current text, and whatever it holds on close replaces
        ' the note, shown in tobs too.
        unFrmVentas_GESTION_OBS.tobs.Text = vEntrega.Observacion
        unFrmVentas_GESTION_OBS.ShowDialog()
        vEntrega.Observacion = unFrmVentas_GESTION_OBS.tobs.Text
        tobs.Text = vEntrega.Observacion
        unFrmVentas_GESTION_OBS.Dispose()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub CambiarTransportistaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarTransportistaToolStripMenuItem.Click
        Dim TextoRecuperado As String = ""
        Dim unFrmVentas_GESTION_T As New Ventas_GESTION_TRANSP
        unFrmVentas_GESTION_T.LlenarCombos(vEntrega.Transporte)
        unFrmVentas_GESTION_T.ShowDialog()
        TextoRecuperado = unFrmVentas_GESTION_T.RetornoTransportista
        ' An empty reply from the carrier dialog keeps the carrier that was already set.
        If TextoRecuperado <> "" Then vEntrega.Transporte = TextoRecuperado
        unFrmVentas_GESTION_T.Dispose()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub menuCantidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCantidad.Click
        Dim vcant As Integer
        Dim unFrmVentas_Cant_Man As New Ventas_Cant_Man
        unFrmVentas_Cant_Man.ShowDialog()
        ' The dialog's value goes into an Integer before it reaches the quantity box, so fractions
        ' are dropped.
        vcant = unFrmVentas_Cant_Man.RetornoCantidad()
        tcan.text = vcant
        unFrmVentas_Cant_Man.Dispose()

    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub bproducto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bproducto.Click, AgregarProductoMENU.Click
        BuscoProducto()
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    'AQUI CAPTURO TECLAS NORMALES, tales como las alfanumericas, ENTER, ARROBA y ASTERISCO
    Private Sub CAPTURO_PRESION_TECLAS_EN_FORMULARIO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim vesPesable As Boolean = False
        Dim unProd As Productos_CLASS
        Dim unFrmProd As New Productos_BUS_OBJ_DEP
        Dim vControlaStockDep As String

        ' A typed apostrophe is swapped for an acute accent before any control receives it.
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        If e.KeyChar = Chr(13) Then     'CON ENTER
            e.Handled = True 'NO HACE EL BEEP POR DEFECTO
            ' Enter with an empty code only resets the quantity to 1 and adds nothing.
            If tcod.Text = "" Then
                tcan.Text = "1"
                tcod.Focus()
                Exit Sub
            End If

            ' The same order as in BuscoProducto: the stock check at the origin comes first, then
            ' the price, bulk and alert checks. The row is added only if the alert check allows
            ' it.
            vControlaStockDep = Controla_Stock_Dependencia(cori.Text)
            If Not VALIDO_ANTES(tcod.Text, cori.Text, vControlaStockDep) Then Exit Sub

            unProd = New Productos_CLASS(tcod.Text)
            VerificoPrecioManual(unProd)
            ' This must run before tcod is cleared, because it compares the typed code with the
            ' product's bulk code.
            VerificoCodigoBultos(unProd)
            VerificoALERTA_STOCK_CRITICO(unProd)
            If VerificoALERTA_STOCK(unProd) Then AgregoProductoEnGrilla(unProd)
            tcod.Text = ""
            tcan.Text = "1"


        End If
        If e.KeyChar = "+" Then
            e.Handled = True
            ' Option Strict Off lets the numeric sum go straight back into the text box, e.g. "3"
            ' becomes "4".
            tcan.Text = CDbl(tcan.Text) + 1
        End If
        If e.KeyChar = "/" Then
            ' Decreases the quantity but never below 1: 3 becomes 2, and 1 stays 1.
            If CDbl(tcan.Text) > 1 Then
                tcan.Text = IIf(CDbl(tcan.Text) > 1, CDbl(tcan.Text) - 1, 1)
            End If
            e.Handled = True
        End If
        If e.KeyChar = "*" Then
            ' Same quantity dialog as menuCantidad, opened from the "*" key.
            Dim vcant As Integer
            Dim unFrmVentas_Cant_Man As New Ventas_Cant_Man
            unFrmVentas_Cant_Man.ShowDialog()
            vcant = unFrmVentas_Cant_Man.RetornoCantidad()
            tcan.text = vcant
            unFrmVentas_Cant_Man.Dispose()
            e.Handled = True
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    'AQUI CAPTURO TECLAS ESPECIALES, tales como las teclas de funcion y CTRL+A
    Private Sub CAPTURO_TECLAS_ESPECIALES_EN_FORMULARIO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 starts the note again after asking. Ctrl+A saves the same way F12 does.
        If e.KeyCode = Keys.F1 Then BuscoProducto()
        If e.KeyCode = Keys.F2 Then BuscoORIGEN()   'ORIGEN
        If e.KeyCode = Keys.F3 Then BuscoDESTINO()  'DESTINO
        If e.KeyCode = Keys.F4 Then AbrirRapidamenteGestion() ' GESTION
        If e.KeyCode = Keys.F5 Then EntregaDomicilio()
        If e.KeyCode = Keys.F10 Then
            InicializoEntregaConMensaje()
        End If
        If e.KeyCode = Keys.F12 Then FINALIZAR_ENTREGA()
        ' Modifiers must be exactly Control, so Ctrl+Shift+A does not save.
        If e.KeyCode = Keys.A AndAlso e.Modifiers = Keys.Control Then
            FINALIZAR_ENTREGA()
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub AbrirRapidamenteGestion()
        Dim VentaNumero As Double
        ' Only permission levels 1 and 2 can open the management form. It opens on the last sale
        ' number.
        If vclass_login.PermisosUsuario = 1 Or vclass_login.PermisosUsuario = 2 Then
            VentaNumero = Recupero_ULTIMA_VENTA
            Ventas_GESTION.Show()
            Ventas_GESTION.SeleccionoVentaRemotamente(VentaNumero)
            Ventas_GESTION.Focus()
        End If
    End Sub
    Private Sub bGestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGestion.Click
        AbrirRapidamenteGestion()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub BuscoProducto()
        Dim unProd As Productos_CLASS
        Dim unFrmProd As New Productos_BUS_OBJ_DEP
        Dim vControlaStockDep As String
        vControlaStockDep = ""
        ' The origin's stock-control flag is worked out before the search dialog opens. The dialog
        ' gets it, together with the origin, and VALIDO_ANTES uses it again afterwards.
        vControlaStockDep = Controla_Stock_Dependencia(cori.Text)

        unFrmProd.vLlamado_por = "Entregas"
        unFrmProd.vControlaStockEnDep = vControlaStockDep
        unFrmProd.vOrigen = cori.Text
        unFrmProd.vlimite = "  "
        unFrmProd.ShowDialog()
        unProd = New Productos_CLASS(unFrmProd.RetornoProducto)
        unFrmProd.Dispose()

        ' A closed dialog with nothing chosen adds nothing. When a product is chosen, the checks
        ' match the Enter path in CAPTURO_PRESION_TECLAS_EN_FORMULARIO.
        If Not unFrmProd.vseleccion Then Exit Sub
        If Not VALIDO_ANTES(unProd.codigo_producto, cori.Text, vControlaStockDep) Then Exit Sub
        VerificoPrecioManual(unProd)
        VerificoCodigoBultos(unProd)
        VerificoALERTA_STOCK_CRITICO(unProd)
        If VerificoALERTA_STOCK(unProd) Then AgregoProductoEnGrilla(unProd)

        tcod.Text = ""
        tcan.Text = "1"
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub VerificoPrecioManual(ByVal unProd As Productos_CLASS)
        ' Products priced by hand ask for a price, and it replaces precio_utilizado. This is the
        ' value AgregoProductoEnGrilla stores as the unit price.
        If unProd.precio_manual = True Then
            Dim vpre As Double
            Dim unFrmVentas_PRE_Man As New Ventas_PRE_Man
            unFrmVentas_PRE_Man.ShowDialog()
            vpre = unFrmVentas_PRE_Man.RetornoCantidad()
            unProd.precio_utilizado = vpre
            unFrmVentas_PRE_Man.Dispose()
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub VerificoCodigoBultos(ByVal unProd As Productos_CLASS)
        If tcod.Text = "" Then Exit Sub
        ' When the typed code is the product's bulk code, the quantity becomes the units per bulk.
        ' For example, a bulk of 12 makes tcan 12 before the stock alert and the grid read it.
        If unProd.codigo_bulto_producto = tcod.Text Then
            tcan.Text = unProd.cantidad_bulto_producto
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function VerificoALERTA_STOCK(ByVal unProd As Productos_CLASS) As Boolean
        '################  VERIFICO QUE TENGA ALERTA DE STOCK
        Dim vCantProd As Double = 0
        Dim vubicacion_id As String = ""
        ' Only products flagged for alerts are checked. Their stock is read at the origin's
        ' location and compared with the typed quantity plus what the grid already holds for that
        ' code.
        If unProd.alerta_producto Then
            vCantProd = SumoColumna_Producto(vcol_cant, unProd.codigo_producto)
            vubicacion_id = Recupero_UBICACION_ID_COMPLEX(cori.Text)
            unProd.stock_actual_producto = Stock_Producto_En_Lugar(unProd.codigo_producto, vubicacion_id)
            ' A total of zero is rejected outright, e.g. typed 0 with nothing yet in the grid.
            If CDbl(tcan.Text) + vCantProd = 0 Then
                MsgBox("Alerta de Producto: No dispone de stock suficiente" + vbNewLine + vbNewLine + _
                       "Stock Actual: " + unProd.stock_actual_producto.ToString, MsgBoxStyle.Critical, vsistema_nombre)
                Return False
            Else
                ' Example: stock 10, grid already holding 7, typed 4; 11 is more than 10, so the
                ' row is not added.
                If (CDbl(tcan.Text) + vCantProd) > unProd.stock_actual_producto Then
                    MsgBox("Alerta de Producto: No dispone de stock suficiente" + vbNewLine + vbNewLine + _
                           "Stock Actual: " + unProd.stock_actual_producto.ToString, MsgBoxStyle.Critical, vsistema_nombre)
                    Return False
                End If
                Return True
            End If
        Else
            Return True
        End If
    End Function
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub VerificoALERTA_STOCK_CRITICO(ByVal unProd As Productos_CLASS)
        '################  VERIFICO QUE TENGA ALERTA DE  critico STOCK
        Dim vCantProd As Double = 0
        If unProd.stock_critico_producto = 0 Then Exit Sub

    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub BuscoCliente()
        Dim unCliente As Clientes_CLASS
        Dim unFrmClie As New Clientes_BUS

        unFrmClie.vedicion_cliente = False
        unFrmClie.ShowDialog()
        unCliente = New Clientes_CLASS(unFrmClie.RetornoProducto)
        unFrmClie.Dispose()
        If unFrmClie.vseleccion = False Then Exit Sub

    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub AgregoProductoEnGrilla(ByVal unProd As Productos_CLASS)
        Dim vFilaGrilla As Integer = -1
        Dim i As Integer

        ' An unknown code loads a product with an empty description. That is what marks it as
        ' missing here.
        If unProd.descrip_producto = "" Then
            MsgBox("El codigo de Producto ingresado NO EXISTE. Ingrese un Codigo de Producto válido", MsgBoxStyle.Critical, "ATENCION")
            Exit Sub
        End If

        'BUSCO SI EXISTE EL PROD EN GRILLA.
        For i = 0 To grilla.Rows.Count - 1
            If unProd.codigo_producto = (grilla(vcol_codigo, i).Value) Then
                vFilaGrilla = i
            End If
        Next
        vFilaGrilla = -1
        'NO EXISTE
        If vFilaGrilla = -1 Then
            ' A new row starts with an empty quantity cell, which CInt turns into 0. The stored
            ' quantity is therefore just the typed amount.
            grilla.Rows.Add(1)
            vFilaGrilla = grilla.RowCount - 1
        End If
        grilla(vcol_codigo, vFilaGrilla).Value = unProd.codigo_producto
        grilla(vcol_descrip, vFilaGrilla).Value = unProd.descrip_producto
        grilla(vcol_cant, vFilaGrilla).Value = CInt(grilla(vcol_cant, vFilaGrilla).Value) + CInt(tcan.Text)
        grilla(vcol_punit, vFilaGrilla).Value = Math.Round(unProd.precio_utilizado, inicioCentral.sys_cant_dec)
        ' Row total is unit price times quantity, rounded to sys_cant_dec. For example, 2.333 × 3
        ' = 6.999 becomes 7.00 with two decimals.
        grilla(vcol_ptotal, vFilaGrilla).Value = Math.Round((unProd.precio_utilizado * CInt(grilla(vcol_cant, vFilaGrilla).Value)), inicioCentral.sys_cant_dec)
        grilla(vcol_costo, vFilaGrilla).Value = (unProd.precosto_producto)
        grilla(vcol_codalt, vFilaGrilla).Value = (unProd.codigo_alternativo_producto)
        ' Scrolls the grid so the last row is visible.
        grilla.FirstDisplayedScrollingRowIndex = grilla.RowCount - 1

        ActualizoDatosEnPantalla()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub ActualizoDatosEnPantalla()
        ' Item count, subtotal and total cost are worked out again from the whole grid on every
        ' change, so vEntrega always matches the rows shown.
        vEntrega.cantitems_venta = CStr(SumoColumna(vcol_cant))
        vEntrega.subtotal_venta = CStr(SumoColumna(vcol_ptotal))
        vEntrega.total_costo = SumoColumna_x_CANT(vcol_costo, vcol_cant)
        lCantidadTotalItems.Text = "Cantidad Total de Items: " + vEntrega.cantitems_venta.ToString + "   |   Total $ " + vEntrega.total_venta.ToString

        'BLOQUEO ORIGEN Y MODIFICACIONES
        If CDbl(vEntrega.cantitems_venta) > 0 Then
            bOrigen.Enabled = False
            cori.Enabled = False
        Else
            bOrigen.Enabled = True
            cori.Enabled = True
        End If
    End Sub
    '//////////////////'
    Private Function SumoColumna(ByVal unaCol As Integer) As Double
        Dim vCeldaActiva As Integer
        Dim vtotal_venta As Double = 0
        Dim vtotal_final As Double = 0
        Dim Rx As DataGridViewRow

        ' An empty grid returns 0 before CurrentCell is read.
        If grilla.RowCount = 0 Then Return vtotal_venta

        vCeldaActiva = grilla.CurrentCell.ColumnIndex
        For Each Rx In grilla.Rows
            ' Val turns empty or non-numeric cells into 0, so blank cells add nothing.
            vtotal_final = vtotal_final + Val(Rx.Cells(unaCol).Value)
        Next
        SumoColumna = Math.Round((vtotal_final), inicioCentral.sys_cant_dec)
    End Function
    '//////////////////'
    Private Function SumoColumna_x_CANT(ByVal unaCol As Integer, ByVal otraCol As Integer) As Double
        Dim vCeldaActiva As Integer
        Dim vtotal_venta As Double = 0
        Dim vtotal_final As Double = 0
        Dim Rx As DataGridViewRow

        If grilla.RowCount = 0 Then Return vtotal_venta

        vCeldaActiva = grilla.CurrentCell.ColumnIndex
        For Each Rx In grilla.Rows
            ' Adds cost times quantity over the rows. For rows (2.5, 4) and (1, 3) the result is
            ' 10 + 3 = 13.
            vtotal_final = vtotal_final + (Val(Rx.Cells(unaCol).Value) * Val(Rx.Cells(otraCol).Value))
        Next
        SumoColumna_x_CANT = Math.Round((vtotal_final), inicioCentral.sys_cant_dec)
    End Function
    '//////////////////'
    Private Function SumoColumna_Producto(ByVal unaCol As Integer, ByVal unProd As String) As Double
        Dim vCeldaActiva As Integer
        Dim vtotal_venta As Double = 0
        Dim vtotal_final As Double = 0
        Dim Rx As DataGridViewRow

        If grilla.RowCount = 0 Then Return vtotal_venta

        vCeldaActiva = grilla.CurrentCell.ColumnIndex
        For Each Rx In grilla.Rows
            ' Only rows whose code column equals the given code are counted. This gives the amount
            ' of one product already in the note.
            If unProd = Rx.Cells(0).Value Then
                vtotal_final = vtotal_final + Val(Rx.Cells(unaCol).Value)
            End If
        Next
        SumoColumna_Producto = Math.Round((vtotal_final), inicioCentral.sys_cant_dec)
    End Function

    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub binicializo_venta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles binicializo_venta.Click
        InicializoEntregaConMensaje()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub InicializoEntregaConMensaje()
        ' The buttons default to No, so pressing Enter keeps the current note.
        Dim vRespuesta As MsgBoxResult = MessageBox.Show("¿Esta seguro que deseea inicializar la entrega?," & Chr(13) & " Se perderan los datos actuales", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If vRespuesta = MsgBoxResult.Yes Then
            InicializoENTREGA()
        End If
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub InicializoENTREGA()
        ' Controls and grid are cleared first, then the entity. The type comes next from
        ' inicioCentral.ven_tipo, and the totals are worked out again from the now empty grid.
        InicializoDatosENTREGA()
        InicializoGrilla()
        vEntrega.inicializo()
        lventa.Text = inicioCentral.ven_tipo
        VERIFICO_TipoVenta()
        ActualizoDatosEnPantalla()
        ' Replaces the label set by ActualizoDatosEnPantalla with the plain zero-items text.
        lCantidadTotalItems.Text = "Cantidad Total de Items: 0"

        tcan.Text = "1"
        tcod.Text = ""
        vEntregaEDICION_ID = 0
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub InicializoDatosENTREGA()
        lfecha.Text = "Fecha: " + Format(Now, "dd/MM/yyyy").ToString
        lresp.Text = "Responsable: " + vclass_login.DatosUsuario
        ' Shows the last number from Recupero_ULTIMA_VENTA, the same value the F4 shortcut opens
        ' in the management form.
        lnumero.Text = "Ultimo Nro: " + Recupero_ULTIMA_VENTA.ToString

        cori.Text = ""
        cdes.Text = ""
        tcan.Text = "1"
        ' Unlocks the origin, matching the empty grid.
        bOrigen.Enabled = True
        cori.Enabled = True
        trem.Text = ""
        tobs.Text = ""
        trem_externo.Text = ""
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub bORIGEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOrigen.Click
        BuscoORIGEN()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub BuscoORIGEN()
        Dim strRIVALUE As String
        Dim unFrmDest As New Destinatarios_BUS

        strRIVALUE = ""

        ' Once products are in the grid, the disabled origin button also blocks the F2 shortcut.
        If bOrigen.Enabled = False Then Exit Sub

        unFrmDest.vTipo = "ORIGEN"
        unFrmDest.ShowDialog()
        strRIVALUE = unFrmDest.Recupero_Seleccion()
        unFrmDest.Dispose()

        ' A cancelled search leaves the origin unchanged.
        If Not unFrmDest.vseleccion Then
            tcod.Focus()
            Exit Sub
        End If

        cori.Text = strRIVALUE

        tcod.Text = ""
        tcan.Text = "1"
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub bDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDestino.Click
        BuscoDESTINO()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub BuscoDESTINO()
        Dim strRIVALUE As String
        Dim unFrmDest As New Destinatarios_BUS

        strRIVALUE = ""

        unFrmDest.vTipo = "DESTINO"
        unFrmDest.ShowDialog()
        strRIVALUE = unFrmDest.Recupero_Seleccion()
        unFrmDest.Dispose()

        If Not unFrmDest.vseleccion Then
            tcod.Focus()
            Exit Sub
        End If
        cdes.Text = strRIVALUE
        ' Choosing a destination also copies its address and locality into vEntrega. They are
        ' saved in factura_cliente.
        vEntrega.cliente_dir_venta = Recupero_Cliente_Direccion(strRIVALUE)
        vEntrega.cliente_loc_venta = Recupero_Cliente_Localidad(strRIVALUE)

        tcod.Text = ""
        tcan.Text = "1"
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub bcerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcerrar.Click
        FINALIZAR_ENTREGA()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub FINALIZAR_ENTREGA()
        ' An empty grid is refused before any database work.
        If grilla.RowCount = 0 Then
            MsgBox("Error, no es posible guardar una entrega vacia." + vbNewLine + vbNewLine + _
                   "Verifique los productos ingresados.", MsgBoxStyle.Critical, vsistema_nombre)
            tcod.Focus()
            Exit Sub
        End If
        ' The wait cursor covers the whole save, including the remote sending after the commit.
        Me.Cursor = Cursors.WaitCursor                                ' Hourglass/Clock
        GUARDAR_DATOS_DE_ENTREGA()
        Me.Cursor = Cursors.Default                                ' Default
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub GUARDAR_DATOS_DE_ENTREGA()
        ' Only new notes, with an edit id of 0, are saved. Any other id saves nothing.
        If vEntregaEDICION_ID = 0 Then
            GUARDO_ENTREGA()
        End If

    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Imprimo_Entrega()
        Select Case lventa.Text
            Case "PEDIDO (X)"
            Case "ENTREGA (E)"
            Case "RECEPCION (R)"
        End Select
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function VALIDO_FINALIZACION_ENTREGA() As Boolean
        Dim VALIDO As Boolean = True

        ' Origin and destination must match a "cod - descrip" entry in view_destinatarios. The
        ' origin is checked first, so only one message appears.
        If Not Existe_DatoEnTabla(cori.Text, "view_destinatarios", "concat(cod,' - ',descrip)") Then
            MsgBox("Error, debe existir un origen válido", MsgBoxStyle.Critical, vsistema_nombre)
            VALIDO = False
        ElseIf Not Existe_DatoEnTabla(cdes.Text, "view_destinatarios", "concat(cod,' - ',descrip)") Then
            MsgBox("Error, debe existir un destinatario válido", MsgBoxStyle.Critical, vsistema_nombre)
            VALIDO = False
        End If

        VALIDO_FINALIZACION_ENTREGA = VALIDO
    End Function
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub GUARDO_ENTREGA()
        Dim xcmd As New OdbcCommand
        Dim strSQL As String
        Dim strSQLFactura As String

        'VERIFICO ANTES DE GUARDAR SI SE EXCEDE DEL LIMITE DE ENTREGAS
        If Not VALIDO_FINALIZACION_ENTREGA() Then Exit Sub

        Dim strNROSMS As String = ""
        xcmd.Connection = CONN
        Dim tr As OdbcTransaction
        Dim vubicacion_id As String
        Dim vTalonario As Object

        ' Location ids are looked up before the transaction starts.
        vubicacion_id = Recupero_UBICACION_ID_COMPLEX(cdes.Text)     ' cdes.Text
        Dim vorigen_ubicacion_id As String
        vorigen_ubicacion_id = Recupero_UBICACION_ID_COMPLEX(cori.Text)     ' cori.Text

        ' The note number, every insert and every stock movement below use this one transaction. A
        ' failure anywhere undoes all of them.
        tr = CONN.BeginTransaction
        Try
            xcmd.Connection = CONN
            xcmd.Transaction = tr

            ' The note number is taken inside the transaction for the current type label.
            vTalonario = NumeracionTalonario(lventa.Text, tr)

            ' Only deliveries get the "Emitido en Deposito" state; the other types keep whatever
            ' state vEntrega holds.
            If vEntrega.venta_tipo = "ENTREGA (E)" Then
                vEntrega.estado_de_venta = "Emitido en Deposito"
            End If

            ' Positional '?' placeholders: 17 here, matched in order by the 17 AgregoParametro
            ' calls below. trem_externo fills remito_bodega and trem fills remito_interno, so
            ' adding or moving a column means moving its parameter too.
            strSQLFactura = "INSERT INTO factura (fact_fecha,fact_total,fact_subtotal,fact_items,fact_desc,fact_costo,fact_iva,fact_recargo,fact_fpago,fact_fpago_det,fact_cuotas,fact_envio,fact_estado, " + _
                     " fact_responsable,fact_host, fact_ctacte, fact_tipo,fact_vendedor,fact_numero, comision_vendedor, fact_obs, negocio,postnet, tarjeta,combinado_efe,combinado_tar, origen, destino, remito_bodega, remito_interno) " + _
                     " VALUES(?,?,'0',?,'0',?, " + _
                     " '0','0','','',0,?,?,?,?,'0', " + _
                     " ?,?,?,'0',?, ?,'', '','0','0', ?, ?, ?, ? )"

            xcmd.CommandText = strSQLFactura
            xcmd.Parameters.Clear()
            ' The date is sent as "yyyy-MM-dd HH:mm:ss" text, not as a date parameter.
            AgregoParametro(xcmd, Format(Now, "yyyy-MM-dd HH:mm:ss"))
            AgregoParametro(xcmd, Convertir(vEntrega.total_venta.ToString))
            AgregoParametro(xcmd, vEntrega.cantitems_venta)
            AgregoParametro(xcmd, Convertir(vEntrega.total_costo))
            AgregoParametro(xcmd, vEntrega.entrega_forma_venta)
            AgregoParametro(xcmd, vEntrega.estado_de_venta)
            AgregoParametro(xcmd, vclass_login.NombreUsuario)
            AgregoParametro(xcmd, vclass_login.HostUsuario)
            AgregoParametro(xcmd, vEntrega.venta_tipo)
            AgregoParametro(xcmd, vEntrega.Vendedor)
            AgregoParametro(xcmd, vTalonario)
            AgregoParametro(xcmd, vEntrega.Observacion)
            AgregoParametro(xcmd, inicioCentral.sys_negocio)
            AgregoParametro(xcmd, Me.cori.Text)
            AgregoParametro(xcmd, Me.cdes.Text)
            AgregoParametro(xcmd, Me.trem_externo.Text)
            AgregoParametro(xcmd, Me.trem.Text)
            xcmd.ExecuteNonQuery()

            ' The new header id comes through the same transaction. It becomes fact_id for the
            ' client, history and detail rows that follow.
            vEntrega.factura_numero = LastInsertID(tr)

            ' agregamos la primera salida 
            strSQL = "INSERT INTO factura_cliente (fact_id, clie_id, clie_nomyape, clie_direccion, clie_telefono,clie_localidad,clie_iva,clie_cuit, clie_tipo_doc,clie_transport,clie_telefono2) " + _
                     " VALUES(?, ?, ?, ?, ?,?,?,?,?,?,?)"
            ' Client row for the note, built from vEntrega's client fields and carrier.
            xcmd.CommandText = strSQL
            xcmd.Parameters.Clear()
            AgregoParametro(xcmd, vEntrega.factura_numero)
            AgregoParametro(xcmd, vEntrega.cliente_id_venta)
            AgregoParametro(xcmd, vEntrega.cliente_desc_venta)
            AgregoParametro(xcmd, vEntrega.cliente_dir_venta)
            AgregoParametro(xcmd, vEntrega.cliente_tel_venta)
            AgregoParametro(xcmd, vEntrega.cliente_loc_venta)
            AgregoParametro(xcmd, vEntrega.cliente_iva_venta)
            AgregoParametro(xcmd, vEntrega.cliente_cuit)
            AgregoParametro(xcmd, vEntrega.cliente_tipo_doc)
            AgregoParametro(xcmd, vEntrega.Transporte)
            AgregoParametro(xcmd, vEntrega.cliente_tel_venta2)
            xcmd.ExecuteNonQuery()

            ' agregamos la segunda salida 
            Dim vDetalle As String
            ' Example text: "Alta de ENTREGA (E) Estado: Emitido en Deposito".
            vDetalle = "Alta de " + lventa.Text + " Estado: " + vEntrega.estado_de_venta
            strSQL = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " + _
                     " VALUES(?, ?,?)"
            xcmd.CommandText = strSQL
            xcmd.Parameters.Clear()
            AgregoParametro(xcmd, vEntrega.factura_numero)
            AgregoParametro(xcmd, vclass_login.NombreUsuario)
            AgregoParametro(xcmd, vDetalle)
            xcmd.ExecuteNonQuery()

            ' agregamos la tercera salida 
            vDetalle = "Responsable: " + vEntrega.cliente_vendedor_venta
            ' A second history row records the responsible person for the same note.
            strSQL = "INSERT INTO factura_hist (fact_id, hst_user, hst_accion) " + _
                     " VALUES(?, ?,?)"
            xcmd.CommandText = strSQL
            xcmd.Parameters.Clear()
            AgregoParametro(xcmd, vEntrega.factura_numero)
            AgregoParametro(xcmd, vclass_login.NombreUsuario)
            AgregoParametro(xcmd, vDetalle)
            xcmd.ExecuteNonQuery()

            Dim vCantidad As Integer
            Dim fila As Integer

            Dim vProveedorID As Integer
            Dim vstock_anterior As Double

            ' Each grid row gives one detail insert and, for deliveries and receptions, one stock
            ' movement.
            For fila = 0 To grilla.Rows.Count - 1                            'RECORRE LAS LINEAS DE PRODUCTOS
                ' The supplier id is looked up inside the transaction and stored with the detail
                ' row.
                vProveedorID = Recupero_PROVEEDOR_ID_PRODUCTO(grilla(vcol_codigo, fila).Value, tr)


                strSQL = "INSERT INTO factura_detalle (fact_id, prod_id, prod_desc,prod_cant,prod_preciou,prod_preciou_sin_iva," + _
                           "prod_iva_xcant,prod_prov_id, prod_precos)  " + _
                           " VALUES( ?   ,?,?, ?, ?, '0' ,'0', ?,?) "

                xcmd.CommandText = strSQL
                xcmd.Parameters.Clear()
                AgregoParametro(xcmd, vEntrega.factura_numero)
                AgregoParametro(xcmd, CStr(grilla(vcol_codigo, fila).Value))
                AgregoParametro(xcmd, CStr(grilla(vcol_descrip, fila).Value))
                AgregoParametro(xcmd, Convertir(grilla(vcol_cant, fila).Value))
                AgregoParametro(xcmd, Convertir(grilla(vcol_punit, fila).Value))
                AgregoParametro(xcmd, CStr(vProveedorID))
                ' Quantity, unit price and cost go through Convertir. The code, description and
                ' supplier id are sent as text.
                AgregoParametro(xcmd, Convertir(grilla(vcol_costo, fila).Value))
                xcmd.ExecuteNonQuery()

                '########## OBTENGO ULTIMO STOCK
                vstock_anterior = Stock_Producto(grilla(vcol_codigo, fila).Value, tr)
                strSQL = "Entrega de Producto"

                '########## LEVANTO RESPUESTA DEL RECIBO O ENTREGA
                Select Case vEntrega.venta_tipo
                    ' Deliveries and receptions move stock between destination and origin. An
                    ' order matches neither case, so stock is left as it is, which fits the "No
                    ' altera stock" help text.
                    Case "ENTREGA (E)"
                        ' Arguments go destination first, then origin, then note id, product code,
                        ' quantity and the transaction.
                        ENTREGA_DE_UN_PRODUCTO_ORIGEN_to_DESTINO(cdes.Text, cori.Text, vEntrega.factura_numero, grilla(vcol_codigo, fila).Value, grilla(vcol_cant, fila).Value, tr)
                    Case "RECEPCION (R)"
                        RECIBO_DE_UN_PRODUCTO_ORIGEN_to_DESTINO(cdes.Text, cori.Text, vEntrega.factura_numero, grilla(vcol_codigo, fila).Value, grilla(vcol_cant, fila).Value, tr)
                End Select

            Next

            ' Nothing above is permanent until this commit.
            tr.Commit()

            'REGISTRO MOVIMIENTO EN LOG
            strSQL = "Nueva Entrega: " + vEntrega.factura_numero + " | Tipo: " + vEntrega.entrega_forma_venta + " | Cliente: " + vEntrega.cliente_id_venta + _
                     "  " + vEntrega.cliente_desc_venta
            ' The log gets a summary line and the header insert text.
            CargoEventoLogQuery("Entrega", strSQL, strSQLFactura)
            ' A destination business enabled for remote update gets the note in the exchange database.
            If RecuperoACTRemoto(cdes.Text) = "1" Then Enviar_Productos_NUBE(vEntrega.factura_numero, cdes.Text, RecuperoNegocioRemoto(cdes.Text))

            ' Once saved, the combos are reloaded and the whole form is reset, ready for the next
            ' note.
            CargoCombosOrigenDestino()
            Imprimo_Entrega()
            InicializoENTREGA()

        Catch ex As Exception
            ' Any error, including one after the commit, shows its message here.
            MsgBox("Se produjo el siguiente error: " + vbNewLine + vbNewLine + ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                ' A failing rollback is ignored, so the message above is the only one the user
                ' sees.
                tr.Rollback()
            Catch
            End Try
        End Try

    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub AgregoParametro(ByVal unCmd As OdbcCommand, ByVal unValor As Object)
        ' Nothing becomes an empty string, so each placeholder always gets a parameter.
        If unValor Is Nothing Then unValor = ""
        ' Names are @p0, @p1 and so on, from the current count. ODBC binds "?" by position, so the
        ' order of these calls is what matters.
        unCmd.Parameters.Add(New OdbcParameter("@p" + unCmd.Parameters.Count.ToString, unValor))
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function VALIDO_ANTES(ByVal unProd As String, ByVal unLugar As String, ByVal vControlaStock As String) As Boolean

        Dim VALIDO As Boolean = True
        '############### STOCK EN UBICACION ORIGEN ############
        Dim vubicacion_id As String
        ' Stock is checked at the location of the given place. Callers pass the origin.
        vubicacion_id = Recupero_UBICACION_ID_COMPLEX(unLugar)

        '################## SUMO REPETIDOS EN GRILLA PARA VERIFICAR STOCK TOTAL ############
        Dim vcanReservadoStockOrigen As Double = 0
        ' Quantity already in the grid for this product, added to the new amount.
        vcanReservadoStockOrigen = SumoColumna_Producto(vcol_cant, unProd)

        If cori.Text = "" Then
            VALIDO = False
            MsgBox("Error: No ha seleccionado ningun origen", MsgBoxStyle.Critical, "ATENCION")
        Else
            ' With Option Strict Off, the string flag compares with 1 as a number. The check fails
            ' only when the origin controls stock and has less than typed plus reserved, e.g.
            ' stock 10, reserved 7, typed 4.
            If Stock_Producto_En_Lugar(unProd, vubicacion_id) >= (CDbl(tcan.Text) + vcanReservadoStockOrigen) = False And vControlaStock = 1 Then
                VALIDO = False
                MsgBox("Error: No hay stock suficiente en el origen seleccionado", MsgBoxStyle.Critical, "ATENCION")
            End If
        End If

        Return VALIDO
    End Function
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub grilla_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grilla.DoubleClick
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub ModificoCantidadManualEnGrilla()

        If grilla.Rows.Count = 0 Then Exit Sub
        If vclass_login.PermisosUsuario = 1 Or vclass_login.PermisosUsuario = 2 Then
            Dim filaActiva, cantidad_anterior, cantidad_new As Integer
            Dim descrip_anterior, descrip_new As String
            Dim precio_new As Double

            Dim vControlaSTockDep As String

            ' Index, quantity and description of the selected row are kept before the dialog
            ' opens.
            filaActiva = grilla.CurrentRow.Index
            cantidad_anterior = grilla(vcol_cant, grilla.CurrentRow.Index).Value
            cantidad_new = 0
            descrip_anterior = grilla(vcol_descrip, grilla.CurrentRow.Index).Value
            descrip_new = ""
            precio_new = 0

            Dim unFrmEntregas_Cant_Man As New Entregas_Cant_PROD_MANUAL
            unFrmEntregas_Cant_Man.tcantidad.Text = cantidad_anterior
            unFrmEntregas_Cant_Man.tdes.Text = descrip_anterior
            unFrmEntregas_Cant_Man.ShowDialog()
            ' The dialog's quantity goes through CInt, so fractions are rounded to a whole number.
            cantidad_new = CInt(unFrmEntregas_Cant_Man.RetornoCantidad())
            descrip_new = unFrmEntregas_Cant_Man.RetornoDescripcion()
            unFrmEntregas_Cant_Man.Dispose()

            vControlaSTockDep = Controla_Stock_Dependencia(Me.cori.Text)
            Dim vcanTecleada As String = tcan.Text
            ' tcan briefly holds the difference, so VALIDO_ANTES checks it against the grid total
            ' that still includes the old quantity. Example: old 5, new 8, grid total 5; tcan is
            ' 3, and 3 + 5 = 8 needs 8 in stock. The typed value is put back afterwards.
            tcan.Text = CStr(cantidad_new - cantidad_anterior)
            Dim vValidoEdicion As Boolean = VALIDO_ANTES(grilla(vcol_codigo, grilla.CurrentRow.Index).Value, cori.Text, vControlaSTockDep)
            tcan.Text = vcanTecleada
            If Not vValidoEdicion Then Exit Sub

            ' The row changes only if quantity or description changed. The total is then worked
            ' out again from the hidden unit price.
            If cantidad_anterior <> cantidad_new Or descrip_anterior <> descrip_new Then
                grilla(vcol_cant, grilla.CurrentRow.Index).Value = cantidad_new
                grilla(vcol_descrip, filaActiva).Value = descrip_new
                precio_new = Math.Round((cantidad_new * grilla(vcol_punit, grilla.CurrentRow.Index).Value), inicioCentral.sys_cant_dec)
                grilla(vcol_ptotal, filaActiva).Value = precio_new
                ActualizoDatosEnPantalla()
            End If
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub bentrega_dom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bentrega_dom.Click
        EntregaDomicilio()
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub EntregaDomicilio()
        ' Switches between pickup at the origin and home delivery. Any other label is reset to
        ' vEntrega's current value.
        Select Case lentrega.Text
            Case "Retira en Origen"
                vEntrega.entrega_forma_venta = "Envio a Domicilio"
            Case "Envio a Domicilio"
                vEntrega.entrega_forma_venta = "Retira en Origen"
        End Select
        lentrega.Text = vEntrega.entrega_forma_venta
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub bAltaCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAltaCliente.Click
        Dim unCliente As Clientes_CLASS
        ' Tells the client form who opened it. An empty code after closing means no client was
        ' created.
        Clientes_ABM.vLlamadoPor = "ENTREGAS"
        Clientes_ABM.ShowDialog()

        If Clientes_ABM.tcod.Text = "" Then
            Clientes_ABM.Dispose()
            Exit Sub
        End If
        unCliente = New Clientes_CLASS(Clientes_ABM.tcod.Text)
        Clientes_ABM.Dispose()
        ' Only the destination combo is reloaded, so a new client can be chosen as destination.
        LlenoCombo_DESTINATARIOS_DES(cdes)
        tcod.Focus()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub tobs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tobs.LostFocus
        ' Keeps the note in vEntrega the same as the text box when it loses focus.
        vEntrega.Observacion = tobs.Text
    End Sub

    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub Cargar_Items_Entrega(ByVal unaVenta As Double, ByVal vOrigen As String, ByVal vFEntrega As String, ByVal vTipoVenta As String, ByVal vedito As Boolean, ByVal vDestin As String)
        ' The form is reset first, since that clears the combos and grid. Origin, destination,
        ' type and delivery mode are then set, and the rows are loaded.
        InicializoENTREGA()
        cori.Text = vOrigen
        cdes.Text = vDestin
        lventa.Text = vTipoVenta
        VERIFICO_TipoVenta()
        vEntrega.entrega_forma_venta = vFEntrega
        AgregoEnGrilla(unaVenta)
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub AgregoEnGrilla(ByVal unaVenta As Double)
        Dim cmd As OdbcCommand
        Dim sqls As String
        Dim oData As OdbcDataReader
        Dim vFilaGrilla As Integer = -1

        ' Reads the detail rows of the given sale number. Only the product columns are copied into
        ' the grid.
        sqls = "SELECT prod_id, prod_desc, prod_cant, prod_preciou, prod_iva_xcant, prod_preciou_sin_iva,prod_precos,prod_cod_alternativo,envio_web, clie_transport, fact_vendedor, fact_obs " + _
               "FROM view_ventas_detalle WHERE numero = ? "
        cmd = New OdbcCommand(sqls, CONN)
        AgregoParametro(cmd, CStr(unaVenta))

        ' The reader opens before the Try, and both paths inside the Try close it.
        oData = cmd.ExecuteReader
        Try
            While oData.Read

                Me.grilla.Rows.Add(1)
                vFilaGrilla = grilla.RowCount - 1
                Me.grilla(vcol_codigo, vFilaGrilla).Value = Convert.ToString(oData("prod_id"))
                Me.grilla(vcol_descrip, vFilaGrilla).Value = Convert.ToString(oData("prod_desc"))
                ' Quantity is stored as read, without the Integer conversion used by
                ' AgregoProductoEnGrilla.
                Me.grilla(vcol_cant, vFilaGrilla).Value = Convert.ToDouble(oData("prod_cant"))
                Me.grilla(vcol_punit, vFilaGrilla).Value = Convert.ToDouble(oData("prod_preciou"))
                ' Row total is worked out again as unit price times quantity, rounded to
                ' sys_cant_dec.
                Me.grilla(vcol_ptotal, vFilaGrilla).Value = Math.Round((Convert.ToDouble(oData("prod_preciou")) * Convert.ToDouble(oData("prod_cant"))), inicioCentral.sys_cant_dec)
                Me.grilla(vcol_costo, vFilaGrilla).Value = Convert.ToDouble(oData("prod_precos"))
                Me.grilla(vcol_codalt, vFilaGrilla).Value = Convert.ToString(oData("prod_cod_alternativo"))

                Me.grilla.FirstDisplayedScrollingRowIndex = grilla.RowCount - 1

            End While
            oData.Close()
            ' Totals and the origin lock are updated only after every row has loaded.
            ActualizoDatosEnPantalla()
        Catch ex As System.Exception
            oData.Close()
            MessageBox.Show("Se produjo el siguiente error:" & vbNewLine & ex.Message, vsistema_nombre)
        End Try
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub EliminarProductosMENU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarProductosMENU.Click
        If grilla.RowCount > 0 Then
            ' Removes the selected row and updates the totals again, which unlocks the origin once
            ' the grid is empty.
            grilla.Rows.Remove(grilla.CurrentRow)
            ActualizoDatosEnPantalla()
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub EditarPrecioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditarPrecioToolStripMenuItem.Click
        ModificoCantidadManualEnGrilla()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub tcod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcod.TextChanged

    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
End Class
