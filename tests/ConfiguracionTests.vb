Imports System.IO

Public Class ConfiguracionTests

    ''' <summary>
    ''' The shared default instance of the main form, so every test works through the same menus.
    ''' </summary>
    Private ReadOnly Property Central As inicioCentral
        Get
            Return LanteVia.My.MyProject.Forms.inicioCentral
        End Get
    End Property

    ''' <summary>Hace clic en el boton numero i de la barra de Configuracion_ABM, como el usuario.</summary>
    Private Sub ElegirPanel(ByVal conf As Configuracion_ABM, ByVal i As Integer)
        ' Find searches nested controls because of the True argument. The [0] index throws if the
        ' bar is missing.
        Dim barra = CType(conf.Controls.Find("OutlookBar1", True)(0), OutlookStyleControls.OutlookBar)
        ' Clicks the vertical centre of button i: y = i * ButtonHeight + ButtonHeight \ 2. For
        ' example, with ButtonHeight 30 and i = 2, y = 60 + 15 = 75, at x = 10.
        Disparar(barra, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, i * barra.ButtonHeight + barra.ButtonHeight \ 2, 0))
    End Sub

    <Fact>
    Public Sub ConfiguracionGuardaUnValorDeCadaPanelYSeLeeAlReingresar()
        IngresarAdministrador()
        ' A 6-character marker makes the saved values unique to this run.
        Dim marca = Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Lo que leen otras pantallas (encabezado de remito, puerto fiscal, punto de venta) se repone al final.
        Dim anterior = CStr(Valor("SELECT concat_ws('|', enc_remito, ifnull((SELECT sys_impresora_fiscal_port FROM conf_local WHERE host = ?), '1'), ifnull((SELECT pto_venta FROM conf_local WHERE host = ?), '')) FROM config_tickets WHERE ctic_id = 1", vclass_login.HostUsuario, vclass_login.HostUsuario)).Split("|"c)
        ' Holds the opposite of the current check state, so the save always changes the value
        ' whatever it was before.
        Dim detAdm As Boolean
        Dim visibles As New List(Of String)
        ' The configuration form opens as a modal, and the whole test runs inside the one visit
        ' ConDialogos makes to it.
        Dim mensajes = ConDialogos(Sub() Central.ConfiguracionDelSistemaToolStripMenuItem.PerformClick(),
                                   Sub(f)
                                       Dim conf = CType(f, Configuracion_ABM)
                                       ' The panels are listed in the same order as the bar's
                                       ' buttons, so click i should show only paneles(i).
                                       Dim paneles() As GroupBox = {conf.confCom, conf.ConfTickets, conf.ConfSistema, conf.ConfSeg, conf.ConfBarcode, conf.confVentas, conf.confFacEle, conf.confBD}
                                       For i = 0 To 7
                                           ElegirPanel(conf, i)
                                           ' Records the names of the panels visible after each
                                           ' click. A single name per entry means each button
                                           ' shows its own panel alone.
                                           visibles.Add(String.Join(",", paneles.Where(Function(p) p.Visible).Select(Function(p) p.Name)))
                                       Next
                                       conf.tcom_tel.Text = "tel " & marca
                                       conf.tenc_rem.Text = "enc " & marca
                                       conf.csys_port.Text = "7"
                                       detAdm = Not conf.seg_det_adm.Checked
                                       conf.seg_det_adm.Checked = detAdm
                                       ' ToString uses the current culture, so the decimal
                                       ' separator is the one the form parses. The check on reread
                                       ' builds 12.5 the same way.
                                       conf.tcodmarsup.Text = (12.5).ToString()
                                       conf.ven_dias_cad.Text = "45"
                                       conf.tptovta.Text = "0009"
                                       conf.tdb_bd.Text = "bd" & marca
                                       ' Saving and leaving in the same visit lets the Responder
                                       ' inside ConDialogos capture the save message.
                                       conf.menuGuardar.PerformClick()
                                       conf.menuSalir.PerformClick()
                                   End Sub)
        Try
            Assert.Equal({"confCom", "ConfTickets", "ConfSistema", "ConfSeg", "ConfBarcode", "confVentas", "confFacEle", "confBD"}, visibles)
            Assert.Contains(mensajes, Function(m) m.Contains("correctamente"))
            Assert.Equal("tel " & marca, CStr(Valor("SELECT com_telefono FROM conf_com WHERE com_id = 1")))
            Assert.Equal("enc " & marca, CStr(Valor("SELECT enc_remito FROM config_tickets WHERE ctic_id = 1")))
            ' The fiscal port is stored for each host in conf_local, keyed by the logged-in host.
            Assert.Equal("7", CStr(Valor("SELECT sys_impresora_fiscal_port FROM conf_local WHERE host = ?", vclass_login.HostUsuario)))
            Assert.Equal(If(detAdm, 1, 0), CInt(Valor("SELECT seg_det_adm FROM conf_seguridad WHERE seg_id = 1")))
            Assert.Equal(12.5, CDbl(Valor("SELECT cod_margen_sup FROM conf_codebar WHERE cod_id = 1")))
            Assert.Equal(45, CInt(Valor("SELECT ven_dias_cad FROM conf_ventas WHERE ven_id = 1")))
            Assert.Equal("0009", CStr(Valor("SELECT pto_venta FROM conf_local WHERE host = ?", vclass_login.HostUsuario)))
            Assert.Equal("bd" & marca, CStr(Valor("SELECT conf_bd FROM conf_remoto WHERE conf_id = 1")))

            ' Al volver a ingresar la pantalla muestra lo guardado.
            Ingresar(Usuario, Clave)
            Dim leido As String = ""
            ConDialogos(Sub() Central.ConfiguracionDelSistemaToolStripMenuItem.PerformClick(),
                        Sub(f)
                            Dim conf = CType(f, Configuracion_ABM)
                            leido = String.Join("|", conf.tcom_tel.Text, conf.tenc_rem.Text, conf.csys_port.Text, conf.seg_det_adm.Checked,
                                                conf.tcodmarsup.Text, conf.ven_dias_cad.Text, conf.tptovta.Text, conf.tdb_bd.Text)
                            conf.menuSalir.PerformClick()
                        End Sub)
            Assert.Equal(String.Join("|", "tel " & marca, "enc " & marca, "7", detAdm, (12.5).ToString(), "45", "0009", "bd" & marca), leido)
        Finally
            ' Runs even when a check fails, so the values other screens read are put back.
            Valor("UPDATE config_tickets SET enc_remito = ? WHERE ctic_id = 1", anterior(0))
            Valor("UPDATE conf_local SET sys_impresora_fiscal_port = ?, pto_venta = ? WHERE host = ?", anterior(1), anterior(2), vclass_login.HostUsuario)
            ' conf_sistema also receives the old port, so both port columns end up with the
            ' previous value.
            Valor("UPDATE conf_sistema SET sys_impresora_fiscal_port = ? WHERE sys_id = 1", anterior(1))
            ' Logs in again after restoring, as the test did before reading the saved values.
            Ingresar(Usuario, Clave)
        End Try
    End Sub

    ''' <summary>
    ''' Factura A y B: la posicion de un campo se guarda en Configuracion_PARAM y vuelve al reabrirlo,
    ''' la cantidad de items se guarda, y la impresion de prueba sale por la impresora por defecto
    ''' con el campo en su lugar.
    ''' </summary>
    <Fact>
    Public Sub FacturasPreimpresasGuardanCamposEImprimenLaPrueba()
        IngresarAdministrador()
        ' La ventana principal a la vista, como en el programa, para que muestre sus pantallas hijas.
        If Not Central.Visible Then ConDialogos(Sub() Central.Show(), Sub(login) login.Close())
        Central.ConfiguracionFacturaAToolStripMenuItem.PerformClick()
        Dim a = LanteVia.My.MyProject.Forms.Configuracion_FactA
        ' The arguments pass this form's controls, the factura name used in conf_facturas, the
        ' conf_sistema column with the item count, and a text the printed test page must contain.
        UnaFactura(a, a.bdetalle, a.tcan, a.menuGuardar, a.menuExportar, a.menuSalir, "FacturaA", "sys_can_item_fa", "CANILLA METAL 1 D")
        Central.ConfiguracionFacturaBToolStripMenuItem.PerformClick()
        Dim b = LanteVia.My.MyProject.Forms.Configuracion_FactB
        UnaFactura(b, b.bdetalle, b.tcan, b.menuGuardar, b.menuExportar, b.menuSalir, "FacturaB", "sys_can_item_fb", "GRIFERIA SOBREMESADA")
        Ingresar(Usuario, Clave)
    End Sub

    Private Sub UnaFactura(ByVal fact As Form, ByVal bdetalle As Button, ByVal tcan As TextBox, ByVal guardar As ToolStripButton,
                           ByVal imprimir As ToolStripButton, ByVal salir As ToolStripButton, ByVal factura As String, ByVal columna As String, ByVal muestra As String)
        ' The test expects printing to leave a PDF file in the PDF folder under the user profile.
        Dim carpeta = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Built with the current culture, like any decimal typed into the form.
        Dim izq = (1.5).ToString()
        Dim leido As String = ""
        Assert.True(fact.Visible)
        ' The first visit saves the margins. The second visit reopens the same field only to read
        ' them back, so the check proves the values are loaded from storage.
        ConDialogos(Sub() bdetalle.PerformClick(),
                    Sub(f)
                        Dim param = CType(f, Configuracion_PARAM)
                        param.tmar_izq.Text = izq
                        param.tmar_sup.Text = "9"
                        param.ttam.Text = "11"
                        param.menuGuardar.PerformClick()
                    End Sub)
        ConDialogos(Sub() bdetalle.PerformClick(),
                    Sub(f)
                        Dim param = CType(f, Configuracion_PARAM)
                        ' lcampo carries the label of the field being edited.
                        leido = param.lcampo.Text & "|" & param.tmar_izq.Text & "|" & param.tmar_sup.Text & "|" & param.ttam.Text
                        param.menuSalir.PerformClick()
                    End Sub)
        Assert.Equal("Detalle del Producto|" & izq & "|9|11", leido)
        ' The left margin is stored for the 'Producto' field under this factura name.
        Assert.Equal(1.5, CDbl(Valor("SELECT margen_izq FROM conf_facturas WHERE factura = ? AND campo = 'Producto'", factura)))

        ' The current item count is kept so it can be written back after the save is checked.
        Dim items = CInt(Valor("SELECT " & columna & " FROM conf_sistema"))
        tcan.Text = "6"
        ' A numeric count is saved without any message.
        Assert.Empty(Responder(Sub() guardar.PerformClick()))
        Assert.Equal(6, CInt(Valor("SELECT " & columna & " FROM conf_sistema")))
        ' Los items por hoja vuelven a su valor: la facturacion los usa.
        Valor("UPDATE conf_sistema SET " & columna & " = ?", items)

        ' Lists the PDFs that exist before printing, so only files created by this print are
        ' counted.
        Dim antes = Directory.GetFiles(carpeta, "*.pdf")
        Assert.Empty(Responder(Sub() imprimir.PerformClick()))
        Dim nuevos As String() = {}
        ' Polls up to 60 times at 500 ms, about 30 seconds, until a new PDF appears.
        For i = 1 To 60
            nuevos = Directory.GetFiles(carpeta, "*.pdf").Except(antes).ToArray()
            If nuevos.Length > 0 Then Exit For
            Threading.Thread.Sleep(500)
        Next
        ' A short extra wait gives the printer output time to finish writing the file.
        Threading.Thread.Sleep(500)
        ' pdftotext with "-" writes the text to standard output. Select is lazy, so the processes
        ' run when Assert.Contains enumerates. If no file appeared, the list is empty and the
        ' check fails.
        Dim textos = nuevos.Select(Function(x) Process.Start(New ProcessStartInfo("pdftotext", """" & x & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd())
        Assert.Contains(textos, Function(t) t.Contains(muestra))
        ' Closes the factura form so the next one opens from a clean state.
        salir.PerformClick()
    End Sub

    <Fact>
    Public Sub NegocioSeCreaEditaYElimina()
        IngresarAdministrador()
        Dim nombre = "Negocio " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim filas As New List(Of Integer)
        Dim editado As String = ""
        ' Creating, editing and deleting the business all happen inside the single visit
        ' ConDialogos makes to the Negocios_ABM modal.
        Dim mensajes = ConDialogos(Sub() Central.NegociosToolStripMenuItem.PerformClick(),
                                   Sub(f)
                                       Dim abm = CType(f, Negocios_ABM)
                                       abm.menuNuevo.PerformClick()
                                       abm.tdes.Text = nombre
                                       abm.tord.Text = "3"
                                       abm.cenv_stock.Checked = True
                                       abm.menuGuardar.PerformClick()
                                       abm.tbus.Text = nombre
                                       abm.menuBuscar.PerformClick()
                                       ' filas collects the grid row count after each search and
                                       ' after the delete. The expected counts are 1, 1 and 0.
                                       filas.Add(abm.grilla.RowCount)
                                       ' Setting CurrentCell and then raising the protected
                                       ' OnCellClick loads the row into the edit fields, so the
                                       ' following changes apply to that business.
                                       abm.grilla.CurrentCell = abm.grilla.Item(0, 0)
                                       Disparar(abm.grilla, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                                       abm.tdes.Text = nombre & " B"
                                       abm.tord.Text = "4"
                                       abm.crec_stock.Checked = True
                                       abm.menuGuardar.PerformClick()
                                       ' Read right after saving the edit. The expected value
                                       ' "4|1|1" shows tord stored as talonario, the send flag
                                       ' kept and the receive flag now set.
                                       editado = CStr(Valor("SELECT concat(talonario, '|', stock_env, '|', stock_rec) FROM negocios WHERE descrip = ?", nombre & " B"))
                                       abm.tbus.Text = nombre & " B"
                                       abm.menuBuscar.PerformClick()
                                       filas.Add(abm.grilla.RowCount)
                                       abm.grilla.CurrentCell = abm.grilla.Item(0, 0)
                                       Disparar(abm.grilla, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                                       ' The delete asks for confirmation. Responder answers Yes
                                       ' and keeps the question text, which names the item.
                                       abm.menuEliminar.PerformClick()
                                       filas.Add(abm.grilla.RowCount)
                                       abm.menuSalir.PerformClick()
                                   End Sub)
        Assert.Equal({1, 1, 0}, filas)
        Assert.Equal("4|1|1", editado)
        Assert.Contains(mensajes, Function(m) m.Contains("eliminar el item " & nombre & " B"))
        ' LIKE with nombre followed by "%" covers both the original and the " B" name, so neither
        ' row may remain.
        Assert.Equal(0L, CLng(Valor("SELECT count(*) FROM negocios WHERE descrip LIKE ?", nombre & "%")))
    End Sub

    <Fact>
    Public Sub NegocioSeHabilitaParaActualizacionRemota()
        IngresarAdministrador()
        Dim nombre = "Remoto " & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Inserted directly, with only a name and a talonario.
        Valor("INSERT INTO negocios (descrip, talonario) VALUES (?, 1)", nombre)
        Dim id = CLng(Valor("SELECT id FROM negocios WHERE descrip = ?", nombre))
        Dim mostrado As String = ""
        ConDialogos(Sub() Central.NegociosToolStripMenuItem.PerformClick(),
                    Sub(f)
                        Dim abm = CType(f, Negocios_ABM)
                        ' A search for a name that does not exist leaves the grid empty.
                        ' menuRemoto is then clicked with no row, and any message it shows is
                        ' answered by the outer Responder.
                        abm.tbus.Text = "Sin " & nombre
                        abm.menuBuscar.PerformClick()
                        abm.menuRemoto.PerformClick()
                        abm.tbus.Text = nombre
                        abm.menuBuscar.PerformClick()
                        abm.grilla.CurrentCell = abm.grilla.Item(0, 0)
                        ' The inner ConDialogos has its own set of forms it has already handled,
                        ' so it also sees the open Negocios_ABM. TryCast skips every form that is
                        ' not the remote-enable dialog.
                        ConDialogos(Sub() abm.menuRemoto.PerformClick(),
                                    Sub(r)
                                        Dim remoto = TryCast(r, Negocios_HABILITA_REMOTO)
                                        If remoto Is Nothing Then Exit Sub
                                        remoto.tsinc.Checked = True
                                        remoto.tneg.Text = "sucursal-norte"
                                        remoto.menuAplicar.PerformClick()
                                        ' Closes the dialog after applying, so menuRemoto's call
                                        ' returns.
                                        remoto.Close()
                                    End Sub)
                        ' Al volver a abrirla muestra lo aplicado.
                        ConDialogos(Sub() abm.menuRemoto.PerformClick(),
                                    Sub(r)
                                        Dim remoto = TryCast(r, Negocios_HABILITA_REMOTO)
                                        If remoto Is Nothing Then Exit Sub
                                        ' Checked turns into "True" or "False" when joined, which
                                        ' is what the later check expects.
                                        mostrado = remoto.tsinc.Checked & "|" & remoto.tneg.Text
                                        remoto.Close()
                                    End Sub)
                        abm.menuSalir.PerformClick()
                    End Sub)
        ' act_remoto is set to 1 and the business name is stored, confirming the apply wrote to
        ' this business's row.
        Assert.Equal(1L, CLng(Valor("SELECT act_remoto FROM negocios WHERE id = ?", id)))
        Assert.Equal("sucursal-norte", CStr(Valor("SELECT act_remoto_negocio FROM negocios WHERE id = ?", id)))
        Assert.Equal("True|sucursal-norte", mostrado)
        ' Removes the business so later searches do not find it.
        Valor("DELETE FROM negocios WHERE id = ?", id)
    End Sub

    ''' <summary>
    ''' Lo que las pantallas rechazan no llega a la base: dias de caducidad no numericos en la
    ''' configuracion, una cantidad de items no numerica en la factura A, y el negocio por defecto,
    ''' que no se elimina.
    ''' </summary>
    <Fact>
    Public Sub DatosRechazadosNoLleganALaBase()
        IngresarAdministrador()
        Dim mensajes = ConDialogos(Sub() Central.ConfiguracionDelSistemaToolStripMenuItem.PerformClick(),
                                   Sub(f)
                                       Dim conf = CType(f, Configuracion_ABM)
                                       ' A non-numeric caducity is combined with a changed phone
                                       ' to show that the rejected save writes neither value.
                                       conf.ven_dias_cad.Text = "diez"
                                       conf.tcom_tel.Text = "no se guarda"
                                       conf.menuGuardar.PerformClick()
                                       conf.menuSalir.PerformClick()
                                   End Sub)
        Assert.Contains(mensajes, Function(m) m.Contains("caducidad debe ser un valor numerico"))
        Assert.NotEqual("no se guarda", CStr(Valor("SELECT com_telefono FROM conf_com WHERE com_id = 1")))

        ' A new instance is used here instead of the default one, and it is closed at the end.
        Dim fa As New Configuracion_FactA
        fa.Show()
        ' Keeps the current value to compare after the rejected save.
        Dim items = CInt(Valor("SELECT sys_can_item_fa FROM conf_sistema"))
        fa.tcan.Text = "seis"
        Assert.Contains(Responder(Sub() fa.menuGuardar.PerformClick()), Function(m) m.Contains("debe ser un numero"))
        Assert.Equal(items, CInt(Valor("SELECT sys_can_item_fa FROM conf_sistema")))
        fa.Close()

        Dim neg As New Negocios_ABM
        neg.Show()
        neg.tbus.Text = "Sin Especificar"
        neg.menuBuscar.PerformClick()
        ' Selecting the first row and raising the click loads the default business into the form
        ' before the delete.
        neg.grilla.CurrentCell = neg.grilla.Item(0, 0)
        Disparar(neg.grilla, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
        ' Any confirmation would be answered No. An empty list means no message appeared at all,
        ' and the count below shows the row is still there.
        Assert.Empty(Responder(Sub() neg.menuEliminar.PerformClick(), DialogResult.No))
        Assert.Equal(1L, CLng(Valor("SELECT count(*) FROM negocios WHERE descrip = 'Sin Especificar'")))
        neg.Close()
    End Sub

End Class
