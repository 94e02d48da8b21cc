Public Class SesionTests

    <Fact>
    Public Sub AdministradorIngresaYHabilitaLosMenus()
        IngresarAdministrador()
        Dim antes = CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'"))
        Dim mensajes = Ingresar(Usuario, Clave)
        Assert.Empty(mensajes)
        Assert.Equal(Usuario, vclass_login.NombreUsuario)
        Dim central = LanteVia.My.MyProject.Forms.inicioCentral
        Assert.True(central.InformesToolStripMenuItem.Enabled)
        Assert.StartsWith(vclass_login.PermisosUsuario & ": ", central.BarraEstado_USER.Text)
        Assert.Equal("3.0.2", LIBRERIAS.Version_Sistema_BD())
        Assert.Equal(antes + 1, CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'")))
    End Sub

    <Fact>
    Public Sub ClaveIncorrectaSeRechaza()
        IngresarAdministrador()
        Dim antes = CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'"))
        Dim mensajes = Ingresar(Usuario, "otra")
        Assert.Contains(mensajes, Function(m) m.Contains("no son correctos"))
        Assert.Equal(antes, CLng(Valor("SELECT count(*) FROM logs WHERE log_tipo = 'Ingreso al Sistema'")))
    End Sub

End Class
