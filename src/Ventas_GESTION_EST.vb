' Status picker: the caller fills cest and lestado with the current status through LlenarCombos,
' then reads the combo's text through RetornoEstado once the menu or Enter closes the form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class Ventas_GESTION_EST
    Public unEstado As String

    Public Function RetornoEstado() As String
        Return unEstado
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        unEstado = cest.Text
        RetornoEstado()
        Me.Close()
    End Sub

    Public Sub LlenarCombos(ByVal unEstado As String)
        LlenoCombo_Estados_Factura(cest, unEstado)
        lestado.Text = unEstado
        ' The parameter hides the field of the same name, so this clears only the parameter and
        ' the unEstado field keeps its earlier value.
        unEstado = ""
    End Sub

    Private Sub cest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cest.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            unEstado = cest.Text
            RetornoEstado()
            Me.Close()
        End If
    End Sub

End Class
