' Runs the sales-entry screen. On load it builds the item grid and the current sale, then responds
' to keys and buttons to look up products and clients, add or remove grid rows, and cycle the
' delivery mode and sale type. A product entered by code, or chosen in the product search dialog,
' passes through the same chain before AgregoGrilla writes the row: take the price from the active
' list, ask for a manual price if the product is flagged, apply the bulk-pack quantity, warn about
' critical stock, then check available stock. The methods share vventa, vlista_precio,
' vModoEliminacion and the tcod/tcan boxes, which hold the code and quantity of the item being
' entered. Grid cells are read and written by column index, so the column order set in
' InicializoGrilla is what the other methods depend on.
Imports System.Drawing.Printing

Partial Public Class VENTAS_ABM
    Inherits System.Windows.Forms.Form

#Region "CARGA DE PANTALLA"

    ''' <summary>
    ''' The order matters: the grid is built first, and vventa must exist before
    ''' InicializoDatosVenta reads its invoice number.
    ''' </summary>
    Private Sub VENTAS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InicializoGrilla()
        vventa = New VENTAS_Class(0)
        InicializoDatosVenta()

        ' Starts on price list 1, and the list label stays hidden, matching what
        ' ListaPrecioCliente does for list 1.
        vlista_precio = "1"
        llistas.Visible = False
        lcuenta.Text = ""
        lsaldo.Text = ""
        lmodo.Visible = True
        lmodo.Text = ""
        vModoEliminacion = False
        menuListaPrecios.Text = inicioCentral.ven_lista1

        ' 900000 ms is 15 minutes between ticks. The timer runs only while synchronisation is
        ' enabled in the configuration.
        If inicioCentral.com_sincroniza = 1 Then
            vTimer.Interval = 900000
            vTimer.Start()
        Else
            vTimer.Stop()
        End If

        ' Sets the help text for the configured sale type and copies that type into vventa.
        VERIFICO_TipoVenta()
    End Sub

    ''' <summary>
    ''' The only work done here is stopping the timer once synchronisation has been switched off
    ''' after the form loaded.
    ''' </summary>
    Private Sub vTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vTimer.Tick
        If inicioCentral.com_sincroniza = 0 Then
            vTimer.Stop()
            Return
        End If

    End Sub

    ''' <summary>
    ''' Reads vventa.factura_numero, so vventa must be assigned before this runs.
    ''' </summary>
    Private Sub InicializoDatosVenta()
        lfecha.Text = "Fecha: " & Format(Now, "dd/MM/yyyy").ToString
        lnumero.Text = "Ultimo Nro: " & vventa.factura_numero.ToString
        lresp.Text = "Responsable: " & vclass_login.DatosUsuario
    End Sub

    ''' <summary>
    ''' Resets the form for a new sale. vventa.inicializo clears the sale, then the client labels go
    ''' back to the "Consumidor Final" defaults and the delivery mode and sale type go back to their
    ''' configured values.
    ''' </summary>
    Private Sub InicializoVenta()
        InicializoDatosVenta()
        InicializoGrilla()
        vventa.inicializo()

        lclie_dir.Text = "Sin Datos"
        lclie_nom.Text = "Consumidor Final"
        lclie_tel.Text = "Sin Datos"
        lclie_cuit.Text = "Sin Datos"
        lsaldo.Text = ""
        lformapago.Text = "EFECTIVO"
        lcuenta.Text = ""
        lentrega.Text = inicioCentral.ven_entrega
        lventa.Text = inicioCentral.ven_tipo
        ' Must run after lventa is reset so that vventa.venta_tipo matches the label again.
        VERIFICO_TipoVenta()
        ActualizoDatosEnPantalla()
        lmodo.Text = ""
        vModoEliminacion = False
        tcan.Text = "1"
        tcod.Text = ""

        ' Resets the edit id to 0 together with the rest of the sale state.
        vVentaEDICION_ID = 0

        ' When the configuration does not keep the price list, the list is taken again from
        ' vventa.cliente_lista_precio. A value that matches no list leaves the current list in
        ' place.
        If inicioCentral.ven_conserva_lista = False Then
            ListaPrecioCliente()
        End If

        tcod.Focus()
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim miventa As VENTAS_Class = New VENTAS_Class(0)
    End Sub

#End Region

#Region "CAPTURA DE TECLAS PRESIONADAS"

    ''' <summary>
    ''' Each key is tested on its own. F12 and Ctrl+A both close the sale, Ctrl+P changes the price
    ''' list, and Ctrl+F advances the sale type and returns focus to the code box.
    ''' </summary>
    Private Sub CAPTURO_TECLAS_ESPECIALES_EN_FORMULARIO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'CAPUTRO TECLAS FUNCIONALIDADES--------------------------------------------------------------------------------------------------
        If e.KeyCode = Keys.F1 Then
            BuscoProducto()
        End If
        If e.KeyCode = Keys.F2 Then
            BuscoCliente()
        End If
        If e.KeyCode = Keys.F3 Then
            ModoEliminacion()
        End If
        If e.KeyCode = Keys.F4 Then
            AbrirRapidamenteGestion()
        End If
        If e.KeyCode = Keys.F5 Then
            EntregaDomicilio()
        End If
        If e.KeyCode = Keys.F6 Then
            MovimientosCaja()
        End If
        If e.KeyCode = Keys.F10 Then
            InicializoVentaConMensaje()
        End If
        If e.KeyCode = Keys.F11 Then
            FormasDePago()
        End If
        'APERTURA DE CAJA AL CIERRE SI SE DEFINE LA LIQUIDACION
        If e.KeyCode = Keys.F12 Then
            Cerrar_Venta_Completa()
        End If
        If e.KeyCode = Keys.A AndAlso e.Modifiers = Keys.Control Then
            Cerrar_Venta_Completa()
        End If
        If e.KeyCode = Keys.P AndAlso e.Modifiers = Keys.Control Then
            CambioListaPrecios()
        End If

        If e.KeyCode = Keys.F AndAlso e.Modifiers = Keys.Control Then
            TipoVenta()
            tcod.Focus()
        End If
    End Sub

#Region "MOVIMIENTOS DE CAJA"
    Private Sub Boton_MOVIMIENTO_CAJA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmovimiento_caja.Click
        MovimientosCaja()
    End Sub
    ''' <summary>
    ''' Opens the cash-movement dialog modally and disposes it once it closes, then puts focus back
    ''' in the code box so scanning can continue.
    ''' </summary>
    Private Sub MovimientosCaja()
        Dim frm As New Ventas_MOVIM_CAJA
        frm.ShowDialog()
        frm.Dispose()
        tcod.Focus()
    End Sub
#End Region


    ''' <summary>
    ''' Enter adds the product whose code is in tcod. The keys +, / and * adjust the quantity in
    ''' tcan, and each of them is marked handled so the character is not typed.
    ''' </summary>
    Private Sub CAPTURO_PRESION_TECLAS_EN_FORMULARIO(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim vunProd As Productos_CLASS
        Dim mbp_pago As New Productos_BUS_OBJ
        Dim mfacturacion_plazo As Boolean = False

        'RESTRICCION DE CARACTERES DE COMILLA SIMPLE EN ESTE FORMULARIO
        If e.KeyChar = "'" Then
            ' A single quote is swapped for an accent mark before it reaches any text box on this
            ' form.
            e.KeyChar = "´"
        End If

        If e.KeyChar = Chr(13) Then
            e.Handled = True

            ' An empty code is ignored, so pressing Enter on an empty box does nothing.
            If tcod.Text = "" Then Return
            vunProd = New Productos_CLASS(tcod.Text)
            VerificoListaPrecios(vunProd)
            VerificoPrecioManual(vunProd)
            ' This must run before the stock checks, because a bulk code can change tcan and both
            ' checks read tcan.
            VerificoCodigoBultos(vunProd)

            ' The critical-stock check only warns. VerificoALERTA_STOCK alone decides whether the
            ' row is added.
            Call VerificoALERTA_STOCK_CRITICO(vunProd)
            If VerificoALERTA_STOCK(vunProd) = True Then
                AgregoGrilla(vunProd)
            End If

            tcod.Text = ""
            tcan.Text = "1"
        End If
        If e.KeyChar = "+" Then
            e.Handled = True
            ' VB converts the text to a number before adding, so "3" becomes 4. This assumes tcan
            ' holds a number.
            tcan.Text = tcan.Text + 1
        End If
        If e.KeyChar = "/" Then
            ' Decrements only above 1, so 3 becomes 2 and 1 stays 1.
            If tcan.Text > 1 Then
                tcan.Text = IIf(tcan.Text > 1, tcan.Text - 1, 1)
            End If
            e.Handled = True
        End If
        If e.KeyChar = "*" Then
            e.Handled = True
            ' Adds 5 to the quantity, so 1 becomes 6.
            tcan.Text = tcan.Text + 5
        End If
    End Sub

#End Region

#Region "AGREGAR ITEM GRILLA"

    ''' <summary>
    ''' Copies the price of the active list into precio_utilizado. A list value other than "1", "2"
    ''' or "3" leaves precio_utilizado as it was.
    ''' </summary>
    Private Sub VerificoListaPrecios(ByVal unProd As Productos_CLASS)
        Select Case vlista_precio
            Case "1"
                unProd.precio_utilizado = unProd.precio1_producto
            Case "2"
                unProd.precio_utilizado = unProd.precio2_producto
            Case "3"
                unProd.precio_utilizado = unProd.precio3_producto
        End Select
    End Sub

    ''' <summary>
    ''' A manual-price product takes the amount typed in the popup, which replaces the list price
    ''' already set.
    ''' </summary>
    Private Sub VerificoPrecioManual(ByVal unProd As Productos_CLASS)
        If unProd.precio_manual = True Then
            Dim mipop As Ventas_PRE_Man = New Ventas_PRE_Man
            mipop.ShowDialog()
            unProd.precio_utilizado = mipop.RetornoCantidad

            mipop.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Scanning the pack code sets the quantity to the pack size. For example, a pack code with 12
    ''' units sets tcan to 12. With an empty code, as after a dialog search, the quantity is left
    ''' alone.
    ''' </summary>
    Private Sub VerificoCodigoBultos(ByVal unProd As Productos_CLASS)
        If tcod.Text = "" Then Return
        If unProd.codigo_bulto_producto = tcod.Text Then
            tcan.Text = unProd.cantidad_bulto_producto
        End If
    End Sub

    ''' <summary>
    ''' Only products with the alert flag are checked, and all others pass. The requested total is
    ''' tcan plus the quantity of that code already in grid column 2. Example: stock 5, 3 already in
    ''' the grid and tcan 3 gives 6, which is above 5, so the item is rejected with a message.
    ''' </summary>
    Private Function VerificoALERTA_STOCK(ByVal unProd As Productos_CLASS) As Boolean
        Dim vcant_en_grilla As Double = 0
        If unProd.alerta_producto = True Then
            vcant_en_grilla = Me.SumoColumna_Producto(2, unProd.codigo_producto)
            Dim vcant_resul As Double
            vcant_resul = tcan.Text + vcant_en_grilla
            ' A total of exactly zero is also rejected.
            If vcant_resul = 0 Then
                MsgBox("Alerta de Producto: No dispone de stock suficiente" & vbNewLine & vbNewLine & "Stock Actual: " & unProd.stock_actual_producto.ToString, MsgBoxStyle.Critical, vsistema_nombre)
                Return False
            End If
            If vcant_resul > unProd.stock_actual_producto Then
                MsgBox("Alerta de Producto: No dispone de stock suficiente" & vbNewLine & vbNewLine & "Stock Actual: " & unProd.stock_actual_producto.ToString, MsgBoxStyle.Critical, vsistema_nombre)
                Return False
            End If
            Return True
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A critical level of 0 turns this warning off. The balloon fires while the stock left after
    ''' the grid quantity plus tcan is at or below the critical level; for example stock 10,
    ''' critical 5, grid 2 and tcan 3 leaves 5, which is not above 5, so it warns.
    ''' </summary>
    Private Sub VerificoALERTA_STOCK_CRITICO(ByVal unProd As Productos_CLASS)
        Dim vcant_en_grilla As Double = 0

        If unProd.stock_critico_producto = 0 Then Exit Sub

        vcant_en_grilla = unProd.stock_actual_producto - (Me.SumoColumna_Producto(2, unProd.codigo_producto) + tcan.Text)

        If unProd.stock_critico_producto >= vcant_en_grilla Then
            ' The balloon is shown through the NotifyIcon for 10 seconds. The icon has to be made
            ' visible first or no balloon appears.
            NotStockCrit.Icon = System.Drawing.SystemIcons.Exclamation
            NotStockCrit.BalloonTipTitle = "Alerta de Stock Critico"
            NotStockCrit.BalloonTipText = "El Stock Critico del Producto: " + unProd.descrip_producto + vbNewLine + vbNewLine + " Se encuentra por debajo del Stock Configurado "
            NotStockCrit.BalloonTipIcon = ToolTipIcon.Warning
            NotStockCrit.Visible = True
            NotStockCrit.ShowBalloonTip(10000)
        End If
    End Sub

    ''' <summary>
    ''' A row index of -1 means the code is not in the grid, so nothing is removed. If the row holds
    ''' more than the amount asked, the amount is subtracted (5 minus 2 leaves 3). Otherwise the
    ''' whole row is removed (5 minus 5 or more).
    ''' </summary>
    Private Sub ElimitoItem(ByVal unaFila As Integer, ByVal unaCant As Double)
        If unaFila = -1 Then Return
        If Me.grilla.Item(2, unaFila).Value > unaCant Then
            Me.grilla.Item(2, unaFila).Value = CInt(Me.grilla.Item(2, unaFila).Value) - CInt(unaCant)
        Else
            Me.grilla.Rows.Remove(Me.grilla.Rows(unaFila))
        End If
        ' ModoEliminacion is called after every removal, whether a quantity was subtracted or the
        ' row was dropped.
        ModoEliminacion()
    End Sub

    ''' <summary>
    ''' Reprices every row from the active list, looking up the price and IVA by the code in column
    ''' 0 and keeping each row's quantity. Column 4 is unit price times quantity, rounded to
    ''' sys_cant_dec decimals.
    ''' </summary>
    Private Sub ActualizoListaPreciosEnGrilla()
        Dim fila As Integer = 0
        Dim valor As Double = 0
        Dim iva As Double = 0

        Try
            For fila = 0 To grilla.Rows.Count - 1
                valor = Producto_PRECIO_SEGUN_LISTA(grilla.Item(0, fila).Value, vlista_precio)
                iva = Producto_IVA(grilla.Item(0, fila).Value)

                grilla.Item(3, fila).Value = Math.Round(valor, inicioCentral.sys_cant_dec)
                grilla.Item(4, fila).Value = Math.Round(valor * CInt(grilla.Item(2, fila).Value), inicioCentral.sys_cant_dec)
                'GUARDA SIN DESCONTAR EL IVA
                grilla.Item(5, fila).Value = CalculoIVA_Producto(grilla.Item(4, fila).Value, iva)
                'GUARDA DESCONTANDO EL IVA
                grilla.Item(6, fila).Value = valor - CalculoIVA_Producto(grilla.Item(3, fila).Value, iva)
            Next
        Catch ex As Exception
            ' An error ends the loop. Rows processed before it keep their new prices, and the
            ' remaining rows keep their old ones.
            MsgBox("Se produjo el siguiente error: " & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
        End Try
    End Sub

    Private Sub AgregoGrilla(ByVal unProd As Productos_CLASS)
        Dim fila As Integer = -1
        Dim i As Integer

        ' An empty description is how a code that matched no product shows up, so nothing is
        ' added.
        If unProd.descrip_producto = "" Then
            MsgBox("El codigo de Producto ingresado NO EXISTE. Ingrese un Codigo de Producto válido", MsgBoxStyle.Critical, "ATENCION")
            Return
        End If

        ' When the code appears more than once, the last matching row is the one kept. This row is
        ' used only by deletion mode.
        For i = 0 To Me.grilla.Rows.Count - 1
            If unProd.codigo_producto = Me.grilla.Item(0, i).Value Then
                fila = i
            End If
        Next

        If vModoEliminacion = True Then
            ElimitoItem(fila, tcan.Text)
            Exit Sub
        End If

        ' Outside deletion mode the search result is discarded, so each entry adds a new row even
        ' when the code is already in the grid.
        fila = -1

        If fila = -1 Then
            Me.grilla.Rows.Add(1)
            fila = Me.grilla.RowCount - 1
        End If

        grilla.Item(0, fila).Value = unProd.codigo_producto
        grilla.Item(1, fila).Value = unProd.descrip_producto
        ' The new row's quantity cell is empty, which CInt turns into 0, so the row ends up with
        ' tcan converted by CInt to a whole number.
        grilla.Item(2, fila).Value = CInt(grilla.Item(2, fila).Value) + CInt(tcan.Text)
        grilla.Item(3, fila).Value = Math.Round(unProd.precio_utilizado, inicioCentral.sys_cant_dec)
        grilla.Item(4, fila).Value = Math.Round(unProd.precio_utilizado * CInt(grilla.Item(2, fila).Value), inicioCentral.sys_cant_dec)
        'GUARDA SIN DESCONTAR EL IVA
        grilla.Item(5, fila).Value = CalculoIVA_Producto(grilla.Item(4, fila).Value, unProd.iva_valor_producto)
        'GUARDA DESCONTANDO EL IVA
        grilla.Item(6, fila).Value = unProd.precio_utilizado - CalculoIVA_Producto(grilla.Item(3, fila).Value, unProd.iva_valor_producto)
        grilla.Item(7, fila).Value = unProd.precosto_producto
        grilla.Item(8, fila).Value = unProd.codigo_alternativo_producto
        grilla.Item(9, fila).Value = unProd.envio_web

        ' Scrolls so the row just added is visible.
        Me.grilla.FirstDisplayedScrollingRowIndex = Me.grilla.RowCount - 1
        ActualizoDatosEnPantalla()
    End Sub

    ''' <summary>
    ''' Clears rows and columns and rebuilds the ten columns in a fixed order. AgregoGrilla,
    ''' ElimitoItem and ActualizoListaPreciosEnGrilla all address these columns by index.
    ''' </summary>
    Private Sub InicializoGrilla()
        Dim vestilo_alternado As New DataGridViewCellStyle

        grilla.Font = New Font("Arial ", 12, FontStyle.Regular)
        'Aplico estilos
        grilla.Rows.Clear()
        grilla.Columns.Clear()

        grilla.Columns.Add("Codigo", "Codigo")
        grilla.Columns.Add("Producto", "Producto")
        grilla.Columns.Add("Cant", "Cant")
        grilla.Columns.Add("P. Unit", "P. Unit")
        grilla.Columns.Add("P. Total", "P. Total")
        grilla.Columns.Add("Iva Unit", "Iva Unit")
        grilla.Columns.Add("PreSIVA", "PreSIVA")
        grilla.Columns.Add("PreCosto", "PreCosto")
        grilla.Columns.Add("CodAlt", "CodAlt")
        grilla.Columns.Add("EnvioWEB", "EnvioWEB")

        vestilo_alternado.BackColor = Color.AliceBlue
        grilla.AlternatingRowsDefaultCellStyle = vestilo_alternado

        grilla.Columns.Item(0).Width = 160
        grilla.Columns.Item(0).ReadOnly = True
        grilla.Columns.Item(1).Width = 420
        grilla.Columns.Item(1).ReadOnly = True
        grilla.Columns.Item(2).Width = 80
        grilla.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns.Item(2).ReadOnly = True
        grilla.Columns.Item(3).Width = 100
        grilla.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns.Item(3).ReadOnly = True
        grilla.Columns.Item(4).Width = 100
        grilla.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grilla.Columns.Item(4).ReadOnly = True

        ' Columns 5 to 9 are hidden. They hold the IVA, the price without IVA, the cost, the
        ' alternate code and the web flag for each row.
        grilla.Columns.Item(5).Visible = False
        grilla.Columns.Item(6).Visible = False
        grilla.Columns.Item(7).Visible = False
        grilla.Columns.Item(8).Visible = False

        grilla.Columns.Item(9).Visible = False
    End Sub

#End Region

#Region "SELECCION DE PRODUCTO"

    ''' <summary>
    ''' Clicking the grid hands focus straight back to the code box so scanning is not interrupted.
    ''' </summary>
    Private Sub grilla_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grilla.MouseClick
        tcod.Focus()
    End Sub

    ''' <summary>
    ''' Opens the product search, which is passed a 50-row limit. The chosen product then goes
    ''' through the same price and stock chain as a code typed with Enter.
    ''' </summary>
    Private Sub BuscoProducto()
        Dim vunProd As New Productos_BUS_OBJ
        Dim qrodu As Productos_CLASS

        vunProd.vLlamado_por = "Ventas"
        vunProd.vlimite = " limit 50 "
        vunProd.ShowDialog()

        ' The product is built from the dialog's return value even when nothing was chosen. The
        ' selection check right after it decides whether that product is used.
        qrodu = New Productos_CLASS(vunProd.RetornoProducto)
        vunProd.Dispose()
        If vunProd.vseleccion = False Then Exit Sub

        VerificoListaPrecios(qrodu)
        VerificoPrecioManual(qrodu)
        VerificoCodigoBultos(qrodu)

        Call VerificoALERTA_STOCK_CRITICO(qrodu)
        If VerificoALERTA_STOCK(qrodu) = True Then
            AgregoGrilla(qrodu)
        End If

        tcod.Text = ""
        tcan.Text = "1"
    End Sub

    ''' <summary>
    ''' Public entry for adding a product by id. It applies the price list, manual price and pack
    ''' checks but neither stock check, then resets the code and quantity boxes.
    ''' </summary>
    Public Sub BuscoProducto_EXTERNO(ByVal unProdID As String)
        Dim qrodu As Productos_CLASS

        qrodu = New Productos_CLASS(unProdID)

        VerificoListaPrecios(qrodu)
        VerificoPrecioManual(qrodu)
        VerificoCodigoBultos(qrodu)
        AgregoGrilla(qrodu)
        tcod.Text = ""
        tcan.Text = "1"
    End Sub

#End Region

#Region " SELECCION DE CLIENTE "

    ''' <summary>
    ''' Cancelling the client search puts the labels back to "Consumidor Final". The client fields
    ''' already stored in vventa are not cleared here.
    ''' </summary>
    Private Sub BuscoCliente()

        Dim vunClie As New Clientes_BUS
        Dim qunClie As Clientes_CLASS

        vunClie.vedicion_cliente = False
        vunClie.ShowDialog()

        qunClie = New Clientes_CLASS(vunClie.RetornoProducto())
        vunClie.Dispose()

        If vunClie.vseleccion = False Then
            lclie_dir.Text = "Sin Datos"
            lclie_nom.Text = "Consumidor Final"
            lclie_tel.Text = "Sin Datos"
            lclie_cuit.Text = "Sin Datos"
            lsaldo.Text = ""
            Exit Sub
        End If
        AgregoCliente(qunClie)

    End Sub

    ''' <summary>
    ''' Copies the client's data into vventa and the labels. The salesperson is replaced only when
    ''' the client has one.
    ''' </summary>
    Private Sub AgregoCliente(ByVal unClie As Clientes_CLASS)
        vventa.cliente_desc_venta = unClie.nombre_cliente
        vventa.cliente_id_venta = unClie.codigo_cliente
        vventa.cliente_dir_venta = unClie.direccion_cliente
        vventa.cliente_tel_venta = unClie.telefono_cliente
        vventa.cliente_loc_venta = unClie.direccion_localidad
        vventa.cliente_iva_venta = unClie.cliente_iva
        vventa.Transporte = unClie.cliente_transporte
        vventa.cliente_tel_venta2 = unClie.telefono2_cliente
        If unClie.cliente_vendedor <> "" Then
            vventa.Vendedor = unClie.cliente_vendedor
        End If

        vventa.cliente_lista_precio = unClie.cliente_lista_precio
        vventa.cliente_cuit = unClie.cliente_cuit
        vventa.cliente_tipo_doc = unClie.cliente_tipo_doc
        lclie_nom.Text = vventa.cliente_desc_venta
        lclie_dir.Text = vventa.cliente_dir_venta
        lclie_tel.Text = vventa.cliente_tel_venta
        lclie_cuit.Text = vventa.cliente_cuit

        ' A zero balance leaves the label blank. Otherwise the balance is shown rounded to
        ' sys_cant_dec decimals. A blocked current account overrides either text.
        If unClie.saldo_cliente = 0 Then
            lsaldo.Text = ""
        Else
            lsaldo.Text = "CtaCte $" + Math.Round(unClie.saldo_cliente, inicioCentral.sys_cant_dec).ToString
        End If

        If unClie.habilitado_cta_cte = False Then
            lsaldo.Text = "Cta Cte Bloqueada"
        End If

        ' Makes the active price list follow the client's list. Rows already in the grid keep
        ' their prices.
        ListaPrecioCliente()
    End Sub

    ''' <summary>
    ''' Maps the client's list name to vlista_precio and updates the menu caption. The extra label
    ''' appears only for lists 2 and 3, and any other name leaves the current list unchanged.
    ''' </summary>
    Private Sub ListaPrecioCliente()
        Select Case vventa.cliente_lista_precio
            Case "Lista 1"
                vlista_precio = "1"
                menuListaPrecios.Text = inicioCentral.ven_lista1
                llistas.Visible = False
                Exit Sub
            Case "Lista 2"
                vlista_precio = "2"
                menuListaPrecios.Text = inicioCentral.ven_lista2
                llistas.Visible = True
                llistas.Text = inicioCentral.ven_lista2
                Exit Sub
            Case "Lista 3"
                vlista_precio = "3"
                llistas.Visible = True
                llistas.Text = inicioCentral.ven_lista3
                menuListaPrecios.Text = inicioCentral.ven_lista3
                Exit Sub
        End Select

    End Sub

#End Region

#Region "ENTREGA DOMICILIO-TIPO VENTA"

    Private Sub bproducto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bproducto.Click
        BuscoProducto()
        tcod.Focus()
    End Sub

    Private Sub bcliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcliente.Click
        BuscoCliente()
        tcod.Focus()
    End Sub

    Private Sub bentrega_domicilio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bentrega_dom.Click
        EntregaDomicilio()
        tcod.Focus()
    End Sub


    ''' <summary>
    ''' Toggles between the two delivery modes. For any other label text the label is overwritten
    ''' with vventa's current value.
    ''' </summary>
    Private Sub EntregaDomicilio()

        Select Case lentrega.Text
            Case "Retira en Comercio"
                vventa.entrega_forma_venta = "Envio a Domicilio"
            Case "Envio a Domicilio"
                vventa.entrega_forma_venta = "Retira en Comercio"
        End Select
        lentrega.Text = vventa.entrega_forma_venta
    End Sub

    ''' <summary>
    ''' Advances the sale type in a cycle: PEDIDO (X), then PRESUPUESTO, then FACTURA A, then
    ''' FACTURA B, and back to PEDIDO (X). The help text describes the new type. Unrecognised label
    ''' text leaves vventa unchanged and copies its type to the label.
    ''' </summary>
    Private Sub TipoVenta()

        Select Case lventa.Text
            Case "PEDIDO (X)"
                vventa.venta_tipo = "PRESUPUESTO"
                lventa_help.Text = "No altera stock"
            Case "PRESUPUESTO"
                vventa.venta_tipo = "FACTURA A"
                lventa_help.Text = "Impresion sobre factura preimpresa A"
            Case "FACTURA A"
                vventa.venta_tipo = "FACTURA B"
                lventa_help.Text = "Impresion sobre factura preimpresa B"
            Case "FACTURA B"
                vventa.venta_tipo = "PEDIDO (X)"
                lventa_help.Text = "Genera remito y altera stock"
        End Select

        lventa.Text = vventa.venta_tipo
    End Sub

    ''' <summary>
    ''' Unlike TipoVenta, this keeps the current type and only sets its help text. It then copies
    ''' the label into vventa, so the label decides the sale type.
    ''' </summary>
    Private Sub VERIFICO_TipoVenta() 'Este se usa cuando se carga el formulario

        Select Case lventa.Text
            Case "PEDIDO (X)"
                lventa_help.Text = "Genera remito y altera stock"
            Case "PRESUPUESTO"
                lventa_help.Text = "No altera stock"
            Case "FACTURA A"
                lventa_help.Text = "Impresion sobre factura preimpresa A"
            Case "FACTURA B"
                lventa_help.Text = "Impresion sobre factura preimpresa B"
        End Select

        vventa.venta_tipo = lventa.Text
    End Sub

#End Region

End Class
