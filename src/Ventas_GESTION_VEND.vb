''' <summary>
''' Picks a replacement seller: call LlenarCombos first to list the other sellers and clear the
''' result, then Enter or Aplicar store the combo text and close while Escape just closes.
''' </summary>
Public Class Ventas_GESTION_VEND
Public unVendedor As String



Function RetornoVendedor() As String

    Return unVendedor


End Function

Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
    unVendedor = cven.Text
    RetornoVendedor()
    Me.Close()
End Sub

Public Sub LlenarCombos(ByVal vVendedor As String)

    Call LIBRERIAS.LlenoCombo_Vendedores_NomYApellido(cven)
    cven.Items.Remove(vVendedor)


    lvendedor.Text = vVendedor
    ' Cleared so that a caller reading the result after an Escape close sees no selection.
    unVendedor = ""

End Sub

Private Sub cest_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cven.KeyPress
    If e.KeyChar = Chr(Keys.Escape) Then
        e.Handled = True
        Me.Close()
    End If

    If e.KeyChar = Chr(13) Then
        unVendedor = cven.Text
        RetornoVendedor()
        Me.Close()

    End If
End Sub
End Class
