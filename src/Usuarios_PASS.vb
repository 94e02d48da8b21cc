''' <summary>
''' Windows form through which the signed-in user changes their password, working from the session
''' values held in vclass_login. On load it shows the user's details and turns Enter into Tab so the
''' user can move between the fields. Guardar checks the current password typed in tpas1 against the
''' session copy, then requires tpas2 and tpas3 to match before it writes the new value to usuarios,
''' refreshes the session and logs the event. Each failed attempt is logged as well.
''' VerificoDatosUsuario looks up the user by name and, when tpas2 matches the stored password,
''' reloads the session fields and the status bar.
''' </summary>
Public Class Usuarios_PASS
    Private Sub inicioLogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then ' if Enter key is pressed
            ' Marking the key handled stops the carriage return from reaching the focused control
            ' before focus moves on.
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub inicioLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without this the form never sees keys aimed at its child controls, so Enter would not
        ' move focus.
        Me.KeyPreview = True 'Para que se ejecute el evento KeyPress
        UsuarioLabel.Text = vclass_login.DatosUsuario
    End Sub


    Public Function VerificoDatosUsuario() As Boolean
        Dim commandstring As String = "SELECT * from usuarios where usu_nombre = ? "
        Dim cmd As System.Data.Odbc.OdbcCommand
        Dim dr As System.Data.Odbc.OdbcDataReader
        cmd = New System.Data.Odbc.OdbcCommand(commandstring, class_ConexionODBC.CONN)
        cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("usu_nombre", vclass_login.NombreUsuario))
        ' The user name is bound as a parameter, and only the first row returned is read.
        dr = cmd.ExecuteReader

        Dim loret As Boolean = False
        If dr.Read Then
            ' Fields are read by position, so this relies on the usuarios column order: 0 id, 1
            ' name, 2 details, 3 password, 4 permissions.
            If dr.GetString(3) = tpas2.Text Then
                vclass_login.ClaveUsuario = dr.GetString(3)
                vclass_login.DatosUsuario = dr.GetString(2)
                vclass_login.NombreUsuario = dr.GetString(1)
                vclass_login.PermisosUsuario = dr.GetString(4)
                vclass_login.IdUsuario = dr.GetInt64(0)

                inicioCentral.BarraEstado_USER.Text = vclass_login.PermisosUsuario & ": " & vclass_login.DatosUsuario
                loret = True
            End If
        End If

        dr.Close()
        Return loret
    End Function


    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        ' The old password is compared with the copy held in the session, not re-read from the
        ' database.
        If vclass_login.ClaveUsuario = tpas1.Text Then

            If tpas2.Text = tpas3.Text Then
                ' The session copy is updated before the write, so later checks in this run use
                ' the new password.
                vclass_login.ClaveUsuario = tpas2.Text
                ' Doubling single quotes keeps an apostrophe in the password from closing the SQL
                ' string literal.
                class_ConexionODBC.ExecuteTransaction("Update usuarios set usu_clave='" & Replace(tpas2.Text, "'", "''") & "' where usu_id='" & CStr(vclass_login.IdUsuario) & "'")
                class_ConexionODBC.CargoEventoLog("Cambio de Clave", "Cambio de Clave de usuario: " & vclass_login.NombreUsuario)
                Me.Close()
                Me.Dispose()
            Else
                class_ConexionODBC.CargoEventoLog("Cambio de Clave", "Intento fallido usuario: " & vclass_login.NombreUsuario)
                MsgBox("La nueva clave ingresada no coincide con la repetida", MsgBoxStyle.Critical, "ATENCION")
            End If
        Else
            class_ConexionODBC.CargoEventoLog("Cambio de Clave", "Intento fallido usuario: " & vclass_login.NombreUsuario)
            MsgBox("La clave anterior no coincide", MsgBoxStyle.Critical, "ATENCION")
        End If
    End Sub

End Class
