''' <summary>
''' A secondary entry form for a supplier purchase, where the user types tax amounts, net amounts,
''' perceptions and a non-taxed amount. Every change in one of the nine amount boxes recomputes the
''' invoice total into ttot. Key handlers turn a typed "." into "," and turn Enter into Tab so the
''' user can move from box to box. When the Aplicar menu is clicked, the box contents are copied
''' into the shared members of Proveedores_COMPRAS and the form closes, so that form only sees
''' values after Aplicar.
''' </summary>
Public Class Proveedores_COMPRAS_IMP

    'SE CREO ESTE FORMULARIO SOLO PARA PODER DIFERENCIAR LAS VARIABLES QUE HAY QUE CARGAR EN EL CASO DE UNA COMPRA A PROVEEDOR
    'RESPECTO DE UNA LIQUIDACION DE SERVICIO

    Public vTotalFactura As Double               'VALOR TOTAL DE LA FACTURA
    ''' <summary>
    ''' Copies the boxes into Proveedores_COMPRAS by its form name, converting the text implicitly
    ''' on assignment. Only ttot, tiva21 and tperiibb are also written into that form's text boxes.
    ''' The other amounts land only in its variables.
    ''' </summary>
    Public Function RetornoCantidad() As Double
        'es utilizada para traspasar las cantidades cargadas en los cuadros de la planilla al
        'formulario principal
        Proveedores_COMPRAS.vIva10 = tiva10.Text
        Proveedores_COMPRAS.vIva27 = tiva27.Text
        Proveedores_COMPRAS.vIva21 = tiva21.Text
        Proveedores_COMPRAS.vNeto21 = tneto21.Text
        Proveedores_COMPRAS.vNeto27 = tneto27.Text
        Proveedores_COMPRAS.vNeto10 = tneto10.Text
        Proveedores_COMPRAS.vPeriibb = tperiibb.Text
        Proveedores_COMPRAS.vPerIVA = tperiva.Text
        Proveedores_COMPRAS.vNoGrav = tgrav.Text
        Proveedores_COMPRAS.ttot.Text = ttot.Text
        Proveedores_COMPRAS.tiva21.Text = tiva21.Text
        Proveedores_COMPRAS.tperiibb.Text = tperiibb.Text

    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        'accion del boton para actualizar la informacion y
        'cerrar el formulario.
        RetornoCantidad()
        ' The copy runs before Close, so the boxes are read while the form is still open.
        Me.Close()
    End Sub


    Private Sub tiva21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tiva21.KeyPress
        ' Replacing "." with "," lets a dot typed on the keypad act as the decimal separator under
        ' a comma-decimal culture, which CDbl in CalculoTotalFactura then parses.
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tneto21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tneto21.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tiva10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tiva10.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tneto10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tneto10.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tiva27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tiva27.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tneto27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tneto27.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tperiva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tperiva.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tperiibb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tperiibb.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub Proveedores_COMPRAS_IMP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is marked handled and replaced by a Tab keystroke, so pressing it moves focus to
        ' the next control instead of acting on the current one.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub ttot_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ttot.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    ''' <summary>
    ''' Left empty, so the write to ttot in CalculoTotalFactura triggers no further recalculation.
    ''' </summary>
    Private Sub ttot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ttot.TextChanged

    End Sub

    Private Sub tgrav_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgrav.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub


    ''' <summary>
    ''' Each of the nine amount boxes calls CalculoTotalFactura from its TextChanged handler, so the
    ''' total follows every keystroke.
    ''' </summary>
    Private Sub tiva21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tiva21.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub CalculoTotalFactura()
        Try
            ' The total adds all nine boxes. For example, tneto21 "100" plus tiva21 "21" with the
            ' rest "0" gives "121". Any empty or non-numeric box makes CDbl throw, and the catch
            ' then shows "0" for the whole total, not a partial sum.
            ttot.Text = CDbl(tiva21.Text) + CDbl(tiva10.Text) + CDbl(tiva27.Text) + CDbl(tneto21.Text) + _
            CDbl(tneto10.Text) + CDbl(tneto27.Text) + CDbl(tperiibb.Text) + CDbl(tperiva.Text) + CDbl(tgrav.Text)
        Catch
            ttot.Text = "0"
        End Try
    End Sub

    Private Sub tneto21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tneto21.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub tiva10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tiva10.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub tneto10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tneto10.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub tiva27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tiva27.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub tneto27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tneto27.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub tperiva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tperiva.TextChanged
        CalculoTotalFactura()
    End Sub

    Private Sub tperiibb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tperiibb.TextChanged

        CalculoTotalFactura()
    End Sub

    Private Sub tgrav_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tgrav.TextChanged
        CalculoTotalFactura()
    End Sub

End Class
