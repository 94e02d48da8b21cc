Public Class inicioLogin

    Private Sub inicioLogin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then ' if Enter key is pressed
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub inicioLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True 'Para que se ejecute el evento KeyPress
        lversion.Text = "Versión " & vsistema_version & " - " & vsistema_ult_act
    End Sub

    ''' <summary>
    ''' Sin un usuario conectado no hay sesion que continuar, asi que cerrar el inicio termina el
    ''' sistema; el formulario principal consulta la base apenas se cierra este dialogo.
    ''' </summary>
    Private Sub inicioLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If vclass_login.Usuario_Conectado <> True Then End
    End Sub

    Private Sub bcancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcancelar.Click
        Me.Close()
    End Sub

    Private Sub bconexion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bconexion.Click
        Configuracion_Conexion.ShowDialog()
        Configuracion_Conexion.Dispose()
    End Sub

    Private Sub baceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles baceptar.Click
        If ConectoBaseDeDatos() = False Then Exit Sub

        If VerificoDatosUsuario() = False Then
            MsgBox("El usuario o la clave ingresados no son correctos", MsgBoxStyle.Critical, "ATENCION")
            tclave.Text = ""
            tclave.Focus()
            Exit Sub
        End If

        InicioSesion()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Abre CONN si no esta abierta y actualiza la base a la version del sistema. Una base de una
    ''' version posterior no se usa.
    ''' </summary>
    Private Function ConectoBaseDeDatos() As Boolean
        If class_ConexionODBC.CONN Is Nothing OrElse class_ConexionODBC.CONN.State <> ConnectionState.Open Then
            class_ConexionODBC.CrearConexion()
            If class_ConexionODBC.isConnected <> True Then Return False
        End If

        If mod_declaraciones.VerificoVersion() = -1 Then
            MsgBox("La base de datos corresponde a una version posterior del sistema." & vbCrLf & _
                   "Actualice el sistema antes de ingresar.", MsgBoxStyle.Critical, "ATENCION")
            Return False
        End If
        Return True
    End Function

    Public Function VerificoDatosUsuario() As Boolean
        Dim commandstring As String = "SELECT * from usuarios where usu_nombre = ? AND usu_activo = 'SI' "
        Dim cmd As OdbcCommand
        Dim dr As OdbcDataReader
        cmd = New OdbcCommand(commandstring, class_ConexionODBC.CONN)
        cmd.Parameters.Add(New OdbcParameter("usu_nombre", tusuario.Text))
        dr = cmd.ExecuteReader

        Dim loret As Boolean = False
        If dr.Read Then
            If dr.GetString(3) = tclave.Text Then
                vclass_login.ClaveUsuario = dr.GetString(3)
                vclass_login.DatosUsuario = dr.GetString(2)
                vclass_login.NombreUsuario = dr.GetString(1)
                vclass_login.PermisosUsuario = dr.GetString(4)
                vclass_login.IdUsuario = dr.GetInt64(0)
                vclass_login.Usuario_Conectado = True
                loret = True
            End If
        End If

        dr.Close()
        Return loret
    End Function

    ''' <summary>
    ''' Carga los parametros en inicioCentral y habilita los menus segun el perfil. LOCAL va antes
    ''' que Sistema, que normaliza sus impresoras, y Caja al final porque usa el control de caja y
    ''' el negocio ya cargados.
    ''' </summary>
    Private Sub InicioSesion()
        LIBRERIAS.RecuperoConf_Comercial()
        LIBRERIAS.RecuperoConf_CodigoBarras()
        LIBRERIAS.RecuperoConf_REMOTA()
        LIBRERIAS.RecuperoConf_LOCAL()
        LIBRERIAS.RecuperoConf_Sistema()
        LIBRERIAS.RecuperoConf_Seguridad()
        LIBRERIAS.RecuperoConf_Ventas()
        LIBRERIAS.RecuperoConf_Etiquetas()
        LIBRERIAS.RecuperoConf_AFIP()
        LIBRERIAS.RecuperoConf_Caja()

        inicioCentral.ControloMenusInicio(True)
        Permisos.Permisos_Perfiles()

        inicioCentral.BarraEstado_USER.Text = vclass_login.PermisosUsuario & ": " & vclass_login.DatosUsuario
        inicioCentral.BarraEstado_CONN.Text = class_ConexionODBC.DatosDeConexion()
        inicioCentral.BarraEstado_CONN.Image = My.Resources.data

        class_ConexionODBC.CargoEventoLog("Ingreso al Sistema", "Ingreso al sistema del usuario: " & vclass_login.NombreUsuario)

        ' Proceso diario de caducidad de pedidos, salvo que otro puesto lo este corriendo.
        If class_ConexionRemota.Proceso_Estado_Bloqueado() = "NO" And Not inicioCentral.BackgroundWorker1.IsBusy Then
            inicioCentral.InicioProceso()
        End If
    End Sub

End Class
