''' <summary>
''' Applies the logged-in user's profile and the installation's settings to the menus of the
''' inicioCentral form, by showing, hiding, enabling or disabling items. Permisos_Perfiles first
''' sets the items that follow configuration flags. It then runs one block chosen by the profile
''' value 0 to 3 in vclass_login.PermisosUsuario. Last it calls DESHABILITO_FISCAL and then
''' HABILITO_Y_DESHABILITO_X_CLIENTE. All state lives on inicioCentral, including the
''' vCondicionAdmin text, so the module works only by side effect on that form.
''' </summary>
Module Permisos

    Sub Permisos_Perfiles()

        ' vCondicionAdmin is reset to blanks on every call, so a filter left by an earlier
        ' profile-0 run does not carry over; only profile 0 replaces it below.
        inicioCentral.vCondicionAdmin = "  "

        ' Sizes and colours both follow the single sys_talles flag; any value other than 1 hides
        ' both.
        inicioCentral.SubMenuTalles.Visible = IIf(inicioCentral.sys_talles = 1, True, False)
        inicioCentral.SubMenuColores.Visible = IIf(inicioCentral.sys_talles = 1, True, False)

        inicioCentral.SubMenuTransportistas.Visible = IIf(inicioCentral.sys_transp = 1, True, False)

        ' An empty BD_host hides the remote events item, and any non-empty host shows it.
        If inicioCentral.BD_host = "" Then
            inicioCentral.SucesosRemotosToolStripMenuItem.Visible = False
        Else
            inicioCentral.SucesosRemotosToolStripMenuItem.Visible = True
        End If


        ' The profile checks are separate Ifs on distinct values, so at most one block runs; a
        ' value outside 0 to 3 leaves every Enabled state as it was before the call.
        If mod_declaraciones.vclass_login.PermisosUsuario = 3 Then

            '    ========================================================= ' 
            '        HABILITO/DESHABILITO SEGUN LOS PERFILES OPERADOS     '
            '    ========================================================= ' 

            inicioCentral.GestionMenu.Enabled = True
            inicioCentral.ControloMenuAperturaCaja()

            inicioCentral.SubMenuVentas.Enabled = True
            inicioCentral.SubMenuGestion.Enabled = False
            inicioCentral.SubMenuCierre2.Enabled = False


            inicioCentral.ProductosMenu.Enabled = True
            inicioCentral.SubProductoAlta.Enabled = False
            inicioCentral.SubProductoBuscar.Enabled = False
            ' Employees get mass modification and import only through the seg_mas_ven and
            ' seg_imp_ven flags, while the administrator block enables them outright.
            If inicioCentral.seg_mas_ven = True Then
                inicioCentral.SubProductoModificacionMasiva.Enabled = True
            Else
                inicioCentral.SubProductoModificacionMasiva.Enabled = False
            End If
            If inicioCentral.seg_imp_ven = True Then
                inicioCentral.SubProductoImportar.Enabled = True
            Else
                inicioCentral.SubProductoImportar.Enabled = False
            End If
            inicioCentral.SubProductoListaPrecios.Enabled = False
            inicioCentral.ListadoDeProductosToolStripMenuItem.Enabled = False
            inicioCentral.SubProductosEtiquetas.Enabled = False
            inicioCentral.GeneracionDeEtiquetasToolStripMenuItem.Enabled = False
            inicioCentral.SubMenuEliminacionMasiva.Enabled = False
            inicioCentral.ClientesToolStripMenuItem.Enabled = False
            inicioCentral.InformesToolStripMenuItem.Enabled = False
            inicioCentral.ProveedoresMenu.Enabled = False
            inicioCentral.ConfiguracionesMenu.Enabled = False
            inicioCentral.VendedoresMenu.Enabled = False

        End If ' FIN PERFIL 3 - EMPLEADOS 

        ' The manager block matches the employee block except that sales management, closing,
        ' product add and product search are enabled, and the two optional items follow the
        ' seg_*_enc flags; for example seg_mas_enc True with seg_imp_enc False enables mass
        ' modification and disables import.
        If mod_declaraciones.vclass_login.PermisosUsuario = 2 Then

            '    ========================================================= ' 
            '        HABILITO/DESHABILITO SEGUN LOS PERFILES OPERADOS     '
            '    ========================================================= ' 

            inicioCentral.GestionMenu.Enabled = True
            inicioCentral.ControloMenuAperturaCaja()

            inicioCentral.SubMenuVentas.Enabled = True
            inicioCentral.SubMenuGestion.Enabled = True
            inicioCentral.SubMenuCierre2.Enabled = True

            inicioCentral.ProductosMenu.Enabled = True
            inicioCentral.SubProductoAlta.Enabled = True
            inicioCentral.SubProductoBuscar.Enabled = True
            If inicioCentral.seg_mas_enc = True Then
                inicioCentral.SubProductoModificacionMasiva.Enabled = True
            Else
                inicioCentral.SubProductoModificacionMasiva.Enabled = False
            End If


            If inicioCentral.seg_imp_enc = True Then
                inicioCentral.SubProductoImportar.Enabled = True
            Else
                inicioCentral.SubProductoImportar.Enabled = False
            End If
            inicioCentral.SubProductoListaPrecios.Enabled = False
            inicioCentral.ListadoDeProductosToolStripMenuItem.Enabled = False
            inicioCentral.SubProductosEtiquetas.Enabled = False
            inicioCentral.GeneracionDeEtiquetasToolStripMenuItem.Enabled = False
            inicioCentral.SubMenuEliminacionMasiva.Enabled = False
            inicioCentral.ClientesToolStripMenuItem.Enabled = False
            inicioCentral.InformesToolStripMenuItem.Enabled = False
            inicioCentral.ProveedoresMenu.Enabled = False
            inicioCentral.ConfiguracionesMenu.Enabled = False
            inicioCentral.VendedoresMenu.Enabled = False

        End If ' FIN PERFIL 2 - ENCARGADO

        ' The administrator block enables every item the other blocks touch and also shows the
        ' cash-closing report, which profiles 2 and 3 leave at its current visibility.
        If mod_declaraciones.vclass_login.PermisosUsuario = 1 Then

            '    ========================================================= ' 
            '        HABILITO/DESHABILITO SEGUN LOS PERFILES OPERADOS     '
            '    ========================================================= ' 

            inicioCentral.GestionMenu.Enabled = True
            inicioCentral.ControloMenuAperturaCaja()

            inicioCentral.SubMenuVentas.Enabled = True
            inicioCentral.SubMenuGestion.Enabled = True
            inicioCentral.SubMenuCierre2.Enabled = True

            inicioCentral.ProductosMenu.Enabled = True
            inicioCentral.SubProductoAlta.Enabled = True
            inicioCentral.SubProductoBuscar.Enabled = True
            inicioCentral.SubProductoModificacionMasiva.Enabled = True
            inicioCentral.SubProductoImportar.Enabled = True
            inicioCentral.SubProductoListaPrecios.Enabled = True
            inicioCentral.ListadoDeProductosToolStripMenuItem.Enabled = True

            inicioCentral.SubProductosEtiquetas.Enabled = True
            inicioCentral.GeneracionDeEtiquetasToolStripMenuItem.Enabled = True

            inicioCentral.SubMenuEliminacionMasiva.Enabled = True

            inicioCentral.ClientesToolStripMenuItem.Enabled = True
            inicioCentral.InformesToolStripMenuItem.Enabled = True
            inicioCentral.SubMenu_InfCierreCaja.Visible = True ' Agregado 15112014

            inicioCentral.ProveedoresMenu.Enabled = True
            inicioCentral.ConfiguracionesMenu.Enabled = True
            inicioCentral.VendedoresMenu.Enabled = True

        End If ' FIN PERFIL 1 - ADMINISTRADOR

        ' Profile 0 changes no Enabled state; it only sets the filter text and hides the
        ' cash-closing report.
        If mod_declaraciones.vclass_login.PermisosUsuario = 0 Then

            ' The fragment starts with "and" so it can be appended to an existing condition, and
            ' its surrounding spaces keep it from running into adjacent text.
            inicioCentral.vCondicionAdmin = " and fiscal_numero is not null "

            inicioCentral.SubMenu_InfCierreCaja.Visible = False

        End If ' FIN PERFIL 0 - TODOS LOS PERMISOS DESHABILITADOS

        ' This runs after the profile blocks because it sets Visible on SubMenuCierre2, whose
        ' Enabled state the profiles set; a hidden item stays unreachable even when enabled.
        DESHABILITO_FISCAL()

        HABILITO_Y_DESHABILITO_X_CLIENTE()

    End Sub

    Sub HABILITO_Y_DESHABILITO_X_CLIENTE()

        ' The three items are hidden first, so that each call starts from hidden and only a
        ' matching company code shows them again.
        inicioCentral.mimp_pagofacil_CONF.Visible = False
        inicioCentral.mListPagosImportadosPAGOFACIL.Visible = False
        inicioCentral.mLineaSeparador20.Visible = False

        ' Only the exact value 1639 shows the three items.
        If inicioCentral.com_empcodigo = 1639 Then
            inicioCentral.mimp_pagofacil_CONF.Visible = True
            inicioCentral.mListPagosImportadosPAGOFACIL.Visible = True
            inicioCentral.mLineaSeparador20.Visible = True
        End If

    End Sub

    Sub DESHABILITO_FISCAL()

        '    ========================================================= ' 
        '        HABILITO/INHABILITO SEGUN FISCAL SI/NO               '
        '    ========================================================= ' 
        If inicioCentral.sys_imp_factB = "IMPRESORA FISCAL" Then

            inicioCentral.CierreZToolStripMenuItem.Visible = True
            inicioCentral.ListadoDeVentasFiscalToolStripMenuItem.Visible = True
            inicioCentral.ToolStripSeparator18.Visible = True
            inicioCentral.SubMenuCierre2.Visible = True

        Else

            inicioCentral.CierreZToolStripMenuItem.Visible = False
            inicioCentral.ListadoDeVentasFiscalToolStripMenuItem.Visible = False 'FIN FISCAL 
            inicioCentral.ToolStripSeparator18.Visible = False ' OCULTAR SEPARADOR DEL REPORTE FISCAL
            inicioCentral.SubMenuCierre2.Visible = False 'OCULTAR SEPARADOR DEL PUNTO DE VENTA
        End If

    End Sub

End Module
