' Windows form for editing the ODBC connection parameters stored in the registry key of the DSN
' named by vsistema_DSN. On load it fills four text boxes from that key. Saving is gated by a flag
' that only a successful test connection sets, and any edit clears it. Testing rebuilds the shared
' connection on class_ConexionODBC from the typed values. Saving writes the values back to the
' key.
Imports Microsoft.Data.Odbc

Public Class Configuracion_Conexion
    ''' <summary>
    ''' True only after a test succeeded with the values currently in the boxes; menuGuardar_Click
    ''' refuses to save while it is False.
    ''' </summary>
    Private vConexion_Test As Boolean = False

    Private Sub Configuracion_Conexion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then  ' ESC
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Configuracion_Conexion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vConexion_Test = False

        ' GetValue returns Nothing when the key or value is missing, so the box is left empty
        ' rather than raising an error.
        tusu.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "UID", Nothing)
        tpas.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "PWD", Nothing)
        tser.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "SERVER", Nothing)
        tbd.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "DATABASE", Nothing)
    End Sub

    ''' <summary>
    ''' Any edit to the four fields invalidates a previous test, forcing a new test before saving.
    ''' </summary>
    Private Sub Datos_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tusu.TextChanged, tpas.TextChanged, tser.TextChanged, tbd.TextChanged
        vConexion_Test = False
    End Sub

    Private Sub menuProbarCon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuProbarCon.Click
        Dim v1 As String = "sccprof"
        Dim v2, v3, v4 As String
        v2 = tusu.Text
        v3 = tpas.Text
        class_ConexionODBC.vsrv = tser.Text
        v4 = tbd.Text

        ' Disposes the previous shared connection before replacing it, so repeated tests do not
        ' leave earlier connections open.
        If class_ConexionODBC.CONN IsNot Nothing Then class_ConexionODBC.CONN.Dispose()
        class_ConexionODBC.CONN = New OdbcConnection("dsn=" + v1 + ";uid=" + v2 + ";pwd=" + v3 + ";SERVER=" + class_ConexionODBC.vsrv + ";DATABASE=" + v4 + ";OPTION=74481848")
        ' The shared CONN_STRING is the connection's own string with the password appended again
        ' explicitly.
        class_ConexionODBC.CONN_STRING = class_ConexionODBC.CONN.ConnectionString + ";pwd=" + v3

        Try
            ' On success the shared connection stays open.
            class_ConexionODBC.CONN.Open()
            vConexion_Test = True

            MsgBox("La conexion fue probada exitosamente." & vbNewLine & vbNewLine & "Ahora si puede guardar los datos de la conexion", MsgBoxStyle.Information, "ATENCION")

        Catch ex As OdbcException
            vConexion_Test = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ATENCION")
        Finally
        End Try
    End Sub

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        ' Any failing registry write jumps to Error_Handler, which reports it as a permissions
        ' problem.
        On Error GoTo Error_Handler

        If vConexion_Test = False Then
            MsgBox("ATENCION, la conexion ingresada no ha sido probada", MsgBoxStyle.Critical, "SCC Profesional")
            Exit Sub
        End If

        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "UID", tusu.Text)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "PWD", tpas.Text)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "SERVER", tser.Text)
        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "DATABASE", tbd.Text)

        ' Disables the login accept button so the user must restart before logging in with the new
        ' parameters.
        inicioLogin.baceptar.Enabled = False

        MsgBox("Los datos han sido modificados correctamente, reinicie el sistema", MsgBoxStyle.Information, "SCC Profesional")
        Me.Close()
        Exit Sub
Error_Handler:
        MsgBox("ERROR en los permisos para modificar los parametros de conexion." & vbNewLine & vbNewLine & "Ejecute como administrador o contactese con el administrador del sistema", MsgBoxStyle.Critical, "SCC Profesional")
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub
End Class
