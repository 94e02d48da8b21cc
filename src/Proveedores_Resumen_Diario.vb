''' <summary>
''' Pide el dia del resumen de pedidos a proveedores (Proveedores_PED_LIST): vseleccion queda en
''' True solo si se aplica; Esc cierra sin elegir.
''' </summary>
Public Class Proveedores_Resumen_Diario
    Public vseleccion As Boolean = False

    Public Function RetornoFecha() As Date
        Return tfecha.Value.Date
    End Function

    Private Sub menuAplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        vseleccion = True
        Me.Close()
    End Sub

    Private Sub Proveedores_Resumen_Diario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            vseleccion = True
            Me.Close()
        End If
    End Sub

End Class
