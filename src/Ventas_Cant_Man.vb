''' <summary>
''' Lets the user type a quantity by hand. RetornoCantidad converts the text to Double; when the
''' text is not numeric it shows a warning, and the function returns its default value of 0. Apply,
''' or Enter in the text box, closes the form only when the text is numeric. The caller reads
''' RetornoCantidad after the dialog closes.
''' </summary>
Public Class Ventas_Cant_Man

    Public Function RetornoCantidad() As Double
        If IsNumeric(tcant.Text) = False Then
            MsgBox("Verifique la cantidad ingresada.", MsgBoxStyle.Critical, vsistema_nombre)
        Else
            RetornoCantidad = CDbl(tcant.Text)
        End If
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        RetornoCantidad()
        If IsNumeric(tcant.Text) Then Me.Close()
    End Sub

    Private Sub tcant_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcant.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            menuAplicar_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub tcant_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
