' Saves the settings edited on this form into the single-row configuration tables and mirrors each
' saved value onto inicioCentral so the running program uses it without reloading. The form also
' browses for certificate, key and logo files, stores the logo as JPEG bytes, and tests remote
' connections. menuGuardar_Click sends every statement through one reused OdbcCommand inside a
' single transaction, and AgregarParametros rebuilds that command's parameters before each
' statement. CONN is the shared connection used by every database method here.
Imports Microsoft.Data.Odbc

Partial Public Class Configuracion_ABM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ODBC binds "?" placeholders by position and ignores parameter names, so valores must come in
    ''' exactly the order of the "?" marks in CommandText. Clearing first stops the previous
    ''' statement's values from carrying over, because menuGuardar_Click reuses one command. For
    ''' example, the conf_com update passes 12 values for its 12 marks.
    ''' </summary>
    Private Sub AgregarParametros(ByVal cmd As OdbcCommand, ByVal ParamArray valores() As Object)
        cmd.Parameters.Clear()
        For Each valor As Object In valores
            cmd.Parameters.Add(New OdbcParameter("", valor))
        Next
    End Sub

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim tran As OdbcTransaction
        Dim mensaje As String
        ' IIf returns Object, so each checkbox becomes the Integer 1 or 0 on assignment. The
        ' database flags below use these numbers rather than True/False.
        Dim tip_codestvisua As Integer = IIf(Me.tcod_visua.Checked = True, 1, 0)
        Dim cmd As New OdbcCommand
        Dim t_com_sincroniza As String

        Dim sys_val_cuit As Integer
        Dim sys_talles As Integer
        Dim sys_compra_prov_prec As Integer
        Dim sys_transp As Integer


        Dim seg_gen_ven As Integer = IIf(Me.seg_gen_ven.Checked = True, 1, 0)
        Dim seg_gen_enc As Integer = IIf(Me.seg_gen_enc.Checked = True, 1, 0)

        Dim seg_mas_venB As Integer = IIf(Me.seg_mas_ven.Checked = True, 1, 0)
        Dim seg_mas_encB As Integer = IIf(Me.seg_mas_enc.Checked = True, 1, 0)


        'CONFIGURACION SISTEMA

        'VALIDO CUIT VENTAS
        sys_val_cuit = IIf(Me.csys_val_cuit.Checked = True, 1, 0)
        'VISUALIZACION DE TALLES
        sys_talles = IIf(Me.csys_talle.Checked = True, 1, 0)
        'VISUALIZACION DE COMPRA A PROVEEDOR
        sys_compra_prov_prec = IIf(Me.tcompra_prov_pre.Checked = True, 1, 0)
        'VISUALIZACION DE TRANSPORTE
        sys_transp = IIf(Me.csys_transp.Checked = True, 1, 0)
        'ALTA DE ENCARGO
        Dim alta_enc_fact As Integer = IIf(Me.seg_imp_enc.Checked = True, 1, 0)
        'ALTA DE VENTA CON FACTURA
        Dim alta_ven_fact As Integer = IIf(Me.seg_imp_ven.Checked = True, 1, 0)
        'ALTA DE VENTA DETALLE
        Dim alta_det_venta As Integer = IIf(Me.seg_det_ven.Checked = True, 1, 0)
        'ALTA DE ENCARGO DETALLE
        Dim alta_det_enc As Integer = IIf(Me.seg_det_enc.Checked = True, 1, 0)
        'ALTA DE ADMIN DETALLE
        Dim alta_det_adm As Integer = IIf(Me.seg_det_adm.Checked = True, 1, 0)
        'CONFIGURACION LOCAL
        Dim sys_rem_img As Integer = IIf(Me.csys_remimg.Checked = True, 1, 0)
        ' t_com_sincroniza is a String, so it holds "1" or "0".
        t_com_sincroniza = IIf(Me.tcom_sincroniza.Checked = True, 1, 0)

        'chequeo que los datos htan sido ingresados o seleccionados
        If Not validar() Then
            Exit Sub
        End If

        ' BeginTransaction needs CONN to be open already. It runs before the Try, so an error here
        ' does not reach the handler below.
        cmd.Connection = CONN
        tran = CONN.BeginTransaction
        Try

            cmd.Connection = CONN
            cmd.Transaction = tran
            ' Each configuration table is written only at its id 1 row, one row per table.
            cmd.CommandText = "UPDATE conf_com SET com_nombre=?, com_direccion=?,com_telefono=?,com_cuit=?, com_host=?, com_host_usu=?, com_host_pas=?, com_host_db=?, com_host_sinc=?, com_emp_cod=?, com_ib=?, com_iniact=? WHERE com_id=1"
            AgregarParametros(cmd, tcom_com.Text, tcom_dir.Text, tcom_tel.Text, tcom_cuit.Text, tcom_host.Text, tcom_usu.Text, tcom_pas.Text, tcom_db.Text, t_com_sincroniza, tcom_codigo.Text, tcom_IB.Text, tcom_INIACT.Text)
            cmd.ExecuteNonQuery()

            ' These in-memory copies are assigned before Commit. If a later statement fails, the
            ' database rolls back but the values already assigned here stay on inicioCentral.
            My.Forms.inicioCentral.com_nombre = tcom_com.Text
            My.Forms.inicioCentral.com_direccion = tcom_dir.Text
            My.Forms.inicioCentral.com_telefono = tcom_tel.Text
            My.Forms.inicioCentral.com_cuit = tcom_cuit.Text
            My.Forms.inicioCentral.com_host = tcom_host.Text
            My.Forms.inicioCentral.com_host_usu = tcom_usu.Text
            My.Forms.inicioCentral.com_host_pas = tcom_pas.Text
            My.Forms.inicioCentral.com_host_db = tcom_db.Text
            My.Forms.inicioCentral.com_sincroniza = t_com_sincroniza

            My.Forms.inicioCentral.com_empcodigo = tcom_codigo.Text
            My.Forms.inicioCentral.com_IB = tcom_IB.Text
            My.Forms.inicioCentral.com_INIACT = tcom_INIACT.Text


            'CONFIGURACION CODEBAR
            cmd.CommandText = "UPDATE conf_codebar SET cod_visua_alta_venta=?, cod_tamanio_font_alta=?, cod_margen_sup=?, cod_margen_izq=? WHERE cod_id=1"
            ' The database receives "1"/"0" for the barcode flag, while cod_alta_vis below stores
            ' CStr(Checked), which is "True" or "False".
            AgregarParametros(cmd, CStr(tip_codestvisua), ccod_font.Text, Convertir(tcodmarsup.Text), Convertir(tcodmarizq.Text))
            cmd.ExecuteNonQuery()
            My.Forms.inicioCentral.cod_alta_vis = CStr(tcod_visua.Checked)
            ' CInt and CDbl throw on empty or non-numeric text. That sends control to the Catch
            ' block, which rolls back everything executed so far.
            My.Forms.inicioCentral.cod_tamanio_font = CInt(ccod_font.Text)
            My.Forms.inicioCentral.cod_margen_izq = CDbl(tcodmarizq.Text)
            My.Forms.inicioCentral.cod_margen_sup = CDbl(tcodmarsup.Text)

            'CONFIGURACION SISTEMA
            cmd.CommandText = "UPDATE conf_sistema SET sys_cant_decimales=?,sys_cant_dias =?, sys_control_caja=?,sys_impresora_factura_a=?,sys_impresora_factura_b=?,sys_impresora_remito=?, sys_cantidad_factura_a=?, sys_cantidad_factura_b=?, sys_cantidad_remito=?, sys_impresora_fiscal=?, sys_impresora_fiscal_port=?,sys_valida_cuit_cliente=?,sys_talles=?,sys_transp=?,sys_remimg=?,compra_prov_pre=?  WHERE sys_id=1"
            ' Backslashes in printer paths become forward slashes before storing, so \\SRV\Printer
            ' is saved as //SRV/Printer. There are 16 values in the order of the 16 marks.
            AgregarParametros(cmd, cdec_sys.Text, csys_dias.Text, csys_caj.Text, Replace(csys_imp_fa.Text, "\", "/"), Replace(csys_imp_fb.Text, "\", "/"), Replace(csys_imp_rem.Text, "\", "/"), _
                csys_can_fa.Text, csys_can_fb.Text, csys_can_rem.Text, csys_imp_fis.Text, csys_port.Text, CStr(sys_val_cuit), CStr(sys_talles), CStr(sys_transp), CStr(sys_rem_img), CStr(sys_compra_prov_prec))
            cmd.ExecuteNonQuery()
            ' Deleting then inserting gives each host exactly one conf_local row. Because both run
            ' in the same transaction, a failed insert also undoes the delete.
            cmd.CommandText = "DELETE FROM conf_local WHERE host= ? "
            AgregarParametros(cmd, vclass_login.HostUsuario)
            cmd.ExecuteNonQuery()

            cmd.CommandText = "INSERT INTO conf_local(host,sys_impresora_factura_a,sys_impresora_factura_b,sys_impresora_remito,sys_impresora_fiscal,sys_impresora_fiscal_port, negocio, form_factura, pto_venta) VALUES (?,?,?,?,?,?, ?, ?, ?) "
            AgregarParametros(cmd, vclass_login.HostUsuario, Replace(csys_imp_fa.Text, "\", "/"), Replace(csys_imp_fb.Text, "\", "/"), Replace(csys_imp_rem.Text, "\", "/"), csys_imp_fis.Text, csys_port.Text, csys_negocio.Text, csys_form_fact.Text, tptovta.Text)
            cmd.ExecuteNonQuery()

            My.Forms.inicioCentral.sys_cant_dec = CInt(cdec_sys.Text)
            My.Forms.inicioCentral.sys_cant_dias = CInt(csys_dias.Text)
            My.Forms.inicioCentral.sys_control_caja = csys_caj.Text
            ' The in-memory printer paths keep their original backslashes, unlike the stored
            ' copies.
            My.Forms.inicioCentral.sys_imp_factA = csys_imp_fa.Text
            My.Forms.inicioCentral.sys_imp_factB = csys_imp_fb.Text
            My.Forms.inicioCentral.sys_imp_Remito = csys_imp_rem.Text
            My.Forms.inicioCentral.sys_can_fa = CInt(csys_can_fa.Text)
            My.Forms.inicioCentral.sys_can_fb = CInt(csys_can_fb.Text)
            My.Forms.inicioCentral.sys_can_rem = CInt(csys_can_rem.Text)
            My.Forms.inicioCentral.sys_imp_fis = csys_imp_fis.Text
            My.Forms.inicioCentral.sys_imp_port = CInt(csys_port.Text)
            My.Forms.inicioCentral.sys_val_cuit = sys_val_cuit
            My.Forms.inicioCentral.sys_talles = sys_talles
            My.Forms.inicioCentral.vcompra_prov_pre = sys_compra_prov_prec
            My.Forms.inicioCentral.sys_transp = sys_transp
            My.Forms.inicioCentral.sys_remimg = sys_rem_img
            My.Forms.inicioCentral.sys_negocio = csys_negocio.Text
            My.Forms.inicioCentral.sys_FormaFactura = csys_form_fact.Text
            My.Forms.inicioCentral.vWSDL_PTO_VTA = tptovta.Text

            cmd.CommandText = "UPDATE conf_seguridad SET seg_gen_ven=?,seg_gen_enc =?,seg_mas_ven =?,seg_mas_enc =?,seg_imp_enc =?,seg_imp_ven =?,seg_det_ven=?,seg_det_enc= ?,seg_det_adm= ?   WHERE seg_id=1"
            ' The nine values follow the placeholder order seg_gen_ven to seg_det_adm. The names
            ' alta_* map to the seg_imp_* and seg_det_* columns.
            AgregarParametros(cmd, CStr(seg_gen_ven), CStr(seg_gen_enc), CStr(seg_mas_venB), CStr(seg_mas_encB), CStr(alta_enc_fact), CStr(alta_ven_fact), CStr(alta_det_venta), CStr(alta_det_enc), CStr(alta_det_adm))
            cmd.ExecuteNonQuery()

            My.Forms.inicioCentral.seg_gen_enc = seg_gen_enc
            My.Forms.inicioCentral.seg_gen_ven = seg_gen_ven

            My.Forms.inicioCentral.seg_mas_enc = seg_mas_encB
            My.Forms.inicioCentral.seg_mas_ven = seg_mas_venB

            My.Forms.inicioCentral.seg_imp_enc = alta_enc_fact
            My.Forms.inicioCentral.seg_imp_ven = alta_ven_fact

            My.Forms.inicioCentral.seg_det_ven = alta_det_venta
            My.Forms.inicioCentral.seg_det_enc = alta_det_enc

            My.Forms.inicioCentral.seg_det_adm = alta_det_adm


            'CONFIGURACION VENTAS
            cmd.CommandText = "UPDATE conf_ventas SET ven_tipo=?,ven_entrega =?, ven_imp_ped=?, ven_imp_pre=?, ven_imp_fac=?, ven_conserva_listas=?, ven_act_pre=?,ven_est_def=?,ven_est_dev=?, ven_dias_cad= ?  WHERE ven_id=1"
            ' These flags are stored as CStr(Checked), the strings "True" or "False", not the 1/0
            ' form used for conf_seguridad.
            AgregarParametros(cmd, tven_tip.Text, tven_ent.Text, CStr(tven_ped.Checked), CStr(tven_pre.Checked), CStr(tven_fac.Checked), CStr(tven_listas.Checked), CStr(tven_listas_act.Checked), tven_est.Text, tven_dev.Text, ven_dias_cad.Text)
            cmd.ExecuteNonQuery()
            My.Forms.inicioCentral.ven_tipo = tven_tip.Text
            My.Forms.inicioCentral.ven_entrega = tven_ent.Text
            My.Forms.inicioCentral.ven_imp_ped = CStr(tven_ped.Checked)
            My.Forms.inicioCentral.ven_imp_pre = CStr(tven_pre.Checked)
            My.Forms.inicioCentral.ven_imp_fac = CStr(tven_fac.Checked)
            My.Forms.inicioCentral.ven_conserva_lista = CStr(tven_listas.Checked)
            My.Forms.inicioCentral.ven_act_pre = CStr(tven_listas_act.Checked)
            My.Forms.inicioCentral.ven_est_def = tven_est.Text
            My.Forms.inicioCentral.ven_est_dev = tven_dev.Text
            My.Forms.inicioCentral.ven_dias_cad = ven_dias_cad.Text


            'CONFIGURACION CONF_TICKETS
            cmd.CommandText = "UPDATE config_tickets SET ctic_imp_eti=?, enc_remito=?, ctic_def=? WHERE ctic_id=1"
            AgregarParametros(cmd, ctic_imp.Text, tenc_rem.Text, ctic_def.Text)
            cmd.ExecuteNonQuery()
            My.Forms.inicioCentral.ctic_imp_eti = ctic_imp.Text
            My.Forms.inicioCentral.ctic_enc_rem = tenc_rem.Text
            My.Forms.inicioCentral.ctic_def = ctic_def.Text

            'CONFIGURACION BASE DE DATOS
            cmd.CommandText = "UPDATE conf_remoto SET conf_tipo=?,conf_host=?, conf_user=?, conf_pass=?, conf_bd=? WHERE conf_id=1"
            AgregarParametros(cmd, cbd_tipo.Text, tdb_host.Text, tdb_usu.Text, tdb_pas.Text, tdb_bd.Text)
            cmd.ExecuteNonQuery()
            My.Forms.inicioCentral.BD_tipo = cbd_tipo.Text
            My.Forms.inicioCentral.BD_host = tdb_host.Text
            My.Forms.inicioCentral.BD_host_db = tdb_bd.Text
            My.Forms.inicioCentral.BD_host_pas = tdb_pas.Text
            My.Forms.inicioCentral.BD_host_usu = tdb_usu.Text


            'CONFIGURACION FACTURA Electronica
            cmd.CommandText = "UPDATE conf_afip SET afip_wsaa=?, afip_wsfe=?, afip_wspfd=?, afip_wspas=? WHERE afip_id=1"
            ' The certificate and key paths picked with bFileBus and Button2 are stored with
            ' forward slashes; inicioCentral receives the unchanged text.
            AgregarParametros(cmd, cwsdl_aut.Text, cwsdl_fe.Text, Replace(twsdl_arch.Text, "\", "/"), Replace(twsdl_pass.Text, "\", "/"))
            cmd.ExecuteNonQuery()

            'Agregado para Traer FE
            My.Forms.inicioCentral.vWSDL_WSAA = cwsdl_aut.Text
            My.Forms.inicioCentral.vWSDL_WSFE = cwsdl_fe.Text


            My.Forms.inicioCentral.vWSDL_CERT_PFX = twsdl_arch.Text
            My.Forms.inicioCentral.vWSDL_CERT_PAS = twsdl_pass.Text

            ' Everything after Commit runs on committed data. If RecuperoConf_Caja or a later step
            ' throws, the Catch still calls Rollback, which fails on a finished transaction; the
            ' empty inner Catch absorbs that.
            tran.Commit()

            'recuperar la informacion desde la base de datos a las variables internas de SCC
            Call RecuperoConf_Caja()

            'controlar si debe el recuadro de operaciones de inventario de SCC
            My.Forms.inicioCentral.ControloMenuAperturaCaja()


            MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, mod_declaraciones.vsistema_nombre)

            ' The log entry is written only after a successful commit.
            mensaje = "Modificacion de Configuracion"
            CargoEventoLog(vlog, mensaje)

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            Try
                tran.Rollback()
            Catch

            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Dispose after Close releases the form's resources. Any later use of this instance would need
    ''' a new form.
    ''' </summary>
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub bImportProdSCC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bImportProdSCC.Click

        ' MessageBoxDefaultButton.Button2 makes "No" the default, so pressing Enter does not start
        ' the import.
        Dim Msg As String = "Esta seguro de importar todos los productos de SCC " & Chr(13) & "Ruta de la base de datos " & "C:\"
        ' MessageBox.Show returns a DialogResult that is compared with MsgBoxResult.Yes. The check
        ' works because both enumerations give Yes the same numeric value.
        Dim Resp As MsgBoxResult = MessageBox.Show(Msg, vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If Resp = MsgBoxResult.Yes Then
            IMPORTACION_PRODUCTOS_MDB()
        End If


    End Sub

    Private Sub bProbarConn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bProbarConn.Click
        ' Tests the web shop connection with the values typed; the message shows the saved ones.
        AbrirConexion_Remota(Me.tcom_usu.Text, Me.tcom_pas.Text, Me.tcom_host.Text, Me.tcom_db.Text)
        ' The connection opened with the typed values is closed straight away, since it exists
        ' only to prove it can be opened.
        If EstaConectadaBaseRemota() Then
            CerrarConexion_Remota()
            MsgBox("Prueba de Conexion Web: " & vbNewLine & vbNewLine & DatosDeConexion_Remota(), vbInformation, vsistema_nombre)
        Else
            ' The failure message shows the typed host and database, so the user can see which
            ' values failed.
            MsgBox("Error en la Conexion con la Web: " & Me.tcom_host.Text & " - " & Me.tcom_db.Text, vbCritical, "ATENCION")
        End If
    End Sub

    Private Sub bFileBus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bFileBus.Click
        ' SELECCIONO EL CERTIFICADO CARGADO EN AFIP CORRESPONDIENTE A LA EMPRESA 
        With OpenFileDialog1
            .Title = "Seleccione un Archivo Certificado CRT (Descargado de AFIP)"
            ' Clearing FileName stops the last selection from being proposed again. The same
            ' OpenFileDialog1 serves both the certificate and the key buttons.
            .FileName = ""
            .Filter = "Archivos Certificado (*.crt)|*.crt"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' The path is only placed in the text box. It reaches conf_afip.afip_wspfd when
            ' menuGuardar_Click runs.
            twsdl_arch.Text = OpenFileDialog1.FileName

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        With OpenFileDialog1
            .Title = "Seleccione un Archivo llave KEY"
            .FileName = ""
            .Filter = "Archivos Certificado (*.key)|*.key"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Despite its name, twsdl_pass receives the key file path, which menuGuardar_Click
            ' saves as afip_wspas.
            twsdl_pass.Text = OpenFileDialog1.FileName

        End If
    End Sub

    Private Sub bSubirImagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSubirImagen.Click
        ' GuardoImagen runs even if the dialog was cancelled. In that case it saves the image
        ' already shown, or reports an error if there is none.
        abrir_imagen()

        GuardoImagen()
    End Sub

    Private Sub GuardoImagen()
        ' This update has no WHERE clause, so it writes the logo to every conf_com row. It also
        ' runs outside any transaction, committing on its own.
        Dim comando As New OdbcCommand("UPDATE conf_com set logo= ? ", CONN)
        Try
            Dim ms As New System.IO.MemoryStream()
            ' The image is re-encoded as JPEG whatever the source format was, so the stored bytes
            ' are always JPEG.
            Me.pImagenTipo.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)


            ' Binding as VarBinary sends the raw byte array instead of a text conversion.
            comando.Parameters.Add("", OdbcType.VarBinary).Value = ms.ToArray()
            comando.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try
    End Sub

    Private Sub abrir_imagen()
        Dim strFilename As String
        Dim openfile As New OpenFileDialog
        With openfile
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            .Filter = "Archivos de imágen(*.jpg)|*.jpg|All Files (*.*)|*.*"
            .FilterIndex = 1
            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so browsing the desktop does not change relative paths.
            .RestoreDirectory = True
        End With

        If openfile.ShowDialog() = DialogResult.OK Then
            strFilename = openfile.FileName
            ' The file is copied into a new bitmap so it is not kept open, and the previous image is released.
            Dim anterior As Image = Me.pImagenTipo.Image
            Using img As Image = Image.FromFile(strFilename)
                Me.pImagenTipo.Image = New Bitmap(img)
            End Using
            If anterior IsNot Nothing Then anterior.Dispose()
        End If
    End Sub

    Private Sub CargarImagen()
        ' Any error jumps to L0, which closes the reader and leaves the current picture unchanged.
        On Error GoTo L0
        Dim cmd As New OdbcCommand("SELECT logo FROM conf_com ", CONN)
        Dim dr As OdbcDataReader = cmd.ExecuteReader
        If dr.Read Then
            If Not dr.IsDBNull(0) Then
                ' Preparo el OLE Object para recibir los bytes
                Dim datosImagen(dr.GetBytes(0, 0, Nothing, 0, Int32.MaxValue) - 1) As Byte

                ' The second call copies all bytes in one pass, starting at offset 0.
                Dim bytesLeidos As Long = dr.GetBytes(0, 0, datosImagen, 0, datosImagen.Length)
                Dim ImagenStream As New System.IO.MemoryStream(datosImagen)
                ' The MemoryStream is not closed, because Image.FromStream needs its stream for as
                ' long as the image is in use.
                Me.pImagenTipo.Image = Image.FromStream(ImagenStream)
            Else
                ' A NULL logo, or no conf_com row at all, falls back to the built-in resource
                ' image.
                Me.pImagenTipo.Image = My.Resources.logoYour
            End If
        Else
            Me.pImagenTipo.Image = My.Resources.logoYour
        End If
        dr.Close()
        Exit Sub
' dr is Nothing when ExecuteReader itself failed, hence the check before closing.
L0:     If dr IsNot Nothing Then dr.Close()

    End Sub

    Private Sub bProbarConexionRemota_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bProbarConexionRemota.Click
        ' This test uses the tdb_* fields saved to conf_remoto, not the tcom_* web fields used by
        ' bProbarConn_Click.
        ProbarConexionREMOTA(Me.tdb_usu.Text, Me.tdb_pas.Text, Me.tdb_host.Text, Me.tdb_bd.Text)

    End Sub

    Private Sub OutlookBar1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutlookBar1.Load

    End Sub

End Class
