<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class InicioTests

    <Fact>
    Public Sub VentanaPrincipalMuestraSuMenu()
        Dim f = LanteVia.My.MyProject.Forms.inicioCentral
        Dim captions = f.MenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) Replace(i.Text, "&", "")).ToList()
        Assert.Contains("Archivo", captions)
        Assert.Contains("Productos", captions)
        Assert.Contains("Clientes", captions)
        Assert.True(f.SubMenuVentas.Text.Length > 0)
    End Sub

End Class
