''' <summary>
''' Same amount dialog: tcant is checked on Aplicar or Enter, and RetornoCantidad closes the form
''' only once the text is numeric in the current culture.
''' </summary>
Public Class Clientes_PAGO_PARCIAL
    Public Function RetornoCantidad() As Double

        If IsNumeric(tcant.Text) = False Then
            MsgBox("El importe ingresado es incorrecto.", vbCritical, vsistema_nombre)
            Return Nothing
        Else
            Me.Close()
            Return CDbl(tcant.Text)
        End If
    End Function

    Private Sub menuAplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        RetornoCantidad()
    End Sub

    Private Sub tcant_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcant.KeyPress

        ' The period key becomes the regional decimal separator, as IsNumeric and CDbl parse with the current culture.
        If e.KeyChar = "." Then
            e.KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
        End If

        ' Chr(13) is the Enter key, so pressing it in the box applies the amount just as the menu
        ' does.
        If e.KeyChar = Chr(13) Then
            RetornoCantidad()
        End If

    End Sub
End Class
