''' <summary>
''' Saves a customer's telephone contact note: saving builds an INSERT when vID is zero or an UPDATE
''' of that row otherwise, runs it, logs it and closes the form. Callers set unClie_id, vClie_desc
''' and vID first.
''' </summary>
Public Class Clientes_TEL_CON

    Public unClie_id As Double
    Public vClie_desc As String
    ''' <summary>
    ''' Zero means a new contact; any other value is the id of the row to update.
    ''' </summary>
    Public vID As Double
    Public Sub GuardoContactoTelefonico()

        Dim mSQL As String = ""
        Dim evento As String = ""
        ' Apostrophes become acute accents so the note cannot end the single-quoted SQL literal
        ' early.
        Dim detalle As String = Replace(tdet.Text, "'", "´")

        If vID = 0 Then
            mSQL = "INSERT INTO clientes_contacto_tel (clie_id,responsable,detalle,fecha) VALUES ('" & unClie_id & "','" & vclass_login.NombreUsuario & _
                                                                                      "','" & detalle & _
                                                                                      "','" & Format(Now, "yyyy-MM-dd HH:mm:ss") & "') "
            evento = "Nuevo Contacto: " & vClie_desc & " detalle: " & detalle
        Else
            ' Edits keep the stored fecha and replace only responsable and detalle.
            mSQL = "UPDATE clientes_contacto_tel SET responsable='" & vclass_login.NombreUsuario & "',detalle='" & detalle & "' where id='" & vID & "' "
            evento = "Edicion Contacto: " & vClie_desc & " detalle: " & detalle
        End If

        ExecuteSimple(mSQL)
        ' The log receives the exact statement that was executed.
        CargoEventoLogQuery("Contacto Telefonico", evento, mSQL)
        Me.Close()

    End Sub

   
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        GuardoContactoTelefonico()
    End Sub

    Private Sub Clientes_TEL_CON_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        ' Chr(27) is Escape, which closes the form.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub
End Class
