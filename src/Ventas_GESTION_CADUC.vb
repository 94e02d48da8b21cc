''' <summary>
''' Dialog for choosing a new expiry date. Applying, from the menu or the Enter key, copies the tcad
''' picker value into unaFecha, then rejects a date not later than now (restoring unaFechaOrig in
''' the picker) or one equal to unaFechaOrig, and otherwise closes the form. Callers read the result
''' through RetornoFechaCaducidad as dd/MM/yyyy, and Escape closes without checking.
''' </summary>
Public Class Ventas_GESTION_CADUC
    Public unaFecha As Date
    Public unaFechaOrig As Date
    Public Function RetornoFechaCaducidad() As String
        Return Format(unaFecha, "dd/MM/yyyy")
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        VALIDO()
    End Sub

    Private Sub VALIDO()
        unaFecha = tcad.Value

        If tcad.Value <= Now Then
            MsgBox("La fecha debe ser posterior a la actual", MsgBoxStyle.Critical, vsistema_nombre)
            tcad.Value = unaFechaOrig
            Exit Sub
        End If

        If unaFecha = unaFechaOrig Then
            MsgBox("La fecha ingresada es la misma, seleccione una fecha valida", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        RetornoFechaCaducidad()
        Me.Close()
    End Sub

    Private Sub cest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcad.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            VALIDO()
        End If
    End Sub

End Class
