''' <summary>
''' Shows a dialog where the user picks an invoice type, an invoice date and a page to print, then
''' reports the choices through properties after it closes. The constructor and the invoice-type
''' selection handler both work out a page count from the number of grid items and the per-page
''' limit for "FACTURA A" or "FACTURA B", then refill the page combo with it. The cancel flag starts
''' True, and only the Apply menu or the Return key clear it, so callers should check Cancelado
''' before reading the selections.
''' </summary>
Public Class Ventas_GESTION_FAC
    Dim vVenta_id As Double
    Dim vTipoFact As String
    ''' <summary>
    ''' Set True in the constructor, so closing the window in any way other than Apply or Return
    ''' reads as cancelled.
    ''' </summary>
    Dim vCancelado As Boolean 'cancelado porque presiono el ESC
    Dim vCantPaginas As Integer
    ''' <summary>
    ''' Kept so that cfac_SelectedIndexChanged can recompute the page count when the invoice type
    ''' changes.
    ''' </summary>
    Dim vCantItemGrilla As Integer

    Sub New(Optional ByVal unEstado As String = "", Optional ByVal unaFecha As String = "", Optional ByVal cantItemsGrilla As Integer = 0)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        vCancelado = True

        ' Add any initialization after the InitializeComponent() call.
        vTipoFact = unEstado
        ' An empty string leaves the picker's default date; any other text must be accepted by
        ' Convert.ToDateTime, or the constructor throws.
        If unaFecha <> "" Then tfec.Value = Convert.ToDateTime(unaFecha)

        vCantItemGrilla = cantItemsGrilla
        Dim cantHojas As Double = 0

        ' If neither type matches, or its per-page setting is zero, cantHojas stays 0 and the page
        ' combo is filled for zero pages.
        If (cfac.Text = "FACTURA B" And inicioCentral.sys_can_item_fb <> 0) Then
            cantHojas = vCantItemGrilla / inicioCentral.sys_can_item_fb
            cantHojas += IIf(vCantItemGrilla Mod inicioCentral.sys_can_item_fb > 0, 1, 0)
        End If
        If (cfac.Text = "FACTURA A" And inicioCentral.sys_can_item_fa <> 0) Then
            cantHojas = vCantItemGrilla / inicioCentral.sys_can_item_fa
            cantHojas += IIf(vCantItemGrilla Mod inicioCentral.sys_can_item_fa > 0, 1, 0)
        End If

        vCantPaginas = CInt(cantHojas)

        ' cfac's item list comes from LlenoCombo_FACTURAS, which receives the requested state.
        LlenoCombo_FACTURAS(cfac, unEstado)
        LlenoCombo_Paginas(cpag, vCantPaginas)

    End Sub

    Private Sub menuAplicar_Click(sender As Object, e As System.EventArgs) Handles menuAplicar.Click
        vCancelado = False
        Me.Close()
    End Sub

    Private Sub cest_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cfac.KeyPress
        ' Setting Handled stops the Escape key from being processed further; Escape and Return
        ' both close the form and differ only in the cancel flag.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then e.Handled = True : vCancelado = True : Me.Close()
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then vCancelado = False : Me.Close()
    End Sub

    Public Property Numero_de_Venta() As Double
        Get
            Return vVenta_id
        End Get
        Set(ByVal Value As Double)
            vVenta_id = Value
        End Set
    End Property

    Public Property Tipo_de_Factura() As String
        Get
            Return vTipoFact
        End Get
        Set(ByVal Value As String)
            vTipoFact = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the live combo text, while Tipo_de_Factura returns the value given to the constructor.
    ''' </summary>
    Public Property Tipo_de_Factura_Seleccionado() As String
        Get
            Return cfac.Text
        End Get
        Set(ByVal Value As String)
            cfac.Text = Value
        End Set
    End Property

    Public Property Cancelado() As Boolean
        Get
            Return vCancelado
        End Get
        Set(ByVal Value As Boolean)
            vCancelado = Value
        End Set
    End Property

    Public Property Fecha_Factura_Seleccionado() As DateTime
        Get
            Return tfec.Value
        End Get
        Set(ByVal Value As DateTime)
            tfec.Value = Value
        End Set
    End Property


    Public Property Pagina_to_Print() As String
        Get
            Return cpag.Text
        End Get
        Set(ByVal Value As String)
            cpag.Text = Value
        End Set
    End Property

    Private Sub cfac_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cfac.SelectedIndexChanged
        Dim cantHojas As Double = 0


        ' Pages are items divided by items per page, plus one for a partial page: 23 items at 10
        ' per page give 2 + 1 = 3. The zero check keeps a zero
        ' setting out of the division and Mod.
        If (cfac.Text = "FACTURA B" And inicioCentral.sys_can_item_fb <> 0) Then
            ' Integer division drops the remainder, so the Mod term that follows adds the partial
            ' page.
            cantHojas = vCantItemGrilla \ inicioCentral.sys_can_item_fb
            cantHojas += IIf(vCantItemGrilla Mod inicioCentral.sys_can_item_fb > 0, 1, 0)
        End If
        If (cfac.Text = "FACTURA A" And inicioCentral.sys_can_item_fa <> 0) Then
            cantHojas = vCantItemGrilla \ inicioCentral.sys_can_item_fa
            cantHojas += IIf(vCantItemGrilla Mod inicioCentral.sys_can_item_fa > 0, 1, 0)
        End If

        vCantPaginas = CInt(cantHojas)

        ' Refilling on every selection keeps the page choices in line with the chosen type's
        ' per-page limit.
        LlenoCombo_Paginas(cpag, vCantPaginas)
    End Sub


End Class
