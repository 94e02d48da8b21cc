''' <summary>
''' La actualizacion remota: la base de intercambio (conf_remoto) que recibe las entregas a los
''' negocios habilitados y guarda su registro, y la tienda web (conf_com) que recibe los productos
''' marcados para la web. Las dos son las bases de reemplazo de este equipo (stubs/remoto.sql y
''' stubs/tienda.sql), y se configuran en Configuracion_ABM como lo haria el usuario.
''' </summary>
Public Class RemotoTests

    ''' <summary>
    ''' Name of the exchange database, written into tdb_bd by CargoDatosRemotos and passed to
    ''' ValorRemoto to read back what was published.
    ''' </summary>
    Private Const Intercambio As String = "scc_intercambio"
    ''' <summary>
    ''' Name of the web store database, written into tcom_db; the connection test also uses it as a
    ''' wrong exchange database because it has no productos_remito table.
    ''' </summary>
    Private Const Tienda As String = "tienda_web"
    ''' <summary>
    ''' The same credentials serve both remote databases, both in the form fields and in
    ''' ValorRemoto's connection string.
    ''' </summary>
    Private Const UsuarioRemoto As String = "remoto"
    Private Const ClaveRemota As String = "remoto"

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test starts from an administrator
    ''' session.
    ''' </summary>
    Public Sub New()
        IngresarAdministrador()
    End Sub

    ''' <summary>
    ''' Ten uppercase hex characters from a fresh GUID, so names and codes built from it don't
    ''' collide with rows left by earlier runs.
    ''' </summary>
    Private Shared Function Unico() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 10).ToUpper()
    End Function

    ''' <summary>Un valor de una de las bases remotas, con su propia conexion.</summary>
    Private Shared Function ValorRemoto(ByVal base As String, ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        ' Opens a separate ODBC connection for each call through the same DSN, overriding user,
        ' password and database, so the remote bases are read without touching the application's
        ' own connection.
        Using cn As New OdbcConnection("dsn=sccprof;uid=" & UsuarioRemoto & ";pwd=" & ClaveRemota & ";SERVER=localhost;DATABASE=" & base & ";")
            cn.Open()
            Dim cmd As New OdbcCommand(sql, cn)
            ' ODBC binds parameters to the ? placeholders by position, so names stay empty and the
            ' argument order must match the SQL.
            For Each p In parametros
                cmd.Parameters.Add(New OdbcParameter("", p))
            Next
            ' Returns the first column of the first row, or Nothing when the query yields no rows.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Elige un apartado de la barra de Configuracion_ABM con un clic, como el usuario.</summary>
    Private Shared Sub Apartado(ByVal f As Configuracion_ABM, ByVal indice As Integer)
        ' Searches the whole control tree by name; indexing (0) throws if the bar isn't found.
        Dim barra = CType(f.Controls.Find("OutlookBar1", True)(0), OutlookStyleControls.OutlookBar)
        ' The click lands 2 pixels inside the indice-th button, e.g. indice 7 with 30-pixel
        ' buttons gives y = 212; raising the protected OnMouseClick makes the bar react as to a
        ' real click.
        Disparar(barra, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, indice * barra.ButtonHeight + 2, 0))
    End Sub

    ''' <summary>Carga en Configuracion_ABM los datos de las dos bases de este equipo.</summary>
    Private Shared Sub CargoDatosRemotos(ByVal f As Configuracion_ABM)
        ' The tdb_ fields describe the exchange base and the tcom_ fields the web store.
        f.tdb_host.Text = "localhost"
        f.tdb_usu.Text = UsuarioRemoto
        f.tdb_pas.Text = ClaveRemota
        f.tdb_bd.Text = Intercambio
        f.tcom_host.Text = "localhost"
        f.tcom_usu.Text = UsuarioRemoto
        f.tcom_pas.Text = ClaveRemota
        f.tcom_db.Text = Tienda
    End Sub

    ''' <summary>Guarda la configuracion remota desde Configuracion_ABM.</summary>
    Private Shared Sub Configurar(ByVal sincronizaWeb As Boolean)
        ' Show raises Load before the fields are filled, so anything the form loads is replaced by
        ' the values below.
        Dim f As New Configuracion_ABM
        f.Show()
        CargoDatosRemotos(f)
        ' Whether products go to the web store is saved with the rest; the web test turns it on
        ' and the delivery tests turn it off.
        f.tcom_sincroniza.Checked = sincronizaWeb
        Dim mensajes = Responder(Sub() f.menuGuardar.PerformClick())
        f.Close()
        f.Dispose()
        ' Fails the calling test at once if the configuration wasn't stored, before any remote
        ' check runs.
        Assert.Contains("La operación fue realizada correctamente", mensajes)
    End Sub

    ''' <summary>Un negocio como lo carga Negocios_ABM; devuelve su id.</summary>
    Private Shared Function Negocio(ByVal desc As String, ByVal controlaStock As Integer) As Long
        ' stock_cont takes controlaStock: 1 for the source depot in Entrega, 0 for the branches.
        Valor("INSERT INTO negocios (descrip, prefijo, stock_env, stock_rec, stock_cont) VALUES (?, 'NEG', 1, 1, ?)", desc, controlaStock)
        ' The id is found by description, which Unico keeps distinct between calls.
        Return CLng(Valor("SELECT id FROM negocios WHERE descrip = ?", desc))
    End Function

    ''' <summary>Habilita o no un negocio para la actualizacion remota desde su pantalla.</summary>
    Private Shared Sub HabilitoRemoto(ByVal id As Long, ByVal habilita As Boolean, ByVal nombreRemoto As String)
        Dim f = LanteVia.My.MyProject.Forms.Negocios_HABILITA_REMOTO
        ' Set before Show, so the id is in place when the form loads.
        f.vNegocioID = id
        f.Show()
        ' tsinc is the enable flag and tneg the name of the business in the exchange base;
        ' menuAplicar stores both.
        f.tsinc.Checked = habilita
        f.tneg.Text = nombreRemoto
        f.menuAplicar.PerformClick()
        ' Disposing the default instance lets the next access to My.Forms create a fresh one, so
        ' HabilitoRemoto can run twice in a row.
        f.Close()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Una entrega de un producto desde un deposito con stock hasta el destino, guardada con
    ''' ENTREGAS_ABM; devuelve el numero de la entrega y los mensajes del guardado.
    ''' </summary>
    Private Shared Function Entrega(ByVal destino As String, ByVal codigo As String, ByRef mensajes As List(Of String)) As Long
        Dim desc As String = "DEPOSITO " & Unico()
        ' Matches the combo format "NEG<id> - <description>", e.g. "NEG42 - DEPOSITO 1A2B3C4D5E";
        ' the text before the first space, "NEG42", is the depot code given 5 units below.
        Dim origen As String = "NEG" & Negocio(desc, 1) & " - " & desc
        Valor("INSERT INTO productos_dep (prod_id, dep_id, prod_stock_act) VALUES (?,?,5)", codigo, origen.Split(" "c)(0))
        Dim f As New ENTREGAS_ABM
        f.Show()
        f.cori.Text = origen
        f.cdes.Text = destino
        f.tcod.Text = codigo
        ' Enter adds the product typed in tcod; exactly one grid line must result.
        Responder(Sub() Disparar(f, "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
        Assert.Equal(1, f.grilla.Rows.Count)
        ' Closing saves the delivery; its messages go back through the ByRef argument so callers
        ' can check the publishing report.
        mensajes = Responder(Sub() f.bcerrar.PerformClick())
        f.Close()
        f.Dispose()
        ' The destination is new in each test, so the highest fact_id for it is the delivery just
        ' saved.
        Return CLng(Valor("SELECT MAX(fact_id) FROM factura WHERE destino = ?", destino))
    End Function

    <Fact>
    Public Sub ProbarConexionDelIntercambioYDeLaWebResponden()
        Dim f As New Configuracion_ABM
        f.Show()
        CargoDatosRemotos(f)
        ' The exchange connection is tested with section 7 selected and the web connection with
        ' section 0.
        Apartado(f, 7)
        Dim mensajes = Responder(Sub() f.bProbarConexionRemota.PerformClick())
        ' Una base que existe pero no es la de intercambio no tiene productos_remito.
        f.tdb_bd.Text = Tienda
        mensajes.AddRange(Responder(Sub() f.bProbarConexionRemota.PerformClick()))
        Apartado(f, 0)
        mensajes.AddRange(Responder(Sub() f.bProbarConn.PerformClick()))
        ' A changed password makes the last click fail, so its message must name the same host and
        ' database.
        f.tcom_pas.Text = "otra " & Unico()
        mensajes.AddRange(Responder(Sub() f.bProbarConn.PerformClick()))
        f.Close()
        f.Dispose()
        ' Messages arrive in click order: exchange success, wrong exchange base, web success, web
        ' failure.
        Assert.Equal(4, mensajes.Count)
        Assert.Contains("Conexion Exitosa", mensajes(0))
        Assert.StartsWith("Atencion la base de datos es incorrecta", mensajes(1))
        Assert.StartsWith("Prueba de Conexion Web", mensajes(2))
        Assert.Contains("Conectado a", mensajes(2))
        Assert.StartsWith("Error en la Conexion con la Web: localhost - " & Tienda, mensajes(3))
    End Sub

    <Fact>
    Public Sub ProductoMarcadoParaLaWebSeEnviaALaTienda()
        ' Saves the current web sync flag, because Configurar(True) changes it for every later
        ' test.
        Dim sincronizaba As Object = Valor("SELECT com_host_sinc FROM conf_com WHERE com_id = 1")
        Configurar(True)
        Try
            Dim codigo As String = "W" & Unico()
            ' A random nine-digit number used as cod_alt, which becomes products_id in the store.
            Dim codAlt As String = CStr(New Random().Next(100000000, 999999999))
            Dim f As New Productos_ABM
            f.Show()
            f.tcod.Text = codigo
            f.tdes.Text = "WEB " & codigo
            f.tprecos.Text = "80"
            f.tpre1.Text = "150"
            f.tcodalt.Text = codAlt
            f.cweb.Checked = True
            Dim mensajes = Responder(Sub() f.menuGuardar.PerformClick())
            Assert.Contains("La operación fue realizada correctamente", mensajes)
            ' Guardar lo deja en la cola de la web.
            Assert.Equal(codAlt, Valor("SELECT cod_alt FROM actualizacion_remota WHERE prod_id = ?", codigo))
            Assert.True(f.bEnviarWeb.Visible)
            mensajes = Responder(Sub() f.bEnviarWeb.PerformClick())
            mensajes.AddRange(Responder(Sub() f.bVerRemoto.PerformClick()))
            f.Close()
            f.Dispose()
            ' Store rows are keyed by cod_alt: products_model holds the local code, products_price
            ' the tpre1 price (150, not the 80 cost), and the name is in products_description.
            Assert.Equal(codigo, ValorRemoto(Tienda, "SELECT products_model FROM products WHERE products_id = ?", codAlt))
            Assert.Equal(150.0, Convert.ToDouble(ValorRemoto(Tienda, "SELECT products_price FROM products WHERE products_id = ?", codAlt)))
            Assert.Equal("WEB " & codigo, ValorRemoto(Tienda, "SELECT products_name FROM products_description WHERE products_id = ?", codAlt))
            Assert.Contains("Producto en la web: WEB " & codigo, mensajes)
        Finally
            ' Restores the flag even when an assertion failed, then reloads the commercial
            ' configuration so the in-memory copy matches.
            Valor("UPDATE conf_com SET com_host_sinc = ? WHERE com_id = 1", sincronizaba)
            LIBRERIAS.RecuperoConf_Comercial()
        End Try
    End Sub

    <Fact>
    Public Sub EntregaAUnNegocioHabilitadoLlegaAlIntercambioYAlRegistroRemoto()
        ' With web sync off, only the exchange base takes part.
        Configurar(False)
        Dim desc As String = "SUCURSAL " & Unico()
        Dim id As Long = Negocio(desc, 0)
        Dim nombreRemoto As String = "REMOTO " & desc
        HabilitoRemoto(id, True, nombreRemoto)
        ' act_remoto = 1 confirms the enabling was stored.
        Assert.Equal(1L, Convert.ToInt64(Valor("SELECT act_remoto FROM negocios WHERE id = ?", id)))
        Dim codigo As String = "E" & Unico()
        ' Inserted directly with no stock, only so Entrega can add it.
        Valor("INSERT INTO productos (prod_id, prod_descrip, prod_pre1) VALUES (?, ?, 90)", codigo, "ENVIO " & codigo)
        Dim destino As String = "NEG" & id & " - " & desc
        Dim mensajes As List(Of String) = Nothing
        Dim numero As Long = Entrega(destino, codigo, mensajes)

        Assert.Contains(mensajes, Function(m) m.StartsWith("Proceso Finalizado.") And m.Contains("Se Publicaron 1 Articulos"))
        ' Exchange rows are found by the remote name given to HabilitoRemoto and the delivery
        ' number as text, not by the local id.
        Assert.Equal(codigo, ValorRemoto(Intercambio, "SELECT prod_id FROM productos_remito WHERE negocio_dest = ? AND remito_scci = ?", nombreRemoto, numero.ToString))
        Assert.Equal(1.0, Convert.ToDouble(ValorRemoto(Intercambio, "SELECT cant_recibidos FROM productos_remito WHERE negocio_dest = ? AND remito_scci = ?", nombreRemoto, numero.ToString)))
        ' estado_web on the local factura marks the delivery as sent.
        Assert.Equal("ENVIADO", Valor("SELECT estado_web FROM factura WHERE fact_id = ?", numero))

        Dim lista As New SUCESOS_REMOTO_LIST
        lista.Show()
        lista.tdes.Text = "Entrega # " & numero & " | Destino: " & destino
        ' The log is searched with the tdes filter; its only row must hold the event text in the
        ' third column, prefixed with "Publicacion" and ending with the item count.
        lista.menuNuevo.PerformClick()
        Assert.Equal(1, lista.grilla.Rows.Count)
        Assert.Equal("Publicacion Entrega # " & numero & " | Destino: " & destino & " | Cantidad Items: 1", lista.grilla(2, 0).Value)
        lista.Close()
        lista.Dispose()
    End Sub

    <Fact>
    Public Sub EntregaAUnNegocioSinHabilitarNoSePublica()
        Configurar(False)
        Dim desc As String = "SUCURSAL " & Unico()
        Dim id As Long = Negocio(desc, 0)
        HabilitoRemoto(id, True, "REMOTO " & desc)
        ' Enabling and then disabling checks that the second call clears the first.
        HabilitoRemoto(id, False, "")
        Dim codigo As String = "E" & Unico()
        Valor("INSERT INTO productos (prod_id, prod_descrip, prod_pre1) VALUES (?, ?, 90)", codigo, "LOCAL " & codigo)
        Dim mensajes As List(Of String) = Nothing
        Dim numero As Long = Entrega("NEG" & id & " - " & desc, codigo, mensajes)

        ' Without publishing, closing the delivery shows no message at all.
        Assert.Empty(mensajes)
        Assert.Equal(0L, Convert.ToInt64(ValorRemoto(Intercambio, "SELECT COUNT(*) FROM productos_remito WHERE remito_scci = ?", numero.ToString)))
        ' Nothing reached the exchange base for this number and estado_web stays empty.
        Assert.Equal("", Valor("SELECT estado_web FROM factura WHERE fact_id = ?", numero))
    End Sub

End Class
