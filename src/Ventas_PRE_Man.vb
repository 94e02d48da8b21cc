Public Class Ventas_PRE_Man

    ''' <summary>
    ''' The unit price typed, or 0 when the text is not a number (for example when the window was
    ''' closed without applying).
    ''' </summary>
    Public Function RetornoCantidad() As Double
        If IsNumeric(tprecio.Text) = False Then Return 0
        Return CDbl(tprecio.Text)
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        ' A price that is not a number keeps the window open.
        If IsNumeric(tprecio.Text) = False Then
            MsgBox("Verifique el precio ingresado.", MsgBoxStyle.Critical, vsistema_nombre)
            tprecio.Focus()
            Exit Sub
        End If
        Me.Close()
    End Sub

    Private Sub tprecio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tprecio.KeyPress
        ' Enter applies the same as the button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            menuAplicar_Click(Nothing, Nothing)
        End If
    End Sub
End Class
