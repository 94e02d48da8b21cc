Public Class BaseDeDatosTests

    Private Shared Sub Mysql(ByVal comando As String)
        Dim p = Process.Start(New ProcessStartInfo("bash", "-c """ & comando & """") With {.UseShellExecute = False})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    ''' <summary>
    ''' El esquema que se entrega, recien cargado, llega a la version del programa por su propia
    ''' actualizacion, sin mensajes de error y con las vistas que esta reconstruye.
    ''' </summary>
    <Fact>
    Public Sub ActualizacionLlevaElEsquemaNuevoALaVersionDelSistema()
        IngresarAdministrador()
        Dim esquema = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(BaseDeDatosTests).Assembly.Location), "../../../../src/Database/scc_inventarios.sql"))
        Mysql("mysql -uroot -e 'DROP DATABASE IF EXISTS scc_fresca; CREATE DATABASE scc_fresca CHARACTER SET latin1; GRANT ALL ON scc_fresca.* TO lantevia@localhost' && mysql -uroot scc_fresca < " & esquema)
        Dim principal = class_ConexionODBC.CONN
        Dim base = class_ConexionODBC.vdb
        Dim fresca As New OdbcConnection("dsn=scc_inventarios;uid=" & class_ConexionODBC.vuid & ";pwd=" & class_ConexionODBC.vpwd & ";SERVER=localhost;DATABASE=scc_fresca;OPTION=74481848")
        fresca.Open()
        Try
            class_ConexionODBC.CONN = fresca
            class_ConexionODBC.vdb = "scc_fresca"
            Dim resultado As Integer
            Dim mensajes = Responder(Sub() resultado = mod_declaraciones.VerificoVersion())
            Assert.Equal(1, resultado)
            Assert.Empty(mensajes)
            Assert.Equal(vsistema_version, LIBRERIAS.Version_Sistema_BD())
            Assert.Equal(3L, CLng(Valor("SELECT count(*) FROM information_schema.views WHERE table_schema = 'scc_fresca' AND table_name IN ('view_destinatarios', 'view_ventas_detalle', 'view_productos')")))
            Assert.Equal(0, mod_declaraciones.VerificoVersion())
            ' Si la reconstruccion de una vista falla, la version no se marca y el proximo inicio lo intenta otra vez.
            Valor("UPDATE version SET version = '3.0.1'")
            Valor("ALTER TABLE factura DROP COLUMN remito_interno")
            Assert.NotEmpty(Responder(Sub() mod_declaraciones.VerificoVersion()))
            Assert.Equal("3.0.1", LIBRERIAS.Version_Sistema_BD())
        Finally
            class_ConexionODBC.CONN = principal
            class_ConexionODBC.vdb = base
            fresca.Close()
            Mysql("mysql -uroot -e 'DROP DATABASE scc_fresca'")
        End Try
    End Sub

End Class
