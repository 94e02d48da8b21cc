' Menu and button handlers for the sales form: they cycle the price list, toggle the elimination
' and return modes through the quantity box and mode label, load a saved sale's detail rows into
' the grid, and open modal dialogs that change the customer, seller, carrier, observation or
' quantity held in vventa. Changes to grid rows or prices finish by calling
' ActualizoDatosEnPantalla so the totals on screen are recomputed. Each dialog is created or
' shown, read after ShowDialog returns, and then disposed.
Imports Microsoft.Data.Odbc
Partial Public Class VENTAS_ABM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cycles the price list 1 → 2 → 3 → 1. The llistas label is shown only for lists 2 and 3. Any
    ''' other value of vlista_precio leaves the list unchanged.
    ''' </summary>
    Private Sub CambioListaPrecios()
        Select Case vlista_precio
            Case "1"
                vlista_precio = "2"
                menuListaPrecios.Text = inicioCentral.ven_lista2
                llistas.Visible = True
                llistas.Text = inicioCentral.ven_lista2
            Case "2"
                vlista_precio = "3"
                menuListaPrecios.Text = inicioCentral.ven_lista3
                llistas.Visible = True
                llistas.Text = inicioCentral.ven_lista3
            Case "3"
                vlista_precio = "1"
                menuListaPrecios.Text = inicioCentral.ven_lista1
                llistas.Visible = False
        End Select


        ' Grid prices and totals are recalculated only when inicioCentral.ven_act_pre is set.
        ' Otherwise the new list applies only to later items.
        If inicioCentral.ven_act_pre = True Then
            ActualizoListaPreciosEnGrilla()
            ActualizoDatosEnPantalla()
        End If

    End Sub
    Private Sub menuListaPrecios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuListaPrecios.Click
        CambioListaPrecios()
    End Sub

    Private Sub menuDevolucion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDevolucion.Click
        Configuracion_de_Modos("Devolucion")
    End Sub
    ''' <summary>
    ''' The modes share the tcan quantity box and the lmodo label. Entering elimination mode forces
    ''' the quantity to 1. Leaving it clears the label but keeps the quantity.
    ''' </summary>
    Private Sub Configuracion_de_Modos(ByVal unTipo As String)
        Select Case unTipo
            Case "EliminacionINI"
                lmodo.Text = "Modo Eliminacion"
                tcan.Text = "1"
                vModoEliminacion = True
            Case "EliminacionFIN"
                lmodo.Text = ""
                vModoEliminacion = False
            Case "Devolucion" 'como cada vez que doy clic se ejecuta, no puedo decir reemplazo valor por 1 ya que lo pongo en 1 / la primera vez !! solo inicializo
                ' Devolucion is a toggle keyed on the label text. The first click negates the
                ' current quantity (3 becomes -3) and turns off elimination mode. The next click
                ' resets the quantity to 1. Because elimination mode overwrites the label, a later
                ' Devolucion click negates the quantity again.
                If lmodo.Text <> "Modo Devolucion" Then
                    tcan.Text = CDbl(tcan.Text) * -1
                    vModoEliminacion = False
                    lmodo.Text = "Modo Devolucion"
                Else
                    lmodo.Text = ""
                    tcan.Text = "1"
                End If
        End Select

    End Sub
    Private Sub menuTipoVenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuTipoVenta.Click
        TipoVenta()
        tcod.Focus()
    End Sub
    ''' <summary>
    ''' Loads an existing sale into the form. The sale number is kept as vVentaEDICION_ID only when
    ''' editing; otherwise it is set to 0. The customer and sale type are set before the detail rows
    ''' are added.
    ''' </summary>
    Public Sub Cargar_Items_Venta(ByVal unaVenta As Double, ByVal vClie As String, ByVal vFEntrega As String, ByVal vTipoVenta As String,  ByVal vedito As Boolean)
        'luego edito o no edito..asigno qye va ha ser la ultima que se yingreso a la grilla para editar
        InicializoVenta()
        If vedito = True Then
            vVentaEDICION_ID = unaVenta
        Else
            vVentaEDICION_ID = 0
        End If

        Dim unCliente As Clientes_CLASS
        unCliente = New Clientes_CLASS(vClie)
        AgregoCliente(unCliente)
        lventa.Text = vTipoVenta
        VERIFICO_TipoVenta()

        vventa.entrega_forma_venta = vFEntrega
        AgregoEnGrilla(unaVenta)
    End Sub
    ''' <summary>
    ''' Reads the sale's detail rows through a parameterized query on the sale number, passed as a
    ''' string. Each row is appended to the end of the grid.
    ''' </summary>
    Private Sub AgregoEnGrilla(ByVal unaVenta As Double)
        Dim M_DBCOMANDO_venta_detalle As OdbcCommand
        Dim M_DBLECTOR_venta_detalle As OdbcDataReader
        Dim M_DBSQL_venta_detalle As String
        Dim UltimaFila As Integer
        UltimaFila = -1
        M_DBSQL_venta_detalle = "SELECT prod_id, prod_desc, prod_cant, prod_preciou, prod_iva_xcant, prod_preciou_sin_iva,prod_precos,prod_cod_alternativo,envio_web, clie_transport, fact_vendedor, fact_obs FROM view_ventas_detalle WHERE numero = ? "
        M_DBCOMANDO_venta_detalle = New OdbcCommand(M_DBSQL_venta_detalle, CONN)
        M_DBCOMANDO_venta_detalle.Parameters.Add(New OdbcParameter("numero", CStr(unaVenta)))
        M_DBLECTOR_venta_detalle = M_DBCOMANDO_venta_detalle.ExecuteReader()
        Try
            Do While M_DBLECTOR_venta_detalle.Read()
                grilla.Rows.Add(1)
                UltimaFila = grilla.RowCount - 1
                grilla.Item(0, UltimaFila).Value = Convert.ToString(M_DBLECTOR_venta_detalle("prod_id"))
                grilla.Item(1, UltimaFila).Value = Convert.ToString(M_DBLECTOR_venta_detalle("prod_desc"))
                grilla.Item(2, UltimaFila).Value = Convert.ToDouble(M_DBLECTOR_venta_detalle("prod_cant"))
                grilla.Item(3, UltimaFila).Value = Convert.ToDouble(M_DBLECTOR_venta_detalle("prod_preciou"))
                ' Column 4 is the line total, quantity times unit price, for example 2 × 150 =
                ' 300. It is computed from the cells just filled, not read from the view.
                grilla.Item(4, UltimaFila).Value = grilla.Item(2, UltimaFila).Value * grilla.Item(3, UltimaFila).Value
                grilla.Item(5, UltimaFila).Value = Convert.ToDouble(M_DBLECTOR_venta_detalle("prod_iva_xcant"))
                grilla.Item(6, UltimaFila).Value = Convert.ToDouble(M_DBLECTOR_venta_detalle("prod_preciou_sin_iva"))
                grilla.Item(7, UltimaFila).Value = Convert.ToDouble(M_DBLECTOR_venta_detalle("prod_precos"))
                grilla.Item(8, UltimaFila).Value = Convert.ToString(M_DBLECTOR_venta_detalle("prod_cod_alternativo"))
                grilla.Item(9, UltimaFila).Value = Convert.ToString(M_DBLECTOR_venta_detalle("envio_web"))
                ' Keeps the newest row visible while rows are being loaded.
                grilla.FirstDisplayedScrollingRowIndex = grilla.RowCount - 1

                ' These header values are overwritten on every row, so the values from the last
                ' row read are the ones kept.
                vventa.Transporte = Convert.ToString(M_DBLECTOR_venta_detalle("clie_transport"))
                vventa.Vendedor = Convert.ToString(M_DBLECTOR_venta_detalle("fact_vendedor"))
                vventa.Observacion = Convert.ToString(M_DBLECTOR_venta_detalle("fact_obs"))
            Loop
            M_DBLECTOR_venta_detalle.Close()
            ActualizoDatosEnPantalla()
        Catch ex As Exception
            M_DBLECTOR_venta_detalle.Close()
            MessageBox.Show("Se produjo el siguiente error:" & vbCrLf & ex.Message, vsistema_nombre)
        End Try
    End Sub
    ''' <summary>
    ''' Strips hyphens and requires exactly 11 numeric characters. Each digit is multiplied by the
    ''' weights 5,4,3,2,7,6,5,4,3,2,1, and the sum must be a multiple of 11. For example,
    ''' "10-00000000-6" gives 1×5 + 6×1 = 11 and passes, while "10000000005" gives 10 and fails.
    ''' </summary>
    Private Function mkf_validacuit(ByVal mk_p_nro As String) As Boolean
        Dim mk_v_val As Integer
        mk_p_nro = mk_p_nro.Replace("-", "")
        If IsNumeric(mk_p_nro) = True Then
            If mk_p_nro.Length <> 11 Then
                mkf_validacuit = False
            Else
                mk_v_val = 0
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(0, 1)) * 5)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(1, 1)) * 4)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(2, 1)) * 3)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(3, 1)) * 2)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(4, 1)) * 7)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(5, 1)) * 6)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(6, 1)) * 5)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(7, 1)) * 4)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(8, 1)) * 3)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(9, 1)) * 2)
                mk_v_val = mk_v_val + (CInt(mk_p_nro.Substring(10, 1)) * 1)
                ' The quotient equals its rounded value only when the sum divides evenly by 11.
                If Math.Round(mk_v_val / 11, 0) = (mk_v_val / 11) Then
                    mkf_validacuit = True
                Else
                    mkf_validacuit = False
                End If
            End If
        Else
            mkf_validacuit = False
        End If

    End Function
    Private Sub EliminarProductosMENU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarProductosMENU.Click
        If grilla.RowCount > 0 Then
            ' Removes the row holding the current cell, then recomputes the totals.
            grilla.Rows.Remove(grilla.CurrentRow)
            ActualizoDatosEnPantalla()
        End If
    End Sub

    Private Sub AgregarProductoMENU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarProductoMENU.Click
        BuscoProducto()
        tcod.Focus()
    End Sub

    ''' <summary>
    ''' Opens the customer dialog modally in sales mode. Its code box is read after the dialog
    ''' closes, so the form must be disposed only afterwards.
    ''' </summary>
    Private Sub bAltaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAltaCliente.Click
        Clientes_ABM.vLlamadoPor = "VENTAS"
        Clientes_ABM.ShowDialog()

        ' An empty code means no customer is left selected, so the screen falls back to the
        ' default customer.
        If Clientes_ABM.tcod.Text = "" Then 'lo anulo
            'elimina solo si dio de baja al cliente, sargado desde este mismo AM..
            InicalizoDatosCLientePantalla()

            Clientes_ABM.Dispose()
            Exit Sub
        End If
        Dim vClien As Clientes_CLASS
        vClien = New Clientes_CLASS(Clientes_ABM.tcod.Text)
        Clientes_ABM.Dispose()
        AgregoCliente(vClien)
    End Sub
    ''' <summary>
    ''' Default customer: the name "Consumidor Final", placeholder address, phone and tax-id labels,
    ''' and id 0.
    ''' </summary>
    Private Sub InicalizoDatosCLientePantalla()
        vventa.cliente_desc_venta = "Consumidor Final"
        lclie_nom.Text = vventa.cliente_desc_venta
        lclie_dir.Text = "Sin Datos"
        lclie_tel.Text = "Sin Datos"
        lclie_cuit.Text = "Sin Datos"
        vventa.cliente_id_venta = 0
    End Sub
    Private Sub ModoEliminacion()
        If vModoEliminacion = True Then
            Configuracion_de_Modos("EliminacionFIN")
        Else
            Configuracion_de_Modos("EliminacionINI")
        End If

    End Sub

    Private Sub menuModoEliminacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuModoEliminacion.Click
        ModoEliminacion()
    End Sub
    ''' <summary>
    ''' Only users with permission level 1 or 2 can do this. The management form is shown before the
    ''' last sale is selected in it, and then it receives focus.
    ''' </summary>
    Private Sub AbrirRapidamenteGestion()
        'METODO PARA SER LLAMADO DESDE EL GESTION...Y DIRECTAMENTE VER LA ULTIMA..
        If vclass_login.PermisosUsuario = 1 Or vclass_login.PermisosUsuario = 2 Then 'su mision es AGEGAR QUITAR VEDNEDOR O TRNASNPORTE AL ULTIMO QUE REDEALIZO ESTE U OTRO USUARIO
            Dim UltimaVenta As Double
            UltimaVenta = Recupero_ULTIMA_VENTA()
            Ventas_GESTION.Show()
            Ventas_GESTION.SeleccionoVentaRemotamente(UltimaVenta)

            Ventas_GESTION.Focus()
        End If
    End Sub

    Private Sub bGestion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGestion.Click
        AbrirRapidamenteGestion()
    End Sub

    ''' <summary>
    ''' Prefills the dialog with the current observation and stores whatever text remains when it
    ''' closes, including an empty text.
    ''' </summary>
    Private Sub bObservacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuObservaciones.Click
        Dim viene As String
        Dim vobs As Ventas_GESTION_OBS
        vobs = New Ventas_GESTION_OBS
        vobs.tobs.Text = vventa.Observacion
        vobs.ShowDialog()
        viene = vobs.tobs.Text
        vventa.Observacion = viene
        vobs.Dispose()

    End Sub

    Private Sub menuVendedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuVendedor.Click
        Dim oviene As Ventas_GESTION_VEND
        oviene = New Ventas_GESTION_VEND
        Dim CualV As String
        oviene.LlenarCombos(vventa.Vendedor)
        oviene.ShowDialog()
        ' An empty return keeps the current seller.
        CualV = oviene.RetornoVendedor()
        If CualV <> "" Then
            vventa.Vendedor = CualV
        End If
        oviene.Dispose()


    End Sub

    Private Sub menuCantidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuCantidad.Click
        Dim otra As Ventas_Cant_Man
        otra = New Ventas_Cant_Man
        otra.ShowDialog()
        ' The Double returned is written into tcan as text. A non-numeric entry in the dialog
        ' yields 0.
        tcan.Text = otra.RetornoCantidad()
        otra.Dispose()
    End Sub

    Private Sub CambiarTransportistaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarTransportistaToolStripMenuItem.Click
        Dim oviene As Ventas_GESTION_TRANSP
        Dim CualT As String = ""
        oviene = New Ventas_GESTION_TRANSP
        oviene.LlenarCombos(vventa.Transporte)
        oviene.ShowDialog()
        ' An empty return keeps the current carrier.
        CualT = oviene.RetornoTransportista()
        If CualT <> "" Then
            vventa.Transporte = CualT
        End If
        oviene.Dispose()
    End Sub

    Private Sub tcod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcod.TextChanged

    End Sub

    Private Sub tcan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcan.Click

    End Sub

    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub
End Class
