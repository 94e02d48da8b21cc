''' <summary>
''' A form that reads a payment amount from tcant and a payment method from a check box; the amount
''' is checked and the form closed via the Aplicar menu or by pressing Enter.
''' </summary>
Public Class Proveedores_PAGO_MAN

    Public Function RetornoCantidad() As Double
        If Not IsNumeric(tcant.Text) Then
            MsgBox("El importe ingresado es incorrecto.", MsgBoxStyle.Critical, vsistema_nombre)
            ' On non-numeric text the form stays open and the function returns Double's default,
            ' 0.
            Exit Function
        End If

        Close()
        Return CDbl(tcant.Text)
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        RetornoCantidad()
    End Sub

    Private Sub tcant_KeyPress1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcant.KeyPress
        ' A typed dot becomes the regional decimal separator, so decimals always reach IsNumeric and CDbl with it.
        If e.KeyChar = "." Then
            e.KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
        End If
        ' Chr(13) is Enter, which behaves like the Aplicar menu.
        If e.KeyChar = Chr(13) Then
            RetornoCantidad()
        End If
    End Sub

    Public Function RetornoFormaPago() As String
        ' When the box is unchecked, the method is "Cheque".
        If check_efectivo.Checked Then
            Return "Efectivo"
        End If
        Return "Cheque"
    End Function
End Class
