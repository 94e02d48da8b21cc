' Reads a partial payment amount from a text box and, on the menu command or the Enter key, checks
' that it is numeric before closing the form.
Imports System.Windows.Forms
Public Class Proveedores_PAGO_PARCIAL
    ''' <summary>
    ''' Invalid text shows an error, keeps the form open and returns the Double default, 0; valid
    ''' text closes the form and then returns the parsed amount.
    ''' </summary>
    Public Function RetornoCantidad() As Double        
        If Not IsNumeric(tcant.Text) Then            
            MsgBox("El importe ingresado es incorrecto.", MsgBoxStyle.Critical, vsistema_nombre)                    
        Else
            Me.Close()
            Return CDbl(tcant.Text)
        End If

    End Function


    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        RetornoCantidad()
    End Sub

    Private Sub tcant_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcant.KeyPress
        ' Dots become the regional decimal separator, so decimals always reach CDbl written with it.
        If e.KeyChar = "." Then
            e.KeyChar = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
        End If
        ' Enter runs the same check as the menu item.
        If e.KeyChar = ChrW(Keys.Enter) Then
            RetornoCantidad()
        End If
    End Sub

End Class
