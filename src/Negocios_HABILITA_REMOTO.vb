''' <summary>
''' Edits the remote-update settings of one negocios row, chosen by vNegocioID, which must be set
''' before the form loads. Loading reads act_remoto and act_remoto_negocio into the checkbox and
''' text box, and the Apply menu writes both back with one UPDATE.
''' </summary>
Public Class Negocios_HABILITA_REMOTO
    Public vNegocioID As Double
    ''' <summary>
    ''' Text box is editable only while the checkbox is checked; unchecking also clears it, so Apply
    ''' then stores an empty string.
    ''' </summary>
    Private Sub VerificoChequeo()
        If tsinc.Checked Then
            tneg.Enabled = True
        Else
            tneg.Enabled = False
            tneg.Text = ""
        End If
    End Sub
    Private Sub ccon_stock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsinc.CheckedChanged
        VerificoChequeo()
    End Sub

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        Dim sSQL As String
        sSQL = ""
        'graba
        sSQL = "UPDATE negocios set " & _
               "act_remoto=" & tsinc.Checked & ", " & _
               "act_remoto_negocio='" & tneg.Text.Replace("'", "''") & "' " & _
               "WHERE id='" & vNegocioID & "' "
        class_ConexionODBC.ExecuteSimple(sSQL)
    End Sub

    Private Sub Negocios_HABILITA_REMOTO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the read; if loading changes the checkbox, its CheckedChanged handler
        ' applies the rule again.
        VerificoChequeo()
        Recupero_NEGOCIO_SINC()
    End Sub
    Public Sub Recupero_NEGOCIO_SINC()
        Dim sSQL As String
        Dim cm As System.Data.Odbc.OdbcCommand
        Dim dr As System.Data.Odbc.OdbcDataReader
        sSQL = "SELECT act_remoto, act_remoto_negocio FROM negocios WHERE id ='" & vNegocioID & "' "
        cm = New System.Data.Odbc.OdbcCommand(sSQL, class_ConexionODBC.CONN)
        dr = cm.ExecuteReader()
        Try
            If dr.Read Then
                ' Any nonzero value becomes True.
                tsinc.Checked = dr.GetInt16(0)
                tneg.Text = dr.GetString(1)
            End If
        Finally
            dr.Close()
            cm.Dispose()
        End Try
    End Sub
End Class
