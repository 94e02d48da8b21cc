Public Class Entregas_Cant_PROD_MANUAL

    ''' <summary>
    ''' The quantity typed, or 0 when the text is not a number.
    ''' </summary>
    Public Function RetornoCantidad() As Double
        If IsNumeric(tcantidad.Text) = False Then Return 0
        Return CDbl(tcantidad.Text)
    End Function

    Public Function RetornoDescripcion() As String
        Return tdes.Text
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        ' A quantity that is not a number keeps the window open.
        If IsNumeric(tcantidad.Text) = False Then
            MsgBox("Verifique la cantidad ingresada.", MsgBoxStyle.Critical, vsistema_nombre)
            tcantidad.Focus()
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
