Public Class Ventas_GESTION_OBS
    ''' <summary>
    ''' The callers fill tobs before showing the window and read it back after it closes.
    ''' </summary>
    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        Me.Close()
    End Sub
End Class
