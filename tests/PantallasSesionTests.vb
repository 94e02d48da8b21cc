Imports System.IO

Public Class PantallasSesionTests

    <Fact>
    Public Sub ConexionSeProbadaYGuardaEnElRegistro()
        IngresarAdministrador()
        Dim conexion = LanteVia.My.MyProject.Forms.Configuracion_Conexion
        conexion.Show()
        ' The connection screen shows the database name held in class_ConexionODBC.vdb, so before
        ' any save the field must already match that value.
        Assert.Equal(class_ConexionODBC.vdb, conexion.tbd.Text)
        ' Sin probar no se guarda.
        Assert.Contains(Responder(Sub() conexion.menuGuardar.PerformClick()), Function(m) m.Contains("no ha sido probada"))
        ' Probing the connection is what lets the next save through; the save just before it,
        ' without a probe, was refused.
        Assert.Contains(Responder(Sub() conexion.menuProbarCon.PerformClick()), Function(m) m.Contains("exitosamente"))
        Assert.Contains(Responder(Sub() conexion.menuGuardar.PerformClick()), Function(m) m.Contains("modificados correctamente"))
        ' After the save, the login window's accept button is expected to be disabled; the test
        ' turns it back on at the end so later tests that log in do not find it off.
        Assert.False(LanteVia.My.MyProject.Forms.inicioLogin.baceptar.Enabled)
        ' Reads DATABASE from the machine's ODBC DSN key named by vsistema_DSN, which shows that
        ' the save reached the registry.
        Assert.Equal(class_ConexionODBC.vdb, Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "DATABASE", Nothing))
        LanteVia.My.MyProject.Forms.inicioLogin.baceptar.Enabled = True
    End Sub

    <Fact>
    Public Sub SucesosSeFiltranYExportan()
        IngresarAdministrador()
        ' A fresh GUID in the message means the search below matches exactly one event, even with
        ' events left in the log by earlier runs.
        Dim marca = "suceso " & Guid.NewGuid().ToString("N")
        class_ConexionODBC.CargoEventoLog("Prueba", marca)
        Dim logs = LanteVia.My.MyProject.Forms.Logs_LIST
        logs.Show()
        logs.tbus.Text = marca
        logs.menuBuscar.PerformClick()
        Assert.Equal(1, logs.grilla.RowCount)
        Responder(Sub() logs.menuExportar.PerformClick())
        ' The export is written as sucesos_list.csv in the program's startup folder.
        Assert.Contains(marca, File.ReadAllText(Path.Combine(Application.StartupPath, "sucesos_list.csv")))
        logs.menuSalir.PerformClick()
        ' Salir only hides the log window here, so Visible is false.
        Assert.False(logs.Visible)
    End Sub

    <Fact>
    Public Sub AlertasListaLosProductosBajoSuStockCritico()
        IngresarAdministrador()
        ' "ALE" plus eight hex characters gives a product code that no earlier run will have used.
        Dim critico = "ALE" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A current stock of 1 is below the critical stock of 5, so the product must appear among
        ' the alerts.
        Valor("INSERT INTO productos (prod_id, prod_descrip, prod_stock_act, prod_stock_cri) VALUES (?, 'Producto en alerta', 1, 5)", critico)
        Dim central = LanteVia.My.MyProject.Forms.inicioCentral
        ' Rebuilds the alert menu caption from the database before the list is opened.
        LIBRERIAS.ALERTAS_TEXTO_BOTON(central.menuAlerta)
        Dim alertas As New ALERTAS_LIST
        alertas.Show()
        Dim codigos = alertas.grilla.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToList()
        Assert.Contains(critico, codigos)
        ' The caption's count must equal the number of rows in the alert grid, for example
        ' "ALERTAS (3)" for three rows.
        Assert.Equal("ALERTAS (" & codigos.Count & ")", central.menuAlerta.Text)
        alertas.Close()
    End Sub

End Class
