''' <summary>
''' Dialog that lets the user pick a new date in tcad and hands it back as a dd/MM/yyyy string
''' through RetornoFechaRemito. The caller sets unaFechaOrig before showing it. Apply, from the menu
''' or Enter, rejects an unchanged date with a message and keeps the form open; otherwise it closes.
''' </summary>
Public Class Ventas_GESTION_FECHA_REMITO
    Public unaFecha As Date
    Public unaFechaOrig As Date
    ''' <summary>
    ''' Formats whatever unaFecha currently holds, so it is only meaningful after a successful
    ''' apply.
    ''' </summary>
    Public Function RetornoFechaRemito() As String
        RetornoFechaRemito = Format(unaFecha, "dd/MM/yyyy")
    End Function

    Private Sub menuAplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        VALIDO()
    End Sub

    Private Sub VALIDO()
        unaFecha = tcad.Value
        ' unaFecha is already overwritten, so after a rejection it equals unaFechaOrig.
        If unaFecha = unaFechaOrig Then
            MsgBox("La fecha ingresada es la misma, seleccione una fecha valida", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        RetornoFechaRemito()
        Me.Close()
    End Sub

    Private Sub cest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tcad.KeyPress
        ' Escape closes without validating and leaves unaFecha untouched.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            VALIDO()
        End If

    End Sub
   
End Class
