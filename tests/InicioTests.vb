<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class InicioTests

    ''' <summary>
    ''' La ventana principal se muestra como al iniciar el programa: abre el inicio de sesion,
    ''' reconstruye su menu en castellano y recibe las pantallas del menu como hijas.
    ''' </summary>
    <Fact>
    Public Sub VentanaPrincipalMuestraSuMenuYRecibeSusPantallas()
        IngresarAdministrador()
        Dim f As New inicioCentral
        Dim vioInicio As Boolean
        ConDialogos(Sub() f.Show(), Sub(d)
                                        vioInicio = TypeOf d Is inicioLogin
                                        d.Close()
                                    End Sub)
        Assert.True(vioInicio)
        Dim captions = f.MenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) Replace(i.Text, "&", "")).ToList()
        Assert.Contains("Archivo", captions)
        Assert.Contains("Productos", captions)
        Assert.Contains("Clientes", captions)
        Assert.Equal(Format(Now, "dd/MM/yyyy"), f.BarraEstado_Fecha.Text)
        f.SucesosToolStripMenuItem.PerformClick()
        Assert.Contains(LanteVia.My.MyProject.Forms.Logs_LIST, f.MdiChildren)
        Assert.True(f.Controls.OfType(Of MdiClient)().Single().Visible)
        LanteVia.My.MyProject.Forms.Logs_LIST.Close()
        f.Close()
    End Sub

End Class
