''' <summary>
''' Dialog for choosing a payment method. LlenarCombos fills cfpago, shows the current method
''' vFPagoActual in a label and clears any earlier selection. Apply, from the menu or Enter, copies
''' the combo text into vFPagoSelected and closes, and the caller reads it through RetornoFormaPago.
''' Closing with Escape leaves the selection empty.
''' </summary>
Public Class Ventas_GESTION_FPAGO
    Public vFPagoActual As String
    Public vFPagoSelected As String = ""
    Public Function RetornoFormaPago() As String
        RetornoFormaPago = vFPagoSelected
    End Function

    Private Sub menuAplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        ' Takes the control's text as it stands, with no check against the filled list.
        vFPagoSelected = cfpago.Text
        RetornoFormaPago()
        Me.Close()
    End Sub

    Public Sub LlenarCombos(ByVal vVendedor As String)
        Call LlenoCombo_Formas_de_Pago(cfpago)
        lvendedor.Text = vFPagoActual
        ' Reset so a reused form does not report an earlier choice.
        vFPagoSelected = ""
    End Sub

    Private Sub cest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cfpago.KeyPress
        ' Escape closes without copying, leaving vFPagoSelected empty.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            vFPagoSelected = cfpago.Text
            RetornoFormaPago()
            Me.Close()
        End If
    End Sub
End Class
