' Offers a combo of carriers minus the current one and stores the chosen name in unTransportista,
' which the caller reads after the form closes.
Imports System.Data.Odbc

Public Class Ventas_GESTION_TRANSP
    Public unTransportista As String
    Public Function RetornoTransportista() As String
        Return unTransportista
    End Function
    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        unTransportista = ctran.Text
        RetornoTransportista()
        Me.Close()
    End Sub
    Public Sub LlenarCombos(ByVal unTransp As String)
        LlenoCombo_TRANSPORTISTA(ctran)
        ' Drops the current carrier so it cannot be picked again.
        ctran.Items.Remove(unTransp)
        lestado.Text = "Transportista: " & unTransp
        ' Cleared so closing without applying leaves an empty choice.
        unTransportista = ""
    End Sub
    Private Sub cest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ctran.KeyPress
        ' Escape (code 27) closes without storing anything.
        If AscW(e.KeyChar) = 27 Then
            e.Handled = True
            Me.Close()
        End If
        ' Enter applies the typed or selected text, like the Aplicar menu.
        If e.KeyChar = Chr(13) Then
            unTransportista = ctran.Text
            RetornoTransportista()
            Me.Close()
        End If
    End Sub
End Class
