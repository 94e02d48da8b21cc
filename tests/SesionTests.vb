''' <summary>
''' Tests login and user management against the live database, each test first starting an
''' administrator session with IngresarAdministrador. Accepted and rejected logins are told apart by
''' counting "Ingreso al Sistema" rows in logs before and after, checking vclass_login.NombreUsuario
''' and looking at which inicioCentral menus are enabled. Users get GUID-based names, inserted with
''' SQL or created through Usuarios_ABM, so runs don't collide. The test that logs in as an employee
''' logs the administrator back in within Finally, so the current user is Usuario again once it
''' ends.
''' </summary>
Public Class SesionTests

    <Fact>
    Public Sub AdministradorIngresaYHabilitaLosMenus()
        IngresarAdministrador()
        Dim antes = CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'"))
        ' An empty message list means the login showed no error.
        Dim mensajes = Ingresar(Usuario, Clave)
        Assert.Empty(mensajes)
        Assert.Equal(Usuario, vclass_login.NombreUsuario)
        Dim central = LanteVia.My.MyProject.Forms.inicioCentral
        Assert.True(central.InformesToolStripMenuItem.Enabled)
        Assert.StartsWith(vclass_login.PermisosUsuario & ": ", central.BarraEstado_USER.Text)
        ' After login the version held in vsistema_version must equal the one read from the
        ' database.
        Assert.Equal(LIBRERIAS.Version_Sistema_BD(), vsistema_version)
        Assert.Equal(antes + 1, CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'")))
    End Sub

    <Fact>
    Public Sub ClaveIncorrectaOUsuarioInactivoSeRechazan()
        IngresarAdministrador()
        Dim inactivo = "ina" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Profile '3' with usu_activo 'NO' and a correct password, so rejection can only come from
        ' the inactive flag.
        Valor("INSERT INTO usuarios (usu_nombre, usu_nomyap, usu_clave, usu_perfil, usu_activo) VALUES (?, 'Inactivo', 'x', '3', 'NO')", inactivo)
        Dim antes = CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'"))
        Assert.Contains(Ingresar(Usuario, "otra"), Function(m) m.Contains("no son correctos"))
        Assert.Contains(Ingresar(inactivo, "x"), Function(m) m.Contains("no son correctos"))
        ' Failed attempts leave the administrator as the current user and add no login log row.
        Assert.Equal(Usuario, vclass_login.NombreUsuario)
        Assert.Equal(antes, CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'")))
    End Sub

    ''' <summary>
    ''' Un usuario creado en Usuarios_ABM con perfil de empleado ingresa, ve solo sus menus y
    ''' cambia su clave en Usuarios_PASS.
    ''' </summary>
    <Fact>
    Public Sub UsuarioNuevoIngresaConSuPerfilYCambiaSuClave()
        IngresarAdministrador()
        Dim nombre = "emp" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim abm = LanteVia.My.MyProject.Forms.Usuarios_ABM
        abm.Show()
        ' menuNuevo starts a new record before the fields are filled.
        abm.menuNuevo.PerformClick()
        abm.tusu.Text = nombre
        abm.tdes.Text = "Empleado de Prueba"
        abm.tpas.Text = "uno"
        abm.cper.Text = "EMPLEADO"
        Assert.Contains(Responder(Sub() abm.menuGuardar.PerformClick()), Function(m) m.Contains("correctamente"))
        abm.menuSalir.PerformClick()
        ' Choosing EMPLEADO stores profile code '3', the same code the other tests insert
        ' directly.
        Assert.Equal("3", CStr(Valor("SELECT usu_perfil FROM usuarios WHERE usu_nombre = ?", nombre)))

        Try
            Assert.Empty(Ingresar(nombre, "uno"))
            Dim central = LanteVia.My.MyProject.Forms.inicioCentral
            Assert.True(central.SubMenuVentas.Enabled)
            Assert.False(central.InformesToolStripMenuItem.Enabled)
            ' An employee keeps Ventas but loses Informes and product creation.
            Assert.False(central.SubProductoAlta.Enabled)

            Dim pass = LanteVia.My.MyProject.Forms.Usuarios_PASS
            pass.Show()
            ' tpas1 takes the current password, tpas2 and tpas3 the new one twice.
            pass.tpas1.Text = "uno"
            pass.tpas2.Text = "dos"
            pass.tpas3.Text = "dos"
            Responder(Sub() pass.menuGuardar.PerformClick())
            Assert.Equal("dos", CStr(Valor("SELECT usu_clave FROM usuarios WHERE usu_nombre = ?", nombre)))
            pass = LanteVia.My.MyProject.Forms.Usuarios_PASS
            pass.tpas2.Text = "dos"
            ' VerificoDatosUsuario must accept the new password typed in tpas2 after the change
            ' was saved.
            Assert.True(pass.VerificoDatosUsuario())
            pass.Dispose()
        Finally
            ' Logs the administrator back in even if an assertion failed.
            Ingresar(Usuario, Clave)
        End Try
    End Sub

    <Fact>
    Public Sub AdministradorEditaYEliminaUnUsuario()
        IngresarAdministrador()
        Dim nombre = "edi" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Valor("INSERT INTO usuarios (usu_nombre, usu_nomyap, usu_clave, usu_perfil, usu_activo) VALUES (?, 'Antes', 'x', '3', 'SI')", nombre)
        Dim abm = LanteVia.My.MyProject.Forms.Usuarios_ABM
        abm.Show()
        abm.tbus.Text = nombre
        abm.menuBuscar.PerformClick()
        Assert.Equal(1, abm.grilla.RowCount)
        abm.grilla.CurrentCell = abm.grilla.Item(0, 0)
        ' Setting CurrentCell and raising OnCellClick loads the found row into the edit fields.
        Disparar(abm.grilla, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        abm.tdes.Text = "Despues"
        Responder(Sub() abm.menuGuardar.PerformClick())
        Assert.Equal("Despues", CStr(Valor("SELECT usu_nomyap FROM usuarios WHERE usu_nombre = ?", nombre)))

        abm.grilla.CurrentCell = abm.grilla.Item(0, 0)
        abm.tbus.Text = nombre
        ' Searches again so the first grid row is this user before deleting.
        abm.menuBuscar.PerformClick()
        Disparar(abm.grilla, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        ' DialogResult.Yes answers the delete confirmation.
        Responder(Sub() abm.menuEliminar.PerformClick(), DialogResult.Yes)
        Assert.Equal(0L, CLng(Valor("SELECT count(*) FROM usuarios WHERE usu_nombre = ?", nombre)))

        ' El que ya tiene sucesos registrados no se elimina.
        abm.tbus.Text = Usuario
        abm.menuBuscar.PerformClick()
        abm.grilla.CurrentCell = abm.grilla.Item(0, 0)
        Disparar(abm.grilla, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Contains(Responder(Sub() abm.menuEliminar.PerformClick()), Function(m) m.Contains("no puede ser eliminado"))
        abm.menuSalir.PerformClick()
    End Sub

End Class
