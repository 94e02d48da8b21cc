''' <summary>
''' Opens a cash register: pressing Enter in tmon or choosing the Guardar menu runs one save
''' routine, which checks the amount, inserts an 'ABIERTA' caja row with the current time, user,
''' host and negocio, logs the query, then sets inicioCentral to open and closes the form.
''' </summary>
Public Class Caja_Apertura

    Private Sub tcant_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tmon.KeyPress

        ' A typed period becomes a comma, so either key enters the decimal separator.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = Chr(Keys.Enter) Then
            Call GuardoAperturaCaja()
        End If
    End Sub
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Call GuardoAperturaCaja()
    End Sub
    Private Sub GuardoAperturaCaja()
        ' A non-numeric amount stops here, before anything is written, and focus returns to the
        ' box.
        If Not IsNumeric(tmon.Text) Then
            MsgBox("El valor ingresado no es válido. Ingrese un Importe", MsgBoxStyle.Critical, vsistema_nombre)
            tmon.Focus()
            Exit Sub
        End If
        Dim sql As String

        ' Single quotes in user, host and negocio are doubled so the SQL literals stay intact.
        sql = "INSERT INTO caja (caja_estado,caja_fecha_apertura,caja_monto_apertura,caja_resp_apertura,caja_apertura_host,negocio) VALUES ('ABIERTA','" _
            & Format(Now, "yyyy-MM-dd HH:mm:ss") & "', '" & Convertir(tmon.Text) & "','" & Replace(vclass_login.DatosUsuario, "'", "''") & "','" & Replace(vclass_login.HostUsuario, "'", "''") & "','" & Replace(inicioCentral.sys_negocio, "'", "''") & "')"
        class_ConexionODBC.ExecuteSimple(sql)
        class_ConexionODBC.CargoEventoLogQuery("Apertura de Caja", "Apertura Caja $" & Me.tmon.Text, sql)

        ' The shared state is updated and the menu refreshed before closing, so the main form sees
        ' the register as open.
        inicioCentral.caja_estado = "ABIERTA"
        inicioCentral.ControloMenuAperturaCaja()
        Me.Close()
    End Sub

    Private Sub Caja_Apertura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lhost.Text = vclass_login.HostUsuario
        lresp.Text = vclass_login.DatosUsuario
    End Sub
End Class
