' Loads the current settings into a multi-panel configuration form and offers a check of the
' edited values. On load, combo boxes are filled with printers, copy counts, font sizes, business
' types and invoice and return states. Then the values held on inicioCentral are copied into the
' controls, and all eight panels are stacked at one position and size. A side bar click hides
' every panel and shows the one matching the clicked button's position, so panel visibility is the
' only state the load handler and the click handler share. validar replaces bad numeric fields
' with defaults and reports each broken rule.
Imports System.Math
Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Configuracion_ABM
    Inherits System.Windows.Forms.Form

    'CONFIRGURACSION GENERAL '1ero
    Private Sub Configuracion_ABM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every panel is hidden first, so the general panel is the only one visible when the form
        ' opens.
        ConfsInvisibles()
        confCom.Visible = True
        LlenoComboTamanioFonts()
        LlenoCombo_IMPRESORAS(csys_imp_fa)
        LlenoCombo_IMPRESORAS(csys_imp_fb)
        ' The electronic invoice option is appended after the printer names, so it is the last
        ' entry in the A and B invoice combos; the remito printer combo never gets it.
        csys_imp_fa.Items.Add("FACTURA ELECTRONICA")
        csys_imp_fb.Items.Add("FACTURA ELECTRONICA")
        LlenoCombo_IMPRESORAS(csys_imp_rem)
        LlenoCombo_IMPRESORAS_FISCALES(csys_imp_fis)
        LlenoCombo_CantidadCopiasToPrinter(csys_can_fa)
        LlenoCombo_CantidadCopiasToPrinter(csys_can_fb)
        LlenoCombo_CantidadCopiasToPrinter(csys_can_rem)

        LlenoCombo_IMPRESORAS(ctic_imp)
        LlenoCombo_NEGOCIOS(csys_negocio)
        LlenoCombo_Estados_Factura(tven_est, "")
        tven_est.Items.Remove("Todos")
        LlenoCombo_Estados_Devolucion(tven_dev)

        ' Runs after the combos are filled, so the saved texts are set on combos that already hold
        ' their lists.
        RecuperoDatosDeConfiguraciones()
        ctic_def.Items.Clear()
        ctic_def.Items.Add("SATO 54x24.5")
        ctic_def.Items.Add("ZEBRA 38x20")
        ctic_def.Items.Add("ZEBRA 29x20")
        ctic_def.Items.Add("ZEBRA 40x30")
        ctic_def.Items.Add("Hoja A4 80x60")
        ctic_def.Items.Add("Hoja A4 80x60 PDF")

        ' Built after RecuperoDatosDeConfiguraciones has filled tcom_cuit; run any earlier, the
        ' label would show only "CUIT ".
        lcuit.Text = "CUIT " & tcom_cuit.Text

        ' All eight panels get the same origin and size, so they overlap in one area and only
        ' visibility decides which one is seen.
        confCom.Location = New Point(9, 9)
        confCom.Size = New Size(617, 428)
        ConfTickets.Location = New Point(9, 9)
        ConfTickets.Size = New Size(617, 428)
        ConfBarcode.Location = New Point(9, 9)
        ConfBarcode.Size = New Size(617, 428)
        ConfSistema.Location = New Point(9, 9)
        ConfSistema.Size = New Size(617, 428)
        ConfSeg.Location = New Point(9, 9)
        ConfSeg.Size = New Size(617, 428)
        confVentas.Location = New Point(9, 9)
        confVentas.Size = New Size(617, 428)
        confFacEle.Location = New Point(9, 9)
        confFacEle.Size = New Size(617, 428)
        confBD.Location = New Point(9, 9)
        confBD.Size = New Size(617, 428)

        CargarImagen()
    End Sub

    ''' <summary>
    ''' Sizes are added as strings from 7 to 13; the saved size is later written to ccod_font.Text.
    ''' </summary>
    Private Sub LlenoComboTamanioFonts()
        ccod_font.Items.Add("7")
        ccod_font.Items.Add("8")
        ccod_font.Items.Add("9")
        ccod_font.Items.Add("10")
        ccod_font.Items.Add("11")
        ccod_font.Items.Add("12")
        ccod_font.Items.Add("13")
    End Sub
    ''' <summary>
    ''' Called before any panel is shown, which keeps at most one panel visible at a time.
    ''' </summary>
    Private Sub ConfsInvisibles()
        confCom.Visible = False
        ConfTickets.Visible = False
        ConfSistema.Visible = False
        ConfBarcode.Visible = False
        ConfSeg.Visible = False
        confVentas.Visible = False
        confBD.Visible = False
        confFacEle.Visible = False
    End Sub
    Private Sub OutlookBar1_Click(ByVal sender As Object, ByVal e As OutlookStyleControls.OutlookBar.ButtonClickEventArgs) Handles OutlookBar1.Click
        Dim index As Integer
        ' The index is the clicked button's position in the bar, not its caption. Example: the
        ' third button gives 2 and shows ConfSistema. The order is general, tickets, system,
        ' security, barcode, sales, electronic invoicing, database, which differs from the order
        ' of the panels in ConfsInvisibles. An index with no matching case leaves every panel
        ' hidden.
        index = OutlookBar1.Buttons.IndexOf(e.SelectedButton)
        ConfsInvisibles()
        Select Case index

            Case 0
                confCom.Visible = True
            Case 1
                ConfTickets.Visible = True

            Case 2
                ConfSistema.Visible = True

            Case 3
                ConfSeg.Visible = True

            Case 4
                ConfBarcode.Visible = True

            Case 5
                confVentas.Visible = True

            Case 6
                confFacEle.Visible = True

            Case 7
                confBD.Visible = True

        End Select
    End Sub
    ''' <summary>
    ''' Values are copied one way, from the inicioCentral fields into the controls, grouped by
    ''' panel; nothing is written back here.
    ''' </summary>
    Private Sub RecuperoDatosDeConfiguraciones()
        'General
        tcom_com.Text = inicioCentral.com_nombre
        tcom_dir.Text = inicioCentral.com_direccion
        tcom_tel.Text = inicioCentral.com_telefono
        tcom_cuit.Text = inicioCentral.com_cuit
        tcom_host.Text = inicioCentral.com_host
        tcom_usu.Text = inicioCentral.com_host_usu
        tcom_pas.Text = inicioCentral.com_host_pas
        tcom_db.Text = inicioCentral.com_host_db
        tcom_IB.Text = inicioCentral.com_IB
        tcom_INIACT.Text = inicioCentral.com_INIACT

        tcom_sincroniza.Checked = inicioCentral.com_sincroniza
        tcom_codigo.Text = inicioCentral.com_empcodigo

        'IMPRESIONES
        tcod_visua.Checked = inicioCentral.cod_alta_vis
        ccod_font.Text = inicioCentral.cod_tamanio_font
        tcodmarizq.Text = inicioCentral.cod_margen_izq
        tcodmarsup.Text = inicioCentral.cod_margen_sup

        'SISTEMA
        cdec_sys.Text = inicioCentral.sys_cant_dec
        csys_dias.Text = inicioCentral.sys_cant_dias
        csys_caj.Text = inicioCentral.sys_control_caja

        csys_imp_fa.Text = inicioCentral.sys_imp_factA
        csys_imp_fb.Text = inicioCentral.sys_imp_factB
        csys_imp_rem.Text = inicioCentral.sys_imp_Remito

        csys_can_fa.Text = inicioCentral.sys_can_fa
        csys_can_fb.Text = inicioCentral.sys_can_fb
        csys_can_rem.Text = inicioCentral.sys_can_rem


        csys_imp_fis.Text = inicioCentral.sys_imp_fis
        csys_port.Text = inicioCentral.sys_imp_port
        csys_val_cuit.Checked = inicioCentral.sys_val_cuit
        csys_talle.Checked = inicioCentral.sys_talles
        csys_transp.Checked = inicioCentral.sys_transp
        csys_remimg.Checked = inicioCentral.sys_remimg
        csys_negocio.Text = inicioCentral.sys_negocio
        csys_form_fact.Text = inicioCentral.sys_FormaFactura

        ' The point of sale number and the supplier purchase option are loaded with the system
        ' values, though they come from separate fields.
        tptovta.Text = inicioCentral.vWSDL_PTO_VTA
        tcompra_prov_pre.Checked = inicioCentral.vcompra_prov_pre

        'SEGURIDAD
        seg_gen_enc.Checked = inicioCentral.seg_gen_enc
        seg_gen_ven.Checked = inicioCentral.seg_gen_ven
        seg_mas_enc.Checked = inicioCentral.seg_mas_enc
        seg_mas_ven.Checked = inicioCentral.seg_mas_ven
        seg_imp_enc.Checked = inicioCentral.seg_imp_enc
        seg_imp_ven.Checked = inicioCentral.seg_imp_ven
        seg_det_ven.Checked = inicioCentral.seg_det_ven
        seg_det_enc.Checked = inicioCentral.seg_det_enc
        seg_det_adm.Checked = inicioCentral.seg_det_adm

        'VENTAS
        tven_tip.Text = inicioCentral.ven_tipo
        tven_ent.Text = inicioCentral.ven_entrega
        tven_ped.Checked = inicioCentral.ven_imp_ped
        tven_pre.Checked = inicioCentral.ven_imp_pre
        tven_fac.Checked = inicioCentral.ven_imp_fac
        tven_listas.Checked = inicioCentral.ven_conserva_lista
        tven_listas_act.Checked = inicioCentral.ven_act_pre
        tven_est.Text = inicioCentral.ven_est_def
        tven_dev.Text = inicioCentral.ven_est_dev
        ven_dias_cad.Text = inicioCentral.ven_dias_cad


        'TICKETS
        ctic_imp.Text = inicioCentral.ctic_imp_eti
        tenc_rem.Text = inicioCentral.ctic_enc_rem

        ' ctic_def gets its saved text here, before the load handler clears and refills its item
        ' list.
        ctic_def.Text = inicioCentral.ctic_def

        'FACTURACION ELECTRONICA
        cwsdl_aut.Text = inicioCentral.vWSDL_WSAA
        cwsdl_fe.Text = inicioCentral.vWSDL_WSFE
        twsdl_arch.Text = inicioCentral.vWSDL_CERT_PFX
        twsdl_pass.Text = inicioCentral.vWSDL_CERT_PAS

        'BASE DE DATOS REMOTA
        tdb_bd.Text = inicioCentral.BD_host_db
        tdb_host.Text = inicioCentral.BD_host
        tdb_pas.Text = inicioCentral.BD_host_pas
        tdb_usu.Text = inicioCentral.BD_host_usu
        cbd_tipo.Text = inicioCentral.BD_tipo
    End Sub
    ''' <summary>
    ''' Starts as True, and each failed rule sets it to False without returning, so one call shows a
    ''' message for every broken rule. Non-numeric margins and port are silently reset and do not
    ''' change the result. Example: a left margin of "abc" becomes "50" and the result stays True.
    ''' </summary>
    Private Function validar() As Boolean
        validar = True
        If Not IsNumeric(tcodmarizq.Text) Then
            tcodmarizq.Text = "50"
        End If
        If Not IsNumeric(tcodmarsup.Text) Then
            tcodmarsup.Text = "50"
        End If
        If Not IsNumeric(csys_port.Text) Then
            csys_port.Text = "0"
        End If
        ' And evaluates both comparisons. Choosing the fiscal printer for A invoices requires the
        ' invoicing form to also be "IMPRESORA FISCAL".
        If csys_imp_fa.Text = "IMPRESORA FISCAL" And Not (csys_form_fact.Text = "IMPRESORA FISCAL") Then
            MsgBox("La Forma de Facturacion debe ser IMPRESORA FISCAL" & _
                   vbCrLf & vbCrLf & "Verifique la forma de facturacion o impresora", _
                    MsgBoxStyle.Critical, vsistema_nombre)
            validar = False
        End If
        ' Example: A invoices on "IMPRESORA FISCAL" with the fiscal printer combo on "SIN
        ' IMPRESORA FISCAL" gives this message and False. If B invoices match too, the same
        ' message appears twice.
        If csys_imp_fa.Text = "IMPRESORA FISCAL" And csys_imp_fis.Text = "SIN IMPRESORA FISCAL" Then
            MsgBox("Seleccione una impresora fiscal", _
                    MsgBoxStyle.Critical, vsistema_nombre)
            validar = False
        End If
        If csys_imp_fb.Text = "IMPRESORA FISCAL" And csys_imp_fis.Text = "SIN IMPRESORA FISCAL" Then
            MsgBox("Seleccione una impresora fiscal", _
                    MsgBoxStyle.Critical, vsistema_nombre)
            validar = False
        End If
        ' IsNumeric accepts decimals and signs, so values such as "2.5" or "-3" pass this check.
        If Not IsNumeric(ven_dias_cad.Text) Then
            MsgBox("La cantidad de dias para caducidad debe ser un valor numerico", _
                    MsgBoxStyle.Critical, vsistema_nombre)
            validar = False
        End If

    End Function


End Class
